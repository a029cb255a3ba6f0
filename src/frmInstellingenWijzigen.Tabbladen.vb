' Partial form class behind the settings dialog: Toondialoogbox reads one settings record and
' spreads its letter-code and yes/no strings over radio buttons, check boxes and combo boxes. The
' text tab loads the reference text file WinCARD.txt and one working copy into two key-to-text
' dictionaries kept in form fields. Two list boxes mirror those dictionaries, and the user edits,
' synchronises and writes the copy back in the same "$   [key]" format. The other tabs show raw
' file contents (settings file, guidance file, object sources) read with AlgemeneFileInlezen. File
' lookups resolve against the process's current directory. Each tab loads its content on Enter,
' guarded by a per-tab flag.
Option Strict Off

Imports System.Collections.ObjectModel
Imports System.IO
Imports System.Text

Partial Public Class frmInstellingenWijzigen
    Inherits System.Windows.Forms.Form

#Region "Declaratie van objecten en variabelen"

#End Region

#Region " Alge procedures (niet afhankelijk van een tabblad) "

    Public Sub Toondialoogbox()


        Me.Text = "Instellingen van " + IniFileNaam

        Dim files As ReadOnlyCollection(Of String)

        ' A local record read for IniFileNaam; inside this method it hides any Instelling of wider
        ' scope, so every control below shows what is read here.
        Dim Instelling As CARD.Instelling = CARDResults.Inlezen.Instellingen(IniFileNaam)

        ' For a template every top-level control is disabled through late binding (Option Strict
        ' Off allows the untyped .enabled call), then the cancel button is re-enabled so the
        ' dialog can still be closed.
        If Instelling.Template Then
            For Each Besturing As Object In Controls
                Besturing.enabled = False
            Next
            Me.Text += ". Read only (omdat dit bestand een template is"
            cmdAnnuleer.Enabled = True
        End If

        'Standaard projecties
        optStandardTechnicalProjectionAmerikaans.Checked = UCase(Instelling.StandardTechnicalProjection) = "A"
        ' The European option is the exact complement of the American test, so any value but "A"
        ' or "a" (including an empty string) selects European.
        optStandardTechnicalProjectionEuropees.Checked = UCase(Instelling.StandardTechnicalProjection) <> "A"

        'Intitiële niet technische view
        optInitialNonTechnicalViewSettingsIsometrisch.Checked = UCase(Instelling.InitialNonTechnicalViewSettings).Contains("I")
        optInitialNonTechnicalViewSettingsPerspectief.Checked = UCase(Instelling.InitialNonTechnicalViewSettings).Contains("P")
        chkInitialNonTechnicalViewSettingsHiddenLines.Checked = UCase(Instelling.InitialNonTechnicalViewSettings).Contains("H")
        chkInitialNonTechnicalViewSettingsIngekleurd.Checked = UCase(Instelling.InitialNonTechnicalViewSettings).Contains("C")


        ' Intitiële technische view
        optInitialTechnicalViewSettingsAmerikaans.Checked = UCase(Instelling.InitialTechnicalViewsSettings).Contains("A")
        ' Same letter-flag scheme: e.g. "E6N" selects European, six views and names, with colours
        ' off.
        optInitialTechnicalViewSettingsEuropees.Checked = UCase(Instelling.InitialTechnicalViewsSettings).Contains("E")
        optInitialTechnicalViewSettings3Aanzichten.Checked = UCase(Instelling.InitialTechnicalViewsSettings).Contains("3")
        optInitialTechnicalViewSettings6Aanzichten.Checked = UCase(Instelling.InitialTechnicalViewsSettings).Contains("6")
        chkInitialTechnicalViewSettingsKleuren.Checked = UCase(Instelling.InitialTechnicalViewsSettings).Contains("C")
        chkInitialTechnicalViewSettingsNamen.Checked = UCase(Instelling.InitialTechnicalViewsSettings).Contains("N")

        'Tooncursustechnieken checkboxes
        chkUsePastelColors.Checked = AanUit(Instelling.UsePastelColors)
        chkRotateOnExcercise.Checked = AanUit(Instelling.RotateOnExcercise)
        chkHiddenLinesInSection.Checked = AanUit(Instelling.HiddenLinesInSection)
        chkKeepMainWindowMaximized.Checked = AanUit(Instelling.KeepMainWindowMaximized)
        chkMonopolizeSystem.Checked = AanUit(Instelling.MonopolizeSystem)
        chkAllowStudentsToCreateNewFiles.Checked = AanUit(Instelling.AllowStudentsToCreateNewFiles)
        chkGuidanceCanBeRestarted.Checked = AanUit(Instelling.GuidanceCanBeRestarted)
        chkGuidanceCanBeSwitchedOnOrOff.Checked = AanUit(Instelling.GuidanceCanBeSwitchedOnOrOff)
        chkGuidanceIsOnInitially.Checked = AanUit(Instelling.GuidanceIsOnInitially)
        chkTestResultsAreStored.Checked = AanUit(Instelling.TestResultsAreStored)

        VulcboTextfile()

        Dim PathSturingFile As String
        PathSturingFile = System.IO.Path.GetFullPath(".")
        ' Only file names go into the combo, so later reads of the chosen guidance file resolve it
        ' against the current directory again.
        files = My.Computer.FileSystem.GetFiles(PathSturingFile, FileIO.SearchOption.SearchTopLevelOnly, "GUID*.txt")
        Dim Item As String

        cboGuidanceFile.Items.Clear()
        For Each Item In files
            Item = System.IO.Path.GetFileName(Item)
            cboGuidanceFile.Items.Add(Item)
        Next
        cboGuidanceFile.Text = Instelling.GuidanceFile


        Ververs_chkListBoxObjecten() 'Objecten bestand

        VerversIniFile() 'INI file

    End Sub

    ''' <summary>
    ''' Only the first character counts, case-insensitively: "yes", "True" and "t" give True; "",
    ''' "No" and "1" give False.
    ''' </summary>
    Public Function AanUit(ByVal instelling As String) As Boolean
        If Not instelling.Length = 0 Then
            If UCase(instelling.First) = "Y" Or UCase(instelling.First) = "T" Then
                Return True
            Else
                Return False
            End If
        Else
            Return False
        End If
    End Function

    ''' <summary>
    ''' Writes the form that AanUit reads back: True becomes "Yes", False becomes "No".
    ''' </summary>
    Public Sub YesNo(ByVal Voorwaarde As Boolean, ByRef Instelling As String)
        If Voorwaarde Then
            Instelling = "Yes"
        Else
            Instelling = "No"
        End If

    End Sub

#End Region

#Region " Tabblad START "

    Private Sub cmdAnnuleer_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdAnnuleer.Click
        Me.Close()
    End Sub

    Private Sub cmdReset_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdReset.Click

        ' Defaults come from the record named "Wincard". The copy below leaves UsePastelColors,
        ' RotateOnExcercise and HiddenLinesInSection untouched.
        Dim StandaardInstellingen As CARD.Instelling = CARDResults.Inlezen.Instellingen("Wincard")

        Instelling.StandardTechnicalProjection = StandaardInstellingen.StandardTechnicalProjection
        Instelling.InitialNonTechnicalViewSettings = StandaardInstellingen.InitialNonTechnicalViewSettings
        Instelling.InitialTechnicalViewsSettings = StandaardInstellingen.InitialTechnicalViewsSettings
        Instelling.KeepMainWindowMaximized = StandaardInstellingen.KeepMainWindowMaximized
        Instelling.MonopolizeSystem = StandaardInstellingen.MonopolizeSystem
        Instelling.AllowStudentsToCreateNewFiles = StandaardInstellingen.AllowStudentsToCreateNewFiles
        Instelling.GuidanceCanBeRestarted = StandaardInstellingen.GuidanceCanBeRestarted
        Instelling.GuidanceCanBeSwitchedOnOrOff = StandaardInstellingen.GuidanceCanBeSwitchedOnOrOff
        Instelling.GuidanceIsOnInitially = StandaardInstellingen.GuidanceIsOnInitially
        Instelling.TestResultsAreStored = StandaardInstellingen.TestResultsAreStored
        Instelling.TextFile = StandaardInstellingen.TextFile
        Instelling.GuidanceFile = StandaardInstellingen.GuidanceFile
        Instelling.ObjectFile = StandaardInstellingen.ObjectFile

        Toondialoogbox() 'Werkt alles opnieuw bij.

    End Sub

    Private Sub cmdTest_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdTest.Click

        ' Settings are saved first so the started program reads the current choices; Shell returns
        ' at once without waiting for it.
        InstellingBewaren()

        Dim WinCARDApplicatieNaam As String
        WinCARDApplicatieNaam = System.IO.Path.GetFullPath("WinCARD.exe")
        Shell("""" & WinCARDApplicatieNaam & """")

    End Sub

#End Region

#Region " Tabblad TEKSTEN "

    Private Sub cmdTekstBestandBewaren_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdTekstBestandBewaren.Click

        ' An empty name means no working copy has been opened or created yet, so there is nothing
        ' to save.
        If Not BestandsNaamTekstFileGewijzigd = "" Then

            SaveFileDialog1.Filter = "Tekst bestanden (WinCard*.txt)| WinCard*.txt"
            SaveFileDialog1.FileName = BestandsNaamTekstFileGewijzigd
            If SaveFileDialog1.ShowDialog = Windows.Forms.DialogResult.OK Then
                Dim Bestandsnaam As String
                Bestandsnaam = SaveFileDialog1.FileName

                If FileIO.FileSystem.FileExists(Bestandsnaam) Then 'Backup

                    Dim BackupFileNaam As String
                    Dim BackupMap As String
                    BackupMap = Path.GetDirectoryName(Bestandsnaam)
                    ' Backup name is the base name plus ".bak" in the same folder; if
                    ' "WinCARD-1.bak" exists the loop tries "WinCARD-1.bak(1)",
                    ' "WinCARD-1.bak(2)", and so on, which the open dialog's "*.bak(*)" filter
                    ' also lists.
                    BackupFileNaam = Path.GetFileNameWithoutExtension(Bestandsnaam) + ".bak"
                    Dim BackupFileNaamOrigineel As String
                    BackupFileNaamOrigineel = BackupFileNaam
                    Dim Teller As Integer = 1
                    While (FileIO.FileSystem.FileExists(BackupMap + "\" + BackupFileNaam))
                        BackupFileNaam = BackupFileNaamOrigineel & "(" & Teller & ")"
                        Teller += 1
                    End While
                    BackupFileNaam = BackupMap + "\" + BackupFileNaam
                    FileIO.FileSystem.CopyFile(Bestandsnaam, BackupFileNaam, True)
                End If

                ' Overwrites the file as UTF-16 with a byte-order mark; TekstFileInlezen's
                ' StreamReader detects that mark, so the file reads back.
                Using writer As New StreamWriter(Bestandsnaam, False, Encoding.Unicode)
                    Try

                        With TekstenTekstFileGewijzigd
                            ' Walking the original's keys makes the output follow the reference
                            ' order, and a key present only in the working copy is not written.
                            For Each SleutelPaar As KeyValuePair(Of String, String) In TekstenTekstFileOrgineel
                                If TekstenTekstFileGewijzigd.Keys.Contains(SleutelPaar.Key) Then
                                    Dim Tekst As String = TekstenTekstFileGewijzigd.Item(SleutelPaar.Key)
                                    ' TekstFileInlezen splits this line on the brackets and takes
                                    ' the part between them, so the key survives the round trip;
                                    ' multi-line text is written as one WriteLine with its CRLFs
                                    ' inside.
                                    Dim SleutelTekst As String = "$   [" + SleutelPaar.Key + "]"
                                    writer.WriteLine(SleutelTekst)
                                    writer.WriteLine(Tekst)
                                End If
                            Next
                        End With

                    Catch ex As Exception
                        MsgBox(ex.Message)
                    End Try

                End Using

            End If
        End If

        VulcboTextfile()

    End Sub

    Private Sub cmdTekstBestandKiesBestand_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdTekstBestandKiesBestand.Click

        OpenFileDialog1.Filter = "Tekst bestanden (WinCARD*.txt) |WinCARD*.txt| Backup bestanden (*.bak) | *.bak; *.bak(*)|All files (*.*)|*.*"
        OpenFileDialog1.InitialDirectory = System.IO.Path.GetFullPath(".")
        OpenFileDialog1.FileName = ""

        If OpenFileDialog1.ShowDialog = Windows.Forms.DialogResult.OK Then

            BestandsNaamTekstFileGewijzigd = OpenFileDialog1.FileName
            BestandsNaamTekstFileGewijzigd = Path.GetFullPath(BestandsNaamTekstFileGewijzigd)

            ' The base name is compared in upper case, so "wincard.txt" and "WinCARD.bak" are both
            ' refused as the reference file.
            If Not UCase(Path.GetFileNameWithoutExtension(BestandsNaamTekstFileGewijzigd)) = "WINCARD" Then

                TekstenTekstFileGewijzigd = TekstFileInlezen(BestandsNaamTekstFileGewijzigd)
                ververs()

            Else
                MsgBox("WinCard mag niet gewijzigd worden.")
            End If


        End If

    End Sub

    Private Sub TabPageTeksten_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles TabPageTeksten.Enter

        If Not tekstFileIngelezen Then

            BestandsNaamTekstFileOrgineel = "WinCARD.txt"
            BestandsNaamTekstFileOrgineel = Path.GetFullPath(BestandsNaamTekstFileOrgineel)
            lblOrgineleFile.Text = Path.GetFileNameWithoutExtension(BestandsNaamTekstFileOrgineel)
            ' The reference dictionary must be loaded here before synchronising, saving or
            ' selecting keys, all of which read it.
            TekstenTekstFileOrgineel = TekstFileInlezen(BestandsNaamTekstFileOrgineel)

            ListBoxSleutelsTekstFileOrigineel.Items.Clear()
            For Each sleutel As KeyValuePair(Of String, String) In TekstenTekstFileOrgineel
                ListBoxSleutelsTekstFileOrigineel.Items.Add(sleutel.Key)
            Next sleutel
            lblAantalOrigineel.Text = TekstenTekstFileOrgineel.Count & " Sleutels"

        End If

    End Sub

    ''' <summary>
    ''' A line starting with "$" opens a new key, taken from between its first "[" and "]", so such
    ''' a line must hold a "["; the lines after it, up to the next "$" line, are joined with CRLF as
    ''' that key's text.
    ''' </summary>
    Public Function TekstFileInlezen(ByVal Bestand As String) As Dictionary(Of String, String)

        Dim InfoArray As String()
        Dim Sleutel As String
        Dim Tekst As String
        Dim Leesregel As String
        Dim TekstenTekstDictionary As New Dictionary(Of String, String)

        Sleutel = ""
        Tekst = ""


        Using reader As StreamReader = New StreamReader(Bestand)

            While Not reader.EndOfStream

                Leesregel = reader.ReadLine

                ' Each blank line adds one CRLF: "Hello", "", "World" gives "Hello" then "Hello" +
                ' CRLF, and "World" adds another CRLF, so the blank line is kept.
                While (Leesregel = "") And Not reader.EndOfStream
                    Tekst = Tekst + vbCrLf
                    Leesregel = reader.ReadLine
                End While

                ' Blank lines were taken above, so only a blank last line is skipped here.
                If Leesregel <> "" Then

                    If Leesregel.First = "$" Then

                        InfoArray = Leesregel.Split("["c, "]"c)
                        If Not Sleutel = "" Then
                            ' The previous key is stored only when the next "$" line arrives; a
                            ' key that appears twice makes Add throw.
                            TekstenTekstDictionary.Add(Sleutel, Tekst)
                            Tekst = ""
                        End If
                        Sleutel = InfoArray(1)
                    Else
                        If Not Tekst = "" Then Tekst = Tekst + vbCrLf
                        Tekst = Tekst + Leesregel
                    End If

                End If

            End While

            ' Stores the last key, which no following "$" line closes; a file without any "$" line
            ' ends up under the empty key.
            TekstenTekstDictionary.Add(Sleutel, Tekst)

        End Using

        Return TekstenTekstDictionary

    End Function

    Private Sub cmdTekstbestandSynchroniceren_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdTekstbestandSynchroniceren.Click

        Dim Sleutel As Object
        Dim SleutelGewijzigd As Object

        If Not BestandsNaamTekstFileGewijzigd = "" Then

            ' Iterating the list boxes rather than the dictionaries lets the loops add to and
            ' remove from TekstenTekstFileGewijzigd without changing the collection being
            ' enumerated; this relies on ververs having filled the list from that dictionary.
            For Each Sleutel In ListBoxSleutelsTekstFileOrigineel.Items
                If Not TekstenTekstFileGewijzigd.ContainsKey(Sleutel) Then
                    ' A missing key gets the reference text, so the translator starts from the
                    ' original wording.
                    TekstenTekstFileGewijzigd.Add(Sleutel, TekstenTekstFileOrgineel.Item(Sleutel))
                End If
            Next

            For Each SleutelGewijzigd In ListBoxSleutelsTekstFileGewijzigd.Items
                If Not TekstenTekstFileOrgineel.ContainsKey(SleutelGewijzigd) Then
                    TekstenTekstFileGewijzigd.Remove(SleutelGewijzigd)
                End If
            Next

            ververs()

        End If

    End Sub

    Private Sub TextBoxTekstenTekstFileGewijzigd_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBoxTekstenTekstFileGewijzigd.TextChanged
        ' Every keystroke is stored under the selected key at once; there is no separate commit
        ' step. With no key selected there is nothing to store it under.
        If ListBoxSleutelsTekstFileGewijzigd.SelectedItem Is Nothing Then Exit Sub
        TekstenTekstFileGewijzigd.Item(ListBoxSleutelsTekstFileGewijzigd.SelectedItem) = TextBoxTekstenTekstFileGewijzigd.Text
    End Sub

    Public Sub ververs()

        ListBoxSleutelsTekstFileOrigineel.Sorted = True
        ListBoxSleutelsTekstFileGewijzigd.Sorted = True

        ' Only the working list is rebuilt; the reference list keeps its items and is just
        ' switched to sorted order.
        ListBoxSleutelsTekstFileGewijzigd.Items.Clear()

        For Each sleutel As KeyValuePair(Of String, String) In TekstenTekstFileGewijzigd
            ListBoxSleutelsTekstFileGewijzigd.Items.Add(sleutel.Key)
        Next sleutel

        lblAantalOrigineel.Text = TekstenTekstFileOrgineel.Count & " Sleutels"
        lblAantalTeVertalen.Text = TekstenTekstFileGewijzigd.Count & " Sleutels"

        ListBoxSleutelsTekstFileOrigineel.Enabled = True
        ListBoxSleutelsTekstFileGewijzigd.Enabled = True
        cmdTekstBestandBewaren.Enabled = True

        lblTeVertalenFile.Text = Path.GetFileNameWithoutExtension(BestandsNaamTekstFileGewijzigd)

    End Sub

    Private Sub ListBoxSleutelsTekstFileOrigineel_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ListBoxSleutelsTekstFileOrigineel.SelectedIndexChanged

        Dim KeySelect As Object
        KeySelect = ListBoxSleutelsTekstFileOrigineel.SelectedItem
        ' Clearing the list leaves no key selected.
        If KeySelect Is Nothing Then Exit Sub

        ' The reference dictionary must hold every key in this list, since it was filled from it.
        TextBoxTekstenTekstFileOrgineel.Text = TekstenTekstFileOrgineel.Item(KeySelect)

        If TekstenTekstFileGewijzigd.ContainsKey(KeySelect) Then
            ' Selecting the same key in the other list fires that list's handler, which tries to
            ' select this key back; it is already selected, so the pair settles after one round.
            ListBoxSleutelsTekstFileGewijzigd.SelectedItem = KeySelect
        End If

    End Sub

    Private Sub ListBoxSleutelsTekstFileGewijzigd_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ListBoxSleutelsTekstFileGewijzigd.SelectedIndexChanged

        Dim KeySelect As Object
        KeySelect = ListBoxSleutelsTekstFileGewijzigd.SelectedItem()
        If KeySelect Is Nothing Then Exit Sub

        ' Setting this text fires TextChanged, which stores the same text back under the same key.
        TextBoxTekstenTekstFileGewijzigd.Text = TekstenTekstFileGewijzigd.Item(KeySelect)

        If TekstenTekstFileOrgineel.ContainsKey(KeySelect) Then
            ListBoxSleutelsTekstFileOrigineel.SelectedItem = KeySelect
        End If

    End Sub

    Private Sub cmdTekstBestandNieuw_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdTekstBestandNieuw.Click

        Dim PathCARD As String
        Dim NaamNieuwBestand As String
        Dim VolledigeNaamNieuwBestand As String

        PathCARD = System.IO.Path.GetFullPath(".")

        Dim Teller As Integer = 1

        Dim BasisNaamNieuwBestand As String = "WinCARD-"
        ' First free name wins: with WinCARD-1.txt and WinCARD-2.txt present the loop settles on
        ' WinCARD-3.txt.
        NaamNieuwBestand = BasisNaamNieuwBestand & Teller
        VolledigeNaamNieuwBestand = PathCARD + "\" + NaamNieuwBestand + ".txt"
        While FileIO.FileSystem.FileExists(VolledigeNaamNieuwBestand)
            Teller += 1
            NaamNieuwBestand = BasisNaamNieuwBestand & Teller
            VolledigeNaamNieuwBestand = PathCARD + "\" + NaamNieuwBestand + ".txt"
        End While

        ' The new copy starts as an exact duplicate of the reference file and becomes the working
        ' copy.
        FileIO.FileSystem.CopyFile(PathCARD + "\WinCARD.txt", VolledigeNaamNieuwBestand)
        BestandsNaamTekstFileGewijzigd = VolledigeNaamNieuwBestand
        TekstenTekstFileGewijzigd = TekstFileInlezen(VolledigeNaamNieuwBestand)
        ververs()


    End Sub

