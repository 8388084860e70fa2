''' <summary>
''' Kiosk browser started by BasicMouse. It lists the enabled sites of the white-list, opens the
''' first, and refuses every address whose host is not one of theirs. With an exit password the
''' form only closes when that password is given.
''' </summary>
Public Class frmBasicBrowser
    Private MyPWord As String

    ' Asks for the exit password; replaceable so the close rule can run without a modal box.
    Friend AskPassword As Func(Of String) = Function() InputBox("Please enter the 'exit' password.", Me.Text)

    Public Sub New(ByVal WSCol As Hashtable)
        Me.New(WSCol, Nothing)
    End Sub

    Public Sub New(ByVal WSCol As Hashtable, ByVal PWord As String)
        InitializeComponent()
        MyPWord = PWord

        ' The enabled flag is a Boolean, or "True"/"False" text when read from the config file.
        For Each itm As DictionaryEntry In WSCol
            If CBool(itm.Value) Then
                lstSites.Items.Add(itm.Key)
            End If
        Next

        If lstSites.Items.Count > 0 Then
            lstSites.SelectedIndex = 0
        End If
    End Sub

    ''' <summary>
    ''' True when the address's host is the host of one of the listed (enabled) sites; the status
    ''' label tells the user either way.
    ''' </summary>
    Friend Function AllowSite(ByVal url As Uri) As Boolean
        For Each site As String In lstSites.Items
            If String.Compare(ToUri(site).Host, url.Host, True) = 0 Then
                lblStatus.Text = url.ToString()
                Return True
            End If
        Next
        lblStatus.Text = "BasicBrowser will not allow you to visit 'external' sites: " & url.Host
        Return False
    End Function

    Private Shared Function ToUri(ByVal address As String) As Uri
        If Not address.Contains("://") Then
            address = "http://" & address
        End If
        Return New Uri(address)
    End Function

    Private Sub GoToAddress(ByVal address As String)
        txtAddress.Text = address
        Try
            Dim url As Uri = ToUri(address)
            If AllowSite(url) Then
                Browser.Navigate(url)
            End If
        Catch ex As UriFormatException
            lblStatus.Text = "'" & address & "' is not a valid address."
        End Try
    End Sub

    Private Sub lstSites_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles lstSites.SelectedIndexChanged
        If lstSites.SelectedIndex >= 0 Then
            GoToAddress(lstSites.SelectedItem.ToString())
        End If
    End Sub

    Private Sub btnGo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnGo.Click
        GoToAddress(txtAddress.Text)
    End Sub

    ' Links followed inside a page pass the same rule (Mono's WebBrowser raises no Navigating).
    Private Sub Browser_Navigating(ByVal sender As Object, ByVal e As System.Windows.Forms.WebBrowserNavigatingEventArgs) Handles Browser.Navigating
        e.Cancel = Not AllowSite(e.Url)
    End Sub

    Private Sub frmBasicBrowser_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        If Not String.IsNullOrEmpty(MyPWord) AndAlso AskPassword() <> MyPWord Then
            e.Cancel = True
            lblStatus.Text = "Wrong password."
        End If
    End Sub

End Class
