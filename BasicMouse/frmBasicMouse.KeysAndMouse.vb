' Holds the form's keyboard and mouse blocking settings, the cursor switching and the save on
' close. Load builds the mouse picture box and fills a table of cursor resource names. It then
' wires every specialpicbox in tabKB1, tabKB2 and grpSpecial to CheckState and copies the values
' in General into the checkboxes. While the form is open, the checkbox handlers write back into
' General.MyKeyboard and General.MyMouse. OK rebuilds the key lists with FillKeyList and ends the
' dialog, and Closing re-enables input and writes the config file.
Imports System.IO
Imports TopMostMessageBox
Imports System.Xml.Serialization
Imports BelraLio
Imports System.IO.Ports
Imports System.Net.Sockets
Imports System.Runtime.InteropServices

Partial Public Class frmBasicMouse
    Inherits System.Windows.Forms.Form

#Region "Declares"
#End Region

    ''' <summary>
    ''' Adds each assembly resource name that ends in "cur" or "ani" as a key of MyHashTable, then
    ''' keeps an enumerator over the table for btnChangeCursor_Click. Any exception is shown and
    ''' stops the scan, but the enumerator is still taken afterwards.
    ''' </summary>
    Private Sub SaveCursorName2List()
        Dim str As String
        Dim itm
        Try
            For Each itm In assem.GetManifestResourceNames()

                str = CStr(itm)
                ' Compares the last three characters with case taken into account: "a.cur"
                ' matches, "a.CUR" does not. A name shorter than three characters makes Substring
                ' throw. A name added twice makes Hashtable.Add throw.
                If str.Substring(str.Length - 3, 3) = "cur" Or str.Substring(str.Length - 3, 3) = "ani" Then
                    MyHashTable.Add(str, True)
                End If
            Next
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try

        ' The enumerator starts before the first entry. Any later change to MyHashTable would make
        ' its MoveNext throw, so the table must stay fixed after this point.
        myEnumerator = MyHashTable.GetEnumerator()
    End Sub

#Region "Mouse / Keyboard Control"

    ''' <summary>
    ''' The OK button applies the settings and leaves the dialog, and it does nothing unless
    ''' FormIsValid passes. When the form is shown with ShowDialog, setting DialogResult at the end
    ''' closes it and returns OK to the caller.
    ''' </summary>
    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click

        If FormIsValid() = False Then
            Return
        End If

        btnOK.BackColor = Color.FromKnownColor(System.Drawing.KnownColor.Control)
        btnOK.ForeColor = Color.FromKnownColor(System.Drawing.KnownColor.ControlText)
        StartNotifierThread()
        ' Uses the same entry name that Load reads back with GetRunAtStartup, so the checkbox and
        ' the startup setting stay matched.
        MyRt.SetRunAtStartup("BasicMouse", chkRunAtStartup.Checked)

        ' The argument passed is always the opposite of General.HideStartMenu.
        If General.HideStartMenu Then
            TaskbarHide.Taskbar.ToggleBarAndButton(False)
        Else
            TaskbarHide.Taskbar.ToggleBarAndButton(True)
        End If

        'alle gecliked keys
        If FillKeyList() Then
            ' FillKeyList has just rebuilt MyKeyList from the checked boxes; on failure it has
            ' already shown the error and returned False, and OK goes on regardless.
            Dim enu As IDictionaryEnumerator
            Dim dckey As DictionaryEntry
            enu = General.MyKeyboard.MyKeyList.GetEnumerator
            Do While enu.MoveNext
                'z.B. z - true
                dckey = enu.Current
            Loop
        End If

        ' Two flags pick one of four messages: P84 decides whether the day count in Dees is shown,
        ' and ShortCutKeysActive decides whether the key combinations are listed.
        If P84 = False Then

            If ShortCutKeysActive Then
                MsgBox("Shareware version started " & Dees.ToString & " days left!" & vbNewLine & "Press:" + Microsoft.VisualBasic.vbNewLine + _
                                                "CTRL-ALT-SHIFT-E to temporarily enable mouse and keyboard" + vbNewLine + _
                                                "CTRL-ALT-SHIFT-D to continue blocking mouse and keyboard" + vbNewLine + _
                                                "CTRL-ALT-SHIFT-C will restart BasicMouse if you want to change your settings" + vbNewLine + _
                                                "CTRL-ALT-SHIFT-Q (Quit) to end the BasicMouse program or" + vbNewLine + _
                                                "just click the icon at the bottom right corner (systray)!", MsgBoxStyle.Information, "Valrolio BasicMouse and BasicBoard - 2008 ")
            Else
                MsgBox("Shareware version started " & Dees.ToString & " days left!" & vbNewLine & " To end the BasicMouse program " + vbNewLine + _
                               "just click the icon at the bottom right corner (systray)!", MsgBoxStyle.Information, "Valrolio BasicMouse and BasicBoard - 2008 ")
            End If
        Else

            If ShortCutKeysActive Then
                MsgBox("Press:" + Microsoft.VisualBasic.vbNewLine + _
                                                "CTRL-ALT-SHIFT-E to temporarily enable mouse and keyboard" + vbNewLine + _
                                                "CTRL-ALT-SHIFT-D to continue blocking mouse and keyboard" + vbNewLine + _
                                                "CTRL-ALT-SHIFT-C will restart BasicMouse if you want to change your settings" + vbNewLine + _
                                                "CTRL-ALT-SHIFT-Q (Quit) to end the BasicMouse program or" + vbNewLine + _
                                                "just click the icon at the bottom right corner (systray)!", MsgBoxStyle.Information, "Valrolio BasicMouse and BasicBoard - 2008 ")
            Else
                MsgBox("Just click the icon at the bottom right corner (systray) to end BasicMouse!", MsgBoxStyle.Information, "Valrolio BasicMouse and BasicBoard - 2008 ")
            End If


        End If

        ' The notifier is hidden first and then the form lets go of its reference, so it can't be
        ' reached through this field until something assigns it again.
        taskbarNotifier1.Hide()

        taskbarNotifier1 = Nothing

        Me.DialogResult = Windows.Forms.DialogResult.OK


    End Sub


