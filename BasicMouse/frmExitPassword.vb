''' <summary>
''' Modal exit-password prompt. The caller reads PassReceived once DialogResult is OK.
''' </summary>
Public Class frmExitPassword
    Private nIsActive As Boolean
    Private nPassReceived As String


    Public Property IsActive() As Boolean
        Get
            Return nIsActive
        End Get
        Set(ByVal Value As Boolean)
            nIsActive = Value
        End Set
    End Property

    Public Property PassReceived() As String
        Get
            Return nPassReceived
        End Get
        Set(ByVal Value As String)
            nPassReceived = Value
        End Set
    End Property

    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK_Button.Click
        ' Only the OK path stores the text, so after Cancel, PassReceived keeps its earlier value.
        Me.PassReceived = txtPassword.Text
        Me.DialogResult = System.Windows.Forms.DialogResult.OK

        Me.Close()
    End Sub

    Private Sub Cancel_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cancel_Button.Click
        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel

        Me.Close()

    End Sub

    ''' <summary>
    ''' This runs on every activation, so the taskbar is hidden and the box emptied each time the
    ''' dialog regains focus. The form is hidden and shown again only on its first activation of a
    ''' showing (Show raises Activated again) and only when it isn't modal (hiding ends ShowDialog).
    ''' </summary>
    Private Sub frmExitPassword_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        SuspendLayout()
        Dim oZPos As New WindowPos
        oZPos.Move2Top(Me)
        If Not (IsActive Or Modal) Then
            IsActive = True
            Me.Hide()
            Me.Show()
        End If

        ResumeLayout()

        TaskbarHide.Taskbar.ToggleBarAndButton(False)

        IsActive = True

        ' Set the focus.
        txtPassword.Focus()
        txtPassword.Text = ""

    End Sub

    Private Sub frmExitPassword_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' Cleared on every close path, including Escape and the title bar.
        IsActive = False
    End Sub

End Class
