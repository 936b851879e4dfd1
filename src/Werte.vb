''' <summary>
''' Holds the state of a two-channel meter display: units, readings, AC/DC modes, battery level, and
''' date and time strings, plus point arrays that make up two scrolling traces. The *_lösch arrays
''' get a copy of the traces from Lösch_Linien_kopieren. Linien_schieben then moves every Y value
''' one index up, so index 0 is free for the next sample. Calling the copy before the shift keeps
''' the pre-shift shape available.
''' </summary>
Public Class Werte

    ''' <summary>
    ''' Arrays declared with this bound run from index 0 to 259, so each trace holds 260 points.
    ''' </summary>
    Private Const anz_punkte As Integer = 259

    Private einheit1 As String
    Private einheit2 As String
    Private batt As Integer
    Private VoltK1 As Double
    Private VoltK2 As Double
    Private dat As String
    Private zeit As String
    Private K1_ac_dc As String
    Private K2_ac_dc As String

    ' Punkte für die Linien vom DMM
    Public LinieK1(anz_punkte) As PointF
    Public LinieK2(anz_punkte) As PointF
    ' mögliche Punkte zum Löschen der LinienK1/K2
    Public LinieK1_lösch(anz_punkte) As PointF
    Public LinieK2_lösch(anz_punkte) As PointF

    ''' <summary>
    ''' Has 29 elements, 0 to 28. Nothing in this class writes or reads it.
    ''' </summary>
    Public Loch(28) As Point

#Region " Properties zur Anzeige "

    Public Property EinheitK1() As String
        Get
            Return einheit1
        End Get
        Set(ByVal Value As String)
            einheit1 = Value
        End Set
    End Property
    Public Property EinheitK2() As String
        Get
            Return einheit2
        End Get
        Set(ByVal Value As String)
            einheit2 = Value
        End Set
    End Property
    Public Property Batterie() As Integer
        Get
            Return batt
        End Get
        Set(ByVal Value As Integer)
            ' alle nicht durch 5 teilbaren Zahlen werden
            ' durch ganzzahlig teilbare ersetzt
            If Value Mod 5 <> 0 Then
                ' Rounds to the nearest multiple of 5: a remainder of 1 or 2 rounds down and 3 or
                ' 4 rounds up. For example, 47 becomes 45 and 48 becomes 50. VB's Mod keeps the
                ' dividend's sign, so negative input is matched by the same four tests.
                If (Value - 1) Mod 5 = 0 Then
                    batt = Value - 1
                ElseIf (Value - 2) Mod 5 = 0 Then
                    batt = Value - 2
                ElseIf (Value + 2) Mod 5 = 0 Then
                    batt = Value + 2
                ElseIf (Value + 1) Mod 5 = 0 Then
                    batt = Value + 1
                End If
            Else
                batt = Value
            End If
            ' This cap is applied after rounding, so 103 first becomes 105 and is then set to 100.
            If batt > 100 Then batt = 100
        End Set
    End Property
    Public Property MesswertK1() As Double
        Get
            Return VoltK1
        End Get
        Set(ByVal Value As Double)
            VoltK1 = Value
        End Set
    End Property
    Public Property MesswertK2() As Double
        Get
            Return VoltK2
        End Get
        Set(ByVal Value As Double)
            VoltK2 = Value
        End Set
    End Property

    Public Property Datum() As String
        Get
            Return dat
        End Get
        Set(ByVal Value As String)
            dat = Value
        End Set
    End Property
    Public Property Time() As String
        Get
            Return zeit
        End Get
        Set(ByVal Value As String)
            Try
                zeit = Value
                ' Takes the two characters at index 6 and 7, so "12:34:56" gives "56". If the
                ' string is shorter than 8 characters or is Nothing, the exception is swallowed:
                ' zeit has already been set, but sek keeps its old value.
                Sekunde = Value.Substring(6, 2)
            Catch ex As Exception

            End Try
        End Set
    End Property
    ''' <summary>
    ''' Holds the second as an Integer behind a String property, so text is converted on set and on
    ''' get. For example, "07" is stored as 7 and read back as "7".
    ''' </summary>
    Private sek As Integer
    Public Property Sekunde() As String
        Get
            Return sek
        End Get
        Set(ByVal Value As String)
            sek = Value
        End Set
    End Property

    Public Property K1ACDC() As String
        Get
            Return K1_ac_dc
        End Get
        Set(ByVal Value As String)
            K1_ac_dc = Value
        End Set
    End Property
    Public Property K2ACDC() As String
        Get
            Return K2_ac_dc
        End Get
        Set(ByVal Value As String)
            K2_ac_dc = Value
        End Set
    End Property


#End Region

    ' kopiert die Inhalte zum löschen
    Public Sub Lösch_Linien_kopieren()
        ' PointF is a structure, so the cloned array holds independent values. Shifting LinieK1
        ' afterwards leaves the copy untouched.
        LinieK1_lösch = LinieK1.Clone()
        LinieK2_lösch = LinieK2.Clone()
    End Sub

    ' schiebt die Linien um 1 Pixel nach rechts
    Public Sub Linien_schieben()
        ' schiebt alle Punkte nach rechts
        ' X bleibt gleich, weil dies in einem Timer schon weitergeschoben wird.

        For iy As Short = anz_punkte To 1 Step -1
            ' voriger Punkt übernimmt die Daten des nächsten
            LinieK1(iy).Y = LinieK1(iy - 1).Y
            ' Walking from 259 down to 1 reads each source before it is overwritten; going upward
            ' would copy index 0 into every slot. Index 0 keeps its Y, duplicated at index 1,
            ' until the caller overwrites it.
            LinieK2(iy).Y = LinieK2(iy - 1).Y
        Next iy

    End Sub


End Class
