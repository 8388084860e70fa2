Imports System.ComponentModel
Imports System.IO
Imports System.Runtime.InteropServices
Imports System.Runtime.Serialization
Imports BasicMouse
Imports Elnoro

' The settings of the main form (passwords, web sites, proxy, program to run, logo, Windows
' settings, modes) and the settings file that closing the form writes and Main reads at start.
Public Class SettingsTests
    Implements IDisposable

    ''' <summary>
    ''' xUnit makes a new instance for each test, so each test gets its own main form, created in
    ''' the constructor and disposed, along with the settings it changed, in Dispose.
    ''' </summary>
    Private ReadOnly Form As frmBasicMouse

    Public Sub New()
        Dim freshUser As String = Machine.Home
        Form = Open()
    End Sub

    ' As the program opens it: Load shows the tip of the day to a fresh user, and its messages
    ' (the form itself, already visible, may be seen first: it has no Close or OK button).
    Private Shared Function Open(Optional ByVal shown As List(Of String) = Nothing) As frmBasicMouse
        Dim f As New frmBasicMouse
        ' Press reports whether the form had the named button, so forms with Close get Close and
        ' every other form gets OK.
        Dim answer As Action(Of Form) = Sub(x) If Not Dialogs.Press(x, "Close") Then Dialogs.Press(x, "OK")
        Using d As New Dialogs(answer, answer, answer)
            f.Show()
            ' Shown is copied while the Dialogs scope is still open, so the caller keeps every
            ' message that Load showed.
            If shown IsNot Nothing Then shown.AddRange(d.Shown)
        End Using
        Return f
    End Function

    ' The user types the text and leaves the box.
    Private Shared Function Leave(ByVal box As TextBox, ByVal text As String) As Boolean
        box.Text = text
        Dim e As New CancelEventArgs
        ' OnValidating is raised through reflection, as leaving the box would raise it; the form's
        ' handler refuses the text by setting Cancel, so the result is True only when the text was
        ' taken.
        Raise(box, "OnValidating", e)
        Return Not e.Cancel
    End Function

    ''' <summary>
    ''' Reads the proxy that WinINet holds for this process, so the tests see what was really
    ''' applied rather than the program's variables.
    ''' </summary>
    Private Declare Function InternetQueryOption Lib "wininet.dll" (ByVal h As IntPtr, ByVal opt As Integer, ByVal buffer As IntPtr, ByRef length As Integer) As Boolean

    Private Shared Function Proxy() As String
        Dim size As Integer = Marshal.SizeOf(GetType(ProxyClass.INTERNET_PROXY_INFO))
        ' The buffer is the structure's marshalled size; InternetQueryOption fills it, the
        ' structure is copied out and the memory is freed before proxy is read.
        Dim buffer As IntPtr = Marshal.AllocCoTaskMem(size)
        Assert.True(InternetQueryOption(IntPtr.Zero, 38, buffer, size))
        Dim info As ProxyClass.INTERNET_PROXY_INFO = CType(Marshal.PtrToStructure(buffer, GetType(ProxyClass.INTERNET_PROXY_INFO)), ProxyClass.INTERNET_PROXY_INFO)
        Marshal.FreeCoTaskMem(buffer)
        ' PtrToStringAnsi returns Nothing for a null pointer, which the tests take to mean that no
        ' proxy is set.
        Return Marshal.PtrToStringAnsi(info.proxy)
    End Function

    <Fact>
    Public Sub ExitPasswordNeedsFiveCharactersAndTheBrowserPasswordNeedsIt()
        Using d As New Dialogs("OK")
            ' With no password yet, ticking the browser password shows one message and leaves both
            ' the box and BrowsePassReq False.
            Click(Form.chkBrowserPassword)
            Assert.Contains("Please set a password first", d.Shown.Single())
        End Using
        Assert.False(Form.chkBrowserPassword.Checked Or BrowsePassReq)
        ' Enabling the password enables its text box and also sets BrowsePassReq.
        Click(Form.chkPasswordEnabled)
        Assert.True(Form.txtPassword.Enabled And BrowsePassReq)
        ' Four characters are refused with the error shown beside the box, and MyPWord stays
        ' Nothing until a five-character password is accepted.
        Assert.False(Leave(Form.txtPassword, "abcd"))
        Assert.Equal("Minimum of 5 characters!", Form.ErrorProvider1.GetError(Form.txtPassword))
        Assert.Null(MyPWord)
        Assert.True(Leave(Form.txtPassword, "abcde"))
        Assert.Equal("abcde", MyPWord)
    End Sub

    <Fact>
    Public Sub WebSitesAreAddedCheckedAndRemoved()
        Form.txtWebSite.Text = "example.org"
        Click(Form.btnAddWebSite)
        Form.chkWebSites.SetItemChecked(0, False)
        Assert.Equal(False, MyWSCol("http://example.org"))
        ' Added again while unchecked: still one entry.
        Click(Form.btnAddWebSite)
        Assert.Equal(New Object() {"http://example.org"}, Form.chkWebSites.Items.Cast(Of Object).ToArray())
        Form.chkWebSites.SetItemChecked(0, True)
        Assert.Equal(True, MyWSCol("http://example.org"))
        ' Removing needs the full address with its prefix, after which both the list and MyWSCol
        ' are empty.
        Form.txtWebSite.Text = "http://example.org"
        Click(Form.btnRemoveWebSite)
        Assert.Empty(Form.chkWebSites.Items)
        Assert.Empty(MyWSCol)
    End Sub

    <Fact>
    Public Sub TheProxyNeedsAPortIsAppliedOnStartAndRemovedWhenUnchecked()
        Click(Form.chkProxy)
        ' Without a port the text is not taken and UseProxy stays False; OK then shows the format
        ' message, applies no proxy and leaves DialogResult at None, so the form stays open.
        Leave(Form.txtProxy, "localhost")
        Assert.False(UseProxy)
        Using d As New Dialogs("OK")
            Click(Form.btnOK)
            Assert.Contains("Proxy server must be a valid format.", d.Shown.Single())
        End Using
        Assert.Null(Proxy())
        Assert.Equal(DialogResult.None, Form.DialogResult)
        ' host:port sets UseProxy at once, but the WinINet proxy only shows it after OK is
        ' clicked.
        Leave(Form.txtProxy, "localhost:8080")
        Assert.True(UseProxy)
        Using d As New Dialogs("OK")
            Click(Form.btnOK)
        End Using
        Assert.Equal("localhost:8080", Proxy())
        ' Unticking removes the applied proxy straight away and clears UseProxy.
        Click(Form.chkProxy)
        Assert.Null(Proxy())
        Assert.False(UseProxy)
    End Sub

    <Fact>
    Public Sub TheProgramToRunNeedsAPath()
        Click(Form.chkRunProg)
        ' C:\ is refused with the full-path message and UseRunProg stays False; /bin/true is then
        ' stored in RunProg, sets UseRunProg and clears the error.
        Leave(Form.txtRunProg, "C:\")
        Assert.False(UseRunProg)
        Assert.StartsWith("Please enter the full path", Form.ErrorProvider1.GetError(Form.txtRunProg))
        Leave(Form.txtRunProg, "/bin/true")
        Assert.Equal("/bin/true", RunProg)
        Assert.True(UseRunProg)
        Assert.Equal("", Form.ErrorProvider1.GetError(Form.txtRunProg))
    End Sub

    <Fact>
    Public Sub TheLogoIsSizeCheckedAndFittedInItsBox()
        Dim big As String = Path.Combine(Machine.Home, "big.bmp"), small As String = Path.Combine(Machine.Home, "small.bmp")
        ' The two bitmaps differ by one pixel of width: at 161 the logo is stretched into its box,
        ' at 160 it is centred.
        Using b As New Bitmap(161, 120), s As New Bitmap(160, 120)
            b.Save(big, Imaging.ImageFormat.Bmp)
            s.Save(small, Imaging.ImageFormat.Bmp)
        End Using
        ' New Byte(204799) holds 204800 zero bytes, since VB array bounds are inclusive;
        ' CheckPhotoLength refuses this file but accepts the small bitmap.
        File.WriteAllBytes(Path.Combine(Machine.Home, "huge.bmp"), New Byte(204799) {})
        Assert.True(Form.CheckPhotoLength(small))
        Assert.False(Form.CheckPhotoLength(Path.Combine(Machine.Home, "huge.bmp")))
        For Each logo In {big, small}
            MyPicFile = logo
            ' Each logo is applied by opening a new form, whose Load reads MyPicFile; lblBasicMode
            ' stays hidden while a logo loads.
            Using f As frmBasicMouse = Open()
                Assert.Equal(If(logo = big, PictureBoxSizeMode.StretchImage, PictureBoxSizeMode.CenterImage), f.picAfbProg.SizeMode)
                Assert.False(f.lblBasicMode.Visible)
            End Using
        Next
        Assert.Equal(small, MyPicFile)
        ' A file that cannot be loaded makes Load show the error, clear MyPicFile and show
        ' lblBasicMode in place of the logo.
        MyPicFile = Path.Combine(Machine.Home, "huge.bmp")
        Dim shown As New List(Of String)
        Using f As frmBasicMouse = Open(shown)
            Assert.True(f.lblBasicMode.Visible)
        End Using
        Assert.Null(MyPicFile)
        Assert.Contains(shown, Function(x) x.Contains("Error loading file!"))
    End Sub

    <Fact>
    Public Sub WindowsSettingsAreWrittenOnStartAndReadAtLoad()
        ' The task manager key is read before OK, but run at startup only after OK, once the form
        ' has written it.
        Click(Form.chkRunAtStartup)
        ' The task manager and the start menu each ask a question, and each is answered OK.
        Using d As New Dialogs("OK", "OK")
            Click(Form.ChkTaskMan)
            Click(Form.chkStartMenu)
        End Using
        Click(Form.ChkBackground)
        Click(Form.chkAutoSave)
        Click(Form.chkSCKActive)
        Assert.Equal("1", New RegistryToolCAD().GetKey())
        Assert.Equal(New Boolean() {True, True, True, True, True}, New Boolean() {HideTaskMan, HideStartMenu, CFGBGMode, CFGAutoSave, ShortCutKeysActive})
        ' With shortcut keys active, OK shows a message naming CTRL-ALT-SHIFT-Q.
        Using d As New Dialogs("OK")
            Click(Form.btnOK)
            Assert.Contains("CTRL-ALT-SHIFT-Q", d.Shown.Single())
        End Using
        Assert.True(New RegistryTool().GetRunAtStartup("BasicMouse"))
        ' HideTaskMan is cleared so that the new form's Load must read it back from the registry,
        ' as it reads the startup entry for chkRunAtStartup.
        HideTaskMan = False
        Using again As frmBasicMouse = Open()
            Assert.True(again.chkRunAtStartup.Checked And again.ChkTaskMan.Checked And HideTaskMan)
        End Using
    End Sub

    <Fact>
    Public Sub CancelledStartMenuGoesBackAndTaskManagerIsEnabledAgain()
        ' Cancel answers the start menu question and the box goes back; the two OK answers are for
        ' the task manager clicks, the second of which sets its key back to "0".
        Using d As New Dialogs("Cancel", "OK", "OK")
            Click(Form.chkStartMenu)
            Assert.False(Form.chkStartMenu.Checked Or HideStartMenu)
            Assert.Single(d.Shown)
            Click(Form.ChkTaskMan)
            Click(Form.ChkTaskMan)
        End Using
        Assert.Equal("0", New RegistryToolCAD().GetKey())
        Assert.False(HideTaskMan)
    End Sub

    <Fact>
    Public Sub SettingsAreSavedOnCloseAndReadBackAtStart()
        ' Every value that Settings lists is changed from its Reset default before the form is
        ' closed.
        Click(Form.chkPasswordEnabled)
        Leave(Form.txtPassword, "secret")
        For Each site In {"example.org", "example.com"}
            Form.txtWebSite.Text = site
            Click(Form.btnAddWebSite)
        Next
        Form.chkWebSites.SetItemChecked(1, False)
        Click(Form.chkProxy)
        Leave(Form.txtProxy, "localhost:8080")
        Click(Form.chkRunProg)
        Leave(Form.txtRunProg, "/bin/true")
        For Each box As CheckBox In {Form.chkAltTab, Form.chkWinKeys, Form.chkMenuKey, Form.chkLB, Form.chkMB, Form.chkRB, Form.chkScrollwheel, Form.spbNum7.checkbox, Form.ChkBackground, Form.chkAutoSave, Form.chkSCKActive, Form.chkRunBrowser}
            Click(box)
        Next
        ' Clicking the Q tile's picture adds Keys.Q to MyKeyList, which must survive the round
        ' trip through the file.
        Click(Form.spbQ.PictureBox1)
        Using d As New Dialogs("OK", "OK")
            Click(Form.ChkTaskMan)
            Click(Form.chkStartMenu)
        End Using
        MyMouse.ScreenArea = New Rectangle(10, 20, 300, 200)
        MyPicFile = "logo.bmp"
        AskResChange = False
        Dim saved As Object() = Settings()
        ' Closing the form writes the settings file; Reset then clears the variables, so the
        ' values compared afterwards can only come from the file.
        Form.Close()
        Reset()
        Dim cleared As Object() = Settings()
        ' GetUninitializedObject makes a Main without running its constructor, so only
        ' ReadConfigFile runs.
        CType(FormatterServices.GetUninitializedObject(GetType(Main)), Main).ReadConfigFile()
        Assert.Equal(saved, Settings())
        Assert.True(MyKeyboard.MyKeyList.ContainsKey(CInt(Keys.Q)))
        ' Every setting but MergeButtons (which clears the single buttons) was changed.
        Assert.Equal(New Integer() {12}, Enumerable.Range(0, saved.Length).Where(Function(i) Equals(saved(i), cleared(i))).ToArray())
    End Sub

    ''' <summary>
    ''' Order matters: index 12 is MergeButtons, the one setting the save test expects to be
    ''' unchanged. MyWSCol is sorted by key so that the string does not depend on the collection's
    ''' order.
    ''' </summary>
    Private Shared Function Settings() As Object()
        Return New Object() {CFGBGMode, CFGAutoSave, MyPicFile, RunBrowser, AskResChange,
            MyKeyboard.BlockAltTab, MyKeyboard.BlockWinKeys, MyKeyboard.BlockMenuKey,
            MyMouse.LeftBlocked, MyMouse.MiddleBlocked, MyMouse.ScrollWheelBlocked, MyMouse.RightBlocked, MyMouse.MergeButtons,
            ShortCutKeysActive, HideTaskMan, HideStartMenu, MyMouse.ScreenArea, MyPWord, BrowsePassReq, ProxyServer, UseProxy, RunProg, UseRunProg,
            String.Join(",", MyKeyboard.MyKeyList.Keys.Cast(Of Object)),
            String.Join(",", From s As DictionaryEntry In MyWSCol Order By CStr(s.Key) Select s.Key & "=" & CStr(s.Value))}
    End Function

    ''' <summary>
    ''' Puts every value that Settings reads back to its default, with RunBrowser and AskResChange
    ''' True; LoadCFGValues is cleared as well.
    ''' </summary>
    Private Shared Sub Reset()
        CFGBGMode = False : CFGAutoSave = False : MyPicFile = Nothing : RunBrowser = True : AskResChange = True
        MyKeyboard.BlockAltTab = False : MyKeyboard.BlockWinKeys = False : MyKeyboard.BlockMenuKey = False : MyKeyboard.MyKeyList.Clear()
        MyMouse.LeftBlocked = False : MyMouse.MiddleBlocked = False : MyMouse.ScrollWheelBlocked = False : MyMouse.RightBlocked = False
        MyMouse.MergeButtons = False : MyMouse.ScreenArea = Rectangle.Empty
        ShortCutKeysActive = False : HideTaskMan = False : HideStartMenu = False : MyWSCol.Clear()
        MyPWord = Nothing : BrowsePassReq = False : ProxyServer = Nothing : UseProxy = False : RunProg = Nothing : UseRunProg = False
        LoadCFGValues = False
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        ' Besides the form and the variables, the settings file, the applied proxy, the startup
        ' entry and the task manager key are undone, because these outlive the form and would
        ' otherwise reach the next test.
        Form.Dispose()
        File.Delete(Path.Combine(My.Computer.FileSystem.SpecialDirectories.CurrentUserApplicationData, "BasicMouseCFG.xml"))
        Reset()
        Call New ProxyClass().SetProxyServer("")
        Call New RegistryTool().SetRunAtStartup("BasicMouse", False)
        Call New RegistryToolCAD().SetKey(False)
    End Sub

End Class
