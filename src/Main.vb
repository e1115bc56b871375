' Main form of a duplicate audio finder: it gathers which drives, folders or files and which audio
' types to search, runs the scan, compare and sort steps, and fills the Result dialog's list.
' lFind.Tag is the shared run state: "F" while a search runs and "S" once it ends or the stop
' button is pressed. Menus, shortcut keys and close requests all read that tag. Handlers that skip
' errors with On Error Resume Next do so only when startPath does not end in "Debug".
Imports System.IO
Imports IWshRuntimeLibrary
Imports TSSIFL.Utility

Public Class Main
    ''' <summary>
    ''' Closing during a search asks first. Any answer other than Yes cancels the close, while Yes
    ''' calls End, which stops the whole process at once instead of letting the close go on.
    ''' </summary>
    Private Sub Me_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        If Not startPath Like "*Debug" Then On Error Resume Next
        If lFind.Tag.ToString = "F" Then
            If MsgBox("SytaVex Duplicate MP3 Finder is finding the duplicate audio now, are you sure you want to exit it?", vbQuestion + vbYesNoCancel) <> MsgBoxResult.Yes Then e.Cancel = True Else End
        End If
    End Sub

    ''' <summary>
    ''' F1 does the same as clicking the help label.
    ''' </summary>
    Private Sub Me_HelpRequested(ByVal sender As System.Object, ByVal hlpevent As System.Windows.Forms.HelpEventArgs) Handles Me.HelpRequested
        If Not startPath Like "*Debug" Then On Error Resume Next
        Buttons_Click(lHelp, New EventArgs)
    End Sub

    ''' <summary>
    ''' Keeps cbAll in step with the type boxes: it is cleared once no type is ticked and set once
    ''' every type is ticked. A mix of ticked and unticked types leaves cbAll as it was.
    ''' </summary>
    Private Sub cbTypes_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbMP3.CheckedChanged, cbWMA.CheckedChanged, cbWAV.CheckedChanged, cbM4A.CheckedChanged, cbOthers.CheckedChanged, cbIFF.CheckedChanged, cbMOD.CheckedChanged, cbCDA.CheckedChanged, cbAPE.CheckedChanged, cbOGG.CheckedChanged, cbMIDI.CheckedChanged, cbAIFF.CheckedChanged, cbReal.CheckedChanged, cbFLAC.CheckedChanged
        If Not startPath Like "*Debug" Then On Error Resume Next
        If Not (cbMP3.Checked Or cbWMA.Checked Or cbWAV.Checked Or cbM4A.Checked Or cbIFF.Checked Or cbMOD.Checked _
                Or cbCDA.Checked Or cbAPE.Checked Or cbOGG.Checked Or cbMIDI.Checked Or cbAIFF.Checked _
                Or cbReal.Checked Or cbFLAC.Checked _
                Or cbOthers.Checked) Then
            cbAll.Checked = False
            Exit Sub
        End If
        If cbMP3.Checked And cbWMA.Checked And cbWAV.Checked And cbM4A.Checked And cbIFF.Checked And cbMOD.Checked _
            And cbCDA.Checked And cbAPE.Checked And cbOGG.Checked And cbMIDI.Checked And cbAIFF.Checked _
            And cbReal.Checked And cbFLAC.Checked And cbOthers.Checked Then
            cbAll.Checked = True
        End If
    End Sub

    ''' <summary>
    ''' Copies cbAll's state to every type box. Each assignment raises cbTypes_CheckedChanged, but
    ''' that handler only writes cbAll with the value it already has, so no second CheckedChanged
    ''' follows.
    ''' </summary>
    Private Sub cbAll_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbAll.CheckedChanged
        If Not startPath Like "*Debug" Then On Error Resume Next
        cbMP3.Checked = cbAll.Checked
        cbWMA.Checked = cbAll.Checked
        cbWAV.Checked = cbAll.Checked
        cbM4A.Checked = cbAll.Checked
        cbIFF.Checked = cbAll.Checked
        cbMOD.Checked = cbAll.Checked
        cbCDA.Checked = cbAll.Checked
        cbAPE.Checked = cbAll.Checked
        cbOGG.Checked = cbAll.Checked
        cbMIDI.Checked = cbAll.Checked
        cbAIFF.Checked = cbAll.Checked
        cbReal.Checked = cbAll.Checked
        cbFLAC.Checked = cbAll.Checked
        cbOthers.Checked = cbAll.Checked
    End Sub

    ''' <summary>
    ''' Ticking any tree node switches the search mode to specified drives. Unticking a node leaves
    ''' the mode alone.
    ''' </summary>
    Private Sub tv_AfterCheck(ByVal sender As Object, ByVal e As System.Windows.Forms.TreeViewEventArgs)
        If Not startPath Like "*Debug" Then On Error Resume Next
        If e.Node.Checked Then
            rbSpecify.Checked = True
        End If
    End Sub

    ''' <summary>
    ''' Any change to an exclusion box, ticked or unticked, switches the mode to "all except".
    ''' </summary>
    Private Sub cbExcept_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbSystem.CheckedChanged, cbCD.CheckedChanged, cbNetwork.CheckedChanged
        If Not startPath Like "*Debug" Then On Error Resume Next
        rbExcept.Checked = True
    End Sub

    ''' <summary>
    ''' Hover colour for the toolbar and license labels. lFind, lStop and lVirtual stand for one
    ''' control, so hovering any of them lights all three.
    ''' </summary>
    Private Sub Buttons_MouseEnter(ByVal sender As System.Object, ByVal e As System.EventArgs) _
    Handles lFind.MouseEnter, lStop.MouseEnter, lHome.MouseEnter, lHelp.MouseEnter, _
    lMore.MouseEnter, lAbout.MouseEnter, lFB.MouseEnter, lTwitter.MouseEnter, lGP.MouseEnter, lTypesManager.MouseEnter, _
    lSelDrives.MouseEnter, lSelFF.MouseEnter, lRecomm.MouseEnter, _
    lLicType.MouseEnter, lVirtual.MouseEnter, _
    lReset.MouseEnter, lOpt.MouseEnter, lLoad.MouseEnter, lLicense.MouseEnter
        If Not startPath Like "*Debug" Then On Error Resume Next
        With CType(sender, Control)
            .BackColor = Color.FromArgb(58, 98, 143)
            If .Name = "lFind" Or .Name = "lStop" Or .Name = "lVirtual" Then
                lVirtual.BackColor = Color.FromArgb(58, 98, 143)
                lFind.BackColor = Color.FromArgb(58, 98, 143)
                lStop.BackColor = Color.FromArgb(58, 98, 143)
            ElseIf .Name = "lLicType" Then
                If .Text Like "Trial*" Then
                    .BackColor = Color.FromArgb(0, 153, 0)
                Else
                    .BackColor = Color.FromArgb(58, 98, 143)
                End If
            End If
        End With
    End Sub

    ''' <summary>
    ''' Puts back the green resting colour, again treating lFind, lStop and lVirtual as one group.
    ''' </summary>
    Private Sub Buttons_MouseLeave(ByVal sender As System.Object, ByVal e As System.EventArgs) _
    Handles lFind.MouseLeave, lStop.MouseLeave, lHome.MouseLeave, lHelp.MouseLeave, _
    lMore.MouseLeave, lAbout.MouseLeave, lFB.MouseLeave, lTwitter.MouseLeave, lGP.MouseLeave, lTypesManager.MouseLeave, _
    lSelDrives.MouseLeave, lSelFF.MouseLeave, lRecomm.MouseLeave, _
    lLicType.MouseLeave, lVirtual.MouseLeave
        If Not startPath Like "*Debug" Then On Error Resume Next
        With CType(sender, Control)
            .BackColor = Color.FromArgb(0, 153, 0)
            If .Name = "lFind" Or .Name = "lStop" Or .Name = "lVirtual" Then
                lVirtual.BackColor = Color.FromArgb(0, 153, 0)
                lFind.BackColor = Color.FromArgb(0, 153, 0)
                lStop.BackColor = Color.FromArgb(0, 153, 0)
            ElseIf .Name = "lLicType" Then
                .BackColor = IIf(.Text Like "Trial*", Color.FromArgb(58, 98, 143), Color.FromArgb(58, 98, 143))
            End If
        End With
    End Sub

    ''' <summary>
    ''' License-strip labels rest on blue instead of green. Their hover colour comes from
    ''' Buttons_MouseEnter.
    ''' </summary>
    Private Sub License_MouseLeave(ByVal sender As System.Object, ByVal e As System.EventArgs) _
    Handles lReset.MouseLeave, lOpt.MouseLeave, lLoad.MouseLeave, lLicense.MouseLeave
        If Not startPath Like "*Debug" Then On Error Resume Next
        CType(sender, Control).BackColor = Color.FromArgb(0, 148, 217)
    End Sub

    ''' <summary>
    ''' Shows a busy message centred in the client area. Refresh paints it at once, before the
    ''' caller goes on with its work on the same thread.
    ''' </summary>
    Private Sub WaitPrompt(ByVal prompt As String)
        If Not startPath Like "*Debug" Then On Error Resume Next
        With Me
            .lProgress.Visible = True
            .lProgress.Text = prompt
            .lProgress.Location = New Point((.ClientSize.Width - .lProgress.Width) / 2, (.ClientSize.Height - .lProgress.Height) / 2)
            .lProgress.BringToFront()
            .Refresh()
        End With
    End Sub

    Private Sub AfterPrompt()
        If Not startPath Like "*Debug" Then On Error Resume Next
        With Me
            .lProgress.Visible = False
        End With
    End Sub

    ''' <summary>
    ''' The menu is hidden first so it does not stay open over the input boxes.
    ''' </summary>
    Private Sub cmsLicense_ItemClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.ToolStripItemClickedEventArgs) Handles cmsLicense.ItemClicked
        If Not startPath Like "*Debug" Then On Error Resume Next
        cmsLicense.Visible = False
        Select Case e.ClickedItem.Name
            Case "tsmiLBuy"
                Call SelfService.Purchase()
            Case "tsmiLInput"
                Dim key As String
                ' An empty or cancelled key input leaves the whole handler, so nothing is saved. A
                ' key that fails VerifyKey asks again.
                Do
                    key = String.Empty
                    key = InputBox("If you have purchased a license, please input or paste the license key EXACTLY as shown in the license email.").Trim
                    If key.Length < 1 Then Exit Sub
                    If Not SelfService.VerifyKey(key, licenseType) Then
                        MsgBox("Please input the correct license key.", vbExclamation)
                        Continue Do
                    Else
                        Exit Do
                    End If
                Loop
                My.Settings.key = key
                ' licenseType, read after the key check, picks the prompt: "SG", "PS" and "HM" ask
                ' for a person's name and every other code asks for an organisation. An empty name
                ' asks again, and the name must be typed a second time with the same text before
                ' the loop ends.
                Do
                    If InStrings(licenseType, "SG", "PS", "HM") Then
                        My.Settings.user = InputBox("Please input your name:").Trim
                    Else
                        My.Settings.user = InputBox("Please input your organization/team name:").Trim
                    End If
                    If My.Settings.user.Length < 1 Then
                        Continue Do
                    ElseIf My.Settings.user <> InputBox("Please input the name again (for confirmation):").Trim Then
                        MsgBox("Names do not match.", vbInformation)
                        Continue Do
                    Else
                        Exit Do
                    End If
                Loop
                ' Settings are written only after both the key and the name are accepted, then the
                ' form's license display is refreshed.
                My.Settings.Save()
                Call SelfService.DisplayLicense(Me)
                MsgBox("Congratulation! Registered license successfully, thank you for your support!", vbInformation)
            Case "tsmiLRetrieve"
                Shell("explorer ""http://SytaVexSoftware.example/support.htm#key""", AppWinStyle.NormalFocus)
        End Select
    End Sub

    Private Sub cmsMore_ItemClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.ToolStripItemClickedEventArgs) Handles cmsMore.ItemClicked
        If Not startPath Like "*Debug" Then On Error Resume Next
        cmsMore.Visible = False
        Select Case e.ClickedItem.Name
            Case "tsmiSupport"
                Shell("explorer ""http://SytaVexSoftware.example/support.htm#email""", AppWinStyle.NormalFocus)
            Case "tsmiTSSI"
                Shell("explorer ""http://SytaVexSoftware.example/""", AppWinStyle.NormalFocus)
            Case "tsmiLatest"
                ' The version check runs between WaitPrompt and AfterPrompt, so the busy label
                ' covers exactly that call.
                WaitPrompt("Checking the latest version, please wait...")
                SelfService.CheckLatestVer(False)
                AfterPrompt()
        End Select
    End Sub

    ''' <summary>
    ''' Ctrl+R resets the search options and Ctrl+L loads a saved result. F7 opens options, F5
    ''' starts a search only when none is running, and F6 stops only a running search.
    ''' </summary>
    Private Sub Me_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If Not startPath Like "*Debug" Then On Error Resume Next
        With e
            If .Control Then
                Select Case .KeyCode
                    Case Keys.R
                        Call lReset_Click(lReset, New System.EventArgs)
                    Case Keys.L
                        Call Buttons_Click(lLoad, New System.EventArgs)
                End Select
            End If
            Select Case .KeyCode
                Case Keys.F7
                    Call Buttons_Click(lOpt, New System.EventArgs)
                Case Keys.F5
                    If lFind.Tag.ToString <> "F" Then Call lFind_Click(lFind, New System.EventArgs)
                Case Keys.F6
                    If lFind.Tag.ToString = "F" Then Call Buttons_Click(lStop, New System.EventArgs)
            End Select
        End With
    End Sub

    ''' <summary>
    ''' The license display is set up first, then the greeting and the window titles.
    ''' </summary>
    Private Sub Me_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        If Not startPath Like "*Debug" Then On Error Resume Next
        Call SelfService.DisplayLicense(Me)
        Me.lPrompt.Text = _
        "Thank you for using SytaVex Duplicate MP3 Finder, it runs very fast and the result is 100% accurate!" & vbNewLine & vbNewLine & _
        "Please click <Find Now!> button to quickly find the duplicate audio on your drives according to your choice."
        Me.Text = "SytaVex Duplicate MP3 Finder"
        lEFN.Text = "SytaVex Duplicate MP3 Finder v1.0"
    End Sub

    ''' <summary>
    ''' One handler serves every clickable label and picks its action by the sender's control name.
    ''' It is also called directly with a label as sender to reuse an action.
    ''' </summary>
    Private Sub Buttons_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) _
    Handles lLogo.Click, lEFN.Click, lHome.Click, lStop.Click, lHelp.Click, _
    lMore.Click, lAbout.Click, lFB.Click, lTwitter.Click, lGP.Click, _
    lTypesManager.Click, lSelDrives.Click, lSelFF.Click, lRecomm.Click, _
    lOpt.Click, lLoad.Click, lLicense.Click, lLicType.Click, lVirtual.Click
        If Not startPath Like "*Debug" Then On Error Resume Next
        Select Case CType(sender, Control).Name
            Case "lTypesManager"
                Types.ShowDialog(Me)
            Case "lSelDrives"
                DrivesSelector.ShowDialog(Me)
            Case "lSelFF"
                FFSelector.ShowDialog(Me)
            Case "lOpt"
                If lFind.Tag.ToString = "F" Then
                    MsgBox("Sorry, you cannot change the options during finding.", vbInformation)
                    Exit Sub
                End If
                Options.ShowDialog(Me)
            Case "lLoad"
                If lFind.Tag.ToString = "F" Then
                    MsgBox("Sorry, you cannot load result from file during finding.", vbInformation)
                    Exit Sub
                End If
                ' The old result is cleared and loadFromMain is set before Result opens.
                finalResult.Clear()
                loadFromMain = True
                Result.ShowDialog(Me)
            Case "lLicense"
                cmsLicense.Show(lLicense, 0, lLicense.Height)
            Case "lLicType"
                ' Only an empty licenseType leads to the purchase page. A licensed copy does
                ' nothing on this click.
                If licenseType.Length < 1 Then SelfService.Purchase()
            ' Brings lFind back over lStop and sets the tag to "S". The loops in lFind_Click check
            ' the tag between steps and jump to Exit_ when they see it.
            Case "lStop"
                lFind.BringToFront()
                lFind.Tag = "S"
            ' lVirtual toggles: it stops a running search or starts a new one.
            Case "lVirtual"
                If lFind.Tag.ToString = "F" Then
                    Call Buttons_Click(lStop, New System.EventArgs)
                Else
                    Call lFind_Click(lFind, New System.EventArgs)
                End If
            Case "lLogo", "lEFN", "lHome"
                Shell("explorer ""http://SytaVexSoftware.example/p/duplicate-mp3-finder.htm""", AppWinStyle.NormalFocus)
                Exit Sub
            Case "lHelp"
                Shell("explorer ""http://SytaVexSoftware.example/p/duplicate-mp3-finder.htm#usage""", AppWinStyle.NormalFocus)
            Case "lRecomm"
                Shell("explorer ""http://SytaVexSoftware.example/p/duplicate-mp3-finder.htm#recommend""", AppWinStyle.NormalFocus)
            Case "lAbout"
                About.ShowDialog()
            Case "lMore"
                cmsMore.Show(lMore, 0, lMore.Height)
            Case "lFB"
                Shell("explorer ""https://www.facebook.com/xixisoftware""", AppWinStyle.NormalFocus)
            Case "lTwitter"
                Shell("explorer ""https://twitter.com/SytaVexSoftware""", AppWinStyle.NormalFocus)
            Case "lGP"
                Shell("explorer ""https://plus.google.com/000000000000000000000""", AppWinStyle.NormalFocus)
        End Select
    End Sub

    ''' <summary>
    ''' Reset is refused during a search, like options and loading.
    ''' </summary>
    Private Sub lReset_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lReset.Click
        If Not startPath Like "*Debug" Then On Error Resume Next
        If lFind.Tag.ToString = "F" Then
            MsgBox("Sorry, you cannot reset current conditions to default during finding.", vbInformation)
            Exit Sub
        End If
        rbExcept.Checked = True
        cbSystem.Checked = True
        cbCD.Checked = True
        cbNetwork.Checked = True
        ' cbAll is cleared before the boxes are set. Clearing it afterwards would run
        ' cbAll_CheckedChanged and uncheck every type. With cbOthers unchecked first, not all types
        ' are on, so cbAll stays cleared after the reset.
        cbAll.Checked = False
        cbOthers.Checked = False
        cbMP3.Checked = True
        cbWMA.Checked = True
        cbWAV.Checked = True
        cbM4A.Checked = True
        cbIFF.Checked = True
        cbMOD.Checked = True
        cbCDA.Checked = True
        cbAPE.Checked = True
        cbOGG.Checked = True
        cbMIDI.Checked = True
        cbAIFF.Checked = True
        cbReal.Checked = True
        cbFLAC.Checked = True
    End Sub

    ''' <summary>
    ''' Runs a full search: check the inputs, scan into ScannedResult, compare groups into
    ''' ComparedResult, sort into finalResult, then fill and show Result. Every early exit and the
    ''' normal end meet at Exit_.
    ''' </summary>
    Private Sub lFind_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lFind.Click
        If Not startPath Like "*Debug" Then On Error Resume Next
        ' At least one type must be ticked. The specified-drives mode also needs text in tbDrives,
        ' and the folders/files mode needs at least one entry in lbFF.
        If Not (cbMP3.Checked Or cbWMA.Checked Or cbWAV.Checked Or cbM4A.Checked Or cbIFF.Checked Or cbMOD.Checked Or _
                cbCDA.Checked Or cbAPE.Checked Or cbOGG.Checked Or cbMIDI.Checked Or cbAIFF.Checked Or cbReal.Checked Or _
                cbFLAC.Checked Or cbOthers.Checked) Then
            MsgBox("Please select the type(s) to find.", vbInformation)
            GoTo Exit_
        ElseIf rbSpecify.Checked Then
            If tbDrives.Text.Length < 1 Then
                MsgBox("Please select the drive(s) to find.", vbInformation)
                GoTo Exit_
            End If
        ElseIf rbFF.Checked Then
            If lbFF.Items.Count < 1 Then
                MsgBox("Please select the folder(s) / file(s) to find.", vbInformation)
                GoTo Exit_
            End If
        End If
        Dim folderCount As Int32
        Dim fNow As Date = Now()
        ' lStop is raised over lFind and the tag becomes "F". From here on, options, load and
        ' reset are refused and closing asks first, until Exit_ sets "S".
        Me.Enabled = False
        lStop.BringToFront()
        lFind.Tag = "F"
        pDrives.Enabled = False
        pTypes.Enabled = False
        Me.Enabled = True
        lFind.Capture = False
        ' All collections, counters and the Result list are emptied, and the Result filter boxes
        ' are ticked again, so a new run never mixes with the previous one.
        ScannedResult.Clear()
        ComparedResult.Clear()
        finalResult.Clear()
        Result.tlv.Items.Clear()
        Result.cbSA.Checked = True
        Result.cbSH.Checked = True
        Result.cbSL.Checked = True
        Result.cbSM.Checked = True
        Result.cbSS.Checked = True
        Result.cbST.Checked = True
        scannedFolders = 0
        scannedFiles = 0
        scannedSize = 0
        dupSize = 0
        lPrompt.Text = "Start to scan files."
        If rbSpecify.Checked Then
            ' Drives that are not ready are skipped, but the stop check still runs after each
            ' drive. For each ready drive, its used space (TotalSize minus TotalFreeSpace) is
            ' added to scannedSize.
            For Each dl In selectedDrives
                Dim di As New DriveInfo(dl)
                If di.IsReady Then
                    scannedSize += di.TotalSize - di.TotalFreeSpace
                    ScanFiles(dl, True)
                End If
                If lFind.Tag.ToString = "S" Then GoTo Exit_
            Next
        ElseIf rbFF.Checked Then
            ' Builds a lower-case set of folders. An entry that is a file adds its parent folder,
            ' and an entry that is a folder adds itself and is counted in folderCount.
            Dim selectedFolders As New List(Of String)
            For Each o In lbFF.Items
                If FileIO.FileSystem.FileExists(o.ToString) Then
                    If Not selectedFolders.Contains(New IO.FileInfo(o.ToString).DirectoryName.ToLower) Then selectedFolders.Add(New IO.FileInfo(o.ToString).DirectoryName.ToLower)
                ElseIf FileIO.FileSystem.DirectoryExists(o.ToString) Then
                    If Not selectedFolders.Contains(o.ToString.ToLower) Then selectedFolders.Add(o.ToString.ToLower)
                    folderCount += 1
                End If
            Next
            ' Only folders that hold chosen files are added here. For example, two files in one
            ' folder plus one chosen folder give a set count of 2 and a folderCount of 1, so 1 is
            ' added.
            scannedFolders += selectedFolders.Count - folderCount
            For Each ff In lbFF.Items
                If FileIO.FileSystem.DirectoryExists(ff.ToString) Then
                    ' Chosen folders add their FileSystemObject Size and are scanned with the
                    ' subfolder setting. Chosen files go to ScanFile and add nothing to
                    ' scannedSize here.
                    With New FileSystemObjectClass().GetFolder(ff.ToString)
                        scannedSize += CLng(.Size)
                        ScanFiles(ff.ToString, My.Settings.subfolders)
                    End With
                ElseIf FileIO.FileSystem.FileExists(ff.ToString) Then
                    ScanFile(ff.ToString)
                End If
                If lFind.Tag.ToString = "S" Then GoTo Exit_
            Next
        Else
            Dim drives As DriveInfo() = DriveInfo.GetDrives()
            Dim systemDrive As String = Environment.GetEnvironmentVariable("SystemDrive")
            For Each d In drives
                If d.IsReady Then
                    If rbAll.Checked Then
                        scannedSize += d.TotalSize - d.TotalFreeSpace
                        ScanFiles(d.Name, True)
                    ElseIf rbExcept.Checked Then
                        ' The system drive is matched on its first two characters, lower case. For
                        ' example, "C:\" from DriveInfo and "C:" from SystemDrive both give "c:".
                        ' Excluded drives are skipped before any size is added.
                        If _
                        (cbSystem.Checked AndAlso d.Name.ToLower.Substring(0, 2) = systemDrive.ToLower.Substring(0, 2)) _
                        OrElse _
                        (cbCD.Checked AndAlso d.DriveType = DriveType.CDRom) _
                        OrElse _
                        (cbNetwork.Checked AndAlso d.DriveType = DriveType.Network) Then
                            Continue For
                        Else
                            scannedSize += d.TotalSize - d.TotalFreeSpace
                            ScanFiles(d.Name, True)
                        End If
                    End If
                    If lFind.Tag.ToString = "S" Then GoTo Exit_
                End If
            Next
        End If
        lPrompt.Text = "Finished scanning files."
        lPrompt.Text = "Start to compare files."
        ' folderCount is reused to count the groups compared. The prompt changes only on groups 0,
        ' 26, 52 and so on, so it is not rewritten for every group.
        folderCount = 0
        For Each pair In ScannedResult
            If lFind.Tag.ToString = "S" Then GoTo Exit_
            ' Only keys holding two or more paths can contain duplicates, so single entries are
            ' never compared.
            If pair.Value.Count > 1 Then
                If folderCount Mod 26 = 0 Then lPrompt.Text = "Comparing " & pair.Value(0) & " and " & pair.Value(1) & "..."
                CompareFiles(pair)
                folderCount += 1
            End If
        Next
        ' Each stage's collection is cleared once the next stage holds its data.
        ScannedResult.Clear()
        lPrompt.Text = "Finished comparing files."
        lPrompt.Text = "Sorting the result..."
        ' finalResult is rebuilt as a SortedDictionary ordered by DescComparer, and the list below
        ' is filled in that order.
        finalResult = New SortedDictionary(Of String, List(Of String))(ComparedResult, New DescComparer())
        ComparedResult.Clear()
        lPrompt.Text = "Loading the result..."
        Dim green As Boolean = False
        For Each pair In finalResult
            For Each p In pair.Value
                ' A file gone since the compare is left out, so f never keeps the previous file.
                If Not IO.File.Exists(p) Then Continue For
                Dim f As IFile = New FileSystemObjectClass().GetFile(p)
                Dim l As ListViewItem = Result.tlv.Items.Add(f.Name)
                ' The tag keeps the group key and the path, joined by "|".
                l.Tag = pair.Key & "|" & p
                ' green flips after each group, so every other group is drawn green. The first group
                ' keeps the default colour.
                If green Then l.ForeColor = Color.FromArgb(0, 153, 0)
                l.SubItems.Add(f.ParentFolder.Path)
                ' The group key is read as a number and shown through IntelligentSize. It is also
                ' added to dupSize once per listed file, so every copy in a group counts, the
                ' first one included.
                l.SubItems.Add(IntelligentSize(Int(pair.Key)))
                dupSize += CLng(Int(pair.Key))
                l.SubItems.Add(f.Type)
                l.SubItems.Add(f.DateLastModified.ToString)
            Next
            green = Not green
        Next
        lPrompt.Text = "Done!"
        With Result
            Dim s As String = String.Empty
            Dim s1 As String = String.Empty
            Dim s2 As String = String.Empty
            ' Counts below 2 use the singular word.
            If scannedFiles < 2 Then s = "File" Else s = "Files"
            If scannedFolders < 2 Then s1 = "Folder" Else s1 = "Folders"
            If finalResult.Count < 2 Then s2 = "Group" Else s2 = "Groups"
            .lSScanned.Text = IntelligentSize(scannedSize) & " for " & Format(scannedFiles, "#,0") & " " & s & " in " & Format(scannedFolders, "#,0") & " " & s1
            .lSFound.Text = IntelligentSize(dupSize) & " for " & Format(.tlv.Items.Count, "#,0") & " Duplicate Audio in " & Format(finalResult.Count, "#,0") & " " & s2
            .lSFiltered.Text = .lSFound.Text
            ' The run time is in whole seconds. Under 60 it is shown in seconds, 60 to 62 shows "1
            ' Minute", and from 63 it is shown in minutes with one decimal, so 150 seconds shows
            ' "2.5 Minutes".
            Dim searchTime = Math.Abs(DateAndTime.DateDiff(DateInterval.Second, fNow, Now()))
            If searchTime < 2 Then
                .lSDone.Text = "Did All Above in " & searchTime & " Second"
            ElseIf searchTime < 60 Then
                .lSDone.Text = "Did All Above in " & searchTime & " Seconds"
            ElseIf searchTime < 63 Then
                .lSDone.Text = "Did All Above in 1 Minute"
            Else
                .lSDone.Text = "Did All Above in " & Format(searchTime / 60, "#.#") & " Minutes"
            End If
            .Text = "SytaVex Duplicate MP3 Finder Result - Grouped & Sorted Duplicate Audio"
            ' Result opens modally, so Exit_ runs only after the dialog closes.
            .ShowDialog(Me)
        End With
