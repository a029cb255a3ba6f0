Imports System.Collections.ObjectModel
Imports CARDResults
Imports CARDResults.CARD

''' <summary>The rules that the jobs rest on: scores, reading, the ini files and the checksums.</summary>
Public Class RegelsTests
    Inherits WinCARDTest

    ''' <summary>A stamp as WinCARD packs it: 2026-03-02 10:00:00 plus the given seconds.</summary>
    Private Shared Function Stempel(ByVal seconden As Integer) As Long
        ' Packs a time the way the DOS date and time format does: year minus 1980 from bit 25,
        ' month from bit 21, day from bit 16, hour from bit 11, minutes from bit 5 and seconds
        ' halved in the low bits. Stempel(750) gives hour 10, minute 12 and 30 \ 2 = 15, which is
        ' 10:12:30; an odd second count loses its last second.
        Return (46L << 25) Or (3L << 21) Or (2L << 16) Or ((10L + seconden \ 3600) << 11) Or (((seconden \ 60) Mod 60) << 5) Or ((seconden Mod 60) \ 2)
    End Function

    ''' <summary>
    ''' Builds a test whose attempts are keyed 0, 1, 2… in the order they are passed; passing no
    ''' attempts gives an empty test.
    ''' </summary>
    Private Shared Function MaakToets(ByVal ParamArray pogingen() As Poging) As Toets
        Dim resultaat As New Toets(0)
        For Each poging As Poging In pogingen
            resultaat.Pogingen.Add(CByte(resultaat.Pogingen.Count), poging)
        Next
        Return resultaat
    End Function

    <Fact>
    Public Sub Poging_ScoreAndLevelCorrection()
        ' The score properties follow the selections on this default instance of the main window,
        ' so each test sets the combo boxes it relies on before it reads a score.
        Dim venster As frmCardManager = CARDResults.My.MyProject.Forms.frmCardManager
        ' The start is 10:00:00 and the end is 10:12:30, so Duur is 750 seconds; 7 right out of 9
        ' questions gives Score 8, and zero questions gives 0.
        Dim poging As New Poging(0, 3, Stempel(0), Stempel(750), 9, 7)
        Assert.Equal(New Date(2026, 3, 2, 10, 0, 0), poging.TijdBegin)
        Assert.Equal(750, poging.Duur)
        ' 10:59:50 to 11:00:10 crosses the hour.
        Assert.Equal(20, New Poging(0, 1, Stempel(3590), Stempel(3610), 0, 0).Duur)
        Assert.Equal(8, poging.Score)
        Assert.Equal(0, New Poging(0, 1, Stempel(0), Stempel(0), 0, 0).Score)
        ' With level 3 and this correction setting, the score of 8 rises to 10.
        venster.cboNiveau.SelectedIndex = 0
        venster.cboNiveauCorrectie.SelectedIndex = 2
        Assert.Equal(10, poging.ScoreGecorrigeerd)
    End Sub

    <Fact>
    Public Sub Toets_ScoreForEachPogingChoice()
        Dim venster As frmCardManager = CARDResults.My.MyProject.Forms.frmCardManager
        venster.cboNiveauCorrectie.SelectedIndex = 0
        ' Scores 9, 4 and 5 in that order.
        Dim toets = MaakToets(New Poging(0, 1, Stempel(0), Stempel(60), 10, 9), New Poging(1, 1, Stempel(0), Stempel(60), 10, 4),
                          New Poging(2, 1, Stempel(0), Stempel(60), 10, 5))
        ' The attempt choice decides the result: index 0 gives 6, the mean of 9, 4 and 5; index 1
        ' gives 9, the highest; index 2 gives 5, the last.
        venster.cboPoging.SelectedIndex = 0
        Assert.Equal(6, toets.ScoreGecorrigeerd)
        venster.cboPoging.SelectedIndex = 1
        Assert.Equal(9, toets.ScoreGecorrigeerd)
        venster.cboPoging.SelectedIndex = 2
        Assert.Equal(5, toets.ScoreGecorrigeerd)
        ' A test without attempts scores 0 and causes no division by zero.
        Assert.Equal(0, MaakToets().ScoreGecorrigeerd)
    End Sub

    <Fact>
    Public Sub Instelling_StudentDiagramClampsAndCarriesTheHighestCount()
        Dim venster As frmCardManager = CARDResults.My.MyProject.Forms.frmCardManager
        venster.cboPoging.SelectedIndex = 1
        venster.cboNiveau.SelectedIndex = 0
        venster.cboNiveauCorrectie.SelectedIndex = 4
        venster.cboBasis.SelectedIndex = 0
        ' Only checked tests count toward the class results, so test 0 must be checked.
        venster.clbToetsen.SetItemChecked(0, True)
        Dim klas As New Instelling("Klas", "Klas.ini")
        ' Level 3 with 2 points a level: 10 becomes 14, counted at 10; 5 stays 5.
        For Each paar As Object() In {New Object() {"Een", 3, 10}, New Object() {"Twee", 3, 10}, New Object() {"Drie", 1, 5}}
            Dim leerling As New Leerling(paar(0), paar(0) & ".Results")
            leerling.Toetsen.Add(0, MaakToets(New Poging(0, CByte(paar(1)), Stempel(0), Stempel(60), 10, CByte(paar(2)))))
            klas.Leerlingen.Add(paar(0), leerling)
        Next
        ' Two students score 14 and are counted in bar 10 of the diagram, and one scores 5. Slot
        ' 11 holds the highest bar count, 2. The class score uses the unclamped values: (14 + 14 +
        ' 5) / 3 = 11.
        Dim diagram = klas.StudentDiagram
        Assert.Equal(2L, diagram(10))
        Assert.Equal(1L, diagram(5))
        Assert.Equal(2L, diagram(11))
        Assert.Equal(11.0, klas.ScoreGecorrigeerd)
    End Sub

    <Fact>
    Public Sub StudentView_TenPlusAndNoRequiredTests()
        Dim venster = Hoofdvenster()
        venster.cboNiveau.SelectedIndex = 0
        venster.cboNiveauCorrectie.SelectedIndex = 4
        venster.clbToetsen.SetItemChecked(1, False)
        Kies("Klas A", "JanJansen")
        ' With test B left out, JanJansen's corrected score passes 10, and the report shows 10+
        ' instead of the number.
        Assert.Contains("Eindcijfer: 10+", Rapport("ReportViewerLeerlingResultaat"))
        venster.cboBasis.SelectedIndex = 1
        ' With all nine tests unchecked under the second basis, the report says that no tests have
        ' to be done.
        For i As Integer = 0 To 8
            venster.clbToetsen.SetItemChecked(i, False)
        Next
        venster.clbToetsen.SelectedIndex = 0
        Assert.Contains("Eindcijfer: Er zijn geen TOETSEN die gedaan moeten worden.", Rapport("ReportViewerLeerlingResultaat"))
    End Sub

    <Fact>
    Public Sub Inlezen_IniArgumentsAndMissingResultsFolders()
        ' Klas C points to a results folder that does not exist, and the key check below expects
        ' Klas C to be left out.
        Instellingen(Path.Combine("ini", "Klas C.ini"), "res\Bestaat niet", "I", "E3")
        ' Klas B names no text file; the text file has an empty menu line and an empty third test name.
        Dim iniB As String = Path.Combine(Map, "ini", "Klas B.ini")
        File.WriteAllText(iniB, File.ReadAllText(iniB).Replace("Text File=WinCARD.txt" & vbLf, ""))
        Dim tekst As String = Path.Combine(Map, "WinCARD.txt")
        File.WriteAllText(tekst, File.ReadAllText(tekst).Replace("Menu3", "").Replace("Toets &C", ""))
        ' KeesKoster's second attempt sits in slot 128.
        Dim kees As String = Path.Combine(Map, "res", "Klas B", "KeesKoster.Results")
        Resultaten(kees, "KeesKoster", {0, 1, 10, 9}, {0, 2, 10, 10})
        Dim data = File.ReadAllBytes(kees)
        ' Resultaten wrote two attempts in slots 5 and 6, a file of 7 × 15 bytes. The file is
        ' grown to 129 records, slot 6 is copied to slot 128, and slot 5's link byte is pointed at
        ' 128, so the reader must follow the chain to the last slot.
        ReDim Preserve data(129 * 15 - 1)
        Array.Copy(data, 6 * 15, data, 128 * 15, 15)
        data(5 * 15 + 13) = 128
        File.WriteAllBytes(kees, data)
        ' Reading the ini files opens no message box, so Bedien returns 0.
        Assert.Equal(0, Bedien(Of Form)(Sub() Inlezen.IniFiles()))
        Assert.Equal({"Klas A", "Klas B", "Wincard"}, Inlezen.Instellingen.Keys.OrderBy(Function(k) k))
        Assert.Equal("GUID1.txt", Inlezen.Instellingen("Klas B").GuidanceFile)
        ' The emptied menu line still takes its place, so Toets D stays fourth and the emptied
        ' third test name reads as an empty string.
        Assert.Equal({"Toets A", "Toets B", "", "Toets D"}, Inlezen.Instellingen("Klas A").ToetsNamen.Take(4))
        Assert.Equal(9, Inlezen.Instellingen("Klas A").ToetsNamen.Count)
        Assert.Equal(10, Inlezen.Instellingen("Klas B").Leerlingen("KeesKoster").Toetsen(0).Pogingen(1).AantalGoed)

        Dim toepassing = CARDResults.My.MyProject.Application
        ' The command line is set through the non-public InternalCommandLine property so that
        ' IniFiles sees the arguments ini=ini\Klas B.ini and /x. The Finally block restores an
        ' empty command line so that later tests read every ini file again.
        Dim opdrachtregel = GetType(ApplicationServices.ConsoleApplicationBase).GetProperty("InternalCommandLine", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic)
        opdrachtregel.SetValue(toepassing, New ReadOnlyCollection(Of String)({"ini=ini\Klas B.ini", "/x"}), Nothing)
        Try
            Inlezen.IniFiles()
        Finally
            opdrachtregel.SetValue(toepassing, New ReadOnlyCollection(Of String)({}), Nothing)
        End Try
        Assert.Equal({"Klas B"}, Inlezen.Instellingen.Keys)
        ' Bestand holds the full path; backslashes are turned into slashes because the path
        ' separator on this platform is a slash.
        Assert.Equal(Path.Combine(Map, "ini", "Klas B.ini"), Inlezen.Instellingen("Klas B").Bestand.Replace("\", "/"))
        Assert.True(Inlezen.Instellingen("Klas B").Leerlingen.ContainsKey("KeesKoster"))
    End Sub

    <Fact>
    Public Sub IniFile_ReadsWritesAndRemoves()
        Dim ini As String = Path.Combine(Map, "nieuw.ini")
        INI_file.Schrijven(ini, "Een", "Sleutel", "waarde")
        INI_file.Schrijven(ini, "Een", "Tweede", New String("x"c, 2000))
        INI_file.Schrijven(ini, "TWEE", "Sleutel", "ander")
        ' Section and key names match without regard to case, so this call overwrites the first
        ' key, while the section keeps its first spelling, Een.
        INI_file.Schrijven(ini, "een", "SLEUTEL", "nieuw")
        Assert.Equal("nieuw", INI_file.Lezen(ini, "Een", "sleutel"))
        Assert.Equal("standaard", INI_file.Lezen(ini, "Een", "Geen", "standaard"))
        ' A value of 2000 characters reads back as only 1023 characters.
        Assert.Equal(1023, INI_file.Lezen(ini, "Een", "Tweede").Length)
        ' Leaving out the key lists the key names of the section, and leaving out the section as
        ' well lists the section names, each name ending in a null character.
        Assert.Equal("Sleutel" & vbNullChar & "Tweede" & vbNullChar, INI_file.Lezen(ini, "Een"))
        Assert.Equal("Een" & vbNullChar & "TWEE" & vbNullChar, INI_file.Lezen(ini))
        INI_file.Verwijderen(ini, "Een", "Tweede")
        Assert.Equal("", INI_file.Lezen(ini, "Een", "Tweede"))
        INI_file.Verwijderen(ini, "Twee")
        Assert.Equal("Een" & vbNullChar, INI_file.Lezen(ini))
        ' A file that does not exist reads as an empty string and raises no error.
        Assert.Equal("", INI_file.Lezen(Path.Combine(Map, "bestaat-niet.ini"), "Een", "Sleutel"))
    End Sub

    <Fact>
    Public Sub Checksums_OfPasswordsAndFileNames()
        Dim instellingen As New frmLeerlingInstellingenWijzigen
        Assert.Equal(68676665, instellingen.generate_password_check_number("abcdefghij", 1))
        Assert.Equal(72717069, instellingen.generate_password_check_number("abcdefghij", 2))
        ' A five-character password with the second argument gives the two-digit 69, against eight
        ' digits for ten characters.
        Assert.Equal(69, instellingen.generate_password_check_number("abcde", 2))
        ' The remainder of ten characters gives 9 × 73 + 10 × 74 = 1397; eight characters leave
        ' none and give 0.
        Assert.Equal(9 * 73 + 10 * 74, instellingen.generate_password_check_on_remainder("abcdefghij"))
        Assert.Equal(0, instellingen.generate_password_check_on_remainder("abcdefgh"))
        Assert.Equal(197, instellingen.generate_file_name_checksum("ab"))
        ' The stored 197 equals the checksum computed for "ab", and the name counts as unchanged
        ' even though the file is spelled Ab.
        Dim leerling As New Leerling("ab", Path.Combine("map", "Ab")) With {.file_name_checksum = 197}
        Assert.True(leerling.file_naam_niet_gewijzigd)
    End Sub

    <Fact>
    Public Sub TekstFileInlezen_KeepsBlankLinesAndTheLastText()
        Dim bestand As String = Path.Combine(Map, "WinCARD-9.txt")
        ' Each section starts with a "$   [NAME]" line. Blank lines inside a text are kept, and
        ' the last text ends without a newline.
        File.WriteAllText(bestand, "$   [EEN]" & vbLf & "regel 1" & vbLf & vbLf & "regel 2" & vbLf & "$   [TWEE]" & vbLf & "voorlaatste" & vbLf & "laatste")
        Dim teksten = New frmInstellingenWijzigen().TekstFileInlezen(bestand)
        ' Lines are joined again with vbCrLf, not with the vbLf of the file.
        Assert.Equal("regel 1" & vbCrLf & vbCrLf & "regel 2", teksten("EEN"))
        Assert.Equal("voorlaatste" & vbCrLf & "laatste", teksten("TWEE"))
        ' The older editor reads the same texts.
        Assert.Equal(teksten, New frmTekstenWijzigen1().InlezenFile(bestand))
    End Sub

    <Fact>
    Public Sub AanUitAndYesNo()
        Dim dialoog As New frmInstellingenWijzigen
        ' Yes and true both count as on; No and an empty string count as off.
        Assert.True(dialoog.AanUit("Yes"))
        Assert.True(dialoog.AanUit("true"))
        Assert.False(dialoog.AanUit("No"))
        Assert.False(dialoog.AanUit(""))
        Dim waarde As String = Nothing
        ' YesNo writes its result into the ByRef argument.
        dialoog.YesNo(True, waarde)
        Assert.Equal("Yes", waarde)
        dialoog.YesNo(False, waarde)
        Assert.Equal("No", waarde)
    End Sub

End Class
