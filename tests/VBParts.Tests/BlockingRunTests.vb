Imports System.IO
Imports System.Reflection
Imports System.Threading
Imports BasicMouse
Imports BasicBrowser
Imports ScreenRes

''' <summary>
''' Mono keeps HKCU under the HOME the test process started with, shared by every run: the
''' program's keys are set as a returning user's (no wizard, no tip, trial just begun) and put back.
''' </summary>
Friend Class ReturningUser
    Implements IDisposable
    Private Shared ReadOnly UserKeys As String() = {"FirstRun", "ShowWizard", "ShowTD"}
    Private ReadOnly Saved As String() = UserKeys.Select(Function(k) New RegistryTool().GetKey(k)).ToArray()

    Public Sub New()
        Dim rt As New RegistryTool
        rt.SetKey("FirstRun", "")
        rt.SetKey("ShowWizard", False)
        rt.SetKey("ShowTD", False)
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        Dim rt As New RegistryTool
        For i = 0 To UserKeys.Length - 1
            rt.SetKey(UserKeys(i), Saved(i))
        Next
    End Sub
End Class

''' <summary>
''' Main.Run on its own STA thread, as Sub Main runs it; the dialogs before the blocking part are
''' answered there. Under Mono a tray click can't reach a thread waiting in AutoEvent.WaitOne: a
''' test ends the run by calling TrayIconClicked, as the click does.
''' </summary>
Friend Class Blocking
    Implements IDisposable
    Public Main As Main
    Public Shown As List(Of String)
    Private ReadOnly Runner As Thread
    Private ReadOnly User As New ReturningUser()
    ' Browsers of earlier runs, closed but maybe not yet hidden, are not this run's.
    Private ReadOnly Before As List(Of frmBasicBrowser) = Application.OpenForms.OfType(Of frmBasicBrowser)().ToList()

    Public Sub New(ByVal ParamArray answers() As Object)
        Unwire()
        ' Mono's engine-less WebBrowser: one of an earlier test, finalized while the next is being
        ' made, can stop that one, so they are finalized first.
        GC.Collect()
        GC.WaitForPendingFinalizers()
        ' A returning user's unlicensed start, on no sites of earlier tests.
        P84 = False
        DemoStarted = False
        MyWSCol.Clear()
        Runner = New Thread(Sub()
                                Main = New Main()
                                Main.Main1 = Main
                                GetType(Main).GetMethod("GetScreenResAndResize", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(Main, Nothing)
                                Using d As New Dialogs(answers)
                                    Shown = d.Shown
                                    Main.Run()
                                End Using
                            End Sub)
        Runner.SetApartmentState(ApartmentState.STA)
        Runner.IsBackground = True
        Runner.Start()
        If Pump(Function() MyMouse.MouseHandle <> 0 AndAlso (Not RunBrowser OrElse Browser() IsNot Nothing)) Then Return
        Dim seen As String = String.Join(" | ", If(Shown, New List(Of String)))
        Dispose()
        Assert.True(False, "not blocking; dialogs: " & seen)
    End Sub

    Public Shared Function Pump(ByVal done As Func(Of Boolean)) As Boolean
        Dim clock As Stopwatch = Stopwatch.StartNew()
        Do Until done() OrElse clock.ElapsedMilliseconds > 20000
            Application.DoEvents()
            Thread.Sleep(20)
        Loop
        Return done()
    End Function

    ''' <summary>This run's kiosk browser once it shows (forms of other threads come and go meanwhile).</summary>
    Public Function Browser() As frmBasicBrowser
        Try
                Return Application.OpenForms.OfType(Of frmBasicBrowser)().FirstOrDefault(Function(f) f.Visible AndAlso Not Before.Contains(f))
            Catch ex As InvalidOperationException
                Return Nothing
            End Try
        End Function

        Public Function Field(ByVal name As String) As Object
            Return GetType(Main).GetField(name, BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(Main)
        End Function

        ''' <summary>Whether Run has returned, i.e. the program has ended.</summary>
        Public Function Ended() As Boolean
            Return Runner.Join(5000)
        End Function

        Public Sub Dispose() Implements IDisposable.Dispose
            If Runner.IsAlive Then
                GetType(Main).GetField("EndProg", BindingFlags.NonPublic Or BindingFlags.Instance).SetValue(Main, True)
                CType(Field("AutoEvent"), AutoResetEvent).Set()
                Runner.Join(5000)
            End If
            Dim br As frmBasicBrowser = Browser()
            If br IsNot Nothing Then br.BeginInvoke(New Action(AddressOf br.Close)).AsyncWaitHandle.WaitOne(5000)
            MyKeyboard.EnableKeyboard()
            MyMouse.EnableMouse()
            Unwire()
            MyKeyboard.MyKeyList.Clear()
            MyKeyboard.MyScanCodeList.Clear()
            MyKeyboard.BlockAll = False
            MyKeyboard.Tolerate = False
            MyMouse.Tolerate = False
            MyMouse.RightBlocked = False
            MyWSCol.Clear()
            ShortCutKeysActive = False
            RunBrowser = True
            CFGBGMode = False
            Reconfigure = False
            MyPWord = Nothing
            UseRunProg = False
            RunProg = Nothing
            frmScreenRes.ScreenResizer = Nothing
            File.Delete(Config)
            Main.Main1 = Nothing
            User.Dispose()
        End Sub

        ' Each Main hooks its hotkey handler to the one keyboard: none but this run's may answer.
        Private Shared Sub Unwire()
            GetType(LLKeyboard).GetField("EscapeKeyPressedEvent", BindingFlags.NonPublic Or BindingFlags.Instance).SetValue(MyKeyboard, Nothing)
        End Sub

        Public Shared Function Config() As String
            Return FileIO.SpecialDirectories.CurrentUserApplicationData & "/BasicMouseCFG.xml"
        End Function

        ''' <summary>An answer for any dialog: "No" where it asks, else "OK".</summary>
        Public Shared ReadOnly Answer As Action(Of Form) = Sub(f)
                                                              If Not Dialogs.Press(f, "No") Then Dialogs.Press(f, "OK")
                                                          End Sub

        Public Shared Function Answers(ByVal n As Integer) As Object()
            Return Enumerable.Repeat(Of Object)(Answer, n).ToArray()
        End Function

        Public Shared Sub Saw(ByVal shown As List(Of String), ByVal ParamArray texts() As String)
            Assert.Equal(texts.Length, shown.Count)
            For i = 0 To texts.Length - 1
                Assert.Contains(texts(i), shown(i))
            Next
        End Sub

        Public Shared Sub Hotkey(ByVal key As Keys)
            Press(Keys.ControlKey, Keys.Menu, Keys.ShiftKey, key)
        End Sub
    End Class

    ' Background mode, without the kiosk browser: Run blocks straight away, the splash being the
    ' only dialog.
    Public Class BlockingRunTests

        Private Shared Function Typed(ByVal password As String) As Action(Of Form)
            Return Sub(f)
                       CType(f, frmExitPassword).txtPassword.Text = password
                       Dialogs.Press(f, "OK")
                   End Sub
        End Function

        Private Shared Function KeyDowns(ByVal r As Recorder, ByVal key As Keys) As Integer
            Return r.Events.Where(Function(e) e(0) = &H100 AndAlso e(1) = key).Count()
        End Function

        <Fact>
        Public Sub HotkeysTolerateBlockAgainRestoreTheResolutionAndQuit()
            ShortCutKeysActive = True
            CFGBGMode = True
            RunBrowser = False
            MyKeyboard.MyKeyList.Add(CInt(Keys.A), True)
            Dim display As New clsScreenRes()
        Try
            Using keys As New Recorder(13), b As New Blocking("OK"), d As New Dialogs(Blocking.Answers(8))
                Blocking.Hotkey(Windows.Forms.Keys.E)
                Press(Windows.Forms.Keys.A)
                Assert.True(MyKeyboard.Tolerate AndAlso MyMouse.Tolerate)
                Blocking.Hotkey(Windows.Forms.Keys.D)
                Press(Windows.Forms.Keys.A)
                Assert.False(MyKeyboard.Tolerate OrElse MyMouse.Tolerate)
                ' As after the offer at 800x600: the mode noted at start, put back by Main's resizer.
                ScrResWidth = 800
                ScrResHeight = 600
                frmScreenRes.ScreenResizer = New ScreenResizer()
                Blocking.Hotkey(Windows.Forms.Keys.R)
                Assert.Equal("800x600", display.CurrentResolution)
                Blocking.Hotkey(Windows.Forms.Keys.Q)
                Assert.True(b.Ended())
                Press(Windows.Forms.Keys.A)
                Assert.Equal(2, KeyDowns(keys, Windows.Forms.Keys.A))
                Blocking.Saw(d.Shown, "-E pressed", "-D pressed", "Resolution restored!", "-Q pressed", "reconfigure", "30 days left!")
            End Using
        Finally
            display.Reset()
        End Try
    End Sub

    <Fact>
    Public Sub HotkeysNeedTheSwitchAndThePassword()
        CFGBGMode = True
        RunBrowser = False
        MyPWord = "secret"
        Using b As New Blocking("OK"), d As New Dialogs(Typed("wrong"), Typed("wrong"), Typed("wrong"), Typed("secret"), Blocking.Answer)
            Blocking.Hotkey(Windows.Forms.Keys.E)
            Assert.Empty(d.Shown)
            ShortCutKeysActive = True
            Blocking.Hotkey(Windows.Forms.Keys.E)
            Assert.False(MyKeyboard.Tolerate)
            ' C with the right password rewrites the settings, starts the program again and ends
            ' this process (End): only its refusal can run inside the tests.
            Blocking.Hotkey(Windows.Forms.Keys.C)
            Assert.False(Reconfigure)
            Blocking.Hotkey(Windows.Forms.Keys.Q)
            Assert.False(b.Ended())
            Blocking.Hotkey(Windows.Forms.Keys.E)
            Assert.True(MyKeyboard.Tolerate AndAlso MyMouse.Tolerate)
            Dim asked As String = "'exit' password"
            Blocking.Saw(d.Shown, asked, asked, asked, asked, "-E pressed")
        End Using
    End Sub

    <Fact>
    Public Sub TrayClickRestoresInputTaskbarAndResolutionAndEnds()
        CFGBGMode = True
        RunBrowser = False
        MyKeyboard.MyKeyList.Add(CInt(Keys.A), True)
        Dim display As New clsScreenRes()
        Dim stderr As TextWriter = Console.Error
        Dim told As New StringWriter()
        Try
            Using keys As New Recorder(13), b As New Blocking("OK"), d As New Dialogs(Blocking.Answers(3))
                Assert.Single(b.Shown)
                ' As after the offer at 800x600 was taken: Main's resizer puts 800x600 back.
                ScrResWidth = 800
                ScrResHeight = 600
                frmScreenRes.ScreenResizer = New ScreenResizer()
                Console.SetError(told)
                Try
                    b.Main.TrayIconClicked()
                Finally
                    Console.SetError(stderr)
                End Try
                Assert.True(b.Ended())
                Press(Windows.Forms.Keys.A)
                Assert.Equal(1, KeyDowns(keys, Windows.Forms.Keys.A))
                Assert.Equal(0, MyMouse.MouseHandle)
                Assert.Contains("shown", told.ToString())
                Assert.Equal("800x600", display.CurrentResolution)
                Blocking.Saw(d.Shown, "reconfigure", "30 days left!")
                Assert.False(File.Exists(Blocking.Config))
            End Using
        Finally
            display.Reset()
        End Try
    End Sub

End Class
