''' <summary>
''' Edits a copy of Main's folder-and-file list. Each time the window is shown, it copies
''' Main.lbFF's entries into lbEntries. The add buttons append folders or files picked in the
''' dialogs, skipping any already listed with exactly the same string, and remove deletes the
''' selected entry. Nothing reaches Main until OK, which replaces lbFF's items with the edited list
''' and checks rbFF if any remain. Closing another way discards the edits, since the next show
''' copies the list again. Unless startPath ends in "Debug", every event handler resumes past
''' errors, so a failing step is skipped silently.
''' </summary>
Public Class FFSelector
    Private Sub Me_VisibleChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.VisibleChanged
        If Not startPath Like "*Debug" Then On Error Resume Next
        If Not Visible Then Exit Sub
        lbEntries.Items.Clear()
        For Each o In Main.lbFF.Items
            lbEntries.Items.Add(o)
        Next
    End Sub

    Private Sub bAddFolder_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bAddFolder.Click
        If Not startPath Like "*Debug" Then On Error Resume Next
        If fbd.ShowDialog(Me) = DialogResult.OK Then AddEntry(fbd.SelectedPath)
    End Sub

    Private Sub bAddFiles_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bAddFiles.Click
        If Not startPath Like "*Debug" Then On Error Resume Next
        If ofd.ShowDialog(Me) <> DialogResult.OK Then Exit Sub
        For Each f In ofd.FileNames
            AddEntry(f)
        Next
    End Sub

    ''' <summary>
    ''' Adds a folder or file unless it is listed already.
    ''' </summary>
    Private Sub AddEntry(ByVal entry As String)
        If Not lbEntries.Items.Contains(entry) Then lbEntries.Items.Add(entry)
    End Sub

    Private Sub bRemove_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bRemove.Click
        If Not startPath Like "*Debug" Then On Error Resume Next
        If lbEntries.SelectedIndex >= 0 Then lbEntries.Items.RemoveAt(lbEntries.SelectedIndex)
    End Sub

    Private Sub bOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bOK.Click
        If Not startPath Like "*Debug" Then On Error Resume Next
        Main.lbFF.Items.Clear()
        For Each o In lbEntries.Items
            Main.lbFF.Items.Add(o)
        Next
        If lbEntries.Items.Count > 0 Then Main.rbFF.Checked = True
    End Sub
End Class
