''' <summary>
''' Starts the input-blocking program and runs it until shutdown. It refuses a second copy, reads
''' stored registration values and an XML settings file into shared state, and may offer a temporary
''' resolution change. It then either shows the configuration form or goes straight into blocking
''' mode. In blocking mode the keyboard and mouse are disabled, an optional browser thread and
''' external program are started, and the main thread waits on an AutoResetEvent until EndProg is
''' set and the event is signalled. Both the tray icon click and the escape-key handler lead to
''' TrayIconClicked, which re-enables input, restores the resolution and releases that wait.
''' </summary>
Public Class Main

    '################################# Win32 Declarations ###################
    Declare Function OpenIcon Lib "user32" Alias "OpenIcon" (ByVal hwnd As IntPtr) As Integer
    Declare Function SetForegroundWindow Lib "user32" Alias "SetForegroundWindow" (ByVal hwnd As IntPtr) As Integer

    '################################# Public/static objects ################
    Public Shared Main1 As Main
    ''' <summary>
    ''' Assigned only in GetScreenResAndResize, and then also handed to frmScreenRes.ScreenResizer,
    ''' which CheckResolution and the "R" key call.
    ''' </summary>
    Public Shared MyRS As ScreenRes.ScreenResizer
    ''' <summary>
    ''' Created with the instance; its Icon is copied to the tray icon before the form is disposed,
    ''' so that copy must come first.
    ''' </summary>
    Dim MainForm As New frmBasicMouse
    ''' <summary>
    ''' Kept so StartBrowserThread can abort a previous browser thread before starting a new one.
    ''' </summary>
    Dim BrowserThread As System.Threading.Thread

    Public Sub New()
        ' UBound of a one-element array is 0, so a value above 0 means at least two processes
        ' share this process's name, this one included.
        If UBound(Process.GetProcessesByName(Process.GetCurrentProcess.ProcessName)) > 0 Then
            ActivatePrevInstance("BasicMouse")
        End If
        ' Reset before any blocking loop; AutoEvent starts unsignalled, so the first WaitOne
        ' blocks until something calls Set.
        EndProg = False
        AutoEvent = New System.Threading.AutoResetEvent(False)
        Bezet = False
        ' Routes the keyboard's special key combinations to EscapeKeyPressed for the whole run.
        AddHandler MyKeyboard.EscapeKeyPressed, AddressOf EscapeKeyPressed
    End Sub

    Private Sub GetScreenResAndResize()
        Dim ScreenWidth As Integer = Screen.PrimaryScreen.Bounds.Width
        Dim ScreenHeight As Integer = Screen.PrimaryScreen.Bounds.Height
        ' These saved values are the original resolution that CheckResolution and the "R" key
        ' restore to.
        ScrResWidth = ScreenWidth
        ScrResHeight = ScreenHeight
        ScrResBPP = My.Computer.Screen.BitsPerPixel
        ' Runs after ReadConfigFile in Main, so AskResChange already holds the stored setting;
        ' only an exact 800 by 600 screen triggers the offer.
        If AskResChange And ScreenWidth = 800 And ScreenHeight = 600 Then
            MyRS = New ScreenRes.ScreenResizer
            ScreenRes.frmScreenRes.ScreenResizer = MyRS
            ' The resizer keeps the starting mode alongside the values saved above.
            MyRS.OldBPP = My.Computer.Screen.BitsPerPixel
            MyRS.OldHeight = ScreenHeight
            MyRS.OldWidth = ScreenWidth
            Dim ResChangeAnswer As MsgBoxResult = MsgBox("Resolution 800 X 600 detected!" + vbCrLf + _
                                                         "do you want to temporarily change to a higher resolution" + vbCrLf + _
                                                          "to be able to configure BasicMouse?", MsgBoxStyle.YesNo, "Resolution Detecter")
            If ResChangeAnswer = MsgBoxResult.Yes Then
                ' The confirmation appears only if SetResolution reports success; on failure the
                ' user gets no message.
                If MyRS.SetResolution(1024, 768, 32) Then
                    MsgBox("Resolution changed, please configure BasicMouse and choose Start" + _
                           vbCrLf + "your resolution will be reset to your original settings!")
                End If
            ElseIf MsgBox("Do you want BasicMouse to suggest a resolution change in the future?", MsgBoxStyle.YesNo, "Resolution Detecter") = MsgBoxResult.No Then
                ' Reached only when the user declined the change and then answered No to future
                ' suggestions.
                AskResChange = False
            End If
        End If
    End Sub

    ''' <summary>
    ''' Scans processes with the given name. If one with a different Id exists, it warns the user,
    ''' restores and foregrounds that process, then ends this process. If none is found it returns
    ''' and startup continues.
    ''' </summary>
    Sub ActivatePrevInstance(ByVal argStrAppToFind As String)
        '* This prepares variables for the process being found
        Dim appProcess As Process
        Dim arrayProcess() As Process = System.Diagnostics.Process.GetProcessesByName(argStrAppToFind)
        Dim int64TargetWindowHandle As Long

        '* Following little function is useful when application is running, but you want all the processes.
        For Each appProcess In arrayProcess
            ' UCase makes the name match case-insensitive, and the Id test keeps the current
            ' process from matching itself.
            If UCase(appProcess.ProcessName) = UCase(argStrAppToFind) AndAlso appProcess.Id <> Process.GetCurrentProcess.Id Then
                MsgBox("Another instance of " & argStrAppToFind & " is already running on this machine. You cannot run TWO instances at a time. Please use the other instance.")
                ' With several matches, the last one scanned supplies the handle.
                int64TargetWindowHandle = appProcess.Handle.ToInt32
            End If
        Next

        '* This line checks its value and if it is still 0, leaves the sub.
        If int64TargetWindowHandle = 0 Then Exit Sub
        '* Otherwise the program brings to your screen the application with the caption carried by argStrAppToFind
        OpenIcon(int64TargetWindowHandle)
        ' The End statement that follows terminates this process, so a second instance never
        ' reaches CreateLogFile.
        SetForegroundWindow(int64TargetWindowHandle)
        End
    End Sub

    ''' <summary>
    ''' Windows Forms dialogs shown from this thread require a single-threaded apartment.
    ''' </summary>
    <STAThread()> _
    Public Shared Sub Main()
        ' The order matters: ReadConfigFile loads AskResChange before GetScreenResAndResize reads
        ' it, and both file readers recompute P84 the same way, so ReadConfigFile's result is the
        ' one Run sees.
        Main1 = New Main()
        Main1.CreateLogFile()
        Main1.ReadConfigFile()
        Main1.GetScreenResAndResize()
        Main1.Run()
    End Sub

    ''' <summary>
    ''' Reads install.xml from the user's application data. Each VAL element is hex-decoded,
    ''' decrypted and read as ASCII, in document order, into MyEmail, MyName and MyOMy. P84 then
    ''' records whether MyOMy equals MyIO.Defrag.
    ''' </summary>
    Sub CreateLogFile()
        Dim file2check As String
        Dim MyCounter As Integer
        ' Holds indices 0 to 2, matching the three Case branches that assign a value.
        Dim MyValues(2) As String
        Dim MyIO As New IOTool

        file2check = My.Computer.FileSystem.SpecialDirectories.CurrentUserApplicationData + "\install.xml"
        If IO.File.Exists(file2check) Then
            Dim x As New System.Xml.XmlTextReader(file2check)
            x.WhitespaceHandling = Xml.WhitespaceHandling.None
            x.Normalization = False
            x.XmlResolver = Nothing
            Do While x.Read
                ' Only VAL elements count; MyCounter is their position, so the first VAL fills
                ' MyEmail, the second MyName, the third MyOMy.
                If x.NodeType = Xml.XmlNodeType.Element And x.Name = "VAL" Then
                    MyValues(MyCounter) = x.GetAttribute("value")
                    Dim b As Byte() = Crypto.ConvertFromHexString(MyValues(MyCounter))
                    b = Crypto.Decrypt("ASCII", b)
                    Dim enc As New System.Text.ASCIIEncoding
                    Select Case MyCounter
                        Case 0
                            MyEmail = enc.GetString(b, 0, b.Length)
                        Case 1
                            MyName = enc.GetString(b, 0, b.Length)
                        Case 2
                            MyOMy = enc.GetString(b, 0, b.Length)
                        Case 3
                    End Select
                    MyCounter = MyCounter + 1
                End If
            Loop
            x.Close()
        Else
            ' The comparison below assigns P84 again in both branches, so this value does not
            ' last.
            P84 = False
        End If
        If MyIO.Defrag = MyOMy Then
            P84 = True
        Else
            P84 = False
        End If
    End Sub

    ''' <summary>
    ''' Reads BasicMouseCFG.xml and copies each Setting element's value into shared settings or the
    ''' keyboard and mouse objects, chosen by its key attribute. Unknown keys are ignored. A
    ''' repeated key overwrites the earlier value, except WEBSITE and BLOCKKEY, which accumulate.
    ''' </summary>
    Sub ReadConfigFile()
        Dim file2Check As String
        Dim MyIO As New IOTool
        file2Check = My.Computer.FileSystem.SpecialDirectories.CurrentUserApplicationData + "\BasicMouseCFG.xml"
        If IO.File.Exists(file2Check) Then
            ' True here only means the file exists.
            LoadCFGValues = True
            Dim x As New System.Xml.XmlTextReader(file2Check)
            x.WhitespaceHandling = Xml.WhitespaceHandling.None
            x.Normalization = False
            x.XmlResolver = Nothing
            Try
                While x.Read()
                    If x.NodeType = Xml.XmlNodeType.Element And x.Name = "Setting" Then

                        If x.GetAttribute("key") = "BGMODE" Then
                            ' CType accepts "True" or "False"; other text throws, the Catch below
                            ' ends reading, and settings already read stay applied.
                            CFGBGMode = CType(x.GetAttribute("value"), Boolean)
                        End If
                        If x.GetAttribute("key") = "AUTOSAVE" Then
                            CFGAutoSave = CType(x.GetAttribute("value"), Boolean)
                        End If
                        If x.GetAttribute("key") = "LOGO" Then
                            MyPicFile = x.GetAttribute("value")
                        End If
                        If x.GetAttribute("key") = "WEBSITE" Then
                            ' Each WEBSITE entry adds one item, passing the enabled attribute
                            ' through unchanged.
                            MyWSCol.Add(x.GetAttribute("value"), x.GetAttribute("enabled"))
                        End If
                        If x.GetAttribute("key") = "RUNBROWSER" Then
                            RunBrowser = CType(x.GetAttribute("value"), Boolean)
                        End If
                        If x.GetAttribute("key") = "ASKRESCHANGE" Then
                            AskResChange = CType(x.GetAttribute("value"), Boolean)
                        End If
                        If x.GetAttribute("key") = "BLOCKALTTAB" Then
                            MyKeyboard.BlockAltTab = CType(x.GetAttribute("value"), Boolean)
                        End If
                        If x.GetAttribute("key") = "BLOCKWINKEY" Then
                            MyKeyboard.BlockWinKeys = CType(x.GetAttribute("value"), Boolean)
                        End If
                        If x.GetAttribute("key") = "BLOCKMENUKEY" Then
                            MyKeyboard.BlockMenuKey = CType(x.GetAttribute("value"), Boolean)
                        End If
                        If x.GetAttribute("key") = "BLOCKLEFTMOUSE" Then
                            MyMouse.LeftBlocked = CType(x.GetAttribute("value"), Boolean)
                        End If
                        If x.GetAttribute("key") = "BLOCKMIDDLEMOUSE" Then
                            MyMouse.MiddleBlocked = CType(x.GetAttribute("value"), Boolean)
                        End If
                        If x.GetAttribute("key") = "BLOCKSCROLLWHEEL" Then
                            MyMouse.ScrollWheelBlocked = CType(x.GetAttribute("value"), Boolean)
                        End If
                        If x.GetAttribute("key") = "BLOCKRIGHTMOUSE" Then
                            MyMouse.RightBlocked = CType(x.GetAttribute("value"), Boolean)
                        End If
                        If x.GetAttribute("key") = "MERGEBUTTONS" Then
                            MyMouse.MergeButtons = CType(x.GetAttribute("value"), Boolean)
                        End If
                        If x.GetAttribute("key") = "SCKACTIVE" Then
                            ShortCutKeysActive = CType(x.GetAttribute("value"), Boolean)
                        End If
                        If x.GetAttribute("key") = "HIDETASKMAN" Then
                            HideTaskMan = CType(x.GetAttribute("value"), Boolean)
                        End If
                        If x.GetAttribute("key") = "HIDESTARTMENU" Then
                            HideStartMenu = CType(x.GetAttribute("value"), Boolean)
                        End If
                        If x.GetAttribute("key") = "BLOCKKEY" Then
                            ' Integer.Parse throws on non-numeric text; the ContainsKey test makes
                            ' each key code enter MyKeyList only once.
                            If MyKeyboard.MyKeyList.ContainsKey(Integer.Parse(x.GetAttribute("value"))) = False Then
                                MyKeyboard.MyKeyList.Add(Integer.Parse(x.GetAttribute("value")), True)
                            End If
                        End If
                        If x.GetAttribute("key") = "CLICKAREAHEIGHT" Then
                            MyMouse.ScreenArea.Height = CType(x.GetAttribute("value"), Integer)
                        End If
                        If x.GetAttribute("key") = "CLICKAREAWIDTH" Then
                            MyMouse.ScreenArea.Width = CType(x.GetAttribute("value"), Integer)
                        End If
                        If x.GetAttribute("key") = "CLICKAREAX" Then
                            MyMouse.ScreenArea.X = CType(x.GetAttribute("value"), Integer)
                        End If
                        If x.GetAttribute("key") = "CLICKAREAY" Then
                            MyMouse.ScreenArea.Y = CType(x.GetAttribute("value"), Integer)
                        End If
                        If x.GetAttribute("key") = "PWORD" Then
                            ' The password is stored hex-encoded and encrypted, and is decoded the
                            ' same way as the install.xml values.
                            MyPWord = ExtractHexString(x.GetAttribute("value"))
                        End If
                        If x.GetAttribute("key") = "BRPWORD" Then
                            BrowsePassReq = CType(x.GetAttribute("value"), Boolean)
                        End If
                        If x.GetAttribute("key") = "PROXY" Then
                            ProxyServer = x.GetAttribute("value")
                        End If
                        If x.GetAttribute("key") = "USEPROXY" Then
                            UseProxy = CType(x.GetAttribute("value"), Boolean)
                        End If
                        If x.GetAttribute("key") = "RUNPROG" Then
                            RunProg = x.GetAttribute("value")
                        End If
                        If x.GetAttribute("key") = "USERUNPROG" Then
                            UseRunProg = CType(x.GetAttribute("value"), Boolean)
                        End If
                    End If
                End While
            Catch ex As Exception
                ' The error is shown but not rethrown, so startup continues with whatever was read
                ' before it.
                MsgBox("Error reading config file, please send an e-mail to support@valrolio.com", MsgBoxStyle.Information, "Valrolio BasicMouse and BasicBoard - 2008")
            Finally
                ' Finally closes the reader whether reading finished or failed.
                x.Close()
            End Try
        Else
            ' Without a config file the browser is enabled by default.
            RunBrowser = True
            P84 = False
        End If
        If MyIO.Defrag = MyOMy Then
            P84 = True
        Else
            P84 = False
        End If
    End Sub

    ''' <summary>
    ''' Converts hex text to bytes, passes them to Crypto.Decrypt, and reads the result as ASCII
    ''' text.
    ''' </summary>
    Private Function ExtractHexString(ByVal MyHexString As String) As String
        Dim B As Byte() = Crypto.ConvertFromHexString(MyHexString)
        B = Crypto.Decrypt("ASCII", B)
        Dim enc As New System.Text.ASCIIEncoding
        Return enc.GetString(B, 0, B.Length)
    End Function

    ''' <summary>
    ''' Chooses between the splash screen, background mode, the wizard and the configuration form.
    ''' When blocking starts, it holds the main thread until shutdown.
    ''' </summary>
    Public Sub Run()
        Dim DiaAnswer As System.Windows.Forms.DialogResult
        Dim IOT As New IOTool
        ' AffiliateTracking is called first on every start.
        IOT.AffiliateTracking()
        ' When P84 is False, a False result from Stamper sets DemoStarted, which later starts
        ' DemoTimer. The splash screen is shown in either case.
        If P84 = False Then
            Dim io As New IOTool
            If io.Stamper Then
            Else
                DemoStarted = True
            End If
            frmSplashScreen1.ShowDialog()
        End If

        If CFGBGMode Then
            RunSilentMode()
        Else

            ' AndAlso means BasicMode is checked only if the wizard returned OK; when no wizard is
            ' shown, CheckWizard returns False and the form appears.
            If CheckWizard() AndAlso BasicMode Then
                RunSilentMode()
            Else
                ' OK enters blocking mode. Cancel only restores the resolution, after which Run
                ' returns and the program ends.
                DiaAnswer = MainForm.ShowDialog()
                If DiaAnswer = DialogResult.OK Then
                    Timer = New System.Timers.Timer
                    ' The string converts to 300000 milliseconds, which is five minutes.
                    Timer.Interval = "300000"
                    DemoTimer = New System.Timers.Timer
                    DemoTimer.Interval = "300000"
                    TrayIcon = New NotifyIcon
                    TrayIcon.Icon = MainForm.Icon
                    TrayIcon.Text = "BasicMouse & BasicBoard - Click to restore mouse settings"
                    TrayIcon.Visible = True
                    ' Timer is not enabled yet, so this direct call skips the handler's body.
                    Timer_Elapsed(Nothing, Nothing)
                    MainForm.Dispose()
                    MainForm = Nothing
                    ' Collects after disposing the form, whose memory is no longer needed during
                    ' the long wait.
                    GC.Collect()
                    MyKeyboard.DisableKeyboard()
                    MyMouse.DisableMouse()
                    ' DemoTimer runs only in demo mode; five minutes later its handler lifts all
                    ' blocking.
                    If DemoStarted Then DemoTimer.Start()
                    If RunBrowser And MyWSCol.Count > 0 Then
                        StartBrowserThread()
                    ElseIf RunBrowser And MyWSCol.Count = 0 Then
                        MyWSCol.Add("http://www.funbrain.com", True)
                        StartBrowserThread()
                    End If
                    ' Guards RunProg being Nothing before its Length is read; a length of 2 or
                    ' less, such as "" or "ab", starts nothing.
                    If IsNothing(UseRunProg) Or IsNothing(RunProg) Then
                    ElseIf UseRunProg And RunProg.Length > 2 Then
                        Process.Start(RunProg)
                    End If
                    ' Each Set wakes the thread once; the loop waits again unless EndProg was set
                    ' first, as TrayIconClicked does.
                    Do While EndProg = False
                        Try
                            AutoEvent.WaitOne()
                        Catch ex As Exception
                            ' If waiting fails, input is re-enabled so the user is not left locked
                            ' out.
                            MsgBox(ex.ToString)
                            MyMouse.EnableMouse()
                            MyKeyboard.EnableKeyboard()
                        End Try
                    Loop
                    ' Hidden so the tray icon does not remain after the process exits.
                    TrayIcon.Visible = False
                ElseIf DiaAnswer = DialogResult.Cancel Then
                    CheckResolution()
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Follows the same steps as the OK path in Run, but without the Try around WaitOne. MainForm
    ''' was never shown here, yet its Icon is still used before disposal.
    ''' </summary>
    Private Sub RunSilentMode()
        Timer = New System.Timers.Timer
        Timer.Interval = "300000"
        DemoTimer = New System.Timers.Timer
        DemoTimer.Interval = "300000"
        TrayIcon = New NotifyIcon
        TrayIcon.Icon = MainForm.Icon
        TrayIcon.Text = "BasicMouse & BasicBoard - click to restore mouse settings"
        TrayIcon.Visible = True
        Timer_Elapsed(Nothing, Nothing)
        MainForm.Dispose()
        MainForm = Nothing
        GC.Collect()
        MyKeyboard.DisableKeyboard()
        MyMouse.DisableMouse()
        If DemoStarted Then DemoTimer.Start()
        If RunBrowser And MyWSCol.Count > 0 Then
            StartBrowserThread()
        ElseIf RunBrowser And MyWSCol.Count = 0 Then
            MyWSCol.Add("http://www.funbrain.com", True)
            StartBrowserThread()
        End If
        If IsNothing(UseRunProg) Or IsNothing(RunProg) Then
        ElseIf UseRunProg And RunProg.Length > 2 Then
            Process.Start(RunProg)
        End If
        Do While EndProg = False
            AutoEvent.WaitOne()
        Loop
        TrayIcon.Visible = False
    End Sub

    ''' <summary>
    ''' Handles works because TrayIcon is WithEvents, so the handler attaches whenever the field is
    ''' assigned.
    ''' </summary>
    Sub TrayIcon_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TrayIcon.Click
        TrayIconClicked()
    End Sub

    ''' <summary>
    ''' Shuts down blocking mode. It re-enables input and restores the resolution, optionally writes
    ''' a config file and restarts in reconfigure mode, shows the exit splash when unregistered,
    ''' then releases the main wait.
    ''' </summary>
    Sub TrayIconClicked()
        Try
            ' A click while the password or exit splash form is open is ignored, which keeps the
            ' shutdown from running twice; exceptions from these checks are swallowed.
            If frmExitPassword.IsActive Then Exit Sub
            If frmSplashOut.IsActive Then Exit Sub
        Catch Ex As Exception
        End Try
        Try
            ' Resolution errors are swallowed so input is still re-enabled below.
            CheckResolution()
        Catch ex As Exception
        End Try
        MyKeyboard.EnableKeyboard()
        MyMouse.EnableMouse()
        TaskbarHide.Taskbar.ToggleBarAndButton(True)
        ' Pumps pending messages so the restored input takes effect before any dialog appears.
        Application.DoEvents()
        If CFGBGMode Then
            ' In background mode a Yes turns it off, marks a restart and signals the main loop.
            If MsgBox("Backgroundmode is currently active, do you want to reconfigure your settings?", MsgBoxStyle.YesNo, "BasicMouse and BasicBoard") = MsgBoxResult.Yes Then
                CFGBGMode = False
                Reconfigure = True
                EndProg = True
                AutoEvent.Set()
            End If
        End If
        If Reconfigure Then
            Dim filename2check As String
            Dim io As New IOTool
            filename2check = My.Computer.FileSystem.SpecialDirectories.CurrentUserApplicationData + "\BasicMouseCFG.xml"
            ' Writes the current settings, now with CFGBGMode False, then starts a new copy of the
            ' executable and ends this one.
            io.CreateConfigFile(filename2check)
            Try
                System.Diagnostics.Process.Start(Application.ExecutablePath)
                End
            Catch ex As Exception
                ' If the restart fails, the error is shown in the balloon and normal shutdown
                ' continues.
                TrayIcon.BalloonTipText = ex.ToString
                TrayIcon.ShowBalloonTip(3000)
                System.Threading.Thread.Sleep(3000)
            End Try
        End If
        If P84 = False Then frmSplashOut.ShowDialog()
        TrayIcon.BalloonTipText = "Mouse settings restored, have a nice day!"
        TrayIcon.ShowBalloonTip(3000)
        ' Sleep blocks this thread for the three seconds the balloon is shown.
        System.Threading.Thread.Sleep(3000)
        ' EndProg must be True before Set; otherwise the woken loop would wait again.
        EndProg = True
        AutoEvent.Set()
    End Sub

    ''' <summary>
    ''' Compares the current mode with the values saved at startup and calls the shared resizer only
    ''' when width, height or colour depth differ.
    ''' </summary>
    Private Sub CheckResolution()
        Dim myScrNow As New ScreenRes.clsScreenRes
        Dim sw As Integer = myScrNow.Width
        Dim sh As Integer = myScrNow.Height
        Dim sb As Int32 = myScrNow.CurrentBPP()
        If sw <> ScrResWidth Or sh <> ScrResHeight Or ScrResBPP <> sb Then
            ScreenRes.frmScreenRes.ScreenResizer.SetResolution(ScrResWidth, ScrResHeight, ScrResBPP)
        End If
    End Sub

    ''' <summary>
    ''' Does anything only while Timer is enabled: it unblocks the mouse, shows a top-most notice
    ''' and disables itself, so the body runs at most once per enable.
    ''' </summary>
    Private Sub Timer_Elapsed(ByVal sender As Object, ByVal e As System.Timers.ElapsedEventArgs) Handles Timer.Elapsed
        If Timer.Enabled Then
            MyMouse.EnableMouse()
            TopMostMessageBox.TopMostMessageBox.Show("Mouse Blocking Disabled, please register the full version at http://www.shareware-vendor.example/ to remove this limitation!", "BasicMouse Shareware Version", MessageBoxButtons.OK)
            Timer.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' Fires five minutes after DemoTimer starts. It clears every block flag, sets the click area
    ''' to an empty rectangle, re-enables input and shows the exit splash. Disabling the timer keeps
    ''' it from firing again.
    ''' </summary>
    Private Sub DemoTimer_Elapsed(ByVal sender As Object, ByVal e As System.Timers.ElapsedEventArgs) Handles DemoTimer.Elapsed
        TrayIcon.BalloonTipText = "BasicMouse Shareware expired," + vbCrLf + "Visit www.shareware-vendor.example and register " + vbCrLf + "the Pro version for only 9.95!"
        TrayIcon.ShowBalloonTip(20000)
        MyKeyboard.BlockAltTab = False
        MyKeyboard.BlockWinKeys = False
        MyKeyboard.BlockAll = False
        MyKeyboard.BlockMenuKey = False
        MyMouse.ScreenArea = New Rectangle()
        MyMouse.MergeButtons = False
        MyKeyboard.EnableKeyboard()
        MyMouse.EnableMouse()
        Application.DoEvents()
        DemoTimer.Enabled = False
        frmSplashOut.ShowDialog()
    End Sub

    '################################# Private Vars #########################
    Private EndProg As Boolean
    ''' <summary>
    ''' Signalled by TrayIconClicked to wake the wait loop in Run or RunSilentMode.
    ''' </summary>
    Private AutoEvent As Threading.AutoResetEvent
    Private Bezet As Boolean
    '################################# Timers ###############################

    Private WithEvents Timer As Timers.Timer
    Private WithEvents DemoTimer As Timers.Timer
    Private WithEvents TrayIcon As NotifyIcon

    ''' <summary>
    ''' Aborts any earlier browser thread, then starts a new one running StartBasicBrowser; if
    ''' starting fails, the partly built thread is aborted.
    ''' </summary>
    Private Sub StartBrowserThread()
        Try
            If Not BrowserThread Is Nothing Then
                BrowserThread.Abort()
            End If
            BrowserThread = New System.Threading.Thread(AddressOf StartBasicBrowser)
            BrowserThread.Name = "BrowserThread"
            BrowserThread.Priority = Threading.ThreadPriority.Highest
            ' A background thread does not keep the process alive once the main thread returns.
            BrowserThread.IsBackground = True
            ' Browser forms need a single-threaded apartment, like the main thread.
            BrowserThread.ApartmentState = Threading.ApartmentState.STA
            BrowserThread.Start()
        Catch ex As Exception
            If Not BrowserThread Is Nothing Then
                BrowserThread.Abort()
            End If
        End Try
    End Sub

    ''' <summary>
    ''' Shows the browser modally on its own thread, using the password constructor only when
    ''' BrowsePassReq is set.
    ''' </summary>
    Private Sub StartBasicBrowser()
        If BrowsePassReq Then
            Dim myBB As New BasicBrowser.frmBasicBrowser(MyWSCol, MyPWord)
            myBB.ShowDialog()

        Else
            Dim myBB As New BasicBrowser.frmBasicBrowser(MyWSCol)
            myBB.ShowDialog()
        End If
    End Sub

    ''' <summary>
    ''' Shows the wizard when the registry value ShowWizard is "True" or empty. It returns True only
    ''' when the wizard closes with OK, and False when the wizard is not shown, is cancelled or
    ''' throws.
    ''' </summary>
    Private Function CheckWizard() As Boolean

        Dim RTS As New RegistryTool
        If RTS.GetKey("ShowWizard") = "True" Or RTS.GetKey("ShowWizard") = "" Then
            Dim wzrform As New frmWizard

            ShowWizard = True
            wzrform.chkShowWizard.Checked = True
            wzrform.StartPosition = FormStartPosition.CenterScreen
            Try
                If wzrform.ShowDialog() = Windows.Forms.DialogResult.OK Then
                    Return True
                Else
                    Return False
                End If
            Catch ex As Exception
                Return False
            Finally
                ' Finally runs after the Return value is fixed, so the checkbox choice is saved
                ' and the form disposed on every path.
                RTS.SetKey("ShowWizard", wzrform.chkShowWizard.Checked)
                wzrform.Dispose()
            End Try
        End If
        ' Reached only when the wizard was not shown.
        ShowWizard = False
        Return False
    End Function

    ''' <summary>
    ''' Acts on the letter passed by the keyboard event, and every action depends on MyPC.Passed.
    ''' "E" and "D" toggle temporary tolerance, "R" restores the resolution, and "Q" and "C" shut
    ''' down through TrayIconClicked.
    ''' </summary>
    Private Sub EscapeKeyPressed(ByVal WhichKey As String)
        Dim MyPC As New PassCheck
        Select Case WhichKey
            Case "E"
                ' Acts only when neither device is already tolerating, so repeating "E" does
                ' nothing until "D" resets the state.
                If MyKeyboard.Tolerate = False And MyMouse.Tolerate = False Then
                    'temporary password check
                    If MyPC.Passed Then
                        MyKeyboard.Tolerate = True
                        MyMouse.Tolerate = True
                        MsgBox("CTRL-ALT-SHIFT-E pressed, keyboard and mouse temporarily enabled!")
                    Else
                        MyKeyboard.Tolerate = False
                        MyMouse.Tolerate = False
                    End If
                End If

            Case "R"
                If MyPC.Passed Then
                    'Restore screenres
                    Dim sw As Integer = Screen.PrimaryScreen.Bounds.Width
                    Dim sh As Integer = Screen.PrimaryScreen.Bounds.Height
                    Dim sb As Int32 = My.Computer.Screen.BitsPerPixel
                    ' Acts only if some part of the current mode differs from the saved one.
                    If sw <> ScrResWidth Or sh <> ScrResHeight Or ScrResBPP <> sb Then
                        If ScreenRes.frmScreenRes.ScreenResizer.SetResolution(ScrResWidth, ScrResHeight, ScrResBPP) Then
                            MsgBox("Resolution restored!", MsgBoxStyle.Information, "BasicMouse and BasicBoard")
                        End If
                    End If
                End If
            Case "D"
                If MyPC.Passed Then
                    ' Only the keyboard's Tolerate is checked, but both devices are disabled again
                    ' and both flags are cleared.
                    If MyKeyboard.Tolerate Then
                        MyKeyboard.DisableKeyboard()
                        MyMouse.DisableMouse()
                        MyKeyboard.Tolerate = False
                        MyMouse.Tolerate = False
                        MsgBox("CTRL-ALT-SHIFT-D pressed, putting keyboard and mouse back in disabled state!")
                    End If
                End If
            Case "Q"
                If MyPC.Passed Then
                    MyKeyboard.EnableKeyboard()
                    MyMouse.EnableMouse()
                    MsgBox("CTRL-ALT-SHIFT-Q pressed, exiting BasicMouse and BasicBoard!")
                    ' Shuts down through the same path as a tray icon click.
                    Main1.TrayIconClicked()
                End If
            Case "C"
                If MyPC.Passed Then
                    MyKeyboard.EnableKeyboard()
                    MyMouse.EnableMouse()
                    MsgBox("CTRL-ALT-SHIFT-C pressed, restarting BasicMouse and BasicBoard!")
                    ' Setting Reconfigure makes TrayIconClicked write the config and start a new
                    ' copy before exiting.
                    General.Reconfigure = True
                    Main1.TrayIconClicked()
                End If
        End Select
    End Sub
End Class
