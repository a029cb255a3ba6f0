' Turns INI configuration files into an in-memory map of configurations. Each configuration holds
' the students found as *.Results files in its results folder, and every student's tests and
' attempts are then filled in from those binary files; the whole set can be shown as a tree.
' IniFiles is the entry point: it rebuilds Instellingen from command-line INI arguments or,
' lacking any, from the ini folder and the current folder, and only then calls Toetsen to read the
' binary files of the students already registered. VulTreeView reads the same shared Instellingen
' and relies on ToetsNamen, which VulInstelling takes from each configuration's text file.
Imports System.Collections.ObjectModel
Imports CARDResults.CARD


Module Inlezen

    ''' <summary>
    ''' Keyed by the INI file name without extension, shared by every method here and replaced on
    ''' each IniFiles call.
    ''' </summary>
    Public Instellingen As Dictionary(of String,Instelling)

    Public Sub IniFiles()
        Instellingen = New Dictionary(Of String, Instelling)

        Dim i As Integer
        With My.Application.CommandLineArgs
            For i = 0 To .Count - 1
                Dim iniBestand As String = .Item(i)
                If UCase(Left(iniBestand, 3)) = "INI" Then    'INI files read from command_Line
                    ' An argument such as "ini=conf\a.ini" keeps the text after the first "=";
                    ' with no "=", InStr gives 0 and the whole argument, prefix included, is kept
                    ' as the path.
                    iniBestand = Right(iniBestand, iniBestand.Length - InStr(iniBestand, "="))
                    iniBestand = IO.Path.GetFullPath(iniBestand)

                    ' Read as a regular configuration, with its results folder and students. Of two
                    ' arguments with the same file name the first is kept.
                    VulInstelling(iniBestand,False)
                End if
            Next i
        End With

        ' The ini folder is read first as regular configurations and the current folder second as
        ' templates. Because the key is the file name, a file in the current folder that shares a
        ' name with one in ini is dropped: Add throws and VulInstelling swallows the error.
        If Instellingen.Count = 0 Then  '-> Geen "INI" opties meegegeven op Commando-regel
            VulInstellingen("ini",False)
            VulInstellingen(".",True)
        End If

        ' Toetsen must run after all configurations are loaded, because it walks only the students
        ' already in Instellingen.
        Toetsen()

    End Sub

    Public Sub VulInstellingen(ByVal map As String,ByVal Template As Boolean)
        Dim pad = IO.Path.GetFullPath(map)
        ' Only files directly in the folder are taken, and the folder path is resolved against the
        ' current directory.
        For Each Bestand As String In My.Computer.FileSystem.GetFiles(pad, FileIO.SearchOption.SearchTopLevelOnly, "*.ini")
            VulInstelling(Bestand,Template)
        Next
    End Sub


    ''' <summary>
    ''' The parameters are untyped, so template arrives as Object and becomes a Boolean through
    ''' CBool. A configuration without a Student Files Directory value is skipped entirely, and any
    ''' error in the outer Try, such as a missing folder or a duplicate name, drops it silently.
    ''' </summary>
    Public Sub VulInstelling(iniFile,template)
        Dim instellingsnaam As String = IO.Path.GetFileNameWithoutExtension(iniFile)

        Dim resultatenDirectory As String = INI_file.Lezen(iniFile, "GENERAL", "Student Files Directory") 'Bepaal in eerste instantie welke resultaten er te vinden zijn
        If resultatenDirectory <> "" Then
            Try
                ' A relative results folder is resolved against the current directory, not against
                ' the INI file's folder.
                resultatenDirectory = IO.Path.GetFullPath(resultatenDirectory)
                Dim gevondenLeerlingen As ReadOnlyCollection(Of String) = My.Computer.FileSystem.GetFiles _
                    (resultatenDirectory, FileIO.SearchOption.SearchTopLevelOnly, "*.Results")

                ' The configuration is added before its students are filled in; if Add throws on a
                ' duplicate name, nothing below runs and the earlier entry stays as it was.
                Dim nieuweInstelling As New CARD.Instelling(instellingsnaam,iniFile)
                nieuweInstelling.ResultatenDirectory = resultatenDirectory
                nieuweInstelling.Template = CBool(template)
                Instellingen.add(instellingsnaam,nieuweInstelling)

                For Each resultaat As String In gevondenLeerlingen
                    Dim Leerlingnaam As String = IO.Path.GetFileNameWithoutExtension(resultaat)
                    ' Each student is keyed by the results file name without extension, so
                    ' "A12.Results" gives the key "A12".
                    nieuweInstelling.Leerlingen.Add(Leerlingnaam, New Leerling(Leerlingnaam, resultaat))
                Next

                Dim textfile As String = INI_file.Lezen(iniFile, "GENERAL", "Text File")
                ' Any error while reading the text file is swallowed here, and Finally still fills
                ' in the settings, leaving ToetsNamen as far as it was read.
                Try
                    If textfile <> "" Then
                        textfile = IO.Path.GetFullPath(textfile)
                        Using leesbestand As New System.IO.StreamReader(textfile)
                            Dim lijn As String
                            Dim Hoofdmenu1 As Integer
                            Dim Hoofdmenu2 As Integer
                            Do
                                lijn = leesbestand.ReadLine()
                                ' At the end of the file lijn is Nothing, which equals "".
                                If lijn <> "" Then
                                    If lijn.First = "$" Then
                                        If lijn.Contains("[MAIN_MENUS]") Then
                                            ' The 15 lines after the "[MAIN_MENUS]" marker are
                                            ' skipped; a line starting with "*" lowers the counter
                                            ' so it does not count, so two such lines mean 17
                                            ' lines are read.
                                            For Hoofdmenu1 = 1 To 15
                                                lijn = leesbestand.ReadLine()
                                                If lijn.StartsWith("*") Then Hoofdmenu1 = Hoofdmenu1 - 1
                                            Next
                                            nieuweInstelling.ToetsNamen = new List(of String)
                                            ' Take the next 9 lines as test names. Lines starting
                                            ' with "*" are not counted; an empty line is an empty
                                            ' name, so the names keep their test numbers.
                                            For Hoofdmenu2 = 1 To 9
                                                lijn = leesbestand.ReadLine()
                                                ' At the end of the file the remaining names are not
                                                ' added, so the list can hold fewer than 9 names.
                                                If lijn IsNot Nothing Then
                                                    If Not lijn.StartsWith("*") Then
                                                        ' Removing "&" turns a menu label such as "&Test 1"
                                                        ' into "Test 1".
                                                        lijn = lijn.Replace("&", "")
                                                        nieuweInstelling.ToetsNamen.add(lijn)
                                                    Else
                                                        Hoofdmenu2 = Hoofdmenu2 - 1
                                                    End If
                                                End If
                                            Next
                                        End If
                                    End If
                                End If
                            Loop Until IsNothing(lijn)
                        End Using
                    End If
                Catch ex As Exception
                Finally
                    ' The settings are read whether or not a text file is named and read.
                    nieuweInstelling.TextFile = INI_file.Lezen(iniFile, "GENERAL", "Text File")
                    nieuweInstelling.GuidanceFile = INI_file.Lezen(iniFile, "GENERAL", "Guidance File")
                    nieuweInstelling.StandardTechnicalProjection = INI_file.Lezen(iniFile, "GENERAL", "Standard Technical Projection")
                    nieuweInstelling.InitialNonTechnicalViewSettings = INI_file.Lezen(iniFile, "GENERAL", "Initial Non-Technical View Settings")
                    nieuweInstelling.InitialTechnicalViewsSettings = INI_file.Lezen(iniFile, "GENERAL", "Initial Technical Views Settings")
                    nieuweInstelling.UsePastelColors = INI_file.Lezen(iniFile, "GENERAL", "Use Pastel Colors")
                    nieuweInstelling.RotateOnExcercise = INI_file.Lezen(iniFile, "GENERAL", "Rotate On Excercise")
                    nieuweInstelling.HiddenLinesInSection = INI_file.Lezen(iniFile, "GENERAL", "Hidden Lines In Section")
                    nieuweInstelling.KeepMainWindowMaximized = INI_file.Lezen(iniFile, "GENERAL", "Keep Main Window Maximized")
                    nieuweInstelling.MonopolizeSystem = INI_file.Lezen(iniFile, "GENERAL", "Monopolize System")
                    ' These keys come from the NEW STUDENTS section; Toetsen reads flags of the
                    ' same names for each student from its results file.
                    nieuweInstelling.AllowStudentsToCreateNewFiles = INI_file.Lezen(iniFile, "NEW STUDENTS", "Allow Students to Create New Files")
                    nieuweInstelling.GuidanceCanBeRestarted = INI_file.Lezen(iniFile, "NEW STUDENTS", "Guidance can be restarted")
                    nieuweInstelling.GuidanceCanBeSwitchedOnOrOff = INI_file.Lezen(iniFile, "NEW STUDENTS", "Guidance can be switched on or off")
                    nieuweInstelling.GuidanceIsOnInitially = INI_file.Lezen(iniFile, "NEW STUDENTS", "Guidance is on initially")
                    nieuweInstelling.TestResultsAreStored = INI_file.Lezen(iniFile, "NEW STUDENTS", "Test results are stored")
                    Dim objectnummer As Integer
                    Dim objectnaam As String = ""
                    ' Keys File1, File2 and so on are read in order until one is empty, and that
                    ' empty value is added as well. With File1 and File2 set and no File3, the
                    ' list ends with "". A gap stops the scan, so with File1 and File3 set, File3
                    ' is never read.
                    Do
                        objectnummer = objectnummer + 1
                        objectnaam = UCase(INI_file.Lezen(iniFile, "OBJECT FILES", "File" & objectnummer))
                        nieuweInstelling.ObjectFile.Add(objectnaam)
                    Loop Until objectnaam = ""
                End Try
            Catch ex As Exception
            End Try
        End If
    End Sub

    ''' <summary>
    ''' For each registered student whose results file exists, reads the fixed header and then
    ''' follows each test's chain of attempt records. The file is opened with read/write sharing, so
    ''' another program holding it open does not block the read.
    ''' </summary>
    Public Sub Toetsen()
        Dim eersteToets As Byte
        For Each i As KeyValuePair(Of String, Instelling) In Instellingen
            For Each leerlingPaar As KeyValuePair(Of String, Leerling) In i.Value.Leerlingen
                Dim bestand As String = leerlingPaar.Value.Bestand
                If IO.File.Exists(bestand) Then
                    Using FileReader As New System.IO.BinaryReader(IO.File.Open(bestand, IO.FileMode.Open, _
                            IO.FileAccess.Read, _
                            IO.FileShare.ReadWrite))
                        Try
                            ' The header holds nine UInt16 first-slot numbers for tests 0 to 8,
                            ' with one extra byte after the seventh that goes to eersteToets, so
                            ' this loop reads bytes 0 to 18.
                            Dim pogingSlot(8) As Integer
                            Dim toetsNummer As Integer
                            For toetsNummer = 0 To 8
                                pogingSlot(toetsNummer) = FileReader.ReadUInt16
                                If toetsNummer = 6 Then
                                    eersteToets = FileReader.ReadByte
                                End If
                            Next
                            ' The fields sit at fixed offsets: the checksums in bytes 30 to 43
                            ' (three UInt32 and one UInt16), the guidance slot fields at 45 to 50,
                            ' then four one-byte flags at 51 to 54.
                            FileReader.BaseStream.Seek(30, System.IO.SeekOrigin.Begin)
                            leerlingPaar.Value.file_name_checksum = FileReader.ReadUInt32()
                            leerlingPaar.Value.password_checksum1 = FileReader.ReadUInt32()
                            leerlingPaar.Value.password_checksum2 = FileReader.ReadUInt32()
                            leerlingPaar.Value.password_checksum_remainder = FileReader.ReadUInt16()
                            FileReader.BaseStream.Seek(45, System.IO.SeekOrigin.Begin)
                            Dim ThirdSlot1 As UInt16 = FileReader.ReadUInt16()
                            Dim ThirdSlot2 As UInt32 = FileReader.ReadUInt32()
                            ' Six zero bytes in both parts set GuidanceStartFromStart to 1;
                            ' otherwise it is left unset here.
                            If ThirdSlot1 = 0 And ThirdSlot2 = 0 Then
                                leerlingPaar.Value.GuidanceStartFromStart = 1
                            End If
                            leerlingPaar.Value.GuidanceIsOnInitially = FileReader.ReadByte()
                            leerlingPaar.Value.GuidanceCanBeSwitchedOnOrOff = FileReader.ReadByte()
                            leerlingPaar.Value.GuidanceCanBeRestarted = FileReader.ReadByte()
                            leerlingPaar.Value.TestResultsAreStored = FileReader.ReadByte()
                            For toetsNummer = 0 To 8
                                ' A first slot of 0 means the test has no attempts, so only a test
                                ' with a nonzero first slot gets a Toets entry.
                                If pogingSlot(toetsNummer) <> 0 Then
                                    Dim pogingNummer As Integer = 0          'teller voor aantal pogingen bij die toets
                                    Dim volgende_slot As Integer = pogingSlot(toetsNummer)
                                    leerlingPaar.Value.Toetsen.Add(CByte(toetsNummer), New Toets(toetsNummer))
                                    Do
                                        Dim tijdbegin As Long
                                        Dim duur As Long
                                        Dim level As Byte
                                        Dim punten As Integer
                                        Dim aantalopgaven As Integer
                                        ' Each record is 15 bytes long and starts at slot × 15. It
                                        ' holds the start UInt32, the duration UInt32, a level
                                        ' byte, the points UInt16, the exercise count UInt16 and
                                        ' the next-slot byte, which is 14 bytes read. For example,
                                        ' first slot 5 reads at offset 75, and a next-slot byte of
                                        ' 0 ends the chain.
                                        FileReader.BaseStream.Seek(volgende_slot * &HF, System.IO.SeekOrigin.Begin)
                                        tijdbegin = FileReader.ReadUInt32
                                        duur = FileReader.ReadUInt32
                                        level = FileReader.ReadByte
                                        punten = FileReader.ReadUInt16
                                        aantalopgaven = FileReader.ReadUInt16
                                        volgende_slot = FileReader.ReadByte
                                        ' Attempts are numbered 0, 1, 2 in chain order; points and
                                        ' the exercise count are narrowed with CByte, so they must
                                        ' lie between 0 and 255.
                                        leerlingPaar.Value.Toetsen(CByte(toetsNummer)).Pogingen.Add(CByte(pogingNummer), New Poging(pogingNummer, level, tijdbegin, duur, CByte(punten), CByte(aantalopgaven)))
                                        pogingNummer = pogingNummer + 1
                                    Loop Until volgende_slot = 0
                                End If
                            Next
                        Catch ex As _
                            System.IO.EndOfStreamException
                            ' Only a file that is cut short is caught here: the user sees the path
                            ' and the message, and the tests and attempts read before the short
                            ' read stay on the student.
                            MsgBox("Fout in bestand " & bestand & vbCr & ex.Message)
                        Finally
                            FileReader.Close()
                        End Try
                    End Using
                End If
            Next
        Next
    End Sub

    ''' <summary>
    ''' Rebuilds the tree from scratch: configuration, student, test and attempt, then seven detail
    ''' lines per attempt. ToetsNamen must hold a name at each test's number (0 to 8), because each
    ''' test node is labelled ToetsNamen.Item(Nummer).
    ''' </summary>
    Public Sub VulTreeView()
        frmCardManager.TreeView1.Nodes.Clear()

        For Each instellingPaar As KeyValuePair(Of String, Instelling) In Instellingen
            Dim instellingKnoop = frmCardManager.TreeView1.Nodes.Add(instellingPaar.Key)
            ' Template configurations, those read from the current folder, are shown in grey with
            ' a tooltip.
            If instellingPaar.Value.Template Then
                instellingKnoop.ForeColor = Color.DarkSlateGray
                instellingKnoop.ToolTipText = "Bestand is een Template"
            End If
            For Each leerlingPaar As KeyValuePair(Of String, Leerling) In instellingPaar.Value.Leerlingen
                Dim leerlingKnoop = frmCardManager.TreeView1.Nodes(instellingKnoop.Index).Nodes.Add(leerlingPaar.Value.Naam)
                ' A student whose file_naam_niet_gewijzigd is False is shown in brown with a
                ' tooltip.
                If Not leerlingPaar.Value.file_naam_niet_gewijzigd Then
                    leerlingKnoop.ForeColor = Color.Brown
                    leerlingKnoop.ToolTipText = "Bestand is gewijzigd"
                End If
                For Each toetsPaar As KeyValuePair(Of Byte, Toets) In leerlingPaar.Value.Toetsen
                    ' Nodes are reached by index through the chain of parents, which works because
                    ' sorting happens only at the end.
                    Dim toetsKnoop = frmCardManager.TreeView1.Nodes(instellingKnoop.Index).Nodes(leerlingKnoop.Index).Nodes.Add(instellingPaar.Value.ToetsNamen.Item(toetsPaar.Value.Nummer))
                    For Each pogingPaar As KeyValuePair(Of Byte, Poging) In toetsPaar.Value.Pogingen
                        Dim pogingKnoop = frmCardManager.TreeView1.Nodes(instellingKnoop.Index).Nodes(leerlingKnoop.Index).Nodes(toetsKnoop.Index).Nodes.Add("Poging: " & pogingPaar.Key)
                        frmCardManager.TreeView1.Nodes(instellingKnoop.Index).Nodes(leerlingKnoop.Index).Nodes(toetsKnoop.Index).Nodes(pogingKnoop.Index).Nodes.Add("Aantal Goed: " & pogingPaar.Value.AantalGoed)
                        frmCardManager.TreeView1.Nodes(instellingKnoop.Index).Nodes(leerlingKnoop.Index).Nodes(toetsKnoop.Index).Nodes(pogingKnoop.Index).Nodes.Add(("Aantal opgaven: " & pogingPaar.Value.AantalOpgaven))
                        frmCardManager.TreeView1.Nodes(instellingKnoop.Index).Nodes(leerlingKnoop.Index).Nodes(toetsKnoop.Index).Nodes(pogingKnoop.Index).Nodes.Add("TijdBegin: " & pogingPaar.Value.TijdBegin)
                        frmCardManager.TreeView1.Nodes(instellingKnoop.Index).Nodes(leerlingKnoop.Index).Nodes(toetsKnoop.Index).Nodes(pogingKnoop.Index).Nodes.Add("Duur: " & pogingPaar.Value.Duur & " seconde")
                        frmCardManager.TreeView1.Nodes(instellingKnoop.Index).Nodes(leerlingKnoop.Index).Nodes(toetsKnoop.Index).Nodes(pogingKnoop.Index).Nodes.Add("Niveau: " & pogingPaar.Value.Level)
                        frmCardManager.TreeView1.Nodes(instellingKnoop.Index).Nodes(leerlingKnoop.Index).Nodes(toetsKnoop.Index).Nodes(pogingKnoop.Index).Nodes.Add("Score bij dat Niveau: " & pogingPaar.Value.Score)
                    Next
                Next
            Next
        Next
        ' Sorting last keeps the indexes used above valid while nodes are added; afterwards each
        ' level is ordered by node text.
        frmCardManager.TreeView1.Sort()

    End Sub

End Module
