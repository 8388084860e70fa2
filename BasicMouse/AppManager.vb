''' <summary>
''' Checks and completes the web site addresses entered for the browser.
''' </summary>
Public Class AppManager

    ''' <summary>
    ''' True for a well-formed absolute http or https address.
    ''' </summary>
    Public Shared Function IsValidUrl(ByVal Url As String) As Boolean
        Dim MyUri As Uri
        Return Uri.TryCreate(Url, UriKind.Absolute, MyUri) AndAlso _
            (MyUri.Scheme = Uri.UriSchemeHttp OrElse MyUri.Scheme = Uri.UriSchemeHttps)
    End Function

    ''' <summary>
    ''' The address with "http://" put in front when it has no scheme.
    ''' </summary>
    Public Shared Function FixURL(ByVal Url As String) As String
        If Url.Contains("://") Then Return Url
        Return "http://" & Url
    End Function

End Class
