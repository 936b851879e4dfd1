''' <summary>
''' Pins the rules of Werte. Batterie rounds to the nearest multiple of five, capped at 100, so 97
''' becomes 95, 98 becomes 100 and 103 becomes 100. Sekunde takes the seconds of an hh:mm:ss Time
''' and keeps its last value when a shorter text is set. Linien_schieben moves every Y one index up
''' over indices 0 to 259, keeps each X and leaves index 0 unchanged. Lösch_Linien_kopieren, called
''' before the shift, keeps separate copies, so later writes to the lines leave the copies
''' untouched.
''' </summary>
Public Class WerteTests

    <Fact>
    Public Sub BatterieRundetAufFünferUndHöchstens100()
        Dim w As New Werte()
        w.Batterie = 97
        Assert.Equal(95, w.Batterie)
        w.Batterie = 98
        Assert.Equal(100, w.Batterie)
        w.Batterie = 85
        Assert.Equal(85, w.Batterie)
        w.Batterie = 103
        Assert.Equal(100, w.Batterie)
    End Sub

    <Fact>
    Public Sub TimeGibtSekundeUndKurzerTextSchadetNicht()
        Dim w As New Werte()
        w.Time = "12:34:56"
        Assert.Equal("56", w.Sekunde)
        w.Time = "12:35"
        Assert.Equal("12:35", w.Time)
        Assert.Equal("56", w.Sekunde)
    End Sub

    <Fact>
    Public Sub LinienSchiebenRücktJedesYUmEinsBeiGleichemX()
        Dim w As New Werte()
        For i As Integer = 0 To 259
            w.LinieK1(i) = New PointF(i, i + 1000)
            w.LinieK2(i) = New PointF(i, i + 2000)
        Next
        w.Linien_schieben()
        Assert.Equal(New PointF(0, 1000), w.LinieK1(0))
        Assert.Equal(New PointF(1, 1000), w.LinieK1(1))
        Assert.Equal(New PointF(259, 1258), w.LinieK1(259))
        Assert.Equal(New PointF(0, 2000), w.LinieK2(0))
        Assert.Equal(New PointF(1, 2000), w.LinieK2(1))
        Assert.Equal(New PointF(259, 2258), w.LinieK2(259))
    End Sub

    <Fact>
    Public Sub LöschKopieBehältDieAlteLinie()
        Dim w As New Werte()
        w.LinieK1(0).Y = 5
        w.LinieK2(0).Y = 7
        w.Lösch_Linien_kopieren()
        w.Linien_schieben()
        w.LinieK1(0).Y = 9
        w.LinieK2(0).Y = 11
        Assert.Equal(5.0F, w.LinieK1_lösch(0).Y)
        Assert.Equal(0.0F, w.LinieK1_lösch(1).Y)
        Assert.Equal(7.0F, w.LinieK2_lösch(0).Y)
        Assert.Equal(0.0F, w.LinieK2_lösch(1).Y)
    End Sub

End Class
