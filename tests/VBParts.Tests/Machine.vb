Imports System.IO
Imports System.Runtime.InteropServices

''' <summary>
''' A fresh user for the program (home folder: registry and settings; TEMP), and what the tests
''' need of the Win32 stand-in: key and mouse events, and hooks that record what the program's
''' hooks hand on.
''' </summary>
Public Module Machine

    Public ReadOnly Home As String = NewHome()

    Private Function NewHome() As String
        Dim dir As String = Path.Combine(Path.GetTempPath(), "bm-tests-" & Process.GetCurrentProcess().Id)
        Directory.CreateDirectory(dir)
        Environment.SetEnvironmentVariable("HOME", dir)
        Environment.SetEnvironmentVariable("XDG_CONFIG_HOME", Path.Combine(dir, ".config"))
        Environment.SetEnvironmentVariable("XDG_DATA_HOME", Path.Combine(dir, ".local/share"))
        Environment.SetEnvironmentVariable("TEMP", dir)
        Return dir
    End Function

    Public Delegate Function HookProc(ByVal nCode As Integer, ByVal wParam As Integer, ByVal lParam As IntPtr) As Integer
    Public Declare Function SetWindowsHookEx Lib "user32" (ByVal idHook As Integer, ByVal proc As HookProc, ByVal hMod As IntPtr, ByVal threadId As UInteger) As Integer
    Public Declare Function UnhookWindowsHookEx Lib "user32" (ByVal hook As Integer) As Boolean
    Public Declare Sub keybd_event Lib "user32" (ByVal vk As Byte, ByVal scan As Byte, ByVal flags As Integer, ByVal extra As IntPtr)
    Public Declare Sub mouse_event Lib "user32" (ByVal flags As Integer, ByVal dx As Integer, ByVal dy As Integer, ByVal data As Integer, ByVal extra As IntPtr)
    Public Declare Function GetCursor Lib "user32" () As IntPtr

    Public Sub Press(ByVal ParamArray keys() As Keys)
        For Each k In keys
            keybd_event(CByte(k), 0, 0, IntPtr.Zero)
        Next
        For i = keys.Length - 1 To 0 Step -1
            keybd_event(CByte(keys(i)), 0, 2, IntPtr.Zero)
        Next
    End Sub

    ''' <summary>
    ''' Installed before the program's hook, so it is called after it and sees only the events
    ''' that the program's hook handed on: (message, key or x, y) of each.
    ''' </summary>
    Public Class Recorder
        Implements IDisposable
        Public ReadOnly Events As New List(Of Integer())
        Private ReadOnly Proc As HookProc
        Private ReadOnly Handle As Integer

        Public Sub New(ByVal hookType As Integer)
            Proc = Function(nCode, wParam, lParam)
                       Events.Add(New Integer() {wParam, Marshal.ReadInt32(lParam), Marshal.ReadInt32(lParam, 4)})
                       Return 0
                   End Function
            Handle = SetWindowsHookEx(hookType, Proc, IntPtr.Zero, 0)
        End Sub

        Public Function Messages() As Integer()
            Return Events.Select(Function(e) e(0)).ToArray()
        End Function

        Public Sub Dispose() Implements IDisposable.Dispose
            UnhookWindowsHookEx(Handle)
        End Sub
    End Class

End Module
