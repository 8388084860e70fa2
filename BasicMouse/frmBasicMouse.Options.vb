' Holds the options side of the main settings form: handlers copy check box and text box states
' into settings fields such as background mode, autosave, proxy, startup program, passwords,
' allowed web sites and the Task Manager and Start Menu switches. Most handlers do nothing until
' FullyLoaded is true, so values placed while the form loads are not treated as user edits. Text
' fields are checked in Validating handlers that leave a message in ErrorProvider1, and
' FormIsValid later reads those messages back through IsInvalidField before the proxy is applied.
' The web-site check list and MyWSCol are kept in step by the add, remove and item-check handlers.
' A nested MyPictureBox draws the mouse click area scaled down from screen size.
Imports System.Threading
Imports System.IO
Imports Microsoft.Win32
Imports System.Runtime.InteropServices
Imports System.Drawing.Text
Imports BasicBrowser
Imports Elnoro
Imports BelraLio

Partial Public Class frmBasicMouse
    Inherits System.Windows.Forms.Form

    Private Sub frmBasicMouse_Disposed(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Disposed

        ' Dispose(True) is only called when the form is not yet marked as disposed, so the
        ' Disposed event does not start a second disposal of an already disposed form.
        If Not IsDisposed Then Dispose(True)
        GC.SuppressFinalize(Me)

    End Sub

    ''' <summary>
    ''' Disables every direct child of the two keyboard tabs and the special group. The check box
    ''' inside each specialpicbox is cleared so no key stays selected while disabled. Controls
    ''' nested inside child containers are not visited. Refresh repaints each control at once.
    ''' </summary>
    Public Sub DisableControlsOnTab()
        Dim ct As Control

        For Each ct In Me.tabKB1.Controls
            ct.Enabled = False
            If TypeOf ct Is BelraLio.specialpicbox Then
                CType(ct, BelraLio.specialpicbox).checkbox.Checked = False
            End If
            ct.Refresh()
        Next
        For Each ct In Me.tabKB2.Controls
            If TypeOf ct Is BelraLio.specialpicbox Then
                CType(ct, BelraLio.specialpicbox).checkbox.Checked = False
            End If
            ct.Enabled = False
            ct.Refresh()
        Next
        For Each ct In Me.grpSpecial.Controls
            If TypeOf ct Is BelraLio.specialpicbox Then
                CType(ct, BelraLio.specialpicbox).checkbox.Checked = False
            End If
            ct.Enabled = False
            ct.Refresh()
        Next
    End Sub

    ''' <summary>
    ''' Re-enables the same three sets of direct children. Check boxes cleared by
    ''' DisableControlsOnTab stay cleared. Only the tabKB1 controls are refreshed at once; the
    ''' others repaint on their next normal paint.
    ''' </summary>
    Public Sub EnableControlsOnTab()
        Dim ct As Control

        For Each ct In Me.tabKB1.Controls
            ct.Enabled = True
            ct.Refresh()
        Next
        For Each ct In Me.tabKB2.Controls
            ct.Enabled = True
        Next
        For Each ct In Me.grpSpecial.Controls
            ct.Enabled = True
        Next
    End Sub

    ''' <summary>
    ''' Not guarded by FullyLoaded, so CFGBGMode also follows the box while the form is being filled
    ''' at load time.
    ''' </summary>
    Private Sub ChkBackground_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ChkBackground.CheckedChanged
        'set minimized to bgsettings
        CFGBGMode = ChkBackground.Checked
    End Sub

    Private Sub chkAutoSave_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkAutoSave.CheckedChanged
        CFGAutoSave = chkAutoSave.Checked
    End Sub

    ''' <summary>
    ''' One handler serves the MouseEnter of all listed buttons; a new Glow is created per event and
    ''' Fade is called with True here and with False in MouseLeaveEvent.
    ''' </summary>
    Private Sub MouseEnterEvent(ByVal sender As Object, ByVal e As System.EventArgs) _
        Handles btnCancel.MouseEnter, btnOK.MouseEnter, btnBlockAll.MouseEnter, _
        btnChangeCursor.MouseEnter, btnRestoreDefCursor.MouseEnter, _
        btnResetCA.MouseEnter, btnSetCA.MouseEnter, btnUnblockAll.MouseEnter

        Dim myButton As Control
        myButton = CType(sender, Control)
        Dim myGlow As New Glow
        myGlow.Fade(myButton, True)


    End Sub

    Private Sub MouseLeaveEvent(ByVal sender As Object, ByVal e As System.EventArgs) _
            Handles btnCancel.MouseLeave, btnOK.MouseLeave, btnBlockAll.MouseLeave, _
            btnChangeCursor.MouseLeave, btnRestoreDefCursor.MouseLeave, _
            btnResetCA.MouseLeave, btnSetCA.MouseLeave, btnUnblockAll.MouseLeave

        Dim myButton As Control
        myButton = CType(sender, Control)
        Dim myGlow As New Glow
        myGlow.Fade(myButton, False)
    End Sub


    ''' <summary>
    ''' Opens OrderPage through the shell, so the system's default handler for that address is used.
    ''' </summary>
    Private Sub GetProVersionShareIt()
        System.Diagnostics.Process.Start(OrderPage)
    End Sub

    Private Sub GetProVersionPayPal()
        System.Diagnostics.Process.Start("http://www.product-site.example/pay.html")
    End Sub

    ''' <summary>
    ''' The form is minimised so the whole screen is free for frmScreenArea, which is shown modal,
    ''' topmost and owned by this form. This method changes MyMouse.ScreenArea only when the dialog
    ''' does not return OK, resetting it to an empty Rectangle. Both paths dispose the dialog and
    ''' maximise the form; picMouseArea is then repainted so the current area is drawn.
    ''' </summary>
    Private Sub btnSetCA_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSetCA.Click
        'useful for many stuff, press Shift key, then right cklick anywhere with mouse
        Me.WindowState = FormWindowState.Minimized
        Dim myScreenArea As New frmScreenArea
        myScreenArea.Owner = Me
        myScreenArea.TopMost = True
        myScreenArea.ShowDialog()
        If myScreenArea.DialogResult = Windows.Forms.DialogResult.OK Then
            Dim Key As Boolean = P84
            myScreenArea.Dispose()
            Me.WindowState = FormWindowState.Maximized
        Else
            ' An empty Rectangle (all values zero) is the default area.
            MyMouse.ScreenArea = New Rectangle                  'reset to default
            myScreenArea.Dispose()
            Me.WindowState = FormWindowState.Maximized
        End If

        picMouseArea.Refresh()

    End Sub

    Private Sub btnResetCA_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnResetCA.Click
        'reset the mouse capture area
        MyMouse.ScreenArea = New Rectangle
        ' Repainting picMouseArea makes MyPictureBox redraw from the reset ScreenArea.
        picMouseArea.Refresh()
        MsgBox("Click area reset to default!", MsgBoxStyle.Information, "Valrolio BasicMouse and BasicBoard - 2008 ")

    End Sub

    ''' <summary>
    ''' Draws a 3-pixel black box one tenth of the primary screen size at the top-left of
    ''' picMouseArea, e.g. a 1920 x 1080 screen gives a 192 x 108 box. It draws straight onto the
    ''' window handle, outside any Paint event, so the next repaint of the box erases it.
    ''' </summary>
    Private Sub CheckResAndDrawBox()
        Dim scrWidth As Short
        Dim scrHeight As Short

        scrWidth = Screen.PrimaryScreen.Bounds.Width
        scrHeight = Screen.PrimaryScreen.Bounds.Height

        'decided to use the full resolution
        Dim boxWidth As Integer
        Dim boxHeight As Integer

        ' Short / Short with "/" is floating division; CInt then rounds, e.g. 1366 / 10 = 136.6
        ' becomes 137.
        boxWidth = CInt(scrWidth / 10)
        boxHeight = CInt(scrHeight / 10)
        Dim r As New Rectangle(0, 0, boxWidth, boxHeight)

        Dim g As Graphics = System.Drawing.Graphics.FromHwnd(Me.picMouseArea.Handle)

        Dim pk As System.Drawing.Pen
        pk = New Pen(Drawing.Color.Black, 3)
        g.DrawRectangle(pk, r)
        ' Pen and Graphics are disposed here because both hold GDI handles.
        pk.Dispose()
        g.Dispose()

    End Sub

    Private Sub Notifier_TextClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles taskbarNotifier1.TextClick

        Dim myNotifier As TaskBarNotifier

        myNotifier = CType(sender, TaskBarNotifier)

        ' Only a click on taskbarNotifier1's text opens the order page.
        If myNotifier.Equals(taskbarNotifier1) Then
            System.Diagnostics.Process.Start(OrderPage)
        End If

    End Sub

    Private Sub ShowTaskbarNotifier()

        ' A negative day count is shown as zero, e.g. Dees = -3 displays "0 days left!".
        If Dees <= 0 Then Dees = 0
        Dim ntText As String
        Dim ntTitle As String

        ' P84 selects the text: False gives the shareware reminder with the remaining days, True
        ' gives the Pro thanks.
        If Not P84 Then
            ntTitle = "Shareware Version"
            ntText = Dees.ToString() + " days left!" + vbCrLf + "please buy a 'Pro key!'"
        Else
            ntTitle = "Pro Version"
            ntText = "Thanks 4 registering," + vbCrLf + "Pro features active!"
            taskbarNotifier1.TextClickEnabled = False
        End If

        ' The settings in this block are applied after the title and text are chosen, so they
        ' override earlier property assignments before Show is called.
        With taskbarNotifier1
            .CloseButtonClickEnabled = True
            .TitleClickEnabled = False
            .TextClickEnabled = True
            .DrawTextFocusRect = True
            .KeepVisibleOnMouseOver = True
            .ReShowOnMouseOver = True
            .Show(ntTitle, ntText, 200, 3000, 200)
        End With

    End Sub

    ''' <summary>
    ''' Any earlier notifier thread is aborted first, so this method leaves at most one notifier
    ''' thread of its own running. IsBackground lets the process end without waiting for it. If
    ''' creating or starting the thread throws, the partly set up thread is aborted.
    ''' </summary>
    Private Sub StartNotifierThread()
        Try
            If NotifierThread IsNot Nothing Then
                NotifierThread.Abort()
            End If
            NotifierThread = New System.Threading.Thread(AddressOf ShowTaskbarNotifier)
            NotifierThread.Name = "NotifierThread"
            NotifierThread.Priority = ThreadPriority.Highest
            NotifierThread.IsBackground = True
            NotifierThread.Start()
        Catch ex As System.Exception
            If NotifierThread IsNot Nothing Then
                NotifierThread.Abort()
            End If
        End Try

    End Sub

    ''' <summary>
    ''' Replaces the logo in picAfbProg with the given file. On a load error a message is shown, the
    ''' basic-mode label comes back, the image is cleared and MyPicFile is set to Nothing, so
    ''' MyPicFile only ever names a file that loaded.
    ''' </summary>
    Private Sub ConnectImage2Box(ByVal MyFileName As String)
        Try

            ' Image.FromFile keeps the file locked for as long as the image is in use, so the
            ' previous logo is disposed first.
            If picAfbProg.Image IsNot Nothing Then picAfbProg.Image.Dispose()
            picAfbProg.Image = System.Drawing.Image.FromFile(MyFileName)
        Catch ex As Exception
            MsgBox("Error loading file!", MsgBoxStyle.Critical, "Valrolio BasicMouse and BasicBoard - 2008 ")
            lblBasicMode.Visible = True
            picAfbProg.Image = Nothing
            picAfbProg.Invalidate()
            MyPicFile = Nothing
            Exit Sub
        End Try
        ' Images beyond 160 x 120 are stretched to fit, smaller ones are centred; e.g. 200 x 100
        ' is stretched because of its width, while 100 x 80 is centred.
        If picAfbProg.Image.Height > 120 Or picAfbProg.Image.Width > 160 Then
            picAfbProg.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Else
            picAfbProg.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage

        End If
        lblBasicMode.Visible = False
        ' MyPicFile is only set after the image loaded and its size mode was chosen.
        MyPicFile = MyFileName
        picAfbProg.Invalidate()

    End Sub

    ''' <summary>
    ''' Returns True when the file is smaller than 204800 bytes (200 x 1024, i.e. 200 KB), False
    ''' otherwise. Exceptions from opening the file are not caught here; TSBLogo_Click catches them.
    ''' FileShare.ReadWrite lets the file stay open by other programs.
    ''' </summary>
    Public Function CheckPhotoLength(ByVal TargetFile As String) As Boolean
        Using targetPic As New System.IO.FileStream(TargetFile, IO.FileMode.OpenOrCreate, IO.FileAccess.Read, IO.FileShare.ReadWrite)

            If targetPic.Length < 204800 Then
                Return True
            Else
                Return False
            End If
        End Using

    End Function

    ''' <summary>
    ''' Both mouse button options feed the same CheckMouseButtons recalculation.
    ''' </summary>
    Private Sub chkMergeButtons_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkMergeButtons.CheckedChanged
        CheckMouseButtons()
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ShowTaskbarNotifier()
    End Sub

    Private Sub chkScrollwheel_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkScrollwheel.CheckedChanged

        CheckMouseButtons()

    End Sub

    Private Sub mnuShowHelp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ShowPDFHelp()
    End Sub


    ''' <summary>
    ''' MyKeyboard.BlockAll follows the box, and the tab pages are rebuilt to match: only Basic
    ''' while everything is blocked, otherwise Basic, tabKB1 and tabKB2 in that order. Clearing
    ''' first keeps pages from being added twice.
    ''' </summary>
    Private Sub chkDisableAll_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkDisableAll.CheckedChanged

        MyKeyboard.BlockAll = chkDisableAll.Checked
        If chkDisableAll.Checked Then
            With Me.TabControl1
                .TabPages.Clear()
                .TabPages.Add(Me.Basic)
            End With
        Else
            With Me.TabControl1
                .TabPages.Clear()
                .TabPages.Add(Basic)
                .TabPages.Add(tabKB1)
                .TabPages.Add(tabKB2)
            End With
        End If

    End Sub

    ''' <summary>
    ''' After loading, turning the password off clears the text, MyPWord and the browser-password
    ''' box. Turning it on clears MyPWord until txtPassword validates, moves focus there and checks
    ''' chkBrowserPassword, whose handler then sets BrowsePassReq because the password box is now
    ''' checked.
    ''' </summary>
    Private Sub chkPasswordEnabled_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkPasswordEnabled.CheckedChanged

        If FullyLoaded = True Then
            Me.txtPassword.Enabled = Me.chkPasswordEnabled.Checked

            If chkPasswordEnabled.Checked = False Then
                txtPassword.Text = ""
                MyPWord = Nothing
                chkBrowserPassword.Checked = False
            Else
                MyPWord = Nothing
                txtPassword.Focus()
                chkBrowserPassword.Checked = True
            End If
        End If
    End Sub


    ''' <summary>
    ''' Runs only after Validating did not cancel, so the earlier error mark is removed once the
    ''' text is accepted.
    ''' </summary>
    Private Sub txtPassword_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtPassword.Validated
        ErrorProvider1.SetError(txtPassword, "")
    End Sub

    ''' <summary>
    ''' One to four characters cancel the focus change, select the text and show an error, e.g.
    ''' "abc" is rejected. Empty text turns off both password boxes. Five or more characters, e.g.
    ''' "abcde", are stored in MyPWord.
    ''' </summary>
    Private Sub txtPassword_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtPassword.Validating

        If txtPassword.TextLength > 0 And txtPassword.TextLength < 5 Then
            e.Cancel = True
            txtPassword.Select(0, txtPassword.Text.Length)
            ErrorProvider1.SetError(txtPassword, "Minimum of 5 characters!")
            chkBrowserPassword.Checked = False
        ElseIf txtPassword.TextLength = 0 Then
            chkBrowserPassword.Checked = False
            chkPasswordEnabled.Checked = False
        Else
            MyPWord = txtPassword.Text
        End If

    End Sub

    ''' <summary>
    ''' The tip dialog is shown when the registry value ShowTD is "True" or empty, the empty case
    ''' being a value never written. The dialog's ShowTOTD choice is written back afterwards, even
    ''' when ShowDialog threw and the exception was ignored.
    ''' </summary>
    Private Sub CheckTOTD()

        Dim myRT As RegistryTool = New RegistryTool

        If myRT.GetKey("ShowTD") = "True" Or myRT.GetKey("ShowTD") = "" Then
            Dim myTOTD As TipOfTheDayDialog.TipOfTheDayDialog = New TipOfTheDayDialog.TipOfTheDayDialog
            ' Setting Checked raises the menu item's CheckedChanged handler, which writes ShowTD
            ' as True before the dialog returns.
            ShowTipOnStartupToolStripMenuItem.Checked = True
            myTOTD.ShowTOTD = True
            myTOTD.StartPosition = FormStartPosition.CenterScreen
            Try
                myTOTD.ShowDialog()
            Catch ex As Exception
            End Try

            myRT.SetKey("ShowTD", myTOTD.ShowTOTD)
        Else
            ShowTipOnStartupToolStripMenuItem.Checked = False
        End If

    End Sub

    Private Sub TSBPro_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TSBPro.Click
        ' The activation form is given this form as MainForm and shown modally.
        Dim myFrmAct As frmAct = New frmAct
        myFrmAct.MainForm = Me
        myFrmAct.ShowDialog()
    End Sub

    Private Sub TSBLogo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TSBLogo.Click

        Dim myFD As OpenFileDialog

        myFD = New OpenFileDialog
        ' The filter allows only jpg and bmp files; the title asks for 160 x 120 pixels, but any
        ' size is accepted and sized in ConnectImage2Box.
        myFD.Filter = "jpg, bmp files|*.jpg;*.bmp"
        Dim strFilters As String = myFD.Filter
        myFD.Title = "Select an image of 160 X 120 pixels (jpg or bmp)"


        Try
            If myFD.ShowDialog() = DialogResult.OK Then
                ' The size check runs before the image is loaded; files of 200 KB or more are
                ' refused with a message.
                If CheckPhotoLength(myFD.FileName) Then
                    ConnectImage2Box(myFD.FileName)
                Else
                    MsgBox("File too big, please use a file < 200 kb!", MsgBoxStyle.Information, "Valrolio BasicMouse and BasicBoard - 2008 ")
                End If
            End If
        Catch ex As Exception
            MsgBox("Error opening file!")
        End Try

    End Sub

    Private Sub TSBStart_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TSBStart.Click

        ' The toolbar start button runs the same code as the OK button.
        btnOK_Click(sender, e)

    End Sub

    Private Sub HelpToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles HelpToolStripMenuItem.Click
        ShowPDFHelp()
    End Sub

    ''' <summary>
    ''' Writes ShowTD whenever the menu item's check changes, including changes made in code by
    ''' CheckTOTD; registry errors are ignored. The Click handler further down writes the same key
    ''' through MyRt.
    ''' </summary>
    Private Sub ShowTipOnStartupToolStripMenuItem_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ShowTipOnStartupToolStripMenuItem.CheckedChanged

        Try
            Dim myRT As New RegistryTool
            If ShowTipOnStartupToolStripMenuItem.Checked Then
                myRT.SetKey("ShowTD", True)
            Else
                myRT.SetKey("ShowTD", False)
            End If
        Catch ex As Exception
        End Try

    End Sub

    Private Sub tsBuyShareIt_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsBuyShareIt.Click
        GetProVersionShareIt()
    End Sub

    Private Sub tsPayPal_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        GetProVersionPayPal()
    End Sub

    Private Sub tsMailBug_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsMailBug.Click

        ' Starting a mailto target hands it to the system's default mail program.
        Dim MailBugReport As New Process
        MailBugReport.StartInfo.FileName = "MailTo:support@product-support.example"
        MailBugReport.StartInfo.Arguments = ""
        MailBugReport.EnableRaisingEvents = True
        MailBugReport.Start()


    End Sub

    Private Sub lblBasicMode_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblBasicMode.Click
        ' Clicking the basic-mode label opens the same logo picker as the toolbar button.
        TSBLogo_Click(sender, e)
    End Sub

    ''' <summary>
    ''' Empty text does nothing. A URL that AppManager.IsValidUrl accepts is added as typed;
    ''' otherwise the AppManager.FixURL result is added. Items already in the list are skipped; new
    ''' ones are added checked to the list and with True to MyWSCol. Any exception is swallowed,
    ''' leaving list and collection as far as they got.
    ''' </summary>
    Private Sub btnAddWebSite_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAddWebSite.Click
        Dim sWebSite As String = txtWebSite.Text
        Try
            If Not sWebSite = "" Then

                'url valid ?
                If AppManager.IsValidUrl(sWebSite) Then

                    'already in list ?
                    If Not (chkWebSites.Items.Contains(sWebSite)) Then

                        'add to checklistbox
                        chkWebSites.Items.Add(sWebSite, True)

                        'add to collection
                        MyWSCol.Add(sWebSite, True)

                    End If
                    ' The text box is cleared only on the valid-URL path; after FixURL the typed
                    ' text stays.
                    txtWebSite.Text = ""

                Else

                    'fix and check again
                    sWebSite = AppManager.FixURL(sWebSite)

                    'already in list ?
                    If Not (chkWebSites.Items.Contains(sWebSite)) Then

                        'add to checklistbox
                        chkWebSites.Items.Add(sWebSite, True)

                        'add to collection
                        MyWSCol.Add(sWebSite, True)

                    End If

                End If

            End If
        Catch
        End Try

    End Sub

    ''' <summary>
    ''' ItemCheck fires before the item's state changes, so e.NewValue is used rather than the
    ''' list's current state. Convert.ToBoolean maps Unchecked (0) to False and Checked (1) or
    ''' Indeterminate (2) to True.
    ''' </summary>
    Private Sub chkWebSites_ItemCheck(ByVal sender As Object, ByVal e As System.Windows.Forms.ItemCheckEventArgs) Handles chkWebSites.ItemCheck
        If FullyLoaded = True Then
            'update value in collection if checkbox was clicked
            MyWSCol(chkWebSites.Items.Item(e.Index).ToString()) = Convert.ToBoolean(e.NewValue)
        End If

    End Sub

    ''' <summary>
    ''' Copies the selected item into txtWebSite so the add and remove buttons act on it; with no
    ''' selection the text becomes empty.
    ''' </summary>
    Private Sub chkWebSites_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles chkWebSites.MouseDown

        'selected item, so can be altered
        txtWebSite.Text = chkWebSites.SelectedItem

    End Sub

    Private Sub chkWebSites_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkWebSites.SelectedIndexChanged


    End Sub

    ''' <summary>
    ''' Add and Remove are only enabled while txtWebSite holds text.
    ''' </summary>
    Private Sub txtWebSite_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtWebSite.TextChanged

        If txtWebSite.Text = "" Then
            btnAddWebSite.Enabled = False
            btnRemoveWebSite.Enabled = False
        Else
            btnAddWebSite.Enabled = True
            btnRemoveWebSite.Enabled = True
        End If


    End Sub

    ''' <summary>
    ''' Removal happens only when the text matches a checked item; an unchecked item with the same
    ''' text stays in both the list and MyWSCol. The text box is cleared whenever it was not empty.
    ''' </summary>
    Private Sub btnRemoveWebSite_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRemoveWebSite.Click


        'remove from collection and checklistbox
        Dim sWebSite As String = txtWebSite.Text
        Try
            If Not sWebSite = "" Then

                If (chkWebSites.CheckedItems.Contains(sWebSite)) Then

                    'remove from checklistbox
                    chkWebSites.Items.Remove(sWebSite)

                    'remove from collection
                    If MyWSCol.ContainsKey(sWebSite) Then
                        MyWSCol.Remove(sWebSite)
                    End If

                End If
                txtWebSite.Text = ""

            End If
        Catch
        End Try


    End Sub

    ''' <summary>
    ''' After loading, RunBrowser follows the box.
    ''' </summary>
    Private Sub chkRunBrowser_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkRunBrowser.CheckedChanged

        'run the browser during logon?
        If FullyLoaded = True Then
            If chkRunBrowser.Checked = True Then
                RunBrowser = True
            Else
                RunBrowser = False
            End If
        End If


    End Sub

    Private Sub Button1_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' The browser form receives MyWSCol, the collection of sites and their checked flags.
        Dim myBrowse As frmBasicBrowser = New frmBasicBrowser(MyWSCol)
        myBrowse.Show()
    End Sub

    Private Sub tsChangeRes_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsChangeRes.Click
        ' The same MyfrmScreenRes instance is shown modally each time.
        MyfrmScreenRes.ShowDialog()

    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        ' Setting DialogResult before Close lets the caller tell a cancel from OK.
        Me.DialogResult = DialogResult.Cancel
        Me.Close()
    End Sub

    ''' <summary>
    ''' After loading, checking the box enables txtProxy, seeds it with an example host:port when
    ''' ProxyServer is Nothing, sets UseProxy and moves focus there. Unchecking clears UseProxy,
    ''' passes an empty server to SetProxyServer and disables the text box.
    ''' </summary>
    Private Sub chkProxy_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkProxy.CheckedChanged

        If FullyLoaded = True Then
            Dim MyProxyServer As New ProxyClass
            If chkProxy.Checked = True Then
                txtProxy.Enabled = True
                'set focus to proxyServer and provide text
                If IsNothing(ProxyServer) Then
                    ProxyServer = "myproxy.server.com:99"
                    txtProxy.Text = ProxyServer
                End If
                UseProxy = True
                txtProxy.Focus()
            Else
                'remove proxy
                UseProxy = False
                MyProxyServer.SetProxyServer("")
                txtProxy.Enabled = False
            End If
            MyProxyServer = Nothing

        End If
    End Sub

    ''' <summary>
    ''' Any text containing a colon is accepted, e.g. "host:8080", and stored with UseProxy True.
    ''' Empty text clears the server and unchecks chkProxy. Other text such as "host" sets an error
    ''' and turns the proxy off; the error is read later by FormIsValid.
    ''' </summary>
    Private Sub ValidProxyServer(ByVal MyProxyServer As String)
        Dim errMessage As String

        If MyProxyServer.IndexOf(":") > -1 Then
            errMessage = ""
            ErrorProvider1.SetError(txtProxy, errMessage)
            ' Stores txtProxy.Text, which is the same string the Validating handler passed in.
            ProxyServer = txtProxy.Text
            UseProxy = True
        ElseIf MyProxyServer.Length = 0 Then
            errMessage = ""
            ErrorProvider1.SetError(txtProxy, errMessage)
            ProxyServer = Nothing
            UseProxy = False
            chkProxy.Checked = False
        Else
            errMessage = "Proxy server must be a valid format." + vbCr + "For example 'myproxyserver:myport or 192.168.0.1:88' "
            ErrorProvider1.SetError(txtProxy, errMessage)
            ProxyServer = Nothing
            UseProxy = False
        End If

    End Sub

    Private Sub txtProxy_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtProxy.Validating
        ValidProxyServer(txtProxy.Text)
    End Sub

    ''' <summary>
    ''' After loading, txtRunProg is enabled and UseRunProg set only while the box is checked.
    ''' </summary>
    Private Sub chkRunProg_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkRunProg.CheckedChanged

        If FullyLoaded = True Then
            If chkRunProg.Checked = True Then
                txtRunProg.Enabled = True
                UseRunProg = True
            Else
                txtRunProg.Enabled = False
                UseRunProg = False
            End If
        End If

    End Sub


    ''' <summary>
    ''' The text is replaced by the dialog's FileName even when the dialog is cancelled, which
    ''' leaves it empty.
    ''' </summary>
    Private Sub txtRunProg_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtRunProg.Click
        Dim OpenFileDlg As OpenFileDialog = New OpenFileDialog
        OpenFileDlg.ShowDialog()
        txtRunProg.Text = OpenFileDlg.FileName
    End Sub

    ''' <summary>
    ''' Validating is not cancelled here, so focus may leave a bad entry; the error stays in
    ''' ErrorProvider1 for FormIsValid.
    ''' </summary>
    Private Sub txtRunProg_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtRunProg.Validating
        ValidRunProg(txtRunProg.Text)
    End Sub

    ''' <summary>
    ''' More than three characters are accepted, e.g. "a.exe" (5) sets RunProg. Empty text unchecks
    ''' chkRunProg and clears RunProg. One to three characters, e.g. "abc", clear RunProg and set an
    ''' error.
    ''' </summary>
    Private Sub ValidRunProg(ByVal MyProgname As String)
        Dim errMessage As String

        If MyProgname.Length > 3 Then
            errMessage = ""
            ErrorProvider1.SetError(txtRunProg, errMessage)
            RunProg = txtRunProg.Text
            UseRunProg = True
        ElseIf MyProgname.Length = 0 Then
            errMessage = ""
            ErrorProvider1.SetError(txtRunProg, errMessage)
            chkRunProg.Checked = False
            RunProg = ""
            UseRunProg = False
        Else
            RunProg = ""
            UseRunProg = False
            errMessage = "Please enter the full path and file name of the program you want to run on startup"
            ErrorProvider1.SetError(txtRunProg, errMessage)
        End If
    End Sub

    ''' <summary>
    ''' A control counts as invalid when ErrorProvider1 holds non-empty text for it; the message is
    ''' shown and focus sent back so the user can correct it.
    ''' </summary>
    Private Function IsInvalidField(ByVal ctl As Control) As Boolean
        ' Inform of an error and send the focus back to the field in error
        If ErrorProvider1.GetError(ctl).Length = 0 Then

            ' No error message has been set for this control
            Return False

        Else

            MessageBox.Show(ErrorProvider1.GetError(ctl))
            ctl.Focus()
            Return True

        End If

    End Function

    ''' <summary>
    ''' Checks txtProxy, then txtRunProg, stopping at the first error. Only when both are clear and
    ''' the proxy box is checked is the proxy applied through ProxyClass and the text box locked.
    ''' </summary>
    Private Function FormIsValid() As Boolean
        Dim myFormIsInvalid As Boolean = False
        ' If any of the form's control display an error, form is invalid
        If IsInvalidField(txtProxy) Then
            Return False
        End If

        If IsInvalidField(txtRunProg) Then
            Return False
        End If
        If chkProxy.Checked = True Then
            Dim MyProxyServer As New ProxyClass
            MyProxyServer.SetProxyServer(txtProxy.Text)
            MyProxyServer = Nothing
            txtProxy.Enabled = False
        End If

        Return True

    End Function

    ''' <summary>
    ''' After loading, the browser password can only be required while chkPasswordEnabled is
    ''' checked. Otherwise a message is shown and the box unchecks itself; that change re-enters
    ''' this handler and takes the last branch, keeping BrowsePassReq False.
    ''' </summary>
    Private Sub chkBrowserPassword_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkBrowserPassword.CheckedChanged
        'No password needed?
        If FullyLoaded = True Then
            If chkBrowserPassword.Checked = True And chkPasswordEnabled.Checked = False Then
                MsgBox("Please set a password first", MsgBoxStyle.Critical)
                BrowsePassReq = False
                chkBrowserPassword.Checked = False
            ElseIf chkBrowserPassword.Checked = True Then
                BrowsePassReq = True
            Else
                BrowsePassReq = False
            End If
        End If

    End Sub

    ''' <summary>
    ''' Writes ShowTD through the form's MyRt on each click; CheckedChanged above writes the same
    ''' key as well.
    ''' </summary>
    Private Sub ShowTipOnStartupToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ShowTipOnStartupToolStripMenuItem.Click

        If ShowTipOnStartupToolStripMenuItem.Checked = True Then
            MyRt.SetKey("ShowTD", True)
        Else
            MyRt.SetKey("ShowTD", False)
        End If
    End Sub

    ''' <summary>
    ''' Stores whether the wizard is shown at startup under ShowWizard.
    ''' </summary>
    Private Sub ShowWizardOnStartupToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ShowWizardOnStartupToolStripMenuItem.Click

        If ShowWizardOnStartupToolStripMenuItem.Checked = True Then
            MyRt.SetKey("ShowWizard", True)
        Else
            MyRt.SetKey("ShowWizard", False)
        End If
    End Sub


    Private Sub GrpSettings_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles GrpSettings.Enter


    End Sub


    Private Sub chkSCKActive_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkSCKActive.CheckedChanged

        ' Not guarded by FullyLoaded, so it also follows values set during loading.
        ShortCutKeysActive = chkSCKActive.Checked
    End Sub

    Private Sub ChkTaskMan_CheckedChanged(sender As Object, e As EventArgs) Handles ChkTaskMan.CheckedChanged


        ' A box put back after a cancelled confirmation matches HideTaskMan again and asks nothing.
        If FullyLoaded AndAlso ChkTaskMan.Checked <> HideTaskMan Then
            ' HideTaskMan is updated before asking, so when a cancel puts the box back, the
            ' re-entered handler sees box and field equal again. OK writes the choice through
            ' RegistryToolCAD.SetKey; the message says it takes effect after the next reboot.
            HideTaskMan = ChkTaskMan.Checked
            If HideTaskMan Then
                If MsgBox("Are you sure you want to disable the Task Manager next time you reboot this computer?" + vbCrLf +
                              "After you've disabled the Task Manager you can't access or end the processes listed anymore!" + vbCrLf +
                              "You can always delete the registry key: " +
                              "HKEY_CURRENT_USER\Software\Microsoft\Windows\CurrentVersion\Policies\System\DisableTaskMgr" +
                              " in an emergency situation and reboot the computer to restore access",
                              MsgBoxStyle.OkCancel) _
                          = vbOK Then
                    Dim rt As New RegistryToolCAD
                    rt.SetKey(True)
                Else
                    HideTaskMan = False
                    ChkTaskMan.Checked = False
                End If
            Else
                If MsgBox("Are you sure you want to enable the Task Manager next time you reboot this computer?",
                                          MsgBoxStyle.OkCancel) _
                    = vbOK Then
                    Dim rt As New RegistryToolCAD
                    rt.SetKey(False)
                Else
                    HideTaskMan = True
                    ChkTaskMan.Checked = True
                End If

            End If
        End If


    End Sub

    Private Sub chkStartMenu_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkStartMenu.CheckedChanged

        ' The box put back after a cancel matches HideStartMenu again, so nothing is asked.
        If FullyLoaded AndAlso chkStartMenu.Checked <> HideStartMenu Then
            ' HideStartMenu changes only on OK; cancel flips the box back. Unlike ChkTaskMan,
            ' nothing is written to the registry here; only HideStartMenu changes.
            If chkStartMenu.Checked Then
                If MsgBox("Are you sure you want to disable the Start Menu?", MsgBoxStyle.OkCancel) = MsgBoxResult.Ok Then
                    HideStartMenu = chkStartMenu.Checked
                Else
                    chkStartMenu.Checked = Not chkStartMenu.Checked
                End If
            Else
                If MsgBox("Are you sure you want to enable the Start Menu?", MsgBoxStyle.OkCancel) = MsgBoxResult.Ok Then
                    HideStartMenu = chkStartMenu.Checked
                Else
                    chkStartMenu.Checked = Not chkStartMenu.Checked
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Picture box that paints a gray background, a centred caption and MyMouse.ScreenArea scaled
    ''' down from screen size to its own size.
    ''' </summary>
    Public Class MyPictureBox
        Inherits System.Windows.Forms.PictureBox

        Public Sub New()
        End Sub

        Protected Overrides Sub OnPaint(ByVal e As System.Windows.Forms.PaintEventArgs)
            e.Graphics.TextRenderingHint = TextRenderingHint.AntiAlias
            e.Graphics.FillRectangle(Brushes.Gray, Me.ClientRectangle)
            Dim factor As Short
            Dim myPen As Pen
            Dim rect As Rectangle
            Dim scrHeight As Short
            Dim scrWidth As Short
            Dim textX As Double
            Dim textSize As SizeF
            Dim textFont As Font
            Dim caption As String = "Mouse Click Area"
            textFont = New Font("Lucida Sans Unicode", 8)
            ' Half the control width minus half the measured caption width centres the caption
            ' horizontally; it is drawn 40 pixels from the top.
            Dim halfWidth As Double = Me.DisplayRectangle.Width / 2
            textSize = e.Graphics.MeasureString(caption, textFont)
            textX = halfWidth - textSize.Width / 2
            scrWidth = CShort(Screen.PrimaryScreen.Bounds.Width)
            scrHeight = CShort(Screen.PrimaryScreen.Bounds.Height)
            ' The factor is screen width over control width, rounded to a whole number with
            ' banker's rounding, e.g. 1920 / 1280 = 1.5 becomes 2. With a 1920 screen and a
            ' 240-wide box the factor is 8, so an area of 800, 400, 400, 200 is drawn as 100, 50,
            ' 50, 25. Height uses the same factor.
            factor = CShort(scrWidth / Me.Width)
            e.Graphics.DrawString(caption, textFont, Brushes.Black, CSng(textX), 40)
            myPen = New Pen(Color.Firebrick, 3)
            rect = New Rectangle(CInt(MyMouse.ScreenArea.Left / factor), CInt(MyMouse.ScreenArea.Top / factor), CInt(MyMouse.ScreenArea.Width / factor), CInt(MyMouse.ScreenArea.Height / factor))
            e.Graphics.DrawRectangle(myPen, rect)
            ' Pen and font are disposed here because each paint creates new ones.
            myPen.Dispose()
            textFont.Dispose()
        End Sub
    End Class

End Class
