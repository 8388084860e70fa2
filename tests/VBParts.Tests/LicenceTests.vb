Imports System.IO
Imports System.Reflection
Imports System.Runtime.Serialization
Imports BasicMouse

' The shareware start: no registered code in install.xml, the trial counted from the first run
' that IOTool keeps in the registry, and the demo that ends the blocking after the trial.
Public Class LicenceTests
    Implements IDisposable

    ''' <summary>
    ''' install.xml in the user's application-data folder is deleted before and after each test, so
    ''' no registration carries over.
    ''' </summary>
    Private ReadOnly InstallFile As String

    Public Sub New()
        ' Reading Machine.Home runs its initialiser, so the application-data path below resolves
        ' under the temp home.
        Dim freshUser As String = Machine.Home
        InstallFile = Path.Combine(My.Computer.FileSystem.SpecialDirectories.CurrentUserApplicationData, "install.xml")
        File.Delete(InstallFile)
    End Sub

    ' Main as Sub Main builds it, without the constructor's look for a running copy (which ends
    ' the process when it finds one).
    Private Shared Function NewMain() As Main
        ' GetUninitializedObject runs no constructor, so every field keeps its default value.
        Return CType(FormatterServices.GetUninitializedObject(GetType(Main)), Main)
    End Function

    Private Shared Function Hidden(ByVal value As String) As String
        ' Encrypts the text and hex-encodes it, so the values written below have the form the
        ' program reads back.
        Return Crypto.ConvertToHexString(Crypto.Encrypt("ASCII", Text.Encoding.ASCII.GetBytes(value)))
    End Function

    Private Shared Sub FirstRunOn(ByVal day As Date)
        ' The date is stored as yyyy-MM-dd text in hidden form, so a test can place the first run
        ' any number of days away from today.
        Call New RegistryTool().SetKey("FirstRun", Hidden(day.ToString("yyyy-MM-dd")))
    End Sub

    <Fact>
    Public Sub WithoutInstallFileItRunsAsSharewareShowingTheDaysLeft()
        ' An empty FirstRun is a first start: Stamper is then expected to begin the trial and
        ' leave Dees at 30.
        Call New RegistryTool().SetKey("FirstRun", "")
        P84 = True
        NewMain().CreateLogFile()
        ' P84 is set True beforehand so that CreateLogFile is shown turning it off when no
        ' install.xml exists.
        Assert.False(P84)
        Assert.True(New IOTool().Stamper())
        Assert.Equal(30L, Dees)
        Using d As New Dialogs("OK"), splash As New frmSplashScreen1
            splash.ShowDialog()
            Assert.Contains("30 days left!", d.Shown.Single())
        End Using
    End Sub

    <Fact>
    Public Sub AWrongRegisteredCodeStaysShareware()
        ' Three hidden entries in order: an e-mail address, a name, and a code that does not
        ' register.
        File.WriteAllText(InstallFile, "<INSTALL><VAL value=""" & Hidden("me@example.org") & """/><VAL value=""" & Hidden("Me") & """/><VAL value=""" & Hidden("0123456789ABCDEF") & """/></INSTALL>")
        P84 = True
        NewMain().CreateLogFile()
        ' The name is read even though the code is refused.
        Assert.Equal("Me", MyName)
        Assert.False(P84)
        ' These shared fields are cleared so that later tests do not see the name.
        MyName = Nothing : MyEmail = Nothing : MyOMy = Nothing
    End Sub

    <Fact>
    Public Sub TheTrialEndsAfterThirtyDaysOrWithTheClockSetBack()
        ' A first run 29 days ago leaves 30-29 = 1 day. One 30 days ago leaves 0, and Stamper
        ' fails. One 2 days ahead looks like a clock set back and fails too.
        FirstRunOn(Date.Today.AddDays(-29))
        Assert.True(New IOTool().Stamper())
        Assert.Equal(1L, Dees)
        FirstRunOn(Date.Today.AddDays(-30))
        Assert.False(New IOTool().Stamper())
        Assert.Equal(0L, Dees)
        FirstRunOn(Date.Today.AddDays(2))
        Assert.False(New IOTool().Stamper())
    End Sub

    <Fact>
    Public Sub AfterTheTrialTheDemoTimerLiftsTheBlocking()
        FirstRunOn(Date.Today.AddDays(-40))
        Assert.False(New IOTool().Stamper())
        Dim m As Main = NewMain()
        Dim tray As New NotifyIcon
        ' NewMain ran no constructor, so the tray icon and the timer are set by reflection before
        ' the handler is called.
        GetType(Main).GetProperty("TrayIcon", BindingFlags.NonPublic Or BindingFlags.Instance).SetValue(m, tray)
        GetType(Main).GetProperty("DemoTimer", BindingFlags.NonPublic Or BindingFlags.Instance).SetValue(m, New Timers.Timer)
        MyKeyboard.MyKeyList.Add(CInt(Keys.A), True)
        MyKeyboard.BlockAltTab = True : MyKeyboard.BlockAll = True
        MyMouse.LeftBlocked = True : MyMouse.MergeButtons = True : MyMouse.ScreenArea = New Rectangle(0, 0, 5, 5)
        ' Under Mono the tray balloon is a window too: each window gets OK pressed if it has one.
        Dim ok As Action(Of Form) = Sub(x) Dialogs.Press(x, "OK")
        Using keyboard As New Recorder(13), mouse As New Recorder(14), d As New Dialogs(ok, ok)
            MyKeyboard.DisableKeyboard()
            MyMouse.DisableMouse()
            Press(Keys.A)
            Assert.Empty(keyboard.Events)
            ' The Elapsed handler is invoked directly, with Nothing for the sender and the
            ' arguments, instead of waiting for the timer.
            GetType(Main).GetMethod("DemoTimer_Elapsed", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(m, New Object() {Nothing, Nothing})
            Press(Keys.A)
            mouse_event(2, 0, 0, 0, IntPtr.Zero)
            mouse_event(4, 0, 0, 0, IntPtr.Zero)
            ' After the handler, BlockAll and BlockAltTab are off, the area is empty and merging
            ' is off; the A key and the left press reach the recorders.
            Assert.Equal(New Object() {False, False, True, False}, New Object() {MyKeyboard.BlockAll, MyKeyboard.BlockAltTab, MyMouse.ScreenArea.IsEmpty, MyMouse.MergeButtons})
            Assert.Equal(CInt(Keys.A), keyboard.Events(0)(1))
            Assert.Equal(&H201, mouse.Events(0)(0))
            Assert.Contains(d.Shown, Function(x) x.Contains("Thank you for trying"))
        End Using
        ' The key list and LeftBlocked are shared, and the assertions above do not show them
        ' cleared, so they are reset here.
        MyKeyboard.MyKeyList.Clear()
        MyMouse.LeftBlocked = False
        tray.Dispose()
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        MyKeyboard.EnableKeyboard()
        MyMouse.EnableMouse()
        File.Delete(InstallFile)
        ' Clearing FirstRun lets the next test begin as a first start.
        Call New RegistryTool().SetKey("FirstRun", "")
    End Sub

End Class
