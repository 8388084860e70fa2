''' <summary>
''' Registration dialog. A code is accepted only when it equals this machine's code from
''' IOTool.Defrag; it is then stored in install.xml, where Main.CreateLogFile reads it at the
''' next start.
''' </summary>
Public Class frmAct
    ''' <summary>
    ''' On OK, compares the trimmed code with IOTool.Defrag, and on a match writes e-mail, name and
    ''' code to install.xml, copies them into MyEmail, MyName and MyOMy, sets P84 and calls
    ''' MainForm.CheckLogFile. MainForm must be set before OK is clicked, or that call fails on
    ''' Nothing.
    ''' </summary>
    Private nMainForm As frmBasicMouse

    Public Property MainForm() As frmBasicMouse
        Get
            Return nMainForm
        End Get
        Set(ByVal Value As frmBasicMouse)
            nMainForm = Value
        End Set
    End Property

    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK_Button.Click
        Dim io As New IOTool
        If txtCode.Text.Trim <> io.Defrag Then
            MsgBox("This registration code is not valid for this computer.", MsgBoxStyle.Exclamation, "BasicMouse and BasicBoard")
            Exit Sub
        End If

        ' Same order as Main.CreateLogFile reads the VAL elements: e-mail, name, code.
        WriteLogFile(txtEmail.Text, txtName.Text, txtCode.Text.Trim)
        ' Reached only after WriteLogFile returns, so a failed write leaves these values and P84
        ' unchanged.
        MyEmail = txtEmail.Text
        MyName = txtName.Text
        MyOMy = txtCode.Text.Trim
        P84 = True
        MainForm.CheckLogFile()

        Me.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

    Private Sub Cancel_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cancel_Button.Click
        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    Private Sub WriteLogFile(ByVal ParamArray MyValues() As String)
        Dim file2write As String = My.Computer.FileSystem.SpecialDirectories.CurrentUserApplicationData + "\install.xml"
        Dim enc As New System.Text.ASCIIEncoding
        Dim x As New System.Xml.XmlTextWriter(file2write, System.Text.Encoding.UTF8)
        Try
            x.Formatting = Xml.Formatting.Indented
            x.WriteStartDocument()
            x.WriteStartElement("INSTALL")
            For Each MyValue As String In MyValues
                x.WriteStartElement("VAL")
                ' Each value is encrypted with the key text "ASCII" under a fresh random IV and
                ' hex-encoded, so the same value gives different text on every write; characters
                ' outside ASCII become '?'.
                x.WriteAttributeString("value", Crypto.ConvertToHexString(Crypto.Encrypt("ASCII", enc.GetBytes(MyValue))))
                x.WriteEndElement()
            Next
            x.WriteEndElement()
            x.WriteEndDocument()
        Finally
            ' Closes the file even when writing throws.
            x.Close()
        End Try
    End Sub

End Class
