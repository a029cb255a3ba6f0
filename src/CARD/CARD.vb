' Holds a tree of results: an Instelling owns Leerlingen, each Leerling owns Toetsen keyed by byte
' number, and each Toets owns Pogingen. Corrected scores are worked out bottom-up on every read. A
' Poging shifts its 0–10 score by level, a Toets picks the average, best or last attempt, a
' Leerling averages the checked tests, and an Instelling averages its students. Each step reads
' the current selections on frmCardManager, so results follow that form's state. Attempt times
' arrive as packed DOS-style date/time integers and are decoded on construction.
Imports System.IO
Imports System.Globalization

Namespace CARD

    Public Class Instelling
        Public Naam As String
        Public Bestand As String
        Public ResultatenDirectory As String
        ''' <summary>
        ''' Keyed by a string; both StudentDiagram and ScoreGecorrigeerd walk every entry, so an
        ''' empty dictionary gives all-zero counts and an average of 0.
        ''' </summary>
        Public Leerlingen As Dictionary(Of String, Leerling)
        Public ToetsNamen As List(Of String)
        Public Template As Boolean
        Public TextFile As String
        Public GuidanceFile As String
        Public StandardTechnicalProjection As String
        Public InitialNonTechnicalViewSettings As String
        Public InitialTechnicalViewsSettings As String
        Public UsePastelColors As String
        Public RotateOnExcercise As String
        Public HiddenLinesInSection As String
        Public KeepMainWindowMaximized As String
        Public MonopolizeSystem As String
        Public AllowStudentsToCreateNewFiles As String
        Public GuidanceCanBeRestarted As String
        Public GuidanceCanBeSwitchedOnOrOff As String
        Public GuidanceIsOnInitially As String
        Public TestResultsAreStored As String
        Public ObjectFile As List(Of String)

        Public ReadOnly Property StudentDiagram() As Array
            Get
                ' Eleven counters for rounded scores 0 through 10, plus element 11 for the peak
                ' count.
                Dim aantallen(11) As Long
                Dim maximum As Long
                Dim index As Integer

                'Tel per afgeronde score het aantal leerlingen.
                For Each paar As KeyValuePair(Of String, Leerling) In Leerlingen
                    ' Math.Round rounds half to even here, so 6.5 lands in bucket 6 and 7.5 in
                    ' bucket 8; corrected scores outside 0–10 are clamped into the end buckets.
                    index = CInt(Math.Round(paar.Value.ScoreGecorrigeerd))
                    If index > 10 Then index = 10
                    If index < 0 Then index = 0
                    aantallen(index) += 1
                Next

                'Het laatste element bevat het hoogste aantal.
                maximum = aantallen.Max()
                ' Max runs while element 11 is still 0, so it reflects only the score buckets;
                ' e.g. counts 2, 5 and 3 put 5 here.
                aantallen(11) = maximum
                Return aantallen
            End Get
        End Property

        Public ReadOnly Property ScoreGecorrigeerd() As Double
            Get
                Dim aantal As Long
                Dim totaal As Double = 0
                aantal = 0
                Dim gemiddelde As Double

                For Each paar As KeyValuePair(Of String, Leerling) In Leerlingen
                    totaal += paar.Value.ScoreGecorrigeerd
                    aantal += 1
                Next

                ' With no students aantal stays 0 and the default 0 is returned instead of
                ' dividing by zero.
                If aantal <> 0 Then gemiddelde = totaal / aantal
                Return gemiddelde
            End Get
        End Property

        Public Sub New(ByVal strNaam As String, ByVal strBestand As String)
            Naam = strNaam
            Bestand = strBestand
            Leerlingen = New Dictionary(Of String, Leerling)
            ObjectFile = New List(Of String)
        End Sub
    End Class

    Public Class Leerling
        Public Naam As String
        Public Bestand As String
        Public file_name_checksum As Integer
        Public password_checksum1 As Integer
        Public password_checksum2 As Integer
        Public password_checksum_remainder As Short
        Public GuidanceIsOnInitially As Byte
        Public GuidanceCanBeSwitchedOnOrOff As Byte
        Public TestResultsAreStored As Byte
        Public GuidanceCanBeRestarted As Byte
        Public GuidanceStartFromStart As Byte
        ''' <summary>
        ''' Keyed by test number; ScoreGecorrigeerd looks tests up by the checked indices of
        ''' clbToetsen, so a test's key must equal its position in that list.
        ''' </summary>
        Public Toetsen As Dictionary(Of Byte, Toets)

        Public Sub New(ByVal strNaam As String, ByVal strBestand As String)
            Naam = strNaam
            Bestand = strBestand
            Toetsen = New Dictionary(Of Byte, Toets)
        End Sub

        Public ReadOnly Property file_naam_niet_gewijzigd() As Boolean
            Get
                Dim checksum As Integer
                Dim blnGelijk As Boolean
                Dim positie As Long
                ' Only the file name without its directory counts, upper-cased, so moving the file
                ' or changing letter case keeps the check passing.
                Dim strBestandsnaam As String = Path.GetFileName(Bestand)
                strBestandsnaam = UCase(strBestandsnaam)
                checksum = 0

                For positie = 1 To Len(strBestandsnaam)
                    ' Weights each character code by its 1-based position, e.g. "AB" gives 1*65 +
                    ' 2*66 = 197; the sum is then compared with the stored file_name_checksum.
                    checksum = CInt(checksum + positie * Asc(Mid(strBestandsnaam, CInt(positie), 1)))
                Next

                If checksum = file_name_checksum Then
                    blnGelijk = True
                Else
                    blnGelijk = False
                End If
                Return blnGelijk
            End Get
        End Property

        Public ReadOnly Property ScoreGecorrigeerd() As Double
            Get
                Dim aantal As Long
                Dim totaal As Double, gemiddelde As Double
                Dim intToets As Integer = 0

                ' Only checked tests the student actually has are summed; missing ones add nothing
                ' to totaal or aantal.
                For Each intToets In frmCardManager.clbToetsen.CheckedIndices
                    If Toetsen.ContainsKey(CByte(intToets)) Then
                        totaal += Toetsen(CByte(intToets)).ScoreGecorrigeerd
                        aantal += 1
                    End If
                Next

                ' Index 0 averages over the tests taken; any other index divides by all checked
                ' tests, so missing ones count as 0. With three checked tests and scores 6 and 8
                ' that is 7 versus 14/3 ≈ 4.67.
                If frmCardManager.cboBasis.SelectedIndex = 0 Then
                    If aantal <> 0 Then gemiddelde = totaal / aantal
                ElseIf frmCardManager.clbToetsen.CheckedIndices.Count <> 0 Then
                    gemiddelde = totaal / frmCardManager.clbToetsen.CheckedIndices.Count
                End If
                Return gemiddelde
            End Get
        End Property
    End Class

    Public Class Toets
        Public Naam As String
        Public Letter As Char
        Public Nummer As Byte
        Public Pogingen As Dictionary(Of Byte, Poging)

        Public Sub New(ByVal bNummer As Integer)
            Nummer = CByte(bNummer)
            ' Maps test number 0 to "A", 1 to "B" and so on.
            Letter = Chr(65 + Nummer)
            Pogingen = New Dictionary(Of Byte, Poging)
        End Sub

        Public ReadOnly Property ScoreGecorrigeerd() As Double
            Get
                Dim resultaat As Double
                Dim aantal As Integer
                Dim totaal As Integer = 0
                Dim gemiddelde, laatste As Integer
                Dim beste As Integer = 0
                aantal = 0
                laatste = 0
                gemiddelde = 0

                If Pogingen.Count <> 0 Then
                    For Each paar As KeyValuePair(Of Byte, Poging) In Pogingen
                        ' Each attempt's corrected score is rounded to a whole number first;
                        ' laatste ends as the last attempt the dictionary enumerates.
                        laatste = CInt(paar.Value.ScoreGecorrigeerd)
                        totaal += laatste
                        ' beste starts at 0, so when every corrected score is negative the best
                        ' counts as 0.
                        beste = Math.Max(beste, laatste)
                        aantal += 1
                    Next
                    ' CInt rounds the mean half to even, e.g. 15/2 = 7.5 gives 8 and 13/2 = 6.5
                    ' gives 6.
                    gemiddelde = CInt(totaal / aantal)

                    'Kies welke poging telt.
                    Select Case frmCardManager.cboPoging.SelectedIndex
                        ' Any other selection, or no attempts at all, leaves resultaat at 0.
                        Case 0
                            resultaat = gemiddelde
                        Case 1
                            resultaat = beste
                        Case 2
                            resultaat = laatste
                    End Select
                End If
                Return resultaat
            End Get
        End Property
    End Class

    Public Class Poging
        Public Nummer As Byte
        Public Level As Byte
        Public TijdBegin As DateTime
        Public Duur As Integer
        Public AantalOpgaven As Byte
        Public AantalGoed As Byte

        Public Sub New(ByVal N As Integer, ByVal L As Byte, ByVal TB As Long, ByVal TE As Long, ByVal AO As Byte, ByVal AG As Byte)
            Nummer = CByte(N)
            Level = L
            ' TB and TE are narrowed to Integer before decoding, since ConverteerTijd reads a
            ' 32-bit packed value.
            TijdBegin = ConverteerTijd(CInt(TB))
            ' Both packed stamps are decoded first, so an attempt across a full minute, hour or
            ' midnight gets its real length. Duur is in seconds.
            Duur = CInt((ConverteerTijd(CInt(TE)) - TijdBegin).TotalSeconds)
            AantalGoed = AG
            AantalOpgaven = AO
        End Sub

        Public ReadOnly Property Score() As Double
            Get
                Dim dblScore As Double
                If AantalOpgaven <> 0 Then
                    ' Scales the fraction correct to 0–10 and rounds, e.g. 7 of 9 gives 70/9 ≈
                    ' 7.78, so 8; zero questions yields 0.
                    dblScore = Math.Round(10 * AantalGoed / AantalOpgaven)
                Else
                    dblScore = 0
                End If
                Return dblScore
            End Get
        End Property

        Public ReadOnly Property ScoreGecorrigeerd() As Double
            Get
                Dim intNiveau As Integer = frmCardManager.cboNiveau.SelectedIndex + 1
                Dim dblCorrectie As Double = frmCardManager.cboNiveauCorrectie.SelectedIndex * 0.5
                ' Adds the correction once per level step, positive or negative: with Level 3,
                ' cboNiveau index 1 (level 2) and cboNiveauCorrectie index 2 (factor 1.0), a score
                ' of 7 becomes 8. Level is a Byte, but subtracting an Integer yields an Integer,
                ' so attempts below the chosen level lose points instead of wrapping.
                Dim dblResultaat As Double = Score + (Level - intNiveau) * dblCorrectie
                Return dblResultaat
            End Get
        End Property

        Public Function ConverteerTijd(ByVal t As Integer) As DateTime
            Dim datum As DateTime
            Dim dag, uur As Integer
            Dim kalender As Calendar
            Dim minuut, maand As Integer
            ' Unpacks the DOS date/time layout: bits 0–4 hold seconds divided by two, 5–10
            ' minutes, 11–15 hours, 16–20 day, 21–24 month and 25–31 years since 1980.
            Dim seconde As Integer = (t And 31) * 2
            minuut = (t >> 5) And 63
            uur = (t >> 11) And 31
            dag = (t >> 16) And 31
            maand = (t >> 21) And 15
            Dim jaar As Integer = 1980 + ((t >> 25) And 127)
            kalender = CultureInfo.CurrentCulture.Calendar
            ' Builds the date with the current culture's calendar; a field out of range, such as
            ' month 0, makes ToDateTime throw ArgumentOutOfRangeException.
            datum = kalender.ToDateTime(jaar, maand, dag, uur, minuut, seconde, 0)
            Return datum
        End Function

        Public Function AantalMinuten(ByVal t As Integer) As Integer
            Dim dag, uur, minuut, maand As Integer
            Dim seconde As Integer = (t And 31) * 2
            minuut = (t >> 5) And 63
            uur = (t >> 11) And 31
            dag = (t >> 16) And 31
            maand = (t >> 21) And 15
            Dim totaal As Decimal
            Dim jaar As Integer = 1980 + ((t >> 25) And 127)
            ' Only the time fields enter the total, giving seconds since midnight of the stamp,
            ' e.g. 10:30:20 gives 36000 + 1800 + 20 = 37820.
            totaal = Math.Round(CDec(uur * 3600 + minuut * 60 + seconde))
            Return Convert.ToInt32(totaal)
        End Function
    End Class

    ''' <summary>
    ''' Properties are typed Object, so any value can be stored; these result classes do no
    ''' conversion or checking.
    ''' </summary>
    Public Class ResultaatInstelling
        Public Property Naam As Object
        Public Property ScoreGecorrigeerd As Object
    End Class

    Public Class ResultaatLeerling
        Public Property Naam As Object
        Public Property Toets As Object
        Public Property ScoreGecorrigeerd As Object
    End Class

    ''' <summary>
    ''' Niveau is the only typed property here; the others accept any Object as given.
    ''' </summary>
    Public Class VoortgangLeerling
        Public Property Niveau As Integer
        Public Property Naam As Object
        Public Property Begintijd As Object
        Public Property Toets As Object
        Public Property ScoreGecorrigeerd As Object
        Public Property Score As Object
    End Class

End Namespace
