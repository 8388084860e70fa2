''' <summary>
''' Shareware notice shown at exit and when the demo time ends while the program is not
''' registered: the start notice with its own texts. IsActive is shared, so it reads the same
''' from every thread.
''' </summary>
Public Class frmSplashOut
    Inherits frmSplashScreen1

    Private Shared nIsActive As Boolean

    Public Shared Property IsActive() As Boolean
        Get
            Return nIsActive
        End Get
        Set(ByVal Value As Boolean)
            nIsActive = Value
        End Set
    End Property

    Public Sub New()
        MyBase.New()
        Me.Name = "frmSplashOut"
        lblTitle.Text = "Thank you for trying BasicMouse"
        lblInfo.Text = "You are using the shareware version of BasicMouse and BasicBoard. Order the Pro version to keep blocking mouse and keyboard without time limits."
    End Sub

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

End Class
