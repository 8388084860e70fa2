''' <summary>
''' Lets the user pick a display resolution, colour depth and refresh rate from comma-separated
''' lists supplied by clsScreenRes, then apply the choice or reset it. Loading fills the three combo
''' boxes in a fixed order: resolutions first, then the refresh rates valid for the shown
''' resolution, then bit depths. SplitResolution parses text such as "800x600" into the iWidth and
''' iHeight fields, which both the refresh-rate lookup and the change button read afterwards. Before
''' a change is applied, the primary screen's current size and depth are stored in a new shared
''' ScreenResizer.
''' </summary>
Public Class frmScreenRes
    Dim cScreen As New clsScreenRes
    Dim iWidth As Integer
    Dim iHeight As Integer
    Dim bStandardResOnly As Boolean
    Dim strReturn As String
    Public MyScreenResizer As ScreenResizer
    ''' <summary>
    ''' Shared backing field, so every form instance reads and replaces the same ScreenResizer.
    ''' </summary>
    Private Shared nScreenResizer As ScreenResizer

    Public Shared Property ScreenResizer() As ScreenResizer
        Get
            Return nScreenResizer
        End Get
        Set(ByVal value As ScreenResizer)
            nScreenResizer = value
        End Set
    End Property

    Private Sub ScreenRes_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        cScreen.bConfirmPrompt = True
        cScreen.bRevertPrompt = True
        ' Starts with the full resolution list; chkShowAllRes switches to standard-only.
        bStandardResOnly = False
        InitComboboxes()

    End Sub

    Private Sub InitComboboxes()

        ' Must run before UpdateRefreshRate, which reads the resolution box text that this call
        ' sets.
        ResolutionsToComboBox()
        UpdateRefreshRate()
        BPPToComboBox()

    End Sub

    Private Sub SplitResolution(ByVal strResolution As String)

        ' If the text has no "x", Split returns one element and reading index 1 fails; the failure
        ' is skipped, so iHeight keeps its previous value.
        On Error Resume Next
        Dim strResolutionCombined(1) As String
        ' Splits into at most two parts with a text comparison, so "800X600" also gives 800 and
        ' 600.
        strResolutionCombined = Split(strResolution, "x", 2, CompareMethod.Text)
        iWidth = Val(strResolutionCombined(0))
        iHeight = Val(strResolutionCombined(1))

    End Sub

    Private Sub UpdateComboboxes()

        cboResolution.Text = cScreen.CurrentResolution
        cboBPP.Text = cScreen.CurrentBPP
        cboRefresh.Text = cScreen.CurrentRefreshRate

    End Sub

    Private Sub ResolutionsToComboBox()

        Dim strResolutionArray() As String
        Dim strResolutions As String
        Dim strResolution As String

        strResolutions = cScreen.ValidResolutions(bStandardResOnly)
        ' An empty or failed result still yields one element, which is added as a blank item.
        strResolutionArray = Split(strResolutions, ",")

        cboResolution.Items.Clear()

        For Each strResolution In strResolutionArray
            cboResolution.Items.Add(strResolution)
        Next strResolution
        cboResolution.Text = cScreen.CurrentResolution

    End Sub

    Private Sub btnChangeRes_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnChangeRes.Click

        Dim OldWidth As Integer = Screen.PrimaryScreen.Bounds.Width
        Dim OldHeight As Integer = Screen.PrimaryScreen.Bounds.Height


        ' A new resizer replaces any earlier one on each click, capturing the screen before the
        ' change.
        ScreenResizer = New ScreenResizer

        ScreenResizer.OldBPP = My.Computer.Screen.BitsPerPixel
        ScreenResizer.OldHeight = OldHeight
        ScreenResizer.OldWidth = OldWidth


        strReturn = ""
        ' The resolution as the box shows it, picked or typed.
        SplitResolution(cboResolution.Text)
        ' Val turns an empty or non-numeric box into 0.
        strReturn = cScreen.ChangeResolution(iWidth, iHeight, Val(cboBPP.Text), Val(cboRefresh.Text))
        If strReturn = "Success" Then
            MsgBox("While BasicMouse is active you can use the shortcut combination CTRL-ALT-SHIFT-R to change to the 'standard' resolution!")
        End If
        UpdateComboboxes()
        ' The form closes whatever ChangeResolution returned.
        Me.Close()

    End Sub

    Private Sub btnReset_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnReset.Click

        strReturn = ""
        strReturn = cScreen.Reset
        UpdateComboboxes()

    End Sub
    Private Sub btnCurrentResolution_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCurrentResolution.Click

        strReturn = ""
        strReturn = cScreen.CurrentResolution
        MsgBox("Current resolution:" & strReturn)

    End Sub
    Private Sub btnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExit.Click

        Me.Close()

    End Sub

    Private Sub UpdateRefreshRate()

        Dim strRefreshRate As String
        Dim strRefreshRateArray() As String
        Dim strRefresh As String
        Dim bIsPresent As Boolean

        ' Uses whatever resolution text the box shows, so refresh rates always match the current
        ' selection.
        SplitResolution(cboResolution.Text)
        strRefreshRate = cScreen.ValidRefreshRates(iWidth, iHeight)
        strRefreshRateArray = Split(strRefreshRate, ",")

        cboRefresh.Items.Clear()

        For Each strRefresh In strRefreshRateArray
            ' Compared numerically with Val, so the current rate counts as present when its number
            ' matches a listed one.
            If Val(strRefresh) = Val(cScreen.CurrentRefreshRate) Then
                bIsPresent = True
            End If
            cboRefresh.Items.Add(strRefresh)
        Next strRefresh
        If bIsPresent = True Then
            cboRefresh.Text = cScreen.CurrentRefreshRate
        Else
            ' The refreshrate combobox needs to be re-initialised to correct missing selection...
            If cboRefresh.Items.Count < 0 Then
                cboRefresh.Text = "UNKNOWN"
            Else
                ' FindStringExact returns -1 when no item matches; the first listed rate is then
                ' shown.
                If (cboRefresh.FindStringExact(cScreen.CurrentRefreshRate)) <= 0 Then
                    cboRefresh.Text = cboRefresh.Items(0)
                End If
            End If
        End If

    End Sub

    Private Sub cboResolution_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboResolution.SelectedIndexChanged

        ' Choosing another resolution rebuilds the refresh list for that width and height.
        UpdateRefreshRate()

    End Sub

    Private Sub BPPToComboBox()

        Dim strValidBPP As String
        Dim strValidBPPArray() As String
        Dim strBPP As String

        strValidBPP = cScreen.ValidBPPs()
        strValidBPPArray = Split(strValidBPP, ",")

        cboBPP.Items.Clear()
        For Each strBPP In strValidBPPArray
            cboBPP.Items.Add(strBPP)

        Next strBPP

        cboBPP.Text = cScreen.CurrentBPP.ToString

    End Sub

    Private Sub chkShowAllRes_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) _
    Handles chkShowAllRes.CheckedChanged

        If chkShowAllRes.Checked Then
            bStandardResOnly = False
        Else
            bStandardResOnly = True
        End If
        ' Rebuilds all three lists, which resets each box to the current screen value.
        InitComboboxes()

    End Sub

End Class
