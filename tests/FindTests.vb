Imports System.Runtime.InteropServices

Public Class FindTests
    <Fact>
    Public Sub FindShowsIdenticalFilesGroupedLargestFirst()
        Using folder As New AudioFolder(), run As New ProgramRun()
            Dim r As Result = run.FindIn(folder.Path)
            Dim copy As String = Path.Combine(folder.Path, "copy")
            ' Rows read name|folder|size. The 20000-byte pair leads because finalResult's
            ' DescComparer orders group keys by size, largest first. c.mp3 and the .xyz pair are
            ' absent: c.mp3 matches no other file's content, and .xyz is not a chosen type.
            Assert.Equal({"b.wav|" & folder.Path & "|20 KB", "b2.wav|" & folder.Path & "|20 KB",
                          "a.mp3|" & folder.Path & "|2 KB+", "a.mp3|" & copy & "|2 KB+"}, run.Rows(r))
            ' The seven files total 2 × 20000 + 3 × 2000 + 2 × 50 = 46100 bytes, about 45 KB,
            ' spread over the folder and its copy subfolder.
            Assert.Equal("45 KB for 7 Files in 2 Folders", run.Act(Function() r.lSScanned.Text))
            ' The four duplicate rows total 2 × 20000 + 2 × 2000 = 44000 bytes, about 43 KB, in
            ' two groups. With every size box checked, the filtered line reads the same.
            Assert.Equal("43 KB for 4 Duplicate Audio in 2 Groups", run.Act(Function() r.lSFound.Text))
            Assert.Equal("43 KB for 4 Duplicate Audio in 2 Groups", run.Act(Function() r.lSFiltered.Text))
            ' The pattern allows one digit and both Second and Seconds, so any find under ten
            ' seconds passes.
            Assert.Matches("^Did All Above in \d Seconds?$", run.Act(Function() r.lSDone.Text))
            run.Close(r)
            ' The tag reads "F" while a find runs, which the mouse test waits for, and "S" once it
            ' is over.
            Assert.Equal("S", run.Act(Function() run.Main.lFind.Tag.ToString))
        End Using
    End Sub

    <Fact>
    Public Sub FilterBoxesHideAndShowRowsBySize()
        Using folder As New AudioFolder(), run As New ProgramRun()
            Dim r As Result = run.FindIn(folder.Path)
            Dim all As String() = run.Rows(r)
            ' In SizeBox, cbSS covers group sizes from 10 KB up to 100 KB. That band holds the
            ' 20000-byte pair, so its two rows, the first two, are hidden.
            run.Act(Sub() r.cbSS.Checked = False)
            Assert.Equal(all.Skip(2), run.Rows(r))
            ' Two 2000-byte rows are left, 4000 bytes or about 4 KB, in one group. Summary writes
            ' "Group" for fewer than two groups.
            Assert.Equal("4 KB for 2 Duplicate Audio in 1 Group", run.Act(Function() r.lSFiltered.Text))
            run.Act(Sub() r.cbSS.Checked = True)
            ' Rows come back from Result's saved rows list, so they return in their earlier order.
            Assert.Equal(all, run.Rows(r))
            ' cbSA sets all five size boxes, and each one refilters, so no row stays. With zero
            ' groups, the word is still "Group".
            run.Act(Sub() r.cbSA.Checked = False)
            Assert.Empty(run.Rows(r))
            Assert.Equal("0 Byte for 0 Duplicate Audio in 0 Group", run.Act(Function() r.lSFiltered.Text))
            run.Act(Sub() r.cbSA.Checked = True)
            Assert.Equal(all, run.Rows(r))
            run.Close(r)
        End Using
    End Sub

    <Fact>
    Public Sub EmptySelectionsAreRefused()
        Using run As New ProgramRun()
            ' The test relies on no drive being chosen yet, so Specify has nothing to search.
            run.Act(Sub() run.Main.rbSpecify.Checked = True)
            run.Post(Sub() ProgramRun.Click(run.Main.lFind))
            Assert.Equal("Please select the drive(s) to find.", run.AnswerMsgBox("OK"))
            run.Act(Sub() run.Main.rbFF.Checked = True)
            ' F5 starts a find just as clicking lFind does, and meets the same checks.
            run.Post(Sub() run.Key(Keys.F5))
            Assert.Equal("Please select the folder(s) / file(s) to find.", run.AnswerMsgBox("OK"))
            ' Checking then unchecking cbAll leaves no type ticked. rbFF still has an empty list,
            ' so the type refusal that follows shows that types are checked before the folder and
            ' file list.
            run.Act(Sub()
                        run.Main.cbAll.Checked = True
                        run.Main.cbAll.Checked = False
                    End Sub)
            run.Post(Sub() ProgramRun.Click(run.Main.lFind))
            Assert.Equal("Please select the type(s) to find.", run.AnswerMsgBox("OK"))
            ' A refused request starts no find, so the tag never leaves "S".
            Assert.Equal("S", run.Act(Function() run.Main.lFind.Tag.ToString))
        End Using
    End Sub

    <Fact>
    Public Sub StopEndsTheFindBeforeTheNextListedItem()
        Using folder As New AudioFolder(), other As New AudioFolder(), run As New ProgramRun()
            run.ListEntries(folder.Path, other.Path)
            ' scannedFiles is shared in Globals and keeps earlier tests' counts, so it is cleared
            ' for the count below.
            run.Act(Sub() scannedFiles = 0)
            ' lVirtual starts a find when none runs; F6 is taken while the find scans.
            run.Post(Sub() ProgramRun.Click(run.Main.lVirtual))
            run.Post(Sub() run.Key(Keys.F6))
            ' pDrives is enabled again once the find has ended, and a count above zero shows that
            ' the scan ran before the stop.
            ProgramRun.WaitFor(Function() run.Act(Function() scannedFiles > 0 AndAlso run.Main.pDrives.Enabled))
            Assert.Equal("S", run.Act(Function() run.Main.lFind.Tag.ToString))
            ' The stop is seen as the subfolder's scan starts, so only the first folder's own files count.
            Assert.Equal(6, scannedFiles)
            ' A stopped find shows no Result window.
            Assert.False(run.Act(Function() Application.OpenForms.OfType(Of Result).Any(Function(f) f.Visible)))
        End Using
    End Sub

    <Fact>
    Public Sub StopFindingTakesTheMouseClickThatFollowsAClickOnFindNow()
        Using run As New ProgramRun()
            run.Act(Sub() run.Main.rbAll.Checked = True)
            ' With All Drives chosen, the find runs long enough for the stop click below to land
            ' while it is still going.
            run.MouseClick(run.Main.lFind)
            ProgramRun.WaitFor(Function() run.Act(Function() run.Main.lFind.Tag.ToString = "F"))
            ' Apart enough not to be a double-click; under Mono this click goes to whichever label
            ' still holds the mouse.
            Threading.Thread.Sleep(SystemInformation.DoubleClickTime * 2)
            run.MouseClick(run.Main.lStop)
            ' The find is over once pDrives is enabled again, and the tag then reads "S" rather
            ' than "F".
            ProgramRun.WaitFor(Function() run.Act(Function() run.Main.pDrives.Enabled))
            Assert.Equal("S", run.Act(Function() run.Main.lFind.Tag.ToString))
        End Using
    End Sub

    <Fact>
    Public Sub ClosingDuringAFindAsksAndAnswerNoKeepsTheWindow()
        Using folder As New AudioFolder(), run As New ProgramRun()
            run.ListEntries(folder.Path)
            ' Close is posted behind the click, so it arrives while the find runs, and Main asks
            ' before closing.
            run.Post(Sub() ProgramRun.Click(run.Main.lFind))
            run.Post(Sub() run.Main.Close())
            Assert.StartsWith("SytaVex Duplicate MP3 Finder is finding", run.AnswerMsgBox("No"))
            ' Answering No lets the find go on to show its Result, which is closed before Main is
            ' checked.
            run.Close(run.Window(Of Result)())
            Assert.True(run.Act(Function() run.Main.Visible))
        End Using
    End Sub

    ''' <summary>
    ''' Size 192 is Xlib's XEvent union on a 64-bit system (24 longs of 8 bytes each), so XSendEvent
    ''' reads a whole event. The fields follow XClientMessageEvent, with data0 and data1 standing as
    ''' data.l[0] and data.l[1].
    ''' </summary>
    <StructLayout(LayoutKind.Sequential, Size:=192)>
    Private Structure XClientMessageEvent
        ''' <summary>
        ''' Each Integer field is followed by an IntPtr one, and sequential layout pads each Integer
        ''' to eight bytes, just as the C struct does.
        ''' </summary>
        Dim type As Integer
        Dim serial As IntPtr
        Dim sendEvent As Integer
        Dim display As IntPtr
        Dim window As IntPtr
        Dim messageType As IntPtr
        Dim format As Integer
        Dim data0 As IntPtr
        Dim data1 As IntPtr
    End Structure

    ''' <summary>
    ''' Xlib is called directly so that the close request comes from outside the program, as a
    ''' window manager's would.
    ''' </summary>
    Private Declare Function XOpenDisplay Lib "libX11.so.6" (ByVal name As IntPtr) As IntPtr
    Private Declare Function XInternAtom Lib "libX11.so.6" (ByVal display As IntPtr, ByVal name As String, ByVal onlyIfExists As Boolean) As IntPtr
    Private Declare Function XSendEvent Lib "libX11.so.6" (ByVal display As IntPtr, ByVal window As IntPtr, ByVal propagate As Boolean, ByVal mask As IntPtr, ByRef e As XClientMessageEvent) As Integer
    Private Declare Function XCloseDisplay Lib "libX11.so.6" (ByVal display As IntPtr) As Integer

    ''' <summary>Asks a window to close, as a window manager's close button does.</summary>
    Private Shared Sub CloseWindow(ByVal window As String)
        Dim display As IntPtr = XOpenDisplay(IntPtr.Zero)
        ' In Xlib, type 33 is ClientMessage and format 32 reads the data as longs. The window id
        ' is the decimal one that xdotool prints. WM_PROTOCOLS carrying WM_DELETE_WINDOW is the
        ' standard close request.
        Dim e As New XClientMessageEvent With {.type = 33, .window = New IntPtr(Long.Parse(window)), .format = 32,
            .messageType = XInternAtom(display, "WM_PROTOCOLS", False), .data0 = XInternAtom(display, "WM_DELETE_WINDOW", False)}
        ' With an event mask of zero, Xlib delivers the event to the client that created the
        ' window, which is the program itself.
        XSendEvent(display, e.window, False, IntPtr.Zero, e)
        ' Closing the display flushes Xlib's output buffer, which is what actually sends the
        ' event.
        XCloseDisplay(display)
    End Sub

    <Fact>
    Public Sub ClosingDuringAFindAndAnsweringYesEndsTheProgram()
        ' The windows that the tests' own runs leave on the display are not the program's.
        Dim left As String() = If(ProgramRun.Xdotool("search --onlyvisible --name SytaVex"), "").Split(CChar(vbLf))
        ' shown waits for a visible window whose title matches the pattern and is not in left, and
        ' gives its id.
        Dim shown = Function(name As String) ProgramRun.WaitFor(Function() ProgramRun.Xdotool("search --onlyvisible --name " & name)?.Split(CChar(vbLf)).Except(left).FirstOrDefault())
        ' The program runs under mono as its own process, so its exit on Yes does not end the test
        ' host.
        Using program As Diagnostics.Process = Diagnostics.Process.Start("mono", """" & Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "SytaVexDuplicateMP3Finder.exe") & """")
            Try
                ' The anchored pattern matches only the main window's spaced title; the question
                ' box below is titled with the unspaced name.
                Dim window As String = shown("""^SytaVex Duplicate MP3 Finder$""")
                ' With the mouse off the window, the keys go to it: All Drives, then Find, whose scan of this
                ' machine's drives outlasts the test.
                ProgramRun.Xdotool("mousemove 0 0 windowfocus --sync " & window & " key alt+a F5")
                ' The pause lets the find begin, so that the close request arrives during it.
                Threading.Thread.Sleep(1000)
                CloseWindow(window)
                Dim question As String = shown("^SytaVexDuplicateMP3Finder$")
                ' Return takes the box's default button, and the program must then exit within ten
                ' seconds.
                ProgramRun.Xdotool("windowfocus --sync " & question & " key Return")
                Assert.True(program.WaitForExit(10000))
            Finally
                ' A program still running after a failed step is killed, so it does not stay on
                ' the display for later tests.
                If Not program.HasExited Then program.Kill()
            End Try
        End Using
    End Sub
End Class
