Imports BasicMouse

' The main form's keyboard, mouse and cursor settings, and the hooks' rules that they feed:
' Recorder sees only the keys and clicks that the program's hook hands on.
Public Class InputTests
    Implements IDisposable

    ''' <summary>
    ''' xUnit makes a new instance for each test and disposes it afterwards, so each test gets its
    ''' own main form.
    ''' </summary>
    Private ReadOnly Window As frmBasicMouse
    ''' <summary>
    ''' The registry's ShowTD value from before the test, written back in Dispose.
    ''' </summary>
    Private ReadOnly ShowTD As String

    ' The main form, shown without the tip of the day.
    Public Sub New()
        ' Reading Machine.Home runs the module's initialiser, which points HOME and the other user
        ' folders at the temp folder before any registry access.
        Assert.NotEmpty(Machine.Home)
        ShowTD = New RegistryTool().GetKey("ShowTD")
        Call New RegistryTool().SetKey("ShowTD", "False")
        Window = New frmBasicMouse
        Window.Show()
    End Sub

    ' The keys (of the key-down messages) that pass while the keyboard is blocked.
    Private Shared Function KeysPassed(ByVal ParamArray keys() As Keys) As Integer()
        ' Hook type 13 is the low-level keyboard hook. The recorder is installed before
        ' DisableKeyboard installs the program's hook.
        Using rec As New Recorder(13)
            MyKeyboard.DisableKeyboard()
            Try
                Press(keys)
            Finally
                ' Re-enabling in Finally keeps a failing Press from leaving the keyboard blocked
                ' for later tests.
                MyKeyboard.EnableKeyboard()
            End Try
            ' &H100 is WM_KEYDOWN and &H104 is WM_SYSKEYDOWN, so key-ups are dropped while keys
            ' pressed with Alt still count; element 1 of each event is the virtual-key code.
            Return rec.Events.Where(Function(e) e(0) = &H100 Or e(0) = &H104).Select(Function(e) e(1)).ToArray()
        End Using
    End Function

    ' The messages that pass while the mouse is blocked, for mouse_event calls with these flags.
    Private Shared Function MousePassed(ByVal ParamArray flags() As Integer) As Integer()
        Using rec As New Recorder(14)
            MyMouse.DisableMouse()
            Try
                For Each f In flags
                    ' The data value 120 is one wheel notch; only the wheel flag &H800 uses it.
                    mouse_event(f, 0, 0, 120, IntPtr.Zero)
                Next
            Finally
                MyMouse.EnableMouse()
            End Try
            Return rec.Messages()
        End Using
    End Function

    <Fact>
    Public Sub KeyTilesAndBoxesFillTheKeyboardSettingsThatTheHookApplies()
        ' A key can be marked through its tile's picture or its check box; here A and Tab are
        ' marked.
        Click(Window.spbA.PictureBox1)
        Click(Window.spbTab.checkbox)
        ' Start (btnOK) builds the list from the tiles so.
        Assert.True(Window.FillKeyList())
        ' The keys are virtual-key codes, Tab (9) before A (65); the arrays are compared in order.
        Assert.Equal(New Object() {9, 65}, MyKeyboard.MyKeyList.Keys.Cast(Of Object).ToArray())
        ' Only B reaches the recorder, so the listed keys are the blocked ones.
        Assert.Equal(New Integer() {Keys.B}, KeysPassed(Keys.A, Keys.B, Keys.Tab))
        Click(Window.btnBlockAll)
        Assert.True(MyKeyboard.BlockAll)
        ' BlockAll holds back even a key that has no tile, such as F13.
        Assert.Empty(KeysPassed(Keys.F13))
        Click(Window.btnUnblockAll)
        Assert.False(MyKeyboard.BlockAll)
        ' After Unblock All, rebuilding the list from the tiles yields no keys.
        Assert.True(Window.FillKeyList())
        Assert.Equal(0, MyKeyboard.MyKeyList.Count)
        Click(Window.chkDisableAll)
        ' Disable All sets BlockAll and leaves the tab control with a single page.
        Assert.Equal(New Object() {True, 1}, New Object() {MyKeyboard.BlockAll, Window.TabControl1.TabPages.Count})
        ' The second click turns Disable All off again, so the three check boxes are tried with
        ' BlockAll False.
        Click(Window.chkDisableAll)
        Click(Window.chkAltTab)
        Click(Window.chkWinKeys)
        Click(Window.chkMenuKey)
        Assert.Equal(New Object() {False, True, True, True}, New Object() {MyKeyboard.BlockAll, MyKeyboard.BlockAltTab, MyKeyboard.BlockWinKeys, MyKeyboard.BlockMenuKey})
        ' Apps is the menu key: BlockMenuKey holds it back, while B passes.
        Assert.Equal(New Integer() {Keys.B}, KeysPassed(Keys.Apps, Keys.B))
        Click(Window.spbNumMinus.PictureBox1)
        Click(Window.spbNumEnter.PictureBox1)
        ' The numpad minus and Enter tiles block Subtract and Return; Divide has no marked tile
        ' and passes.
        Assert.Equal(New Integer() {Keys.Divide}, KeysPassed(Keys.Subtract, Keys.Return, Keys.Divide))
    End Sub

    <Fact>
    Public Sub KeyboardHookRules()
        MyKeyboard.BlockWinKeys = True
        MyKeyboard.BlockAltTab = True
        ' Press sends all key-downs in order, so the second Tab goes down while Alt (Menu) is
        ' held: it and both Windows keys are blocked, while the first Tab and Alt pass.
        Assert.Equal(New Integer() {Keys.Tab, Keys.Menu}, KeysPassed(Keys.RWin, Keys.LWin, Keys.Tab, Keys.Menu, Keys.Tab))
        MyKeyboard.BlockAll = True
        MyKeyboard.Tolerate = True
        ' Tolerate lets keys through even under BlockAll.
        Assert.Equal(New Integer() {Keys.A}, KeysPassed(Keys.A))
        MyKeyboard.Tolerate = False
        Click(Window.spbBackSlash.checkbox)
        Click(Window.spbBackslash2.checkbox)
        ' The two backslash tiles both stand for code 220; with both ticked, the list holds that
        ' key.
        Assert.True(MyKeyboard.MyKeyList.ContainsKey(220))
    End Sub

    <Fact>
    Public Sub MouseBoxesSetTheButtonsAndPictureAndTheClickAreaIsDraggedOut()
        ' The current image is kept so that the test can check the ticks swap in a different
        ' picture.
        Dim picture As Image = Window.picMouse.Image
        Click(Window.chkRB)
        Click(Window.chkScrollwheel)
        Assert.NotSame(picture, Window.picMouse.Image)
        Assert.Equal(New Object() {False, True, False, True}, New Object() {MyMouse.LeftBlocked, MyMouse.RightBlocked, MyMouse.MiddleBlocked, MyMouse.ScrollWheelBlocked})
        ' Left down/up (2, 4) pass as &H201/&H202 and middle down (&H20) passes as &H207. Right
        ' down/up (8, &H10) and the wheel (&H800) are blocked.
        Assert.Equal(New Integer() {&H201, &H202, &H207}, MousePassed(&H2, &H4, &H8, &H10, &H20, &H800))
        picture = Window.picMouse.Image
        Click(Window.chkMergeButtons)
        Assert.NotSame(picture, Window.picMouse.Image)
        ' Merging the buttons clears RightBlocked and disables the right-button box.
        Assert.Equal(New Object() {True, False, False}, New Object() {MyMouse.MergeButtons, MyMouse.RightBlocked, Window.chkRB.Enabled})
        ' With the buttons merged, a right press and release arrive as left ones.
        Assert.Equal(New Integer() {&H201, &H202}, MousePassed(&H8, &H10))
        ' The first answer drags on the click-area form and presses OK; the plain "OK" answers the
        ' next dialog.
        Using d As New Dialogs(New Action(Of Form)(Sub(f As Form)
                                                       Dim area As frmScreenArea = CType(f, frmScreenArea)
                                                       Raise(area.picScreenArea, "OnMouseDown", New MouseEventArgs(MouseButtons.Left, 1, 300, 250, 0))
                                                       Raise(area.picScreenArea, "OnMouseMove", New MouseEventArgs(MouseButtons.Left, 0, 200, 150, 0))
                                                       Raise(area.picScreenArea, "OnMouseUp", New MouseEventArgs(MouseButtons.Left, 1, 100, 100, 0))
                                                       Dialogs.Press(f, "OK")
                                                   End Sub), "OK")
            Click(Window.btnSetCA)
            ' The area spans the press and release corners: left and top are the smaller values
            ' (100, 100), width is 300-100 = 200 and height is 250-100 = 150. The move in between
            ' does not change it.
            Assert.Equal(New Rectangle(100, 100, 200, 150), MyMouse.ScreenArea)
            ' Pixel (20, 10) of the preview differs from gray while an area is set and goes back
            ' to gray after the reset.
            Assert.NotEqual(Color.Gray.ToArgb(), Preview().GetPixel(20, 10).ToArgb())
            Click(Window.btnResetCA)
            Assert.True(MyMouse.ScreenArea.IsEmpty)
            Assert.Contains("Click area reset to default!", d.Shown.Last())
            Assert.Equal(Color.Gray.ToArgb(), Preview().GetPixel(20, 10).ToArgb())
        End Using
    End Sub

    Private Function Preview() As Bitmap
        ' DrawToBitmap renders the control into the bitmap, so the check reads the control's own
        ' drawing.
        Dim shot As New Bitmap(Window.picMouseArea.Width, Window.picMouseArea.Height)
        Window.picMouseArea.DrawToBitmap(shot, New Rectangle(Point.Empty, shot.Size))
        Return shot
    End Function

    <Fact>
    Public Sub MouseHookRules()
        MyMouse.ScreenArea = New Rectangle(100, 100, 200, 150)
        ' &H8001 is an absolute move to (0, 0), outside the area, so clicks there are held back.
        mouse_event(&H8001, 0, 0, 0, IntPtr.Zero)
        Assert.Empty(MousePassed(&H2, &H4))
        ' A relative move of (150, 150) from the corner brings the cursor inside the
        ' 100,100–300,250 area, so the clicks pass.
        mouse_event(&H1, 150, 150, 0, IntPtr.Zero)
        Assert.Equal(New Integer() {&H201, &H202}, MousePassed(&H2, &H4))
        MyMouse.LeftBlocked = True
        MyMouse.Tolerate = True
        mouse_event(&H8001, 0, 0, 0, IntPtr.Zero)
        ' Outside the area, with left blocked, Tolerate still lets the left press and the right
        ' press through (&H201, &H204).
        Assert.Equal(New Integer() {&H201, &H204}, MousePassed(&H2, &H8))
        ' Cancelling the click-area form still ends with no area, even though one was set above.
        Using d As New Dialogs("Cancel")
            Click(Window.btnSetCA)
        End Using
        Assert.True(MyMouse.ScreenArea.IsEmpty)
    End Sub

    <Fact>
    Public Sub CursorChangesThreeTimesUnlicensedThenAsksToBuyAndRestoreSetsTheArrow()
        ' With P84 False, three clicks change the cursor and the fourth brings only the buy
        ' message.
        P84 = False
        Dim seen As New List(Of IntPtr) From {GetCursor()}
        Using d As New Dialogs("OK")
            For i = 1 To 4
                Click(Window.btnChangeCursor)
                seen.Add(GetCursor())
            Next
            Assert.Contains("Buy the pro version", d.Shown.Single())
        End Using
        ' The starting cursor and the three changed ones are four distinct handles; the fourth
        ' click leaves the cursor as it was.
        Assert.Equal(4, seen.Take(4).Distinct().Count())
        Assert.Equal(seen(3), seen(4))
        Click(Window.btnRestoreDefCursor)
        ' The arrow set by restore is a handle unlike any seen before, and it is not zero.
        Assert.DoesNotContain(GetCursor(), seen)
        Assert.NotEqual(IntPtr.Zero, GetCursor())
    End Sub

    <Fact>
    Public Sub AButtonFadesBackToItsNormalColourWhenTheMouseLeaves()
        ' Entering first gives the fade a starting colour that differs from the normal one.
        Raise(Window.btnOK, "OnMouseEnter", EventArgs.Empty)
        Dim frames As New List(Of Color)
        ' Each colour step of the fade raises BackColorChanged, so the handler records one frame
        ' per step.
        AddHandler Window.btnOK.BackColorChanged, Sub() frames.Add(Window.btnOK.BackColor)
        Raise(Window.btnOK, "OnMouseLeave", EventArgs.Empty)
        ' 15 frames of the fade, then the exact normal colour.
        Assert.Equal(16, frames.Count)
        ' The last frame must be exactly SystemColors.Control, not a near value left over from the
        ' steps.
        Assert.Equal(SystemColors.Control, frames.Last())
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        ' MyKeyboard, MyMouse and the registry are shared by every test, so each setting the tests
        ' touch is reset here.
        Window.Dispose()
        MyKeyboard.EnableKeyboard()
        MyMouse.EnableMouse()
        MyKeyboard.MyKeyList.Clear()
        MyKeyboard.MyScanCodeList.Clear()
        MyKeyboard.BlockAll = False
        MyKeyboard.BlockAltTab = False
        MyKeyboard.BlockWinKeys = False
        MyKeyboard.BlockMenuKey = False
        MyKeyboard.Tolerate = False
        ' A new LLMouse replaces the mouse settings all at once, rather than resetting them one by
        ' one as for the keyboard.
        MyMouse = New LLMouse
        Call New RegistryTool().SetKey("ShowTD", ShowTD)
    End Sub

End Class
