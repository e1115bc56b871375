''' <summary>
''' Shows and saves the scan options. Each time the window opens, it loads the subfolders and hidden
''' flags and the excluded folders from My.Settings; OK writes them back and saves at once.
''' Exclusions are kept as one string such as "|a|b|", so splitting gives empty pieces at both ends,
''' which the loader skips; with no exclusions the string is "|". Adding a folder ignores one
''' already listed with the same path string. Edits are lost unless OK is pressed, since reopening
''' reloads the settings. Handlers resume past errors unless startPath ends in "Debug".
''' </summary>
Public Class Options
    Private Sub Me_VisibleChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.VisibleChanged
        If Not startPath Like "*Debug" Then On Error Resume Next
        If Not Visible Then Exit Sub
        cbSubfolders.Checked = My.Settings.subfolders
        cbHidden.Checked = My.Settings.hidden
        ' The excluded folders are stored as "|folder|folder|".
        lbExclude.Items.Clear()
        For Each folder In My.Settings.exclude.Split("|")
            If folder.Length > 0 Then lbExclude.Items.Add(folder)
        Next
    End Sub

    Private Sub bAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bAdd.Click
        If Not startPath Like "*Debug" Then On Error Resume Next
        If fbd.ShowDialog(Me) <> DialogResult.OK Then Exit Sub
        If Not lbExclude.Items.Contains(fbd.SelectedPath) Then lbExclude.Items.Add(fbd.SelectedPath)
    End Sub

    Private Sub bRemove_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bRemove.Click
        If Not startPath Like "*Debug" Then On Error Resume Next
        If lbExclude.SelectedIndex >= 0 Then lbExclude.Items.RemoveAt(lbExclude.SelectedIndex)
    End Sub

    Private Sub bOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bOK.Click
        If Not startPath Like "*Debug" Then On Error Resume Next
        My.Settings.subfolders = cbSubfolders.Checked
        My.Settings.hidden = cbHidden.Checked
        Dim excludes As String = "|"
        For Each folder In lbExclude.Items
            excludes &= folder.ToString & "|"
        Next
        My.Settings.exclude = excludes
        My.Settings.Save()
    End Sub
End Class
