Imports CARDResults

''' <summary>
''' The student settings, frmLeerlingInstellingenWijzigen, opened with Instellen.
''' </summary>
Public Class LeerlingInstellingenTests
    Inherits WinCARDTest

    ''' <summary>
    ''' This is the results file of JanJansen in Klas A. The offsets checked below are 0 to 18 for
    ''' the test slots, 30 for the name checksum, 34 and 38 for the password checks, 42 for a
    ''' two-byte remainder check, 45 to 50 for zeros and 51 to 54 for the flags.
    ''' </summary>
    Private ReadOnly Property BestandJan As String
        Get
            Return Path.Combine(Map, "res", "Klas A", "JanJansen.Results")
        End Get
    End Property

    ''' <summary>Opens the settings of JanJansen with Instellen; returns the message boxes answered.</summary>
    Private Function Instellen(ByVal actie As Action(Of frmLeerlingInstellingenWijzigen)) As Integer
        Dim venster = Hoofdvenster()
        Kies("Klas A", "JanJansen")
        Return Bedien(Of frmLeerlingInstellingenWijzigen)(Sub() venster.cmdInstellingen.PerformClick(), actie)
    End Function

    <Fact>
    Public Sub SturingFlagsAreShownAndWrittenIntoTheResultsFile()
        Instellen(Sub(dialoog)
                      Assert.True(dialoog.chkGuidanceIsOn.Checked)
                      Assert.False(dialoog.chkGuidanceCanBeSwitchedOnOrOff.Checked)
                      Assert.True(dialoog.chkTestResultsAreStored.Checked)
                      Assert.False(dialoog.chkGuidanceStartsFromStart.Checked)
                      dialoog.chkGuidanceIsOn.Checked = False
                      dialoog.chkGuidanceCanBeSwitchedOnOrOff.Checked = True
                      dialoog.chkGuidanceCanBeRestarted.Checked = True
                      dialoog.chkGuidanceStartsFromStart.Checked = True
                      dialoog.cmdOK.PerformClick()
                  End Sub)
        Dim bytes = File.ReadAllBytes(BestandJan)
        ' Offsets 51 to 54 now read guidance off, switchable, restartable and results stored. The
        ' six bytes at 45 to 50 stay zero.
        Assert.Equal({0, 1, 1, 1}, bytes.Skip(51).Take(4).Select(Function(b) CInt(b)))
        Assert.All(bytes.Skip(45).Take(6), Sub(b) Assert.Equal(0, b))
    End Sub

    <Fact>
    Public Sub NameAndPasswordAreChanged()
        ' This form instance is never displayed; it only computes the expected checksums.
        Dim instellingen As New frmLeerlingInstellingenWijzigen
        Instellen(Sub(dialoog)
                      dialoog.TabControl1.SelectedTab = dialoog.TabPageNaamWachtwoord
                      dialoog.txtNaamLeerling.Text = "JanJanssen"
                      dialoog.txtWachtwoord1.Text = "wachtwoord123"
                      dialoog.txtWachtwoord2.Text = "wachtwoord123"
                      dialoog.cmdVeranderWachtwoord.PerformClick()
                      dialoog.cmdOK.PerformClick()
                  End Sub)
        Dim nieuw As String = Path.Combine(Map, "res", "Klas A", "JanJanssen.Results")
        Assert.False(File.Exists(BestandJan))
        Dim bytes = File.ReadAllBytes(nieuw)
        ' Renaming moves the file: the old one is gone. The new one carries its name checksum at
        ' 30, two Int32 password checks at 34 and 38, and an Int16 remainder check at 42.
        Assert.Equal(instellingen.generate_file_name_checksum("JanJanssen.Results"), BitConverter.ToInt32(bytes, 30))
        Assert.Equal(instellingen.generate_password_check_number("wachtwoord123", 1), BitConverter.ToInt32(bytes, 34))
        Assert.Equal(instellingen.generate_password_check_number("wachtwoord123", 2), BitConverter.ToInt32(bytes, 38))
        Assert.Equal(instellingen.generate_password_check_on_remainder("wachtwoord123"), BitConverter.ToInt16(bytes, 42))
        Assert.NotNull(Knoop("Klas A", "JanJanssen"))
        ' The in-memory student is renamed too. Backslashes in its stored path become slashes to
        ' compare with the Path.Combine result, and after a refresh the name checksum is accepted.
        Assert.Equal(nieuw, Inlezen.Instellingen("Klas A").Leerlingen("JanJanssen").Bestand.Replace("\", "/"))

        Hoofdvenster().cmdVervers.PerformClick()
        Assert.True(Inlezen.Instellingen("Klas A").Leerlingen("JanJanssen").file_naam_niet_gewijzigd)
    End Sub

    <Fact>
    Public Sub APasswordAloneKeepsTheName()
        Instellen(Sub(dialoog)
                      dialoog.TabControl1.SelectedTab = dialoog.TabPageNaamWachtwoord
                      dialoog.txtWachtwoord1.Text = "geheim"
                      dialoog.txtWachtwoord2.Text = "geheim"
                      ' Without a name change, the password button itself writes the check at 34
                      ' with no OK, and JanJansen keeps its node.
                      dialoog.cmdVeranderWachtwoord.PerformClick()
                  End Sub)
        Dim bytes = File.ReadAllBytes(BestandJan)
        Assert.Equal(New frmLeerlingInstellingenWijzigen().generate_password_check_number("geheim", 1), BitConverter.ToInt32(bytes, 34))
        Assert.NotNull(Knoop("Klas A", "JanJansen"))
    End Sub

    <Fact>
    Public Sub StudentsMadeWithNieuweLeerlingAreChangedBeforeVerversen()
        Dim venster = Hoofdvenster()
        Dim regels As New frmLeerlingInstellingenWijzigen
        Kies("Klas B")
        NieuweLeerlingen("JanKorteweg" & vbCrLf & "FemkeSmit", "geheim123")
        Dim femke As String = Path.Combine(Map, "res", "Klas B", "FemkeSmit.Results")
        Dim voor = File.ReadAllBytes(femke)
        Kies("Klas B", "FemkeSmit")
        ' Students made by NieuweLeerlingen can be changed before any refresh. A password change
        ' raises no message and leaves the first 34 bytes, name checksum included, unchanged.
        Assert.Equal(0, Bedien(Of frmLeerlingInstellingenWijzigen)(Sub() venster.cmdInstellingen.PerformClick(),
                     Sub(dialoog)
                         dialoog.TabControl1.SelectedTab = dialoog.TabPageNaamWachtwoord
                         dialoog.txtWachtwoord1.Text = "Roos12345"
                         dialoog.txtWachtwoord2.Text = "Roos12345"
                         dialoog.cmdVeranderWachtwoord.PerformClick()
                     End Sub))
        Dim na = File.ReadAllBytes(femke)
        Assert.Equal(voor.Take(34), na.Take(34))
        Assert.Equal(regels.generate_password_check_number("Roos12345", 1), BitConverter.ToInt32(na, 34))

        Dim jan As String = Path.Combine(Map, "res", "Klas B", "JanKorteweg.Results")
        voor = File.ReadAllBytes(jan)
        Kies("Klas B", "JanKorteweg")
        Bedien(Of frmLeerlingInstellingenWijzigen)(Sub() venster.cmdInstellingen.PerformClick(),
                     Sub(dialoog)
                         dialoog.TabControl1.SelectedTab = dialoog.TabPageNaamWachtwoord
                         dialoog.txtNaamLeerling.Text = "JanKortewegB"
                         ' A name change with empty password boxes renames the file and rewrites
                         ' the name checksum. It keeps the ten password bytes at 34 to 43.
                         dialoog.cmdVeranderWachtwoord.PerformClick()
                     End Sub)
        Assert.False(File.Exists(jan))
        na = File.ReadAllBytes(Path.Combine(Map, "res", "Klas B", "JanKortewegB.Results"))
        Assert.Equal(regels.generate_file_name_checksum("JanKortewegB.Results"), BitConverter.ToInt32(na, 30))
        Assert.Equal(voor.Skip(34).Take(10), na.Skip(34).Take(10))
    End Sub

    <Fact>
    Public Sub UnequalOrShortPasswordsAreRefused()
        ' Differing passwords and a four-letter one are each refused with one message. The name
        ' typed alongside is not applied, so the file keeps its name, and the password check at 34
        ' stays 0.
        For Each wachtwoorden As String() In {New String() {"wachtwoord1", "wachtwoord2"}, New String() {"kort", "kort"}}
            Dim meldingen = Instellen(Sub(dialoog)
                                          dialoog.TabControl1.SelectedTab = dialoog.TabPageNaamWachtwoord
                                          dialoog.txtNaamLeerling.Text = "JanJanssen"
                                          dialoog.txtWachtwoord1.Text = wachtwoorden(0)
                                          dialoog.txtWachtwoord2.Text = wachtwoorden(1)
                                          dialoog.cmdVeranderWachtwoord.PerformClick()
                                      End Sub)
            Assert.Equal(1, meldingen)
            Assert.True(File.Exists(BestandJan))
        Next
        Assert.Equal(0, BitConverter.ToInt32(File.ReadAllBytes(BestandJan), 34))
    End Sub

    <Fact>
    Public Sub VerwijderAlleTestResultatenClearsTheTestSlotsOnly()
        Dim voor = File.ReadAllBytes(BestandJan)
        Instellen(Sub(dialoog)
                      dialoog.TabControl1.SelectedTab = dialoog.TabPageResultaat
                      dialoog.cmdVerwijderTestResultaten.PerformClick()
                  End Sub)
        Dim na = File.ReadAllBytes(BestandJan)
        ' Clearing the results zeroes bytes 0 to 18 and leaves every later byte as it was. After a
        ' refresh JanJansen has no test nodes.
        Assert.All(na.Take(19), Sub(b) Assert.Equal(0, b))
        Assert.Equal(voor.Skip(19), na.Skip(19))
        Hoofdvenster().cmdVervers.PerformClick()
        Assert.Empty(Knoop("Klas A", "JanJansen").Nodes)
    End Sub

End Class
