#Region " Imports "
Imports System.Runtime.InteropServices
#End Region

''' <summary>
''' Installs a global low-level keyboard hook. Each keystroke is checked against administrator
''' hotkeys, the tolerate flag and the block lists, and is either swallowed or passed on.
''' </summary>
Public Class LLKeyboard
    '----------------------------------------------------------------------------------------
    '   IsHooked
    '       the function :
    '           DisableKeyBoard
    '           EnableKeyBoard
    '
    '   need those two lib functions:
    '       LLKeyboard.HookKeyboard
    '       LLKeyboard.UnhookKeyboard
    '----------------------------------------------------------------------------------------


#Region " constants "
    ' taken from the Platform Development Kit

    Private Const HC_ACTION As Integer = 0

    ' virtual codes
    Private Const WH_KEYBOARD_LL As Integer = 13
    ''' <summary>
    ''' Message codes that arrive in wParam of the hook callback.
    ''' </summary>
    Private Const WM_KEYDOWN As Integer = &H100
    Private Const WM_KEYUP As Integer = &H101
    Private Const WM_SYSKEYDOWN As Integer = &H104
    Private Const WM_SYSKEYUP As Integer = &H105
    Private Const VK_TAB As Integer = &H9
    Private Const VK_CONTROL As Integer = &H11
    Private Const VK_ESCAPE As Integer = &H1B
    Private Const VK_LWIN As Integer = &H5B
    Private Const VK_RWIN As Integer = &H5C

    ' Alt key
    '
    ' Specifies whether the ALT key is pressed. The value of this member is 1 if the ALT
    ' key is pressed; otherwise, it is 0.
    Private Const LLKHF_ALTDOWN As Integer = &H20

#End Region

#Region " structures "
    ' KBDLLHOOKSTRUCT
    '
    ' Defines the message passed to a WH_KEYBOARD_LL hook procedure, KeyboardHookProc.
    <StructLayout(LayoutKind.Sequential)> _
    Public Structure KBDLLHOOKSTRUCT
        ' vkCode
        '
        ' Specifies a virtual-key code. The code must be a value in the range 1 to 254.
        Public vkCode As Integer
        ' scanCode
        '
        ' Specifies a hardware scan code for the key.
        Public scanCode As Integer
        ' flags
        '
        ' Specifies the extended-key flag, event-injected flag (see the
        ' LLKHF_INJECTED constant), context code, and transition-state flag (see the
        ' LLKHF_ALTDOWN constant). This member is specified as follows. An application 
        ' can use the following values to test the keystroke flags. Testing LLKHF_INJECTED
        ' enables you to tell whether the event was injected from a process running on the
        ' local computer.

        Public flags As Integer
        ' time
        '
        ' Specifies the time stamp for this message.
        Public time As Integer
        ' dwExtraInfo
        '
        ' Specifies extra information associated with the message.
        Public dwExtraInfo As Integer
    End Structure
#End Region

#Region " delegates "
    ' CallBack
    '
    ' An application-defined or library-defined callback function used with the 
    ' Microsoft Win32 function SetWindowsHookEx. The HOOKPROC type defines a 
    ' pointer to this callback function.
    Public Delegate Function CallBack(ByVal nCode As Integer, _
                                         ByVal wParam As Integer, _
                                         ByRef lParam As KBDLLHOOKSTRUCT) As Integer
    ' KeyboardHookDelegate
    '
    ' Defines a system-wide hook procedure to monitor keyboard input events.
    Public Delegate Function KeyboardHookDelegate(ByVal Code As Integer, _
                                                     ByVal wParam As Integer, _
                                                     ByRef lParam As KBDLLHOOKSTRUCT _
                                                     ) As Integer


#End Region

#Region " declarations "
    ''' <summary>
    ''' Keeps the delegate referenced. The native hook holds only a function pointer, and if the
    ''' delegate were garbage-collected the next keystroke would call freed code.
    ''' </summary>
    Private hookproc As CallBack
    Private nRecordMode As Boolean
    Private nKeyString As String
    Private _tolerate As Boolean

#End Region
#Region " declare for the win32-api "
    ' SetWindowsHookEx:
    '
    ' Installs an application-defined hook procedure into a hook chain. You would
    ' install a hook procedure to monitor the system for certain types of events.
    ' These events are associated either with a specific thread or with all threads
    ' in the same desktop as the calling thread.
    <DllImport("user32.dll", EntryPoint:="SetWindowsHookEx", SetLastError:=True)> _
    Private Shared Function SetWindowsHookEx(ByVal idHook As Integer, _
    ByVal HookProc As CallBack, _
    ByVal hMod As IntPtr, _
    ByVal dwThreadId As UInt32 _
     ) As IntPtr
    End Function

    ' CallNextHookEx:
    '
    ' Passes the hook information to the next hook procedure in the current
    ' hook chain. A hook procedure can call this function either before or after
    ' processing the hook information.
    <DllImport("User32.dll", EntryPoint:="CallNextHookEx", CharSet:=CharSet.Auto, CallingConvention:=CallingConvention.StdCall)> _
    Public Shared Function CallNextHookEx(ByVal idHook As Integer, _
    ByVal nCode As Integer, _
    ByVal wParam As IntPtr, _
    ByRef lParam As KBDLLHOOKSTRUCT _
    ) As Integer
    End Function

    ' UnhookWindowsHookEx
    '
    ' Removes a hook procedure installed in a hook chain by the SetWindowsHookEx
    ' function.
    <DllImport("User32.dll", EntryPoint:="UnhookWindowsHookEx", CharSet:=CharSet.Auto, CallingConvention:=CallingConvention.StdCall)> _
    Public Shared Function UnhookWindowsHookEx(ByVal idHook As Integer _
    ) As Boolean
    End Function

    <DllImport("user32.dll", EntryPoint:="PostMessage", CharSet:=CharSet.Auto)> _
    Private Shared Function PostMessage(ByVal hWnd As Integer, _
    ByVal msg As Integer, _
    ByVal wParam As Integer, _
    ByVal lParam As IntPtr _
    ) As Integer
    End Function

    ' GetModuleHandle
    <DllImport("kernel32.dll", EntryPoint:="GetModuleHandle", SetLastError:=True)> _
    Public Shared Function GetModuleHandle(ByVal lpModuleName As String _
    ) As IntPtr
    End Function
    '----------------------------------------------------------------------------------------------
    '   Additional GetAsyncKeyState Declaration to check for special keys
    '   we may block, which generate no message, if they are pressed together
    '   with a "call" of other keys.
    '----------------------------------------------------------------------------------------------

    ' GetAsyncKeyState:
    '
    ' Determines whether a key is up or down at the time the function is called, 
    ' and whether the key was pressed after a previous call to GetAsyncKeyState.
    Public Declare Function GetAsyncKeyState Lib "user32" _
        (ByVal vKey As Integer) As Integer

    ' GetKeyState
    '
    ' Retrieves the status of the specified virtual key.
    ' The status specifies whether the key is up, down, or toggled (on, off-alternating 
    ' each time the key is pressed).
    Public Declare Function GetKeyState Lib "user32" _
        (ByVal vKey As Integer) As Integer
#End Region

    ''' <summary>
    ''' Raised with the letter of an administrator hotkey (Ctrl+Alt+Shift plus R, E, D, Q or C).
    ''' </summary>
    Public Event EscapeKeyPressed(ByVal WhichKey As String)

    ''' <summary>
    ''' While True, IsHooked lets every key through once the administrator hotkeys have been
    ''' checked.
    ''' </summary>
    Property Tolerate() As Boolean
        Get
            Tolerate = _tolerate
        End Get
        Set(ByVal TheValue As Boolean)
            _tolerate = TheValue
        End Set
    End Property

    Public Property RecordMode() As Boolean
        Get
            RecordMode = nRecordMode
        End Get

        Set(ByVal TheValue As Boolean)
            nRecordMode = TheValue
        End Set
    End Property

    Public Property KeyString() As String
        Get
            KeyString = nKeyString
        End Get

        Set(ByVal TheValue As String)
            nKeyString = TheValue
        End Set
    End Property

