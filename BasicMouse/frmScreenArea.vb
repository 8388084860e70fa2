''' <summary>
''' Lets the user mark a rectangular screen region by dragging on a full-screen picture box, then
''' hands it to General.MyMouse.ScreenArea. A press records the start corner and enables drawing.
''' Each move while drawing is enabled repaints the box gray with a red outline from that corner to
''' the pointer. Release disables drawing and keeps the normalized rectangle. Store copies the kept
''' rectangle out and closes with OK, while Cancel closes without copying.
''' </summary>
Public Class frmScreenArea

#Region "Variables"
    Private m_bAllowDraw As Boolean
    Private m_iInitX As Int32
    Private m_iInitY As Int32
    Private MyScreenArea As Rectangle
    Private m_iFontSize As Int32

#End Region

    Public Sub New()
        InitializeComponent()
        ' MouseUp is wired here rather than with Handles, so releasing the button ends the drag
        ' that MouseDown began.
        AddHandler picScreenArea.MouseUp, AddressOf picScreenArea_MouseUp
    End Sub

    Private Sub picScreenArea_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles picScreenArea.MouseMove


        Dim g As Graphics = Graphics.FromHwnd(picScreenArea.Handle)
        Dim pen As New Pen(Color.Red, 2.5F)
        Dim myBrush As SolidBrush
        Dim Brush As System.Drawing.Drawing2D.LinearGradientBrush

        myBrush = New SolidBrush(Color.Thistle)
        Brush = New System.Drawing.Drawing2D.LinearGradientBrush(New Point(10, 20), New Point(40, 70), Color.Red, Color.YellowGreen)

        Try
            If m_bAllowDraw = True Then
                'Clear, and draw a rectangle.
                g.Clear(Color.Gray)
                ' Min and Abs turn any drag direction into a positive width and height; dragging
                ' from (200,150) back to (50,300) draws at (50,150) with a size of 150 by 150.
                g.DrawRectangle(pen, Math.Min(m_iInitX, e.X), Math.Min(m_iInitY, e.Y), Math.Abs(m_iInitX - e.X), Math.Abs(m_iInitY - e.Y))

                Return

            End If
        Finally
            ' The Finally block also runs after the early Return, so every drawing object created
            ' above is released on each move.
            g.Dispose()
            pen.Dispose()
            myBrush.Dispose()
            Brush.Dispose()
        End Try

    End Sub

    Private Sub picScreenArea_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles picScreenArea.MouseDown
        'register initial x,y
        m_bAllowDraw = True
        m_iInitX = e.X
        m_iInitY = e.Y
        m_iFontSize = 5

    End Sub

    Private Sub picScreenArea_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs)
        ' The drag ends; the rectangle last drawn by MouseMove is kept for btnStore.
        m_bAllowDraw = False
        ' This uses the same normalization as the drawn outline, so the stored area matches what
        ' the user last saw, in picScreenArea client coordinates.
        MyScreenArea = New Rectangle(Math.Min(m_iInitX, e.X), Math.Min(m_iInitY, e.Y), Math.Abs(m_iInitX - e.X), Math.Abs(m_iInitY - e.Y))
    End Sub

    Private Sub frmScreenArea_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        With Me
            .MaximizeBox = False
            .MinimizeBox = False
            .TopMost = True
            .FormBorderStyle = Windows.Forms.FormBorderStyle.None
            .WindowState = FormWindowState.Maximized
        End With

        m_bAllowDraw = False
        m_iInitX = 0
        m_iInitY = 0

        ' With these two settings, Esc acts as Cancel and Enter acts as Store.
        Me.CancelButton = Me.btnCancel

        Me.AcceptButton = Me.btnStore

    End Sub

    Private Sub btnClear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClear.Click
        'Clear the drawing board.
        Dim g As Graphics = Graphics.FromHwnd(picScreenArea.Handle)
        g.Clear(Color.Gray)
        g.Dispose()
    End Sub

    Private Sub btnStore_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnStore.Click
        ' If no drag has completed, this copies the field's default empty rectangle.
        General.MyMouse.ScreenArea = MyScreenArea
        Me.DialogResult = Windows.Forms.DialogResult.OK

        Me.Close()
    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Me.DialogResult = Windows.Forms.DialogResult.Cancel

        Me.Close()

    End Sub

End Class