#End Region

#Region "FormLoad"


    ''' <summary>
    ''' The order of steps matters here. The cursor table has to exist before btnChangeCursor can
    ''' run. The checkboxes are copied from General while LoadCFGValues is still set, so their
    ''' change events can't write half-set values back. Only after that is the flag cleared and
    ''' FullyLoaded set.
    ''' </summary>
    Private Sub frmBasicMouse_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Application.EnableVisualStyles()

        ' The picture box is created in code rather than by the designer, placed at 8,16 inside
        ' grpMouseArea and sized 106 by 81.
        picMouseArea = New MyPictureBox
        grpMouseArea.Controls.Add(picMouseArea)

        Me.picMouseArea.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.picMouseArea.Location = New System.Drawing.Point(8, 16)
        Me.picMouseArea.Name = "picMouseArea"
        Me.picMouseArea.Size = New System.Drawing.Size(106, 81)
        Me.picMouseArea.TabIndex = 17
        Me.picMouseArea.TabStop = False


        Me.Text = Me.Text & " V" & Application.ProductVersion

        SaveCursorName2List()
        ToolTip1.SetToolTip(Basic, "Press start to disable mouse right clicks" & vbNewLine & "click on the icon in the systray to restore mouse functionality")
        ToolTip2.SetToolTip(picAfbProg, "Visit www.product-site.example for more info!")
        MyTmpBM = New Bitmap(My.Resources.mouse_small)
        picMouse.Image = MyTmpBM

        Try
            ' ConnectImage2Box is only called for a path that is neither Nothing nor empty. A
            ' failure is shown and Load goes on.
            If IsNothing(General.MyPicFile) = False Then
                If General.MyPicFile.Length > 0 Then

                    ConnectImage2Box(General.MyPicFile)
                End If
            End If

        Catch ex As Exception
            MsgBox(ex.ToString, MsgBoxStyle.Critical, "Valrolio BasicMouse and BasicBoard - 2008 ")
        End Try

        Dim MyCTRLS As Control

        'tabkb1 toevoegen
        For Each MyCTRLS In tabKB1.Controls
            ' Only direct children of each container are scanned; a specialpicbox nested inside
            ' another control is not wired or checked.
            If TypeOf MyCTRLS Is specialpicbox Then
                Dim sb As specialpicbox = CType(MyCTRLS, specialpicbox)
                ' The handler is attached before the box is checked. If specialpicbox raises
                ' CheckStateChange for that change, CheckState finds the key already listed and
                ' adds nothing.
                AddHandler CType(sb, specialpicbox).CheckStateChange, AddressOf CheckState
                If General.MyKeyboard.MyKeyList.ContainsKey(sb.KeyCon) Then
                    sb.checkbox.Checked = True
                End If
            End If
        Next

        'tabkb2 toevoegen
        For Each MyCTRLS In tabKB2.Controls
            If TypeOf MyCTRLS Is specialpicbox Then
                Dim sb As specialpicbox = CType(MyCTRLS, specialpicbox)
                AddHandler CType(sb, specialpicbox).CheckStateChange, AddressOf CheckState
                If General.MyKeyboard.MyKeyList.ContainsKey(sb.KeyCon) Then
                    sb.checkbox.Checked = True
                End If
            End If
        Next

        'groupspecial toevoegen
        For Each MyCTRLS In grpSpecial.Controls
            If TypeOf MyCTRLS Is specialpicbox Then
                Dim sb As specialpicbox = CType(MyCTRLS, specialpicbox)
                AddHandler CType(sb, specialpicbox).CheckStateChange, AddressOf CheckState
                If General.MyKeyboard.MyKeyList.ContainsKey(sb.KeyCon) Then
                    sb.checkbox.Checked = True
                End If
            End If
        Next

        ' Both calls only move values from General into controls. Setting chkLB, chkRB or chkMB
        ' runs CheckMouseButtons, which leaves General.MyMouse alone until LoadCFGValues is
        ' cleared further down.
        CheckLogFile()
        CheckKeyList()

        If General.MyWSCol.Count > 0 Then
            'We vullen de listbox met alle opgeslagen webadressen!
            Dim itm As DictionaryEntry
            Dim enumerator As IDictionaryEnumerator
            enumerator = General.MyWSCol.GetEnumerator
            ' Each stored site becomes a list item, checked according to its value. A value whose
            ' text is not a boolean makes Boolean.Parse throw, and nothing here catches it.
            Do While enumerator.MoveNext
                itm = enumerator.Current
                chkWebSites.Items.Add(itm.Key, Boolean.Parse(CStr(itm.Value)))
            Loop
        End If

        If General.RunBrowser Then
            chkRunBrowser.Checked = True
        End If

        If General.P84 Then
            ' Called while LoadCFGValues is still set, so it only updates the mouse picture.
            CheckMouseButtons()
            Basic.Text = "Pro"
        End If

        If IsNothing(General.ProxyServer) = False Then
            If General.ProxyServer.Length > 0 Then

                txtProxy.Text = General.ProxyServer
            End If
        End If

        If IsNothing(General.UseProxy) = False Then
            If General.UseProxy Then

                chkProxy.Checked = True
                ' The proxy is applied at load whenever UseProxy is on; the helper object is
                ' dropped once the call returns.
                Dim MyProxyServer As New Elnoro.ProxyClass
                MyProxyServer.SetProxyServer(General.ProxyServer)
                MyProxyServer = Nothing
            End If
        End If

        If IsNothing(General.RunProg) = False Then
            If General.RunProg.Length > 0 Then

                txtRunProg.Text = General.RunProg
            End If
        End If

        If IsNothing(General.UseRunProg) = False Then
            If General.UseRunProg Then

                chkRunProg.Checked = True
            End If
        End If

        chkRunAtStartup.Checked = MyRt.GetRunAtStartup("BasicMouse")
        ' From here on, CheckMouseButtons copies checkbox changes into General.MyMouse.
        General.LoadCFGValues = False

        'Check taskmanager disabled!
        Dim rct As New RegistryToolCAD
        ' Only the string "1" from the registry helper checks the box and sets HideTaskMan; any
        ' other result leaves both as they were.
        If rct.GetKey = "1" Then
            ChkTaskMan.Checked = True
            General.HideTaskMan = True
        End If

        FullyLoaded = True
        CheckTOTD()
        ShowWizardOnStartupToolStripMenuItem.Checked = General.ShowWizard


    End Sub
