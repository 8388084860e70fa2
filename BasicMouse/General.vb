' Holds the program's shared settings and flags and swaps the system's normal arrow cursor.
' Cursors come either from a file or from resources embedded in the assembly. A loaded handle is
' installed through SetSystemCursor under OCR_NORMAL and then passed to DestroyCursor. The Win32
' entry points used by these helpers are declared at the end of the module.
#Region " Imports "

Imports System.IO

#End Region

Module General

#Region " Declarations "

    Public Const DemoTime As String = "300000"

    Public RunBrowser As Boolean = True
    Public AskResChange As Boolean = True
    Public DemoStarted As Boolean
    Public Reconfigure As Boolean

    ''' <summary>
    ''' LLKeyboard.IsHooked reads this flag: when it is True, holding Ctrl+Alt+Shift with R, E, D, Q
    ''' or C raises EscapeKeyPressed.
    ''' </summary>
    Public ShortCutKeysActive As Boolean
    Public HideTaskMan As Boolean
    Public HideStartMenu As Boolean
    Public P84 As Boolean
    Public MyChanged As Boolean
    Public CFGBGMode As Boolean
    Public CFGAutoSave As Boolean
    Public LoadCFGValues As Boolean
    Public MyName As String
    Public MyEmail As String
    Public MyPicFile As String
    Public MyOMy As String
    Public MyPWord As String
    Public BrowsePassReq As Boolean
    Public Dees As Long
    Public MyInputPWord As String
    Public hCursor As IntPtr

    Public MyWSCol As New Hashtable

    ''' <summary>
    ''' LLKeyboard.IsHooked checks General.MyKeyboard.Tolerate, so Tolerate only takes effect when
    ''' it is set on this shared instance.
    ''' </summary>
    Public MyKeyboard As New LLKeyboard
    Public MyMouse As New LLMouse

    Public MyfrmScreenRes As New ScreenRes.frmScreenRes

    ''' <summary>
    ''' This is the cursor id passed to SetSystemCursor, which selects the standard arrow as the
    ''' cursor being replaced.
    ''' </summary>
    Public Const OCR_NORMAL As Integer = 32512

    Public tempPath As String = System.IO.Path.GetTempPath() 'gettemppath for temporyly files

    Public ProxyServer As String
    Public UseProxy As Boolean
    Public OrderPage As String
    Public RunProg As String
    Public UseRunProg As Boolean

    Public ScrResWidth As Integer
    Public ScrResHeight As Integer
    Public ScrResBPP As Integer

    Public ShowWizard As Boolean

    Public BasicMode As Boolean


    ''' <summary>
    ''' Nothing changes if LoadCursorFromFile returns a zero handle, for example when the file is
    ''' missing. The result of SetSystemCursor is ignored.
    ''' </summary>
    Public Sub LoadCursor(ByVal MyFileName As String)
        Dim success As IntPtr
        hCursor = LoadCursorFromFile(MyFileName)
        If (hCursor.Equals(IntPtr.Zero) = False) Then
            success = SetSystemCursor(hCursor, OCR_NORMAL)
            DestroyCursor(hCursor)
        End If
    End Sub

    Public Sub RestoreDefaultCursor()
        Dim success As IntPtr
        ' The embedded arrow resource is used as the default, so a restore does not depend on any
        ' file on disk.
        hCursor = GetResCursor("BasicMouse.arrow_m.cur").Handle
        If (hCursor.Equals(IntPtr.Zero) = False) Then
            success = SetSystemCursor(hCursor, OCR_NORMAL)
            DestroyCursor(hCursor)
        End If
    End Sub

    Public Sub SaveCursor2Icon(ByVal MyCursor As Cursor)

        Dim MyIcon As Icon = Icon.FromHandle(MyCursor.Handle)
        ' The temp file name is fixed and FileMode.Create is used, so each call overwrites the
        ' previous icon.
        Dim myFile As New FileStream(tempPath + "currencursor.ico", FileMode.Create)

        MyIcon.Save(myFile)
        myFile.Close()
    End Sub

    ''' <summary>
    ''' The identifier must be the full manifest name, including the namespace prefix, as in
    ''' "BasicMouse.arrow_m.cur". On an exception the message is shown and Nothing is returned.
    ''' </summary>
    Public Function GetResCursor(ByVal strIdentifier As String) As Cursor
        Dim curMouse As Cursor

        Try
            curMouse = New Cursor(System.Reflection.Assembly.GetExecutingAssembly.GetManifestResourceStream(strIdentifier))
        Catch exError As System.Exception
            MsgBox(exError.ToString)
        End Try

        Return curMouse
    End Function


    ''' <summary>
    ''' LoadCursorFromFile takes only a path, so the resource bytes are first written to the temp
    ''' file ~cur.tmp, loaded from there, and then deleted. Every call reuses that same file name.
    ''' </summary>
    Public Function GetCursorHandle(ByVal sResource As String) As IntPtr
        Dim StreamIn As Stream = _
        System.Reflection.Assembly.GetExecutingAssembly.GetManifestResourceStream(sResource)
        Dim StreamOut As Stream = File.Create(Environment.GetEnvironmentVariable("TEMP") & "\~cur.tmp")
        Dim BinReader As New BinaryReader(StreamIn)
        Dim BinWriter As New BinaryWriter(StreamOut)
        Dim hc As IntPtr
        ' A single ReadBytes call sized to the stream length copies the whole resource in one
        ' step.
        BinWriter.Write(BinReader.ReadBytes(StreamIn.Length))
        BinWriter.Flush()
        BinWriter.Close()
        BinReader.Close()
        BinWriter = Nothing
        BinReader = Nothing
        StreamIn.Close()
        StreamOut.Close()
        StreamIn = Nothing
        StreamOut = Nothing
        hc = LoadCursorFromFile(Environment.GetEnvironmentVariable("TEMP") & "\~cur.tmp")
        File.Delete(Environment.GetEnvironmentVariable("TEMP") & "\~cur.tmp")
        GetCursorHandle = hc
    End Function


    ''' <summary>
    ''' Sequential layout keeps the fields in the native order that GetIconInfo fills through its
    ''' ByRef argument.
    ''' </summary>
    <Runtime.InteropServices.StructLayout(Runtime.InteropServices.LayoutKind.Sequential)> _
    Public Structure ICONINFO
        Dim fIcon As Boolean
        Dim xHotspot As Int32
        Dim yHotspot As Int32
        Dim hbmMask As IntPtr
        Dim hbmColor As IntPtr
    End Structure

    Public Declare Function DestroyCursor Lib "user32" (ByVal hCursor As IntPtr) As IntPtr
    ''' <summary>
    ''' The "A" alias marshals the file name as an ANSI string.
    ''' </summary>
    Public Declare Function LoadCursorFromFile Lib "user32" Alias "LoadCursorFromFileA" (ByVal lpFileName As String) As IntPtr
    Public Declare Function SetCursor Lib "user32" Alias "SetCursor" (ByVal hCursor As Integer) As Integer
    Public Declare Function SetSystemCursor Lib "user32" (ByVal hcur As IntPtr, ByVal id As Int32) As IntPtr
    Public Declare Function GetCursor Lib "user32" Alias "GetCursor" () As IntPtr
    Public Declare Function DeleteObject Lib "gdi32" (ByVal hObject As IntPtr) As Boolean
    Public Declare Function GetIconInfo Lib "user32" (ByVal hIcon As IntPtr, ByRef piconinfo As ICONINFO) As Boolean

#End Region

End Module
