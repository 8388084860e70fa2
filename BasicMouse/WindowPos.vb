#Region " Imports "
Imports System.Runtime.InteropServices
#End Region

''' <summary>
''' Puts a form above all other windows, topmost ones included, without moving or sizing it.
''' </summary>
Public Class WindowPos

#Region " constants "
    Private Shared ReadOnly HWND_TOPMOST As New IntPtr(-1)
    Private Const SWP_NOSIZE As Integer = &H1
    Private Const SWP_NOMOVE As Integer = &H2
#End Region

#Region " declare for the win32-api "
    ' SetWindowPos
    '
    ' Changes the size, position and Z order of a window.
    <DllImport("user32.dll", EntryPoint:="SetWindowPos")> _
    Private Shared Function SetWindowPos(ByVal hWnd As IntPtr, _
    ByVal hWndInsertAfter As IntPtr, _
    ByVal X As Integer, _
    ByVal Y As Integer, _
    ByVal cx As Integer, _
    ByVal cy As Integer, _
    ByVal uFlags As Integer _
    ) As Boolean
    End Function
#End Region

    Public Sub Move2Top(ByVal MyForm As Form)
        SetWindowPos(MyForm.Handle, HWND_TOPMOST, 0, 0, 0, 0, SWP_NOMOVE Or SWP_NOSIZE)
    End Sub

End Class
