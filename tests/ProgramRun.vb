Imports System.Reflection
Imports System.Threading

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Starts the program as My.Application starts it, on an STA thread of its own, and lets a test
''' drive it from outside: Act runs on the program's thread, Post starts there what opens a modal
''' window, and the Answer functions reply to MsgBox, InputBox and the file dialogs.
''' </summary>
Friend Class ProgramRun
    Implements IDisposable

    Private ReadOnly thread As Thread
    Friend ReadOnly Main As Main

    Public Sub New()
        ' Mono's file dialogs open on the desktop folder and refuse to work without it.
        Directory.CreateDirectory(Environment.GetFolderPath(Environment.SpecialFolder.DesktopDirectory))
        Dim earlier As List(Of Main) = Application.OpenForms.OfType(Of Main).ToList()
        thread = New Thread(Sub() GetType(Main).Assembly.EntryPoint.Invoke(Nothing, New Object() {New String() {}}))
        thread.SetApartmentState(ApartmentState.STA)
        thread.IsBackground = True
        thread.Start()
        Main = WaitFor(Function() Application.OpenForms.OfType(Of Main).FirstOrDefault(Function(f) f.IsHandleCreated AndAlso f.Visible AndAlso Not earlier.Contains(f)))
        ' Until Mono has tied Main to its thread, Invoke would run the call on the test's own thread.
        WaitFor(Function() Main.InvokeRequired)
        ' Every run starts from the default options, with no folder excluded, once the start has read them.
        My.Settings.subfolders = True
        My.Settings.hidden = True
        My.Settings.exclude = "|"
    End Sub

    ''' <summary>Polls f until it gives something, for 20 seconds at most.</summary>
    Friend Shared Function WaitFor(Of T)(ByVal f As Func(Of T)) As T
        Dim limit As Date = Now.AddSeconds(20)
        Do
            Dim found As T = f()
            If found IsNot Nothing AndAlso Not found.Equals(False) Then Return found
            If Now > limit Then Throw New TimeoutException("Nothing came: " & String.Join(",", Application.OpenForms.Cast(Of Form).Select(Function(x) x.GetType().Name & ":" & x.Text & ":" & x.Visible)))
            Thread.Sleep(50)
        Loop
    End Function

    Friend Function Act(Of T)(ByVal f As Func(Of T)) As T
        Return CType(Main.Invoke(f), T)
    End Function

    Friend Sub Act(ByVal a As Action)
        Main.Invoke(a)
    End Sub

    Friend Sub Post(ByVal a As Action)
        Main.BeginInvoke(a)
    End Sub

    ''' <summary>Clicks a control as a user does; run it on the program's thread.</summary>
    Friend Shared Sub Click(ByVal c As Control)
        GetType(Control).GetMethod("OnClick", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(c, New Object() {EventArgs.Empty})
    End Sub

    ''' <summary>Chooses an item of one of the main window's menus; run it on the program's thread.</summary>
    Friend Shared Sub Choose(ByVal item As ToolStripItem)
        GetType(ToolStrip).GetMethod("OnItemClicked", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(item.Owner, New Object() {New ToolStripItemClickedEventArgs(item)})
    End Sub

    ''' <summary>Presses a key on the main window; run it on the program's thread.</summary>
    Friend Sub Key(ByVal keyData As Keys)
        GetType(Control).GetMethod("OnKeyDown", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(Main, New Object() {New KeyEventArgs(keyData)})
    End Sub

    ''' <summary>Runs xdotool, which clicks and types on the display as a user does; gives what it prints, or Nothing.</summary>
    Friend Shared Function Xdotool(ByVal args As String) As String
        Using p As Diagnostics.Process = Diagnostics.Process.Start(New Diagnostics.ProcessStartInfo("xdotool", args) With {.UseShellExecute = False, .RedirectStandardOutput = True})
            Dim printed As String = p.StandardOutput.ReadToEnd().Trim()
            p.WaitForExit()
            Return If(printed = "", Nothing, printed)
        End Using
    End Function

    ''' <summary>Clicks a control of the program's with the real mouse.</summary>
    Friend Sub MouseClick(ByVal c As Control)
        Dim p As Drawing.Point = Act(Function() c.PointToScreen(New Drawing.Point(20, 20)))
        Xdotool("mousemove " & p.X & " " & p.Y & " click 1")
    End Sub

    ''' <summary>Moves the mouse onto a control and off it again; gives the colours watched takes on and off it.</summary>
    Friend Shared Function Hover(ByVal c As Control, ByVal watched As Control) As Drawing.Color()
        Dim flags As BindingFlags = BindingFlags.NonPublic Or BindingFlags.Instance
        GetType(Control).GetMethod("OnMouseEnter", flags).Invoke(c, New Object() {EventArgs.Empty})
        Dim colourOn As Drawing.Color = watched.BackColor
        GetType(Control).GetMethod("OnMouseLeave", flags).Invoke(c, New Object() {EventArgs.Empty})
        Return {colourOn, watched.BackColor}
    End Function

    ''' <summary>Waits for an open window of the program's that fits, and gives it.</summary>
    Friend Function Window(Of T As Form)(Optional ByVal fits As Func(Of T, Boolean) = Nothing) As T
        Window = WaitFor(Function() Act(Function() Application.OpenForms.OfType(Of T).FirstOrDefault(Function(f) f.Visible AndAlso (fits Is Nothing OrElse fits(f)))))
        ' Mono shows a modal window a second time as its loop starts, which runs VisibleChanged again.
        Thread.Sleep(200)
    End Function

    ''' <summary>Waits for a MsgBox, clicks the button that reads button, and gives the message.</summary>
    Friend Function AnswerMsgBox(ByVal button As String) As String
        Dim box As Form = Window(Of Form)(Function(f) f.GetType().Name = "MessageBoxForm" AndAlso f.Controls.OfType(Of Button).Any(Function(b) b.Text = button))
        AnswerMsgBox = Act(Function()
                       Dim text As String = CStr(box.GetType().GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(box))
                       box.Controls.OfType(Of Button).First(Function(b) b.Text = button).PerformClick()
                       Return text
                   End Function)
        ' The answer may have ended the program, and Main with it.
        WaitFor(Function()
                    Try
                        Return Act(Function() Not box.Modal)
                    Catch ex As InvalidOperationException
                        Return Main.IsDisposed
                    End Try
                End Function)
    End Function

    ''' <summary>Waits for an InputBox, types answer into it and clicks OK; gives the prompt.</summary>
    Friend Function AnswerInputBox(ByVal answer As String) As String
        Dim box As Form = Window(Of Form)(Function(f) f.GetType() Is GetType(Form) AndAlso f.Controls.OfType(Of TextBox).Any)
        Return Act(Function()
                       box.Controls.OfType(Of TextBox).First().Text = answer
                       box.Controls.OfType(Of Button).First(Function(b) b.Text = "OK").PerformClick()
                       Return box.Controls.OfType(Of Label).First().Text
                   End Function)
    End Function

    ''' <summary>Waits for a file or folder dialog of the program's to open, and answers it.</summary>
    Friend Sub AnswerDialog(ByVal dialog As CommonDialog, ByVal ok As Boolean, Optional ByVal fileName As String = Nothing)
        Dim flags As BindingFlags = BindingFlags.NonPublic Or BindingFlags.Instance
        Dim field = Function(name As String) As Object
                        Dim t As Type = dialog.GetType()
                        Do While t.GetField(name, flags) Is Nothing
                            t = t.BaseType
                        Loop
                        Return t.GetField(name, flags).GetValue(dialog)
                    End Function
        Dim form As Form = WaitFor(Function() Act(Function() CType(field("form"), Form)))
        WaitFor(Function() Act(Function() form.Visible))
        ' Mono fills a file dialog's view after it shows, which can undo an answer; so it is given again
        ' until the dialog closes.
        WaitFor(Function()
                    Act(Sub()
                            If Not ok Then
                                CType(field("cancelButton"), Button).PerformClick()
                            ElseIf TypeOf dialog Is FolderBrowserDialog Then
                                CType(field("okButton"), Button).PerformClick()
                            Else
                                CType(field("fileNameComboBox"), ComboBox).Text = fileName
                                CType(field("openSaveButton"), Button).PerformClick()
                            End If
                        End Sub)
                    Thread.Sleep(200)
                    Return Not Act(Function() form.Visible)
                End Function)
    End Sub

    ''' <summary>Lists the folders and files to find over, and chooses that mode (rbFF).</summary>
    Friend Sub ListEntries(ByVal ParamArray entries() As String)
        Act(Sub()
                Main.lbFF.Items.Clear()
                Main.lbFF.Items.AddRange(entries)
                Main.rbFF.Checked = True
            End Sub)
    End Sub

    ''' <summary>
    ''' Finds over the listed folders and files as a user does (rbFF, then Find Now!) and gives the
    ''' Result window once it shows.
    ''' </summary>
    Friend Function FindIn(ByVal ParamArray entries() As String) As Result
        ListEntries(entries)
        Return Find()
    End Function

    ''' <summary>Clicks Find Now! and gives the Result window once it shows.</summary>
    Friend Function Find() As Result
        Post(Sub() Click(Main.lFind))
        Return Window(Of Result)()
    End Function

    ''' <summary>Closes a modal window of the program's and waits until its loop and any find have ended.</summary>
    Friend Sub Close(ByVal window As Form, Optional ByVal button As Button = Nothing)
        Act(Sub() If button Is Nothing Then window.Close() Else button.PerformClick())
        WaitFor(Function() Act(Function() Not window.Modal AndAlso Main.lFind.Tag.ToString <> "F"))
    End Sub

    ''' <summary>The rows a Result window shows, each as "name|folder|size", green ones marked "+".</summary>
    Friend Function Rows(ByVal r As Result) As String()
        Return Act(Function() r.tlv.Items.Cast(Of ListViewItem).Select(Function(l) _
            l.Text & "|" & l.SubItems(1).Text & "|" & l.SubItems(2).Text & If(l.ForeColor = Drawing.Color.FromArgb(0, 153, 0), "+", "")).ToArray())
    End Function

    ''' <summary>Closes the main window and waits for the program to end.</summary>
    Public Sub Dispose() Implements IDisposable.Dispose
        ' A test may have ended the program itself.
        If Not Main.IsDisposed Then Post(Sub() Main.Close())
        thread.Join(20000)
    End Sub
End Class
