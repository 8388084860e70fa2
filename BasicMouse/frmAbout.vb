''' <summary>
''' About box: the program's name and version.
''' </summary>
Public Class frmAbout

    ''' <summary>
    ''' Fills the about box labels from the application's product name and version when the form
    ''' loads; OK closes it with an OK result.
    ''' </summary>
    Private Sub frmAbout_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        lblProduct.Text = Application.ProductName
        lblVersion.Text = "Version " & Application.ProductVersion
    End Sub

    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK_Button.Click
        Me.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

End Class
