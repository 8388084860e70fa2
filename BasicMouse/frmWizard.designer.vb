Partial Class frmWizard
    Inherits System.Windows.Forms.Form

    Friend WithEvents WizardTemplate2 As GNWizardFrameWork.WizardTemplate
    Friend WithEvents WizStartPage As GNWizardFrameWork.WizardPage
    Friend WithEvents WizConfigurationPage As GNWizardFrameWork.WizardPage
    Friend WithEvents WizFinishPage As GNWizardFrameWork.WizardPage
    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents lblProceed As System.Windows.Forms.Label
    Friend WithEvents WizardPage1 As GNWizardFrameWork.WizardPage
    Friend WithEvents WizardPage2 As GNWizardFrameWork.WizardPage
    Friend WithEvents WizardPage3 As GNWizardFrameWork.WizardPage
    Friend WithEvents WizardPage4 As GNWizardFrameWork.WizardPage
    Friend WithEvents WizardPage5 As GNWizardFrameWork.WizardPage
    Friend WithEvents WizardPage6 As GNWizardFrameWork.WizardPage
    Friend WithEvents WizardPage7 As GNWizardFrameWork.WizardPage
    Friend WithEvents WizardPage8 As GNWizardFrameWork.WizardPage
    Friend WithEvents WizardPage9 As GNWizardFrameWork.WizardPage
    Friend WithEvents WizardPage10 As GNWizardFrameWork.WizardPage
    Friend WithEvents WizardPage11 As GNWizardFrameWork.WizardPage
    Friend WithEvents WizardPage12 As GNWizardFrameWork.WizardPage
    Friend WithEvents WizardPage13 As GNWizardFrameWork.WizardPage
    Friend WithEvents chkBasic As DevExpress.XtraEditors.CheckButton
    Friend WithEvents chkAdvanced As DevExpress.XtraEditors.CheckButton
    Friend WithEvents LabelControl1 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents PanelControl2 As DevExpress.XtraEditors.PanelControl
    Friend WithEvents PanelControl1 As DevExpress.XtraEditors.PanelControl
    Friend WithEvents LabelControl2 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtPass1 As DevExpress.XtraEditors.TextEdit
    Friend WithEvents DxErrorProvider1 As DevExpress.XtraEditors.DXErrorProvider.DXErrorProvider
    Friend WithEvents DxValidationProvider1 As DevExpress.XtraEditors.DXErrorProvider.DXValidationProvider
    Friend WithEvents PersistentRepository1 As DevExpress.XtraEditors.Repository.PersistentRepository
    Friend WithEvents RepositoryItemTextEdit1 As DevExpress.XtraEditors.Repository.RepositoryItemTextEdit
    Friend WithEvents txtPass2 As DevExpress.XtraEditors.TextEdit
    Friend WithEvents DxValidationProvider2 As DevExpress.XtraEditors.DXErrorProvider.DXValidationProvider
    Friend WithEvents HelpProvider1 As System.Windows.Forms.HelpProvider
    Friend WithEvents LabelControl3 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lblcFinish As DevExpress.XtraEditors.LabelControl
    Friend WithEvents chkShowWizard As System.Windows.Forms.CheckBox
    Friend WithEvents Label3 As System.Windows.Forms.Label

    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim SuperToolTip1 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipTitleItem1 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim ToolTipItem1 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim ToolTipSeparatorItem1 As DevExpress.Utils.ToolTipSeparatorItem = New DevExpress.Utils.ToolTipSeparatorItem()
        Dim ToolTipTitleItem2 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim ConditionValidationRule1 As DevExpress.XtraEditors.DXErrorProvider.ConditionValidationRule = New DevExpress.XtraEditors.DXErrorProvider.ConditionValidationRule()
        Dim CompareAgainstControlValidationRule1 As DevExpress.XtraEditors.DXErrorProvider.CompareAgainstControlValidationRule = New DevExpress.XtraEditors.DXErrorProvider.CompareAgainstControlValidationRule()
        Dim SuperToolTip2 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipTitleItem3 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim ToolTipItem2 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim ToolTipSeparatorItem2 As DevExpress.Utils.ToolTipSeparatorItem = New DevExpress.Utils.ToolTipSeparatorItem()
        Dim ToolTipTitleItem4 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim ConditionValidationRule2 As DevExpress.XtraEditors.DXErrorProvider.ConditionValidationRule = New DevExpress.XtraEditors.DXErrorProvider.ConditionValidationRule()
        Dim CompareAgainstControlValidationRule2 As DevExpress.XtraEditors.DXErrorProvider.CompareAgainstControlValidationRule = New DevExpress.XtraEditors.DXErrorProvider.CompareAgainstControlValidationRule()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmWizard))
        Dim SuperToolTip3 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipTitleItem5 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim ToolTipItem3 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim ToolTipSeparatorItem3 As DevExpress.Utils.ToolTipSeparatorItem = New DevExpress.Utils.ToolTipSeparatorItem()
        Dim ToolTipTitleItem6 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim SuperToolTip4 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipTitleItem7 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim ToolTipItem4 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim ToolTipSeparatorItem4 As DevExpress.Utils.ToolTipSeparatorItem = New DevExpress.Utils.ToolTipSeparatorItem()
        Dim ToolTipTitleItem8 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Me.txtPass1 = New DevExpress.XtraEditors.TextEdit()
        Me.txtPass2 = New DevExpress.XtraEditors.TextEdit()
        Me.WizardTemplate2 = New GNWizardFrameWork.WizardTemplate()
        Me.WizFinishPage = New GNWizardFrameWork.WizardPage()
        Me.lblcFinish = New DevExpress.XtraEditors.LabelControl()
        Me.WizStartPage = New GNWizardFrameWork.WizardPage()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.lblProceed = New System.Windows.Forms.Label()
        Me.WizConfigurationPage = New GNWizardFrameWork.WizardPage()
        Me.PanelControl2 = New DevExpress.XtraEditors.PanelControl()
        Me.LabelControl3 = New DevExpress.XtraEditors.LabelControl()
        Me.chkAdvanced = New DevExpress.XtraEditors.CheckButton()
        Me.PanelControl1 = New DevExpress.XtraEditors.PanelControl()
        Me.LabelControl2 = New DevExpress.XtraEditors.LabelControl()
        Me.chkBasic = New DevExpress.XtraEditors.CheckButton()
        Me.LabelControl1 = New DevExpress.XtraEditors.LabelControl()
        Me.WizardPage1 = New GNWizardFrameWork.WizardPage()
        Me.WizardPage2 = New GNWizardFrameWork.WizardPage()
        Me.WizardPage3 = New GNWizardFrameWork.WizardPage()
        Me.WizardPage4 = New GNWizardFrameWork.WizardPage()
        Me.WizardPage5 = New GNWizardFrameWork.WizardPage()
        Me.WizardPage6 = New GNWizardFrameWork.WizardPage()
        Me.WizardPage7 = New GNWizardFrameWork.WizardPage()
        Me.WizardPage8 = New GNWizardFrameWork.WizardPage()
        Me.WizardPage9 = New GNWizardFrameWork.WizardPage()
        Me.WizardPage10 = New GNWizardFrameWork.WizardPage()
        Me.WizardPage11 = New GNWizardFrameWork.WizardPage()
        Me.WizardPage12 = New GNWizardFrameWork.WizardPage()
        Me.WizardPage13 = New GNWizardFrameWork.WizardPage()
        Me.DxErrorProvider1 = New DevExpress.XtraEditors.DXErrorProvider.DXErrorProvider(Me.components)
        Me.DxValidationProvider1 = New DevExpress.XtraEditors.DXErrorProvider.DXValidationProvider(Me.components)
        Me.PersistentRepository1 = New DevExpress.XtraEditors.Repository.PersistentRepository(Me.components)
        Me.RepositoryItemTextEdit1 = New DevExpress.XtraEditors.Repository.RepositoryItemTextEdit()
        Me.DxValidationProvider2 = New DevExpress.XtraEditors.DXErrorProvider.DXValidationProvider(Me.components)
        Me.HelpProvider1 = New System.Windows.Forms.HelpProvider()
        Me.chkShowWizard = New System.Windows.Forms.CheckBox()
        CType(Me.txtPass1.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtPass2.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.WizardTemplate2.SuspendLayout()
        Me.WizFinishPage.SuspendLayout()
        Me.WizStartPage.SuspendLayout()
        Me.WizConfigurationPage.SuspendLayout()
        CType(Me.PanelControl2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelControl2.SuspendLayout()
        CType(Me.PanelControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelControl1.SuspendLayout()
        CType(Me.DxErrorProvider1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DxValidationProvider1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemTextEdit1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DxValidationProvider2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'txtPass1
        '
        Me.txtPass1.EditValue = ""
        Me.HelpProvider1.SetHelpString(Me.txtPass1, "Case sensitive!")
        Me.txtPass1.Location = New System.Drawing.Point(167, 28)
        Me.txtPass1.Name = "txtPass1"
        Me.txtPass1.Properties.Appearance.ForeColor = System.Drawing.Color.Black
        Me.txtPass1.Properties.Appearance.Options.UseForeColor = True
        Me.txtPass1.Properties.PasswordChar = "*"c
        Me.HelpProvider1.SetShowHelp(Me.txtPass1, True)
        Me.txtPass1.Size = New System.Drawing.Size(100, 20)
        ToolTipTitleItem1.Text = "Enter your BasicMouse Exit Password here!"
        ToolTipItem1.LeftIndent = 6
        ToolTipItem1.Text = "The only way to exit BasicMouse is by entering the exit password, this way you prevent users from exiting the program and taking control of your computer!"
        ToolTipTitleItem2.LeftIndent = 6
        ToolTipTitleItem2.Text = "Please beware the exit password is case sensitive!"
        SuperToolTip1.Items.Add(ToolTipTitleItem1)
        SuperToolTip1.Items.Add(ToolTipItem1)
        SuperToolTip1.Items.Add(ToolTipSeparatorItem1)
        SuperToolTip1.Items.Add(ToolTipTitleItem2)
        Me.txtPass1.SuperTip = SuperToolTip1
        Me.txtPass1.TabIndex = 10
        ConditionValidationRule1.ErrorText = "Your password has to be 6 characters or more and it must contain at least one letter!"
        Me.DxValidationProvider2.SetValidationRule(Me.txtPass1, ConditionValidationRule1)
        CompareAgainstControlValidationRule1.CompareControlOperator = DevExpress.XtraEditors.DXErrorProvider.CompareControlOperator.Equals
        CompareAgainstControlValidationRule1.Control = Me.txtPass2
        CompareAgainstControlValidationRule1.ErrorText = "Your input doesn't match, please reenter the passwords!"
        Me.DxValidationProvider1.SetValidationRule(Me.txtPass1, CompareAgainstControlValidationRule1)
        '
        'txtPass2
        '
        Me.txtPass2.EditValue = ""
        Me.HelpProvider1.SetHelpString(Me.txtPass2, "Case sensitive!")
        Me.txtPass2.Location = New System.Drawing.Point(167, 53)
        Me.txtPass2.Name = "txtPass2"
        Me.txtPass2.Properties.Appearance.ForeColor = System.Drawing.Color.Black
        Me.txtPass2.Properties.Appearance.Options.UseForeColor = True
        Me.txtPass2.Properties.PasswordChar = "*"c
        Me.txtPass2.Properties.ValidateOnEnterKey = True
        Me.HelpProvider1.SetShowHelp(Me.txtPass2, True)
        Me.txtPass2.Size = New System.Drawing.Size(100, 20)
        ToolTipTitleItem3.Text = "Enter your BasicMouse Exit Password here!"
        ToolTipItem2.LeftIndent = 6
        ToolTipItem2.Text = "The only way to exit BasicMouse is by entering the exit password, this way you prevent users from exiting the program and taking control of your computer!"
        ToolTipTitleItem4.LeftIndent = 6
        ToolTipTitleItem4.Text = "Please beware the exit password is case sensitive!"
        SuperToolTip2.Items.Add(ToolTipTitleItem3)
        SuperToolTip2.Items.Add(ToolTipItem2)
        SuperToolTip2.Items.Add(ToolTipSeparatorItem2)
        SuperToolTip2.Items.Add(ToolTipTitleItem4)
        Me.txtPass2.SuperTip = SuperToolTip2
        Me.txtPass2.TabIndex = 11
        ConditionValidationRule2.ErrorText = "Your password has to be 6 characters or more and it must contain at least one letter!"
        Me.DxValidationProvider2.SetValidationRule(Me.txtPass2, ConditionValidationRule2)
        CompareAgainstControlValidationRule2.CompareControlOperator = DevExpress.XtraEditors.DXErrorProvider.CompareControlOperator.Equals
        CompareAgainstControlValidationRule2.Control = Me.txtPass1
        CompareAgainstControlValidationRule2.ErrorText = "Your input doesn't match, please reenter the passwords!"
        Me.DxValidationProvider1.SetValidationRule(Me.txtPass2, CompareAgainstControlValidationRule2)
        '
        'WizardTemplate2
        '
        Me.WizardTemplate2.BannerImage = Nothing
        Me.WizardTemplate2.Controls.Add(Me.WizFinishPage)
        Me.WizardTemplate2.Controls.Add(Me.WizStartPage)
        Me.WizardTemplate2.Controls.Add(Me.WizConfigurationPage)
        Me.WizardTemplate2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.WizardTemplate2.Location = New System.Drawing.Point(0, 0)
        Me.WizardTemplate2.Name = "WizardTemplate2"
        Me.WizardTemplate2.Pages.Add(Me.WizStartPage)
        Me.WizardTemplate2.Pages.Add(Me.WizConfigurationPage)
        Me.WizardTemplate2.Pages.Add(Me.WizFinishPage)
        Me.WizardTemplate2.Size = New System.Drawing.Size(488, 350)
        Me.WizardTemplate2.StartItemIndex = 0
        Me.WizardTemplate2.TabIndex = 0
        '
        'WizFinishPage
        '
        Me.WizFinishPage.BackgroundImage = CType(resources.GetObject("WizFinishPage.BackgroundImage"), System.Drawing.Image)
        Me.WizFinishPage.Controls.Add(Me.lblcFinish)
        Me.WizFinishPage.HasCancelButton = True
        Me.WizFinishPage.HasFinishButton = True
        Me.WizFinishPage.HasNextButton = False
        Me.WizFinishPage.HasPreviousButton = False
        Me.WizFinishPage.HeaderCaption = "Wizard Item"
        Me.WizFinishPage.Location = New System.Drawing.Point(0, 0)
        Me.WizFinishPage.Name = "WizFinishPage"
        Me.WizFinishPage.PageStyle = GNWizardFrameWork.PageStyle.Custom
        Me.WizFinishPage.Size = New System.Drawing.Size(488, 310)
        Me.WizFinishPage.SubHeaderCaption = "Panel Item"
        Me.WizFinishPage.TabIndex = 6
        Me.WizFinishPage.Text = "New Tab Item 3"
        '
        'lblcFinish
        '
        Me.lblcFinish.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblcFinish.Appearance.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblcFinish.Appearance.Options.UseFont = True
        Me.lblcFinish.Location = New System.Drawing.Point(66, 52)
        Me.lblcFinish.Name = "lblcFinish"
        Me.lblcFinish.Size = New System.Drawing.Size(0, 19)
        Me.lblcFinish.TabIndex = 0
        '
        'WizStartPage
        '
        Me.WizStartPage.BackColor = System.Drawing.Color.White
        Me.WizStartPage.BackgroundImage = CType(resources.GetObject("WizStartPage.BackgroundImage"), System.Drawing.Image)
        Me.WizStartPage.Controls.Add(Me.chkShowWizard)
        Me.WizStartPage.Controls.Add(Me.Label3)
        Me.WizStartPage.Controls.Add(Me.lblProceed)
        Me.WizStartPage.HasCancelButton = True
        Me.WizStartPage.HasFinishButton = False
        Me.WizStartPage.HasNextButton = True
        Me.WizStartPage.HasPreviousButton = False
        Me.WizStartPage.HeaderCaption = "Wizard Item"
        Me.WizStartPage.Location = New System.Drawing.Point(0, 0)
        Me.WizStartPage.Name = "WizStartPage"
        Me.WizStartPage.PageStyle = GNWizardFrameWork.PageStyle.Custom
        Me.WizStartPage.Size = New System.Drawing.Size(488, 310)
        Me.WizStartPage.SubHeaderCaption = "Panel Item"
        Me.WizStartPage.TabIndex = 4
        Me.WizStartPage.Text = "New Tab Item 1"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(81, 70)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(354, 100)
        Me.Label3.TabIndex = 2
        Me.Label3.Text = "With the configuration Wizard you can configure  " & vbCrLf & "BasicMouse in just a few steps." & vbCrLf & vbCrLf & "You can configure all options individually from " & vbCrLf & "the main screen."
        '
        'lblProceed
        '
        Me.lblProceed.BackColor = System.Drawing.Color.Transparent
        Me.lblProceed.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblProceed.ForeColor = System.Drawing.Color.Black
        Me.lblProceed.Location = New System.Drawing.Point(176, 288)
        Me.lblProceed.Name = "lblProceed"
        Me.lblProceed.Size = New System.Drawing.Size(160, 13)
        Me.lblProceed.TabIndex = 1
        Me.lblProceed.Text = "To continue press next"
        '
        'WizConfigurationPage
        '
        Me.WizConfigurationPage.Controls.Add(Me.PanelControl2)
        Me.WizConfigurationPage.Controls.Add(Me.PanelControl1)
        Me.WizConfigurationPage.Controls.Add(Me.LabelControl1)
        Me.WizConfigurationPage.HasCancelButton = True
        Me.WizConfigurationPage.HasFinishButton = False
        Me.WizConfigurationPage.HasNextButton = True
        Me.WizConfigurationPage.HasPreviousButton = True
        Me.WizConfigurationPage.HeaderCaption = "Basic or Advanced Mode"
        Me.WizConfigurationPage.Location = New System.Drawing.Point(0, 56)
        Me.WizConfigurationPage.Name = "WizConfigurationPage"
        Me.WizConfigurationPage.PageStyle = GNWizardFrameWork.PageStyle.Standard
        Me.WizConfigurationPage.Size = New System.Drawing.Size(488, 254)
        Me.WizConfigurationPage.SubHeaderCaption = "Choose whether you want to Quick Start with the Basic or Advanced settings"
        Me.WizConfigurationPage.TabIndex = 5
        Me.WizConfigurationPage.Text = "New Tab Item 2"
        '
        'PanelControl2
        '
        Me.PanelControl2.Controls.Add(Me.LabelControl3)
        Me.PanelControl2.Controls.Add(Me.chkAdvanced)
        Me.PanelControl2.Location = New System.Drawing.Point(14, 199)
        Me.PanelControl2.Name = "PanelControl2"
        Me.PanelControl2.Size = New System.Drawing.Size(462, 41)
        Me.PanelControl2.TabIndex = 8
        '
        'LabelControl3
        '
        Me.LabelControl3.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.LabelControl3.Location = New System.Drawing.Point(132, 11)
        Me.LabelControl3.Name = "LabelControl3"
        Me.LabelControl3.Size = New System.Drawing.Size(305, 13)
        Me.LabelControl3.TabIndex = 4
        Me.LabelControl3.Text = "Don't use the default settings and let me configure BasicMouse!"
        '
        'chkAdvanced
        '
        Me.chkAdvanced.ButtonStyle = DevExpress.XtraEditors.Controls.BorderStyles.HotFlat
        Me.chkAdvanced.Location = New System.Drawing.Point(5, 5)
        Me.chkAdvanced.Name = "chkAdvanced"
        Me.chkAdvanced.Size = New System.Drawing.Size(121, 23)
        Me.chkAdvanced.TabIndex = 3
        Me.chkAdvanced.Text = "Advanced Mode"
        '
        'PanelControl1
        '
        Me.PanelControl1.Controls.Add(Me.txtPass2)
        Me.PanelControl1.Controls.Add(Me.txtPass1)
        Me.PanelControl1.Controls.Add(Me.LabelControl2)
        Me.PanelControl1.Controls.Add(Me.chkBasic)
        Me.PanelControl1.Location = New System.Drawing.Point(12, 113)
        Me.PanelControl1.Name = "PanelControl1"
        Me.PanelControl1.Size = New System.Drawing.Size(464, 80)
        Me.PanelControl1.TabIndex = 7
        '
        'LabelControl2
        '
        Me.LabelControl2.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Vertical
        Me.LabelControl2.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.LabelControl2.LineLocation = DevExpress.XtraEditors.LineLocation.Left
        Me.LabelControl2.LineOrientation = DevExpress.XtraEditors.LabelLineOrientation.Vertical
        Me.LabelControl2.LineVisible = True
        Me.LabelControl2.Location = New System.Drawing.Point(287, 31)
        Me.LabelControl2.Name = "LabelControl2"
        Me.LabelControl2.Size = New System.Drawing.Size(172, 39)
        ToolTipTitleItem5.Text = "Enter your BasicMouse Exit Password here!"
        ToolTipItem3.LeftIndent = 6
        ToolTipItem3.Text = "The only way to exit BasicMouse is by entering the exit password, this way you prevent users from exiting the program and taking control of your computer!"
        ToolTipTitleItem6.LeftIndent = 6
        ToolTipTitleItem6.Text = "Please beware the exit password is case sensitive!"
        SuperToolTip3.Items.Add(ToolTipTitleItem5)
        SuperToolTip3.Items.Add(ToolTipItem3)
        SuperToolTip3.Items.Add(ToolTipSeparatorItem3)
        SuperToolTip3.Items.Add(ToolTipTitleItem6)
        Me.LabelControl2.SuperTip = SuperToolTip3
        Me.LabelControl2.TabIndex = 9
        Me.LabelControl2.Text = "Please enter a password and confirm it in the second box" & vbCrLf & "(case sensitive)."
        '
        'chkBasic
        '
        Me.chkBasic.ButtonStyle = DevExpress.XtraEditors.Controls.BorderStyles.HotFlat
        Me.chkBasic.Checked = True
        Me.chkBasic.Location = New System.Drawing.Point(5, 5)
        Me.chkBasic.Name = "chkBasic"
        Me.chkBasic.Size = New System.Drawing.Size(121, 24)
        Me.chkBasic.TabIndex = 2
        Me.chkBasic.Text = "Basic Mode"
        '
        'LabelControl1
        '
        Me.LabelControl1.Appearance.Font = New System.Drawing.Font("Tahoma", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl1.Appearance.Options.UseFont = True
        Me.LabelControl1.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Vertical
        Me.LabelControl1.Location = New System.Drawing.Point(12, 3)
        Me.LabelControl1.Name = "LabelControl1"
        Me.LabelControl1.Size = New System.Drawing.Size(464, 108)
        ToolTipTitleItem7.Text = "'Basic Mode' or 'Advanced Mode'"
        ToolTipItem4.LeftIndent = 6
        ToolTipItem4.Text = resources.GetString("ToolTipItem4.Text")
        ToolTipTitleItem8.LeftIndent = 6
        ToolTipTitleItem8.Text = "You can always change things later on if you want to!"
        SuperToolTip4.Items.Add(ToolTipTitleItem7)
        SuperToolTip4.Items.Add(ToolTipItem4)
        SuperToolTip4.Items.Add(ToolTipSeparatorItem4)
        SuperToolTip4.Items.Add(ToolTipTitleItem8)
        Me.LabelControl1.SuperTip = SuperToolTip4
        Me.LabelControl1.TabIndex = 4
        Me.LabelControl1.Text = resources.GetString("LabelControl1.Text")
        '
        'WizardPage1
        '
        Me.WizardPage1.HasCancelButton = True
        Me.WizardPage1.HasFinishButton = False
        Me.WizardPage1.HasNextButton = False
        Me.WizardPage1.HasPreviousButton = False
        Me.WizardPage1.HeaderCaption = "Wizard Item"
        Me.WizardPage1.Location = New System.Drawing.Point(0, 0)
        Me.WizardPage1.Name = "WizardPage1"
        Me.WizardPage1.PageStyle = GNWizardFrameWork.PageStyle.Standard
        Me.WizardPage1.Size = New System.Drawing.Size(200, 100)
        Me.WizardPage1.SubHeaderCaption = "Panel Item"
        Me.WizardPage1.TabIndex = 0
        '
        'WizardPage2
        '
        Me.WizardPage2.HasCancelButton = True
        Me.WizardPage2.HasFinishButton = False
        Me.WizardPage2.HasNextButton = False
        Me.WizardPage2.HasPreviousButton = False
        Me.WizardPage2.HeaderCaption = "Wizard Item"
        Me.WizardPage2.Location = New System.Drawing.Point(0, 0)
        Me.WizardPage2.Name = "WizardPage2"
        Me.WizardPage2.PageStyle = GNWizardFrameWork.PageStyle.Standard
        Me.WizardPage2.Size = New System.Drawing.Size(200, 100)
        Me.WizardPage2.SubHeaderCaption = "Panel Item"
        Me.WizardPage2.TabIndex = 0
        '
        'WizardPage3
        '
        Me.WizardPage3.HasCancelButton = True
        Me.WizardPage3.HasFinishButton = False
        Me.WizardPage3.HasNextButton = False
        Me.WizardPage3.HasPreviousButton = False
        Me.WizardPage3.HeaderCaption = "Wizard Item"
        Me.WizardPage3.Location = New System.Drawing.Point(0, 0)
        Me.WizardPage3.Name = "WizardPage3"
        Me.WizardPage3.PageStyle = GNWizardFrameWork.PageStyle.Standard
        Me.WizardPage3.Size = New System.Drawing.Size(200, 100)
        Me.WizardPage3.SubHeaderCaption = "Panel Item"
        Me.WizardPage3.TabIndex = 0
        '
        'WizardPage4
        '
        Me.WizardPage4.HasCancelButton = True
        Me.WizardPage4.HasFinishButton = False
        Me.WizardPage4.HasNextButton = False
        Me.WizardPage4.HasPreviousButton = False
        Me.WizardPage4.HeaderCaption = "Wizard Item"
        Me.WizardPage4.Location = New System.Drawing.Point(0, 0)
        Me.WizardPage4.Name = "WizardPage4"
        Me.WizardPage4.PageStyle = GNWizardFrameWork.PageStyle.Standard
        Me.WizardPage4.Size = New System.Drawing.Size(200, 100)
        Me.WizardPage4.SubHeaderCaption = "Panel Item"
        Me.WizardPage4.TabIndex = 0
        '
        'WizardPage5
        '
        Me.WizardPage5.HasCancelButton = True
        Me.WizardPage5.HasFinishButton = False
        Me.WizardPage5.HasNextButton = False
        Me.WizardPage5.HasPreviousButton = False
        Me.WizardPage5.HeaderCaption = "Wizard Item"
        Me.WizardPage5.Location = New System.Drawing.Point(0, 0)
        Me.WizardPage5.Name = "WizardPage5"
        Me.WizardPage5.PageStyle = GNWizardFrameWork.PageStyle.Standard
        Me.WizardPage5.Size = New System.Drawing.Size(200, 100)
        Me.WizardPage5.SubHeaderCaption = "Panel Item"
        Me.WizardPage5.TabIndex = 0
        '
        'WizardPage6
        '
        Me.WizardPage6.HasCancelButton = True
        Me.WizardPage6.HasFinishButton = False
        Me.WizardPage6.HasNextButton = False
        Me.WizardPage6.HasPreviousButton = False
        Me.WizardPage6.HeaderCaption = "Wizard Item"
        Me.WizardPage6.Location = New System.Drawing.Point(0, 0)
        Me.WizardPage6.Name = "WizardPage6"
        Me.WizardPage6.PageStyle = GNWizardFrameWork.PageStyle.Standard
        Me.WizardPage6.Size = New System.Drawing.Size(200, 100)
        Me.WizardPage6.SubHeaderCaption = "Panel Item"
        Me.WizardPage6.TabIndex = 0
        '
        'WizardPage7
        '
        Me.WizardPage7.HasCancelButton = True
        Me.WizardPage7.HasFinishButton = False
        Me.WizardPage7.HasNextButton = False
        Me.WizardPage7.HasPreviousButton = False
        Me.WizardPage7.HeaderCaption = "Wizard Item"
        Me.WizardPage7.Location = New System.Drawing.Point(0, 0)
        Me.WizardPage7.Name = "WizardPage7"
        Me.WizardPage7.PageStyle = GNWizardFrameWork.PageStyle.Standard
        Me.WizardPage7.Size = New System.Drawing.Size(200, 100)
        Me.WizardPage7.SubHeaderCaption = "Panel Item"
        Me.WizardPage7.TabIndex = 0
        '
        'WizardPage8
        '
        Me.WizardPage8.HasCancelButton = True
        Me.WizardPage8.HasFinishButton = False
        Me.WizardPage8.HasNextButton = False
        Me.WizardPage8.HasPreviousButton = False
        Me.WizardPage8.HeaderCaption = "Wizard Item"
        Me.WizardPage8.Location = New System.Drawing.Point(0, 0)
        Me.WizardPage8.Name = "WizardPage8"
        Me.WizardPage8.PageStyle = GNWizardFrameWork.PageStyle.Standard
        Me.WizardPage8.Size = New System.Drawing.Size(200, 100)
        Me.WizardPage8.SubHeaderCaption = "Panel Item"
        Me.WizardPage8.TabIndex = 0
        '
        'WizardPage9
        '
        Me.WizardPage9.HasCancelButton = True
        Me.WizardPage9.HasFinishButton = False
        Me.WizardPage9.HasNextButton = False
        Me.WizardPage9.HasPreviousButton = False
        Me.WizardPage9.HeaderCaption = "Wizard Item"
        Me.WizardPage9.Location = New System.Drawing.Point(0, 0)
        Me.WizardPage9.Name = "WizardPage9"
        Me.WizardPage9.PageStyle = GNWizardFrameWork.PageStyle.Standard
        Me.WizardPage9.Size = New System.Drawing.Size(200, 100)
        Me.WizardPage9.SubHeaderCaption = "Panel Item"
        Me.WizardPage9.TabIndex = 0
        '
        'WizardPage10
        '
        Me.WizardPage10.HasCancelButton = True
        Me.WizardPage10.HasFinishButton = False
        Me.WizardPage10.HasNextButton = False
        Me.WizardPage10.HasPreviousButton = False
        Me.WizardPage10.HeaderCaption = "Wizard Item"
        Me.WizardPage10.Location = New System.Drawing.Point(0, 0)
        Me.WizardPage10.Name = "WizardPage10"
        Me.WizardPage10.PageStyle = GNWizardFrameWork.PageStyle.Standard
        Me.WizardPage10.Size = New System.Drawing.Size(200, 100)
        Me.WizardPage10.SubHeaderCaption = "Panel Item"
        Me.WizardPage10.TabIndex = 0
        '
        'WizardPage11
        '
        Me.WizardPage11.HasCancelButton = True
        Me.WizardPage11.HasFinishButton = False
        Me.WizardPage11.HasNextButton = False
        Me.WizardPage11.HasPreviousButton = False
        Me.WizardPage11.HeaderCaption = "Wizard Item"
        Me.WizardPage11.Location = New System.Drawing.Point(0, 0)
        Me.WizardPage11.Name = "WizardPage11"
        Me.WizardPage11.PageStyle = GNWizardFrameWork.PageStyle.Standard
        Me.WizardPage11.Size = New System.Drawing.Size(200, 100)
        Me.WizardPage11.SubHeaderCaption = "Panel Item"
        Me.WizardPage11.TabIndex = 0
        '
        'WizardPage12
        '
        Me.WizardPage12.HasCancelButton = True
        Me.WizardPage12.HasFinishButton = False
        Me.WizardPage12.HasNextButton = False
        Me.WizardPage12.HasPreviousButton = False
        Me.WizardPage12.HeaderCaption = "Wizard Item"
        Me.WizardPage12.Location = New System.Drawing.Point(0, 0)
        Me.WizardPage12.Name = "WizardPage12"
        Me.WizardPage12.PageStyle = GNWizardFrameWork.PageStyle.Standard
        Me.WizardPage12.Size = New System.Drawing.Size(200, 100)
        Me.WizardPage12.SubHeaderCaption = "Panel Item"
        Me.WizardPage12.TabIndex = 0
        '
        'WizardPage13
        '
        Me.WizardPage13.HasCancelButton = True
        Me.WizardPage13.HasFinishButton = False
        Me.WizardPage13.HasNextButton = False
        Me.WizardPage13.HasPreviousButton = False
        Me.WizardPage13.HeaderCaption = "Wizard Item"
        Me.WizardPage13.Location = New System.Drawing.Point(0, 0)
        Me.WizardPage13.Name = "WizardPage13"
        Me.WizardPage13.PageStyle = GNWizardFrameWork.PageStyle.Standard
        Me.WizardPage13.Size = New System.Drawing.Size(200, 100)
        Me.WizardPage13.SubHeaderCaption = "Panel Item"
        Me.WizardPage13.TabIndex = 0
        '
        'DxErrorProvider1
        '
        Me.DxErrorProvider1.ContainerControl = Me
        '
        'DxValidationProvider1
        '
        Me.DxValidationProvider1.ValidationMode = DevExpress.XtraEditors.DXErrorProvider.ValidationMode.Auto
        '
        'PersistentRepository1
        '
        Me.PersistentRepository1.Items.AddRange(New DevExpress.XtraEditors.Repository.RepositoryItem() {Me.RepositoryItemTextEdit1})
        '
        'RepositoryItemTextEdit1
        '
        Me.RepositoryItemTextEdit1.Name = "RepositoryItemTextEdit1"
        '
        'chkShowWizard
        '
        Me.chkShowWizard.AutoSize = True
        Me.chkShowWizard.Location = New System.Drawing.Point(85, 184)
        Me.chkShowWizard.Name = "chkShowWizard"
        Me.chkShowWizard.Size = New System.Drawing.Size(155, 17)
        Me.chkShowWizard.TabIndex = 3
        Me.chkShowWizard.Text = "Show this wizard on startup"
        Me.chkShowWizard.UseVisualStyleBackColor = True
        '
        'frmWizard
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(488, 350)
        Me.Controls.Add(Me.WizardTemplate2)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.Fixed3D
        Me.HelpButton = True
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.Name = "frmWizard"
        Me.HelpProvider1.SetShowHelp(Me, False)
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "BasicMouse - BasicBoard & BasicBrowser Wizard"
        CType(Me.txtPass1.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtPass2.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.WizardTemplate2.ResumeLayout(False)
        Me.WizFinishPage.ResumeLayout(False)
        Me.WizFinishPage.PerformLayout()
        Me.WizStartPage.ResumeLayout(False)
        Me.WizStartPage.PerformLayout()
        Me.WizConfigurationPage.ResumeLayout(False)
        CType(Me.PanelControl2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelControl2.ResumeLayout(False)
        Me.PanelControl2.PerformLayout()
        CType(Me.PanelControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelControl1.ResumeLayout(False)
        CType(Me.DxErrorProvider1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DxValidationProvider1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemTextEdit1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DxValidationProvider2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
End Class
