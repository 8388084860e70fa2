''' <summary>
''' Answers the program's modal dialogs (MsgBox and its own forms) the way a user would, and
''' keeps what they said: a timer on the test's thread finds each new dialog and clicks a button.
''' </summary>
Public Class Dialogs
    Implements IDisposable

    Private WithEvents Ticker As New Timer With {.Interval = 50}
    Private ReadOnly Answers As New Queue(Of Object)
    Private ReadOnly Seen As New List(Of Form)
    Public ReadOnly Shown As New List(Of String)

    ''' <summary>
    ''' Each answer is for the next dialog in turn: a button's text ("OK", "Yes" ...) to press, or
    ''' an Action(Of Form) that does what the user does there.
    ''' </summary>
    Public Sub New(ByVal ParamArray buttons() As Object)
        For Each b In buttons
            Answers.Enqueue(b)
        Next
        For Each f As Form In Application.OpenForms
            Seen.Add(f)
        Next
        Ticker.Start()
    End Sub

    Private Sub Ticker_Tick(ByVal sender As Object, ByVal e As EventArgs) Handles Ticker.Tick
        For Each f As Form In Application.OpenForms
            If Not Seen.Contains(f) AndAlso f.Visible Then
                Seen.Add(f)
                Shown.Add(f.Text & ": " & AllText(f))
                If Answers.Count > 0 Then
                    Dim answer As Object = Answers.Dequeue()
                    If TypeOf answer Is String Then Press(f, CStr(answer)) Else CType(answer, Action(Of Form))(f)
                End If
                Exit For
            End If
        Next
    End Sub

    ' The texts of a dialog: its controls' and the message that a message box draws itself.
    Private Shared Function AllText(ByVal c As Control) As String
        Dim s As String = ""
        For Each field In c.GetType().GetFields(Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance Or Reflection.BindingFlags.DeclaredOnly)
            If field.FieldType Is GetType(String) Then s &= CStr(field.GetValue(c)) & " "
        Next
        For Each child As Control In c.Controls
            s &= child.Text & " " & AllText(child)
        Next
        Return s
    End Function

    Public Shared Function Press(ByVal c As Control, ByVal text As String) As Boolean
        For Each child As Control In c.Controls
            If TypeOf child Is Button AndAlso child.Text.Replace("&", "") = text.Replace("&", "") Then
                CType(child, Button).PerformClick()
                Return True
            End If
            If Press(child, text) Then Return True
        Next
        Return False
    End Function

    Public Sub Dispose() Implements IDisposable.Dispose
        Ticker.Stop()
    End Sub

End Class
