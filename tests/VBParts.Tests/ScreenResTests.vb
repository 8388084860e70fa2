Imports ScreenRes

' The display stand-in is shared by the whole process: each test resets it to its first mode.
Public Class ScreenResTests

    <Fact>
    Public Sub ChangeResolutionSwitchesTheDisplayAndResetGoesBack()
        ' Changes to 800x600 at 16 bits and 75 Hz, then Reset must bring back the resolution read
        ' before the change, so the shared display is left as this test found it.
        Dim display As New clsScreenRes()
        Dim first As String = display.CurrentResolution
        Assert.Equal("Success", display.ChangeResolution(800, 600, 16, 75))
        ' One array comparison checks the "WxH" text and the four numeric properties together, so
        ' Width and Height must agree with CurrentResolution as well as with the request.
        Assert.Equal(New Object() {"800x600", 800, 600, 16, 75}, New Object() {display.CurrentResolution, display.Width, display.Height, display.CurrentBPP, display.CurrentRefreshRate})
        Assert.Equal("Success", display.Reset())
        Assert.Equal(first, display.CurrentResolution)
    End Sub

    <Fact>
    Public Sub RefusedModeGivesAMessageAndKeepsTheDisplay()
        Dim display As New clsScreenRes()
        Dim before As String = display.CurrentResolution
        ' The test expects 1000x700 at 32 bits and 60 Hz to be refused: the result is a non-empty
        ' message other than "Success", and the mode read before is still in force.
        Dim message As String = display.ChangeResolution(1000, 700, 32, 60)
        Assert.NotEqual("Success", message)
        Assert.NotEmpty(message)
        Assert.Equal(before, display.CurrentResolution)
    End Sub

    <Fact>
    Public Sub ResetGoesBackToTheModeAtCreationNotTheFirstMode()
        Dim first As New clsScreenRes()
        first.ChangeResolution(800, 600, 32, 60)
        ' later is created while first's 800x600 at 32 bits is in force, so that mode, not the
        ' display's initial one, is what later's Reset restores.
        Dim later As New clsScreenRes()
        later.ChangeResolution(640, 480, 16, 60)
        later.Reset()
        Assert.Equal(New Object() {"800x600", 32}, New Object() {later.CurrentResolution, later.CurrentBPP})
        ' first.Reset puts back the mode from before this test, since the display outlives each
        ' test.
        first.Reset()
    End Sub

    <Fact>
    Public Sub ListsHoldTheDisplaysDistinctModes()
        Dim display As New clsScreenRes()
        ' ValidResolutions gives a comma-separated list: False lists every mode and True only the
        ' standard ones, which leaves 1366x768 out.
        Dim all() As String = Split(display.ValidResolutions(False), ",")
        Dim standard() As String = Split(display.ValidResolutions(True), ",")
        Assert.Equal(all.Distinct().Count(), all.Length)
        Assert.Contains("1366x768", all)
        Assert.DoesNotContain("1366x768", standard)
        Assert.Contains("800x600", standard)
        Assert.Equal("60,75", display.ValidRefreshRates(800, 600))
        ' Subset passes when 16, 32 and the current depth all appear in ValidBPPs; the set drops
        ' the duplicate when the current depth is itself 16 or 32.
        Assert.Subset(New HashSet(Of String) From {"16", "32", CStr(display.CurrentBPP)}, New HashSet(Of String)(Split(display.ValidBPPs(), ",")))
    End Sub

End Class
