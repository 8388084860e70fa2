Imports System.Reflection
Imports System.Runtime.Serialization
Imports BasicMouse

' The first-run wizard as Main.CheckWizard shows it, and the tip of the day that the main form's
' Load shows, on the tests' fresh user (Machine.Home).
Public Class WizardTests
    Implements IDisposable

    Private ReadOnly Reg As New RegistryTool
    ''' <summary>
    ''' Holds ShowWizard and ShowTD as read before the test, so that Dispose can write them back.
    ''' </summary>
    Private ReadOnly Saved() As String

    Public Sub New()
        ' Fails early when Machine.Home is empty, before any registry key is read or changed.
        Assert.NotEmpty(Machine.Home)
        Saved = New String() {Reg.GetKey("ShowWizard"), Reg.GetKey("ShowTD")}
    End Sub

    ' Main.Run's step: the wizard is shown while ShowWizard is "True" or missing.
    Private Shared Function CheckWizard() As Boolean
        ' Main is made without its constructor, and its non-public CheckWizard is invoked through
        ' reflection; its Boolean is returned unchanged.
        Dim m As Object = FormatterServices.GetUninitializedObject(GetType(Main))
        Return CBool(GetType(Main).GetMethod("CheckWizard", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(m, Nothing))
    End Function

    ' The user's steps in the wizard: Next to the configuration page, the passwords, Next.
    Private Shared Function Configure(ByVal w As frmWizard, ByVal pass1 As String, ByVal pass2 As String) As Boolean
        w.txtPass1.Text = pass1
        w.txtPass2.Text = pass2
        Dialogs.Press(w, "Next >")
        ' True when Next reached the finish page; a refused password leaves the configuration page
        ' visible.
        Return w.WizFinishPage.Visible
    End Function

    <Fact>
    Public Sub BasicModeFinishesOnlyOnALongEnoughMatchingPasswordAndSetsTheBasicSettings()
        ' ShowWizard is cleared, so the first CheckWizard shows the wizard.
        Reg.SetKey("ShowWizard", "")
        Dim reached As New List(Of Boolean)
        Dim wizard As Action(Of Form) = Sub(f As Form)
                                            Dim w As frmWizard = CType(f, frmWizard)
                                            Dialogs.Press(w, "Next >")
                                            ' Five matching characters are refused, and so are six
                                            ' that do not match, each time leaving the
                                            ' configuration page visible; only "secret" typed
                                            ' twice reaches the finish page, giving False, True,
                                            ' False, True, True.
                                            reached.Add(Configure(w, "abcde", "abcde"))
                                            reached.Add(w.WizConfigurationPage.Visible)
                                            reached.Add(Configure(w, "abcdef", "abcdeg"))
                                            reached.Add(w.WizConfigurationPage.Visible)
                                            reached.Add(Configure(w, "secret", "secret"))
                                            ' Unticking chkShowWizard makes Finish store "False",
                                            ' so the second CheckWizard shows nothing and returns
                                            ' False.
                                            w.chkShowWizard.Checked = False
                                            Dialogs.Press(w, "Finish")
                                        End Sub
        ' The second action would close any further window, but Single shows that only the wizard
        ' appears.
        Using d As New Dialogs(wizard, New Action(Of Form)(Sub(f As Form) f.Close()))
            Assert.True(CheckWizard())
            Assert.False(CheckWizard())
            Assert.Single(d.Shown)
        End Using
        Assert.Equal(New Boolean() {False, True, False, True, True}, reached.ToArray())
        ' Basic mode sets the password and turns on the browser password, the shortcut keys,
        ' autosave and the basic blocking of both keyboard and mouse.
        Assert.Equal(New Object() {True, "secret", True, True, True, True, True}, New Object() {BasicMode, MyPWord, BrowsePassReq, ShortCutKeysActive, CFGAutoSave, MyKeyboard.BlockBasic, MyMouse.BlockBasic})
        Assert.Equal("False", Reg.GetKey("ShowWizard"))
    End Sub

    <Fact>
    Public Sub AdvancedModeFinishesStraightAway()
        Reg.SetKey("ShowWizard", "True")
        BasicMode = True
        Dim wizard As Action(Of Form) = Sub(f As Form)
                                            Dim w As frmWizard = CType(f, frmWizard)
                                            ' With chkAdvanced ticked, empty passwords still reach
                                            ' the finish page; finishing clears BasicMode and sets
                                            ' no password, and ShowWizard, left ticked, stays
                                            ' "True".
                                            Click(w.chkAdvanced)
                                            Dialogs.Press(w, "Next >")
                                            Assert.True(Configure(w, "", ""))
                                            Dialogs.Press(w, "Finish")
                                        End Sub
        Using d As New Dialogs(wizard)
            Assert.True(CheckWizard())
        End Using
        Assert.False(BasicMode)
        Assert.Null(MyPWord)
        Assert.Equal("True", Reg.GetKey("ShowWizard"))
    End Sub

    <Fact>
    Public Sub CancelAsksFirstAndNoKeepsTheWizardOpen()
        Reg.SetKey("ShowWizard", "True")
        Dim stillOpen As Boolean
        ' Posted, so that the timer answering dialogs is free to answer the question.
        Dim cancelTwice As Action(Of Form) = Sub(f As Form) f.BeginInvoke(New MethodInvoker(Sub()
                                                                                              ' The first Cancel is answered No and the wizard
                                                                                              ' stays visible; the second is answered Yes and
                                                                                              ' closes it, so CheckWizard returns False and Shown
                                                                                              ' holds the wizard and both questions.
                                                                                              Dialogs.Press(f, "Cancel")
                                                                                              stillOpen = f.Visible
                                                                                              Dialogs.Press(f, "Cancel")
                                                                                          End Sub))
        Using d As New Dialogs(cancelTwice, "No", "Yes")
            Assert.False(CheckWizard())
            Assert.Equal(3, d.Shown.Count)
            Assert.All(d.Shown.Skip(1), Sub(s) Assert.StartsWith("Confirm: Are you sure", s))
        End Using
        Assert.True(stillOpen)
    End Sub

    <Fact>
    Public Sub TipOfTheDayShowsOnAFreshUserAndItsBoxAndTheMenuTogglesAreStored()
        ' ShowTD is cleared as a fresh user's would be; with ShowWizard True, one click of its
        ' menu item stores "False".
        Reg.SetKey("ShowTD", "")
        ShowWizard = True
        ' The main form is a new window too: it takes the first answer, nothing.
        Dim nothingToDo As Action(Of Form) = Sub(f As Form)
                                             End Sub
        Dim untickAndClose As Action(Of Form) = Sub(f As Form)
                                                    ' The tip form has a single checkbox, and unticking
                                                    ' it before Close stores ShowTD as "False".
                                                    Click(f.Controls.OfType(Of CheckBox).Single())
                                                    Dialogs.Press(f, "Close")
                                                End Sub
        Using main As New frmBasicMouse, later As New frmBasicMouse, d As New Dialogs(nothingToDo, untickAndClose)
            main.Show()
            Assert.StartsWith("Tip of the Day: ", d.Shown.Last())
            Assert.Equal("False", Reg.GetKey("ShowTD"))
            main.ShowWizardOnStartupToolStripMenuItem.PerformClick()
            Assert.Equal("False", Reg.GetKey("ShowWizard"))
            main.ShowTipOnStartupToolStripMenuItem.PerformClick()
            main.ShowTipOnStartupToolStripMenuItem.PerformClick()
            Assert.Equal("True", Reg.GetKey("ShowTD"))
            Reg.SetKey("ShowTD", "False")
            ' With ShowTD set to "False", the second form shows no tip and its menu item loads
            ' unticked; DoEvents lets pending messages run before the tips are counted.
            later.Show()
            Application.DoEvents()
            Assert.Single(d.Shown.Where(Function(s) s.StartsWith("Tip of the Day")))
            Assert.False(later.ShowTipOnStartupToolStripMenuItem.Checked)
        End Using
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        ' Clears each global that the wizard or the tip may have set, and restores both registry
        ' keys to what the constructor read.
        BasicMode = False
        ShowWizard = False
        MyPWord = Nothing
        BrowsePassReq = False
        ShortCutKeysActive = False
        CFGAutoSave = False
        MyKeyboard.BlockBasic = False
        MyMouse.BlockBasic = False
        Reg.SetKey("ShowWizard", Saved(0))
        Reg.SetKey("ShowTD", Saved(1))
    End Sub

End Class
