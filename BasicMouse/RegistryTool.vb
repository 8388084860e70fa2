#Region " Imports "
Imports Microsoft.Win32
#End Region

''' <summary>
''' Reads and writes the program's own values under HKCU\Software\Valrolio\BasicMouse, and its
''' entry in the current user's Run key.
''' </summary>
Public Class RegistryTool

#Region " Declarations "
    Private Const AppKey As String = "Software\Valrolio\BasicMouse"
    Private Const RunKey As String = "Software\Microsoft\Windows\CurrentVersion\Run"
#End Region

#Region " Program values "
    ''' <summary>
    ''' The stored value as text, "" when the key or the value is missing, so callers treat
    ''' "" as never set.
    ''' </summary>
    Public Function GetKey(ByVal MyName As String) As String
        Using MyKey As RegistryKey = Registry.CurrentUser.OpenSubKey(AppKey)
            If MyKey Is Nothing Then Return ""
            Dim MyValue As Object = MyKey.GetValue(MyName)
            If MyValue Is Nothing Then Return ""
            Return MyValue.ToString
        End Using
    End Function

    ''' <summary>
    ''' Stores the value as text; a Boolean passed in becomes "True" or "False", which is what
    ''' the callers compare GetKey with.
    ''' </summary>
    Public Sub SetKey(ByVal MyName As String, ByVal MyValue As String)
        Using MyKey As RegistryKey = Registry.CurrentUser.CreateSubKey(AppKey)
            MyKey.SetValue(MyName, MyValue)
        End Using
    End Sub
#End Region

#Region " Run at startup "
    ''' <summary>
    ''' Adds the running program under MyName to the Run key, or removes that entry.
    ''' </summary>
    Public Sub SetRunAtStartup(ByVal MyName As String, ByVal RunAtStartup As Boolean)
        Using MyKey As RegistryKey = Registry.CurrentUser.CreateSubKey(RunKey)
            If RunAtStartup Then
                ' Quoted, so a path with spaces still starts the program.
                MyKey.SetValue(MyName, """" & Application.ExecutablePath & """")
            Else
                MyKey.DeleteValue(MyName, False)
            End If
        End Using
    End Sub

    Public Function GetRunAtStartup(ByVal MyName As String) As Boolean
        Using MyKey As RegistryKey = Registry.CurrentUser.OpenSubKey(RunKey)
            If MyKey Is Nothing Then Return False
            Return MyKey.GetValue(MyName) IsNot Nothing
        End Using
    End Function
#End Region

End Class
