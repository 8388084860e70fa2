#Region " Imports "
Imports System.Runtime.InteropServices
#End Region

''' <summary>
''' Installs a global low-level mouse hook. Each button and wheel message is checked against the
''' tolerate flag, the click area, the blocked buttons and the merge switch, and is either
''' swallowed or passed on.
''' </summary>
Public Class LLMouse
    '----------------------------------------------------------------------------------------
    '   IsHooked
    '       the function :
    '           DisableMouse
    '           EnableMouse
    '
    '   need those two lib functions:
    '       LLMouse.HookMouse
    '       LLMouse.UnhookMouse
    '----------------------------------------------------------------------------------------


#Region " constants "
    ' taken from the Platform Development Kit

    Private Const HC_ACTION As Integer = 0

    Private Const WH_MOUSE_LL As Integer = 14
    ''' <summary>
    ''' Message codes that arrive in wParam of the hook callback.
    ''' </summary>
    Private Const WM_LBUTTONDOWN As Integer = &H201
    Private Const WM_LBUTTONUP As Integer = &H202
    Private Const WM_RBUTTONDOWN As Integer = &H204
    Private Const WM_RBUTTONUP As Integer = &H205
    Private Const WM_MBUTTONDOWN As Integer = &H207
    Private Const WM_MBUTTONUP As Integer = &H208
    Private Const WM_MOUSEWHEEL As Integer = &H20A
    Private Const WM_MOUSEHWHEEL As Integer = &H20E

    ' mouse_event flags
    Private Const MOUSEEVENTF_LEFTDOWN As Integer = &H2
    Private Const MOUSEEVENTF_LEFTUP As Integer = &H4

    ''' <summary>
    ''' Sent as dwExtraInfo with the left clicks that MergeButtons puts in place of right and
    ''' middle clicks, so the callback knows them again and lets them pass.
    ''' </summary>
    Private Shared ReadOnly MergeMark As New IntPtr(&H424D4C4C)

#End Region

#Region " structures "
    ' MSLLHOOKSTRUCT
    '
    ' Defines the message passed to a WH_MOUSE_LL hook procedure, MouseCallback.
    <StructLayout(LayoutKind.Sequential)> _
    Public Structure MSLLHOOKSTRUCT
        ' pt
        '
        ' The x- and y-coordinates of the cursor, in screen coordinates.
        Public x As Integer
        Public y As Integer
        ' mouseData
        '
        ' For the wheel messages the high word holds the wheel delta.
        Public mouseData As Integer
        ' flags
        '
        ' The event-injected flag (LLMHF_INJECTED = 1) is set for events that come from
        ' mouse_event or SendInput.
        Public flags As Integer
        ' time
        '
        ' Specifies the time stamp for this message.
        Public time As Integer
        ' dwExtraInfo
        '
        ' Specifies extra information associated with the message.
        Public dwExtraInfo As IntPtr
    End Structure
#End Region

#Region " delegates "
    ' CallBack
    '
    ' An application-defined or library-defined callback function used with the 
    ' Microsoft Win32 function SetWindowsHookEx.
    Public Delegate Function CallBack(ByVal nCode As Integer, _
                                         ByVal wParam As Integer, _
                                         ByRef lParam As MSLLHOOKSTRUCT) As Integer

#End Region

#Region " declarations "
    ''' <summary>
    ''' Keeps the delegate referenced. The native hook holds only a function pointer, and if the
    ''' delegate were garbage-collected the next mouse event would call freed code.
    ''' </summary>
    Private hookproc As CallBack
    Private _tolerate As Boolean

#End Region
#Region " declare for the win32-api "
    ' SetWindowsHookEx:
    '
    ' Installs an application-defined hook procedure into a hook chain.
    <DllImport("user32.dll", EntryPoint:="SetWindowsHookEx", SetLastError:=True)> _
    Private Shared Function SetWindowsHookEx(ByVal idHook As Integer, _
    ByVal HookProc As CallBack, _
    ByVal hMod As IntPtr, _
    ByVal dwThreadId As UInt32 _
     ) As IntPtr
    End Function

    ' CallNextHookEx:
    '
    ' Passes the hook information to the next hook procedure in the current hook chain.
    <DllImport("User32.dll", EntryPoint:="CallNextHookEx", CharSet:=CharSet.Auto, CallingConvention:=CallingConvention.StdCall)> _
    Private Shared Function CallNextHookEx(ByVal idHook As Integer, _
    ByVal nCode As Integer, _
    ByVal wParam As IntPtr, _
    ByRef lParam As MSLLHOOKSTRUCT _
    ) As Integer
    End Function

    ' UnhookWindowsHookEx
    '
    ' Removes a hook procedure installed in a hook chain by SetWindowsHookEx.
    <DllImport("User32.dll", EntryPoint:="UnhookWindowsHookEx", CharSet:=CharSet.Auto, CallingConvention:=CallingConvention.StdCall)> _
    Private Shared Function UnhookWindowsHookEx(ByVal idHook As Integer _
    ) As Boolean
    End Function

    ' mouse_event
    '
    ' Synthesizes mouse motion and button clicks.
    <DllImport("user32.dll", EntryPoint:="mouse_event")> _
    Private Shared Sub mouse_event(ByVal dwFlags As Integer, _
    ByVal dx As Integer, _
    ByVal dy As Integer, _
    ByVal dwData As Integer, _
    ByVal dwExtraInfo As IntPtr)
    End Sub

    ' GetModuleHandle
    <DllImport("kernel32.dll", EntryPoint:="GetModuleHandle", SetLastError:=True)> _
    Private Shared Function GetModuleHandle(ByVal lpModuleName As String _
    ) As IntPtr
    End Function
