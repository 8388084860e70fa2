#Region " Imports "
Imports System.IO
Imports System.Xml
Imports System.Globalization
Imports System.Security.Cryptography
#End Region

''' <summary>
''' Writes BasicMouseCFG.xml for Main.ReadConfigFile, gives this machine's code for the
''' licence check, keeps the shareware trial and builds the order page.
''' </summary>
Public Class IOTool

#Region " Declarations "
    ''' <summary>
    ''' Days the shareware version runs, counted from the first start.
    ''' </summary>
    Private Const TrialDays As Integer = 30
    Private Const FirstRunKey As String = "FirstRun"
    Private Const AffiliateKey As String = "AffiliateID"
    Private Const VendorPage As String = "http://www.shareware-vendor.example/"
    Private Const DateFormat As String = "yyyy-MM-dd"
#End Region

#Region " Config file "
    ''' <summary>
    ''' Writes one Setting element (key, value) for every key that Main.ReadConfigFile reads,
    ''' from General, MyKeyboard and MyMouse. The folder is created when it is missing.
    ''' </summary>
    Public Sub CreateConfigFile(ByVal MyFileName As String)
        Dim MyFolder As String = Path.GetDirectoryName(MyFileName)
        If MyFolder.Length > 0 Then Directory.CreateDirectory(MyFolder)

        Dim x As New XmlTextWriter(MyFileName, System.Text.Encoding.UTF8)
        x.Formatting = Formatting.Indented
        Try
            x.WriteStartDocument()
            x.WriteStartElement("BasicMouseCFG")

            WriteSetting(x, "BGMODE", CFGBGMode)
            WriteSetting(x, "AUTOSAVE", CFGAutoSave)
            ' Strings still Nothing are left out, so they are Nothing again after the next start.
            If Not IsNothing(MyPicFile) Then WriteSetting(x, "LOGO", MyPicFile)
            WriteSetting(x, "RUNBROWSER", RunBrowser)
            WriteSetting(x, "ASKRESCHANGE", AskResChange)
            WriteSetting(x, "BLOCKALTTAB", MyKeyboard.BlockAltTab)
            WriteSetting(x, "BLOCKWINKEY", MyKeyboard.BlockWinKeys)
            WriteSetting(x, "BLOCKMENUKEY", MyKeyboard.BlockMenuKey)
            WriteSetting(x, "BLOCKLEFTMOUSE", MyMouse.LeftBlocked)
            WriteSetting(x, "BLOCKMIDDLEMOUSE", MyMouse.MiddleBlocked)
            WriteSetting(x, "BLOCKSCROLLWHEEL", MyMouse.ScrollWheelBlocked)
            WriteSetting(x, "BLOCKRIGHTMOUSE", MyMouse.RightBlocked)
            WriteSetting(x, "MERGEBUTTONS", MyMouse.MergeButtons)
            WriteSetting(x, "SCKACTIVE", ShortCutKeysActive)
            WriteSetting(x, "HIDETASKMAN", HideTaskMan)
            WriteSetting(x, "HIDESTARTMENU", HideStartMenu)

            ' One WEBSITE per site, its check state in the enabled attribute.
            For Each MySite As DictionaryEntry In MyWSCol
                x.WriteStartElement("Setting")
                x.WriteAttributeString("key", "WEBSITE")
                x.WriteAttributeString("value", CStr(MySite.Key))
                x.WriteAttributeString("enabled", CStr(MySite.Value))
                x.WriteEndElement()
            Next

            ' One BLOCKKEY per virtual key code of MyKeyList.
            For Each MyKeyCon As Object In MyKeyboard.MyKeyList.Keys
                WriteSetting(x, "BLOCKKEY", MyKeyCon)
            Next

            WriteSetting(x, "CLICKAREAHEIGHT", MyMouse.ScreenArea.Height)
            WriteSetting(x, "CLICKAREAWIDTH", MyMouse.ScreenArea.Width)
            WriteSetting(x, "CLICKAREAX", MyMouse.ScreenArea.X)
            WriteSetting(x, "CLICKAREAY", MyMouse.ScreenArea.Y)

            ' The password is stored encrypted, as ExtractHexString in Main reads it back.
            Dim enc As New System.Text.ASCIIEncoding
            Dim b As Byte() = Crypto.Encrypt("ASCII", enc.GetBytes(If(MyPWord, "")))
            WriteSetting(x, "PWORD", Crypto.ConvertToHexString(b))
            WriteSetting(x, "BRPWORD", BrowsePassReq)
            If Not IsNothing(ProxyServer) Then WriteSetting(x, "PROXY", ProxyServer)
            WriteSetting(x, "USEPROXY", UseProxy)
            If Not IsNothing(RunProg) Then WriteSetting(x, "RUNPROG", RunProg)
            WriteSetting(x, "USERUNPROG", UseRunProg)

            x.WriteEndElement()
            x.WriteEndDocument()
        Finally
            x.Close()
        End Try
    End Sub

    Private Sub WriteSetting(ByVal x As XmlTextWriter, ByVal MyKey As String, ByVal MyValue As Object)
        x.WriteStartElement("Setting")
        x.WriteAttributeString("key", MyKey)
        ' Booleans become "True"/"False", which CType(..., Boolean) reads back.
        x.WriteAttributeString("value", CStr(MyValue))
        x.WriteEndElement()
    End Sub
#End Region

#Region " Licence / trial "
    ''' <summary>
    ''' This machine's code, compared by Main with the code registered in install.xml. It is a
    ''' hash of the machine, so it is never empty and the same on every start.
    ''' </summary>
    Public Function Defrag() As String
        Dim enc As New System.Text.UTF8Encoding
        Dim MyMachine As String = Environment.MachineName & "|" & Environment.ProcessorCount.ToString
        Using MySha As SHA256 = SHA256.Create()
            Dim MyHash As Byte() = MySha.ComputeHash(enc.GetBytes(MyMachine))
            Return Crypto.ConvertToHexString(MyHash).Substring(0, 16)
        End Using
    End Function

    ''' <summary>
    ''' Keeps the date of the first run (encrypted, in the registry), sets Dees to the days left
    ''' of the trial and returns False once they are used up. A date that cannot be read, or a
    ''' clock set back before the first run, ends the trial too.
    ''' </summary>
    Public Function Stamper() As Boolean
        Dim MyRT As New RegistryTool
        Dim enc As New System.Text.ASCIIEncoding
        Dim Stored As String = MyRT.GetKey(FirstRunKey)
        Dim FirstRun As Date

        If Stored = "" Then
            FirstRun = Date.Today
            Dim b As Byte() = Crypto.Encrypt("ASCII", enc.GetBytes(FirstRun.ToString(DateFormat, CultureInfo.InvariantCulture)))
            MyRT.SetKey(FirstRunKey, Crypto.ConvertToHexString(b))
        Else
            Dim Readable As Boolean
            Try
                Dim b As Byte() = Crypto.Decrypt("ASCII", Crypto.ConvertFromHexString(Stored))
                Readable = Date.TryParseExact(enc.GetString(b), DateFormat, CultureInfo.InvariantCulture, DateTimeStyles.None, FirstRun)
            Catch ex As Exception
                Readable = False
            End Try
            If Not Readable OrElse Date.Today < FirstRun Then
                Dees = 0
                Return False
            End If
        End If

        Dees = TrialDays - (Date.Today - FirstRun).Days
        If Dees <= 0 Then
            Dees = 0
            Return False
        End If
        Return True
    End Function

    ''' <summary>
    ''' Sets OrderPage to the vendor's page, carrying the affiliate id when the registry holds
    ''' one.
    ''' </summary>
    Public Sub AffiliateTracking()
        Dim MyRT As New RegistryTool
        Dim AffiliateID As String = MyRT.GetKey(AffiliateKey)
        If AffiliateID.Length > 0 Then
            OrderPage = VendorPage & "?affiliate=" & Uri.EscapeDataString(AffiliateID)
        Else
            OrderPage = VendorPage
        End If
    End Sub
#End Region

End Class
