''' <summary>
''' Shareware notice shown at exit and when the demo time ends while the program is not
''' registered. IsActive is shared, so it reads the same from every thread.
''' </summary>
Public Class frmSplashOut
    Private Shared nIsActive As Boolean

    Public Shared Property IsActive() As Boolean
        Get
            Return nIsActive
        End Get
        Set(ByVal Value As Boolean)
            nIsActive = Value
        End Set
    End Property

    ''' <summary>
    ''' Runs each time the dialog is shown or hidden, so IsActive is True exactly while it is on
    ''' screen.
    ''' </summary>
    Private Sub frmSplashOut_VisibleChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.VisibleChanged
        lblDays.Text = Dees.ToString & " days left!"
        IsActive = Me.Visible
    End Sub

    Private Sub frmSplashOut_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' Cleared on every close path, including Escape and the title bar.
        IsActive = False
    End Sub

    Private Sub btnOrder_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOrder.Click
        System.Diagnostics.Process.Start(General.OrderPage)
    End Sub

    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK_Button.Click
        Me.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

End Class