#End Region

#Region "Login Info / LogFile"

    ''' <summary>
    ''' Does nothing unless P84 is set. Otherwise it shows the licence group with MyName and MyEmail
    ''' and enables the tab controls. It then replaces the whole title, rather than appending to it,
    ''' with the fixed pro title and the version.
    ''' </summary>
    Friend Sub CheckLogFile()

        If P84 = False Then
            Exit Sub
        End If

        GrpLicInfo.Visible = True
        lblName.Text = MyName
        lblEmail.Text = MyEmail
        EnableControlsOnTab()
        Me.Text = "Valrolio BasicMouse and BasicBoard Pro Version" & " V" & Application.ProductVersion

    End Sub
#End Region

#Region " keylist"

    ''' <summary>
    ''' Copies the saved settings into the checkboxes. It only ever sets Checked to True, so any
    ''' setting that is off keeps the designer's default state.
    ''' </summary>
    Private Sub CheckKeyList()

        If General.CFGAutoSave Then
            chkAutoSave.Checked = True
        End If

        If General.CFGBGMode Then
            ChkBackground.Checked = True
        End If

        If General.MyKeyboard.BlockAltTab Then
            chkAltTab.Checked = True
        End If

        If MyKeyboard.BlockWinKeys Then
            chkWinKeys.Checked = True
        End If

        If General.MyKeyboard.BlockMenuKey Then
            chkMenuKey.Checked = True
        End If

        If MyMouse.LeftBlocked Then chkLB.Checked = True
        If MyMouse.MiddleBlocked Then chkMB.Checked = True

        If MyMouse.ScrollWheelBlocked Then chkScrollwheel.Checked = True

        If MyMouse.RightBlocked Then chkRB.Checked = True

        ' Merged buttons override the separate flags: LB, RB and MB are cleared and locked even if
        ' they were saved as blocked.
        If MyMouse.MergeButtons Then
            chkMergeButtons.Checked = True
            chkLB.Checked = False
            chkLB.Enabled = False
            chkRB.Checked = False
            chkRB.Enabled = False
            chkMB.Checked = False
            chkMB.Enabled = False
        End If


        If IsNothing(General.MyPWord) = False Then
            If General.MyPWord.Length > 0 Then

                ' A non-empty saved password turns the password option on and shows the password,
                ' which the browser-password check below depends on.
                chkPasswordEnabled.Checked = True
                txtPassword.Enabled = True
                txtPassword.Text = General.MyPWord
            End If
        End If

        ' chkBrowserPassword is checked only when it was saved so and a non-empty password was
        ' loaded above.
        If IsNothing(General.BrowsePassReq) = False Then
            If chkPasswordEnabled.Checked And General.BrowsePassReq Then

                chkBrowserPassword.Checked = True

            End If
        End If

        If General.ShortCutKeysActive Then
            chkSCKActive.Checked = True
        End If

        If General.HideTaskMan Then
            ChkTaskMan.Checked = True
        End If

        If General.HideStartMenu Then
            chkStartMenu.Checked = True
        End If

    End Sub

#End Region

#Region "Special Key Checking"

    ''' <summary>
    ''' Handles CheckStateChange from every wired specialpicbox, with the new state and the box's
    ''' KeyCon. It keeps MyKeyList in step with the boxes between FillKeyList rebuilds.
    ''' </summary>
    Private Sub CheckState(ByVal Mystate As Boolean, ByVal MyKeyCon As Integer)

        If Not Mystate Then
            ' Unchecking a key that is not listed leaves the list unchanged. Clearing BlockAll
            ' marks that not every key is blocked any more.
            General.MyKeyboard.MyKeyList.Remove(MyKeyCon)
            General.MyKeyboard.BlockAll = False
        ElseIf Not General.MyKeyboard.MyKeyList.ContainsKey(MyKeyCon) Then
            ' Two boxes may share a KeyCon, so the key may be listed already. Only unchecking
            ' touches BlockAll.
            General.MyKeyboard.MyKeyList.Add(MyKeyCon, True)
        End If

    End Sub

#End Region

#Region "picPP_Click"
    ''' <summary>
    ''' Hands a fixed web address to the shell, which opens it with the default handler.
    ''' </summary>
    Private Sub picPP_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

        System.Diagnostics.Process.Start("https://www.paypal.com/xclick/business=sales@vendor.example&item_name=support+vendor+freeware")


    End Sub

