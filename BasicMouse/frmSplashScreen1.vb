''' <summary>
''' Shareware notice shown at start while the program is not registered: days left and the way
''' to the order page.
''' </summary>
Public Class frmSplashScreen1

    Private Sub frmSplashScreen1_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        lblDays.Text = Dees.ToString & " days left!"
    End Sub

    Private Sub btnOrder_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOrder.Click
        System.Diagnostics.Process.Start(General.OrderPage)
    End Sub

    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK_Button.Click
        Me.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

End Class
