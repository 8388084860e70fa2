Partial Public Class frmBasicMouse
    Inherits System.Windows.Forms.Form

#Region "Windows Form Designer generated code "
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer. 
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmBasicMouse))
        Me.btnOK = New System.Windows.Forms.Button
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.btnBlockAll = New System.Windows.Forms.Button
        Me.btnUnblockAll = New System.Windows.Forms.Button
        Me.ChkBackground = New System.Windows.Forms.CheckBox
        Me.chkAutoSave = New System.Windows.Forms.CheckBox
        Me.txtPassword = New System.Windows.Forms.TextBox
        Me.txtRunProg = New System.Windows.Forms.TextBox
        Me.chkRunProg = New System.Windows.Forms.CheckBox
        Me.chkRunAtStartup = New System.Windows.Forms.CheckBox
        Me.chkPasswordEnabled = New System.Windows.Forms.CheckBox
        Me.chkDisableAll = New System.Windows.Forms.CheckBox
        Me.chkMergeButtons = New System.Windows.Forms.CheckBox
        Me.btnResetCA = New System.Windows.Forms.Button
        Me.btnSetCA = New System.Windows.Forms.Button
        Me.chkWebSites = New System.Windows.Forms.CheckedListBox
        Me.chkRunBrowser = New System.Windows.Forms.CheckBox
        Me.PictureBox1 = New System.Windows.Forms.PictureBox
        Me.btnCancel = New System.Windows.Forms.Button
        Me.chkProxy = New System.Windows.Forms.CheckBox
        Me.chkBrowserPassword = New System.Windows.Forms.CheckBox
        Me.chkSCKActive = New System.Windows.Forms.CheckBox
        Me.GrpSettings = New System.Windows.Forms.GroupBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.chkScrollwheel = New System.Windows.Forms.CheckBox
        Me.grpMouseArea = New System.Windows.Forms.GroupBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.chkMB = New System.Windows.Forms.CheckBox
        Me.chkRB = New System.Windows.Forms.CheckBox
        Me.chkLB = New System.Windows.Forms.CheckBox
        Me.chkMenuKey = New System.Windows.Forms.CheckBox
        Me.chkWinKeys = New System.Windows.Forms.CheckBox
        Me.chkAltTab = New System.Windows.Forms.CheckBox
        Me.ToolTip2 = New System.Windows.Forms.ToolTip(Me.components)
        Me.TabControl1 = New System.Windows.Forms.TabControl
        Me.Basic = New System.Windows.Forms.TabPage
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.txtProxy = New System.Windows.Forms.TextBox
        Me.btnRemoveWebSite = New System.Windows.Forms.Button
        Me.btnAddWebSite = New System.Windows.Forms.Button
        Me.txtWebSite = New System.Windows.Forms.TextBox
        Me.lblBasicMode = New System.Windows.Forms.Label
        Me.GrpLicInfo = New System.Windows.Forms.GroupBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.lblEmail = New System.Windows.Forms.Label
        Me.lblName = New System.Windows.Forms.Label
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.btnRestoreDefCursor = New System.Windows.Forms.Button
        Me.btnChangeCursor = New System.Windows.Forms.Button
        Me.picMouse = New System.Windows.Forms.PictureBox
        Me.picAfbProg = New System.Windows.Forms.PictureBox
        Me.tabKB1 = New System.Windows.Forms.TabPage
        Me.spbRA = New BelraLio.specialpicbox
        Me.spbDnA = New BelraLio.specialpicbox
        Me.spbLA = New BelraLio.specialpicbox
        Me.spbUpA = New BelraLio.specialpicbox
        Me.spbQM = New BelraLio.specialpicbox
        Me.spbRArrow = New BelraLio.specialpicbox
        Me.spbLArrow = New BelraLio.specialpicbox
        Me.spbM = New BelraLio.specialpicbox
        Me.spbN = New BelraLio.specialpicbox
        Me.spbB = New BelraLio.specialpicbox
        Me.spbV = New BelraLio.specialpicbox
        Me.spbC = New BelraLio.specialpicbox
        Me.spbX = New BelraLio.specialpicbox
        Me.spbZ = New BelraLio.specialpicbox
        Me.spbBackslash2 = New BelraLio.specialpicbox
        Me.spbBackSlash = New BelraLio.specialpicbox
        Me.spbApo = New BelraLio.specialpicbox
        Me.spbColon = New BelraLio.specialpicbox
        Me.spbL = New BelraLio.specialpicbox
        Me.spbK = New BelraLio.specialpicbox
        Me.spbJ = New BelraLio.specialpicbox
        Me.spbH = New BelraLio.specialpicbox
        Me.spbG = New BelraLio.specialpicbox
        Me.spbF = New BelraLio.specialpicbox
        Me.spbD = New BelraLio.specialpicbox
        Me.spbS = New BelraLio.specialpicbox
        Me.spbA = New BelraLio.specialpicbox
        Me.spbRBrack = New BelraLio.specialpicbox
        Me.spbLBrack = New BelraLio.specialpicbox
        Me.spbP = New BelraLio.specialpicbox
        Me.spbO = New BelraLio.specialpicbox
        Me.spbI = New BelraLio.specialpicbox
        Me.spbU = New BelraLio.specialpicbox
        Me.spbY = New BelraLio.specialpicbox
        Me.spbT = New BelraLio.specialpicbox
        Me.spbR = New BelraLio.specialpicbox
        Me.spbE = New BelraLio.specialpicbox
        Me.spbW = New BelraLio.specialpicbox
        Me.spbQ = New BelraLio.specialpicbox
        Me.spbEnter = New BelraLio.specialpicbox
        Me.spbRShift = New BelraLio.specialpicbox
        Me.spbRCtrl = New BelraLio.specialpicbox
        Me.spbAppKey = New BelraLio.specialpicbox
        Me.spbRWin = New BelraLio.specialpicbox
        Me.spbRAlt = New BelraLio.specialpicbox
        Me.spbSpace = New BelraLio.specialpicbox
        Me.spbLAlt = New BelraLio.specialpicbox
        Me.spbLWin = New BelraLio.specialpicbox
        Me.spbLControl = New BelraLio.specialpicbox
        Me.spbLShift = New BelraLio.specialpicbox
        Me.spbCaps = New BelraLio.specialpicbox
        Me.spbEnd = New BelraLio.specialpicbox
        Me.spbPgDn = New BelraLio.specialpicbox
        Me.spbDel = New BelraLio.specialpicbox
        Me.spbHome = New BelraLio.specialpicbox
        Me.spbPgUp = New BelraLio.specialpicbox
        Me.spbInsert = New BelraLio.specialpicbox
        Me.spbBackspace = New BelraLio.specialpicbox
        Me.spbTab = New BelraLio.specialpicbox
        Me.spbEqual = New BelraLio.specialpicbox
        Me.spbMinus = New BelraLio.specialpicbox
        Me.spb0 = New BelraLio.specialpicbox
        Me.spb9 = New BelraLio.specialpicbox
        Me.spb8 = New BelraLio.specialpicbox
        Me.spb7 = New BelraLio.specialpicbox
        Me.spb6 = New BelraLio.specialpicbox
        Me.spb5 = New BelraLio.specialpicbox
        Me.spb4 = New BelraLio.specialpicbox
        Me.spb3 = New BelraLio.specialpicbox
        Me.spb2 = New BelraLio.specialpicbox
        Me.spb1 = New BelraLio.specialpicbox
        Me.spbTilde = New BelraLio.specialpicbox
        Me.spbEsc = New BelraLio.specialpicbox
        Me.spbScrlck = New BelraLio.specialpicbox
        Me.spbPause = New BelraLio.specialpicbox
        Me.spbPrtScr = New BelraLio.specialpicbox
        Me.spbF11 = New BelraLio.specialpicbox
        Me.spbF12 = New BelraLio.specialpicbox
        Me.spbF10 = New BelraLio.specialpicbox
        Me.spbF9 = New BelraLio.specialpicbox
        Me.spbF7 = New BelraLio.specialpicbox
        Me.spbF8 = New BelraLio.specialpicbox
        Me.spbF6 = New BelraLio.specialpicbox
        Me.spbF5 = New BelraLio.specialpicbox
        Me.spbF4 = New BelraLio.specialpicbox
        Me.spbF3 = New BelraLio.specialpicbox
        Me.spbF2 = New BelraLio.specialpicbox
        Me.spbF1 = New BelraLio.specialpicbox
        Me.tabKB2 = New System.Windows.Forms.TabPage
        Me.grpSpecial = New System.Windows.Forms.GroupBox
        Me.spbBrowSearch = New BelraLio.specialpicbox
        Me.spbVolMute = New BelraLio.specialpicbox
        Me.spbVolDown = New BelraLio.specialpicbox
        Me.spbVolUp = New BelraLio.specialpicbox
        Me.spbInternet = New BelraLio.specialpicbox
        Me.spbEmail = New BelraLio.specialpicbox
        Me.spbNum6 = New BelraLio.specialpicbox
        Me.spbNum5 = New BelraLio.specialpicbox
        Me.spbNum4 = New BelraLio.specialpicbox
        Me.spbNumPlus = New BelraLio.specialpicbox
        Me.spbNumEnter = New BelraLio.specialpicbox
        Me.spbNumPeriod = New BelraLio.specialpicbox
        Me.spbNum0 = New BelraLio.specialpicbox
        Me.spbNum3 = New BelraLio.specialpicbox
        Me.spbNum2 = New BelraLio.specialpicbox
        Me.spbNum1 = New BelraLio.specialpicbox
        Me.spbNum9 = New BelraLio.specialpicbox
        Me.spbNum8 = New BelraLio.specialpicbox
        Me.spbNum7 = New BelraLio.specialpicbox
        Me.spbNumMinus = New BelraLio.specialpicbox
        Me.spbNumMultiply = New BelraLio.specialpicbox
        Me.spbNumDivide = New BelraLio.specialpicbox
        Me.spbNumLock = New BelraLio.specialpicbox
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.ErrorProvider1 = New System.Windows.Forms.ErrorProvider(Me.components)
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip
        Me.TSBStart = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator6 = New System.Windows.Forms.ToolStripSeparator
        Me.tsChangeRes = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator
        Me.TSBLogo = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator
        Me.tsBuyShareIt = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator
        Me.TSBPro = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator5 = New System.Windows.Forms.ToolStripSeparator
        Me.tsMailBug = New System.Windows.Forms.ToolStripButton
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip
        Me.tsHelp = New System.Windows.Forms.ToolStripMenuItem
        Me.HelpToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ShowTipOnStartupToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ShowWizardOnStartupToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.splitMain = New System.Windows.Forms.SplitContainer
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog
        Me.GroupBox3 = New System.Windows.Forms.GroupBox
        Me.ChkTaskMan = New System.Windows.Forms.CheckBox
        Me.chkStartMenu = New System.Windows.Forms.CheckBox
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GrpSettings.SuspendLayout()
        Me.grpMouseArea.SuspendLayout()
        Me.TabControl1.SuspendLayout()
        Me.Basic.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.GrpLicInfo.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        CType(Me.picMouse, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picAfbProg, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tabKB1.SuspendLayout()
        Me.tabKB2.SuspendLayout()
        Me.grpSpecial.SuspendLayout()
        CType(Me.ErrorProvider1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ToolStrip1.SuspendLayout()
        Me.MenuStrip1.SuspendLayout()
        Me.splitMain.Panel1.SuspendLayout()
        Me.splitMain.Panel2.SuspendLayout()
        Me.splitMain.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.SuspendLayout()
        '
        'btnOK
        '
        Me.btnOK.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnOK.BackColor = System.Drawing.SystemColors.Control
        Me.btnOK.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnOK.Location = New System.Drawing.Point(8, 550)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(66, 56)
        Me.btnOK.TabIndex = 0
        Me.btnOK.Text = "Start"
        Me.ToolTip1.SetToolTip(Me.btnOK, "Tip: press CTRL-ALT-SHIFT-B if you want to Quick Launch BasicMouse!")
        Me.btnOK.UseVisualStyleBackColor = True
        '
        'btnBlockAll
        '
        Me.btnBlockAll.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnBlockAll.Location = New System.Drawing.Point(8, 596)
        Me.btnBlockAll.Name = "btnBlockAll"
        Me.btnBlockAll.Size = New System.Drawing.Size(72, 24)
        Me.btnBlockAll.TabIndex = 99
        Me.btnBlockAll.Text = "Block All"
        Me.ToolTip1.SetToolTip(Me.btnBlockAll, "Block all keys")
        '
        'btnUnblockAll
        '
        Me.btnUnblockAll.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnUnblockAll.Location = New System.Drawing.Point(88, 596)
        Me.btnUnblockAll.Name = "btnUnblockAll"
        Me.btnUnblockAll.Size = New System.Drawing.Size(72, 24)
        Me.btnUnblockAll.TabIndex = 100
        Me.btnUnblockAll.Text = "Unblock All"
        Me.ToolTip1.SetToolTip(Me.btnUnblockAll, "Block all keys")
        '
        'ChkBackground
        '
        Me.ChkBackground.Location = New System.Drawing.Point(16, 44)
        Me.ChkBackground.Name = "ChkBackground"
        Me.ChkBackground.Size = New System.Drawing.Size(120, 32)
        Me.ChkBackground.TabIndex = 10
        Me.ChkBackground.Tag = "pro"
        Me.ChkBackground.Text = "Run in background mode"
        Me.ToolTip1.SetToolTip(Me.ChkBackground, "Automatically run in background when started")
        '
        'chkAutoSave
        '
        Me.chkAutoSave.Location = New System.Drawing.Point(16, 118)
        Me.chkAutoSave.Name = "chkAutoSave"
        Me.chkAutoSave.Size = New System.Drawing.Size(112, 32)
        Me.chkAutoSave.TabIndex = 11
        Me.chkAutoSave.Tag = "pro"
        Me.chkAutoSave.Text = "Auto save last configuration"
        Me.ToolTip1.SetToolTip(Me.chkAutoSave, "Use the last known config as a template")
        '
        'txtPassword
        '
        Me.txtPassword.Enabled = False
        Me.txtPassword.Location = New System.Drawing.Point(119, 230)
        Me.txtPassword.Name = "txtPassword"
        Me.txtPassword.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.txtPassword.Size = New System.Drawing.Size(209, 20)
        Me.txtPassword.TabIndex = 19
        Me.txtPassword.Tag = ""
        Me.ToolTip1.SetToolTip(Me.txtPassword, "Enter a password here if you want to prevent unauthorized exits")
        '
        'txtRunProg
        '
        Me.txtRunProg.Enabled = False
        Me.txtRunProg.Location = New System.Drawing.Point(119, 262)
        Me.txtRunProg.Name = "txtRunProg"
        Me.txtRunProg.Size = New System.Drawing.Size(209, 20)
        Me.txtRunProg.TabIndex = 23
        Me.txtRunProg.Tag = ""
        Me.ToolTip1.SetToolTip(Me.txtRunProg, "Put the name of the program you want to automatically run here...")
        '
        'chkRunProg
        '
        Me.chkRunProg.CausesValidation = False
        Me.chkRunProg.Location = New System.Drawing.Point(16, 256)
        Me.chkRunProg.Name = "chkRunProg"
        Me.chkRunProg.Size = New System.Drawing.Size(97, 32)
        Me.chkRunProg.TabIndex = 25
        Me.chkRunProg.Tag = "pro"
        Me.chkRunProg.Text = "Run program:"
        Me.ToolTip1.SetToolTip(Me.chkRunProg, "Automatically run in background when started")
        '
        'chkRunAtStartup
        '
        Me.chkRunAtStartup.Location = New System.Drawing.Point(16, 80)
        Me.chkRunAtStartup.Name = "chkRunAtStartup"
        Me.chkRunAtStartup.Size = New System.Drawing.Size(120, 32)
        Me.chkRunAtStartup.TabIndex = 22
        Me.chkRunAtStartup.Tag = "pro"
        Me.chkRunAtStartup.Text = "Run at windows startup"
        Me.ToolTip1.SetToolTip(Me.chkRunAtStartup, "Automatically run when windows starts")
        '
        'chkPasswordEnabled
        '
        Me.chkPasswordEnabled.Location = New System.Drawing.Point(16, 224)
        Me.chkPasswordEnabled.Name = "chkPasswordEnabled"
        Me.chkPasswordEnabled.Size = New System.Drawing.Size(112, 32)
        Me.chkPasswordEnabled.TabIndex = 20
        Me.chkPasswordEnabled.Tag = "pro"
        Me.chkPasswordEnabled.Text = "Exit password?"
        Me.ToolTip1.SetToolTip(Me.chkPasswordEnabled, "Enter a password here if you want to prevent unauthorized exits")
        '
        'chkDisableAll
        '
        Me.chkDisableAll.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkDisableAll.Location = New System.Drawing.Point(334, 160)
        Me.chkDisableAll.Name = "chkDisableAll"
        Me.chkDisableAll.Size = New System.Drawing.Size(136, 32)
        Me.chkDisableAll.TabIndex = 18
        Me.chkDisableAll.Tag = ""
        Me.chkDisableAll.Text = "Disable All Keys"
        Me.ToolTip1.SetToolTip(Me.chkDisableAll, "Disable all keys on your keyboard")
        '
        'chkMergeButtons
        '
        Me.chkMergeButtons.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkMergeButtons.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkMergeButtons.Location = New System.Drawing.Point(152, 192)
        Me.chkMergeButtons.Name = "chkMergeButtons"
        Me.chkMergeButtons.Size = New System.Drawing.Size(176, 32)
        Me.chkMergeButtons.TabIndex = 16
        Me.chkMergeButtons.Tag = ""
        Me.chkMergeButtons.Text = "Merge mouse buttons"
        Me.ToolTip1.SetToolTip(Me.chkMergeButtons, "All buttons --> Left Mouse!")
        '
        'btnResetCA
        '
        Me.btnResetCA.Location = New System.Drawing.Point(216, 24)
        Me.btnResetCA.Name = "btnResetCA"
        Me.btnResetCA.Size = New System.Drawing.Size(64, 56)
        Me.btnResetCA.TabIndex = 16
        Me.btnResetCA.Text = "Reset Click Area"
        Me.ToolTip1.SetToolTip(Me.btnResetCA, "Resets the click are to default")
        '
        'btnSetCA
        '
        Me.btnSetCA.Location = New System.Drawing.Point(144, 24)
        Me.btnSetCA.Name = "btnSetCA"
        Me.btnSetCA.Size = New System.Drawing.Size(64, 56)
        Me.btnSetCA.TabIndex = 0
        Me.btnSetCA.Text = "Set Click Area"
        Me.ToolTip1.SetToolTip(Me.btnSetCA, "If you want to allow users to click in pre defined areas only click here..")
        '
        'chkWebSites
        '
        Me.chkWebSites.FormattingEnabled = True
        Me.chkWebSites.Location = New System.Drawing.Point(6, 18)
        Me.chkWebSites.Name = "chkWebSites"
        Me.chkWebSites.Size = New System.Drawing.Size(247, 109)
        Me.chkWebSites.TabIndex = 0
        Me.ToolTip1.SetToolTip(Me.chkWebSites, "Access granted to the following websites, add or remove websites with the plus an" & _
                "d minus signs below!")
        '
        'chkRunBrowser
        '
        Me.chkRunBrowser.Location = New System.Drawing.Point(259, 95)
        Me.chkRunBrowser.Name = "chkRunBrowser"
        Me.chkRunBrowser.Size = New System.Drawing.Size(158, 32)
        Me.chkRunBrowser.TabIndex = 23
        Me.chkRunBrowser.Tag = "pro"
        Me.chkRunBrowser.Text = "AutoRun BasicBrowser?"
        Me.ToolTip1.SetToolTip(Me.chkRunBrowser, "Automatically run in background when started")
        '
        'PictureBox1
        '
        Me.PictureBox1.Image = CType(resources.GetObject("PictureBox1.Image"), System.Drawing.Image)
        Me.PictureBox1.Location = New System.Drawing.Point(369, 18)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(65, 59)
        Me.PictureBox1.TabIndex = 3
        Me.PictureBox1.TabStop = False
        Me.ToolTip1.SetToolTip(Me.PictureBox1, "Make sure your flash version is up to date, BasicBrowser will not allow you to vi" & _
                "sit 'external' sites like macromedia!")
        '
        'btnCancel
        '
        Me.btnCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnCancel.BackColor = System.Drawing.SystemColors.Control
        Me.btnCancel.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnCancel.Location = New System.Drawing.Point(92, 550)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(66, 56)
        Me.btnCancel.TabIndex = 29
        Me.btnCancel.Text = "Cancel"
        Me.ToolTip1.SetToolTip(Me.btnCancel, "Tip: press CTRL-ALT-SHIFT-B if you want to Quick Launch BasicMouse!")
        Me.btnCancel.UseVisualStyleBackColor = True
        '
        'chkProxy
        '
        Me.chkProxy.CausesValidation = False
        Me.chkProxy.Location = New System.Drawing.Point(259, 119)
        Me.chkProxy.Name = "chkProxy"
        Me.chkProxy.Size = New System.Drawing.Size(158, 32)
        Me.chkProxy.TabIndex = 24
        Me.chkProxy.Tag = "pro"
        Me.chkProxy.Text = "Use proxy server?"
        Me.ToolTip1.SetToolTip(Me.chkProxy, "Automatically run in background when started")
        '
        'chkBrowserPassword
        '
        Me.chkBrowserPassword.Location = New System.Drawing.Point(259, 71)
        Me.chkBrowserPassword.Name = "chkBrowserPassword"
        Me.chkBrowserPassword.Size = New System.Drawing.Size(158, 32)
        Me.chkBrowserPassword.TabIndex = 26
        Me.chkBrowserPassword.Tag = "pro"
        Me.chkBrowserPassword.Text = "Use exit password?"
        Me.ToolTip1.SetToolTip(Me.chkBrowserPassword, "Use exit password to prevent users from exiting / unlocking?")
        '
        'chkSCKActive
        '
        Me.chkSCKActive.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkSCKActive.Location = New System.Drawing.Point(6, 25)
        Me.chkSCKActive.Name = "chkSCKActive"
        Me.chkSCKActive.Size = New System.Drawing.Size(136, 32)
        Me.chkSCKActive.TabIndex = 26
        Me.chkSCKActive.Tag = ""
        Me.chkSCKActive.Text = "Shortcut Keys Active"
        Me.ToolTip1.SetToolTip(Me.chkSCKActive, "Do you want the shortcut keys like CTRL-SHIFT-ALT-Q (Quit) to be active?")
        '
        'GrpSettings
        '
        Me.GrpSettings.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GrpSettings.Controls.Add(Me.GroupBox3)
        Me.GrpSettings.Controls.Add(Me.txtPassword)
        Me.GrpSettings.Controls.Add(Me.txtRunProg)
        Me.GrpSettings.Controls.Add(Me.chkRunProg)
        Me.GrpSettings.Controls.Add(Me.chkRunAtStartup)
        Me.GrpSettings.Controls.Add(Me.Label4)
        Me.GrpSettings.Controls.Add(Me.chkPasswordEnabled)
        Me.GrpSettings.Controls.Add(Me.chkDisableAll)
        Me.GrpSettings.Controls.Add(Me.chkScrollwheel)
        Me.GrpSettings.Controls.Add(Me.chkMergeButtons)
        Me.GrpSettings.Controls.Add(Me.grpMouseArea)
        Me.GrpSettings.Controls.Add(Me.Label3)
        Me.GrpSettings.Controls.Add(Me.Label2)
        Me.GrpSettings.Controls.Add(Me.chkMB)
        Me.GrpSettings.Controls.Add(Me.chkRB)
        Me.GrpSettings.Controls.Add(Me.chkLB)
        Me.GrpSettings.Controls.Add(Me.chkAutoSave)
        Me.GrpSettings.Controls.Add(Me.ChkBackground)
        Me.GrpSettings.Controls.Add(Me.chkMenuKey)
        Me.GrpSettings.Controls.Add(Me.chkWinKeys)
        Me.GrpSettings.Controls.Add(Me.chkAltTab)
        Me.GrpSettings.Location = New System.Drawing.Point(8, 19)
        Me.GrpSettings.Name = "GrpSettings"
        Me.GrpSettings.Size = New System.Drawing.Size(496, 445)
        Me.GrpSettings.TabIndex = 9
        Me.GrpSettings.TabStop = False
        Me.GrpSettings.Text = "Settings"
        '
        'Label4
        '
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(13, 16)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(100, 23)
        Me.Label4.TabIndex = 21
        Me.Label4.Text = "General"
        '
        'chkScrollwheel
        '
        Me.chkScrollwheel.Location = New System.Drawing.Point(152, 160)
        Me.chkScrollwheel.Name = "chkScrollwheel"
        Me.chkScrollwheel.Size = New System.Drawing.Size(152, 24)
        Me.chkScrollwheel.TabIndex = 17
        Me.chkScrollwheel.Tag = "pro"
        Me.chkScrollwheel.Text = "Disable scroll wheel"
        '
        'grpMouseArea
        '
        Me.grpMouseArea.Controls.Add(Me.btnResetCA)
        Me.grpMouseArea.Controls.Add(Me.btnSetCA)
        Me.grpMouseArea.Location = New System.Drawing.Point(16, 312)
        Me.grpMouseArea.Name = "grpMouseArea"
        Me.grpMouseArea.Size = New System.Drawing.Size(296, 112)
        Me.grpMouseArea.TabIndex = 15
        Me.grpMouseArea.TabStop = False
        Me.grpMouseArea.Text = "Resize Mouse Click Area"
        '
        'Label3
        '
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(328, 16)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(100, 23)
        Me.Label3.TabIndex = 9
        Me.Label3.Text = "Keyboard"
        '
        'Label2
        '
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(152, 16)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(100, 23)
        Me.Label2.TabIndex = 8
        Me.Label2.Text = "Mouse"
        '
        'chkMB
        '
        Me.chkMB.Location = New System.Drawing.Point(152, 120)
        Me.chkMB.Name = "chkMB"
        Me.chkMB.Size = New System.Drawing.Size(176, 32)
        Me.chkMB.TabIndex = 7
        Me.chkMB.Tag = "pro"
        Me.chkMB.Text = "Disable middle mouse button"
        '
        'chkRB
        '
        Me.chkRB.Location = New System.Drawing.Point(152, 80)
        Me.chkRB.Name = "chkRB"
        Me.chkRB.Size = New System.Drawing.Size(168, 32)
        Me.chkRB.TabIndex = 6
        Me.chkRB.Tag = "pro"
        Me.chkRB.Text = "Disable right mouse button"
        '
        'chkLB
        '
        Me.chkLB.Location = New System.Drawing.Point(152, 48)
        Me.chkLB.Name = "chkLB"
        Me.chkLB.Size = New System.Drawing.Size(152, 24)
        Me.chkLB.TabIndex = 5
        Me.chkLB.Tag = "pro"
        Me.chkLB.Text = "Disable left mouse button"
        '
        'chkMenuKey
        '
        Me.chkMenuKey.Location = New System.Drawing.Point(334, 120)
        Me.chkMenuKey.Name = "chkMenuKey"
        Me.chkMenuKey.Size = New System.Drawing.Size(136, 32)
        Me.chkMenuKey.TabIndex = 4
        Me.chkMenuKey.Tag = ""
        Me.chkMenuKey.Text = "Disable Menu Key"
        '
        'chkWinKeys
        '
        Me.chkWinKeys.Location = New System.Drawing.Point(334, 80)
        Me.chkWinKeys.Name = "chkWinKeys"
        Me.chkWinKeys.Size = New System.Drawing.Size(136, 32)
        Me.chkWinKeys.TabIndex = 3
        Me.chkWinKeys.Tag = ""
        Me.chkWinKeys.Text = "Disable Win Keys"
        '
        'chkAltTab
        '
        Me.chkAltTab.Location = New System.Drawing.Point(334, 40)
        Me.chkAltTab.Name = "chkAltTab"
        Me.chkAltTab.Size = New System.Drawing.Size(120, 40)
        Me.chkAltTab.TabIndex = 2
        Me.chkAltTab.Tag = ""
        Me.chkAltTab.Text = "Disable Alt-Tab"
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.Basic)
        Me.TabControl1.Controls.Add(Me.tabKB1)
        Me.TabControl1.Controls.Add(Me.tabKB2)
        Me.TabControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TabControl1.Location = New System.Drawing.Point(0, 0)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(1014, 659)
        Me.TabControl1.TabIndex = 9
        '
        'Basic
        '
        Me.Basic.Controls.Add(Me.btnCancel)
        Me.Basic.Controls.Add(Me.GroupBox2)
        Me.Basic.Controls.Add(Me.lblBasicMode)
        Me.Basic.Controls.Add(Me.btnOK)
        Me.Basic.Controls.Add(Me.GrpLicInfo)
        Me.Basic.Controls.Add(Me.GroupBox1)
        Me.Basic.Controls.Add(Me.picMouse)
        Me.Basic.Controls.Add(Me.GrpSettings)
        Me.Basic.Controls.Add(Me.picAfbProg)
        Me.Basic.Location = New System.Drawing.Point(4, 22)
        Me.Basic.Name = "Basic"
        Me.Basic.Size = New System.Drawing.Size(1006, 633)
        Me.Basic.TabIndex = 0
        Me.Basic.Text = "Basic"
        '
        'GroupBox2
        '
        Me.GroupBox2.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox2.Controls.Add(Me.chkBrowserPassword)
        Me.GroupBox2.Controls.Add(Me.PictureBox1)
        Me.GroupBox2.Controls.Add(Me.txtProxy)
        Me.GroupBox2.Controls.Add(Me.chkProxy)
        Me.GroupBox2.Controls.Add(Me.chkRunBrowser)
        Me.GroupBox2.Controls.Add(Me.btnRemoveWebSite)
        Me.GroupBox2.Controls.Add(Me.btnAddWebSite)
        Me.GroupBox2.Controls.Add(Me.txtWebSite)
        Me.GroupBox2.Controls.Add(Me.chkWebSites)
        Me.GroupBox2.Location = New System.Drawing.Point(528, 291)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(440, 184)
        Me.GroupBox2.TabIndex = 28
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Websites White List"
        '
        'txtProxy
        '
        Me.txtProxy.Enabled = False
        Me.txtProxy.Location = New System.Drawing.Point(259, 151)
        Me.txtProxy.Name = "txtProxy"
        Me.txtProxy.Size = New System.Drawing.Size(167, 20)
        Me.txtProxy.TabIndex = 25
        '
        'btnRemoveWebSite
        '
        Me.btnRemoveWebSite.Enabled = False
        Me.btnRemoveWebSite.Location = New System.Drawing.Point(229, 153)
        Me.btnRemoveWebSite.Name = "btnRemoveWebSite"
        Me.btnRemoveWebSite.Size = New System.Drawing.Size(25, 19)
        Me.btnRemoveWebSite.TabIndex = 4
        Me.btnRemoveWebSite.Text = "-"
        Me.btnRemoveWebSite.UseVisualStyleBackColor = True
        '
        'btnAddWebSite
        '
        Me.btnAddWebSite.Enabled = False
        Me.btnAddWebSite.Location = New System.Drawing.Point(198, 153)
        Me.btnAddWebSite.Name = "btnAddWebSite"
        Me.btnAddWebSite.Size = New System.Drawing.Size(25, 19)
        Me.btnAddWebSite.TabIndex = 2
        Me.btnAddWebSite.Text = "+"
        Me.btnAddWebSite.UseVisualStyleBackColor = True
        '
        'txtWebSite
        '
        Me.txtWebSite.Location = New System.Drawing.Point(6, 153)
        Me.txtWebSite.Name = "txtWebSite"
        Me.txtWebSite.Size = New System.Drawing.Size(186, 20)
        Me.txtWebSite.TabIndex = 1
        '
        'lblBasicMode
        '
        Me.lblBasicMode.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblBasicMode.Location = New System.Drawing.Point(825, 494)
        Me.lblBasicMode.Name = "lblBasicMode"
        Me.lblBasicMode.Size = New System.Drawing.Size(120, 72)
        Me.lblBasicMode.TabIndex = 27
        Me.lblBasicMode.Text = "Click here to put your logo here! "
        Me.lblBasicMode.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'GrpLicInfo
        '
        Me.GrpLicInfo.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GrpLicInfo.Controls.Add(Me.Label5)
        Me.GrpLicInfo.Controls.Add(Me.Label1)
        Me.GrpLicInfo.Controls.Add(Me.lblEmail)
        Me.GrpLicInfo.Controls.Add(Me.lblName)
        Me.GrpLicInfo.Location = New System.Drawing.Point(501, 481)
        Me.GrpLicInfo.Name = "GrpLicInfo"
        Me.GrpLicInfo.Size = New System.Drawing.Size(280, 144)
        Me.GrpLicInfo.TabIndex = 22
        Me.GrpLicInfo.TabStop = False
        Me.GrpLicInfo.Text = "Registered to:"
        Me.GrpLicInfo.Visible = False
        '
        'Label5
        '
        Me.Label5.Location = New System.Drawing.Point(8, 56)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(72, 24)
        Me.Label5.TabIndex = 3
        Me.Label5.Text = "E-mail"
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(8, 24)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(72, 24)
        Me.Label1.TabIndex = 2
        Me.Label1.Text = "Name"
        '
        'lblEmail
        '
        Me.lblEmail.Location = New System.Drawing.Point(88, 56)
        Me.lblEmail.Name = "lblEmail"
        Me.lblEmail.Size = New System.Drawing.Size(184, 24)
        Me.lblEmail.TabIndex = 1
        '
        'lblName
        '
        Me.lblName.Location = New System.Drawing.Point(88, 24)
        Me.lblName.Name = "lblName"
        Me.lblName.Size = New System.Drawing.Size(184, 24)
        Me.lblName.TabIndex = 0
        '
        'GroupBox1
        '
        Me.GroupBox1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox1.Controls.Add(Me.btnRestoreDefCursor)
        Me.GroupBox1.Controls.Add(Me.btnChangeCursor)
        Me.GroupBox1.Location = New System.Drawing.Point(528, 19)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(184, 248)
        Me.GroupBox1.TabIndex = 20
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Mouse Cursor Settings"
        '
        'btnRestoreDefCursor
        '
        Me.btnRestoreDefCursor.Location = New System.Drawing.Point(51, 136)
        Me.btnRestoreDefCursor.Name = "btnRestoreDefCursor"
        Me.btnRestoreDefCursor.Size = New System.Drawing.Size(80, 56)
        Me.btnRestoreDefCursor.TabIndex = 21
        Me.btnRestoreDefCursor.Text = "Restore default cursor"
        '
        'btnChangeCursor
        '
        Me.btnChangeCursor.Location = New System.Drawing.Point(51, 72)
        Me.btnChangeCursor.Name = "btnChangeCursor"
        Me.btnChangeCursor.Size = New System.Drawing.Size(80, 56)
        Me.btnChangeCursor.TabIndex = 20
        Me.btnChangeCursor.Text = "Change Mouse Cursor"
        '
        'picMouse
        '
        Me.picMouse.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.picMouse.Image = My.Resources.Resources.mouse_small
        Me.picMouse.Location = New System.Drawing.Point(764, 19)
        Me.picMouse.Name = "picMouse"
        Me.picMouse.Size = New System.Drawing.Size(192, 248)
        Me.picMouse.TabIndex = 10
        Me.picMouse.TabStop = False
        '
        'picAfbProg
        '
        Me.picAfbProg.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.picAfbProg.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.picAfbProg.Location = New System.Drawing.Point(804, 505)
        Me.picAfbProg.Name = "picAfbProg"
        Me.picAfbProg.Size = New System.Drawing.Size(164, 120)
        Me.picAfbProg.TabIndex = 26
        Me.picAfbProg.TabStop = False
        '
        'tabKB1
        '
        Me.tabKB1.Controls.Add(Me.btnUnblockAll)
        Me.tabKB1.Controls.Add(Me.btnBlockAll)
        Me.tabKB1.Controls.Add(Me.spbRA)
        Me.tabKB1.Controls.Add(Me.spbDnA)
        Me.tabKB1.Controls.Add(Me.spbLA)
        Me.tabKB1.Controls.Add(Me.spbUpA)
        Me.tabKB1.Controls.Add(Me.spbQM)
        Me.tabKB1.Controls.Add(Me.spbRArrow)
        Me.tabKB1.Controls.Add(Me.spbLArrow)
        Me.tabKB1.Controls.Add(Me.spbM)
        Me.tabKB1.Controls.Add(Me.spbN)
        Me.tabKB1.Controls.Add(Me.spbB)
        Me.tabKB1.Controls.Add(Me.spbV)
        Me.tabKB1.Controls.Add(Me.spbC)
        Me.tabKB1.Controls.Add(Me.spbX)
        Me.tabKB1.Controls.Add(Me.spbZ)
        Me.tabKB1.Controls.Add(Me.spbBackslash2)
        Me.tabKB1.Controls.Add(Me.spbBackSlash)
        Me.tabKB1.Controls.Add(Me.spbApo)
        Me.tabKB1.Controls.Add(Me.spbColon)
        Me.tabKB1.Controls.Add(Me.spbL)
        Me.tabKB1.Controls.Add(Me.spbK)
        Me.tabKB1.Controls.Add(Me.spbJ)
        Me.tabKB1.Controls.Add(Me.spbH)
        Me.tabKB1.Controls.Add(Me.spbG)
        Me.tabKB1.Controls.Add(Me.spbF)
        Me.tabKB1.Controls.Add(Me.spbD)
        Me.tabKB1.Controls.Add(Me.spbS)
        Me.tabKB1.Controls.Add(Me.spbA)
        Me.tabKB1.Controls.Add(Me.spbRBrack)
        Me.tabKB1.Controls.Add(Me.spbLBrack)
        Me.tabKB1.Controls.Add(Me.spbP)
        Me.tabKB1.Controls.Add(Me.spbO)
        Me.tabKB1.Controls.Add(Me.spbI)
        Me.tabKB1.Controls.Add(Me.spbU)
        Me.tabKB1.Controls.Add(Me.spbY)
        Me.tabKB1.Controls.Add(Me.spbT)
        Me.tabKB1.Controls.Add(Me.spbR)
        Me.tabKB1.Controls.Add(Me.spbE)
        Me.tabKB1.Controls.Add(Me.spbW)
        Me.tabKB1.Controls.Add(Me.spbQ)
        Me.tabKB1.Controls.Add(Me.spbEnter)
        Me.tabKB1.Controls.Add(Me.spbRShift)
        Me.tabKB1.Controls.Add(Me.spbRCtrl)
        Me.tabKB1.Controls.Add(Me.spbAppKey)
        Me.tabKB1.Controls.Add(Me.spbRWin)
        Me.tabKB1.Controls.Add(Me.spbRAlt)
        Me.tabKB1.Controls.Add(Me.spbSpace)
        Me.tabKB1.Controls.Add(Me.spbLAlt)
        Me.tabKB1.Controls.Add(Me.spbLWin)
        Me.tabKB1.Controls.Add(Me.spbLControl)
        Me.tabKB1.Controls.Add(Me.spbLShift)
        Me.tabKB1.Controls.Add(Me.spbCaps)
        Me.tabKB1.Controls.Add(Me.spbEnd)
        Me.tabKB1.Controls.Add(Me.spbPgDn)
        Me.tabKB1.Controls.Add(Me.spbDel)
        Me.tabKB1.Controls.Add(Me.spbHome)
        Me.tabKB1.Controls.Add(Me.spbPgUp)
        Me.tabKB1.Controls.Add(Me.spbInsert)
        Me.tabKB1.Controls.Add(Me.spbBackspace)
        Me.tabKB1.Controls.Add(Me.spbTab)
        Me.tabKB1.Controls.Add(Me.spbEqual)
        Me.tabKB1.Controls.Add(Me.spbMinus)
        Me.tabKB1.Controls.Add(Me.spb0)
        Me.tabKB1.Controls.Add(Me.spb9)
        Me.tabKB1.Controls.Add(Me.spb8)
        Me.tabKB1.Controls.Add(Me.spb7)
        Me.tabKB1.Controls.Add(Me.spb6)
        Me.tabKB1.Controls.Add(Me.spb5)
        Me.tabKB1.Controls.Add(Me.spb4)
        Me.tabKB1.Controls.Add(Me.spb3)
        Me.tabKB1.Controls.Add(Me.spb2)
        Me.tabKB1.Controls.Add(Me.spb1)
        Me.tabKB1.Controls.Add(Me.spbTilde)
        Me.tabKB1.Controls.Add(Me.spbEsc)
        Me.tabKB1.Controls.Add(Me.spbScrlck)
        Me.tabKB1.Controls.Add(Me.spbPause)
        Me.tabKB1.Controls.Add(Me.spbPrtScr)
        Me.tabKB1.Controls.Add(Me.spbF11)
        Me.tabKB1.Controls.Add(Me.spbF12)
        Me.tabKB1.Controls.Add(Me.spbF10)
        Me.tabKB1.Controls.Add(Me.spbF9)
        Me.tabKB1.Controls.Add(Me.spbF7)
        Me.tabKB1.Controls.Add(Me.spbF8)
        Me.tabKB1.Controls.Add(Me.spbF6)
        Me.tabKB1.Controls.Add(Me.spbF5)
        Me.tabKB1.Controls.Add(Me.spbF4)
        Me.tabKB1.Controls.Add(Me.spbF3)
        Me.tabKB1.Controls.Add(Me.spbF2)
        Me.tabKB1.Controls.Add(Me.spbF1)
        Me.tabKB1.Location = New System.Drawing.Point(4, 22)
        Me.tabKB1.Name = "tabKB1"
        Me.tabKB1.Size = New System.Drawing.Size(1006, 633)
        Me.tabKB1.TabIndex = 1
        Me.tabKB1.Text = "Keyboard"
        '
        'spbRA
        '
        Me.spbRA.ChkLeft = 0
        Me.spbRA.ChkTop = 40
        Me.spbRA.Image = CType(resources.GetObject("spbRA.Image"), System.Drawing.Image)
        Me.spbRA.KeyCon = 39
        Me.spbRA.Location = New System.Drawing.Point(968, 352)
        Me.spbRA.MyTextIndent = 6
        Me.spbRA.Name = "spbRA"
        Me.spbRA.Number = "RGT"
        Me.spbRA.PicHeight = 40
        Me.spbRA.PicWidth = 40
        Me.spbRA.Size = New System.Drawing.Size(48, 64)
        Me.spbRA.TabIndex = 98
        Me.spbRA.Tag = "VK_RIGHT"
        '
        'spbDnA
        '
        Me.spbDnA.ChkLeft = 0
        Me.spbDnA.ChkTop = 40
        Me.spbDnA.Image = CType(resources.GetObject("spbDnA.Image"), System.Drawing.Image)
        Me.spbDnA.KeyCon = 40
        Me.spbDnA.Location = New System.Drawing.Point(920, 352)
        Me.spbDnA.MyTextIndent = 6
        Me.spbDnA.Name = "spbDnA"
        Me.spbDnA.Number = "DWN"
        Me.spbDnA.PicHeight = 40
        Me.spbDnA.PicWidth = 40
        Me.spbDnA.Size = New System.Drawing.Size(48, 64)
        Me.spbDnA.TabIndex = 97
        Me.spbDnA.Tag = "VK_DOWN"
        '
        'spbLA
        '
        Me.spbLA.ChkLeft = 0
        Me.spbLA.ChkTop = 40
        Me.spbLA.Image = CType(resources.GetObject("spbLA.Image"), System.Drawing.Image)
        Me.spbLA.KeyCon = 37
        Me.spbLA.Location = New System.Drawing.Point(872, 352)
        Me.spbLA.MyTextIndent = 6
        Me.spbLA.Name = "spbLA"
        Me.spbLA.Number = "LFT"
        Me.spbLA.PicHeight = 40
        Me.spbLA.PicWidth = 40
        Me.spbLA.Size = New System.Drawing.Size(48, 64)
        Me.spbLA.TabIndex = 96
        Me.spbLA.Tag = "VK_LEFT"
        '
        'spbUpA
        '
        Me.spbUpA.ChkLeft = 0
        Me.spbUpA.ChkTop = 40
        Me.spbUpA.Image = CType(resources.GetObject("spbUpA.Image"), System.Drawing.Image)
        Me.spbUpA.KeyCon = 38
        Me.spbUpA.Location = New System.Drawing.Point(920, 288)
        Me.spbUpA.MyTextIndent = 6
        Me.spbUpA.Name = "spbUpA"
        Me.spbUpA.Number = "UP"
        Me.spbUpA.PicHeight = 40
        Me.spbUpA.PicWidth = 40
        Me.spbUpA.Size = New System.Drawing.Size(48, 64)
        Me.spbUpA.TabIndex = 95
        Me.spbUpA.Tag = "VK_UP"
        '
        'spbQM
        '
        Me.spbQM.ChkLeft = 0
        Me.spbQM.ChkTop = 40
        Me.spbQM.Image = CType(resources.GetObject("spbQM.Image"), System.Drawing.Image)
        Me.spbQM.KeyCon = 191
        Me.spbQM.Location = New System.Drawing.Point(648, 288)
        Me.spbQM.MyTextIndent = 6
        Me.spbQM.Name = "spbQM"
        Me.spbQM.Number = "?"
        Me.spbQM.PicHeight = 40
        Me.spbQM.PicWidth = 40
        Me.spbQM.Size = New System.Drawing.Size(48, 64)
        Me.spbQM.TabIndex = 94
        '
        'spbRArrow
        '
        Me.spbRArrow.ChkLeft = 0
        Me.spbRArrow.ChkTop = 40
        Me.spbRArrow.Image = CType(resources.GetObject("spbRArrow.Image"), System.Drawing.Image)
        Me.spbRArrow.KeyCon = 190
        Me.spbRArrow.Location = New System.Drawing.Point(592, 288)
        Me.spbRArrow.MyTextIndent = 6
        Me.spbRArrow.Name = "spbRArrow"
        Me.spbRArrow.Number = ">"
        Me.spbRArrow.PicHeight = 40
        Me.spbRArrow.PicWidth = 40
        Me.spbRArrow.Size = New System.Drawing.Size(72, 64)
        Me.spbRArrow.TabIndex = 93
        '
        'spbLArrow
        '
        Me.spbLArrow.ChkLeft = 0
        Me.spbLArrow.ChkTop = 40
        Me.spbLArrow.Image = CType(resources.GetObject("spbLArrow.Image"), System.Drawing.Image)
        Me.spbLArrow.KeyCon = 188
        Me.spbLArrow.Location = New System.Drawing.Point(536, 288)
        Me.spbLArrow.MyTextIndent = 6
        Me.spbLArrow.Name = "spbLArrow"
        Me.spbLArrow.Number = "<"
        Me.spbLArrow.PicHeight = 40
        Me.spbLArrow.PicWidth = 40
        Me.spbLArrow.Size = New System.Drawing.Size(72, 64)
        Me.spbLArrow.TabIndex = 92
        '
        'spbM
        '
        Me.spbM.ChkLeft = 0
        Me.spbM.ChkTop = 40
        Me.spbM.Image = CType(resources.GetObject("spbM.Image"), System.Drawing.Image)
        Me.spbM.KeyCon = 77
        Me.spbM.Location = New System.Drawing.Point(480, 288)
        Me.spbM.MyTextIndent = 6
        Me.spbM.Name = "spbM"
        Me.spbM.Number = "M"
        Me.spbM.PicHeight = 40
        Me.spbM.PicWidth = 40
        Me.spbM.Size = New System.Drawing.Size(48, 64)
        Me.spbM.TabIndex = 91
        '
        'spbN
        '
        Me.spbN.ChkLeft = 0
        Me.spbN.ChkTop = 40
        Me.spbN.Image = CType(resources.GetObject("spbN.Image"), System.Drawing.Image)
        Me.spbN.KeyCon = 78
        Me.spbN.Location = New System.Drawing.Point(424, 288)
        Me.spbN.MyTextIndent = 6
        Me.spbN.Name = "spbN"
        Me.spbN.Number = "N"
        Me.spbN.PicHeight = 40
        Me.spbN.PicWidth = 40
        Me.spbN.Size = New System.Drawing.Size(72, 64)
        Me.spbN.TabIndex = 90
        '
        'spbB
        '
        Me.spbB.ChkLeft = 0
        Me.spbB.ChkTop = 40
        Me.spbB.Image = CType(resources.GetObject("spbB.Image"), System.Drawing.Image)
        Me.spbB.KeyCon = 66
        Me.spbB.Location = New System.Drawing.Point(368, 288)
        Me.spbB.MyTextIndent = 6
        Me.spbB.Name = "spbB"
        Me.spbB.Number = "B"
        Me.spbB.PicHeight = 40
        Me.spbB.PicWidth = 40
        Me.spbB.Size = New System.Drawing.Size(72, 64)
        Me.spbB.TabIndex = 89
        '
        'spbV
        '
        Me.spbV.ChkLeft = 0
        Me.spbV.ChkTop = 40
        Me.spbV.Image = CType(resources.GetObject("spbV.Image"), System.Drawing.Image)
        Me.spbV.KeyCon = 86
        Me.spbV.Location = New System.Drawing.Point(312, 288)
        Me.spbV.MyTextIndent = 6
        Me.spbV.Name = "spbV"
        Me.spbV.Number = "V"
        Me.spbV.PicHeight = 40
        Me.spbV.PicWidth = 40
        Me.spbV.Size = New System.Drawing.Size(72, 64)
        Me.spbV.TabIndex = 88
        '
        'spbC
        '
        Me.spbC.ChkLeft = 0
        Me.spbC.ChkTop = 40
        Me.spbC.Image = CType(resources.GetObject("spbC.Image"), System.Drawing.Image)
        Me.spbC.KeyCon = 67
        Me.spbC.Location = New System.Drawing.Point(256, 288)
        Me.spbC.MyTextIndent = 6
        Me.spbC.Name = "spbC"
        Me.spbC.Number = "C"
        Me.spbC.PicHeight = 40
        Me.spbC.PicWidth = 40
        Me.spbC.Size = New System.Drawing.Size(48, 64)
        Me.spbC.TabIndex = 87
        '
        'spbX
        '
        Me.spbX.ChkLeft = 0
        Me.spbX.ChkTop = 40
        Me.spbX.Image = CType(resources.GetObject("spbX.Image"), System.Drawing.Image)
        Me.spbX.KeyCon = 88
        Me.spbX.Location = New System.Drawing.Point(200, 288)
        Me.spbX.MyTextIndent = 6
        Me.spbX.Name = "spbX"
        Me.spbX.Number = "X"
        Me.spbX.PicHeight = 40
        Me.spbX.PicWidth = 40
        Me.spbX.Size = New System.Drawing.Size(72, 64)
        Me.spbX.TabIndex = 86
        '
        'spbZ
        '
        Me.spbZ.ChkLeft = 0
        Me.spbZ.ChkTop = 40
        Me.spbZ.Image = CType(resources.GetObject("spbZ.Image"), System.Drawing.Image)
        Me.spbZ.KeyCon = 90
        Me.spbZ.Location = New System.Drawing.Point(144, 288)
        Me.spbZ.MyTextIndent = 6
        Me.spbZ.Name = "spbZ"
        Me.spbZ.Number = "Z"
        Me.spbZ.PicHeight = 40
        Me.spbZ.PicWidth = 40
        Me.spbZ.Size = New System.Drawing.Size(72, 64)
        Me.spbZ.TabIndex = 85
        '
        'spbBackslash2
        '
        Me.spbBackslash2.ChkLeft = 0
        Me.spbBackslash2.ChkTop = 40
        Me.spbBackslash2.Image = CType(resources.GetObject("spbBackslash2.Image"), System.Drawing.Image)
        Me.spbBackslash2.KeyCon = 220
        Me.spbBackslash2.Location = New System.Drawing.Point(88, 288)
        Me.spbBackslash2.MyTextIndent = 6
        Me.spbBackslash2.Name = "spbBackslash2"
        Me.spbBackslash2.Number = "|"
        Me.spbBackslash2.PicHeight = 40
        Me.spbBackslash2.PicWidth = 40
        Me.spbBackslash2.Size = New System.Drawing.Size(72, 64)
        Me.spbBackslash2.TabIndex = 84
        '
        'spbBackSlash
        '
        Me.spbBackSlash.ChkLeft = 0
        Me.spbBackSlash.ChkTop = 40
        Me.spbBackSlash.Image = CType(resources.GetObject("spbBackSlash.Image"), System.Drawing.Image)
        Me.spbBackSlash.KeyCon = 220
        Me.spbBackSlash.Location = New System.Drawing.Point(720, 224)
        Me.spbBackSlash.MyTextIndent = 6
        Me.spbBackSlash.Name = "spbBackSlash"
        Me.spbBackSlash.Number = "\"
        Me.spbBackSlash.PicHeight = 40
        Me.spbBackSlash.PicWidth = 40
        Me.spbBackSlash.Size = New System.Drawing.Size(48, 56)
        Me.spbBackSlash.TabIndex = 83
        '
        'spbApo
        '
        Me.spbApo.ChkLeft = 0
        Me.spbApo.ChkTop = 40
        Me.spbApo.Image = CType(resources.GetObject("spbApo.Image"), System.Drawing.Image)
        Me.spbApo.KeyCon = 222
        Me.spbApo.Location = New System.Drawing.Point(664, 224)
        Me.spbApo.MyTextIndent = 6
        Me.spbApo.Name = "spbApo"
        Me.spbApo.Number = "'"
        Me.spbApo.PicHeight = 40
        Me.spbApo.PicWidth = 40
        Me.spbApo.Size = New System.Drawing.Size(48, 64)
        Me.spbApo.TabIndex = 82
        '
        'spbColon
        '
        Me.spbColon.ChkLeft = 0
        Me.spbColon.ChkTop = 40
        Me.spbColon.Image = CType(resources.GetObject("spbColon.Image"), System.Drawing.Image)
        Me.spbColon.KeyCon = 186
        Me.spbColon.Location = New System.Drawing.Point(608, 224)
        Me.spbColon.MyTextIndent = 6
        Me.spbColon.Name = "spbColon"
        Me.spbColon.Number = ";"
        Me.spbColon.PicHeight = 40
        Me.spbColon.PicWidth = 40
        Me.spbColon.Size = New System.Drawing.Size(72, 88)
        Me.spbColon.TabIndex = 81
        '
        'spbL
        '
        Me.spbL.ChkLeft = 0
        Me.spbL.ChkTop = 40
        Me.spbL.Image = CType(resources.GetObject("spbL.Image"), System.Drawing.Image)
        Me.spbL.KeyCon = 76
        Me.spbL.Location = New System.Drawing.Point(552, 224)
        Me.spbL.MyTextIndent = 6
        Me.spbL.Name = "spbL"
        Me.spbL.Number = "L"
        Me.spbL.PicHeight = 40
        Me.spbL.PicWidth = 40
        Me.spbL.Size = New System.Drawing.Size(72, 88)
        Me.spbL.TabIndex = 80
        '
        'spbK
        '
        Me.spbK.ChkLeft = 0
        Me.spbK.ChkTop = 40
        Me.spbK.Image = CType(resources.GetObject("spbK.Image"), System.Drawing.Image)
        Me.spbK.KeyCon = 75
        Me.spbK.Location = New System.Drawing.Point(496, 224)
        Me.spbK.MyTextIndent = 6
        Me.spbK.Name = "spbK"
        Me.spbK.Number = "K"
        Me.spbK.PicHeight = 40
        Me.spbK.PicWidth = 40
        Me.spbK.Size = New System.Drawing.Size(48, 88)
        Me.spbK.TabIndex = 79
        '
        'spbJ
        '
        Me.spbJ.ChkLeft = 0
        Me.spbJ.ChkTop = 40
        Me.spbJ.Image = CType(resources.GetObject("spbJ.Image"), System.Drawing.Image)
        Me.spbJ.KeyCon = 74
        Me.spbJ.Location = New System.Drawing.Point(440, 224)
        Me.spbJ.MyTextIndent = 6
        Me.spbJ.Name = "spbJ"
        Me.spbJ.Number = "J"
        Me.spbJ.PicHeight = 40
        Me.spbJ.PicWidth = 40
        Me.spbJ.Size = New System.Drawing.Size(72, 88)
        Me.spbJ.TabIndex = 78
        '
        'spbH
        '
        Me.spbH.ChkLeft = 0
        Me.spbH.ChkTop = 40
        Me.spbH.Image = CType(resources.GetObject("spbH.Image"), System.Drawing.Image)
        Me.spbH.KeyCon = 72
        Me.spbH.Location = New System.Drawing.Point(384, 224)
        Me.spbH.MyTextIndent = 6
        Me.spbH.Name = "spbH"
        Me.spbH.Number = "H"
        Me.spbH.PicHeight = 40
        Me.spbH.PicWidth = 40
        Me.spbH.Size = New System.Drawing.Size(72, 88)
        Me.spbH.TabIndex = 77
        '
        'spbG
        '
        Me.spbG.ChkLeft = 0
        Me.spbG.ChkTop = 40
        Me.spbG.Image = CType(resources.GetObject("spbG.Image"), System.Drawing.Image)
        Me.spbG.KeyCon = 71
        Me.spbG.Location = New System.Drawing.Point(328, 224)
        Me.spbG.MyTextIndent = 6
        Me.spbG.Name = "spbG"
        Me.spbG.Number = "G"
        Me.spbG.PicHeight = 40
        Me.spbG.PicWidth = 40
        Me.spbG.Size = New System.Drawing.Size(72, 88)
        Me.spbG.TabIndex = 76
        '
        'spbF
        '
        Me.spbF.ChkLeft = 0
        Me.spbF.ChkTop = 40
        Me.spbF.Image = CType(resources.GetObject("spbF.Image"), System.Drawing.Image)
        Me.spbF.KeyCon = 70
        Me.spbF.Location = New System.Drawing.Point(272, 224)
        Me.spbF.MyTextIndent = 6
        Me.spbF.Name = "spbF"
        Me.spbF.Number = "F"
        Me.spbF.PicHeight = 40
        Me.spbF.PicWidth = 40
        Me.spbF.Size = New System.Drawing.Size(48, 88)
        Me.spbF.TabIndex = 75
        '
        'spbD
        '
        Me.spbD.ChkLeft = 0
        Me.spbD.ChkTop = 40
        Me.spbD.Image = CType(resources.GetObject("spbD.Image"), System.Drawing.Image)
        Me.spbD.KeyCon = 68
        Me.spbD.Location = New System.Drawing.Point(216, 224)
        Me.spbD.MyTextIndent = 6
        Me.spbD.Name = "spbD"
        Me.spbD.Number = "D"
        Me.spbD.PicHeight = 40
        Me.spbD.PicWidth = 40
        Me.spbD.Size = New System.Drawing.Size(72, 88)
        Me.spbD.TabIndex = 74
        '
        'spbS
        '
        Me.spbS.ChkLeft = 0
        Me.spbS.ChkTop = 40
        Me.spbS.Image = CType(resources.GetObject("spbS.Image"), System.Drawing.Image)
        Me.spbS.KeyCon = 83
        Me.spbS.Location = New System.Drawing.Point(160, 224)
        Me.spbS.MyTextIndent = 6
        Me.spbS.Name = "spbS"
        Me.spbS.Number = "S"
        Me.spbS.PicHeight = 40
        Me.spbS.PicWidth = 40
        Me.spbS.Size = New System.Drawing.Size(72, 88)
        Me.spbS.TabIndex = 73
        '
        'spbA
        '
        Me.spbA.ChkLeft = 0
        Me.spbA.ChkTop = 40
        Me.spbA.Image = CType(resources.GetObject("spbA.Image"), System.Drawing.Image)
        Me.spbA.KeyCon = 65
        Me.spbA.Location = New System.Drawing.Point(104, 224)
        Me.spbA.MyTextIndent = 6
        Me.spbA.Name = "spbA"
        Me.spbA.Number = "A"
        Me.spbA.PicHeight = 40
        Me.spbA.PicWidth = 40
        Me.spbA.Size = New System.Drawing.Size(72, 88)
        Me.spbA.TabIndex = 72
        '
        'spbRBrack
        '
        Me.spbRBrack.ChkLeft = 0
        Me.spbRBrack.ChkTop = 40
        Me.spbRBrack.Image = CType(resources.GetObject("spbRBrack.Image"), System.Drawing.Image)
        Me.spbRBrack.KeyCon = 221
        Me.spbRBrack.Location = New System.Drawing.Point(720, 152)
        Me.spbRBrack.MyTextIndent = 6
        Me.spbRBrack.Name = "spbRBrack"
        Me.spbRBrack.Number = "]"
        Me.spbRBrack.PicHeight = 40
        Me.spbRBrack.PicWidth = 40
        Me.spbRBrack.Size = New System.Drawing.Size(48, 64)
        Me.spbRBrack.TabIndex = 71
        '
        'spbLBrack
        '
        Me.spbLBrack.ChkLeft = 0
        Me.spbLBrack.ChkTop = 40
        Me.spbLBrack.Image = CType(resources.GetObject("spbLBrack.Image"), System.Drawing.Image)
        Me.spbLBrack.KeyCon = 219
        Me.spbLBrack.Location = New System.Drawing.Point(664, 152)
        Me.spbLBrack.MyTextIndent = 6
        Me.spbLBrack.Name = "spbLBrack"
        Me.spbLBrack.Number = "["
        Me.spbLBrack.PicHeight = 40
        Me.spbLBrack.PicWidth = 40
        Me.spbLBrack.Size = New System.Drawing.Size(48, 64)
        Me.spbLBrack.TabIndex = 70
        '
        'spbP
        '
        Me.spbP.ChkLeft = 0
        Me.spbP.ChkTop = 40
        Me.spbP.Image = CType(resources.GetObject("spbP.Image"), System.Drawing.Image)
        Me.spbP.KeyCon = 80
        Me.spbP.Location = New System.Drawing.Point(608, 152)
        Me.spbP.MyTextIndent = 6
        Me.spbP.Name = "spbP"
        Me.spbP.Number = "P"
        Me.spbP.PicHeight = 40
        Me.spbP.PicWidth = 40
        Me.spbP.Size = New System.Drawing.Size(72, 88)
        Me.spbP.TabIndex = 69
        '
        'spbO
        '
        Me.spbO.ChkLeft = 0
        Me.spbO.ChkTop = 40
        Me.spbO.Image = CType(resources.GetObject("spbO.Image"), System.Drawing.Image)
        Me.spbO.KeyCon = 79
        Me.spbO.Location = New System.Drawing.Point(552, 152)
        Me.spbO.MyTextIndent = 6
        Me.spbO.Name = "spbO"
        Me.spbO.Number = "O"
        Me.spbO.PicHeight = 40
        Me.spbO.PicWidth = 40
        Me.spbO.Size = New System.Drawing.Size(72, 88)
        Me.spbO.TabIndex = 68
        '
        'spbI
        '
        Me.spbI.ChkLeft = 0
        Me.spbI.ChkTop = 40
        Me.spbI.Image = CType(resources.GetObject("spbI.Image"), System.Drawing.Image)
        Me.spbI.KeyCon = 73
        Me.spbI.Location = New System.Drawing.Point(496, 152)
        Me.spbI.MyTextIndent = 6
        Me.spbI.Name = "spbI"
        Me.spbI.Number = "I"
        Me.spbI.PicHeight = 40
        Me.spbI.PicWidth = 40
        Me.spbI.Size = New System.Drawing.Size(48, 88)
        Me.spbI.TabIndex = 67
        '
        'spbU
        '
        Me.spbU.ChkLeft = 0
        Me.spbU.ChkTop = 40
        Me.spbU.Image = CType(resources.GetObject("spbU.Image"), System.Drawing.Image)
        Me.spbU.KeyCon = 85
        Me.spbU.Location = New System.Drawing.Point(440, 152)
        Me.spbU.MyTextIndent = 6
        Me.spbU.Name = "spbU"
        Me.spbU.Number = "U"
        Me.spbU.PicHeight = 40
        Me.spbU.PicWidth = 40
        Me.spbU.Size = New System.Drawing.Size(72, 88)
        Me.spbU.TabIndex = 66
        '
        'spbY
        '
        Me.spbY.ChkLeft = 0
        Me.spbY.ChkTop = 40
        Me.spbY.Image = CType(resources.GetObject("spbY.Image"), System.Drawing.Image)
        Me.spbY.KeyCon = 89
        Me.spbY.Location = New System.Drawing.Point(384, 152)
        Me.spbY.MyTextIndent = 6
        Me.spbY.Name = "spbY"
        Me.spbY.Number = "Y"
        Me.spbY.PicHeight = 40
        Me.spbY.PicWidth = 40
        Me.spbY.Size = New System.Drawing.Size(72, 88)
        Me.spbY.TabIndex = 65
        '
        'spbT
        '
        Me.spbT.ChkLeft = 0
        Me.spbT.ChkTop = 40
        Me.spbT.Image = CType(resources.GetObject("spbT.Image"), System.Drawing.Image)
        Me.spbT.KeyCon = 84
        Me.spbT.Location = New System.Drawing.Point(328, 152)
        Me.spbT.MyTextIndent = 6
        Me.spbT.Name = "spbT"
        Me.spbT.Number = "T"
        Me.spbT.PicHeight = 40
        Me.spbT.PicWidth = 40
        Me.spbT.Size = New System.Drawing.Size(72, 88)
        Me.spbT.TabIndex = 64
        '
        'spbR
        '
        Me.spbR.ChkLeft = 0
        Me.spbR.ChkTop = 40
        Me.spbR.Image = CType(resources.GetObject("spbR.Image"), System.Drawing.Image)
        Me.spbR.KeyCon = 82
        Me.spbR.Location = New System.Drawing.Point(272, 152)
        Me.spbR.MyTextIndent = 6
        Me.spbR.Name = "spbR"
        Me.spbR.Number = "R"
        Me.spbR.PicHeight = 40
        Me.spbR.PicWidth = 40
        Me.spbR.Size = New System.Drawing.Size(48, 88)
        Me.spbR.TabIndex = 63
        '
        'spbE
        '
        Me.spbE.ChkLeft = 0
        Me.spbE.ChkTop = 40
        Me.spbE.Image = CType(resources.GetObject("spbE.Image"), System.Drawing.Image)
        Me.spbE.KeyCon = 69
        Me.spbE.Location = New System.Drawing.Point(216, 152)
        Me.spbE.MyTextIndent = 6
        Me.spbE.Name = "spbE"
        Me.spbE.Number = "E"
        Me.spbE.PicHeight = 40
        Me.spbE.PicWidth = 40
        Me.spbE.Size = New System.Drawing.Size(72, 88)
        Me.spbE.TabIndex = 62
        '
        'spbW
        '
        Me.spbW.ChkLeft = 0
        Me.spbW.ChkTop = 40
        Me.spbW.Image = CType(resources.GetObject("spbW.Image"), System.Drawing.Image)
        Me.spbW.KeyCon = 87
        Me.spbW.Location = New System.Drawing.Point(160, 152)
        Me.spbW.MyTextIndent = 6
        Me.spbW.Name = "spbW"
        Me.spbW.Number = "W"
        Me.spbW.PicHeight = 40
        Me.spbW.PicWidth = 40
        Me.spbW.Size = New System.Drawing.Size(72, 88)
        Me.spbW.TabIndex = 61
        '
        'spbQ
        '
        Me.spbQ.ChkLeft = 0
        Me.spbQ.ChkTop = 40
        Me.spbQ.Image = CType(resources.GetObject("spbQ.Image"), System.Drawing.Image)
        Me.spbQ.KeyCon = 81
        Me.spbQ.Location = New System.Drawing.Point(104, 152)
        Me.spbQ.MyTextIndent = 6
        Me.spbQ.Name = "spbQ"
        Me.spbQ.Number = "Q"
        Me.spbQ.PicHeight = 40
        Me.spbQ.PicWidth = 40
        Me.spbQ.Size = New System.Drawing.Size(72, 88)
        Me.spbQ.TabIndex = 60
        '
        'spbEnter
        '
        Me.spbEnter.ChkLeft = 0
        Me.spbEnter.ChkTop = 80
        Me.spbEnter.Image = CType(resources.GetObject("spbEnter.Image"), System.Drawing.Image)
        Me.spbEnter.KeyCon = 13
        Me.spbEnter.Location = New System.Drawing.Point(776, 168)
        Me.spbEnter.MyTextIndent = 15
        Me.spbEnter.Name = "spbEnter"
        Me.spbEnter.Number = "Enter"
        Me.spbEnter.PicHeight = 80
        Me.spbEnter.PicWidth = 60
        Me.spbEnter.Size = New System.Drawing.Size(72, 112)
        Me.spbEnter.TabIndex = 59
        Me.spbEnter.Tag = "VK_RETURN"
        '
        'spbRShift
        '
        Me.spbRShift.ChkLeft = 0
        Me.spbRShift.ChkTop = 40
        Me.spbRShift.Image = CType(resources.GetObject("spbRShift.Image"), System.Drawing.Image)
        Me.spbRShift.KeyCon = 161
        Me.spbRShift.Location = New System.Drawing.Point(704, 288)
        Me.spbRShift.MyTextIndent = 15
        Me.spbRShift.Name = "spbRShift"
        Me.spbRShift.Number = "Shift"
        Me.spbRShift.PicHeight = 40
        Me.spbRShift.PicWidth = 120
        Me.spbRShift.Size = New System.Drawing.Size(136, 64)
        Me.spbRShift.TabIndex = 58
        Me.spbRShift.Tag = "VK_RSHIFT"
        '
        'spbRCtrl
        '
        Me.spbRCtrl.ChkLeft = 0
        Me.spbRCtrl.ChkTop = 40
        Me.spbRCtrl.Image = CType(resources.GetObject("spbRCtrl.Image"), System.Drawing.Image)
        Me.spbRCtrl.KeyCon = 163
        Me.spbRCtrl.Location = New System.Drawing.Point(760, 352)
        Me.spbRCtrl.MyTextIndent = 15
        Me.spbRCtrl.Name = "spbRCtrl"
        Me.spbRCtrl.Number = "Ctrl"
        Me.spbRCtrl.PicHeight = 40
        Me.spbRCtrl.PicWidth = 80
        Me.spbRCtrl.Size = New System.Drawing.Size(96, 64)
        Me.spbRCtrl.TabIndex = 57
        Me.spbRCtrl.Tag = "VK_RCONTROL"
        '
        'spbAppKey
        '
        Me.spbAppKey.ChkLeft = 0
        Me.spbAppKey.ChkTop = 40
        Me.spbAppKey.Image = CType(resources.GetObject("spbAppKey.Image"), System.Drawing.Image)
        Me.spbAppKey.KeyCon = 93
        Me.spbAppKey.Location = New System.Drawing.Point(696, 352)
        Me.spbAppKey.MyTextIndent = 15
        Me.spbAppKey.Name = "spbAppKey"
        Me.spbAppKey.Number = "MNU"
        Me.spbAppKey.PicHeight = 40
        Me.spbAppKey.PicWidth = 50
        Me.spbAppKey.Size = New System.Drawing.Size(64, 64)
        Me.spbAppKey.TabIndex = 56
        Me.spbAppKey.Tag = "VK_APPS "
        '
        'spbRWin
        '
        Me.spbRWin.ChkLeft = 0
        Me.spbRWin.ChkTop = 40
        Me.spbRWin.Image = CType(resources.GetObject("spbRWin.Image"), System.Drawing.Image)
        Me.spbRWin.KeyCon = 92
        Me.spbRWin.Location = New System.Drawing.Point(632, 352)
        Me.spbRWin.MyTextIndent = 15
        Me.spbRWin.Name = "spbRWin"
        Me.spbRWin.Number = "WIN"
        Me.spbRWin.PicHeight = 40
        Me.spbRWin.PicWidth = 50
        Me.spbRWin.Size = New System.Drawing.Size(64, 64)
        Me.spbRWin.TabIndex = 55
        Me.spbRWin.Tag = "VK_RWIN"
        '
        'spbRAlt
        '
        Me.spbRAlt.ChkLeft = 0
        Me.spbRAlt.ChkTop = 40
        Me.spbRAlt.Image = CType(resources.GetObject("spbRAlt.Image"), System.Drawing.Image)
        Me.spbRAlt.KeyCon = 165
        Me.spbRAlt.Location = New System.Drawing.Point(568, 352)
        Me.spbRAlt.MyTextIndent = 15
        Me.spbRAlt.Name = "spbRAlt"
        Me.spbRAlt.Number = "ALT"
        Me.spbRAlt.PicHeight = 40
        Me.spbRAlt.PicWidth = 50
        Me.spbRAlt.Size = New System.Drawing.Size(64, 64)
        Me.spbRAlt.TabIndex = 54
        Me.spbRAlt.Tag = "VK_RMENU"
        '
        'spbSpace
        '
        Me.spbSpace.ChkLeft = 0
        Me.spbSpace.ChkTop = 40
        Me.spbSpace.Image = CType(resources.GetObject("spbSpace.Image"), System.Drawing.Image)
        Me.spbSpace.KeyCon = 32
        Me.spbSpace.Location = New System.Drawing.Point(232, 352)
        Me.spbSpace.MyTextIndent = 130
        Me.spbSpace.Name = "spbSpace"
        Me.spbSpace.Number = "SPACE"
        Me.spbSpace.PicHeight = 40
        Me.spbSpace.PicWidth = 320
        Me.spbSpace.Size = New System.Drawing.Size(336, 64)
        Me.spbSpace.TabIndex = 53
        Me.spbSpace.Tag = "VK_SPACE"
        '
        'spbLAlt
        '
        Me.spbLAlt.ChkLeft = 0
        Me.spbLAlt.ChkTop = 40
        Me.spbLAlt.Image = CType(resources.GetObject("spbLAlt.Image"), System.Drawing.Image)
        Me.spbLAlt.KeyCon = 164
        Me.spbLAlt.Location = New System.Drawing.Point(168, 352)
        Me.spbLAlt.MyTextIndent = 15
        Me.spbLAlt.Name = "spbLAlt"
        Me.spbLAlt.Number = "ALT"
        Me.spbLAlt.PicHeight = 40
        Me.spbLAlt.PicWidth = 50
        Me.spbLAlt.Size = New System.Drawing.Size(64, 64)
        Me.spbLAlt.TabIndex = 52
        Me.spbLAlt.Tag = "VK_LMENU"
        '
        'spbLWin
        '
        Me.spbLWin.ChkLeft = 0
        Me.spbLWin.ChkTop = 40
        Me.spbLWin.Image = CType(resources.GetObject("spbLWin.Image"), System.Drawing.Image)
        Me.spbLWin.KeyCon = 91
        Me.spbLWin.Location = New System.Drawing.Point(104, 352)
        Me.spbLWin.MyTextIndent = 15
        Me.spbLWin.Name = "spbLWin"
        Me.spbLWin.Number = "WIN"
        Me.spbLWin.PicHeight = 40
        Me.spbLWin.PicWidth = 50
        Me.spbLWin.Size = New System.Drawing.Size(64, 64)
        Me.spbLWin.TabIndex = 51
        Me.spbLWin.Tag = "VK_LWIN "
        '
        'spbLControl
        '
        Me.spbLControl.ChkLeft = 0
        Me.spbLControl.ChkTop = 40
        Me.spbLControl.Image = CType(resources.GetObject("spbLControl.Image"), System.Drawing.Image)
        Me.spbLControl.KeyCon = 162
        Me.spbLControl.Location = New System.Drawing.Point(8, 352)
        Me.spbLControl.MyTextIndent = 15
        Me.spbLControl.Name = "spbLControl"
        Me.spbLControl.Number = "Ctrl"
        Me.spbLControl.PicHeight = 40
        Me.spbLControl.PicWidth = 80
        Me.spbLControl.Size = New System.Drawing.Size(96, 64)
        Me.spbLControl.TabIndex = 50
        Me.spbLControl.Tag = "VK_LCONTROL "
        '
        'spbLShift
        '
        Me.spbLShift.ChkLeft = 0
        Me.spbLShift.ChkTop = 40
        Me.spbLShift.Image = CType(resources.GetObject("spbLShift.Image"), System.Drawing.Image)
        Me.spbLShift.KeyCon = 160
        Me.spbLShift.Location = New System.Drawing.Point(8, 280)
        Me.spbLShift.MyTextIndent = 5
        Me.spbLShift.Name = "spbLShift"
        Me.spbLShift.Number = "SHIFT"
        Me.spbLShift.PicHeight = 40
        Me.spbLShift.PicWidth = 50
        Me.spbLShift.Size = New System.Drawing.Size(96, 64)
        Me.spbLShift.TabIndex = 49
        Me.spbLShift.Tag = "VK_LSHIFT"
        '
        'spbCaps
        '
        Me.spbCaps.ChkLeft = 0
        Me.spbCaps.ChkTop = 40
        Me.spbCaps.Image = CType(resources.GetObject("spbCaps.Image"), System.Drawing.Image)
        Me.spbCaps.KeyCon = 20
        Me.spbCaps.Location = New System.Drawing.Point(8, 216)
        Me.spbCaps.MyTextIndent = 15
        Me.spbCaps.Name = "spbCaps"
        Me.spbCaps.Number = "CAPS" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "LOCK" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        Me.spbCaps.PicHeight = 40
        Me.spbCaps.PicWidth = 80
        Me.spbCaps.Size = New System.Drawing.Size(96, 64)
        Me.spbCaps.TabIndex = 48
        Me.spbCaps.Tag = "VK_CAPITAL"
        '
        'spbEnd
        '
        Me.spbEnd.ChkLeft = 0
        Me.spbEnd.ChkTop = 40
        Me.spbEnd.Image = CType(resources.GetObject("spbEnd.Image"), System.Drawing.Image)
        Me.spbEnd.KeyCon = 35
        Me.spbEnd.Location = New System.Drawing.Point(904, 144)
        Me.spbEnd.MyTextIndent = 6
        Me.spbEnd.Name = "spbEnd"
        Me.spbEnd.Number = "END"
        Me.spbEnd.PicHeight = 40
        Me.spbEnd.PicWidth = 40
        Me.spbEnd.Size = New System.Drawing.Size(48, 64)
        Me.spbEnd.TabIndex = 47
        Me.spbEnd.Tag = "VK_END"
        '
        'spbPgDn
        '
        Me.spbPgDn.ChkLeft = 0
        Me.spbPgDn.ChkTop = 40
        Me.spbPgDn.Image = CType(resources.GetObject("spbPgDn.Image"), System.Drawing.Image)
        Me.spbPgDn.KeyCon = 34
        Me.spbPgDn.Location = New System.Drawing.Point(960, 144)
        Me.spbPgDn.MyTextIndent = 6
        Me.spbPgDn.Name = "spbPgDn"
        Me.spbPgDn.Number = "PG" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "DN" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        Me.spbPgDn.PicHeight = 40
        Me.spbPgDn.PicWidth = 40
        Me.spbPgDn.Size = New System.Drawing.Size(72, 64)
        Me.spbPgDn.TabIndex = 46
        Me.spbPgDn.Tag = "VK_NEXT"
        '
        'spbDel
        '
        Me.spbDel.ChkLeft = 0
        Me.spbDel.ChkTop = 40
        Me.spbDel.Image = CType(resources.GetObject("spbDel.Image"), System.Drawing.Image)
        Me.spbDel.KeyCon = 46
        Me.spbDel.Location = New System.Drawing.Point(848, 144)
        Me.spbDel.MyTextIndent = 6
        Me.spbDel.Name = "spbDel"
        Me.spbDel.Number = "DEL"
        Me.spbDel.PicHeight = 40
        Me.spbDel.PicWidth = 40
        Me.spbDel.Size = New System.Drawing.Size(72, 64)
        Me.spbDel.TabIndex = 45
        Me.spbDel.Tag = "VK_DELETE"
        '
        'spbHome
        '
        Me.spbHome.ChkLeft = 0
        Me.spbHome.ChkTop = 40
        Me.spbHome.Image = CType(resources.GetObject("spbHome.Image"), System.Drawing.Image)
        Me.spbHome.KeyCon = 36
        Me.spbHome.Location = New System.Drawing.Point(904, 80)
        Me.spbHome.MyTextIndent = 6
        Me.spbHome.Name = "spbHome"
        Me.spbHome.Number = "HO" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "ME" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        Me.spbHome.PicHeight = 40
        Me.spbHome.PicWidth = 40
        Me.spbHome.Size = New System.Drawing.Size(48, 88)
        Me.spbHome.TabIndex = 44
        Me.spbHome.Tag = "VK_HOME"
        '
        'spbPgUp
        '
        Me.spbPgUp.ChkLeft = 0
        Me.spbPgUp.ChkTop = 40
        Me.spbPgUp.Image = CType(resources.GetObject("spbPgUp.Image"), System.Drawing.Image)
        Me.spbPgUp.KeyCon = 33
        Me.spbPgUp.Location = New System.Drawing.Point(960, 80)
        Me.spbPgUp.MyTextIndent = 6
        Me.spbPgUp.Name = "spbPgUp"
        Me.spbPgUp.Number = "PG" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "UP" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        Me.spbPgUp.PicHeight = 40
        Me.spbPgUp.PicWidth = 40
        Me.spbPgUp.Size = New System.Drawing.Size(72, 64)
        Me.spbPgUp.TabIndex = 43
        Me.spbPgUp.Tag = "VK_PRIOR "
        '
        'spbInsert
        '
        Me.spbInsert.ChkLeft = 0
        Me.spbInsert.ChkTop = 40
        Me.spbInsert.Image = CType(resources.GetObject("spbInsert.Image"), System.Drawing.Image)
        Me.spbInsert.KeyCon = 45
        Me.spbInsert.Location = New System.Drawing.Point(848, 80)
        Me.spbInsert.MyTextIndent = 6
        Me.spbInsert.Name = "spbInsert"
        Me.spbInsert.Number = "INS"
        Me.spbInsert.PicHeight = 40
        Me.spbInsert.PicWidth = 40
        Me.spbInsert.Size = New System.Drawing.Size(72, 88)
        Me.spbInsert.TabIndex = 42
        Me.spbInsert.Tag = "VK_INSERT"
        '
        'spbBackspace
        '
        Me.spbBackspace.ChkLeft = 0
        Me.spbBackspace.ChkTop = 40
        Me.spbBackspace.Image = CType(resources.GetObject("spbBackspace.Image"), System.Drawing.Image)
        Me.spbBackspace.KeyCon = 8
        Me.spbBackspace.Location = New System.Drawing.Point(744, 80)
        Me.spbBackspace.MyTextIndent = 12
        Me.spbBackspace.Name = "spbBackspace"
        Me.spbBackspace.Number = "BACKSP."
        Me.spbBackspace.PicHeight = 40
        Me.spbBackspace.PicWidth = 80
        Me.spbBackspace.Size = New System.Drawing.Size(96, 88)
        Me.spbBackspace.TabIndex = 41
        Me.spbBackspace.Tag = "VK_BACK"
        '
        'spbTab
        '
        Me.spbTab.ChkLeft = 0
        Me.spbTab.ChkTop = 40
        Me.spbTab.Image = CType(resources.GetObject("spbTab.Image"), System.Drawing.Image)
        Me.spbTab.KeyCon = 9
        Me.spbTab.Location = New System.Drawing.Point(8, 152)
        Me.spbTab.MyTextIndent = 15
        Me.spbTab.Name = "spbTab"
        Me.spbTab.Number = "TAB"
        Me.spbTab.PicHeight = 40
        Me.spbTab.PicWidth = 80
        Me.spbTab.Size = New System.Drawing.Size(96, 64)
        Me.spbTab.TabIndex = 40
        Me.spbTab.Tag = "VK_TAB"
        '
        'spbEqual
        '
        Me.spbEqual.ChkLeft = 0
        Me.spbEqual.ChkTop = 40
        Me.spbEqual.Image = CType(resources.GetObject("spbEqual.Image"), System.Drawing.Image)
        Me.spbEqual.KeyCon = 187
        Me.spbEqual.Location = New System.Drawing.Point(680, 80)
        Me.spbEqual.MyTextIndent = 6
        Me.spbEqual.Name = "spbEqual"
        Me.spbEqual.Number = "="
        Me.spbEqual.PicHeight = 40
        Me.spbEqual.PicWidth = 40
        Me.spbEqual.Size = New System.Drawing.Size(48, 88)
        Me.spbEqual.TabIndex = 39
        '
        'spbMinus
        '
        Me.spbMinus.ChkLeft = 0
        Me.spbMinus.ChkTop = 40
        Me.spbMinus.Image = CType(resources.GetObject("spbMinus.Image"), System.Drawing.Image)
        Me.spbMinus.KeyCon = 189
        Me.spbMinus.Location = New System.Drawing.Point(624, 80)
        Me.spbMinus.MyTextIndent = 6
        Me.spbMinus.Name = "spbMinus"
        Me.spbMinus.Number = "-"
        Me.spbMinus.PicHeight = 40
        Me.spbMinus.PicWidth = 40
        Me.spbMinus.Size = New System.Drawing.Size(48, 88)
        Me.spbMinus.TabIndex = 38
        '
        'spb0
        '
        Me.spb0.ChkLeft = 0
        Me.spb0.ChkTop = 40
        Me.spb0.Image = CType(resources.GetObject("spb0.Image"), System.Drawing.Image)
        Me.spb0.KeyCon = 48
        Me.spb0.Location = New System.Drawing.Point(568, 80)
        Me.spb0.MyTextIndent = 6
        Me.spb0.Name = "spb0"
        Me.spb0.Number = "0"
        Me.spb0.PicHeight = 40
        Me.spb0.PicWidth = 40
        Me.spb0.Size = New System.Drawing.Size(72, 88)
        Me.spb0.TabIndex = 37
        Me.spb0.Tag = "VK_0"
        '
        'spb9
        '
        Me.spb9.ChkLeft = 0
        Me.spb9.ChkTop = 40
        Me.spb9.Image = CType(resources.GetObject("spb9.Image"), System.Drawing.Image)
        Me.spb9.KeyCon = 57
        Me.spb9.Location = New System.Drawing.Point(512, 80)
        Me.spb9.MyTextIndent = 6
        Me.spb9.Name = "spb9"
        Me.spb9.Number = "9"
        Me.spb9.PicHeight = 40
        Me.spb9.PicWidth = 40
        Me.spb9.Size = New System.Drawing.Size(72, 88)
        Me.spb9.TabIndex = 36
        Me.spb9.Tag = "VK_9"
        '
        'spb8
        '
        Me.spb8.ChkLeft = 0
        Me.spb8.ChkTop = 40
        Me.spb8.Image = CType(resources.GetObject("spb8.Image"), System.Drawing.Image)
        Me.spb8.KeyCon = 56
        Me.spb8.Location = New System.Drawing.Point(456, 80)
        Me.spb8.MyTextIndent = 6
        Me.spb8.Name = "spb8"
        Me.spb8.Number = "8"
        Me.spb8.PicHeight = 40
        Me.spb8.PicWidth = 40
        Me.spb8.Size = New System.Drawing.Size(72, 88)
        Me.spb8.TabIndex = 35
        Me.spb8.Tag = "VK_8"
        '
        'spb7
        '
        Me.spb7.ChkLeft = 0
        Me.spb7.ChkTop = 40
        Me.spb7.Image = CType(resources.GetObject("spb7.Image"), System.Drawing.Image)
        Me.spb7.KeyCon = 55
        Me.spb7.Location = New System.Drawing.Point(400, 80)
        Me.spb7.MyTextIndent = 6
        Me.spb7.Name = "spb7"
        Me.spb7.Number = "7"
        Me.spb7.PicHeight = 40
        Me.spb7.PicWidth = 40
        Me.spb7.Size = New System.Drawing.Size(48, 88)
        Me.spb7.TabIndex = 34
        Me.spb7.Tag = "VK_7"
        '
        'spb6
        '
        Me.spb6.ChkLeft = 0
        Me.spb6.ChkTop = 40
        Me.spb6.Image = CType(resources.GetObject("spb6.Image"), System.Drawing.Image)
        Me.spb6.KeyCon = 54
        Me.spb6.Location = New System.Drawing.Point(344, 80)
        Me.spb6.MyTextIndent = 6
        Me.spb6.Name = "spb6"
        Me.spb6.Number = "6"
        Me.spb6.PicHeight = 40
        Me.spb6.PicWidth = 40
        Me.spb6.Size = New System.Drawing.Size(72, 88)
        Me.spb6.TabIndex = 33
        Me.spb6.Tag = "VK_6"
        '
        'spb5
        '
        Me.spb5.ChkLeft = 0
        Me.spb5.ChkTop = 40
        Me.spb5.Image = CType(resources.GetObject("spb5.Image"), System.Drawing.Image)
        Me.spb5.KeyCon = 53
        Me.spb5.Location = New System.Drawing.Point(288, 80)
        Me.spb5.MyTextIndent = 6
        Me.spb5.Name = "spb5"
        Me.spb5.Number = "5"
        Me.spb5.PicHeight = 40
        Me.spb5.PicWidth = 40
        Me.spb5.Size = New System.Drawing.Size(72, 88)
        Me.spb5.TabIndex = 32
        Me.spb5.Tag = "VK_5"
        '
        'spb4
        '
        Me.spb4.ChkLeft = 0
        Me.spb4.ChkTop = 40
        Me.spb4.Image = CType(resources.GetObject("spb4.Image"), System.Drawing.Image)
        Me.spb4.KeyCon = 52
        Me.spb4.Location = New System.Drawing.Point(232, 80)
        Me.spb4.MyTextIndent = 6
        Me.spb4.Name = "spb4"
        Me.spb4.Number = "4"
        Me.spb4.PicHeight = 40
        Me.spb4.PicWidth = 40
        Me.spb4.Size = New System.Drawing.Size(72, 88)
        Me.spb4.TabIndex = 31
        Me.spb4.Tag = "VK_4"
        '
        'spb3
        '
        Me.spb3.ChkLeft = 0
        Me.spb3.ChkTop = 40
        Me.spb3.Image = CType(resources.GetObject("spb3.Image"), System.Drawing.Image)
        Me.spb3.KeyCon = 51
        Me.spb3.Location = New System.Drawing.Point(176, 80)
        Me.spb3.MyTextIndent = 6
        Me.spb3.Name = "spb3"
        Me.spb3.Number = "3"
        Me.spb3.PicHeight = 40
        Me.spb3.PicWidth = 40
        Me.spb3.Size = New System.Drawing.Size(48, 88)
        Me.spb3.TabIndex = 30
        Me.spb3.Tag = "VK_3"
        '
        'spb2
        '
        Me.spb2.ChkLeft = 0
        Me.spb2.ChkTop = 40
        Me.spb2.Image = CType(resources.GetObject("spb2.Image"), System.Drawing.Image)
        Me.spb2.KeyCon = 50
        Me.spb2.Location = New System.Drawing.Point(120, 80)
        Me.spb2.MyTextIndent = 6
        Me.spb2.Name = "spb2"
        Me.spb2.Number = "2"
        Me.spb2.PicHeight = 40
        Me.spb2.PicWidth = 40
        Me.spb2.Size = New System.Drawing.Size(48, 64)
        Me.spb2.TabIndex = 29
        Me.spb2.Tag = "VK_2"
        '
        'spb1
        '
        Me.spb1.ChkLeft = 0
        Me.spb1.ChkTop = 40
        Me.spb1.Image = CType(resources.GetObject("spb1.Image"), System.Drawing.Image)
        Me.spb1.KeyCon = 49
        Me.spb1.Location = New System.Drawing.Point(64, 80)
        Me.spb1.MyTextIndent = 6
        Me.spb1.Name = "spb1"
        Me.spb1.Number = "1"
        Me.spb1.PicHeight = 40
        Me.spb1.PicWidth = 40
        Me.spb1.Size = New System.Drawing.Size(48, 64)
        Me.spb1.TabIndex = 28
        Me.spb1.Tag = "VK_1"
        '
        'spbTilde
        '
        Me.spbTilde.ChkLeft = 0
        Me.spbTilde.ChkTop = 40
        Me.spbTilde.Image = CType(resources.GetObject("spbTilde.Image"), System.Drawing.Image)
        Me.spbTilde.KeyCon = 192
        Me.spbTilde.Location = New System.Drawing.Point(8, 80)
        Me.spbTilde.MyTextIndent = 6
        Me.spbTilde.Name = "spbTilde"
        Me.spbTilde.Number = "~"
        Me.spbTilde.PicHeight = 40
        Me.spbTilde.PicWidth = 40
        Me.spbTilde.Size = New System.Drawing.Size(72, 88)
        Me.spbTilde.TabIndex = 27
        '
        'spbEsc
        '
        Me.spbEsc.ChkLeft = 0
        Me.spbEsc.ChkTop = 40
        Me.spbEsc.Image = CType(resources.GetObject("spbEsc.Image"), System.Drawing.Image)
        Me.spbEsc.KeyCon = 27
        Me.spbEsc.Location = New System.Drawing.Point(8, 8)
        Me.spbEsc.MyTextIndent = 6
        Me.spbEsc.Name = "spbEsc"
        Me.spbEsc.Number = "ESC"
        Me.spbEsc.PicHeight = 40
        Me.spbEsc.PicWidth = 40
        Me.spbEsc.Size = New System.Drawing.Size(48, 88)
        Me.spbEsc.TabIndex = 26
        Me.spbEsc.Tag = "VK_ESCAPE"
        '
        'spbScrlck
        '
        Me.spbScrlck.ChkLeft = 0
        Me.spbScrlck.ChkTop = 40
        Me.spbScrlck.Image = CType(resources.GetObject("spbScrlck.Image"), System.Drawing.Image)
        Me.spbScrlck.KeyCon = 145
        Me.spbScrlck.Location = New System.Drawing.Point(904, 8)
        Me.spbScrlck.MyTextIndent = 6
        Me.spbScrlck.Name = "spbScrlck"
        Me.spbScrlck.Number = "SCR" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "LCK" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        Me.spbScrlck.PicHeight = 40
        Me.spbScrlck.PicWidth = 40
        Me.spbScrlck.Size = New System.Drawing.Size(48, 88)
        Me.spbScrlck.TabIndex = 25
        Me.spbScrlck.Tag = "VK_SCROLL"
        '
        'spbPause
        '
        Me.spbPause.ChkLeft = 0
        Me.spbPause.ChkTop = 40
        Me.spbPause.Image = CType(resources.GetObject("spbPause.Image"), System.Drawing.Image)
        Me.spbPause.KeyCon = 19
        Me.spbPause.Location = New System.Drawing.Point(960, 8)
        Me.spbPause.MyTextIndent = 6
        Me.spbPause.Name = "spbPause"
        Me.spbPause.Number = "PAU" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "SE" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        Me.spbPause.PicHeight = 40
        Me.spbPause.PicWidth = 40
        Me.spbPause.Size = New System.Drawing.Size(72, 88)
        Me.spbPause.TabIndex = 24
        Me.spbPause.Tag = "VK_PAUSE"
        '
        'spbPrtScr
        '
        Me.spbPrtScr.ChkLeft = 0
        Me.spbPrtScr.ChkTop = 40
        Me.spbPrtScr.Image = CType(resources.GetObject("spbPrtScr.Image"), System.Drawing.Image)
        Me.spbPrtScr.KeyCon = 44
        Me.spbPrtScr.Location = New System.Drawing.Point(848, 8)
        Me.spbPrtScr.MyTextIndent = 6
        Me.spbPrtScr.Name = "spbPrtScr"
        Me.spbPrtScr.Number = "PRT" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "SCR" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        Me.spbPrtScr.PicHeight = 40
        Me.spbPrtScr.PicWidth = 40
        Me.spbPrtScr.Size = New System.Drawing.Size(72, 88)
        Me.spbPrtScr.TabIndex = 23
        Me.spbPrtScr.Tag = "VK_SNAPSHOT"
        '
        'spbF11
        '
        Me.spbF11.ChkLeft = 0
        Me.spbF11.ChkTop = 40
        Me.spbF11.Image = CType(resources.GetObject("spbF11.Image"), System.Drawing.Image)
        Me.spbF11.KeyCon = 122
        Me.spbF11.Location = New System.Drawing.Point(696, 8)
        Me.spbF11.MyTextIndent = 6
        Me.spbF11.Name = "spbF11"
        Me.spbF11.Number = "F11"
        Me.spbF11.PicHeight = 40
        Me.spbF11.PicWidth = 40
        Me.spbF11.Size = New System.Drawing.Size(48, 88)
        Me.spbF11.TabIndex = 22
        Me.spbF11.Tag = "VK_F11"
        '
        'spbF12
        '
        Me.spbF12.ChkLeft = 0
        Me.spbF12.ChkTop = 40
        Me.spbF12.Image = CType(resources.GetObject("spbF12.Image"), System.Drawing.Image)
        Me.spbF12.KeyCon = 123
        Me.spbF12.Location = New System.Drawing.Point(752, 8)
        Me.spbF12.MyTextIndent = 6
        Me.spbF12.Name = "spbF12"
        Me.spbF12.Number = "F12"
        Me.spbF12.PicHeight = 40
        Me.spbF12.PicWidth = 40
        Me.spbF12.Size = New System.Drawing.Size(72, 88)
        Me.spbF12.TabIndex = 21
        Me.spbF12.Tag = "VK_F12"
        '
        'spbF10
        '
        Me.spbF10.ChkLeft = 0
        Me.spbF10.ChkTop = 40
        Me.spbF10.Image = CType(resources.GetObject("spbF10.Image"), System.Drawing.Image)
        Me.spbF10.KeyCon = 121
        Me.spbF10.Location = New System.Drawing.Point(640, 8)
        Me.spbF10.MyTextIndent = 6
        Me.spbF10.Name = "spbF10"
        Me.spbF10.Number = "F10"
        Me.spbF10.PicHeight = 40
        Me.spbF10.PicWidth = 40
        Me.spbF10.Size = New System.Drawing.Size(72, 88)
        Me.spbF10.TabIndex = 20
        Me.spbF10.Tag = "VK_F10"
        '
        'spbF9
        '
        Me.spbF9.ChkLeft = 0
        Me.spbF9.ChkTop = 40
        Me.spbF9.Image = CType(resources.GetObject("spbF9.Image"), System.Drawing.Image)
        Me.spbF9.KeyCon = 120
        Me.spbF9.Location = New System.Drawing.Point(584, 8)
        Me.spbF9.MyTextIndent = 6
        Me.spbF9.Name = "spbF9"
        Me.spbF9.Number = "F9"
        Me.spbF9.PicHeight = 40
        Me.spbF9.PicWidth = 40
        Me.spbF9.Size = New System.Drawing.Size(72, 88)
        Me.spbF9.TabIndex = 19
        Me.spbF9.Tag = "VK_F9"
        '
        'spbF7
        '
        Me.spbF7.ChkLeft = 0
        Me.spbF7.ChkTop = 40
        Me.spbF7.Image = CType(resources.GetObject("spbF7.Image"), System.Drawing.Image)
        Me.spbF7.KeyCon = 118
        Me.spbF7.Location = New System.Drawing.Point(448, 8)
        Me.spbF7.MyTextIndent = 6
        Me.spbF7.Name = "spbF7"
        Me.spbF7.Number = "F7"
        Me.spbF7.PicHeight = 40
        Me.spbF7.PicWidth = 40
        Me.spbF7.Size = New System.Drawing.Size(48, 88)
        Me.spbF7.TabIndex = 18
        Me.spbF7.Tag = "VK_F7"
        '
        'spbF8
        '
        Me.spbF8.ChkLeft = 0
        Me.spbF8.ChkTop = 40
        Me.spbF8.Image = CType(resources.GetObject("spbF8.Image"), System.Drawing.Image)
        Me.spbF8.KeyCon = 119
        Me.spbF8.Location = New System.Drawing.Point(504, 8)
        Me.spbF8.MyTextIndent = 6
        Me.spbF8.Name = "spbF8"
        Me.spbF8.Number = "F8"
        Me.spbF8.PicHeight = 40
        Me.spbF8.PicWidth = 40
        Me.spbF8.Size = New System.Drawing.Size(48, 88)
        Me.spbF8.TabIndex = 17
        Me.spbF8.Tag = "VK_F8"
        '
        'spbF6
        '
        Me.spbF6.ChkLeft = 0
        Me.spbF6.ChkTop = 40
        Me.spbF6.Image = CType(resources.GetObject("spbF6.Image"), System.Drawing.Image)
        Me.spbF6.KeyCon = 117
        Me.spbF6.Location = New System.Drawing.Point(392, 8)
        Me.spbF6.MyTextIndent = 6
        Me.spbF6.Name = "spbF6"
        Me.spbF6.Number = "F6"
        Me.spbF6.PicHeight = 40
        Me.spbF6.PicWidth = 40
        Me.spbF6.Size = New System.Drawing.Size(72, 88)
        Me.spbF6.TabIndex = 16
        Me.spbF6.Tag = "VK_F6"
        '
        'spbF5
        '
        Me.spbF5.ChkLeft = 0
        Me.spbF5.ChkTop = 40
        Me.spbF5.Image = CType(resources.GetObject("spbF5.Image"), System.Drawing.Image)
        Me.spbF5.KeyCon = 116
        Me.spbF5.Location = New System.Drawing.Point(336, 8)
        Me.spbF5.MyTextIndent = 6
        Me.spbF5.Name = "spbF5"
        Me.spbF5.Number = "F5"
        Me.spbF5.PicHeight = 40
        Me.spbF5.PicWidth = 40
        Me.spbF5.Size = New System.Drawing.Size(72, 88)
        Me.spbF5.TabIndex = 15
        Me.spbF5.Tag = "VK_F5"
        '
        'spbF4
        '
        Me.spbF4.ChkLeft = 0
        Me.spbF4.ChkTop = 40
        Me.spbF4.Image = CType(resources.GetObject("spbF4.Image"), System.Drawing.Image)
        Me.spbF4.KeyCon = 115
        Me.spbF4.Location = New System.Drawing.Point(256, 8)
        Me.spbF4.MyTextIndent = 6
        Me.spbF4.Name = "spbF4"
        Me.spbF4.Number = "F4"
        Me.spbF4.PicHeight = 40
        Me.spbF4.PicWidth = 40
        Me.spbF4.Size = New System.Drawing.Size(48, 88)
        Me.spbF4.TabIndex = 14
        Me.spbF4.Tag = "VK_F4"
        '
        'spbF3
        '
        Me.spbF3.ChkLeft = 0
        Me.spbF3.ChkTop = 40
        Me.spbF3.Image = CType(resources.GetObject("spbF3.Image"), System.Drawing.Image)
        Me.spbF3.KeyCon = 114
        Me.spbF3.Location = New System.Drawing.Point(200, 8)
        Me.spbF3.MyTextIndent = 6
        Me.spbF3.Name = "spbF3"
        Me.spbF3.Number = "F3"
        Me.spbF3.PicHeight = 40
        Me.spbF3.PicWidth = 40
        Me.spbF3.Size = New System.Drawing.Size(72, 88)
        Me.spbF3.TabIndex = 13
        Me.spbF3.Tag = "VK_F3"
        '
        'spbF2
        '
        Me.spbF2.ChkLeft = 0
        Me.spbF2.ChkTop = 40
        Me.spbF2.Image = CType(resources.GetObject("spbF2.Image"), System.Drawing.Image)
        Me.spbF2.KeyCon = 113
        Me.spbF2.Location = New System.Drawing.Point(144, 8)
        Me.spbF2.MyTextIndent = 6
        Me.spbF2.Name = "spbF2"
        Me.spbF2.Number = "F2"
        Me.spbF2.PicHeight = 40
        Me.spbF2.PicWidth = 40
        Me.spbF2.Size = New System.Drawing.Size(72, 88)
        Me.spbF2.TabIndex = 12
        Me.spbF2.Tag = "VK_F2"
        '
        'spbF1
        '
        Me.spbF1.ChkLeft = 0
        Me.spbF1.ChkTop = 40
        Me.spbF1.Image = CType(resources.GetObject("spbF1.Image"), System.Drawing.Image)
        Me.spbF1.KeyCon = 112
        Me.spbF1.Location = New System.Drawing.Point(88, 8)
        Me.spbF1.MyTextIndent = 6
        Me.spbF1.Name = "spbF1"
        Me.spbF1.Number = "F1"
        Me.spbF1.PicHeight = 40
        Me.spbF1.PicWidth = 40
        Me.spbF1.Size = New System.Drawing.Size(72, 88)
        Me.spbF1.TabIndex = 11
        Me.spbF1.Tag = "VK_F1"
        '
        'tabKB2
        '
        Me.tabKB2.Controls.Add(Me.grpSpecial)
        Me.tabKB2.Controls.Add(Me.spbNum6)
        Me.tabKB2.Controls.Add(Me.spbNum5)
        Me.tabKB2.Controls.Add(Me.spbNum4)
        Me.tabKB2.Controls.Add(Me.spbNumPlus)
        Me.tabKB2.Controls.Add(Me.spbNumEnter)
        Me.tabKB2.Controls.Add(Me.spbNumPeriod)
        Me.tabKB2.Controls.Add(Me.spbNum0)
        Me.tabKB2.Controls.Add(Me.spbNum3)
        Me.tabKB2.Controls.Add(Me.spbNum2)
        Me.tabKB2.Controls.Add(Me.spbNum1)
        Me.tabKB2.Controls.Add(Me.spbNum9)
        Me.tabKB2.Controls.Add(Me.spbNum8)
        Me.tabKB2.Controls.Add(Me.spbNum7)
        Me.tabKB2.Controls.Add(Me.spbNumMinus)
        Me.tabKB2.Controls.Add(Me.spbNumMultiply)
        Me.tabKB2.Controls.Add(Me.spbNumDivide)
        Me.tabKB2.Controls.Add(Me.spbNumLock)
        Me.tabKB2.Location = New System.Drawing.Point(4, 22)
        Me.tabKB2.Name = "tabKB2"
        Me.tabKB2.Size = New System.Drawing.Size(1006, 633)
        Me.tabKB2.TabIndex = 2
        Me.tabKB2.Text = "Num. Keyboard and Special keys"
        '
        'grpSpecial
        '
        Me.grpSpecial.Controls.Add(Me.spbBrowSearch)
        Me.grpSpecial.Controls.Add(Me.spbVolMute)
        Me.grpSpecial.Controls.Add(Me.spbVolDown)
        Me.grpSpecial.Controls.Add(Me.spbVolUp)
        Me.grpSpecial.Controls.Add(Me.spbInternet)
        Me.grpSpecial.Controls.Add(Me.spbEmail)
        Me.grpSpecial.Location = New System.Drawing.Point(272, 16)
        Me.grpSpecial.Name = "grpSpecial"
        Me.grpSpecial.Size = New System.Drawing.Size(320, 176)
        Me.grpSpecial.TabIndex = 52
        Me.grpSpecial.TabStop = False
        Me.grpSpecial.Text = "Special Keys"
        '
        'spbBrowSearch
        '
        Me.spbBrowSearch.ChkLeft = 0
        Me.spbBrowSearch.ChkTop = 40
        Me.spbBrowSearch.Image = CType(resources.GetObject("spbBrowSearch.Image"), System.Drawing.Image)
        Me.spbBrowSearch.KeyCon = 170
        Me.spbBrowSearch.Location = New System.Drawing.Point(224, 104)
        Me.spbBrowSearch.MyTextIndent = 10
        Me.spbBrowSearch.Name = "spbBrowSearch"
        Me.spbBrowSearch.Number = "SEARCH"
        Me.spbBrowSearch.PicHeight = 40
        Me.spbBrowSearch.PicWidth = 80
        Me.spbBrowSearch.Size = New System.Drawing.Size(88, 64)
        Me.spbBrowSearch.TabIndex = 8
        Me.spbBrowSearch.Tag = "VK_BROWSER_SEARCH"
        '
        'spbVolMute
        '
        Me.spbVolMute.ChkLeft = 0
        Me.spbVolMute.ChkTop = 40
        Me.spbVolMute.Image = CType(resources.GetObject("spbVolMute.Image"), System.Drawing.Image)
        Me.spbVolMute.KeyCon = 173
        Me.spbVolMute.Location = New System.Drawing.Point(224, 24)
        Me.spbVolMute.MyTextIndent = 10
        Me.spbVolMute.Name = "spbVolMute"
        Me.spbVolMute.Number = "MUTE"
        Me.spbVolMute.PicHeight = 40
        Me.spbVolMute.PicWidth = 80
        Me.spbVolMute.Size = New System.Drawing.Size(88, 64)
        Me.spbVolMute.TabIndex = 7
        Me.spbVolMute.Tag = "VK_VOLUME_MUTE"
        '
        'spbVolDown
        '
        Me.spbVolDown.ChkLeft = 0
        Me.spbVolDown.ChkTop = 40
        Me.spbVolDown.Image = CType(resources.GetObject("spbVolDown.Image"), System.Drawing.Image)
        Me.spbVolDown.KeyCon = 174
        Me.spbVolDown.Location = New System.Drawing.Point(120, 24)
        Me.spbVolDown.MyTextIndent = 10
        Me.spbVolDown.Name = "spbVolDown"
        Me.spbVolDown.Number = "VOL -"
        Me.spbVolDown.PicHeight = 40
        Me.spbVolDown.PicWidth = 80
        Me.spbVolDown.Size = New System.Drawing.Size(88, 64)
        Me.spbVolDown.TabIndex = 6
        Me.spbVolDown.Tag = "VK_VOLUME_DOWN"
        '
        'spbVolUp
        '
        Me.spbVolUp.ChkLeft = 0
        Me.spbVolUp.ChkTop = 40
        Me.spbVolUp.Image = CType(resources.GetObject("spbVolUp.Image"), System.Drawing.Image)
        Me.spbVolUp.KeyCon = 175
        Me.spbVolUp.Location = New System.Drawing.Point(16, 24)
        Me.spbVolUp.MyTextIndent = 10
        Me.spbVolUp.Name = "spbVolUp"
        Me.spbVolUp.Number = "VOL +"
        Me.spbVolUp.PicHeight = 40
        Me.spbVolUp.PicWidth = 80
        Me.spbVolUp.Size = New System.Drawing.Size(96, 64)
        Me.spbVolUp.TabIndex = 5
        Me.spbVolUp.Tag = " VK_VOLUME_UP"
        '
        'spbInternet
        '
        Me.spbInternet.ChkLeft = 0
        Me.spbInternet.ChkTop = 40
        Me.spbInternet.Image = CType(resources.GetObject("spbInternet.Image"), System.Drawing.Image)
        Me.spbInternet.KeyCon = 172
        Me.spbInternet.Location = New System.Drawing.Point(120, 104)
        Me.spbInternet.MyTextIndent = 10
        Me.spbInternet.Name = "spbInternet"
        Me.spbInternet.Number = "WWW"
        Me.spbInternet.PicHeight = 40
        Me.spbInternet.PicWidth = 80
        Me.spbInternet.Size = New System.Drawing.Size(88, 64)
        Me.spbInternet.TabIndex = 4
        Me.spbInternet.Tag = "VK_BROWSER_HOME"
        '
        'spbEmail
        '
        Me.spbEmail.ChkLeft = 0
        Me.spbEmail.ChkTop = 40
        Me.spbEmail.Image = CType(resources.GetObject("spbEmail.Image"), System.Drawing.Image)
        Me.spbEmail.KeyCon = 180
        Me.spbEmail.Location = New System.Drawing.Point(16, 104)
        Me.spbEmail.MyTextIndent = 10
        Me.spbEmail.Name = "spbEmail"
        Me.spbEmail.Number = "EMAIL"
        Me.spbEmail.PicHeight = 40
        Me.spbEmail.PicWidth = 80
        Me.spbEmail.Size = New System.Drawing.Size(88, 64)
        Me.spbEmail.TabIndex = 3
        Me.spbEmail.Tag = "VK_LAUNCH_MAI"
        '
        'spbNum6
        '
        Me.spbNum6.ChkLeft = 0
        Me.spbNum6.ChkTop = 40
        Me.spbNum6.Image = CType(resources.GetObject("spbNum6.Image"), System.Drawing.Image)
        Me.spbNum6.KeyCon = 102
        Me.spbNum6.Location = New System.Drawing.Point(120, 144)
        Me.spbNum6.MyTextIndent = 15
        Me.spbNum6.Name = "spbNum6"
        Me.spbNum6.Number = "6"
        Me.spbNum6.PicHeight = 40
        Me.spbNum6.PicWidth = 40
        Me.spbNum6.Size = New System.Drawing.Size(48, 64)
        Me.spbNum6.TabIndex = 50
        Me.spbNum6.Tag = "VK_NUMPAD6"
        '
        'spbNum5
        '
        Me.spbNum5.ChkLeft = 0
        Me.spbNum5.ChkTop = 40
        Me.spbNum5.Image = CType(resources.GetObject("spbNum5.Image"), System.Drawing.Image)
        Me.spbNum5.KeyCon = 101
        Me.spbNum5.Location = New System.Drawing.Point(64, 144)
        Me.spbNum5.MyTextIndent = 15
        Me.spbNum5.Name = "spbNum5"
        Me.spbNum5.Number = "5"
        Me.spbNum5.PicHeight = 40
        Me.spbNum5.PicWidth = 40
        Me.spbNum5.Size = New System.Drawing.Size(48, 64)
        Me.spbNum5.TabIndex = 49
        Me.spbNum5.Tag = "VK_NUMPAD5"
        '
        'spbNum4
        '
        Me.spbNum4.ChkLeft = 0
        Me.spbNum4.ChkTop = 40
        Me.spbNum4.Image = CType(resources.GetObject("spbNum4.Image"), System.Drawing.Image)
        Me.spbNum4.KeyCon = 100
        Me.spbNum4.Location = New System.Drawing.Point(8, 144)
        Me.spbNum4.MyTextIndent = 15
        Me.spbNum4.Name = "spbNum4"
        Me.spbNum4.Number = "4"
        Me.spbNum4.PicHeight = 40
        Me.spbNum4.PicWidth = 40
        Me.spbNum4.Size = New System.Drawing.Size(48, 64)
        Me.spbNum4.TabIndex = 48
        Me.spbNum4.Tag = "VK_NUMPAD4"
        '
        'spbNumPlus
        '
        Me.spbNumPlus.ChkLeft = 0
        Me.spbNumPlus.ChkTop = 104
        Me.spbNumPlus.Image = CType(resources.GetObject("spbNumPlus.Image"), System.Drawing.Image)
        Me.spbNumPlus.KeyCon = 107
        Me.spbNumPlus.Location = New System.Drawing.Point(176, 80)
        Me.spbNumPlus.MyTextIndent = 15
        Me.spbNumPlus.Name = "spbNumPlus"
        Me.spbNumPlus.Number = "+"
        Me.spbNumPlus.PicHeight = 100
        Me.spbNumPlus.PicWidth = 40
        Me.spbNumPlus.Size = New System.Drawing.Size(56, 120)
        Me.spbNumPlus.TabIndex = 47
        Me.spbNumPlus.Tag = "VK_ADD "
        '
        'spbNumEnter
        '
        Me.spbNumEnter.ChkLeft = 0
        Me.spbNumEnter.ChkTop = 112
        Me.spbNumEnter.Image = CType(resources.GetObject("spbNumEnter.Image"), System.Drawing.Image)
        Me.spbNumEnter.KeyCon = 13
        Me.spbNumEnter.Location = New System.Drawing.Point(176, 208)
        Me.spbNumEnter.MyTextIndent = 5
        Me.spbNumEnter.Name = "spbNumEnter"
        Me.spbNumEnter.Number = "Enter"
        Me.spbNumEnter.PicHeight = 100
        Me.spbNumEnter.PicWidth = 40
        Me.spbNumEnter.Size = New System.Drawing.Size(48, 136)
        Me.spbNumEnter.TabIndex = 46
        Me.spbNumEnter.Tag = "VK_ENTER"
        '
        'spbNumPeriod
        '
        Me.spbNumPeriod.ChkLeft = 0
        Me.spbNumPeriod.ChkTop = 40
        Me.spbNumPeriod.Image = CType(resources.GetObject("spbNumPeriod.Image"), System.Drawing.Image)
        Me.spbNumPeriod.KeyCon = 110
        Me.spbNumPeriod.Location = New System.Drawing.Point(120, 280)
        Me.spbNumPeriod.MyTextIndent = 15
        Me.spbNumPeriod.Name = "spbNumPeriod"
        Me.spbNumPeriod.Number = "."
        Me.spbNumPeriod.PicHeight = 40
        Me.spbNumPeriod.PicWidth = 40
        Me.spbNumPeriod.Size = New System.Drawing.Size(48, 64)
        Me.spbNumPeriod.TabIndex = 45
        Me.spbNumPeriod.Tag = "VK_DECIMAL"
        '
        'spbNum0
        '
        Me.spbNum0.ChkLeft = 0
        Me.spbNum0.ChkTop = 40
        Me.spbNum0.Image = CType(resources.GetObject("spbNum0.Image"), System.Drawing.Image)
        Me.spbNum0.KeyCon = 96
        Me.spbNum0.Location = New System.Drawing.Point(8, 280)
        Me.spbNum0.MyTextIndent = 15
        Me.spbNum0.Name = "spbNum0"
        Me.spbNum0.Number = "0"
        Me.spbNum0.PicHeight = 40
        Me.spbNum0.PicWidth = 100
        Me.spbNum0.Size = New System.Drawing.Size(112, 64)
        Me.spbNum0.TabIndex = 43
        Me.spbNum0.Tag = "VK_NUMPAD0"
        '
        'spbNum3
        '
        Me.spbNum3.ChkLeft = 0
        Me.spbNum3.ChkTop = 40
        Me.spbNum3.Image = CType(resources.GetObject("spbNum3.Image"), System.Drawing.Image)
        Me.spbNum3.KeyCon = 99
        Me.spbNum3.Location = New System.Drawing.Point(120, 208)
        Me.spbNum3.MyTextIndent = 15
        Me.spbNum3.Name = "spbNum3"
        Me.spbNum3.Number = "3"
        Me.spbNum3.PicHeight = 40
        Me.spbNum3.PicWidth = 40
        Me.spbNum3.Size = New System.Drawing.Size(48, 112)
        Me.spbNum3.TabIndex = 41
        Me.spbNum3.Tag = "VK_NUMPAD3"
        '
        'spbNum2
        '
        Me.spbNum2.ChkLeft = 0
        Me.spbNum2.ChkTop = 40
        Me.spbNum2.Image = CType(resources.GetObject("spbNum2.Image"), System.Drawing.Image)
        Me.spbNum2.KeyCon = 98
        Me.spbNum2.Location = New System.Drawing.Point(64, 208)
        Me.spbNum2.MyTextIndent = 15
        Me.spbNum2.Name = "spbNum2"
        Me.spbNum2.Number = "2"
        Me.spbNum2.PicHeight = 40
        Me.spbNum2.PicWidth = 40
        Me.spbNum2.Size = New System.Drawing.Size(48, 112)
        Me.spbNum2.TabIndex = 40
        Me.spbNum2.Tag = "VK_NUMPAD2"
        '
        'spbNum1
        '
        Me.spbNum1.ChkLeft = 0
        Me.spbNum1.ChkTop = 40
        Me.spbNum1.Image = CType(resources.GetObject("spbNum1.Image"), System.Drawing.Image)
        Me.spbNum1.KeyCon = 97
        Me.spbNum1.Location = New System.Drawing.Point(8, 208)
        Me.spbNum1.MyTextIndent = 15
        Me.spbNum1.Name = "spbNum1"
        Me.spbNum1.Number = "1"
        Me.spbNum1.PicHeight = 40
        Me.spbNum1.PicWidth = 40
        Me.spbNum1.Size = New System.Drawing.Size(48, 112)
        Me.spbNum1.TabIndex = 39
        Me.spbNum1.Tag = "VK_NUMPAD1"
        '
        'spbNum9
        '
        Me.spbNum9.ChkLeft = 0
        Me.spbNum9.ChkTop = 40
        Me.spbNum9.Image = CType(resources.GetObject("spbNum9.Image"), System.Drawing.Image)
        Me.spbNum9.KeyCon = 105
        Me.spbNum9.Location = New System.Drawing.Point(120, 80)
        Me.spbNum9.MyTextIndent = 15
        Me.spbNum9.Name = "spbNum9"
        Me.spbNum9.Number = "9"
        Me.spbNum9.PicHeight = 40
        Me.spbNum9.PicWidth = 40
        Me.spbNum9.Size = New System.Drawing.Size(48, 88)
        Me.spbNum9.TabIndex = 37
        Me.spbNum9.Tag = "VK_NUMPAD9"
        '
        'spbNum8
        '
        Me.spbNum8.ChkLeft = 0
        Me.spbNum8.ChkTop = 40
        Me.spbNum8.Image = CType(resources.GetObject("spbNum8.Image"), System.Drawing.Image)
        Me.spbNum8.KeyCon = 104
        Me.spbNum8.Location = New System.Drawing.Point(64, 80)
        Me.spbNum8.MyTextIndent = 15
        Me.spbNum8.Name = "spbNum8"
        Me.spbNum8.Number = "8"
        Me.spbNum8.PicHeight = 40
        Me.spbNum8.PicWidth = 40
        Me.spbNum8.Size = New System.Drawing.Size(48, 88)
        Me.spbNum8.TabIndex = 36
        Me.spbNum8.Tag = "VK_NUMPAD8"
        '
        'spbNum7
        '
        Me.spbNum7.ChkLeft = 0
        Me.spbNum7.ChkTop = 40
        Me.spbNum7.Image = CType(resources.GetObject("spbNum7.Image"), System.Drawing.Image)
        Me.spbNum7.KeyCon = 103
        Me.spbNum7.Location = New System.Drawing.Point(8, 80)
        Me.spbNum7.MyTextIndent = 15
        Me.spbNum7.Name = "spbNum7"
        Me.spbNum7.Number = "7"
        Me.spbNum7.PicHeight = 40
        Me.spbNum7.PicWidth = 40
        Me.spbNum7.Size = New System.Drawing.Size(48, 88)
        Me.spbNum7.TabIndex = 35
        Me.spbNum7.Tag = "VK_NUMPAD7"
        '
        'spbNumMinus
        '
        Me.spbNumMinus.ChkLeft = 0
        Me.spbNumMinus.ChkTop = 40
        Me.spbNumMinus.Image = CType(resources.GetObject("spbNumMinus.Image"), System.Drawing.Image)
        Me.spbNumMinus.KeyCon = 109
        Me.spbNumMinus.Location = New System.Drawing.Point(176, 8)
        Me.spbNumMinus.MyTextIndent = 15
        Me.spbNumMinus.Name = "spbNumMinus"
        Me.spbNumMinus.Number = "-"
        Me.spbNumMinus.PicHeight = 40
        Me.spbNumMinus.PicWidth = 40
        Me.spbNumMinus.Size = New System.Drawing.Size(48, 88)
        Me.spbNumMinus.TabIndex = 34
        Me.spbNumMinus.Tag = "VK_SUBTRACT"
        '
        'spbNumMultiply
        '
        Me.spbNumMultiply.ChkLeft = 0
        Me.spbNumMultiply.ChkTop = 40
        Me.spbNumMultiply.Image = CType(resources.GetObject("spbNumMultiply.Image"), System.Drawing.Image)
        Me.spbNumMultiply.KeyCon = 106
        Me.spbNumMultiply.Location = New System.Drawing.Point(120, 8)
        Me.spbNumMultiply.MyTextIndent = 15
        Me.spbNumMultiply.Name = "spbNumMultiply"
        Me.spbNumMultiply.Number = "*"
        Me.spbNumMultiply.PicHeight = 40
        Me.spbNumMultiply.PicWidth = 40
        Me.spbNumMultiply.Size = New System.Drawing.Size(48, 88)
        Me.spbNumMultiply.TabIndex = 33
        Me.spbNumMultiply.Tag = "VK_MULTIPLY"
        '
        'spbNumDivide
        '
        Me.spbNumDivide.ChkLeft = 0
        Me.spbNumDivide.ChkTop = 40
        Me.spbNumDivide.Image = CType(resources.GetObject("spbNumDivide.Image"), System.Drawing.Image)
        Me.spbNumDivide.KeyCon = 111
        Me.spbNumDivide.Location = New System.Drawing.Point(64, 8)
        Me.spbNumDivide.MyTextIndent = 15
        Me.spbNumDivide.Name = "spbNumDivide"
        Me.spbNumDivide.Number = "/"
        Me.spbNumDivide.PicHeight = 40
        Me.spbNumDivide.PicWidth = 40
        Me.spbNumDivide.Size = New System.Drawing.Size(48, 88)
        Me.spbNumDivide.TabIndex = 32
        Me.spbNumDivide.Tag = "VK_DIVIDE"
        '
        'spbNumLock
        '
        Me.spbNumLock.ChkLeft = 0
        Me.spbNumLock.ChkTop = 40
        Me.spbNumLock.Image = CType(resources.GetObject("spbNumLock.Image"), System.Drawing.Image)
        Me.spbNumLock.KeyCon = 144
        Me.spbNumLock.Location = New System.Drawing.Point(8, 8)
        Me.spbNumLock.MyTextIndent = 4
        Me.spbNumLock.Name = "spbNumLock"
        Me.spbNumLock.Number = "Num" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Lock" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        Me.spbNumLock.PicHeight = 40
        Me.spbNumLock.PicWidth = 40
        Me.spbNumLock.Size = New System.Drawing.Size(48, 88)
        Me.spbNumLock.TabIndex = 31
        Me.spbNumLock.Tag = "VK_NUMLOCK"
        '
        'ImageList1
        '
        Me.ImageList1.ColorDepth = System.Windows.Forms.ColorDepth.Depth8Bit
        Me.ImageList1.ImageSize = New System.Drawing.Size(32, 32)
        Me.ImageList1.TransparentColor = System.Drawing.Color.Transparent
        '
        'ErrorProvider1
        '
        Me.ErrorProvider1.ContainerControl = Me
        '
        'ToolStrip1
        '
        Me.ToolStrip1.BackColor = System.Drawing.SystemColors.Control
        Me.ToolStrip1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.TSBStart, Me.ToolStripSeparator6, Me.tsChangeRes, Me.ToolStripSeparator1, Me.TSBLogo, Me.ToolStripSeparator2, Me.tsBuyShareIt, Me.ToolStripSeparator4, Me.TSBPro, Me.ToolStripSeparator5, Me.tsMailBug})
        Me.ToolStrip1.Location = New System.Drawing.Point(0, 24)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.Size = New System.Drawing.Size(1014, 51)
        Me.ToolStrip1.TabIndex = 10
        '
        'TSBStart
        '
        Me.TSBStart.Image = CType(resources.GetObject("TSBStart.Image"), System.Drawing.Image)
        Me.TSBStart.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.TSBStart.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSBStart.Name = "TSBStart"
        Me.TSBStart.Size = New System.Drawing.Size(133, 48)
        Me.TSBStart.Text = "Start BasicMouse"
        '
        'ToolStripSeparator6
        '
        Me.ToolStripSeparator6.Name = "ToolStripSeparator6"
        Me.ToolStripSeparator6.Size = New System.Drawing.Size(6, 51)
        '
        'tsChangeRes
        '
        Me.tsChangeRes.Image = CType(resources.GetObject("tsChangeRes.Image"), System.Drawing.Image)
        Me.tsChangeRes.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.tsChangeRes.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsChangeRes.Name = "tsChangeRes"
        Me.tsChangeRes.Size = New System.Drawing.Size(143, 48)
        Me.tsChangeRes.Text = "Change Resolution"
        Me.tsChangeRes.ToolTipText = "While BasicMouse is active you can use the short-cut combination CTRL-ALT-SHIFT-R" & _
            " to change to the 'standard' resolution!"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(6, 51)
        '
        'TSBLogo
        '
        Me.TSBLogo.Image = CType(resources.GetObject("TSBLogo.Image"), System.Drawing.Image)
        Me.TSBLogo.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.TSBLogo.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSBLogo.Name = "TSBLogo"
        Me.TSBLogo.Size = New System.Drawing.Size(114, 48)
        Me.TSBLogo.Text = "Change Logo"
        Me.TSBLogo.ToolTipText = "Add your own logo"
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(6, 51)
        '
        'tsBuyShareIt
        '
        Me.tsBuyShareIt.Image = CType(resources.GetObject("tsBuyShareIt.Image"), System.Drawing.Image)
        Me.tsBuyShareIt.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.tsBuyShareIt.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsBuyShareIt.Name = "tsBuyShareIt"
        Me.tsBuyShareIt.Size = New System.Drawing.Size(101, 48)
        Me.tsBuyShareIt.Text = "Buy Online"
        Me.tsBuyShareIt.ToolTipText = "Buy your Pro key Online (instant delivery!)"
        '
        'ToolStripSeparator4
        '
        Me.ToolStripSeparator4.Name = "ToolStripSeparator4"
        Me.ToolStripSeparator4.Size = New System.Drawing.Size(6, 51)
        '
        'TSBPro
        '
        Me.TSBPro.Image = CType(resources.GetObject("TSBPro.Image"), System.Drawing.Image)
        Me.TSBPro.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.TSBPro.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSBPro.Name = "TSBPro"
        Me.TSBPro.Size = New System.Drawing.Size(150, 48)
        Me.TSBPro.Text = "Activate Full Version"
        Me.TSBPro.ToolTipText = "Enter your registration key"
        '
        'ToolStripSeparator5
        '
        Me.ToolStripSeparator5.Name = "ToolStripSeparator5"
        Me.ToolStripSeparator5.Size = New System.Drawing.Size(6, 51)
        '
        'tsMailBug
        '
        Me.tsMailBug.Image = CType(resources.GetObject("tsMailBug.Image"), System.Drawing.Image)
        Me.tsMailBug.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.tsMailBug.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsMailBug.Name = "tsMailBug"
        Me.tsMailBug.Size = New System.Drawing.Size(105, 48)
        Me.tsMailBug.Text = "Bug Report!"
        '
        'MenuStrip1
        '
        Me.MenuStrip1.BackColor = System.Drawing.SystemColors.Control
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsHelp})
        Me.MenuStrip1.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.MenuStrip1.Size = New System.Drawing.Size(1014, 24)
        Me.MenuStrip1.TabIndex = 11
        Me.MenuStrip1.Text = "MenuStrip1"
        '
        'tsHelp
        '
        Me.tsHelp.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.HelpToolStripMenuItem, Me.ShowTipOnStartupToolStripMenuItem, Me.ShowWizardOnStartupToolStripMenuItem})
        Me.tsHelp.Name = "tsHelp"
        Me.tsHelp.Size = New System.Drawing.Size(44, 20)
        Me.tsHelp.Text = "Help"
        '
        'HelpToolStripMenuItem
        '
        Me.HelpToolStripMenuItem.Name = "HelpToolStripMenuItem"
        Me.HelpToolStripMenuItem.Size = New System.Drawing.Size(197, 22)
        Me.HelpToolStripMenuItem.Text = "Help"
        '
        'ShowTipOnStartupToolStripMenuItem
        '
        Me.ShowTipOnStartupToolStripMenuItem.CheckOnClick = True
        Me.ShowTipOnStartupToolStripMenuItem.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.ShowTipOnStartupToolStripMenuItem.Name = "ShowTipOnStartupToolStripMenuItem"
        Me.ShowTipOnStartupToolStripMenuItem.Size = New System.Drawing.Size(197, 22)
        Me.ShowTipOnStartupToolStripMenuItem.Text = "Show tip on startup"
        '
        'ShowWizardOnStartupToolStripMenuItem
        '
        Me.ShowWizardOnStartupToolStripMenuItem.CheckOnClick = True
        Me.ShowWizardOnStartupToolStripMenuItem.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.ShowWizardOnStartupToolStripMenuItem.Name = "ShowWizardOnStartupToolStripMenuItem"
        Me.ShowWizardOnStartupToolStripMenuItem.Size = New System.Drawing.Size(197, 22)
        Me.ShowWizardOnStartupToolStripMenuItem.Text = "Show wizard on startup"
        '
        'splitMain
        '
        Me.splitMain.BackColor = System.Drawing.SystemColors.Control
        Me.splitMain.Dock = System.Windows.Forms.DockStyle.Fill
        Me.splitMain.FixedPanel = System.Windows.Forms.FixedPanel.Panel1
        Me.splitMain.Location = New System.Drawing.Point(0, 0)
        Me.splitMain.Name = "splitMain"
        Me.splitMain.Orientation = System.Windows.Forms.Orientation.Horizontal
        '
        'splitMain.Panel1
        '
        Me.splitMain.Panel1.BackColor = System.Drawing.SystemColors.Control
        Me.splitMain.Panel1.Controls.Add(Me.ToolStrip1)
        Me.splitMain.Panel1.Controls.Add(Me.MenuStrip1)
        '
        'splitMain.Panel2
        '
        Me.splitMain.Panel2.BackColor = System.Drawing.SystemColors.Control
        Me.splitMain.Panel2.Controls.Add(Me.TabControl1)
        Me.splitMain.Size = New System.Drawing.Size(1014, 738)
        Me.splitMain.SplitterDistance = 75
        Me.splitMain.TabIndex = 12
        '
        'OpenFileDialog1
        '
        Me.OpenFileDialog1.FileName = "OpenFileDialog1"
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.chkStartMenu)
        Me.GroupBox3.Controls.Add(Me.ChkTaskMan)
        Me.GroupBox3.Controls.Add(Me.chkSCKActive)
        Me.GroupBox3.Location = New System.Drawing.Point(335, 318)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(145, 104)
        Me.GroupBox3.TabIndex = 27
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "Security Settings"
        '
        'ChkTaskMan
        '
        Me.ChkTaskMan.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ChkTaskMan.Location = New System.Drawing.Point(6, 49)
        Me.ChkTaskMan.Name = "ChkTaskMan"
        Me.ChkTaskMan.Size = New System.Drawing.Size(136, 32)
        Me.ChkTaskMan.TabIndex = 27
        Me.ChkTaskMan.Tag = ""
        Me.ChkTaskMan.Text = "Disable Task Manager"
        Me.ToolTip1.SetToolTip(Me.ChkTaskMan, "Requires a restart!")
        '
        'chkStartMenu
        '
        Me.chkStartMenu.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkStartMenu.Location = New System.Drawing.Point(6, 72)
        Me.chkStartMenu.Name = "chkStartMenu"
        Me.chkStartMenu.Size = New System.Drawing.Size(136, 32)
        Me.chkStartMenu.TabIndex = 28
        Me.chkStartMenu.Tag = ""
        Me.chkStartMenu.Text = "Disable Start Menu"
        Me.ToolTip1.SetToolTip(Me.chkStartMenu, "Hide the Start Menu")
        '
        'frmBasicMouse
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(1014, 738)
        Me.ControlBox = False
        Me.Controls.Add(Me.splitMain)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.Fixed3D
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MainMenuStrip = Me.MenuStrip1
        Me.MaximizeBox = False
        Me.Name = "frmBasicMouse"
        Me.Text = "Valrolio BasicMouse and BasicBoard Shareware Version"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GrpSettings.ResumeLayout(False)
        Me.GrpSettings.PerformLayout()
        Me.grpMouseArea.ResumeLayout(False)
        Me.TabControl1.ResumeLayout(False)
        Me.Basic.ResumeLayout(False)
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.GrpLicInfo.ResumeLayout(False)
        Me.GroupBox1.ResumeLayout(False)
        CType(Me.picMouse, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picAfbProg, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tabKB1.ResumeLayout(False)
        Me.tabKB2.ResumeLayout(False)
        Me.grpSpecial.ResumeLayout(False)
        CType(Me.ErrorProvider1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        Me.splitMain.Panel1.ResumeLayout(False)
        Me.splitMain.Panel1.PerformLayout()
        Me.splitMain.Panel2.ResumeLayout(False)
        Me.splitMain.ResumeLayout(False)
        Me.GroupBox3.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
#End Region


End Class