#End Region

#Region "picafb_click"
    Private Sub PictureBox1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

        ' Passes the address to the shell in the same way; what opens depends on how the shell
        ' resolves it.
        System.Diagnostics.Process.Start("www.vendor.example")

    End Sub

#End Region

#Region " MenuOnPicItem Click"

    ''' <summary>
    ''' Opens the about form modally and returns once it is closed.
    ''' </summary>
    Private Sub MenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

        Dim Frm As New frmAbout
        Frm.ShowDialog()

    End Sub

#End Region

#Region "Fill Keylist"

    ''' <summary>
    ''' Rebuilds both key lists from the checked boxes in the three containers, keyed by KeyCon with
    ''' the value True. A box whose Tag is "scancode" goes to MyScanCodeList and any other box goes
    ''' to MyKeyList. Two checked boxes with KeyCon 49, one tagged "scancode" and one not, put 49 in
    ''' both lists once each. It returns True on success, or shows the error and returns False,
    ''' leaving the lists partly filled.
    ''' </summary>
    Public Function FillKeyList() As Boolean

        Try
            Dim MyCTRL As Control
            ' MyKeyList and MyScanCodeList are rebuilt from the boxes on every call.
            General.MyKeyboard.MyKeyList.Clear()
            General.MyKeyboard.MyScanCodeList.Clear()

            'tabkb1 toevoegen
            For Each MyCTRL In tabKB1.Controls
                If TypeOf MyCTRL Is specialpicbox Then
                    If CType(MyCTRL, specialpicbox).checkbox.Checked Then
                        ' A box with no Tag or any other Tag is treated as a key code, not a scan
                        ' code.
                        If CType(MyCTRL, Control).Tag = "scancode" Then
                            If Not General.MyKeyboard.MyScanCodeList.ContainsKey(CType(MyCTRL, specialpicbox).KeyCon) Then
                                General.MyKeyboard.MyScanCodeList.Add(CType(MyCTRL, specialpicbox).KeyCon, True)
                            End If
                        Else
                            ' ContainsKey skips a KeyCon that is already listed, so boxes that
                            ' share a code don't make Add throw.
                            If Not General.MyKeyboard.MyKeyList.ContainsKey(CType(MyCTRL, specialpicbox).KeyCon) Then
                                General.MyKeyboard.MyKeyList.Add(CType(MyCTRL, specialpicbox).KeyCon, True) 'keycon zoals 49 etc
                            End If
                        End If
                    End If
                End If
            Next

            'tabkb2 toevoegen
            For Each MyCTRL In tabKB2.Controls
                If TypeOf MyCTRL Is specialpicbox Then
                    If CType(MyCTRL, specialpicbox).checkbox.Checked Then
                        If CType(MyCTRL, Control).Tag = "scancode" Then
                            If Not General.MyKeyboard.MyScanCodeList.ContainsKey(CType(MyCTRL, specialpicbox).KeyCon) Then
                                General.MyKeyboard.MyScanCodeList.Add(CType(MyCTRL, specialpicbox).KeyCon, True)
                            End If
                        Else
                            If Not General.MyKeyboard.MyKeyList.ContainsKey(CType(MyCTRL, specialpicbox).KeyCon) Then
                                General.MyKeyboard.MyKeyList.Add(CType(MyCTRL, specialpicbox).KeyCon, True) 'keycon zoals 49 etc
                            End If
                        End If
                    End If
                End If
            Next

            'groupspecial toevoegen
            For Each MyCTRL In grpSpecial.Controls
                If TypeOf MyCTRL Is specialpicbox Then
                    If CType(MyCTRL, specialpicbox).checkbox.Checked Then
                        If CType(MyCTRL, Control).Tag = "scancode" Then
                            If Not General.MyKeyboard.MyScanCodeList.ContainsKey(CType(MyCTRL, specialpicbox).KeyCon) Then
                                General.MyKeyboard.MyScanCodeList.Add(CType(MyCTRL, specialpicbox).KeyCon, True)
                            End If
                        Else
                            If Not General.MyKeyboard.MyKeyList.ContainsKey(CType(MyCTRL, specialpicbox).KeyCon) Then
                                General.MyKeyboard.MyKeyList.Add(CType(MyCTRL, specialpicbox).KeyCon, True) 'keycon zoals 49 etc
                            End If
                        End If
                    End If
                End If
            Next

            Return True
        Catch ex As Exception
            MsgBox(ex.ToString)
            Return False
        End Try


    End Function
