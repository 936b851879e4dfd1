''' <summary>
''' Uses Koordinaten and Werte as the plot window would. Reads records "hh:mm:ss battery K1 K2",
''' one a line, from standard input and prints one line for each.
''' </summary>
Module Program

    Sub Main()
        Dim k As New Koordinaten()
        Console.WriteLine($"X chain: Panel1X1 {k.Panel1X1}, Scala1X1 {k.Scala1X1}, Panel2X1 {k.Panel2X1}, Scala2X1 {k.Scala2X1}, AnzeigeX1 {k.AnzeigeX1}, AnzeigeBreite {k.AnzeigeBreite}")
        Console.WriteLine($"Text and lines: SchriftK1X1 {k.SchriftK1X1}, SchriftK2X1 {k.SchriftK2X1}, LinieK1X1 {k.LinieK1X1}, LinieK2X1 {k.LinieK2X1}")
        ' Default-property call; the tests expect Plotthöhe / 7 - 1, so 566 / 7 - 1 ≈ 79.857 as
        ' grid step, and SchriftY1 of it is half that.
        Dim delta As Double = k(k.Y1, k.Plotthöhe)
        Console.WriteLine($"Plotthöhe {k.Plotthöhe}, SchreiberMitte {k.SchreiberMitte}, grid {delta:F3}, SchriftY1 {k.SchriftY1(delta):F3}")

        Dim w As New Werte()
        w.EinheitK1 = "V"
        w.EinheitK2 = "V"
        w.K1ACDC = "DC"
        w.K2ACDC = "DC"
        w.Datum = Date.Today.ToString("dd.MM.yyyy")
        Console.WriteLine("Sekunde Batterie K1 K2 | LinieK1 | LinieK1_lösch | LinieK2 | LinieK2_lösch")
        Dim line As String = Console.ReadLine()
        Do While line IsNot Nothing
            ' Runs of spaces count as one separator, and a line with fewer than four fields makes
            ' teile(3) throw.
            Dim teile() As String = line.Split(" "c, StringSplitOptions.RemoveEmptyEntries)
            w.Time = teile(0)
            ' CInt throws on non-numeric text, while Val yields 0 for such text.
            w.Batterie = CInt(teile(1))
            w.MesswertK1 = Val(teile(2))
            w.MesswertK2 = Val(teile(3))
            ' Copying before shifting makes the lösch lines hold each line as it was before this
            ' record.
            w.Lösch_Linien_kopieren()
            w.Linien_schieben()
            ' After the shift, index 0 takes the newest value and each older value sits one index
            ' further on.
            w.LinieK1(0).Y = CSng(w.MesswertK1)
            w.LinieK2(0).Y = CSng(w.MesswertK2)
            Console.WriteLine($"{w.Sekunde} {w.Batterie} {w.MesswertK1} {w.MesswertK2} | {Ys(w.LinieK1)} | {Ys(w.LinieK1_lösch)} | {Ys(w.LinieK2)} | {Ys(w.LinieK2_lösch)}")
            line = Console.ReadLine()
        Loop
    End Sub

    Private Function Ys(ByVal linie() As PointF) As String
        Return $"{linie(0).Y} {linie(1).Y} {linie(2).Y}"
    End Function

End Module
