Imports System.IO
Imports System.Reflection
Imports System.Threading
Imports BasicMouse

Public Class StartTests

    <Fact>
    Public Sub StartShowsTheNoticeAndBlocksWithHooksTrayBrowserAndProgram()
        Dim ran As String = Path.Combine(Machine.Home, "prog.ran")
        File.WriteAllText(Machine.Home & "/prog.sh", "#!/bin/sh" & vbLf & "touch """ & ran & """" & vbLf)
        Process.Start("chmod", "+x " & Machine.Home & "/prog.sh").WaitForExit()
        UseRunProg = True
        RunProg = Machine.Home & "/prog.sh"
        RunBrowser = True
        Dim notice As String = Nothing
        ' The notifier rises while the message is up: what it says is read before the answer.
        Dim ok As Action(Of Form) = Sub(f)
                                        Dim shown As Func(Of TaskBarNotifier) = Function() Application.OpenForms.OfType(Of TaskBarNotifier).FirstOrDefault(Function(n) n.Visible)
                                        If Blocking.Pump(Function() shown() IsNot Nothing) Then notice = CStr(GetType(TaskBarNotifier).GetField("text", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(shown()))
                                        Dialogs.Press(f, "OK")
                                    End Sub
        Dim start As Action(Of Form) = Sub(f)
                                           Dim bm As frmBasicMouse = CType(f, frmBasicMouse)
                                           Click(bm.btnBlockAll)
                                           bm.chkRB.Checked = True
                                           bm.BeginInvoke(New Action(AddressOf bm.TSBStart.PerformClick))
                                       End Sub
        Using keys As New Recorder(13), mouse As New Recorder(14), b As New Blocking("OK", start, ok, ok)
            Assert.Contains(b.Shown, Function(s) s.Contains("Shareware version started 30 days left!"))
            Assert.StartsWith("30 days left!", notice)
            Press(Windows.Forms.Keys.A)
            mouse_event(&H8, 0, 0, 0, IntPtr.Zero)
            Assert.Empty(keys.Events)
            Assert.Empty(mouse.Events)
            Assert.True(CType(b.Field("_TrayIcon"), NotifyIcon).Visible)
            Assert.Equal(New Object() {"http://www.funbrain.com"}, b.Browser().lstSites.Items.Cast(Of Object).ToArray())
            Assert.True(Blocking.Pump(Function() File.Exists(ran)))
        End Using
    End Sub

    <Fact>
    Public Sub ToolbarOpensResolutionActivationAndHelp()
        Dim act As Form = Nothing
        Dim register As Action(Of Form) = Sub(f)
                                              act = f
                                              CType(f, frmAct).txtCode.Text = "0123456789ABCDEF"
                                              f.BeginInvoke(New Action(Sub() Dialogs.Press(f, "OK")))
                                          End Sub
        Dim refused As Action(Of Form) = Sub(f)
                                             Dialogs.Press(f, "OK")
                                             act.BeginInvoke(New Action(Sub() Dialogs.Press(act, "Cancel")))
                                         End Sub
        Using user As New ReturningUser(), f As New frmBasicMouse()
            f.Show()
            Using d As New Dialogs("Close", register, refused, "OK")
                f.tsChangeRes.PerformClick()
                f.TSBPro.PerformClick()
                ' Mono finds no opener for a document (nor for the MailTo: and order page links):
                ' Process.Start throws, and Help says what to install.
                f.HelpToolStripMenuItem.PerformClick()
                Assert.Equal(4, d.Shown.Count)
                Assert.StartsWith("Change screen resolution", d.Shown(0))
                Assert.StartsWith("Register BasicMouse Pro", d.Shown(1))
                Assert.Contains("not valid", d.Shown(2))
                Assert.Contains("acrobat reader", d.Shown(3))
            End Using
            Assert.False(P84)
        End Using
    End Sub

    ''' <summary>
    ''' BasicMouse as its own process, on its own X display of the given size, for a fresh user who
    ''' has seen the wizard and the tip (Mono's registry file under that user's HOME).
    ''' </summary>
    Private Class Program
        Implements IDisposable
        Private ReadOnly X As Process
        Private ReadOnly Started As New List(Of Process)
        Private ReadOnly Display As String

        Public Sub New(ByVal size As String)
            X = Process.Start(New ProcessStartInfo("Xvfb", "-displayfd 1 -nolisten tcp -screen 0 " & size & "x24") With {.UseShellExecute = False, .RedirectStandardOutput = True})
            Display = ":" & X.StandardOutput.ReadLine()
        End Sub

        ''' <summary>Started with the given runtime: "mono", or a copy of it named as the program.</summary>
        Public Function Start(ByVal runtime As String) As Process
            Dim home As String = Path.Combine(Machine.Home, "user" & Started.Count & "-" & Display.Substring(1))
            Dim reg As String = Path.Combine(home, ".mono/registry/CurrentUser/software/valrolio/basicmouse")
            Directory.CreateDirectory(reg)
            File.WriteAllText(reg & "/values.xml", "<values><value name=""ShowWizard"" type=""string"">False</value><value name=""ShowTD"" type=""string"">False</value></values>")
            Dim psi As New ProcessStartInfo(runtime, "BasicMouse.exe") With {.UseShellExecute = False, .WorkingDirectory = Path.GetDirectoryName(New Uri(GetType(Main).Assembly.CodeBase).LocalPath)}
            For Each v In {"DISPLAY=" & Display, "HOME=" & home, "TEMP=" & home, "XDG_CONFIG_HOME=" & home & "/.config", "XDG_DATA_HOME=" & home & "/.local/share", "MONO_IOMAP=all"}
                psi.EnvironmentVariables(v.Split("="c)(0)) = v.Substring(v.IndexOf("="c) + 1)
            Next
            Started.Add(Process.Start(psi))
            Return Started.Last()
        End Function

        Private Function Xdo(ByVal args As String) As String
            Dim psi As New ProcessStartInfo("xdotool", args) With {.UseShellExecute = False, .RedirectStandardOutput = True, .RedirectStandardError = True}
            psi.EnvironmentVariables("DISPLAY") = Display
            Using p As Process = Process.Start(psi)
                Dim out As String = p.StandardOutput.ReadToEnd()
                p.WaitForExit()
                Return out.Trim()
            End Using
        End Function

        ''' <summary>The first visible window whose title matches, waited for up to ms; or "".</summary>
        Public Function Window(ByVal title As String, Optional ByVal ms As Integer = 30000) As String
            Dim clock As Stopwatch = Stopwatch.StartNew()
            Do
                Dim found As String = Xdo("search --onlyvisible --name """ & title & """").Split(CChar(vbLf)).First()
                If found <> "" OrElse clock.ElapsedMilliseconds >= ms Then Return found
                Thread.Sleep(200)
            Loop
        End Function

        ''' <summary>
        ''' Acts on the window, and again while it is still there (a key or click may come before
        ''' it takes input): Return pressed on it, or a click on its part named target. The forms
        ''' are made for 1024x768 and the display stand-in's switch leaves the X screen as it was:
        ''' the window is moved up first to bring that part on the screen.
        ''' </summary>
        Public Sub Answer(ByVal title As String, Optional ByVal target As String = Nothing)
            Dim w As String = Window(title)
            Assert.True(w <> "", "no window " & title)
            Dim clock As Stopwatch = Stopwatch.StartNew()
            Do While Window(title, 0) = w AndAlso clock.ElapsedMilliseconds < 30000
                If target Is Nothing Then
                    Xdo("windowfocus --sync " & w & " key Return")
                Else
                    Xdo("windowmove " & w & " 0 -200")
                    Dim part As String = Window(target, 0)
                    If part <> "" Then Xdo("mousemove --window " & part & " 5 5 click 1")
                End If
                Thread.Sleep(500)
            Loop
        End Sub

        Public Sub Dispose() Implements IDisposable.Dispose
            For Each p In Started
                If Not p.HasExited Then p.Kill()
            Next
            X.Kill()
        End Sub
    End Class

    <Fact>
    Public Sub At800x600TheResolutionOfferChangesItAndCancelPutsItBack()
        Using program As New Program("800x600")
            Dim p As Process = program.Start("mono")
            program.Answer("^Resolution Detecter$")
            ' "Resolution changed": the offer's resizer switched to 1024x768.
            program.Answer("^BasicMouse$")
            program.Answer("Shareware Version$")
            ' Cancel on the main form: CheckResolution puts 800x600 back through that resizer.
            program.Answer("^Valrolio BasicMouse", "^Cancel$")
            Assert.True(p.WaitForExit(20000))
            Assert.Equal(0, p.ExitCode)
        End Using
    End Sub

    ' Under Mono another process's name is its executable's: run as on Windows, from a runtime
    ' named after the program, the second one finds the first.
    <Fact>
    Public Sub ASecondInstanceSaysSoAndEnds()
        Dim runtime As String = Path.Combine(Machine.Home, "BasicMouse")
        If Not File.Exists(runtime) Then File.Copy("/usr/bin/mono-sgen", runtime)
        Process.Start("chmod", "+x " & runtime).WaitForExit()
        Using program As New Program("1024x768")
            Dim first As Process = program.Start(runtime)
            program.Window("Shareware Version$")
            Dim second As Process = program.Start(runtime)
            program.Answer("^BasicMouse$")
            Assert.True(second.WaitForExit(20000))
            Assert.Equal(0, second.ExitCode)
            Assert.False(first.HasExited)
        End Using
    End Sub

End Class