#End Region

#Region "Close form CFG file"
    ''' <summary>
    ''' Input is turned back on before the settings are saved, so closing the form through this path
    ''' never leaves the keyboard or mouse blocked. IOTool writes BasicMouseCFG.xml into the user's
    ''' application data folder.
    ''' </summary>
    Private Sub frmBasicMouse_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Me.Closing

        General.MyKeyboard.EnableKeyboard()
        MyMouse.EnableMouse()

        Dim I As New IOTool
        Dim MyCFGPath As String

        MyCFGPath = My.Computer.FileSystem.SpecialDirectories.CurrentUserApplicationData + "\BasicMouseCFG.xml"

        I.CreateConfigFile(MyCFGPath)

    End Sub

#End Region

    Private Sub TabControl1_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TabControl1.SelectedIndexChanged
        If TabControl1.SelectedIndex = 1 Then

        End If

    End Sub


#Region "Mouse Buttons Changed"
    ''' <summary>
    ''' Each of the three button boxes funnels into CheckMouseButtons, so the picture and
    ''' General.MyMouse are always recomputed from all the boxes together.
    ''' </summary>
    Private Sub chkMB_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkMB.CheckedChanged

        CheckMouseButtons()

    End Sub

    ''' <summary>
    ''' Chooses the mouse image from the box combination, with merged buttons taking priority over
    ''' everything else. For example, MB and LB checked with RB clear gives mouse_lb_en_mbr_small.
    ''' The scroll wheel box does not affect the picture. Each call loads a fresh bitmap copy into
    ''' MyTmpBM.
    ''' </summary>
    Private Sub SetMousePicture()

        If chkMergeButtons.Checked Then
            MyTmpBM = New Bitmap(My.Resources.mouse_mergebl)
            picMouse.Image = MyTmpBM
        Else
            If chkMB.Checked Then
                If chkLB.Checked And chkRB.Checked Then
                    MyTmpBM = New Bitmap(My.Resources.mouse_all3)
                    picMouse.Image = MyTmpBM
                Else
                    If chkLB.Checked Then
                        MyTmpBM = New Bitmap(My.Resources.mouse_lb_en_mbr_small)
                        picMouse.Image = MyTmpBM
                    ElseIf chkRB.Checked Then
                        MyTmpBM = New Bitmap(My.Resources.mouse_rb_en_mbr_small)
                        picMouse.Image = MyTmpBM
                    Else
                        MyTmpBM = New Bitmap(My.Resources.mouse_mbr_small)
                        picMouse.Image = MyTmpBM
                    End If
                End If
            Else
                If chkLB.Checked And chkRB.Checked Then
                    MyTmpBM = New Bitmap(My.Resources.mouse_rbr_lbr_small)
                    picMouse.Image = MyTmpBM
                ElseIf chkLB.Checked Then
                    MyTmpBM = New Bitmap(My.Resources.mouse_lbr_small)
                    picMouse.Image = MyTmpBM
                Else
                    If chkRB.Checked Then
                        MyTmpBM = New Bitmap(My.Resources.mouse_rbr_small)
                        picMouse.Image = MyTmpBM
                    Else
                        MyTmpBM = New Bitmap(My.Resources.mouse_small)
                        picMouse.Image = MyTmpBM
                    End If
                End If

            End If
        End If

    End Sub

    ''' <summary>
    ''' Updates the picture first, even while settings are loading, then copies the four blocking
    ''' boxes and the merge flag into General.MyMouse. Turning on merge sets the three button boxes
    ''' to False, which calls this method again for each box that was checked. In those nested calls
    ''' merge is still on, so they write False for that button. If LB was checked, LeftBlocked is
    ''' first set True and then False by the nested call. Turning merge off re-enables the boxes
    ''' without checking them.
    ''' </summary>
    Private Sub CheckMouseButtons()
        SetMousePicture()

        If LoadCFGValues Then Exit Sub

        If chkLB.Checked Then
            General.MyMouse.LeftBlocked = True
        Else
            General.MyMouse.LeftBlocked = False
        End If

        If chkMB.Checked Then
            General.MyMouse.MiddleBlocked = True
        Else
            General.MyMouse.MiddleBlocked = False
        End If

        If chkScrollwheel.Checked Then
            General.MyMouse.ScrollWheelBlocked = True
        Else
            General.MyMouse.ScrollWheelBlocked = False
        End If


        If chkRB.Checked Then
            General.MyMouse.RightBlocked = True
        Else
            General.MyMouse.RightBlocked = False
        End If

        If chkMergeButtons.Checked Then
            General.MyMouse.MergeButtons = True
            chkLB.Checked = False
            chkLB.Enabled = False
            chkRB.Checked = False
            chkRB.Enabled = False
            chkMB.Checked = False
            chkMB.Enabled = False
        Else
            General.MyMouse.MergeButtons = False
            chkLB.Enabled = True
            chkRB.Enabled = True
            chkMB.Enabled = True
        End If

    End Sub

    Private Sub chkRB_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkRB.CheckedChanged
        CheckMouseButtons()
    End Sub
#End Region

    Private Sub chkLB_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkLB.CheckedChanged
        CheckMouseButtons()
    End Sub

    ''' <summary>
    ''' Mirrors the checkbox straight into BlockAltTab on every change, including the changes
    ''' CheckKeyList makes at load.
    ''' </summary>
    Private Sub chkAltTab_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkAltTab.CheckedChanged

        If chkAltTab.Checked Then
            General.MyKeyboard.BlockAltTab = True
        Else
            General.MyKeyboard.BlockAltTab = False
        End If
    End Sub

    ''' <summary>
    ''' Mirrors the checkbox into BlockWinKeys in the same way.
    ''' </summary>
    Private Sub chkWinKeys_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkWinKeys.CheckedChanged
        If chkWinKeys.Checked Then
            General.MyKeyboard.BlockWinKeys = True
        Else
            General.MyKeyboard.BlockWinKeys = False
        End If

    End Sub

    ''' <summary>
    ''' Mirrors the checkbox into BlockMenuKey in the same way.
    ''' </summary>
    Private Sub chkMenuKey_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkMenuKey.CheckedChanged

        If chkMenuKey.Checked Then
            General.MyKeyboard.BlockMenuKey = True
        Else
            General.MyKeyboard.BlockMenuKey = False
        End If

    End Sub

#Region "Set backcolor block all control"
    ''' <summary>
    ''' Colours and checks every specialpicbox in the three containers, then sets BlockAll. It is
    ''' set last because checking a box through CheckState never changes BlockAll. MyKeyList itself
    ''' is only rebuilt fully when FillKeyList runs.
    ''' </summary>
    Private Sub btnBlockAll_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBlockAll.Click
        Dim MyCTRL As Control

        'tabkb1 toevoegen
        For Each MyCTRL In tabKB1.Controls
            If TypeOf MyCTRL Is specialpicbox Then
                CType(MyCTRL, specialpicbox).PictureBox1.BackColor = Color.Red
                CType(MyCTRL, specialpicbox).checkbox.Checked = True
                MyCTRL.Refresh()
            End If
        Next

        'tabkb2 toevoegen
        For Each MyCTRL In tabKB2.Controls
            If TypeOf MyCTRL Is specialpicbox Then
                CType(MyCTRL, specialpicbox).PictureBox1.BackColor = Color.Red
                CType(MyCTRL, specialpicbox).checkbox.Checked = True
                MyCTRL.Refresh()
            End If
        Next

        'groupspecial toevoegen
        For Each MyCTRL In grpSpecial.Controls
            If TypeOf MyCTRL Is specialpicbox Then
                CType(MyCTRL, specialpicbox).PictureBox1.BackColor = Color.Red
                CType(MyCTRL, specialpicbox).checkbox.Checked = True
                MyCTRL.Refresh()
            End If
        Next
        General.MyKeyboard.BlockAll = True
    End Sub

