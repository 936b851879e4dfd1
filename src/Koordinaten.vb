''' <summary>
''' Supplies the fixed pixel layout of a 808-pixel-wide drawing surface: a plot area at origin 0/0,
''' then to its right a panel strip and a scale strip for channel 1, the same pair for channel 2,
''' and a display area that fills the rest. Each strip's left edge is built from the one before it,
''' so changing Plottbreite, Panelbreite or Skalabreite moves every later strip and its text and
''' line positions with it. The two scale offsets are the only values that can be changed;
''' everything else is derived from constants.
''' </summary>
Public Class Koordinaten

    Private versatz1 As Integer
    Private versatz2 As Integer

#Region " Koordinaten und Größen "

    '**************************************************************
    '*                  Skalierung der X-Achse                    *
    '**************************************************************
    '-x-x-x-x-x-x-x-x-x-x-x-253 Punkt im Plot-Quadrat x-x-x-x-x-x-x-x-x-x-x-x-x-
    '-----24--------24------25--24-------24-----25-----24----24-----24----
    '+------------------------------------------------------------------------+<-Y1/X1 = 0/0
    '|      |   P1  |     |    |   P2 |    |     | P3 |    | P4 |     |
    '|      |       |     |    |      |    |     |    |    |    |  24 |
    '|      |       |     |    |      |    |     |    |    |    |     |
    '|      |       |     |    |      |    |     |    |    |    |     |
    '|      |       |     |    |      |    |     |    |    |    |     |
    '|      |       |     |    |      |    |     |    |    |    |     |
    '|      |       |     |    |      |    |     |    |    |    |     |
    '+------------------------------------------------------------------------+
    '-------------------------639 Zeichenfeld-----------------------

    '**************************************************************
    '*                  Skala, Panele und LCD-Feld                *
    '*                 werden kleiner gezeichnet                  *
    '-x-x-x-x-x-x-x-x-x-x-x-x-x-x-x-x-x-x-x-x-x-x-x-253-x-x-x-x-x-x-x-x-x-x-x-x-x-x-x-x-x-x-x-x-x-x-x-x-x-
    '-----------26----------35----26----35-----24--24-----25-----24----24-----24---------- -----116-----
    '+-------------------------------------------------------+--------------------+-->X1/Y1=541+2/0
    '| P1 |LCD K1|s5| P1 |LCD K2|        Cursor          | P3 | P4 |     |
    '|    |      |  |    |      |        252  Einheiten  |    |    |  24 |
    '|    |      |  |    |      |                        |    |    |     |
    '|    |      |  |    |      |                        |    |    |     |
    '|    |      |  |    |      |                        |    |    |     |
    '|    |      |  |    |      |                        |    |    |     |
    '|    |      |  |    |      |                        |    |    |     |
    '+-------------------------------------------------------+--------------------+-->X1/Y2=541+2/282
    '-------------------591 Zeichenfeld------------------------------------------
    '----------------------------------------------------71-------------------------------------------------
    '----------------------------------123,,,3-------------------------------------------------------------
    '################################## Gesamtbreite: 808 ###########################################

    Public ReadOnly Property X1() As Integer
        Get
            Return 0
        End Get
    End Property
    Public ReadOnly Property Y1() As Integer
        Get
            Return 0
        End Get
    End Property

    Public ReadOnly Property Plottbreite() As Integer
        Get
            Return 540
        End Get
    End Property
    Public ReadOnly Property Plotthöhe() As Integer
        Get
            ' Y1 is subtracted from both the top and the bottom, so with Y1 at 0 the height is
            ' 566.
            Return 566 - (2 * Y1)
        End Get
    End Property

    ''' <summary>
    ''' Default property: its parameters hide the Y1 and Plotthöhe properties of the same name, so
    ''' the caller's values are used. The division is floating-point, so with Y1 = 0 and Plotthöhe =
    ''' 566 the result is 566/7 ≈ 80.857, minus 1 ≈ 79.857.
    ''' </summary>
    Default Public ReadOnly Property DeltaWert1Wert2(ByVal Y1 As Integer, ByVal Plotthöhe As Integer) As Double
        Get
            Return Math.Abs(Y1 - (Plotthöhe / 7)) - 1
        End Get
    End Property


    ''' <summary>
    ''' Only stores the offset. Nothing in this class reads it back, so setting it does not change
    ''' any of the derived positions.
    ''' </summary>
    Public Property Versatz_Skala1() As Integer
        Get
            Return versatz1
        End Get
        Set(ByVal Value As Integer)
            versatz1 = Value
        End Set
    End Property
    Public Property Versatz_Skala2() As Integer
        Get
            Return versatz2
        End Get
        Set(ByVal Value As Integer)
            versatz2 = Value
        End Set
    End Property

    Public ReadOnly Property Panelbreite() As Integer
        Get
            Return 26
        End Get
    End Property
    Public ReadOnly Property Skalabreite() As Integer
        Get
            Return 35
        End Get
    End Property

    ''' <summary>
    ''' The X chain with the current constants is Panel1 at 540, Scala1 at 566, Panel2 at 601,
    ''' Scala2 at 627 and the display at 662.
    ''' </summary>
    Public ReadOnly Property Panel1X1() As Integer
        Get
            Return Plottbreite
        End Get
    End Property
    Public ReadOnly Property Scala1X1() As Integer
        Get
            Return Panel1X1() + Panelbreite()
        End Get
    End Property
    Public ReadOnly Property Panel2X1() As Integer
        Get
            Return Scala1X1() + Skalabreite()
        End Get
    End Property
    Public ReadOnly Property Scala2X1() As Integer
        Get
            Return Panel2X1() + Panelbreite()
        End Get
    End Property
    Public ReadOnly Property AnzeigeX1() As Integer
        Get
            Return Scala2X1() + Skalabreite()
        End Get
    End Property
    Public ReadOnly Property AnzeigeBreite() As Integer
        Get
            ' Fills the space left of a 13-pixel margin on the right: 808 − 662 − 13 = 133 pixels.
            Return 808 - AnzeigeX1() - 13
        End Get
    End Property

    Public ReadOnly Property SchriftK1X1() As Integer
        Get
            ' Channel 1 text starts 6 pixels inside its scale strip: 566 + 6 = 572.
            Return Scala1X1() + 6
        End Get
    End Property
    Public ReadOnly Property SchriftY1(ByVal Delta As Double) As Double
        Get
            ' Returns the point halfway between Y1 and Delta. With Y1 = 0 this is Delta/2, so
            ' Delta = 80 gives 40.
            Return Y1() + ((Delta - Y1()) / 2)
        End Get
    End Property

    Public ReadOnly Property LinieK1X1() As Double
        Get
            ' Channel 1 line sits 3 pixels into its scale strip: 540 + 26 + 3 = 569, one pixel
            ' less than Scala1X1 + 3 would give.
            Return Plottbreite() + Panelbreite() + 3
        End Get
    End Property

    Public ReadOnly Property SchriftK2X1() As Integer
        Get
            Return Scala2X1() + 6
        End Get
    End Property
    Public ReadOnly Property LinieK2X1() As Double
        Get
            ' Gives 540 + 52 + 35 + 3 = 630, which equals Scala2X1 + 3. It is returned as a
            ' Double, unlike the Integer text positions.
            Return Plottbreite() + (2 * Panelbreite()) + Skalabreite() + 3
        End Get
    End Property

    Public ReadOnly Property SchreiberMitte() As Integer
        Get
            ' 566 / 2 is exactly 283, so the rounding done by CInt does not come into play with
            ' the current height.
            Return CInt(Plotthöhe() / 2)
        End Get
    End Property
#End Region

End Class
