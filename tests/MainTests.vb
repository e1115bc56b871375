''' <summary>The main window's own conditions: type boxes, resources, Reset and what a find refuses.</summary>
Public Class MainTests
    <Fact>
    Public Sub CheckAllSetsEveryTypeAndTheTypesKeepItInStep()
        Using run As New ProgramRun()
            ' cbAll sits in pTypes beside the type boxes, so it is filtered out, and the 14
            ' counted are the type boxes alone.
            Dim types As CheckBox() = run.Act(Function() run.Main.pTypes.Controls.OfType(Of CheckBox).Where(Function(c) c IsNot run.Main.cbAll).ToArray())
            Assert.Equal(14, types.Length)
            run.Act(Sub() run.Main.cbAll.Checked = True)
            Assert.True(run.Act(Function() types.All(Function(c) c.Checked)))
            ' Clearing a single box leaves cbAll checked. Below, cbAll clears only once every type
            ' box is cleared, and it comes back when all of them are checked again.
            run.Act(Sub() run.Main.cbMP3.Checked = False)
            Assert.True(run.Act(Function() run.Main.cbAll.Checked))
            run.Act(Sub() Array.ForEach(types, Sub(c) c.Checked = False))
            Assert.False(run.Act(Function() run.Main.cbAll.Checked))
            run.Act(Sub() Array.ForEach(types, Sub(c) c.Checked = True))
            Assert.True(run.Act(Function() run.Main.cbAll.Checked))
        End Using
    End Sub

    <Fact>
    Public Sub ChosenResourceIsBoldAndExclusionBoxesChooseAllButExcluded()
        Using run As New ProgramRun()
            Dim m As Main = run.Main
            ' bold is read afresh on each call, on the program's thread. The asserts expect
            ' exactly one resource button in bold, the checked one.
            Dim bold = Function() run.Act(Function() {m.rbAll, m.rbExcept, m.rbSpecify, m.rbFF}.Where(Function(r) r.Font.Bold).Select(Function(r) r.Name).ToArray())
            run.Act(Sub() m.rbAll.Checked = True)
            Assert.Equal({"rbAll"}, bold())
            run.Act(Sub() m.rbFF.Checked = True)
            Assert.Equal({"rbFF"}, bold())
            ' Clearing a resource type box such as cbCD switches the choice to rbExcept, even away
            ' from rbFF, and the bold follows the switch.
            run.Act(Sub() m.cbCD.Checked = False)
            Assert.True(run.Act(Function() m.rbExcept.Checked))
            Assert.Equal({"rbExcept"}, bold())
        End Using
    End Sub

    <Fact>
    Public Sub ResetPutsTheConditionsBack()
        Using run As New ProgramRun()
            Dim m As Main = run.Main
            ' All four changes and the Ctrl+R press run in one Act, so Reset sees them all before
            ' any assertion reads the boxes.
            run.Act(Sub()
                        m.rbAll.Checked = True
                        m.cbSystem.Checked = False
                        m.cbAll.Checked = True
                        m.cbWAV.Checked = False
                        run.Key(Keys.Control Or Keys.R)
                    End Sub)
            ' Reset brings back rbExcept, and with it cbSystem, cbCD and cbNetwork checked,
            ' whatever they had been set to.
            Assert.True(run.Act(Function() m.rbExcept.Checked AndAlso m.cbSystem.Checked AndAlso m.cbCD.Checked AndAlso m.cbNetwork.Checked))
            ' Every type box but cbOthers comes back checked, so cbAll stays unchecked. The names
            ' come in pTypes.Controls order.
            Assert.Equal({"cbOthers", "cbAll"}, run.Act(Function() m.pTypes.Controls.OfType(Of CheckBox).Where(Function(c) Not c.Checked).Select(Function(c) c.Name).ToArray()))
        End Using
    End Sub

    <Fact>
    Public Sub ResetOptionsAndLoadAreRefusedDuringAFind()
        Using folder As New AudioFolder(), run As New ProgramRun()
            run.ListEntries(folder.Path)
            For Each refusal In {New KeyValuePair(Of Keys, String)(Keys.Control Or Keys.R, "reset current conditions to default"),
                                 New KeyValuePair(Of Keys, String)(Keys.F7, "change the options"),
                                 New KeyValuePair(Of Keys, String)(Keys.Control Or Keys.L, "load result from file")}
                ' F5 is posted rather than acted because the find's Result window is modal and
                ' Invoke would wait for it to close. The refused key is queued behind it, so it
                ' arrives while the find is running.
                run.Post(Sub() run.Key(Keys.F5))
                run.Post(Sub() run.Key(refusal.Key))
                Assert.Equal("Sorry, you cannot " & refusal.Value & " during finding.", run.AnswerMsgBox("OK"))
                ' Close waits until lFind's Tag is no longer "F", so the next pass starts with no
                ' find running.
                run.Close(run.Window(Of Result)())
            Next
        End Using
    End Sub
End Class
