Imports BelraLio

Public Class SpecialPicBoxTests

    <Fact>
    Public Sub ClickingThePictureTogglesTheBox()
        Dim tile As New specialpicbox()
        Click(tile.PictureBox1)
        Assert.True(tile.checkbox.Checked)
        Click(tile.PictureBox1)
        Assert.False(tile.checkbox.Checked)
    End Sub

    <Fact>
    Public Sub ClickingTheBoxRaisesCheckStateChangeWithStateAndKeyCon()
        Dim tile As New specialpicbox() With {.KeyCon = 49}
        Dim received As New List(Of Object)
        AddHandler tile.CheckStateChange, Sub(state As Boolean, keyCon As Integer)
                                              received.Add(state)
                                              received.Add(keyCon)
                                          End Sub
        Click(tile.checkbox)
        Assert.Equal(New Object() {True, 49}, received.ToArray())
    End Sub

    <Fact>
    Public Sub NumberWithBarsBecomesLines()
        Dim tile As New specialpicbox("Page|Up")
        Assert.Equal("Page" & vbNewLine & "Up" & vbNewLine, tile.Number)
        tile.Number = "|Esc"
        Assert.Equal("|Esc", tile.Number)
    End Sub

End Class
