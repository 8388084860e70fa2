Imports BasicBrowser

Public Class BasicBrowserTests

    ' As Main builds it: flags as Boolean or as "True"/"False" text from the config file.
    Private Shared Function NewBrowser(ByVal PWord As String) As frmBasicBrowser
        Dim ht As New Collections.Hashtable
        ht.Add("http://www.funbrain.com", True)
        ht.Add("http://www.pbskids.org", "True")
        ht.Add("http://www.off.com", "False")
        Return New frmBasicBrowser(ht, PWord)
    End Function

    <Fact>
    Public Sub ListsTheEnabledSitesAndOpensTheFirst()
        Using f As frmBasicBrowser = NewBrowser(Nothing)
            ' Sorting before comparing keeps the check independent of the Hashtable's enumeration
            ' order, which also decides which enabled site the list holds first.
            Assert.Equal(New Object() {"http://www.funbrain.com", "http://www.pbskids.org"}, f.lstSites.Items.Cast(Of Object).OrderBy(Function(s) s).ToArray())
            ' The opened site is whichever the list holds first, so the address box is compared
            ' with item 0 rather than with a fixed URL.
            Assert.Equal(f.lstSites.Items(0), f.txtAddress.Text)
            Assert.Equal(New Uri(f.txtAddress.Text).ToString(), f.lblStatus.Text)
        End Using
    End Sub

    <Fact>
    Public Sub OnlyHostsOfEnabledSitesAreAllowed()
        Using f As frmBasicBrowser = NewBrowser(Nothing)
            ' Host matching ignores case and path, so an upper-case host with a deep path still
            ' passes.
            Assert.True(f.AllowSite(New Uri("http://WWW.PBSKIDS.ORG/games/page.html")))
            Assert.False(f.AllowSite(New Uri("http://www.example.com/")))
            Assert.Contains("'external'", f.lblStatus.Text)
            ' A site that is in the table but flagged "False" is refused like an unknown host.
            Assert.False(f.AllowSite(New Uri("http://www.off.com/")))
        End Using
    End Sub

    <Fact>
    Public Sub ClosesOnlyWithTheRightPassword()
        Using f As frmBasicBrowser = NewBrowser("secret")
            f.Show()
            ' Because AskPassword can be replaced, the prompt is answered without a dialog; a
            ' wrong answer cancels Close, so the form stays visible.
            f.AskPassword = Function() "wrong"
            f.Close()
            Assert.True(f.Visible)
            f.AskPassword = Function() "secret"
            f.Close()
            Assert.False(f.Visible)
        End Using
    End Sub

    <Fact>
    Public Sub ClosesWithoutAskingWhenNoPassword()
        Using f As frmBasicBrowser = NewBrowser(Nothing)
            f.Show()
            ' Throwing here proves that Close never prompts when the password is Nothing.
            f.AskPassword = Function()
                                Throw New InvalidOperationException("asked")
                            End Function
            f.Close()
            Assert.False(f.Visible)
        End Using
    End Sub

End Class
