#Region " Imports "
Imports Microsoft.Win32
#End Region

''' <summary>
''' Reads and writes the DisableTaskMgr policy of the current user, which Windows reads at the
''' next logon to hide the Task Manager from CTRL-ALT-DEL.
''' </summary>
Public Class RegistryToolCAD

#Region " Declarations "
    Private Const PolicyKey As String = "Software\Microsoft\Windows\CurrentVersion\Policies\System"
    Private Const PolicyValue As String = "DisableTaskMgr"
#End Region

    ''' <summary>
    ''' The policy value as text ("1" when the Task Manager is disabled), "" when it is missing.
    ''' </summary>
    Public Function GetKey() As String
        Using MyKey As RegistryKey = Registry.CurrentUser.OpenSubKey(PolicyKey)
            If MyKey Is Nothing Then Return ""
            Dim MyValue As Object = MyKey.GetValue(PolicyValue)
            If MyValue Is Nothing Then Return ""
            Return MyValue.ToString
        End Using
    End Function

    ''' <summary>
    ''' Writes DWORD 1 (disable the Task Manager) or 0 (enable it).
    ''' </summary>
    Public Sub SetKey(ByVal DisableTaskMgr As Boolean)
        Using MyKey As RegistryKey = Registry.CurrentUser.CreateSubKey(PolicyKey)
            MyKey.SetValue(PolicyValue, If(DisableTaskMgr, 1, 0), RegistryValueKind.DWord)
        End Using
    End Sub

End Class
