''' <summary>
''' Pins the default pixel layout of Koordinaten: x positions chain as 540, +26, +35, +26, +35,
''' giving 662, and text and line starts sit 6 and 3 pixels into each scale. Plot height 566 gives a
''' centre of 283, a grid step from the default property of 566 / 7 - 1, and a text offset of half
''' that step.
''' </summary>
Public Class KoordinatenTests

    <Fact>
    Public Sub XKetteFolgtAusPlottPanelUndSkalabreite()
        Dim k As New Koordinaten()
        Assert.Equal(540, k.Panel1X1)
        Assert.Equal(566, k.Scala1X1)
        Assert.Equal(601, k.Panel2X1)
        Assert.Equal(627, k.Scala2X1)
        Assert.Equal(662, k.AnzeigeX1)
        Assert.Equal(133, k.AnzeigeBreite)
    End Sub

    <Fact>
    Public Sub SchriftUndLinienLiegenInDenSkalen()
        Dim k As New Koordinaten()
        Assert.Equal(572, k.SchriftK1X1)
        Assert.Equal(633, k.SchriftK2X1)
        Assert.Equal(569.0, k.LinieK1X1)
        Assert.Equal(630.0, k.LinieK2X1)
    End Sub

    <Fact>
    Public Sub HöheMitteRasterUndSchriftmitte()
        Dim k As New Koordinaten()
        Assert.Equal(566, k.Plotthöhe)
        Assert.Equal(283, k.SchreiberMitte)
        Dim delta As Double = k(k.Y1, k.Plotthöhe)
        Assert.Equal(566 / 7 - 1, delta, 9)
        Assert.Equal(delta / 2, k.SchriftY1(delta), 9)
    End Sub

End Class
