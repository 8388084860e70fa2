' Changes the current display's resolution and colour depth through the Win32 user32
' display-settings calls, and reports a device's colour count through gdi32. SetResolution sizes a
' DEVMODE, fills it from EnumDisplaySettings, overwrites width, height and bits per pixel, flags
' those three fields and passes it to ChangeDisplaySettings. The Old* properties only hold values
' a caller stores there; no method here reads or writes them.
Imports System.Runtime.InteropServices

Public Class ScreenResizer

#Region "Private Structure"
#Region " Structures from Win32API "
    ''' <summary>
    ''' Bit flags for dmFields. Each is a distinct bit, so adding them in SetResolution gives the
    ''' same value as OR-ing them.
    ''' </summary>
    Private Const DM_BITSPERPEL As Integer = &H40000
    Private Const DM_PELSWIDTH As Integer = &H80000
    Private Const DM_PELSHEIGHT As Integer = &H100000

    Friend Structure POINTL
        ' Ponto (x,y)
        Public x As Integer
        Public y As Integer
    End Structure



    <StructLayout(LayoutKind.Sequential, CharSet:=CharSet.Auto)> _
    Friend Structure DEVMODE
        Private Const CCDEVICENAME As Integer = 32
        Private Const CCFORMNAME As Integer = 32
        <MarshalAs(UnmanagedType.ByValTStr, SizeConst:=CCDEVICENAME)> _
        Public dmDeviceName As [String]
        Public dmSpecVersion As Short
        Public dmDriverVersion As Short
        Public dmSize As Short
        Public dmDriverExtra As Short
        Public dmFields As Integer
        Public u1 As DEVMODE_union1
        Public dmScale As Short
        Public dmCopies As Short
        Public dmDefaultSource As Short
        Public dmPrintQuality As Short
        Public dmColor As Short
        Public dmDuplex As Short
        Public dmYResolution As Short
        Public dmTTOption As Short
        Public dmCollate As Short
        <MarshalAs(UnmanagedType.ByValTStr, SizeConst:=CCFORMNAME)> _
        Public dmFormName As [String]
        Public dmUnusedPadding As Short
        Public dmBitsPerPel As Short
        Public dmPelsWidth As Integer
        Public dmPelsHeight As Integer
        Public u2 As DEVMODE_union2
        Public dmDisplayFrequency As Integer
        Public dmICMMethod As Integer
        Public dmICMIntent As Integer
        Public dmMediaType As Integer
        Public dmDitherType As Integer
        Public dmReserved1 As Integer
        Public dmReserved2 As Integer
        Public dmPanningWidth As Integer
        Public dmPanningHeight As Integer
    End Structure

    ''' <summary>
    ''' Explicit offsets make dmPosition occupy the same 8 bytes as the four paper fields, matching
    ''' the native union.
    ''' </summary>
    <StructLayout(LayoutKind.Explicit)> Friend Structure DEVMODE_union1
        <FieldOffset(0)> Public dmOrientation As Short
        <FieldOffset(2)> Public dmPaperSize As Short
        <FieldOffset(4)> Public dmPaperLength As Short
        <FieldOffset(6)> Public dmPaperWidth As Short
        <FieldOffset(0)> Public dmPosition As POINTL
    End Structure

    ''' <summary>
    ''' Both fields sit at offset 0, so they are two names for one 4-byte value.
    ''' </summary>
    <StructLayout(LayoutKind.Explicit)> Friend Structure DEVMODE_union2
        <FieldOffset(0)> Public dmDisplayFlags As Integer
        <FieldOffset(0)> Public dmNup As Integer
    End Structure

#End Region
#End Region


    ''' <summary>
    ''' ChangeDisplaySettings returns this on success, and SetResolution treats any other code as
    ''' failure.
    ''' </summary>
    Private Const DISP_CHANGE_SUCCESSFUL As Integer = 0

    Friend Declare Auto Function EnumDisplaySettings Lib "user32.dll" (<MarshalAs(UnmanagedType.LPTStr)> ByVal lpszDeviceName As String, _
      ByVal iModeNum As Integer, ByRef lpDevMode As DEVMODE) As Boolean

    Friend Declare Auto Function ChangeDisplaySettings Lib "user32.dll" (ByRef lpDevMode As DEVMODE, _
      ByVal dwFlags As Integer) As Integer

    <DllImport("gdi32.dll", EntryPoint:="GetDeviceCaps")> _
    Public Shared Function GetDeviceCaps(ByVal hDC As IntPtr, ByVal nIndex As Integer) As Integer
    End Function
    'CheckThis   : http://support.microsoft.com/kb/121750 

    Private _OldWidth As Int32
    Private _OldHeight As Int32
    Private _OldBPP As Int32

    'Get Original Settings
    Public Property OldWidth() As Int32
        Get
            Return _OldWidth
        End Get
        Set(ByVal value As Int32)
            _OldWidth = value
        End Set
    End Property
    Public Property OldHeight() As Int32

        Get
            Return _OldHeight
        End Get
        Set(ByVal value As Int32)
            _OldHeight = value
        End Set
    End Property
    Public Property OldBPP() As Int32

        Get
            Return _OldBPP
        End Get
        Set(ByVal value As Int32)
            _OldBPP = value
        End Set
    End Property

    'Check Colures   
    Public Function DeviceColors(ByVal hDC As IntPtr) As Long

        ' Multiplies the value for index 14 by two raised to the value for index 12; for example,
        ' 1 and 24 give 16777216. The power yields a Double, which CLng converts back to a whole
        ' number.
        Return CLng(GetDeviceCaps(hDC, 14) * 2 ^ GetDeviceCaps(hDC, 12))

    End Function

    'Set Resolution
    Public Function SetResolution(ByVal Width As Int32, ByVal Height As Int32, ByVal BitsPerPixel As Short) As Boolean
        Dim DevM As DEVMODE
        ' The API reads dmSize to know the structure it is given.
        DevM.dmSize = CShort(Marshal.SizeOf(GetType(DEVMODE)))
        ' Nothing selects the current display device, and mode 0 fills the rest of the structure,
        ' so the fields left unchanged hold valid values. On failure it returns False before any
        ' change is attempted.
        If Not EnumDisplaySettings(Nothing, 0, DevM) Then Return False

        ' ChangeDisplaySettings applies only the members flagged here, so the other values copied
        ' in above are not applied.
        DevM.dmFields = DM_BITSPERPEL + DM_PELSWIDTH + DM_PELSHEIGHT
        DevM.dmPelsWidth = Width
        DevM.dmPelsHeight = Height
        DevM.dmBitsPerPel = BitsPerPixel

        ' With no flags the new mode is applied at once.
        Return ChangeDisplaySettings(DevM, 0) = DISP_CHANGE_SUCCESSFUL
    End Function

End Class
