Imports System.IO

Public Class DrivesSelector
    Private Sub Me_VisibleChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.VisibleChanged
        If Not startPath Like "*Debug" Then On Error Resume Next
        If Not Visible Then Exit Sub
        clbDrives.Items.Clear()
        For Each d In DriveInfo.GetDrives()
            ' Only ready drives are listed, each checked if it is already in selectedDrives. A
            ' chosen drive that is no longer ready is not shown, so bOK_Click drops it.
            If d.IsReady Then clbDrives.Items.Add(d.Name, selectedDrives.Contains(d.Name))
        Next
    End Sub

    Private Sub bOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bOK.Click
        If Not startPath Like "*Debug" Then On Error Resume Next
        selectedDrives.Clear()
        For Each d In clbDrives.CheckedItems
            selectedDrives.Add(d.ToString)
        Next
        ' Names join as, for example, "C:\; D:\". An empty choice clears the box but leaves the
        ' scope radio buttons as they were.
        Main.tbDrives.Text = String.Join("; ", selectedDrives)
        If selectedDrives.Count > 0 Then Main.rbSpecify.Checked = True
    End Sub
End Class