#End Region

#Region " Tabblad INI-FILE "

    Public Function AlgemeneFileInlezen(ByVal Bestand As String) As String

        Dim Tekst As String = Nothing
        Dim Leesregel As String

        ' The StreamReader constructor sits outside the Try, so a missing file throws to the
        ' caller, while a read error after opening returns "".
        Using reader As StreamReader = New StreamReader(Bestand)
            Try

                If Not reader.EndOfStream Then
                    ' Lines are rejoined with CRLF and no trailing line break; an empty file
                    ' returns Nothing.
                    Tekst = reader.ReadLine
                    While Not reader.EndOfStream
                        Leesregel = reader.ReadLine
                        Tekst = Tekst & vbCrLf & Leesregel
                    End While
                End If

            Catch ex As Exception
                Return ""
            End Try
        End Using

        Return Tekst

    End Function

    Private Sub TabPageGeavanceerdeInstellingen_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles TabPageGeavanceerdeInstellingen.Enter

        If Not iniFileIngelezen Then
            TextBoxIniFile.Text = AlgemeneFileInlezen(IniFileBestandsNaam)
        End If

    End Sub

    Private Sub cmdVerversIniFile_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdVerversIniFile.Click
        ' Saving first makes the refreshed text show the file as InstellingBewaren just wrote it.
        InstellingBewaren()
        VerversIniFile()
    End Sub

    Public Sub VerversIniFile()

        TextBoxIniFile.Clear()
        TextBoxIniFile.Text = AlgemeneFileInlezen(IniFileBestandsNaam)

    End Sub

    Private Sub cmdOpslaanIniFile_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdOpslaanIniFile.Click

        ' Overwrites the settings file with the box text verbatim; WriteLine adds one trailing
        ' line break, and the controls on the other tabs are not re-read.
        Using writer As StreamWriter = New StreamWriter(IniFileBestandsNaam, False)
            Try
                writer.WriteLine(TextBoxIniFile.Text)
            Catch ex As Exception
                MsgBox(ex.Message)
            End Try
        End Using

    End Sub

    Private Sub cmdOpenDirectoryWinCARD_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdOpenDirectoryWinCARD.Click
        Dim PathCARD As String
        PathCARD = System.IO.Path.GetFullPath(".")
        Shell("Explorer """ & PathCARD & """", AppWinStyle.NormalFocus)
    End Sub

    Private Sub cmdOpenDirectoryResultaten_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdOpenDirectoryResultaten.Click
        Dim PathResultaten As String
        PathResultaten = Instelling.ResultatenDirectory
        Shell("Explorer """ & PathResultaten & """", AppWinStyle.NormalFocus)
    End Sub

#End Region

#Region " Tabblad STURING "

    Private Sub TabPageSturing_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TabPageSturing.Enter
        If Not SturingFileIngelezen Then
            ' Opens the stored guidance name relative to the current directory.
            TextBoxSturing.Text = AlgemeneFileInlezen(Instelling.GuidanceFile)
        End If
    End Sub

    Private Sub cboGuidanceFile_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboGuidanceFile.SelectedIndexChanged
        Dim FNaam As String = cboGuidanceFile.Text
        TextBoxSturing.Text = AlgemeneFileInlezen(FNaam)
    End Sub

#End Region

#Region " Tabblad OBJECTEN "

    Private Sub TabPageObjecten_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles TabPageObjecten.Enter

        If Not ObjectenFilesIngelezen Then
            Dim PathObjectenFiles As String
            PathObjectenFiles = System.IO.Path.GetFullPath(".\objects")
            ' Sources are listed from the "objects" subfolder, while the compiled .obj files come
            ' from the current directory itself.
            Dim files As ReadOnlyCollection(Of String) = My.Computer.FileSystem.GetFiles(PathObjectenFiles, FileIO.SearchOption.SearchTopLevelOnly, "*.src")

            cboObjecten.Items.Clear()
            Dim Item As String
            For Each Item In files
                Item = System.IO.Path.GetFileName(Item)
                cboObjecten.Items.Add(Item)
            Next
            ' Needs at least one .src file, since Items(0) is read unconditionally.
            cboObjecten.Text = cboObjecten.Items(0)

            Ververs_chkListBoxObjecten()

        End If

    End Sub

    Sub Ververs_chkListBoxObjecten()

        Dim PathObjectenFiles As String
        PathObjectenFiles = System.IO.Path.GetFullPath(".")
        Dim files As ReadOnlyCollection(Of String) = My.Computer.FileSystem.GetFiles(PathObjectenFiles, FileIO.SearchOption.SearchTopLevelOnly, "*.obj")

        chkListBoxObjecten.Items.Clear()
        Dim Item As String
        For Each Item In files
            ' Names are upper-cased before the check, so a name is ticked only when ObjectFile
            ' contains it in upper case; a plain substring test also ticks "BLOK" when ObjectFile
            ' holds "BLOKKEN".
            Item = UCase(System.IO.Path.GetFileNameWithoutExtension(Item))
            chkListBoxObjecten.Items.Add(Item, Instelling.ObjectFile.Contains(Item))
        Next

    End Sub

    Private Sub chkListBoxObjecten_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkListBoxObjecten.SelectedIndexChanged

    End Sub

    Private Sub cboObjecten_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboObjecten.SelectedIndexChanged
        Dim Naam As String
        Dim PathObjectenFile As String

        Naam = cboObjecten.Text
        PathObjectenFile = System.IO.Path.GetFullPath(".\objects\" & Naam)
        TextBoxObject.Text = AlgemeneFileInlezen(PathObjectenFile)

    End Sub

    Private Sub cmdCompileObjectenFile_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCompileObjectenFile.Click
        Dim PathCompileObjectenFile As String
        PathCompileObjectenFile = System.IO.Path.GetFullPath(".\objects\convobj.exe")
        If My.Computer.FileSystem.FileExists(PathCompileObjectenFile) Then
            ' Runs only when the converter exists; Shell does not wait, so the .obj list is not
            ' refreshed afterwards.
            Shell("""" & PathCompileObjectenFile & """", AppWinStyle.NormalFocus)
        End If

    End Sub

#End Region

    Private Sub cmdUitlegIniFile_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdUitlegIniFile.Click

        Dim Definities As New frmDefinities

        ' Selects the first topic before showing, so the definitions window opens on it;
        ' ListBoxOnderwerp needs at least one item.
        Definities.ListBoxOnderwerp.SetSelected(0, True)
        Definities.Show()


    End Sub

    Private Sub cmdBewaren_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdBewaren.Click
        ' Same save that cmdTest and cmdVerversIniFile run before their own steps.
        InstellingBewaren()
    End Sub

End Class
