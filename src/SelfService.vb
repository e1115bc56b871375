Imports TSSIFL.Utility.General

Friend Module SelfService

    Public Sub Purchase()
        ' Outside a start path ending in "Debug", errors are ignored and execution resumes at the
        ' next statement; when startPath ends in "Debug" nothing is trapped, so failures surface
        ' as exceptions. Most methods below open with this same switch.
        If Not startPath Like "*Debug" Then On Error Resume Next

        ' The page is handed to explorer through Shell, which opens it with the system's handler
        ' for web links. Outside Debug, a failed launch does nothing visible.
        Shell("explorer ""http://www.vendor.example/order-duplicate-finder.htm""", AppWinStyle.NormalFocus)
    End Sub

    ''' <summary>
    ''' Fetches a short version string and decides among three outcomes: offer an update, report
    ''' that none is available, or report a connection problem. When silent is True, only the second
    ''' and third messages are suppressed; the update prompt still appears.
    ''' </summary>
    Public Sub CheckLatestVer(Optional ByVal silent As Boolean = False)
        Dim latestVer As String = String.Empty
        Dim wc As New Net.WebClient
        ' Shared by two failure paths: a reply of unexpected length and any exception thrown while
        ' downloading.
        Dim msgBoxErr As String = "Cannot connect to Vendor server to check the new version, " & _
                                  "please check the Internet connection and try again." & vbNewLine & vbNewLine & _
                                  "Please note that if you get the Internet connection through a proxy server, " & _
                                  "you must set the proxy in Microsoft Internet Explorer."
        Try
            latestVer = wc.DownloadString("http://www.vendor.example/v/xxdmf.txt")
            ' Only replies of 3 to 9 characters count as a version string. An empty or very long
            ' reply, such as an error page, is reported as a connection problem instead. Both
            ' comparisons use And, so both are always evaluated.
            If latestVer.Length > 2 And latestVer.Length < 10 Then
                ' Any accepted text other than exactly "1.0" counts as a newer version, so a reply
                ' of "1.1" and a reply of "0.9" both lead to the prompt.
                If latestVer <> "1.0" Then
                    If MsgBox("New version found, please click <OK> to exit SytaVex Duplicate MP3 Finder, " & _
                              "view the update and download the latest version, to abandon upgrading, " & _
                              "please click <Cancel>.", _
                               MsgBoxStyle.OkCancel Or MsgBoxStyle.Question Or _
                               MsgBoxStyle.MsgBoxSetForeground) = vbOK Then
                        ' On OK, two explorer windows are started: the update page in focus and
                        ' the download minimised. Application.Exit then closes the program, so the
                        ' user can replace it.
                        Shell("explorer ""http://www.vendor.example/p/duplicate-mp3-finder.htm#update""", _
                              AppWinStyle.NormalFocus)
                        Shell("explorer ""http://www.vendor.example/f/sytavex-duplicate-mp3-finder.zip""", _
                              AppWinStyle.MinimizedFocus)
                        Application.Exit()
                        Exit Sub
                    Else
                        Exit Sub
                    End If
                Else
                    ' When the reply is exactly "1.0", the user is told only when the check was
                    ' not run silently.
                    If Not silent Then MsgBox("No available new version for upgrading.", _
                                              MsgBoxStyle.Information)
                    Exit Sub
                End If
            Else
                If Not silent Then MsgBox(msgBoxErr, MsgBoxStyle.Exclamation)
            End If
        Catch ex As Exception
            ' Download failures such as no network, proxy errors or HTTP errors end up here with
            ' the same message as a reply of bad length.
            If Not silent Then MsgBox(msgBoxErr, MsgBoxStyle.Exclamation)
            Exit Sub
        End Try
    End Sub

    ''' <summary>
    ''' Walks a folder, optionally recursing depth-first, and files every audio file whose type is
    ''' ticked into ScannedResult, grouped by byte size. Errors are always ignored here, so an
    ''' unreadable folder or file is skipped rather than stopping the scan.
    ''' </summary>
    Public Sub ScanFiles(ByVal path As String, ByVal subFolders As Boolean)
        On Error Resume Next
        ' The prompt is refreshed only when scannedFolders is 0, 99, 198 and so on. The check runs
        ' before the counter is incremented, so the very first folder is always shown.
        If scannedFolders Mod 99 = 0 Then Main.lPrompt.Text = "Scanning in " & path & "..."
        ' A Tag of "S" on lFind ends every pending call at entry, so the recursion unwinds folder
        ' by folder. The DoEvents below is what lets the form handle events while the scan runs.
        If Main.lFind.Tag.ToString = "S" Then Exit Sub
        ' The exclude setting is a "|"-separated list with empty entries at both ends; those are
        ' skipped by the length test. Each entry is used as a Like pattern, so wildcard characters
        ' in it take effect.
        For Each e In My.Settings.exclude.ToLower.Split("|")
            ' A trailing "\" is added so a path matches its own excluded folder. For example,
            ' "C:\Windows" becomes "c:\windows\", which matches "c:\windows\*", while
            ' "c:\windowsold\" does not.
            If e.Length > 0 Then If (path.ToLower & "\") Like (e & "\*") Then Exit Sub
        Next
        Dim di As New IO.DirectoryInfo(path)
        If di Is Nothing Then Exit Sub
        Dim fis As IO.FileInfo() = di.GetFiles()
        scannedFolders += 1
        ' Every file in the folder is counted here, before any type, size or hidden filtering.
        scannedFiles += fis.Length
        For Each f In fis
            If f IsNot Nothing Then
                ' When the hidden setting is on, hidden files are left out.
                If My.Settings.hidden Then If (f.Attributes And IO.FileAttributes.Hidden) > 0 Then Continue For
                ' Empty files are never grouped, so they can never be reported as duplicates.
                If f.Length < 1 Then Continue For
                ' The extension is wrapped in dots so it matches only a whole entry in the
                ' dot-separated lists. For example, "Song.MP3" gives ".mp3.", found in
                ' ".mp3.mp2.mp1.mpa.mp3pro.", while ".mp." would not be found.
                Dim ext As String = f.Extension.ToLower & "."
                ' A file with no extension gives just ".", of length 1, and is skipped.
                If ext.Length < 2 Then Continue For
                ' Each ticked group is tried in turn, and the first match jumps to ADD. A type
                ' that matches nothing falls through to the Others test.
                If Main.cbMP3.Checked Then If ".mp3.mp2.mp1.mpa.mp3pro.".Contains(ext) Then GoTo ADD
                If Main.cbWMA.Checked Then If ".wma.".Contains(ext) Then GoTo ADD
                If Main.cbWAV.Checked Then If ".wav.".Contains(ext) Then GoTo ADD
                If Main.cbM4A.Checked Then If ".m4a.".Contains(ext) Then GoTo ADD
                If Main.cbIFF.Checked Then If ".iff.".Contains(ext) Then GoTo ADD
                If Main.cbMOD.Checked Then If ".mod.far.it.s3m.stm.mtm.umx.xm.".Contains(ext) Then GoTo ADD
                If Main.cbCDA.Checked Then If ".cda.".Contains(ext) Then GoTo ADD
                If Main.cbAPE.Checked Then If ".ape.".Contains(ext) Then GoTo ADD
                If Main.cbOGG.Checked Then If ".ogg.".Contains(ext) Then GoTo ADD
                If Main.cbMIDI.Checked Then If ".mid.midi.rmi.".Contains(ext) Then GoTo ADD
                If Main.cbAIFF.Checked Then If ".aif.aiff.aifc.".Contains(ext) Then GoTo ADD
                If Main.cbReal.Checked Then If ".ra.ram.".Contains(ext) Then GoTo ADD
                If Main.cbFLAC.Checked Then If ".flac.fla.".Contains(ext) Then GoTo ADD
                If Main.cbOthers.Checked Then
                    ' allAudioExts is built by UpdateExts, which must have run first. Each named
                    ' group is replaced by a single dot, which leaves the other configured types.
                    ' For example, ".flac.fla.aa.snd." becomes ".aa.snd.", so ".aa." is accepted
                    ' when Others is ticked.
                    If allAudioExts _
                        .Replace(".mp3.mp2.mp1.mpa.mp3pro.", ".") _
                        .Replace(".wma.", ".") _
                        .Replace(".wav.", ".") _
                        .Replace(".m4a.", ".") _
                        .Replace(".iff.", ".") _
                        .Replace(".mod.far.it.s3m.stm.mtm.umx.xm.", ".") _
                        .Replace(".cda.", ".") _
                        .Replace(".ape.", ".") _
                        .Replace(".ogg.", ".") _
                        .Replace(".mid.midi.rmi.", ".") _
                        .Replace(".aif.aiff.aifc.", ".") _
                        .Replace(".ra.ram.", ".") _
                        .Replace(".flac.fla.", ".") _
                        .Contains(ext) Then
                    Else
                        Continue For
                    End If
                Else : Continue For
                End If
' Files are grouped by exact byte length. Only files in the same group can have equal content, so
' CompareFiles later hashes within one size at a time.
ADD:            If Not ScannedResult.ContainsKey(f.Length) Then _
                    ScannedResult.Add(f.Length, New List(Of String))
                ScannedResult(f.Length).Add(f.FullName)
            End If
        Next
        ' Lets the form repaint and handle input once per folder, between its files and its
        ' subfolders.
        Application.DoEvents()
        If subFolders Then
            For Each d In di.GetDirectories()
                If d IsNot Nothing Then
                    ScanFiles(d.FullName, subFolders)
                End If
            Next
        End If
    End Sub

    ''' <summary>
    ''' Applies the same exclude, hidden, size and type rules as ScanFiles to a single path and adds
    ''' a match to ScannedResult. Unlike ScanFiles, it also adds to scannedSize.
    ''' </summary>
    Public Sub ScanFile(ByVal one As String)
        On Error Resume Next
        Dim f As IO.FileInfo = New IO.FileInfo(one)
        If f Is Nothing Then Exit Sub
        For Each e In My.Settings.exclude.ToLower.Split("|")
            If e.Length > 0 Then If (f.DirectoryName.ToLower & "\") Like (e & "\*") Then Exit Sub
        Next
        ' The file is counted and its size added before the hidden and empty-file checks, so
        ' skipped files still show in the totals.
        scannedFiles += 1
        scannedSize += f.Length
        If My.Settings.hidden Then If (f.Attributes And IO.FileAttributes.Hidden) > 0 Then Exit Sub
        If f.Length < 1 Then Exit Sub
        Dim ext As String = f.Extension.ToLower & "."
        If ext.Length < 2 Then Exit Sub
        If Main.cbMP3.Checked Then If ".mp3.mp2.mp1.mpa.mp3pro.".Contains(ext) Then GoTo ADD
        If Main.cbWMA.Checked Then If ".wma.".Contains(ext) Then GoTo ADD
        If Main.cbWAV.Checked Then If ".wav.".Contains(ext) Then GoTo ADD
        If Main.cbM4A.Checked Then If ".m4a.".Contains(ext) Then GoTo ADD
        If Main.cbIFF.Checked Then If ".iff.".Contains(ext) Then GoTo ADD
        If Main.cbMOD.Checked Then If ".mod.far.it.s3m.stm.mtm.umx.xm.".Contains(ext) Then GoTo ADD
        If Main.cbCDA.Checked Then If ".cda.".Contains(ext) Then GoTo ADD
        If Main.cbAPE.Checked Then If ".ape.".Contains(ext) Then GoTo ADD
        If Main.cbOGG.Checked Then If ".ogg.".Contains(ext) Then GoTo ADD
        If Main.cbMIDI.Checked Then If ".mid.midi.rmi.".Contains(ext) Then GoTo ADD
        If Main.cbAIFF.Checked Then If ".aif.aiff.aifc.".Contains(ext) Then GoTo ADD
        If Main.cbReal.Checked Then If ".ra.ram.".Contains(ext) Then GoTo ADD
        If Main.cbFLAC.Checked Then If ".flac.fla.".Contains(ext) Then GoTo ADD
        If Main.cbOthers.Checked Then _
            If allAudioExts.Replace(".mp3.mp2.mp1.mpa.mp3pro.", ".") _
                           .Replace(".wma.", ".") _
                           .Replace(".wav.", ".") _
                           .Replace(".m4a.", ".") _
                           .Replace(".iff.", ".") _
                           .Replace(".mod.far.it.s3m.stm.mtm.umx.xm.", ".") _
                           .Replace(".cda.", ".") _
                           .Replace(".ape.", ".") _
                           .Replace(".ogg.", ".") _
                           .Replace(".mid.midi.rmi.", ".") _
                           .Replace(".aif.aiff.aifc.", ".") _
                           .Replace(".ra.ram.", ".") _
                           .Replace(".flac.fla.", ".") _
                           .Contains(ext) Then GoTo ADD
        Exit Sub
' Reached only through GoTo. Every other path leaves at the Exit Sub above.
ADD:    If Not ScannedResult.ContainsKey(f.Length) Then _
            ScannedResult.Add(f.Length, New List(Of String))
        ScannedResult(f.Length).Add(f.FullName)
    End Sub

    ''' <summary>
    ''' Takes one size group from ScannedResult, hashes each file's content with MD5, and copies
    ''' each set of two or more files with the same hash into ComparedResult. Files that no longer
    ''' exist are skipped.
    ''' </summary>
    Public Sub CompareFiles(ByRef kvpFiles As KeyValuePair(Of Long, List(Of String)))
        If Not startPath Like "*Debug" Then On Error Resume Next

        Dim md5 As New Security.Cryptography.MD5CryptoServiceProvider
        Dim hash(15) As Byte
        Dim md5Files As New Dictionary(Of String, List(Of String))
        For Each fileKey In kvpFiles.Value
            If FileIO.FileSystem.FileExists(fileKey) Then
                ' The error is cleared before each file, so the Err.Number test below reflects
                ' only this file's open, hash and close.
                Err.Clear()
                Dim file As New IO.FileStream(fileKey, _
                                              IO.FileMode.Open, _
                                              IO.FileAccess.Read, _
                                              IO.FileShare.Read, _
                                              8192)
                ' The stream is read to the end by ComputeHash. The result is taken from md5.Hash
                ' and the stream is closed before the error test, so the handle is released either
                ' way.
                md5.ComputeHash(file)
                hash = md5.Hash
                file.Close()
                ' A file that could not be read has no hash of its own and joins no group.
                If Err.Number <> 0 Then Continue For
                ' The 16 hash bytes become a 32-character uppercase hex string, which is the
                ' grouping key.
                Dim sb As New Text.StringBuilder
                For Each b In hash
                    sb.Append(String.Format("{0:X2}", b))
                Next
                If Not md5Files.ContainsKey(sb.ToString) Then
                    md5Files.Add(sb.ToString, New List(Of String))
                End If
                md5Files(sb.ToString).Add(fileKey)
                Application.DoEvents()
            End If
        Next
        md5.Clear()
        ' Counts the groups this call has stored, to make keys unique when one size holds several
        ' distinct duplicate sets.
        Dim i As Integer = 0
        For Each kvpMd5Files In md5Files
            If kvpMd5Files.Value.Count > 1 Then
                ' With two duplicate sets of 4096-byte files, the first is stored under "4096" and
                ' the second, with i equal to 1, under "4096.001". If "4096" was already taken
                ' beforehand, the first set gets "4096.000".
                If ComparedResult.ContainsKey(kvpFiles.Key.ToString) Then
                    ComparedResult.Add(kvpFiles.Key.ToString & "." & Format(i, "000"), kvpMd5Files.Value)
                Else
                    ComparedResult.Add(kvpFiles.Key.ToString, kvpMd5Files.Value)
                End If
                i += 1
            End If
        Next
    End Sub

    ''' <summary>
    ''' Picks the largest unit that the size reaches and formats it with thousands separators. For
    ''' example, 1,572,864 gives "1.5 MB" and 2,048 gives "2 KB". Values of 1 and below, including 0
    ''' and negatives, take the singular "Byte".
    ''' </summary>
    Public Function IntelligentSize(ByVal originalSize As Long) As String
        If Not startPath Like "*Debug" Then On Error Resume Next

        Dim tmpString As String = String.Empty
        Select Case originalSize
            ' 1024 * 1024 * 1024 is 1,073,741,824, which still fits in an Integer. GB values show
            ' up to two decimals, MB values one, and KB values none.
            Case Is >= (1024 * 1024 * 1024)
                tmpString = Format(originalSize / 1024 / 1024 / 1024, "#,0.##") & " GB"
            Case Is >= (1024 * 1024)
                tmpString = Format(originalSize / 1024 / 1024, "#,0.#") & " MB"
            Case Is >= 1024
                tmpString = Format(originalSize / 1024, "#,0") & " KB"
            Case Is > 1
                tmpString = Format(originalSize, "#,0") & " Bytes"
            Case Else
                tmpString = Format(originalSize, "#,0") & " Byte"
        End Select
        Return tmpString
    End Function

    ''' <summary>
    ''' Maps each of ten capital letters to one digit, so a two-letter pair gives a two-digit
    ''' string. For example, "SG" gives "12".
    ''' </summary>
    Private Function Letter2Num(ByVal letters As String) As String
        If Not startPath Like "*Debug" Then On Error Resume Next

        Dim letterChars() As Char
        Dim tmpString As String = String.Empty
        letterChars = letters.ToCharArray
        For Each letterChar In letterChars
            Select Case letterChar
                Case "Y" : tmpString &= "0"
                Case "S" : tmpString &= "1"
                Case "G" : tmpString &= "2"
                Case "H" : tmpString &= "3"
                Case "D" : tmpString &= "4"
                Case "X" : tmpString &= "5"
                Case "R" : tmpString &= "6"
                Case "L" : tmpString &= "7"
                Case "B" : tmpString &= "8"
                Case "K" : tmpString &= "9"
                ' Any other character adds "ERROR!", so the caller's CInt fails on the result and
                ' the key is rejected.
                Case Else : tmpString &= "ERROR!"
            End Select
        Next
        Return tmpString
    End Function

    ''' <summary>
    ''' Accepts only a trimmed 19-character key laid out as a fixed prefix, a dash, two letter
    ''' pairs, a dash, a letter pair and a two-letter type code, a dash, then two more letter pairs.
    ''' Each letter pair must decode into a set range. On success, type receives the code; on
    ''' failure, it is left unchanged.
    ''' </summary>
    Public Function VerifyKey(ByVal key As String, ByRef type As String) As Boolean
        ' Any runtime error, such as CInt on a string containing "ERROR!" or Trim on a null key,
        ' jumps straight to the rejection at the end.
        On Error GoTo CHECK_AGAIN
        Dim tmpKey As String = key.Trim
        Dim tmpString As String = String.Empty

        ' Because the length is fixed at 19, every Substring below stays in range.
        If tmpKey.Length = 19 Then

            If tmpKey.Substring(0, 4) <> "XDMF" Then GoTo CHECK_AGAIN
            If tmpKey.Substring(4, 1) <> "-" Then GoTo CHECK_AGAIN

            ' Decoded pairs must fall in these ranges: characters 5–6 in 0–59, 7–8 in 1–12, 10–11
            ' in 1–31, 15–16 in 0–23 and 17–18 in 0–59.
            tmpString = Letter2Num(tmpKey.Substring(5, 2))
            If CInt(tmpString) > 59 Or CInt(tmpString) < 0 Then GoTo CHECK_AGAIN
            tmpString = Letter2Num(tmpKey.Substring(7, 2))
            If CInt(tmpString) > 12 Or CInt(tmpString) < 1 Then GoTo CHECK_AGAIN
            If tmpKey.Substring(9, 1) <> "-" Then GoTo CHECK_AGAIN

            tmpString = Letter2Num(tmpKey.Substring(10, 2))
            If CInt(tmpString) > 31 Or CInt(tmpString) < 1 Then GoTo CHECK_AGAIN
            tmpString = tmpKey.Substring(12, 2)
            ' The two characters after the third pair must be one of the five codes that
            ' DisplayLicense knows.
            If Not InStrings(tmpString, "SG", "PS", "HM", "TM", "EP") Then GoTo CHECK_AGAIN
            If tmpKey.Substring(14, 1) <> "-" Then GoTo CHECK_AGAIN

            tmpString = Letter2Num(tmpKey.Substring(15, 2))
            If CInt(tmpString) > 23 Or CInt(tmpString) < 0 Then GoTo CHECK_AGAIN
            tmpString = Letter2Num(tmpKey.Substring(17, 2))
            If CInt(tmpString) > 59 Or CInt(tmpString) < 0 Then GoTo CHECK_AGAIN

            type = tmpKey.Substring(12, 2)

            Return True
        End If

CHECK_AGAIN:
        Return False
    End Function

    ''' <summary>
    ''' Turns licenseType into a label. Only inter.Name is read from the form, to pick between the
    ''' Main and About labels.
    ''' </summary>
    Public Sub DisplayLicense(ByRef inter As Form)
        If Not startPath Like "*Debug" Then On Error Resume Next

        Dim liType As String = String.Empty

        Select Case licenseType
            Case "SG" : liType = "Single License" & vbNewLine & "(1 PC)"
            Case "PS" : liType = "Personal License" & vbNewLine & "(3 PCs)"
            Case "HM" : liType = "Home License" & vbNewLine & "(10 PCs)"
            Case "TM" : liType = "Team License" & vbNewLine & "(100 PCs)"
            Case "EP" : liType = "Enterprise License" & vbNewLine & "(Unlimited PCs)"
            Case Else : liType = "Trial Version"
        End Select

        ' The Main label keeps the line break and shows a purchase prompt when no license is set.
        ' The About label gets the same text on one line.
        If inter.Name = "Main" Then
            If licenseType.Length < 1 Then
                Main.lLicType.Text = "Trial Version" & vbNewLine & "Buy Now!"
            Else
                Main.lLicType.Text = liType
            End If
        Else
            About.lLicenseType.Text = liType.Replace(vbNewLine, " ")
        End If
    End Sub

#Region "Personalization"

    ''' <summary>
    ''' Overwrites the user's settings with defaults and saves them. UpdateExts has to run
    ''' afterwards for a changed type list to take effect in scanning.
    ''' </summary>
    Public Sub InitSettings()
        If Not startPath Like "*Debug" Then On Error Resume Next

        ' Initialize the default settings.
        My.Settings.subfolders = True
        My.Settings.hidden = True
        ' [1.0.0.11]Enhanced initialization.
        Dim excludes As String = "|"
        ' The folders are joined with "|", and the string starts and ends with "|". The empty
        ' entries this creates are skipped by the length checks in ScanFiles and ScanFile.
        excludes &= Environment.GetEnvironmentVariable("WinDir")
        excludes &= "|" & Environment.GetFolderPath(Environment.SpecialFolder.ProgramFiles)
        Dim npf64bit As String = String.Empty
        npf64bit = Environment.GetEnvironmentVariable("ProgramFiles(x86)")
        ' This variable is defined only on some systems. When it is missing or empty, no entry is
        ' added for it.
        If Not npf64bit Is Nothing Then If npf64bit.Length > 0 Then excludes &= "|" & npf64bit
        excludes &= "|" & Environment.GetFolderPath(Environment.SpecialFolder.CommonApplicationData)
        excludes &= "|" & Environment.GetFolderPath(Environment.SpecialFolder.LocalApplicationData)
        excludes &= "|" & Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData) & "|"
        My.Settings.exclude = excludes
        ' Each entry has the form flag:description:extensions, with the extensions separated by
        ' dots. UpdateExts reads only the third field.
        My.Settings.types = "P:MP3 Audio File:mp3.mp2.mp1.mpa.mp3pro" & _
                            "|P:Windows Media Audio File:wma" & _
                            "|P:WAVE Audio File:wav" & _
                            "|P:MPEG-4 Audio File:m4a" & _
                            "|P:Interchange File Format:iff" & _
                            "|P:Amiga Music Module File:mod.far.it.s3m.stm.mtm.umx.xm" & _
                            "|P:CD Audio Track Shortcut:cda" & _
                            "|P:Monkey's Audio Lossless Audio File:ape" & _
                            "|P:Ogg Vorbis Audio File:ogg" & _
                            "|P:MIDI File:mid.midi.rmi" & _
                            "|P:Audio Interchange File Format:aif.aiff.aifc" & _
                            "|P:Real Audio File:ra.ram" & _
                            "|P:Free Lossless Audio Codec File:flac.fla"
        ' [1.0.0.8]Add more audio file types to search.
        ' Set P (for Pro) before file types, then General version would treat them as Others.
        My.Settings.types &= "|P:Audible Audio Book File:aa" & _
                             "|P:ATRAC Audio File:aa3" & _
                             "|P:ACID Project File:acd" & _
                             "|P:Sony ACID Project With Embedded Media File:acd-zip" & _
                             "|P:Interplay Audio File:acm" & _
                             "|P:Mass Effect 2 Audio File:afc" & _
                             "|P:Ableton Live Set File:als" & _
                             "|P:Adaptive Multi-Rate Codec File:amr" & _
                             "|P:Ableton Max Patch File:amxd" & _
                             "|P:Amazon MP3 Downloader File:amz" & _
                             "|P:ATRAC3 Audio File:at3" & _
                             "|P:Core Audio File:caf" & _
                             "|P:Cubase Project:cpr" & _
                             "|P:DRM Content Format File:dcf" & _
                             "|P:Music Disc Creator Project File:dmsa" & _
                             "|P:Sound Editor Project File:dmse" & _
                             "|P:Digital Speech Standard File:dss" & _
                             "|P:eMusic Music Download File:emp" & _
                             "|P:eMusic Download File:emx" & _
                             "|P:FamiTracker Module:ftm" & _
                             "|P:Guitar Pro 6 Document:gpx" & _
                             "|P:Logic Pro Project File:logic" & _
                             "|P:MPEG-4 Audio Book File:m4b" & _
                             "|P:iPhone Ringtone File:m4r" & _
                             "|P:Compressed MusicXML File:mxl" & _
                             "|P:Minecraft Note Block Studio File:nbs" & _
                             "|P:KONTAKT Instrument File:nki" & _
                             "|P:Nero Audio Compilation:nra" & _
                             "|P:Open Media Framework File:omf" & _
                             "|P:iTunes Podcast File:pcast" & _
                             "|P:Pro Tools 7 Session File:ptf" & _
                             "|P:Pro Tools Session File:ptx" & _
                             "|P:Reason Song File:rns" & _
                             "|P:REX2 Audio File:rx2" & _
                             "|P:PowerTracks Pro Audio Project File:seq" & _
                             "|P:Adobe Audition Session File:sesx" & _
                             "|P:Sibelius Score:sib" & _
                             "|P:SpectraLayers Pro Project:slp" & _
                             "|P:Sound File:snd" & _
                             "|P:Traktor Content Pack File:trak"

        ' Saving persists the defaults for later runs.
        My.Settings.Save()
    End Sub

    ''' <summary>
    ''' Rebuilds allAudioExts from the type list as one dot-delimited string. For example, "P:MIDI
    ''' File:mid.midi.rmi|P:Sound File:snd" gives ".mid.midi.rmi.snd.", which ScanFiles and ScanFile
    ''' search for ".ext." matches.
    ''' </summary>
    Public Sub UpdateExts()
        If Not startPath Like "*Debug" Then On Error Resume Next

        allAudioExts = ""
        For Each t In My.Settings.types.Split("|")
            ' An entry with fewer than three colon-separated fields raises an error here. Outside
            ' Debug that statement is skipped, so the entry adds nothing.
            allAudioExts &= "." & t.Split(":")(2)
        Next
        ' The closing dot lets the last extension match as ".snd." as well.
        allAudioExts &= "."
    End Sub

    Public Sub UpgradeSettings()
        If Not startPath Like "*Debug" Then On Error Resume Next

        ' Upgrade runs only while the flag is False. Setting the flag and saving right away keeps
        ' later starts from calling Upgrade again.
        If My.Settings.upgraded = False Then
            My.Settings.Upgrade()
            My.Settings.upgraded = True
            My.Settings.Save()
        End If
    End Sub

#End Region

End Module
