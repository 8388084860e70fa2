' Runs a first-start wizard in which the user picks basic or advanced mode and, for basic mode,
' enters a password, then writes the choice into the shared General settings. The wizard control
' raises page-change events, and these set each page's buttons. In basic mode they also run both
' validation providers before the finish page may appear. The length rule is attached to the
' password boxes in Load, so it only applies once the form has loaded. The two mode check boxes
' keep each other opposite once either one changes.
Imports DevExpress.XtraEditors.DXErrorProvider

Public Class frmWizard

    Public Sub New()
        System.Windows.Forms.Application.EnableVisualStyles()
        System.Windows.Forms.Application.DoEvents()
        ' This call is required by the Windows Form Designer.
        InitializeComponent()
    End Sub

    ''' <summary>
    ''' Attaches one shared rule instance to both password boxes on DxValidationProvider2, so each
    ''' box is checked for length on its own. DxValidationProvider1 gets no rule here.
    ''' </summary>
    Private Sub InitValidationRules()
        Dim _customValidation As New CustomValidationRule()
        _customValidation.ErrorText = "Please make sure your password is at least 6 characters long!"
        _customValidation.ErrorType = DevExpress.XtraEditors.DXErrorProvider.ErrorType.Warning
        DxValidationProvider2.SetValidationRule(txtPass1, _customValidation)
        DxValidationProvider2.SetValidationRule(txtPass2, _customValidation)
    End Sub

    ''' <summary>
    ''' NextWizPanel is the page about to be shown, so buttons are set and checks are run before it
    ''' appears.
    ''' </summary>
    Private Sub WizardTemplate2_OnMoveNext(ByVal NextWizPanel As GNWizardFrameWork.WizardPage) Handles WizardTemplate2.OnMoveNext
        If NextWizPanel Is WizConfigurationPage Then
            With WizConfigurationPage
                .HasNextButton = True
                .HasFinishButton = False
                .HasPreviousButton = True
                .HasCancelButton = True
            End With
            ' Pending messages are handled first so the page is shown before the focus call,
            ' giving the first password box a visible target.
            System.Windows.Forms.Application.DoEvents()
            txtPass1.Focus()

            Threading.Thread.Sleep(10)

        ElseIf NextWizPanel Is WizFinishPage Then
            If chkBasic.Checked Then
                DxValidationProvider1.Validate()
                DxValidationProvider2.Validate()
                ' If either provider reports an invalid control, the wizard jumps to page index 1
                ' and returns before the finish page's buttons or text are set. In advanced mode
                ' this check is skipped entirely.
                If DxValidationProvider1.InvalidControls.Count > 0 Or DxValidationProvider2.InvalidControls.Count > 0 Then
                    WizardTemplate2.GotoPage(1)
                    Exit Sub
                End If
            End If
            With WizFinishPage
                .HasNextButton = False
                .HasFinishButton = True
                .HasPreviousButton = True
                .HasCancelButton = True
            End With
            ' The two If blocks are independent. Because the check boxes mirror each other,
            ' normally only one applies. If neither box has been ticked, the label keeps its
            ' designer text.
            If chkAdvanced.Checked Then
                lblcFinish.Text = "BasicMouse - BasicBoard - BasicBrowser 'Advanced Mode'" & vbNewLine & vbNewLine & _
                "You can configure the program on the main screen " & vbNewLine & _
                "Please use the 'Exit Password' to fully benefit from " & vbNewLine & _
                "it's features!"
            End If
            If chkBasic.Checked Then
                lblcFinish.Text = "BasicMouse - BasicBoard - BasicBrowser 'Basic Mode'" & vbNewLine & vbNewLine & _
                "Remember you can still change the settings on the" & vbNewLine & _
                "main screen but everything's set to get started right away! "
            End If
        End If
    End Sub

    Private Sub WizardTemplate2_FinishClick() Handles WizardTemplate2.FinishClick
        ' Basic mode writes the full preset. Advanced mode only clears BasicMode, leaving the
        ' other settings as they were.
        If chkBasic.Checked Then
            'confirm settings and proceed  
            FillBasicSettings()
        ElseIf chkAdvanced.Checked Then
            'do nothing here just close screen and direct user to the advanced settings
            General.BasicMode = False
        End If
        ' DialogResult OK lets the caller tell a finished wizard apart from a cancelled one.
        Me.DialogResult = Windows.Forms.DialogResult.OK

        Me.Close()

    End Sub

    Private Sub WizardTemplate2_CancelClick() Handles WizardTemplate2.CancelClick
        Dim iResult As System.Windows.Forms.DialogResult
        ' The MsgBox result can be cast to DialogResult because both enums use the same value for
        ' Yes. Answering No leaves the wizard open with its DialogResult unchanged.
        iResult = CType(MsgBox("Are you sure you wan to close the wizard?", MsgBoxStyle.YesNo Or MsgBoxStyle.Question, "Confirm"), System.Windows.Forms.DialogResult)
        If iResult = Windows.Forms.DialogResult.Yes Then
            Me.DialogResult = Windows.Forms.DialogResult.Cancel
            Me.Close()
        End If
    End Sub

    Private Sub chkAdvanced_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkAdvanced.CheckedChanged
        ' Setting chkBasic raises its handler, which assigns chkAdvanced the value it already has.
        ' CheckedChanged fires only on a real change, so the back-and-forth stops after one step.
        chkBasic.Checked = Not chkAdvanced.Checked
    End Sub

    Private Sub chkBasic_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkBasic.CheckedChanged
        chkAdvanced.Checked = Not chkBasic.Checked
    End Sub

    Private Sub txtPass1_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtPass1.Leave
        ' Validation on leaving a box waits until both boxes have text, so no warning appears
        ' while the user is still filling in the first one. Both checks use the same condition.
        If txtPass1.Text.Length > 0 And txtPass2.Text.Length > 0 Then
            DxValidationProvider1.Validate()
        End If
        If txtPass1.Text.Length > 0 And txtPass2.Text.Length > 0 Then
            DxValidationProvider2.Validate()
        End If

    End Sub

    Private Sub txtPass2_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtPass2.Leave
        If txtPass1.Text.Length > 0 And txtPass2.Text.Length > 0 Then
            DxValidationProvider1.Validate()
        End If
        If txtPass1.Text.Length > 0 And txtPass2.Text.Length > 0 Then
            DxValidationProvider2.Validate()
        End If
    End Sub

    Private Sub WizardTemplate2_OnMovePrevious(ByVal PrevWizPanel As GNWizardFrameWork.WizardPage) Handles WizardTemplate2.OnMovePrevious
        If PrevWizPanel Is WizConfigurationPage Then
            With WizConfigurationPage
                .HasNextButton = True
                .HasFinishButton = False
                .HasPreviousButton = True
                .HasCancelButton = True
            End With
            System.Windows.Forms.Application.DoEvents()
            txtPass1.Focus()
        End If
    End Sub

    Private Sub FillBasicSettings()
        'Autosave
        General.CFGAutoSave = True
        'BasicMode 
        General.BasicMode = True
        'Start browser 
        General.RunBrowser = True
        'Main keyboard
        General.MyKeyboard.BlockBasic = True
        'Mouse
        General.MyMouse.BlockBasic = True
        'Main Password
        General.MyPWord = txtPass1.Text
        'Just take same password for browser, user won't have to remember
        'another one
        General.BrowsePassReq = True
        'If a user chooses basic at start there ios a high chance 
        'that he doesnt' know how to set shortcut keys anyway so turn
        'them on by default
        General.ShortCutKeysActive = True
    End Sub

    Private Sub frmWizard_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        InitValidationRules()
    End Sub

    Public Class CustomValidationRule
        Inherits DevExpress.XtraEditors.DXErrorProvider.ValidationRule
        Public Sub New()
        End Sub

        ''' <summary>
        ''' The value is the box's text. For example, "abc12" has length 5 and fails, while "abc123"
        ''' has length 6 and passes.
        ''' </summary>
        Public Overrides Function Validate(ByVal control As System.Windows.Forms.Control, ByVal value As Object) As Boolean
            Dim sTextboxContent As String
            sTextboxContent = CStr(value)

            Validate = False


            If sTextboxContent.Length < 6 Then
                Validate = False
            Else
                Validate = True
            End If
        End Function
    End Class
    End Class
