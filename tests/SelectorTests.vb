''' <summary>The drives selector, the folders/files selector, the audio types manager and the options.</summary>
Public Class SelectorTests
    ''' <summary>Opens a dialog of the main window by its button and gives it.</summary>
    Private Shared Function Open(Of T As Form)(ByVal run As ProgramRun, ByVal button As Label) As T
        ' Posted rather than acted, because the dialog is modal and Invoke would not return until
        ' it closed. Window then waits for the dialog to show.
        run.Post(Sub() ProgramRun.Click(button))
        Return run.Window(Of T)()
    End Function

    ''' <summary>Finds over Main's listed folders and files and gives the rows' names, then closes the result.</summary>
    Private Shared Function Found(ByVal run As ProgramRun) As String()
        Dim r As Result = run.Find()
        ' Keeps only the name, the first of the "name|folder|size" fields that Rows builds.
        Found = run.Rows(r).Select(Function(row) row.Split("|"c)(0)).ToArray()
        run.Close(r)
    End Function

    <Fact>
    Public Sub DrivesSelectorPutsTheCheckedDrivesIntoTheSelectedDrivesMode()
        Using run As New ProgramRun()
            Dim d As DrivesSelector = Open(Of DrivesSelector)(run, run.Main.lSelDrives)
            ' The test expects '/' as the single drive offered.
            Assert.Equal({"/"}, run.Act(Function() d.clbDrives.Items.Cast(Of Object).Select(Function(o) o.ToString).ToArray()))
            run.Act(Sub() d.clbDrives.SetItemChecked(0, True))
            ' OK copies the checked drive into selectedDrives and tbDrives and switches the
            ' resource to rbSpecify.
            run.Close(d, d.bOK)
            Assert.Equal({"/"}, selectedDrives)
            Assert.Equal("/", run.Act(Function() run.Main.tbDrives.Text))
            Assert.True(run.Act(Function() run.Main.rbSpecify.Checked))
            d = Open(Of DrivesSelector)(run, run.Main.lSelDrives)
            run.Act(Sub() d.clbDrives.SetItemChecked(0, False))
            ' Cancel leaves selectedDrives unchanged, and the next opening still shows '/'
            ' checked.
            run.Close(d, d.bCancel)
            Assert.Equal({"/"}, selectedDrives)
            d = Open(Of DrivesSelector)(run, run.Main.lSelDrives)
            Assert.True(run.Act(Function() d.clbDrives.GetItemChecked(0)))
            run.Act(Sub() d.clbDrives.SetItemChecked(0, False))
            run.Close(d, d.bOK)
            ' Confirming with nothing checked empties tbDrives, and a find in this mode is then
            ' refused with a message.
            Assert.Equal("", run.Act(Function() run.Main.tbDrives.Text))
            run.Post(Sub() ProgramRun.Click(run.Main.lFind))
            Assert.Equal("Please select the drive(s) to find.", run.AnswerMsgBox("OK"))
        End Using
    End Sub

    <Fact>
    Public Sub FoldersAndFilesSelectorListsEntriesOnceForAFind()
        Using folder As New AudioFolder(), other As New AudioFolder(), run As New ProgramRun()
            Dim f As FFSelector = Open(Of FFSelector)(run, run.Main.lSelFF)
            For Each twice In {1, 2}
                ' SelectedPath is set before each opening because AnswerDialog only clicks OK on a
                ' folder dialog. Adding the same folder twice is expected to list it once.
                f.fbd.SelectedPath = folder.Path
                run.Post(Sub() f.bAddFolder.PerformClick())
                run.AnswerDialog(f.fbd, True)
            Next
            run.Post(Sub() f.bAddFiles.PerformClick())
            run.AnswerDialog(f.ofd, True, Path.Combine(other.Path, "b.wav"))
            ' The folder is listed once, followed by the single file picked by name in the open
            ' dialog.
            Assert.Equal({folder.Path, Path.Combine(other.Path, "b.wav")}, run.Act(Function() f.lbEntries.Items.Cast(Of String).ToArray()))
            run.Close(f, f.bOK)
            ' Main receives both entries and is switched to rbFF.
            Assert.Equal(2, run.Act(Function() run.Main.lbFF.Items.Count))
            Assert.True(run.Act(Function() run.Main.rbFF.Checked))
            ' The expected names follow the Result window's row order, with the single b.wav among
            ' the folder's files.
            Assert.Equal({"b.wav", "b2.wav", "b.wav", "a.mp3", "a.mp3"}, Found(run))
        End Using
    End Sub

    <Fact>
    Public Sub TypeAddedInTheManagerIsFoundUnderAllOtherAudioUntilRemoved()
        Using folder As New AudioFolder(), run As New ProgramRun()
            run.ListEntries(folder.Path)
            run.Act(Sub()
                        ' Set and cleared so every type box goes off; cbOthers is then checked
                        ' alone, so only types outside the named boxes count.
                        run.Main.cbAll.Checked = True
                        run.Main.cbAll.Checked = False
                        run.Main.cbOthers.Checked = True
                    End Sub)
            Dim t As Types = Open(Of Types)(run, run.Main.lTypesManager)
            run.Post(Sub() t.bAdd.PerformClick())
            ' Adding with empty name and extension fields is refused with a message.
            Assert.Equal("Please input the type's name and extension(s).", run.AnswerMsgBox("OK"))
            run.Act(Sub()
                        t.tbName.Text = "Test Audio File"
                        ' The extension is typed with its dot, and the types setting stores it
                        ' without one, after "P:" and the name.
                        t.tbExts.Text = ".xyz"
                        t.bAdd.PerformClick()
                    End Sub)
            run.Close(t, t.bOK)
            Assert.EndsWith("|P:Test Audio File:xyz", My.Settings.types)
            ' With only cbOthers checked, the two .xyz files are the duplicates found.
            Assert.Equal({"d.xyz", "d2.xyz"}, Found(run))
            t = Open(Of Types)(run, run.Main.lTypesManager)
            run.Act(Sub()
                        ' The added type is last in the list, so selecting the last item removes
                        ' it.
                        t.lvTypes.Items.Cast(Of ListViewItem).Last().Selected = True
                        t.bRemove.PerformClick()
                    End Sub)
            run.Close(t, t.bOK)
            Assert.DoesNotContain("xyz", My.Settings.types)
            ' Once .xyz is removed, nothing under cbOthers is found.
            Assert.Empty(Found(run))
        End Using
    End Sub

    <Fact>
    Public Sub OptionsChangeWhatAFindTakes()
        Using folder As New AudioFolder(), run As New ProgramRun()
            folder.Write(".b3.wav", 20000, 1)
            run.ListEntries(folder.Path)
            Dim o As Options = Open(Of Options)(run, run.Main.lOpt)
            ' SelectedPath is set before the dialog opens, because AnswerDialog only clicks OK on
            ' a folder dialog.
            o.fbd.SelectedPath = Path.Combine(folder.Path, "copy")
            run.Post(Sub() o.bAdd.PerformClick())
            run.AnswerDialog(o.fbd, True)
            run.Close(o, o.bOK)
            Assert.Equal("|" & Path.Combine(folder.Path, "copy") & "|", My.Settings.exclude)
            ' With copy excluded, its a.mp3 files drop out and only the folder's own pair is
            ' found.
            Assert.Equal({"b.wav", "b2.wav"}, Found(run))
            o = Open(Of Options)(run, run.Main.lOpt)
            run.Act(Sub()
                        o.lbExclude.SelectedIndex = 0
                        o.bRemove.PerformClick()
                        ' Removing the only exclusion and clearing cbHidden brings back the copy
                        ' files and the dot-named .b3.wav.
                        o.cbHidden.Checked = False
                    End Sub)
            run.Close(o, o.bOK)
            Assert.Equal({".b3.wav", "b.wav", "b2.wav", "a.mp3", "a.mp3"}, Found(run))
            o = Open(Of Options)(run, run.Main.lOpt)
            run.Act(Sub() o.cbSubfolders.Checked = False)
            ' Cancel keeps the subfolders setting as it was.
            run.Close(o, o.bCancel)
            Assert.True(My.Settings.subfolders)
            o = Open(Of Options)(run, run.Main.lOpt)
            run.Act(Sub() o.cbSubfolders.Checked = False)
            run.Close(o, o.bOK)
            ' With subfolders off, only the files directly in the listed folder are found.
            Assert.Equal({".b3.wav", "b.wav", "b2.wav"}, Found(run))
        End Using
    End Sub
End Class
