''' <summary>
''' Lists the display's modes and switches between them through the Win32 display calls, for the
''' resolution dialog and for BasicMouse's check of the current mode.
''' </summary>
Public Class clsScreenRes

    ' The sizes kept when only the standard resolutions are asked for.
    Private Const STANDARD_RESOLUTIONS As String = "640x480,800x600,1024x768,1152x864,1280x1024,1600x1200"

    Private Const ENUM_CURRENT_SETTINGS As Integer = -1
    Private Const CDS_TEST As Integer = 2
    Private Const DISP_CHANGE_SUCCESSFUL As Integer = 0
    Private Const DISP_CHANGE_RESTART As Integer = 1
    Private Const DISP_CHANGE_BADMODE As Integer = -2
    Private Const DM_BITSPERPEL As Integer = &H40000
    Private Const DM_PELSWIDTH As Integer = &H80000
    Private Const DM_PELSHEIGHT As Integer = &H100000
    Private Const DM_DISPLAYFREQUENCY As Integer = &H400000

    'Ask to confirm a change before it, and to keep the new mode after it
    Public bConfirmPrompt As Boolean
    Public bRevertPrompt As Boolean

    ' The mode the display had when this object was made; Reset goes back to it.
    Private OriginalMode As ScreenResizer.DEVMODE

    Public Sub New()
        OriginalMode = CurrentMode()
    End Sub

    Private Shared Function CurrentMode() As ScreenResizer.DEVMODE
        Dim DevM As ScreenResizer.DEVMODE
        DevM.dmSize = CShort(Runtime.InteropServices.Marshal.SizeOf(GetType(ScreenResizer.DEVMODE)))
        ScreenResizer.EnumDisplaySettings(Nothing, ENUM_CURRENT_SETTINGS, DevM)
        Return DevM
    End Function

    ' Every mode the display lists, in its own order.
    Private Shared Function AllModes() As List(Of ScreenResizer.DEVMODE)
        Dim Modes As New List(Of ScreenResizer.DEVMODE)
        Dim DevM As ScreenResizer.DEVMODE
        DevM.dmSize = CShort(Runtime.InteropServices.Marshal.SizeOf(GetType(ScreenResizer.DEVMODE)))
        Do While ScreenResizer.EnumDisplaySettings(Nothing, Modes.Count, DevM)
            Modes.Add(DevM)
        Loop
        Return Modes
    End Function

    'Current Settings
    Public ReadOnly Property Width() As Integer
        Get
            Return CurrentMode().dmPelsWidth
        End Get
    End Property
    Public ReadOnly Property Height() As Integer
        Get
            Return CurrentMode().dmPelsHeight
        End Get
    End Property
    Public ReadOnly Property CurrentBPP() As Integer
        Get
            Return CurrentMode().dmBitsPerPel
        End Get
    End Property
    Public ReadOnly Property CurrentRefreshRate() As Integer
        Get
            Return CurrentMode().dmDisplayFrequency
        End Get
    End Property
    Public ReadOnly Property CurrentResolution() As String
        Get
            Return Width & "x" & Height
        End Get
    End Property

    'Valid Settings, as comma lists
    Public Function ValidResolutions(ByVal bStandardOnly As Boolean) As String
        Dim Standard() As String = Split(STANDARD_RESOLUTIONS, ",")
        Dim Sizes = From DevM In AllModes() Select Res = DevM.dmPelsWidth & "x" & DevM.dmPelsHeight Distinct
                    Where Not bStandardOnly OrElse Standard.Contains(Res)
        Return Join(Sizes.ToArray(), ",")
    End Function

    Public Function ValidRefreshRates(ByVal iWidth As Integer, ByVal iHeight As Integer) As String
        Dim Rates = From DevM In AllModes() Where DevM.dmPelsWidth = iWidth AndAlso DevM.dmPelsHeight = iHeight
                    Select CStr(DevM.dmDisplayFrequency) Distinct
        Return Join(Rates.ToArray(), ",")
    End Function

    Public Function ValidBPPs() As String
        Return Join((From DevM In AllModes() Select CStr(DevM.dmBitsPerPel) Distinct).ToArray(), ",")
    End Function

    'Change Resolution
    Public Function ChangeResolution(ByVal iWidth As Integer, ByVal iHeight As Integer, ByVal iBPP As Integer, ByVal iRefreshRate As Integer) As String
        Dim OldMode As ScreenResizer.DEVMODE = CurrentMode()
        Dim DevM As ScreenResizer.DEVMODE = OldMode
        DevM.dmFields = DM_BITSPERPEL Or DM_PELSWIDTH Or DM_PELSHEIGHT Or DM_DISPLAYFREQUENCY
        DevM.dmPelsWidth = iWidth
        DevM.dmPelsHeight = iHeight
        DevM.dmBitsPerPel = iBPP
        DevM.dmDisplayFrequency = iRefreshRate

        ' The mode is tested first, so the user is not asked about a mode the display refuses.
        Dim strResult As String = ResultText(ScreenResizer.ChangeDisplaySettings(DevM, CDS_TEST))
        If strResult <> "Success" Then Return strResult
        If bConfirmPrompt AndAlso MsgBox("Change the resolution to " & iWidth & "x" & iHeight & ", " & iBPP & " bits, " & _
            iRefreshRate & " Hz?", MsgBoxStyle.YesNo Or MsgBoxStyle.Question) <> MsgBoxResult.Yes Then
            Return "The change was cancelled"
        End If

        strResult = ResultText(ScreenResizer.ChangeDisplaySettings(DevM, 0))
        If strResult = "Success" AndAlso bRevertPrompt AndAlso _
            MsgBox("Keep the new resolution?", MsgBoxStyle.YesNo Or MsgBoxStyle.Question) <> MsgBoxResult.Yes Then
            ScreenResizer.ChangeDisplaySettings(OldMode, 0)
            Return "The new resolution was not kept; the old one is back"
        End If
        Return strResult
    End Function

    'Back to the mode the display had when this object was made
    Public Function Reset() As String
        Return ResultText(ScreenResizer.ChangeDisplaySettings(OriginalMode, 0))
    End Function

    Private Shared Function ResultText(ByVal iResult As Integer) As String
        Select Case iResult
            Case DISP_CHANGE_SUCCESSFUL
                Return "Success"
            Case DISP_CHANGE_RESTART
                Return "The computer must be restarted to use this resolution"
            Case DISP_CHANGE_BADMODE
                Return "The display does not support this mode"
            Case Else
                Return "The resolution could not be changed (error " & iResult & ")"
        End Select
    End Function

End Class
