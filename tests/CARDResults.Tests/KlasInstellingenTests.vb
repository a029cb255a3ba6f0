Imports CARDResults

''' <summary>The class settings, frmInstellingenWijzigen, opened with Instellen.</summary>
Public Class KlasInstellingenTests
    Inherits WinCARDTest

    ''' <summary>
    ''' This is the ini of Klas A under the data folder. The assertions read it back with
    ''' INI_file.Lezen after the dialog has written it.
    ''' </summary>
    Private ReadOnly Property IniKlasA As String
        Get
            Return Path.Combine(Map, "ini", "Klas A.ini")
        End Get
    End Property

    ''' <summary>Selects the class and opens its settings with Instellen, handing them to actie.</summary>
    Private Sub Instellen(ByVal klas As String, ByVal actie As Action(Of frmInstellingenWijzigen))
        ' Hoofdvenster comes first so the tree exists before Kies selects the class.
        ' cmdInstellingen then opens the settings of the selected node.
        Dim venster = Hoofdvenster()
        Kies(klas)
        Bedien(Of frmInstellingenWijzigen)(Sub() venster.cmdInstellingen.PerformClick(), actie)
    End Sub

    <Fact>
    Public Sub GeneralTabShowsAndSavesTheSettings()
        Instellen("Klas A",
                  Sub(dialoog)
                      ' These ticks are read from Klas A.ini: perspective view, American
                      ' projection with three views, no colours, pastel colours, no rotation and
                      ' guidance off.
                      Assert.True(dialoog.optInitialNonTechnicalViewSettingsPerspectief.Checked)
                      Assert.True(dialoog.optInitialTechnicalViewSettingsAmerikaans.Checked)
                      Assert.True(dialoog.optInitialTechnicalViewSettings3Aanzichten.Checked)
                      Assert.False(dialoog.chkInitialTechnicalViewSettingsKleuren.Checked)
                      Assert.True(dialoog.chkUsePastelColors.Checked)
                      Assert.False(dialoog.chkRotateOnExcercise.Checked)
                      Assert.False(dialoog.chkGuidanceIsOnInitially.Checked)
                      Assert.Equal("WinCARD.txt", dialoog.cboTextFile.Text)
                      Assert.Equal({"WinCARD.txt"}, dialoog.cboTextFile.Items.Cast(Of String))
                      dialoog.optInitialTechnicalViewSettings6Aanzichten.Checked = True
                      dialoog.chkInitialTechnicalViewSettingsKleuren.Checked = True
                      dialoog.chkMonopolizeSystem.Checked = False
                      dialoog.cboGuidanceFile.Text = "GUID2.txt"
                      dialoog.cmdOK.PerformClick()
                  End Sub)
        ' A6C matches the ticks just set: the American projection, six views and colours. Booleans
        ' are written as Yes or No, and the guidance file name typed into the combo box is stored
        ' as text.
        Assert.Equal("A6C", INI_file.Lezen(IniKlasA, "GENERAL", "Initial Technical Views Settings"))
        Assert.Equal("No", INI_file.Lezen(IniKlasA, "GENERAL", "Monopolize System"))
        Assert.Equal("GUID2.txt", INI_file.Lezen(IniKlasA, "GENERAL", "Guidance File"))

        ' After a refresh the dialog is opened again, so the ticks below prove the values were
        ' read back from the file. cmdBewaren then writes the rotation setting as well.
        Hoofdvenster().cmdVervers.PerformClick()
        Instellen("Klas A",
                  Sub(dialoog)
                      Assert.True(dialoog.optInitialTechnicalViewSettings6Aanzichten.Checked)
                      Assert.True(dialoog.chkInitialTechnicalViewSettingsKleuren.Checked)
                      Assert.False(dialoog.chkMonopolizeSystem.Checked)
                      dialoog.chkRotateOnExcercise.Checked = True
                      dialoog.cmdBewaren.PerformClick()
                  End Sub)
        Assert.Equal("Yes", INI_file.Lezen(IniKlasA, "GENERAL", "Rotate On Excercise"))
    End Sub

    <Fact>
    Public Sub ATemplateIsReadOnly()
        Instellen("Wincard",
                  Sub(dialoog)
                      ' The template opens read only. The caption says so, OK and all tabs are
                      ' disabled, and cancelling is the only button left enabled.
                      Assert.Contains("Read only", dialoog.Text)
                      Assert.False(dialoog.cmdOK.Enabled)
                      Assert.False(dialoog.TabControl1.Enabled)
                      Assert.True(dialoog.cmdAnnuleer.Enabled)
                  End Sub)
    End Sub

    <Fact>
    Public Sub ResetTakesTheDefaultsOfTheTemplate()
        Instellen("Klas A",
                  Sub(dialoog)
                      ' Reset loads the template defaults into the controls: isometric coloured
                      ' view, European projection with names, and object X unticked. After OK
                      ' these are stored as IHC, E6CN and an empty File1.
                      dialoog.cmdReset.PerformClick()
                      Assert.True(dialoog.optInitialNonTechnicalViewSettingsIsometrisch.Checked)
                      Assert.True(dialoog.chkInitialNonTechnicalViewSettingsIngekleurd.Checked)
                      Assert.True(dialoog.optInitialTechnicalViewSettingsEuropees.Checked)
                      Assert.True(dialoog.chkInitialTechnicalViewSettingsNamen.Checked)
                      Assert.False(dialoog.chkListBoxObjecten.GetItemChecked(dialoog.chkListBoxObjecten.Items.IndexOf("X")))
                      dialoog.cmdOK.PerformClick()
                  End Sub)
        Assert.Equal("IHC", INI_file.Lezen(IniKlasA, "GENERAL", "Initial Non-Technical View Settings"))
        Assert.Equal("E6CN", INI_file.Lezen(IniKlasA, "GENERAL", "Initial Technical Views Settings"))
        Assert.Equal("", INI_file.Lezen(IniKlasA, "OBJECT FILES", "File1"))
    End Sub

    <Fact>
    Public Sub TestSavesAndStartsWinCARD()
        Instellen("Klas A",
                  Sub(dialoog)
                      dialoog.chkKeepMainWindowMaximized.Checked = True
                      dialoog.cmdTest.PerformClick()
                  End Sub)
        ' cmdTest both saves the ticked setting and starts WinCARD.exe, for which Gestart answers
        ' with the data folder.
        Assert.Equal("Yes", INI_file.Lezen(IniKlasA, "GENERAL", "Keep Main Window Maximized"))
        Assert.Equal(Map, Gestart("WinCARD.exe"))
    End Sub

    <Fact>
    Public Sub TekstenTranslationIsMadeSynchronisedEditedAndSavedWithBackup()
        ' The translation uses LF line ends and $   [KEY] headers. Its OUD key is not in the base
        ' file WinCARD.txt, and several base keys are missing from it.
        File.WriteAllText(Path.Combine(Map, "WinCARD-2.txt"), "$   [TITEL]" & vbLf & "Vertaald" & vbLf & "$   [OUD]" & vbLf & "weg")
        Instellen("Klas A",
                  Sub(dialoog)
                      dialoog.TabControl1.SelectedTab = dialoog.TabPageTeksten
                      ' The base file has four keys. Nieuw makes WinCARD-1.txt with the same four
                      ' texts.
                      Assert.Equal(4, dialoog.ListBoxSleutelsTekstFileOrigineel.Items.Count)
                      dialoog.cmdTekstBestandNieuw.PerformClick()
                      Assert.True(File.Exists(Path.Combine(Map, "WinCARD-1.txt")))
                      Assert.Equal(4, dialoog.TekstenTekstFileGewijzigd.Count)

                      Bedien(Of Form)(Sub() dialoog.cmdTekstBestandKiesBestand.PerformClick(), Sub(bestand) KiesBestand(bestand, "WinCARD-2.txt"))
                      ' Keys are listed sorted, so OUD comes before TITEL.
                      Assert.Equal({"OUD", "TITEL"}, dialoog.ListBoxSleutelsTekstFileGewijzigd.Items.Cast(Of String))
                      ' Synchronising drops OUD, which the base lacks, and adds the missing base
                      ' keys with the base texts. It keeps the existing translation of TITEL, and
                      ' a multi-line base text is joined with CRLF.
                      dialoog.cmdTekstbestandSynchroniceren.PerformClick()
                      Assert.Equal({"EINDE", "MAIN_MENUS", "SLOT", "TITEL"}, dialoog.ListBoxSleutelsTekstFileGewijzigd.Items.Cast(Of String))
                      Assert.Equal("Tot ziens." & vbCrLf & "Dag.", dialoog.TekstenTekstFileGewijzigd("EINDE"))

                      ' The text typed for EINDE is kept through the synchronise that follows, as
                      ' the saved file shows.
                      dialoog.ListBoxSleutelsTekstFileGewijzigd.SelectedItem = "EINDE"
                      dialoog.TextBoxTekstenTekstFileGewijzigd.Text = "Vaarwel"
                      ' Synchronising clears the selection; a text typed without a key is stored nowhere.
                      dialoog.cmdTekstbestandSynchroniceren.PerformClick()
                      dialoog.TextBoxTekstenTekstFileGewijzigd.Text = "zonder sleutel"
                      ' Saving writes the four synchronised keys, with TITEL as Vertaald and EINDE
                      ' as Vaarwel. The old content ends up in WinCARD-2.bak, which still holds
                      ' [OUD].
                      Bedien(Of Form)(Sub() dialoog.cmdTekstBestandBewaren.PerformClick(), Sub(bestand) KiesBestand(bestand))
                  End Sub)
        Dim opgeslagen = New frmInstellingenWijzigen().TekstFileInlezen(Path.Combine(Map, "WinCARD-2.txt"))
        Assert.Equal("Vertaald", opgeslagen("TITEL"))
        Assert.Equal("Vaarwel", opgeslagen("EINDE"))
        Assert.Equal(4, opgeslagen.Count)
        Assert.Contains("[OUD]", File.ReadAllText(Path.Combine(Map, "WinCARD-2.bak")))
    End Sub

    <Fact>
    Public Sub TekstenWijzigen1_StoresNoTextWithoutAKeyAndSavesWithoutTheMissingKeys()
        Dim vertaling As String = Path.Combine(Map, "WinCARD-2.txt")
        File.WriteAllText(vertaling, "$   [TITEL]" & vbLf & "Vertaald" & vbLf & "$   [OUD]" & vbLf & "weg")
        ' The separate editor frmTekstenWijzigen1 is shown on its own, with its file dialog
        ' pointed at the data folder so KiesBestand can pick WinCARD-2.txt.
        Dim editor As New frmTekstenWijzigen1
        editor.Show()
        editor.OpenFileDialog1.InitialDirectory = Map
        Bedien(Of Form)(Sub() editor.cmdKiesBestand.PerformClick(), Sub(bestand) KiesBestand(bestand, "WinCARD-2.txt"))
        editor.ListBox2.SelectedItem = "OUD"
        ' After Opschonen with OUD selected, only TITEL is saved. No base keys are added, and the
        ' text typed without a key is dropped.
        editor.cmdOpschonen.PerformClick()
        editor.TextBox2.Text = "zonder sleutel"
        Bedien(Of Form)(Sub() editor.cmdBewaren.PerformClick(), Sub(bestand) KiesBestand(bestand))
        Dim opgeslagen = New frmInstellingenWijzigen().TekstFileInlezen(vertaling)
        Assert.Equal({"TITEL"}, opgeslagen.Keys)
        Assert.Equal("Vertaald", opgeslagen("TITEL"))
    End Sub

    <Fact>
    Public Sub TheBaseTextFileCannotBeChosen()
        Instellen("Klas A",
                  Sub(dialoog)
                      dialoog.TabControl1.SelectedTab = dialoog.TabPageTeksten
                      ' Choosing the base file as the translation raises one message and loads
                      ' nothing, leaving the text dictionary Nothing.
                      Assert.Equal(1, Bedien(Of Form)(Sub() dialoog.cmdTekstBestandKiesBestand.PerformClick(), Sub(bestand) KiesBestand(bestand, "WinCARD.txt")))
                      Assert.Null(dialoog.TekstenTekstFileGewijzigd)
                  End Sub)
    End Sub

    <Fact>
    Public Sub AdvancedTabEditsTheRawIniOpensFoldersAndExplains()
        Dim pad As String = Environment.GetEnvironmentVariable("PATH")
        ' Map\bin is put first on PATH so that launching Explorer finds the program there. Finally
        ' restores PATH for the rest of the process even when an assertion fails.
        Environment.SetEnvironmentVariable("PATH", Path.Combine(Map, "bin") & Path.PathSeparator & pad)
        Try
            Instellen("Klas A",
                      Sub(dialoog)
                          dialoog.TabControl1.SelectedTab = dialoog.TabPageGeavanceerdeInstellingen
                          Assert.Contains("Student Files Directory=res\Klas A", dialoog.TextBoxIniFile.Text)
                          ' The raw ini text is edited as a whole and saved back. The value read
                          ' from the file then follows the edit.
                          dialoog.TextBoxIniFile.Text = dialoog.TextBoxIniFile.Text.Replace("Monopolize System=Yes", "Monopolize System=No")
                          dialoog.cmdOpslaanIniFile.PerformClick()
                          Assert.Equal("No", INI_file.Lezen(IniKlasA, "GENERAL", "Monopolize System"))
                          ' Unticking chkHiddenLinesInSection and refreshing puts Hidden Lines In
                          ' Section=No into the shown text.
                          dialoog.chkHiddenLinesInSection.Checked = False
                          dialoog.cmdVerversIniFile.PerformClick()
                          Assert.Contains("Hidden Lines In Section=No", dialoog.TextBoxIniFile.Text)

                          dialoog.cmdOpenDirectoryWinCARD.PerformClick()
                          Assert.Equal(Map & " " & Map, Gestart(Path.Combine("bin", "Explorer")))
                          ' The marker of the first launch is deleted so that the second reading
                          ' comes only from opening the results folder, which ends in Klas A.
                          File.Delete(Path.Combine(Map, "bin", "Explorer.gestart"))
                          dialoog.cmdOpenDirectoryResultaten.PerformClick()
                          Assert.EndsWith("Klas A", Gestart(Path.Combine("bin", "Explorer")))

                          dialoog.cmdUitlegIniFile.PerformClick()
                          ' Uitleg opens exactly one frmDefinities showing the commented ini text
                          ' from the resources.
                          Dim uitleg = Application.OpenForms.OfType(Of frmDefinities).Single()
                          Assert.Equal(CARDResults.My.Resources.IniFileMetCommentaar, uitleg.TextBoxTekst.Text)
                          Assert.Contains("[OBJECT FILES]", uitleg.TextBoxTekst.Text)
                      End Sub)
        Finally
            Environment.SetEnvironmentVariable("PATH", pad)
        End Try
    End Sub

    <Fact>
    Public Sub SturingTabShowsTheGuidanceFile()
        Instellen("Klas A",
                  Sub(dialoog)
                      dialoog.TabControl1.SelectedTab = dialoog.TabPageSturing
                      ' The guidance tab shows the content of the chosen guidance file and follows
                      ' a new choice in cboGuidanceFile at once.
                      Assert.Equal("Sturing een", dialoog.TextBoxSturing.Text)
                      dialoog.cboGuidanceFile.SelectedItem = "GUID2.txt"
                      Assert.Equal("Sturing twee", dialoog.TextBoxSturing.Text)
                  End Sub)
    End Sub

    <Fact>
    Public Sub ObjectenTabShowsTicksSavesAndCompiles()
        Instellen("Klas A",
                  Sub(dialoog)
                      dialoog.TabControl1.SelectedTab = dialoog.TabPageObjecten
                      ' The names are sorted before comparing, so the combo box order does not
                      ' matter. The source box shows the selected file's text, for a.src the text
                      ' bron a.
                      Assert.Equal({"a.src", "b.src"}, dialoog.cboObjecten.Items.Cast(Of String).OrderBy(Function(n) n))
                      Assert.Equal("bron " & dialoog.cboObjecten.Text.First(), dialoog.TextBoxObject.Text)
                      Dim lijst = dialoog.chkListBoxObjecten
                      ' Ticks come from [OBJECT FILES]: X is listed there and Y is not.
                      Assert.True(lijst.GetItemChecked(lijst.Items.IndexOf("X")))
                      Assert.False(lijst.GetItemChecked(lijst.Items.IndexOf("Y")))
                      lijst.SetItemChecked(lijst.Items.IndexOf("X"), False)
                      dialoog.cmdBewaren.PerformClick()
                      ' With X unticked and nothing else ticked, File1 becomes empty. Ticking Y
                      ' then makes Y the first listed object.
                      Assert.Equal("", INI_file.Lezen(IniKlasA, "OBJECT FILES", "File1"))
                      lijst.SetItemChecked(lijst.Items.IndexOf("Y"), True)
                      dialoog.cmdBewaren.PerformClick()
                      Assert.Equal("Y", INI_file.Lezen(IniKlasA, "OBJECT FILES", "File1"))

                      ' Compiling runs objects\convobj.exe, for which Gestart answers with the
                      ' data folder.
                      dialoog.cmdCompileObjectenFile.PerformClick()
                      Assert.Equal(Map, Gestart(Path.Combine("objects", "convobj.exe")))
                  End Sub)
    End Sub

End Class