#End Region

#Region "Default Cursor"
    ''' <summary>
    ''' Reverses btnBlockAll: each box goes back to wheat and is unchecked. Unchecking through
    ''' CheckState already clears BlockAll, and the last line clears it even when no box was
    ''' checked.
    ''' </summary>
    Private Sub btnUnblockAll_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnUnblockAll.Click

        Dim MyCTRL As Control

        'tabkb1 toevoegen
        For Each MyCTRL In tabKB1.Controls
            If TypeOf MyCTRL Is specialpicbox Then
                CType(MyCTRL, specialpicbox).PictureBox1.BackColor = Color.Wheat
                CType(MyCTRL, specialpicbox).checkbox.Checked = False
                MyCTRL.Refresh()
            End If
        Next

        'tabkb2 toevoegen
        For Each MyCTRL In tabKB2.Controls
            If TypeOf MyCTRL Is specialpicbox Then
                CType(MyCTRL, specialpicbox).PictureBox1.BackColor = Color.Wheat
                CType(MyCTRL, specialpicbox).checkbox.Checked = False
                MyCTRL.Refresh()
            End If
        Next

        'groupspecial toevoegen
        For Each MyCTRL In grpSpecial.Controls
            If TypeOf MyCTRL Is specialpicbox Then
                CType(MyCTRL, specialpicbox).PictureBox1.BackColor = Color.Wheat
                CType(MyCTRL, specialpicbox).checkbox.Checked = False
                MyCTRL.Refresh()
            End If
        Next
        General.MyKeyboard.BlockAll = False

    End Sub


    ''' <summary>
    ''' Advances round the cursor table, wrapping to the first entry after the last, and makes that
    ''' cursor the normal arrow. It needs at least one cursor resource, since an empty table leaves
    ''' Key with no current entry. With P84 set there is no limit.
    ''' </summary>
    Private Sub btnChangeCursor_Click( _
                    ByVal sender As System.Object, _
                    ByVal e As System.EventArgs) Handles btnChangeCursor.Click

        If P84 Then
            If Not myEnumerator.MoveNext Then
                myEnumerator.Reset()
                myEnumerator.MoveNext()
            End If

            General.hCursor = General.GetCursorHandle(CStr(myEnumerator.Key))
            If Not General.hCursor.Equals(IntPtr.Zero) Then
                General.SetSystemCursor(General.hCursor, General.OCR_NORMAL)
                General.DestroyCursor(General.hCursor)
            End If
            Exit Sub
        End If

        ' Without P84, clicks 1 to 3 each change the cursor. Click 4 shows the message, rewinds to
        ' the first entry and resets the count without changing the cursor, so click 5 moves on to
        ' the second entry.
        CurCounter += 1
        If CurCounter > 3 Then
            MsgBox("Buy the pro version and you'll get a collection of 25 cursors / animated cursors!", MsgBoxStyle.Information)
            myEnumerator.Reset()
            myEnumerator.MoveNext()
            CurCounter = 0
            Exit Sub
        End If

        If Not myEnumerator.MoveNext Then
            myEnumerator.Reset()
            myEnumerator.MoveNext()
        End If

        ' A zero handle means GetCursorHandle failed to load that resource, and the current cursor
        ' is then left as it is.
        General.hCursor = General.GetCursorHandle(CStr(myEnumerator.Key))
        If Not General.hCursor.Equals(IntPtr.Zero) Then
            General.SetSystemCursor(General.hCursor, General.OCR_NORMAL)
            General.DestroyCursor(General.hCursor)
        End If
    End Sub

    ''' <summary>
    ''' Rewinds the table to its first entry and clears the click count, so the next change starts a
    ''' fresh cycle, then puts back the default cursors.
    ''' </summary>
    Private Sub btnRestoreDefCursor_Click( _
                    ByVal sender As System.Object, _
                    ByVal e As System.EventArgs) Handles btnRestoreDefCursor.Click
        myEnumerator.Reset()
        myEnumerator.MoveNext()
        CurCounter = 0
        General.RestoreDefaultCursor()
    End Sub

#End Region

#Region " PDF help"
    ''' <summary>
    ''' Opens Help.pdf, resolved against the working directory, through the shell's file
    ''' association. Any failure, including a missing file, shows the same request to install a PDF
    ''' viewer.
    ''' </summary>
    Private Sub ShowPDFHelp()
        Try
            Dim MyProcess As New System.Diagnostics.Process
            MyProcess.StartInfo.CreateNoWindow = False
            MyProcess.StartInfo.FileName = "Help.pdf"
            MyProcess.Start()
        Catch ex As Exception
            MsgBox("Please install acrobat reader to view this .pdf file!", MsgBoxStyle.Critical)
        End Try

    End Sub
#End Region

End Class
