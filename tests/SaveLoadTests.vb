''' <summary>
''' Saves a found result to a file, loads it back through the Result window's open dialog and checks
''' that rows, totals and groups survive, that files deleted since the save drop out of the loaded
''' result, and that cancelling the dialog leaves the result empty. Load posts the opening action
''' because it opens a modal dialog, then answers that dialog and waits for the Result window to
''' show.
''' </summary>
Public Class SaveLoadTests
    ''' <summary>Loads a saved result into r through lLoad or Ctrl+L; file Nothing cancels.</summary>
    Private Shared Sub Load(ByVal run As ProgramRun, ByVal r As Result, ByVal open As Action, ByVal file As String)
        run.Post(open)
        run.AnswerDialog(r.ofd, file IsNot Nothing, file)
        run.Window(Of Result)()
    End Sub

    <Fact>
    Public Sub SavedResultLoadsBackWithTheFilesThatStillExist()
        Using folder As New AudioFolder(), run As New ProgramRun()
            Dim r As Result = run.FindIn(folder.Path)
            Dim rows As String() = run.Rows(r)
            Dim found As String = run.Act(Function() r.lSFound.Text)
            Dim saved As String = Path.Combine(folder.Path, "result.xxdmf")
            run.Post(Sub() ProgramRun.Click(r.bSave))
            run.AnswerDialog(r.sfd, True, saved)
            ' The file may be written after the dialog closes, so its existence is polled before
            ' the window is closed.
            ProgramRun.WaitFor(Function() File.Exists(saved))
            run.Close(r)

            Load(run, r, Sub() run.Key(Keys.Control Or Keys.L), saved)
            Assert.Equal(rows, run.Rows(r))
            Assert.Equal(found, run.Act(Function() r.lSFound.Text))
            Assert.Equal(found, run.Act(Function() r.lSFiltered.Text))
            ' finalResult holds the loaded groups keyed by size, larger first.
            Assert.Equal({"20000", "2000"}, run.Act(Function() finalResult.Keys.ToArray()))
            run.Close(r)

            File.Delete(Path.Combine(folder.Path, "b2.wav"))
            Load(run, r, Sub() ProgramRun.Click(run.Main.lLoad), saved)
            ' With b2.wav deleted, its row is dropped and the totals count only the three files
            ' still on disk.
            Assert.Equal({rows(0), rows(2), rows(3)}, run.Rows(r))
            Assert.Equal("23 KB for 3 Duplicate Audio in 2 Groups", run.Act(Function() r.lSFound.Text))
            run.Close(r)
        End Using
    End Sub

    <Fact>
    Public Sub CancellingTheOpenDialogLeavesTheResultEmpty()
        Using folder As New AudioFolder(), run As New ProgramRun()
            Dim r As Result = run.FindIn(folder.Path)
            run.Close(r)
            Load(run, r, Sub() ProgramRun.Click(run.Main.lLoad), Nothing)
            Assert.Empty(run.Rows(r))
            Assert.Equal("", run.Act(Function() r.lSFound.Text & r.lSScanned.Text & r.lSDone.Text))
            run.Close(r)
        End Using
    End Sub
End Class