#End Region

    ''' <summary>
    ''' While True, every mouse event passes.
    ''' </summary>
    Property Tolerate() As Boolean
        Get
            Tolerate = _tolerate
        End Get
        Set(ByVal TheValue As Boolean)
            _tolerate = TheValue
        End Set
    End Property

#Region " private definitions "
    ''' <summary>
    ''' Zero means no hook is installed.
    ''' </summary>
    Public MouseHandle As Integer
    Public LeftBlocked As Boolean
    Public RightBlocked As Boolean
    Public MiddleBlocked As Boolean
    Public ScrollWheelBlocked As Boolean
    ''' <summary>
    ''' All buttons --> Left Mouse: right and middle clicks are swallowed and a left click is
    ''' sent in their place.
    ''' </summary>
    Public MergeButtons As Boolean
    Public BlockBasic As Boolean
    ''' <summary>
    ''' The click area in screen coordinates. While it is not empty, clicks outside it are
    ''' swallowed. A field, so that its X, Y, Width and Height can be set one by one.
    ''' </summary>
    Public ScreenArea As Rectangle

    '   IsHooked: True swallows the message.
    Public Function IsHooked(ByRef Hookstruct As MSLLHOOKSTRUCT, ByVal MyWparam As Integer) As Boolean
        If Tolerate Then Return False

        Select Case MyWparam
            Case WM_MOUSEWHEEL, WM_MOUSEHWHEEL
                Return ScrollWheelBlocked
            Case WM_LBUTTONDOWN, WM_LBUTTONUP, WM_RBUTTONDOWN, WM_RBUTTONUP, WM_MBUTTONDOWN, WM_MBUTTONUP
                If Not ScreenArea.IsEmpty AndAlso Not ScreenArea.Contains(Hookstruct.x, Hookstruct.y) Then
                    Return True
                End If
            Case Else
                Return False
        End Select

        Select Case MyWparam
            Case WM_LBUTTONDOWN, WM_LBUTTONUP
                ' The left clicks sent in place of merged buttons pass even when left is blocked.
                If MergeButtons AndAlso Hookstruct.dwExtraInfo = MergeMark Then Return False
                Return LeftBlocked
            Case WM_RBUTTONDOWN, WM_RBUTTONUP
                If RightBlocked Then Return True
            Case WM_MBUTTONDOWN, WM_MBUTTONUP
                If MiddleBlocked Then Return True
        End Select

        If MergeButtons Then
            ' A right or middle down becomes a left down, its up a left up.
            If MyWparam = WM_RBUTTONDOWN Or MyWparam = WM_MBUTTONDOWN Then
                mouse_event(MOUSEEVENTF_LEFTDOWN, 0, 0, 0, MergeMark)
            Else
                mouse_event(MOUSEEVENTF_LEFTUP, 0, 0, 0, MergeMark)
            End If
            Return True
        End If

        Return False
    End Function

    ''' <summary>
    ''' Hook procedure. A negative Code must be passed on untouched. Returning 1 swallows the
    ''' message.
    ''' </summary>
    Public Function MouseCallback(ByVal Code As Integer, _
                            ByVal wParam As Integer, _
                            ByRef lParam As MSLLHOOKSTRUCT) As Integer
        If Code = HC_ACTION AndAlso IsHooked(lParam, wParam) Then
            Return 1
        End If
        ' Every message not swallowed above goes on down the hook chain.
        Return CallNextHookEx(MouseHandle, Code, wParam, lParam)
    End Function

#End Region

#Region " public Code "

    Public Sub HookMouse()
        ' A second hook would leave the first one installed with no handle to remove it.
        If MouseHandle <> 0 Then Exit Sub

        hookproc = AddressOf MouseCallback
        ' Thread id 0 with this process's module handle makes the hook global for the desktop.
        MouseHandle = SetWindowsHookEx( _
            WH_MOUSE_LL, _
            hookproc, _
            GetModuleHandle(System.Diagnostics.Process.GetCurrentProcess.MainModule.ModuleName), _
            0)
    End Sub

    Public Sub UnhookMouse()
        If MouseHandle <> 0 Then
            UnhookWindowsHookEx(MouseHandle)
            MouseHandle = 0
        End If
    End Sub
    '
    Public Sub DisableMouse()
        ' Disabling the mouse means installing the blocking hook; EnableMouse removes it.
        HookMouse()
    End Sub
    '
    Public Sub EnableMouse()
        UnhookMouse()
    End Sub

#End Region

End Class
