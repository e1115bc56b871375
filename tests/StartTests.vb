''' <summary>
''' Starts the program and checks the main window's title, licence label and opening prompt, reading
''' each value through the run's Act call.
''' </summary>
Public Class StartTests
    <Fact>
    Public Sub StartShowsMainTitledAndUnregistered()
        Using run As New ProgramRun()
            Assert.Equal("SytaVex Duplicate MP3 Finder", run.Act(Function() run.Main.Text))
            ' The licence label is expected to hold two lines joined by vbNewLine.
            Assert.Equal("Trial Version" & vbNewLine & "Buy Now!", run.Act(Function() run.Main.lLicType.Text))
            Assert.StartsWith("Thank you for using", run.Act(Function() run.Main.lPrompt.Text))
        End Using
    End Sub
End Class