' The shared end for validation failures, stops and finished runs. It restores lFind, the "S" tag,
' the greeting and the two option panels.
Exit_:
        lFind.BringToFront()
        lFind.Tag = "S"
        lPrompt.Text = _
        "Thank you for using SytaVex Duplicate MP3 Finder, it runs very fast and the result is 100% accurate!" & vbNewLine & vbNewLine & _
        "Please click <Find Now!> button to quickly find the duplicate audio on your drives according to your choice."
        pDrives.Enabled = True
        pTypes.Enabled = True
    End Sub

    ''' <summary>
    ''' All four mode buttons are first set to regular Tahoma 9.75, then Select Case True bolds the
    ''' first checked one. rbFF has no handler here, but when checking it clears one of the three
    ''' others, that change runs this handler and bolds rbFF.
    ''' </summary>
    Private Sub Resources_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbAll.CheckedChanged, rbExcept.CheckedChanged, rbSpecify.CheckedChanged
        If Not startPath Like "*Debug" Then On Error Resume Next
        Dim fnt As Font = New Font("Tahoma", 9.75)
        rbAll.Font = fnt
        rbExcept.Font = fnt
        rbSpecify.Font = fnt
        rbFF.Font = fnt
        ' The bold font adds Bold to cbSystem's current style on top of the Tahoma base.
        Dim fntb As Font = New Font(fnt, cbSystem.Font.Style Or FontStyle.Bold)
        Select Case True
            Case rbAll.Checked
                rbAll.Font = fntb
            Case rbExcept.Checked
                rbExcept.Font = fntb
            Case rbSpecify.Checked
                rbSpecify.Font = fntb
            Case rbFF.Checked
                rbFF.Font = fntb
        End Select
    End Sub

End Class
