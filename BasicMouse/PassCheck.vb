''' <summary>
''' Asks for the exit password before an administrator hotkey takes effect.
''' </summary>
Public Class PassCheck

    ''' <summary>
    ''' True when no exit password is set, or when the text entered in frmExitPassword equals it.
    ''' </summary>
    Public Function Passed() As Boolean
        If General.MyPWord Is Nothing OrElse General.MyPWord = "" Then Return True

        ' Held in a variable: a form closed after it was shown again without ShowDialog is
        ' disposed, and the default instance would then be a new, empty one.
        Dim MyForm As frmExitPassword = My.Forms.frmExitPassword
        ' Cancel leaves PassReceived unchanged, so an earlier answer must not count.
        MyForm.PassReceived = Nothing
        ' Shown modeless, so that the Activated handler may hide and show it to bring it to the
        ' top. It is answered once it closes.
        MyForm.Show()
        Do While MyForm.Visible
            Application.DoEvents()
            Threading.Thread.Sleep(20)
        Loop

        Return MyForm.PassReceived = General.MyPWord
    End Function

End Class
