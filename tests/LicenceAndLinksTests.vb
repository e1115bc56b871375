Imports System.Net
Imports System.Net.Sockets

''' <summary>About, the licence and More menus, the links, Check Latest Version and the hover colours.</summary>
Public Class LicenceAndLinksTests
    ''' <summary>
    ''' The stubs folder is expected four levels above the test output folder. It holds the explorer
    ''' stub whose log Opened reads.
    ''' </summary>
    Private Shared ReadOnly stubs As String = Path.GetFullPath(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "../../../../stubs"))
    ''' <summary>
    ''' Shared, so every test instance and the update test's listener use the one port that
    ''' http_proxy names.
    ''' </summary>
    Private Shared ReadOnly proxyPort As Integer = FreePort()
    ''' <summary>
    ''' xUnit makes a new instance for each test, so each test gets its own empty explorer log.
    ''' </summary>
    Private ReadOnly log As String = Path.GetTempFileName()

    Public Sub New()
        ' As the README's start command has it: stubs/ first on PATH, and the update server reached through http_proxy.
        If Not Environment.GetEnvironmentVariable("PATH").StartsWith(stubs) Then
            Environment.SetEnvironmentVariable("PATH", stubs & ":" & Environment.GetEnvironmentVariable("PATH"))
        End If
        Environment.SetEnvironmentVariable("http_proxy", "http://127.0.0.1:" & proxyPort)
        ' Opened reads this file for the URLs handed to explorer, one per line.
        Environment.SetEnvironmentVariable("EXPLORER_LOG", log)
    End Sub

    Private Shared Function FreePort() As Integer
        ' Port 0 lets the system pick a free port. The listener is stopped at once, leaving the
        ' port free for the update server to bind.
        Dim l As New TcpListener(IPAddress.Loopback, 0)
        l.Start()
        FreePort = CType(l.LocalEndpoint, IPEndPoint).Port
        l.Stop()
    End Function

    ''' <summary>Waits until explorer has been asked for count URLs, and gives them.</summary>
    Private Function Opened(ByVal count As Integer) As String()
        ' Until the log holds count lines, the lambda gives Nothing and WaitFor keeps waiting. The
        ' file is then read once more for the result.
        Return ProgramRun.WaitFor(Function() If(File.ReadAllLines(log).Length >= count, File.ReadAllLines(log), Nothing))
    End Function

    <Fact>
    Public Sub AboutShowsTheLicenceType()
        Using run As New ProgramRun()
            run.Post(Sub() ProgramRun.Click(run.Main.lAbout))
            Dim a As About = run.Window(Of About)()
            ' No key is stored, so licenseType is empty and About shows Trial Version.
            Assert.Equal("Trial Version", run.Act(Function() a.lLicenseType.Text))
            run.Close(a, a.bOK)
        End Using
    End Sub

    <Fact>
    Public Sub WrongKeyIsRefusedAndEmptyInputLeavesUnregistered()
        ' Clearing the key before the run makes VerifyKey leave licenseType empty at startup.
        My.Settings.key = ""
        Using run As New ProgramRun()
            run.Post(Sub() ProgramRun.Choose(run.Main.tsmiLInput))
            ' The wrong key is refused with a message and the input box comes back. The empty
            ' answer after it ends the prompt without storing anything.
            Assert.StartsWith("If you have purchased a license", run.AnswerInputBox("XDMF-AAAA-BBBB-CCCC"))
            Assert.Equal("Please input the correct license key.", run.AnswerMsgBox("OK"))
            run.AnswerInputBox("")
            ' Waits until Main is the only visible form, so that the prompt has fully closed.
            ProgramRun.WaitFor(Function() Not run.Act(Function() Application.OpenForms.Cast(Of Form).Any(Function(f) f.Visible AndAlso f IsNot run.Main)))
            Assert.Equal("", My.Settings.key)
            Assert.Equal("", licenseType)
            Assert.Equal("Trial Version" & vbNewLine & "Buy Now!", run.Act(Function() run.Main.lLicType.Text))
        End Using
    End Sub

    <Fact>
    Public Sub MenusAndLinksOpenTheirPagesThroughExplorer()
        Using run As New ProgramRun()
            Dim m As Main = run.Main
            ' Nine links, one help request and four menu items make the fourteen URLs awaited
            ' below.
            For Each link As Control In {m.lLogo, m.lEFN, m.lHome, m.lHelp, m.lRecomm, m.lFB, m.lTwitter, m.lGP, m.lLicType}
                run.Act(Sub() ProgramRun.Click(link))
            Next
            ' OnHelpRequested is not public, so it is invoked by reflection with the same
            ' arguments a help request carries.
            run.Act(Sub() m.GetType().GetMethod("OnHelpRequested", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(m, {New HelpEventArgs(Drawing.Point.Empty)}))
            For Each item In {m.tsmiLBuy, m.tsmiLRetrieve, m.tsmiSupport, m.tsmiTSSI}
                run.Act(Sub() ProgramRun.Choose(item))
            Next
            Dim home As String = "http://SytaVexSoftware.example/p/duplicate-mp3-finder.htm"
            Dim buy As String = "http://www.vendor.example/order-duplicate-finder.htm"
            ' Both lists are sorted, so the test checks which URLs were opened and how often, not
            ' in what order.
            Assert.Equal({home, home, home, home & "#usage", home & "#recommend", "https://www.facebook.com/xixisoftware",
                          "https://twitter.com/SytaVexSoftware", "https://plus.google.com/000000000000000000000", buy,
                          home & "#usage", buy, "http://SytaVexSoftware.example/support.htm#key",
                          "http://SytaVexSoftware.example/support.htm#email", "http://SytaVexSoftware.example/"}.OrderBy(Function(u) u), Opened(14).OrderBy(Function(u) u))
        End Using
    End Sub

    <Fact>
    Public Sub CheckLatestVersionAnswersAsTheUpdateServerDoes()
        ' A fresh folder is made for each run, and the version file is served from its v
        ' subfolder.
        Dim served As String = Path.Combine(Path.GetTempPath(), "dmf-updates-" & Guid.NewGuid().ToString("N"))
        Directory.CreateDirectory(Path.Combine(served, "v"))
        ' The listener takes proxyPort, so the program's requests, sent through http_proxy, reach
        ' UpdateServer.Serve whatever host they name.
        Dim server As New TcpListener(IPAddress.Loopback, proxyPort)
        server.Start()
        Dim serving As New Threading.Thread(Sub() UpdateServer.Serve(server, served))
        serving.Start()
        Using run As New ProgramRun()
            ' A served version of 1.0 is treated as no newer than the program's own.
            File.WriteAllText(Path.Combine(served, "v", "xxdmf.txt"), "1.0")
            run.Post(Sub() ProgramRun.Choose(run.Main.tsmiLatest))
            Assert.Equal("No available new version for upgrading.", run.AnswerMsgBox("OK"))
            ' Stopping the listener makes AcceptTcpClient throw, so Serve returns and Join ends.
            ' The next check then finds nothing listening.
            server.Stop()
            serving.Join()
            run.Post(Sub() ProgramRun.Choose(run.Main.tsmiLatest))
            Assert.StartsWith("Cannot connect to Vendor server", run.AnswerMsgBox("OK"))
            ' A stopped TcpListener is rebuilt on the same port, and 1.1 is then served as a newer
            ' version.
            server = New TcpListener(IPAddress.Loopback, proxyPort)
            server.Start()
            serving = New Threading.Thread(Sub() UpdateServer.Serve(server, served))
            serving.Start()
            File.WriteAllText(Path.Combine(served, "v", "xxdmf.txt"), "1.1")
            run.Post(Sub() ProgramRun.Choose(run.Main.tsmiLatest))
            Assert.StartsWith("New version found", run.AnswerMsgBox("OK"))
            ' The update offer opens the download and the update section of the product page.
            Assert.Equal({"http://www.vendor.example/f/sytavex-duplicate-mp3-finder.zip", "http://www.vendor.example/p/duplicate-mp3-finder.htm#update"}, Opened(2).OrderBy(Function(u) u))
            ' After the offer, the program closes Main itself, and the test waits for that before
            ' the run is disposed.
            ProgramRun.WaitFor(Function() run.Main.IsDisposed)
        End Using
        ' Stopping the rebuilt listener here also ends the second serving thread.
        server.Stop()
        Directory.Delete(served, True)
    End Sub

    <Fact>
    Public Sub ButtonsTakeTheHoverColourAndTheirBaseColourBack()
        Using run As New ProgramRun()
            Dim m As Main = run.Main
            ' Going by the test's name, each pair below holds a hover colour and a base colour.
            Dim hover As Drawing.Color = Drawing.Color.FromArgb(58, 98, 143)
            Dim green As Drawing.Color = Drawing.Color.FromArgb(0, 153, 0)
            Assert.Equal({hover, green}, run.Act(Function() ProgramRun.Hover(m.lHome, m.lHome)))
            Assert.Equal({hover, green}, run.Act(Function() ProgramRun.Hover(m.lFind, m.lVirtual)))
            Assert.Equal({hover, green}, run.Act(Function() ProgramRun.Hover(m.lVirtual, m.lStop)))
            ' lReset's second colour is a blue rather than the green the other labels share.
            Assert.Equal({hover, Drawing.Color.FromArgb(0, 148, 217)}, run.Act(Function() ProgramRun.Hover(m.lReset, m.lReset)))
            ' lLicType's pair runs the other way round: green first, then the hover colour.
            Assert.Equal({green, hover}, run.Act(Function() ProgramRun.Hover(m.lLicType, m.lLicType)))
        End Using
    End Sub
End Class
