Imports BelraLio

Public Class SpecialPicBoxTests

    <Fact>
    Public Sub ClickingThePictureTogglesTheBox()
        ' A click on the picture flips the checkbox, so a second click leaves it unchecked again.
        Dim tile As New specialpicbox()
        Click(tile.PictureBox1)
        Assert.True(tile.checkbox.Checked)
        Click(tile.PictureBox1)
        Assert.False(tile.checkbox.Checked)
    End Sub

    <Fact>
    Public Sub EveryChangeOfTheBoxRaisesCheckStateChangeOnceWithStateAndKeyCon()
        ' KeyCon set to 49 comes back unchanged as the event's second argument.
        Dim tile As New specialpicbox() With {.KeyCon = 49}
        Dim received As New List(Of Object)
        AddHandler tile.CheckStateChange, Sub(state As Boolean, keyCon As Integer)
                                              received.Add(state)
                                              received.Add(keyCon)
                                          End Sub
        ' The box's own click, the picture's click, and Block All / Unblock All setting Checked.
        Click(tile.checkbox)
        Click(tile.PictureBox1)
        ' Setting Checked to True twice raises the event only once, since the second assignment
        ' changes nothing: the events are True, False, True, each with 49.
        tile.checkbox.Checked = True
        tile.checkbox.Checked = True
        Assert.Equal(New Object() {True, 49, False, 49, True, 49}, received.ToArray())
    End Sub

    <Fact>
    Public Sub NumberWithBarsBecomesLines()
        ' Each bar in the constructor's text becomes a line break after its part; "|Esc", set
        ' later through Number, reads back as it was given.
        Dim tile As New specialpicbox("Page|Up")
        Assert.Equal("Page" & vbNewLine & "Up" & vbNewLine, tile.Number)
        tile.Number = "|Esc"
        Assert.Equal("|Esc", tile.Number)
    End Sub

End Class
