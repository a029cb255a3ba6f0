Imports System.Drawing
Imports CARDResults

''' <summary>The main window, frmCardManager.</summary>
Public Class HoofdvensterTests
    Inherits WinCARDTest

    <Fact>
    Public Sub StartFillsTheTreeFromTheClassesAndTemplates()
        Dim venster = Hoofdvenster()
        ' The caption carries the data folder in brackets. The three top-level nodes are the
        ' classes Klas A and Klas B and the Wincard template, in that order.
        Assert.Equal("CARDResults [" & Map & "]", venster.Text)
        Assert.Equal({"Klas A", "Klas B", "Wincard"}, venster.TreeView1.Nodes.Cast(Of TreeNode).Select(Function(k) k.Text))
        ' The template node is drawn dark slate grey. PietPuk is brown; a later test shows his
        ' report says no tests were done. JanJansen, who has results, is not brown.
        Assert.Equal(Color.DarkSlateGray, Knoop("Wincard").ForeColor)
        Assert.Equal(Color.Brown, Knoop("Klas A", "PietPuk").ForeColor)
        Assert.NotEqual(Color.Brown, Knoop("Klas A", "JanJansen").ForeColor)
        Assert.Equal({"Toets A", "Toets B"}, Knoop("Klas A", "JanJansen").Nodes.Cast(Of TreeNode).Select(Function(k) k.Text))
        ' Below an attempt node the details are leaf nodes of the form label: value. Six are
        ' expected, but only five texts are checked, so the sixth detail may read anything.
        Dim details = Knoop("Klas A", "JanJansen", "Toets A", "Poging: 1").Nodes.Cast(Of TreeNode).Select(Function(k) k.Text).ToList()
        Assert.Equal(6, details.Count)
        Assert.Contains("Aantal Goed: 9", details)
        Assert.Contains("Aantal opgaven: 10", details)
        Assert.Contains("Duur: 750 seconde", details)
        Assert.Contains("Niveau: 2", details)
        Assert.Contains("Score bij dat Niveau: 9", details)
    End Sub

    <Fact>
    Public Sub StartFallsBackOnTheRememberedFolder()
        ' The working directory is the ini subfolder, not the data folder. The assertions
        ' therefore only pass if startup moves to the folder remembered in the settings.
        Environment.CurrentDirectory = Path.Combine(Map, "ini")
        CARDResults.My.MySettings.Default.CurrentDirectory = Map
        Hoofdvenster()
        Assert.Equal(Map, Environment.CurrentDirectory)
        Assert.NotNull(Knoop("Klas A", "JanJansen"))
    End Sub

    <Fact>
    Public Sub OpenTakesTheChosenFolderAndRemembersIt()
        Environment.CurrentDirectory = Path.Combine(Map, "ini")
        CARDResults.My.MySettings.Default.CurrentDirectory = ""
        ' The dialog path is set on the default form instance before startup. The folder prompt
        ' that Bedien answers during Hoofdvenster then already points at the res subfolder. That
        ' choice leaves the tree disabled and the remembered folder empty.
        Dim venster As frmCardManager = CARDResults.My.MyProject.Forms.frmCardManager
        venster.FolderBrowserDialog1.SelectedPath = Path.Combine(Map, "res")
        Bedien(Of Form)(Sub() Hoofdvenster())
        Assert.False(venster.TreeView1.Enabled)
        Assert.Equal("", CARDResults.My.MySettings.Default.CurrentDirectory)

        ' Choosing the data folder itself through cmdOpen enables the tree. It also stores the
        ' folder in the settings and makes it the working directory.
        venster.FolderBrowserDialog1.SelectedPath = Map
        Bedien(Of Form)(Sub() venster.cmdOpen.PerformClick())
        Assert.True(venster.TreeView1.Enabled)
        Assert.Equal(Map, CARDResults.My.MySettings.Default.CurrentDirectory)
        Assert.Equal(Map, Environment.CurrentDirectory)
        Assert.NotNull(Knoop("Klas A", "JanJansen"))
        ' A fresh MySettings instance reads the stored values, so this checks that closing the
        ' window saved the setting.
        venster.Close()
        Assert.Equal(Map, New CARDResults.My.MySettings().CurrentDirectory)
    End Sub

    <Fact>
    Public Sub VerversenReadsTheFilesAgain()
        Dim venster = Hoofdvenster()
        ' The results file for KeesKoster is written after the window has loaded. It can only
        ' appear if cmdVervers reads the folders again instead of keeping the tree built at
        ' startup.
        Resultaten(Path.Combine("res", "Klas B", "KeesKoster.Results"), "KeesKoster", {2, 1, 10, 10})
        venster.cmdVervers.PerformClick()
        Assert.NotNull(Knoop("Klas B", "KeesKoster", "Toets C", "Poging: 0"))
    End Sub

    <Fact>
    Public Sub ClassViewShowsTheChartAndTheClassReport()
        Dim venster = Hoofdvenster()
        Kies("Klas A")
        ' Rapport gives the viewer's text as RefreshReport builds it: first each parameter as
        ' name: value, then one line per data row with its public properties joined by three
        ' spaces. So Titel is a parameter and each Naam/ScoreGecorrigeerd pair is a row.
        Dim tekst As String = Rapport("ReportViewerKlas")
        Assert.Contains("Titel: Klas A", tekst)
        Assert.Contains("Naam: JanJansen   ScoreGecorrigeerd: 7", tekst)
        Assert.Contains("Naam: PietPuk   ScoreGecorrigeerd: 0", tekst)
        ' The class mean is (7 + 0) / 2 = 3.5. The expected text is built with ToString so its
        ' decimal separator follows the current culture, as the report text does.
        Assert.Contains("Gemiddeld: " & (3.5).ToString(), tekst)
        ' One student each in the columns for 0 and 7: both bars reach the top of the chart.
        Dim grafiek = CType(venster.PictureBox1.Image, Bitmap)
        ' The probe treats the chart as 130 by 130 units, with the column for score s at x = 15 +
        ' 10 * s and the sample row at y = 60. On a 260-pixel-wide image, score 7 lands at (15 +
        ' 70) * 260 / 130 = 170.
        Dim kolom = Function(score As Integer) grafiek.GetPixel(CInt((15 + 10 * score) * grafiek.Width / 130), CInt(60 * grafiek.Height / 130)).ToArgb()
        Assert.Equal(Color.Blue.ToArgb(), kolom(0))
        Assert.Equal(Color.Blue.ToArgb(), kolom(7))
        ' No student scored 5, so that column must not be blue at the sample height.
        Assert.NotEqual(Color.Blue.ToArgb(), kolom(5))
    End Sub

    <Fact>
    Public Sub StudentViewShowsTheTestsAndTheFinalGrade()
        Hoofdvenster()
        Kies("Klas A", "JanJansen")
        Dim tekst As String = Rapport("ReportViewerLeerlingResultaat")
        ' Each test of the student is a row whose Toets property is empty here. The final grade
        ' parameter holds its own label in its value, hence the doubled Eindcijfer.
        Assert.Contains("Naam: Toets A   Toets:    ScoreGecorrigeerd: 9", tekst)
        Assert.Contains("Naam: Toets B   Toets:    ScoreGecorrigeerd: 5", tekst)
        Assert.Contains("Eindcijfer: Eindcijfer: 7", tekst)
        Kies("Klas A", "PietPuk")
        ' A student without any test gets a sentence instead of a number in that same parameter.
        Assert.Contains("Eindcijfer: Er zijn geen TOETSEN gedaan.", Rapport("ReportViewerLeerlingResultaat"))
    End Sub

    <Fact>
    Public Sub ProgressViewShowsEveryAttempt()
        Hoofdvenster()
        Kies("Klas A", "JanJansen", "Toets B")
        ' Splitting on NewLine gives back the lines RefreshReport joined. There is one Titel
        ' parameter line and then three attempt rows: two attempts of Toets A, then Toets B.
        Dim regels = Rapport("ReportViewerLeerlingVoortgang").Split({Environment.NewLine}, StringSplitOptions.None)
        Assert.Equal("Titel: JanJansen", regels(0))
        Assert.Equal(4, regels.Length)
        Assert.Contains("Niveau: 1", regels(1))
        Assert.Contains("Toets: Toets A   ScoreGecorrigeerd: 8   Score: 8", regels(1))
        Assert.Contains("Toets: Toets B   ScoreGecorrigeerd: 5   Score: 5", regels(3))
    End Sub

    <Fact>
    Public Sub EachOptionComputesTheShownViewAgain()
        Dim venster = Hoofdvenster()
        Kies("Klas A", "JanJansen")
        ' Index 1 is the second parameter line, the final grade. With the defaults the grade is 7,
        ' which equals (9 + 5) / 2.
        Dim eindcijfer = Function() Rapport("ReportViewerLeerlingResultaat").Split({Environment.NewLine}, StringSplitOptions.None)(1)
        ' Test A 8 and 9 at levels 1 and 2, test B 5 at level 3.
        venster.cboPoging.SelectedIndex = 0
        ' With the first attempt entry the grade is 6.5, which equals (8 + 5) / 2 from test A's
        ' first score and test B. ToString keeps the culture's decimal separator.
        Assert.Equal("Eindcijfer: Eindcijfer: " & (6.5).ToString(), eindcijfer())
        ' Each assignment adds one setting on top of the earlier ones, so the expected grades
        ' depend on the order of these steps. No button is pressed: the change alone must
        ' recompute the shown report.
        venster.cboNiveauCorrectie.SelectedIndex = 2
        Assert.Equal("Eindcijfer: Eindcijfer: 7", eindcijfer())
        venster.cboNiveau.SelectedIndex = 0
        Assert.Equal("Eindcijfer: Eindcijfer: 8", eindcijfer())
        ' Test B is unticked, and the selection of the same list is moved before the grade is
        ' read.
        venster.clbToetsen.SetItemChecked(1, False)
        venster.clbToetsen.SelectedIndex = 1
        Assert.Equal("Eindcijfer: Eindcijfer: 9", eindcijfer())
        venster.cboBasis.SelectedIndex = 1
        Assert.Equal("Eindcijfer: Eindcijfer: " & (1.1).ToString(), eindcijfer())
    End Sub

    <Fact>
    Public Sub NieuweKlasCopiesTheTemplateAndAddsTheClass()
        Dim venster = Hoofdvenster()
        Bedien(Of frmNieuwe_Instelling)(Sub() venster.cmdNieuweKlas.PerformClick(),
                                        Sub(dialoog)
                                            ' The dialog proposes Klas 1 as the name. Accepting it
                                            ' creates res\Klas 1 and an ini whose student folder
                                            ' ends in that name.
                                            Assert.Equal("Klas 1", dialoog.txtNaam.Text)
                                            dialoog.cmdOK.PerformClick()
                                        End Sub)
        Dim ini As String = Path.Combine(Map, "ini", "Klas 1.ini")
        Assert.True(Directory.Exists(Path.Combine(Map, "res", "Klas 1")))
        Assert.EndsWith("Klas 1", INI_file.Lezen(ini, "GENERAL", "Student Files Directory"))
        ' IHC is the template's default for this key, as the reset test of the class settings
        ' shows. The new class also enters Inlezen.Instellingen and the tree without a refresh.
        Assert.Equal("IHC", INI_file.Lezen(ini, "GENERAL", "Initial Non-Technical View Settings"))
        Assert.True(Inlezen.Instellingen.ContainsKey("Klas 1"))
        Assert.NotNull(Knoop("Klas 1"))
    End Sub

    <Fact>
    Public Sub AnExistingNameKeepsTheDialogOpen()
        Dim venster = Hoofdvenster()
        Dim ini As String = Path.Combine(Map, "ini", "Klas A.ini")
        Dim voor As String = File.ReadAllText(ini)
        Dim klassen As Integer = venster.TreeView1.Nodes.Count
        Dim meldingen = Bedien(Of frmNieuwe_Instelling)(Sub() venster.cmdNieuweKlas.PerformClick(),
                                                        Sub(dialoog)
                                                            ' The FormClosed handler records whether the dialog
                                                            ' closed. An existing name must leave it open and
                                                            ' raise one message, as the count checked below
                                                            ' shows, while the text of Klas A.ini stays the
                                                            ' same.
                                                            Dim gesloten As Boolean = False
                                                            AddHandler dialoog.FormClosed, Sub() gesloten = True
                                                            dialoog.txtNaam.Text = "Klas A"
                                                            dialoog.cmdOK.PerformClick()
                                                            Assert.False(gesloten)
                                                            ' A free name in the same dialog session is then
                                                            ' accepted, adding exactly one class node.
                                                            dialoog.txtNaam.Text = "Klas 7"
                                                            dialoog.cmdOK.PerformClick()
                                                        End Sub)
        Assert.Equal(1, meldingen)
        Assert.Equal(voor, File.ReadAllText(ini))
        Assert.True(File.Exists(Path.Combine(Map, "ini", "Klas 7.ini")))
        Assert.Equal(klassen + 1, venster.TreeView1.Nodes.Count)
        Assert.NotNull(Knoop("Klas 7"))
    End Sub

    <Fact>
    Public Sub NieuweLeerlingCreatesAResultsFilePerLine()
        Dim venster = Hoofdvenster()
        Kies("Klas B")
        ' Each line of the text becomes a student with the same password, so one entry makes two
        ' results files.
        NieuweLeerlingen("KarelDoorman" & vbCrLf & "LiesbethList", "geheim")
        Dim bytes = File.ReadAllBytes(Path.Combine(Map, "res", "Klas B", "KarelDoorman.Results"))
        ' A new results file is 75 bytes long, and the four bytes from offset 51 take the settings
        ' of Klas B.
        Assert.Equal(75, bytes.Length)
        ' Klas B: guidance off initially, can be switched, not restarted, results stored.
        Assert.Equal({0, 1, 0, 1}, bytes.Skip(51).Take(4).Select(Function(b) CInt(b)))
        Assert.NotNull(Knoop("Klas B", "LiesbethList"))

        venster.cmdVervers.PerformClick()
        ' After a refresh the file is read back. Its name checksum is accepted and both password
        ' checks equal those computed for geheim with indices 1 and 2. No test slots are filled.
        Dim leerling = Inlezen.Instellingen("Klas B").Leerlingen("KarelDoorman")
        Assert.True(leerling.file_naam_niet_gewijzigd)
        Assert.Equal(1, leerling.GuidanceCanBeSwitchedOnOrOff)
        Assert.Equal(1, leerling.GuidanceStartFromStart)
        Dim instellingen As New frmLeerlingInstellingenWijzigen
        Assert.Equal(instellingen.generate_password_check_number("geheim", 1), leerling.password_checksum1)
        Assert.Equal(instellingen.generate_password_check_number("geheim", 2), leerling.password_checksum2)
        Assert.Empty(leerling.Toetsen)
    End Sub

    <Fact>
    Public Sub ShortNamesAndPasswordsAreRefused()
        Kies("Klas B")
        ' Kort is too short as a name and 1234 too short as a password. Each attempt raises one
        ' message, and no file is written in Klas B.
        For Each invoer As String() In {New String() {"Kort", "geheim"}, New String() {"LangeNaam", "1234"}}
            Assert.Equal(1, NieuweLeerlingen(invoer(0), invoer(1)))
        Next
        Assert.Empty(Directory.GetFiles(Path.Combine(Map, "res", "Klas B")))
    End Sub

    <Fact>
    Public Sub VerwijderenDeletesAStudentAndAClassWithItsResults()
        Dim venster = Hoofdvenster()
        Kies("Klas A", "PietPuk")
        ' Deleting a student takes one confirmation and removes both its results file and its
        ' node.
        Assert.Equal(1, Bedien(Of Form)(Sub() venster.cmdVerwijderen.PerformClick()))
        Assert.False(File.Exists(Path.Combine(Map, "res", "Klas A", "PietPuk.Results")))
        Assert.Null(Knoop("Klas A", "PietPuk"))

        Kies("Klas A")
        ' Asked first, and then once more because the class still has a student.
        Assert.Equal(2, Bedien(Of Form)(Sub() venster.cmdVerwijderen.PerformClick()))
        Assert.False(File.Exists(Path.Combine(Map, "ini", "Klas A.ini")))
        Assert.False(Directory.Exists(Path.Combine(Map, "res", "Klas A")))
        Assert.Null(Knoop("Klas A"))
    End Sub

    <Fact>
    Public Sub EmptyOrSharedResultsFoldersAndTemplates()
        ' Klas C is written with res\Klas A as its results folder, so two classes share one
        ' folder.
        Instellingen(Path.Combine("ini", "Klas C.ini"), "res\Klas A", "I", "E3")
        Dim venster = Hoofdvenster()
        Kies("Klas B")
        ' Klas B has no students, so a single confirmation removes the class and its folder.
        Assert.Equal(1, Bedien(Of Form)(Sub() venster.cmdVerwijderen.PerformClick()))
        Assert.False(Directory.Exists(Path.Combine(Map, "res", "Klas B")))

        Kies("Klas C")
        ' Deleting Klas C removes its ini but leaves the shared folder and Klas A's results in
        ' place.
        Assert.Equal(1, Bedien(Of Form)(Sub() venster.cmdVerwijderen.PerformClick()))
        Assert.False(File.Exists(Path.Combine(Map, "ini", "Klas C.ini")))
        Assert.True(File.Exists(Path.Combine(Map, "res", "Klas A", "JanJansen.Results")))

        Kies("Wincard")
        ' The template is not deleted. Two messages are shown, and both Wincard.ini and its node
        ' remain.
        Assert.Equal(2, Bedien(Of Form)(Sub() venster.cmdVerwijderen.PerformClick()))
        Assert.True(File.Exists(Path.Combine(Map, "Wincard.ini")))
        Assert.NotNull(Knoop("Wincard"))
    End Sub

    <Fact>
    Public Sub DraggingAStudentOntoAnotherClassMovesItsFile()
        Dim venster = Hoofdvenster()
        Dim doel = Knoop("Klas B")
        ' DragEventArgs carries screen coordinates, so a point two pixels inside the Klas B node
        ' is converted with PointToScreen. The dragged data is the JanJansen tree node itself.
        Dim punt = venster.TreeView1.PointToScreen(New Point(doel.Bounds.X + 2, doel.Bounds.Y + 2))
        Dim slepen As New DragEventArgs(New DataObject(Knoop("Klas A", "JanJansen")), 0, punt.X, punt.Y, DragDropEffects.Move, DragDropEffects.Move)
        venster.TreeView_DragDrop(venster.TreeView1, slepen)
        Assert.False(File.Exists(Path.Combine(Map, "res", "Klas A", "JanJansen.Results")))
        ' The pattern JanJansen.* requires exactly one file of that student in Klas B, whatever
        ' its extension. The refresh below shows the move happened on disk, not just in the tree
        ' and in memory.
        Assert.Single(Directory.GetFiles(Path.Combine(Map, "res", "Klas B"), "JanJansen.*"))
        Assert.NotNull(Knoop("Klas B", "JanJansen", "Toets A"))
        Assert.Null(Knoop("Klas A", "JanJansen"))
        Assert.True(Inlezen.Instellingen("Klas B").Leerlingen.ContainsKey("JanJansen"))
        venster.cmdVervers.PerformClick()
        Assert.NotNull(Knoop("Klas B", "JanJansen", "Toets A"))
    End Sub

    <Fact>
    Public Sub ADropOnEmptySpaceOrOnAClassWithTheSameNameMovesNothing()
        ' Klas B already holds a JanJansen file, so a drop there meets a student of the same name.
        Resultaten(Path.Combine("res", "Klas B", "JanJansen.Results"), "JanJansen")
        Dim venster = Hoofdvenster()
        Dim slepen = Function(punt As Point)
                         Dim scherm = venster.TreeView1.PointToScreen(punt)
                         Return New DragEventArgs(New DataObject(Knoop("Klas A", "JanJansen")), 0, scherm.X, scherm.Y, DragDropEffects.Move, DragDropEffects.Move)
                     End Function
        ' A drop near the bottom-left corner of the tree hits no node and must change nothing.
        venster.TreeView_DragDrop(venster.TreeView1, slepen(New Point(5, venster.TreeView1.ClientSize.Height - 5)))
        Dim doel = Knoop("Klas B")
        ' The drop on Klas B raises one message and moves nothing. The node stays under Klas A,
        ' Klas B keeps a single JanJansen node, and the file stays where it was.
        Assert.Equal(1, Bedien(Of Form)(Sub() venster.TreeView_DragDrop(venster.TreeView1, slepen(New Point(doel.Bounds.X + 2, doel.Bounds.Y + 2)))))
        Assert.NotNull(Knoop("Klas A", "JanJansen"))
        Assert.Single(doel.Nodes.Cast(Of TreeNode).Where(Function(k) k.Text = "JanJansen"))
        Assert.True(File.Exists(Path.Combine(Map, "res", "Klas A", "JanJansen.Results")))
    End Sub

    <Fact>
    Public Sub TheRightClickMenuActsOnTheSelectedNode()
        Dim venster = Hoofdvenster()
        Kies("Klas A")
        Dim geopend As Form = Nothing
        ' Properties on a selected class opens frmInstellingenWijzigen. The callback only captures
        ' the form for the type check.
        Bedien(Of Form)(Sub() venster.EigenschappenToolStripMenuItem.PerformClick(), Sub(dialoog) geopend = dialoog)
        Assert.IsType(Of frmInstellingenWijzigen)(geopend)
        Bedien(Of frmNieuweLeerling)(Sub() venster.NieuweLeerlingToolStripMenuItem.PerformClick(),
                                     Sub(dialoog)
                                         dialoog.txtNieuweLeerling.Text = "MenuLeerling"
                                         dialoog.cmdOK.PerformClick()
                                     End Sub)
        Assert.True(File.Exists(Path.Combine(Map, "res", "Klas A", "MenuLeerling.Results")))
        Kies("Klas A", "MenuLeerling")
        ' The menu's delete acts on MenuLeerling, the student selected last.
        Bedien(Of Form)(Sub() venster.VerwijderenToolStripMenuItem.PerformClick())
        Assert.False(File.Exists(Path.Combine(Map, "res", "Klas A", "MenuLeerling.Results")))
        Kies("Klas A", "JanJansen", "Toets A")
        ' With a test node selected, the whole menu is disabled.
        Assert.False(venster.RechterMuisMenu.Enabled)
    End Sub

End Class
