' A user control that pairs a picture box with a checkbox: clicking the picture flips the
' checkbox, and each change of its Checked value raises CheckStateChange with the KeyCon value and
' repaints. Painting colours the picture by check state and draws the Number text over it in
' 8-point Arial, MyTextIndent pixels from the left and 5 down. Number turns pipe-separated input
' into one text line per part.
Option Explicit On
Option Strict On

Imports System.Drawing.Drawing2D
Imports System.Drawing.Imaging

<System.Drawing.ToolboxBitmap(GetType(specialpicbox), "specialpicbox.ico")> _
Public Class specialpicbox

    Dim _Mynumber As String = "1"
    Dim MyLines() As String
    ''' <summary>
    ''' Class-level scratch for the Number setter, alongside MyLines and tempString, so their values
    ''' stay after each call.
    ''' </summary>
    Dim i As Integer
    Dim _MyTextIndent As Integer = 6
    Dim _MyKeyCon As Integer
    Dim tempString As String

    Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub

    Property Number() As String
        ' ReadWriteOnLine
        Get
            Return _Mynumber
        End Get
        Set(ByVal Value As String)
            ' A pipe only at index 0 gives 0, so text such as "|A" is stored unchanged.
            If Value.IndexOf("|"c) > 0 Then
                tempString = ""
                MyLines = Value.Split(New Char() {"|"c})
                For i = 0 To UBound(MyLines)
                    ' Each part gets a newline, so "A|B" becomes "A", newline, "B", newline, which
                    ' DrawString later paints as separate lines.
                    tempString &= MyLines(i).ToString & vbNewLine
                Next
                _Mynumber = tempString
            Else
                _Mynumber = Value
            End If
        End Set
    End Property
    Property Image() As Image
        ' ReadWriteOnLine
        Get
            Return PictureBox1.Image
        End Get
        Set(ByVal Value As Image)
            PictureBox1.Image = Value
        End Set
    End Property
    Property PicWidth() As Integer
        ' ReadWriteOnLine
        Get
            Return PictureBox1.Width
        End Get
        Set(ByVal Value As Integer)
            PictureBox1.Width = Value
        End Set
    End Property
    Property PicHeight() As Integer
        ' ReadWriteOnLine
        Get
            Return PictureBox1.Height
        End Get
        Set(ByVal Value As Integer)
            PictureBox1.Height = Value
        End Set
    End Property
    Property ChkLeft() As Integer
        ' ReadWriteOnLine
        Get
            Return checkbox.Left
        End Get
        Set(ByVal Value As Integer)
            checkbox.Left = Value
        End Set
    End Property

    Property ChkTop() As Integer
        ' ReadWriteOnLine
        Get
            Return checkbox.Top
        End Get
        Set(ByVal Value As Integer)
            checkbox.Top = Value
        End Set
    End Property

    Property MyTextIndent() As Integer
        ' ReadWriteOnLine
        Get
            Return _MyTextIndent
        End Get
        Set(ByVal Value As Integer)
            _MyTextIndent = Value
        End Set
    End Property
    Property KeyCon() As Integer
        ' ReadWriteOnLine
        Get
            Return _MyKeyCon
        End Get
        Set(ByVal Value As Integer)
            _MyKeyCon = Value
        End Set
    End Property
    Public Sub New(ByVal MyNumber As String)
        'standard New with parameter which can be used if you know the value in design modus
        InitializeComponent()
        ' Skipping Nothing keeps the default "1", since the setter would call IndexOf on a null
        ' value.
        If MyNumber IsNot Nothing Then
            Number = MyNumber
        End If
    End Sub
    Private Sub PictureBox1_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles PictureBox1.Paint
        Dim MyFont As Font
        Dim MyCTop, MyCLeft As Integer
        Try
            ' Any exception from the base paint is shown in a message box, and the drawing below
            ' still runs.
            MyBase.OnPaint(e)
        Catch ex As Exception
            MsgBox("Fout: " & ex.ToString)
        End Try
        MyCTop = 5
        MyCLeft = MyTextIndent
        ' Indeterminate is not Unchecked, so it paints red as well.
        If checkbox.CheckState = CheckState.Unchecked Then
            PictureBox1.BackColor = Color.Wheat
        Else
            PictureBox1.BackColor = Color.Red
        End If
        MyFont = New Font("Arial", 8, FontStyle.Regular, GraphicsUnit.Point)
        e.Graphics.DrawString(_Mynumber.ToString, MyFont, Brushes.Black, MyCLeft, MyCTop)
        MyFont.Dispose()
    End Sub

    Private Sub PictureBox1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles PictureBox1.Click
        ' Changing Checked fires checkbox_CheckedChanged, which raises CheckStateChange and
        ' refreshes before this line refreshes again.
        checkbox.Checked = (Not checkbox.Checked)
        Me.Refresh()
    End Sub

    ''' <summary>
    ''' Raised for every change of the box: its own click, the picture's, or Checked set from code.
    ''' </summary>
    Private Sub checkbox_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles checkbox.CheckedChanged
        ' KeyCon goes with the new state so one handler can tell several of these controls apart.
        RaiseEvent CheckStateChange(checkbox.Checked, KeyCon)
        Me.Refresh()
    End Sub
    ''' <summary>
    ''' MyState is the checkbox's new Checked value; MyKeyCon is the KeyCon property at the moment
    ''' of the change.
    ''' </summary>
    Event CheckStateChange( _
    ByVal MyState As Boolean, ByVal MyKeyCon As Integer)
End Class
