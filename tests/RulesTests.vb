''' <summary>
''' The rules that Find rests on: which files a scan takes, how a length group is split, how the
''' groups are ordered and how sizes read.
''' </summary>
Public Class RulesTests
    ''' <summary>Scans as the program does, on its thread, and gives the names of the files taken.</summary>
    Private Shared Function Taken(ByVal run As ProgramRun, ByVal setup As Action, ByVal scan As Action) As String()
        ' setup changes the main window's boxes, so everything runs on its thread through Act.
        ' ScannedResult is cleared first so that only this scan's files are gathered. The names
        ' are sorted ordinally, which puts "x.MP3" before "x.mp2", so the arrays compare in a
        ' fixed order.
        Return run.Act(Function()
                           ScannedResult.Clear()
                           setup()
                           scan()
                           Return ScannedResult.Values.SelectMany(Function(v) v).Select(Function(p) Path.GetFileName(p)).OrderBy(Function(n) n, StringComparer.Ordinal).ToArray()
                       End Function)
    End Function

    ''' <summary>Checks only the given type boxes of the main window.</summary>
    Private Shared Sub CheckOnly(ByVal run As ProgramRun, ByVal ParamArray boxes() As CheckBox)
        ' cbAll is set before it is cleared so that the clearing is a real change even when cbAll
        ' was already unchecked. This clears every type box, leaving only the given boxes checked.
        run.Main.cbAll.Checked = True
        run.Main.cbAll.Checked = False
        For Each box In boxes
            box.Checked = True
        Next
    End Sub

    <Fact>
    Public Sub ExtensionsMatchTheirTypeBoxAndAllOtherAudioTheRest()
        Using folder As New AudioFolder(), run As New ProgramRun()
            For Each name In {"x.MP3", "x.mp2", "x.p3", "x.flac", "x.aa", "x.aac", "noext"}
                folder.Write(name, 10, 1)
            Next
            Dim m As Main = run.Main
            run.Act(Sub()
                        InitSettings()
                        UpdateExts()
                    End Sub)
            ' cbMP3 takes .mp2 too and matches extensions regardless of case, but not x.p3. The
            ' expected a.mp3 and c.mp3 come from the folder as AudioFolder creates it.
            Assert.Equal({"a.mp3", "c.mp3", "x.MP3", "x.mp2"}, Taken(run, Sub() CheckOnly(run, m.cbMP3), Sub() ScanFiles(folder.Path, False)))
            Assert.Equal({"x.flac"}, Taken(run, Sub() CheckOnly(run, m.cbFLAC), Sub() ScanFiles(folder.Path, False)))
            ' cbOthers takes x.aa, but neither x.aac nor the file with no extension.
            Assert.Equal({"x.aa"}, Taken(run, Sub() CheckOnly(run, m.cbOthers), Sub() ScanFiles(folder.Path, False)))
            Assert.Equal({"x.aa"}, Taken(run, Sub() CheckOnly(run, m.cbOthers), Sub() ScanFile(Path.Combine(folder.Path, "x.aa"))))
            ' ScanFile applies the same type test to a single path, so x.MP3 is refused while only
            ' cbOthers is checked.
            Assert.Empty(Taken(run, Sub() CheckOnly(run, m.cbOthers), Sub() ScanFile(Path.Combine(folder.Path, "x.MP3"))))
        End Using
    End Sub

    <Fact>
    Public Sub HiddenFilesAreSkippedByTheOptionAndEmptyFilesAlways()
        Using folder As New AudioFolder(), run As New ProgramRun()
            Dim empty As String = folder.Write("sub/empty.mp3", 0, 1)
            folder.Write("sub/.hidden.mp3", 10, 1)
            folder.Write("sub/shown.mp3", 10, 1)
            Dim subFolder As String = Path.GetDirectoryName(empty)
            ' Under the hidden = True that ProgramRun sets, the dot-named file is skipped both in
            ' a folder scan and as a single file.
            Assert.Equal({"shown.mp3"}, Taken(run, Sub() CheckOnly(run, run.Main.cbMP3), Sub() ScanFiles(subFolder, False)))
            Assert.Empty(Taken(run, Sub() CheckOnly(run, run.Main.cbMP3), Sub() ScanFile(Path.Combine(subFolder, ".hidden.mp3"))))
            My.Settings.hidden = False
            ' With the option off, .hidden.mp3 is taken, and it sorts first because '.' comes
            ' before letters in ordinal order.
            Assert.Equal({".hidden.mp3", "shown.mp3"}, Taken(run, Sub() CheckOnly(run, run.Main.cbMP3), Sub() ScanFiles(subFolder, False)))
            ' Hidden files are allowed at this point, yet the empty file is still refused.
            Assert.Empty(Taken(run, Sub() CheckOnly(run, run.Main.cbMP3), Sub() ScanFile(empty)))
        End Using
    End Sub

    <Fact>
    Public Sub ExcludedFoldersAreSkippedWithTheirFiles()
        Using folder As New AudioFolder(), run As New ProgramRun()
            Dim copy As String = Path.Combine(folder.Path, "copy")
            ' The exclude setting holds each folder between '|' marks. With copy listed, the
            ' recursive scan skips everything inside copy, and a single file inside it is refused
            ' as well.
            My.Settings.exclude = "|" & copy & "|"
            Assert.Equal({"a.mp3", "c.mp3"}, Taken(run, Sub() CheckOnly(run, run.Main.cbMP3), Sub() ScanFiles(folder.Path, True)))
            Assert.Empty(Taken(run, Sub() CheckOnly(run, run.Main.cbMP3), Sub() ScanFile(Path.Combine(copy, "a.mp3"))))
            My.Settings.exclude = "|" & folder.Path & "|"
            ' Excluding the scanned root itself takes nothing, even though the scan starts there.
            Assert.Empty(Taken(run, Sub() CheckOnly(run, run.Main.cbMP3), Sub() ScanFiles(folder.Path, True)))
            ' A folder named as a network share is not taken for the empty entries around the list.
            Directory.SetCurrentDirectory(folder.Path)
            ' On this platform backslashes are ordinary name characters, so this writes a folder
            ' literally named "\\srv" under the current directory, and ScanFiles receives that
            ' relative name as it is.
            folder.Write("\\srv/e.mp3", 10, 1)
            Assert.Equal({"e.mp3"}, Taken(run, Sub() CheckOnly(run, run.Main.cbMP3), Sub() ScanFiles("\\srv", True)))
            ' The current directory is restored so that later code resolves relative paths from
            ' the base directory again.
            Directory.SetCurrentDirectory(AppContext.BaseDirectory)
        End Using
    End Sub

    <Fact>
    Public Sub CompareFilesSplitsALengthGroupByContent()
        Using folder As New AudioFolder(), run As New ProgramRun()
            ' All five files are 100 bytes long. The last Write argument pairs them as 5, 5, 6, 6
            ' and 7, and the two pairs are expected to end up in separate groups.
            Dim files As New List(Of String) From {
                folder.Write("p1.mp3", 100, 5), folder.Write("p2.mp3", 100, 5),
                folder.Write("q1.mp3", 100, 6), folder.Write("q2.mp3", 100, 6), folder.Write("r.mp3", 100, 7)}
            ' r.mp3 is locked while it is compared, so it has no hash of its own to join a group with.
            Dim groups = run.Act(Function()
                                     ComparedResult.Clear()
                                     ' FileShare.None makes every other open of r.mp3 fail until
                                     ' this Using ends, right after CompareFiles returns.
                                     Using New FileStream(files(4), FileMode.Open, FileAccess.ReadWrite, FileShare.None)
                                         CompareFiles(New KeyValuePair(Of Long, List(Of String))(100, files))
                                     End Using
                                     ' Group keys are strings. The first group of a length is
                                     ' keyed by the length itself and a further group of the same
                                     ' length gets a suffix, so here the keys are "100" and
                                     ' "100.001".
                                     Return ComparedResult.ToDictionary(Function(p) p.Key, Function(p) p.Value.Select(Function(f) Path.GetFileName(f)).ToArray())
                                 End Function)
            Assert.Equal(2, groups.Count)
            Assert.Equal(2, groups("100").Length)
            Assert.Equal(2, groups("100.001").Length)
            Assert.Equal(4, groups.Values.SelectMany(Function(v) v).Distinct().Count())
            Assert.DoesNotContain("r.mp3", groups.Values.SelectMany(Function(v) v))
        End Using
    End Sub

    <Fact>
    Public Sub DescComparerOrdersGroupKeysAsSizesLargestFirst()
        ' Keys are ordered as numbers, largest first, with a suffixed key above its plain length.
        ' Ordinal string order would put "999" above "4096".
        Dim groups As New SortedDictionary(Of String, Integer)(New DescComparer())
        For Each key In {"20", "4096", "100", "4096.001", "4096.002", "999"}
            groups.Add(key, 0)
        Next
        Assert.Equal({"4096.002", "4096.001", "4096", "999", "100", "20"}, groups.Keys)
    End Sub

    <Fact>
    Public Sub IntelligentSizeReadsInItsUnits()
        ' Below 1024 a size is given in Bytes, with a thousands separator and the singular for 1.
        ' 1536 / 1024 = 1.5 shows as "2 KB", while 1572864 / 1024² = 1.5 MB and 2415919104 / 1024³
        ' = 2.25 GB keep their fractions.
        Assert.Equal("1 Byte", IntelligentSize(1))
        Assert.Equal("2 Bytes", IntelligentSize(2))
        Assert.Equal("1,023 Bytes", IntelligentSize(1023))
        Assert.Equal("2 KB", IntelligentSize(1536))
        Assert.Equal("1.5 MB", IntelligentSize(1572864))
        Assert.Equal("2.25 GB", IntelligentSize(2415919104))
    End Sub
End Class