#Region " private definitions "
    '   IsHooked:
    Public Function IsHooked(ByRef Hookstruct As KBDLLHOOKSTRUCT, ByVal MyWparam As Integer) As Boolean
        '-----------------------------------------------------------------------------------------
        '   We all know the vk_Tab, the cTrl-esc and the (win-) Menu-Key and the ALT-TAB 
        '   constants. We defined them too... So, IsHooked is called every time, on of this 
        '   keys is either pressed or released. we check for such constants.
        ' (This procedure won't edit the hookstruct to be created as new data structure)
        ' 
        '-----------------------------------------------------------------------------------------
        If General.ShortCutKeysActive Then
            ' Checked only on key-down, with Alt, Ctrl and Shift held (the high bit of each state).
            ' The key is not swallowed (False), so the keystroke still reaches the system after the
            ' event is raised.
            If (GetAsyncKeyState(Keys.Menu) And GetAsyncKeyState(VK_CONTROL) And GetAsyncKeyState(Keys.ShiftKey) And &H8000 And (Hookstruct.vkCode = Asc("R")) And (MyWparam = WM_KEYDOWN)) Then
                RaiseEvent EscapeKeyPressed("R")
                Return False
            End If
            If (GetAsyncKeyState(Keys.Menu) And GetAsyncKeyState(VK_CONTROL) And GetAsyncKeyState(Keys.ShiftKey) And &H8000 And (Hookstruct.vkCode = Asc("E")) And (MyWparam = WM_KEYDOWN)) Then
                RaiseEvent EscapeKeyPressed("E")
                Return False
            End If
            If (GetAsyncKeyState(Keys.Menu) And GetAsyncKeyState(VK_CONTROL) And GetAsyncKeyState(Keys.ShiftKey) And &H8000 And (Hookstruct.vkCode = Asc("D")) And (MyWparam = WM_KEYDOWN)) Then
                RaiseEvent EscapeKeyPressed("D")
                Return False
            End If
            If (GetAsyncKeyState(Keys.Menu) And GetAsyncKeyState(VK_CONTROL) And GetAsyncKeyState(Keys.ShiftKey) And &H8000 And (Hookstruct.vkCode = Asc("Q")) And (MyWparam = WM_KEYDOWN)) Then
                RaiseEvent EscapeKeyPressed("Q")
                Return False
            End If
            If (GetAsyncKeyState(Keys.Menu) And GetAsyncKeyState(VK_CONTROL) And GetAsyncKeyState(Keys.ShiftKey) And &H8000 And (Hookstruct.vkCode = Asc("C")) And (MyWparam = WM_KEYDOWN)) Then
                RaiseEvent EscapeKeyPressed("C")
                Return False
            End If
        End If

        ' Reached only after the hotkey checks, so hotkeys still fire while tolerating or while
        ' BlockAll is on.
        If General.MyKeyboard.Tolerate Then Return False
        '-----------------------------------------------------------------------------------------
        '
        ' BlockAll:
        ' If BlockAll is set to True, no other function has to be performed. in this case, we
        '  Return True.
        If BlockAll = True Then
            ' Swallows every key that was not an administrator hotkey.
            Return True
        End If
        ' MyKeylist:
        ' If not and the Virtual Key code is defined in MyKeyList, the machine prevents any
        '  further KeyBoardActitivity and that procedure returns TRUE.
        If MyScanCodeList.ContainsKey(Hookstruct.scanCode) = True Then
            Return True
        End If

        If MyKeyList.ContainsKey(Key:=Hookstruct.vkCode) = True Then
            Return True
        End If

        '-----------------------------------------------------------------------------------------
        ' these are dedicated switched once the machine knows about
        '  ' we have to check for the ALT key + another secondary key now...
        If BlockAltTab = True AndAlso (GetAsyncKeyState(Keys.Menu) And &H8000 And (Hookstruct.vkCode = VK_TAB)) Then
            Return (True)
        End If

        ' BlockWinKey
        If BlockWinKeys = True AndAlso (Hookstruct.vkCode = VK_LWIN Or Hookstruct.vkCode = VK_RWIN) Then
            Return(True)
        End If
        ' BlockMenuKey: the application (menu) key, VK_APPS.
        If BlockMenuKey = True AndAlso Hookstruct.vkCode = Keys.Apps Then
            Return (True)
        End If

        Return(False)
    End Function

    Public Sub HookedState(ByVal Text As String)

    End Sub

    ''' <summary>
    ''' Hook procedure. A negative Code must be passed on untouched. Returning 1 swallows the key.
    ''' WM_SYSKEYUP is not inspected, so those releases always pass.
    ''' </summary>
    Public Function KeyboardCallback(ByVal Code As Integer, _
                            ByVal wParam As Integer, _
                            ByRef lParam As KBDLLHOOKSTRUCT) As Integer
        If (Code >= HC_ACTION) Then
            Select Case wParam
                Case WM_KEYDOWN, WM_SYSKEYDOWN, WM_KEYUP
                    If Code = HC_ACTION AndAlso IsHooked(lParam, wParam) Then
                        Return 1
                    End If
            End Select
        End If
        ' Every key not swallowed above goes on down the hook chain.
        Return CallNextHookEx(KeyboardHandle, Code, wParam, lParam)
    End Function

    ''' <summary>
    ''' Zero means no hook is installed; Hooked() tests only this value.
    ''' </summary>
    Public KeyboardHandle As Integer
    Public MyKeyList As New SortedList
    Public MyScanCodeList As New SortedList
    Public BlockAltTab As Boolean
    Public BlockWinKeys As Boolean
    Public BlockMenuKey As Boolean
    Public BlockAll As Boolean
    Public BlockBasic As Boolean
    Public BlockAdvanced As Boolean
    Public KeylistCounter As Integer
    '
    Public Function DefineKeyPress(ByVal MyHS As KBDLLHOOKSTRUCT) As String
        '
        Dim retval As String

        retval = retval & GetAsyncKeyState(Keys.Menu)
        retval = retval & GetAsyncKeyState(VK_CONTROL)
        retval = retval & GetAsyncKeyState(Keys.ShiftKey)
        retval = retval & MyHS.vkCode
        '
        Return (retval)
    End Function

#End Region

#Region " public Code "

    '
     Public Sub HookKeyboard()
        ' overriden windows keys
        ' A second hook would leave the first one installed with no handle to remove it.
        If KeyboardHandle <> 0 Then Exit Sub

        hookproc = AddressOf KeyboardCallback
              ' Thread id 0 with this process's module handle makes the hook global for the
              ' desktop. The callback runs on the installing thread, which must keep pumping
              ' messages or input stalls.
              KeyboardHandle = SetWindowsHookEx( _
            WH_KEYBOARD_LL, _
                    hookproc, _
                    GetModuleHandle(System.Diagnostics.Process.GetCurrentProcess.MainModule.ModuleName), _
                    0)

        CheckHooked()

    End Sub
    '
    Public Sub RecordKeyboard()
        '
        ' enables recording generates a string for every constant and exposes it via
        '   property procedures.
        '
        '----------------------------------------------------------------------------------------
        '   IsHooked will be overriden by a Record Switch, sets to True, if IsHooked was
        '   opteratet...

        RecordMode = True
        ' As in HookKeyboard: an installed hook is kept, not overwritten by a second one.
        If KeyboardHandle <> 0 Then Exit Sub
        hookproc = AddressOf KeyboardCallback
        KeyboardHandle = SetWindowsHookEx( _
            WH_KEYBOARD_LL, _
            hookproc, _
            GetModuleHandle(System.Diagnostics.Process.GetCurrentProcess.MainModule.ModuleName), _
            0)

        CheckHooked()

    End Sub

    Public Sub CheckHooked()
        If (Hooked()) Then
        End If
    End Sub

    Private Function Hooked()
        If KeyboardHandle <> 0 Then
            Return (True)
        Else
            Return (False)

        End If
    End Function

    Public Sub UnhookKeyboard()

        '
        If Hooked() Then
            UnhookWindowsHookEx(KeyboardHandle)
            KeyboardHandle = 0
        End If


    End Sub
    '
    Public Sub DisableKeyboard()
        ' Disabling the keyboard means installing the blocking hook; EnableKeyboard removes it.
        HookKeyboard()
    End Sub
    '
    Public Sub EnableKeyboard()
        UnhookKeyboard()
    End Sub

#End Region

End Class
