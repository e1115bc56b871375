''' <summary>
''' Edits the audio types stored in My.Settings.types, whose entries are joined by "|" and each read
''' "P:name:exts". Opening the window splits that string into rows showing the name and extensions,
''' keeping each whole entry in its row's tag. Add builds a new tag from the trimmed name and the
''' extensions, which are lowercased with outer dots trimmed, so " .MP3 " becomes "mp3"; it refuses
''' an empty name or extension. OK joins every row's tag back with "|", saves, and calls UpdateExts
''' so that allAudioExts follows the new list.
''' </summary>
Public Class Types
    Private Sub Me_VisibleChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.VisibleChanged
        If Not startPath Like "*Debug" Then On Error Resume Next
        If Not Visible Then Exit Sub
        ' Each stored type reads "P:name:ext.ext" and is kept whole in its row's tag.
        lvTypes.Items.Clear()
        For Each t In My.Settings.types.Split("|")
            Dim l As ListViewItem = lvTypes.Items.Add(t.Split(":")(1))
            l.SubItems.Add(t.Split(":")(2))
            l.Tag = t
        Next
    End Sub

    Private Sub bAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bAdd.Click
        If Not startPath Like "*Debug" Then On Error Resume Next
        Dim exts As String = tbExts.Text.Trim.ToLower.Trim(".")
        If tbName.Text.Trim.Length < 1 Or exts.Length < 1 Then
            MsgBox("Please input the type's name and extension(s).", vbInformation)
            Exit Sub
        End If
        Dim l As ListViewItem = lvTypes.Items.Add(tbName.Text.Trim)
        l.SubItems.Add(exts)
        l.Tag = "P:" & tbName.Text.Trim & ":" & exts
        tbName.Clear()
        tbExts.Clear()
    End Sub

    Private Sub bRemove_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bRemove.Click
        If Not startPath Like "*Debug" Then On Error Resume Next
        If lvTypes.SelectedItems.Count > 0 Then lvTypes.SelectedItems(0).Remove()
    End Sub

    Private Sub bOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bOK.Click
        If Not startPath Like "*Debug" Then On Error Resume Next
        Dim all As New List(Of String)
        For Each l As ListViewItem In lvTypes.Items
            all.Add(l.Tag.ToString)
        Next
        My.Settings.types = String.Join("|", all)
        My.Settings.Save()
        UpdateExts()
    End Sub
End Class
