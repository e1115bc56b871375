Imports IWshRuntimeLibrary

Public Class Result
    ' Every row of the shown result in its order, so that the filter boxes can show rows again.
    Private rows As New List(Of ListViewItem)

    Private Sub Me_VisibleChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.VisibleChanged
        If Not startPath Like "*Debug" Then On Error Resume Next
        If Not Visible Then Exit Sub
        rows.Clear()
        If loadFromMain Then
            loadFromMain = False
            cbSA.Checked = True
            cbSH.Checked = True
            cbSL.Checked = True
            cbSM.Checked = True
            cbSS.Checked = True
            cbST.Checked = True
            LoadResult()
        End If
        For Each l As ListViewItem In tlv.Items
            rows.Add(l)
        Next
    End Sub

    ''' <summary>
    ''' Asks for a saved XXDMF file and rebuilds finalResult and the rows from the files of it that
    ''' still exist. Cancelling leaves the window empty.
    ''' </summary>
    Private Sub LoadResult()
        If Not startPath Like "*Debug" Then On Error Resume Next
        tlv.Items.Clear()
        lSScanned.Text = String.Empty
        lSFound.Text = String.Empty
        lSFiltered.Text = String.Empty
        lSDone.Text = String.Empty
        If ofd.ShowDialog(Me) <> DialogResult.OK Then Exit Sub
        ' Each line is a row's tag, "key|path".
        For Each line In IO.File.ReadAllLines(ofd.FileName)
            Dim key As String = line.Split("|")(0)
            Dim p As String = line.Substring(key.Length + 1)
            If Not IO.File.Exists(p) Then Continue For
            If Not finalResult.ContainsKey(key) Then finalResult.Add(key, New List(Of String))
            finalResult(key).Add(p)
        Next
        Dim green As Boolean = False
        For Each pair In finalResult
            For Each p In pair.Value
                Dim f As IFile = New FileSystemObjectClass().GetFile(p)
                Dim l As ListViewItem = tlv.Items.Add(f.Name)
                l.Tag = pair.Key & "|" & p
                If green Then l.ForeColor = Color.FromArgb(0, 153, 0)
                l.SubItems.Add(f.ParentFolder.Path)
                l.SubItems.Add(IntelligentSize(Int(pair.Key)))
                l.SubItems.Add(f.Type)
                l.SubItems.Add(f.DateLastModified.ToString)
            Next
            green = Not green
        Next
        lSFound.Text = Summary(tlv.Items)
        lSFiltered.Text = lSFound.Text
    End Sub

    Private Sub bSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bSave.Click
        If Not startPath Like "*Debug" Then On Error Resume Next
        If sfd.ShowDialog(Me) <> DialogResult.OK Then Exit Sub
        Dim lines As New List(Of String)
        For Each l As ListViewItem In tlv.Items
            lines.Add(l.Tag.ToString)
        Next
        IO.File.WriteAllLines(sfd.FileName, lines)
    End Sub

    Private Sub cbSA_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbSA.CheckedChanged
        If Not startPath Like "*Debug" Then On Error Resume Next
        cbST.Checked = cbSA.Checked
        cbSS.Checked = cbSA.Checked
        cbSM.Checked = cbSA.Checked
        cbSL.Checked = cbSA.Checked
        cbSH.Checked = cbSA.Checked
    End Sub

    Private Sub cbSizes_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbST.CheckedChanged, cbSS.CheckedChanged, cbSM.CheckedChanged, cbSL.CheckedChanged, cbSH.CheckedChanged
        If Not startPath Like "*Debug" Then On Error Resume Next
        ' Main sets the boxes before it fills the list, so rows are only filtered while shown.
        If Not Visible Then Exit Sub
        tlv.BeginUpdate()
        tlv.Items.Clear()
        For Each l In rows
            If SizeBox(l).Checked Then tlv.Items.Add(l)
        Next
        tlv.EndUpdate()
        lSFiltered.Text = Summary(tlv.Items)
    End Sub

    ''' <summary>
    ''' The filter box of a row's group size, banded as Windows bands sizes.
    ''' </summary>
    Private Function SizeBox(ByVal l As ListViewItem) As CheckBox
        Select Case CLng(Int(l.Tag.ToString.Split("|")(0)))
            Case Is < 10 * 1024 : Return cbST
            Case Is < 100 * 1024 : Return cbSS
            Case Is < 1024 * 1024 : Return cbSM
            Case Is < 16 * 1024 * 1024 : Return cbSL
            Case Else : Return cbSH
        End Select
    End Function

    ''' <summary>
    ''' The rows' summary in the words that lFind_Click writes into lSFound.
    ''' </summary>
    Private Function Summary(ByVal items As ListView.ListViewItemCollection) As String
        Dim size As Long = 0
        Dim groups As New List(Of String)
        For Each l As ListViewItem In items
            Dim key As String = l.Tag.ToString.Split("|")(0)
            size += CLng(Int(key))
            If Not groups.Contains(key) Then groups.Add(key)
        Next
        Dim s As String
        If groups.Count < 2 Then s = "Group" Else s = "Groups"
        Return IntelligentSize(size) & " for " & Format(items.Count, "#,0") & " Duplicate Audio in " & Format(groups.Count, "#,0") & " " & s
    End Function
End Class
