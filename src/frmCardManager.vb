' Manages classes and their students from the results folder of WinCARD, showing them in TreeView1
' as three levels: a class at level 0, its students at level 1 and a progress node under a student
' at level 2. On load, Open locates the folder that holds WinCARD.exe, then IniFiles and
' VulTreeView fill the tree. After that, any node selection or filter change goes through
' TekenPlaatje, which picks one of three report viewers by node depth. Every handler uses the
' selected node's text, its parent's text or its grandparent's text as keys into the shared
' Instellingen collection and its Leerlingen. Delete, move and rename act on files on disk first,
' then on Instellingen, and only then on the tree, so a failed file step leaves both the data and
' the tree unchanged.
Imports System
Imports System.IO
Imports System.Collections.Generic
Imports System.Drawing.Drawing2D
Imports System.ComponentModel
Imports System.Windows.Forms

Partial Friend Class frmCardManager
    Public Sub New()
        ' This call is required by the Windows Form Designer.
        InitializeComponent()
        ' Add any initialization after the InitializeComponent() call.
    End Sub

    ''' <summary>
    ''' Reads one results file with a BinaryReader as a fixed sequence of fields in exactly the
    ''' order of the statements below; each ReadUInt16 advances the stream by 2 bytes and each
    ''' ReadUInt32 by 4, so moving or dropping any read shifts every later field. The values are
    ''' read into locals only.
    ''' </summary>
    Public Sub achtergrond()
        ''http://www.tizag.com/vbasicTutorial/vb-binary-files.php

        Dim filenaam As String = "C:\ProgramData\Vendor\Card3\12345678.results"
        Dim bytes() As Byte

        ' Throws before the reader is opened if the file does not exist.
        bytes = My.Computer.FileSystem.ReadAllBytes(filenaam)

        ''Nu gaan we in Binaire files voor

        Using read As New IO.BinaryReader(IO.File.Open(filenaam, IO.FileMode.Open))

            ' voor imi only:
            Dim Totaal(12) As Integer ''dimensioneert alle tellers
            Dim filepos As Long

            ''leest eerst de welbekende tellers.
            For i As Integer = 0 To 6
                ' BinaryReader reads multi-byte integers as little-endian.
                Totaal(i) = read.ReadUInt16
            Next
            Dim dummy As Byte
            dummy = read.Read ''Leest een VT_UI1 NA 7 UShorts

            For i As Integer = 6 To 12
                Totaal(i) = read.ReadUInt16
            Next
            dummy = read.Read ''Leest een VT_UI1

            Dim nvt As Long
            Dim avail As Long
            Dim sVT As Integer
            Dim start As Long
            Dim full As Long
            Dim fromgrp As Integer
            Dim dummy3 As Byte
            Dim DayOfWeek As Byte
            Dim Month As Byte
            Dim Day As Byte
            Dim Hours As Byte
            Dim Minutes As Byte
            Dim Seconds As Byte


            filepos = read.ReadUInt32

            Dim maxpos As Long
            Dim posinc As Long
            Dim threshold As Integer
            Dim inchartbl As Integer

            full = read.ReadUInt32
            avail = read.ReadUInt32
            sVT = read.ReadUInt16 ''vlak 224
            dummy = read.Read

            fromgrp = read.ReadUInt16
            start = read.ReadUInt32()
            DayOfWeek = read.Read()
            Day = read.Read()
            Month = read.Read()
            Hours = read.Read()
            nvt = read.ReadUInt32()
            Minutes = read.Read()
            maxpos = read.ReadUInt32
            posinc = read.ReadUInt32
            dummy3 = read.Read()
            threshold = read.ReadUInt16
            inchartbl = read.ReadUInt16
            Seconds = read.Read()
            dummy = read.Read

            ''Stop maar weer.
            read.BaseStream.Seek(75, IO.SeekOrigin.Begin)

            ''Ah veel te moeilijk, ik pak het ex. version
            read.Close()
        End Using

    End Sub
    ''' <summary>
    ''' Runs the binary reader above; the handler has no Handles clause here.
    ''' </summary>
    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Call achtergrond()
    End Sub

    ''' <summary>
    ''' Reloads the data and rebuilds the tree in the same order that Open uses: IniFiles before
    ''' VulTreeView.
    ''' </summary>
    Private Sub Ververs(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdVervers.Click
        Call IniFiles()
        Call VulTreeView()
    End Sub

    ''' <summary>
    ''' Class view: binds one row per student (name and corrected score) to the class report, passes
    ''' the title and the rounded average, then draws a bar diagram of StudentDiagram(0..10) on
    ''' PictureBox1, scaled so that StudentDiagram(11) reaches the full 100-pixel height.
    ''' </summary>
    Public Sub TekenStudentdiagram()
        Dim Schaalwaarde As String

        Dim Maximum As Object

        ' Replaces the picture with a blank bitmap the size of the box, disposing the previous
        ' image so that each redraw does not leak a GDI bitmap; the other two views do the same.
        Dim Bitmap1 = New System.Drawing.Bitmap(PictureBox1.Width, PictureBox1.Height)
        If PictureBox1.Image IsNot Nothing Then PictureBox1.Image.Dispose()
        PictureBox1.Image = Bitmap1

        Dim Titel As String
        Dim StartX, StartY, EinddiagramX, EinddiagramY As Integer
        Dim RepParameters() As Microsoft.Reporting.WinForms.ReportParameter
        Call WisAlles(Me.PictureBox1)

        Dim Score As Double
        Dim Schaal As Integer

        Dim ResultaatInstelling As New List(Of CARD.ResultaatInstelling)

        ' The node text is the key into Instellingen, so a class node must carry exactly its class
        ' name.
        Titel = TreeView1.SelectedNode.Text
        For Each LeerlingPaar As KeyValuePair(Of String, CARD.Leerling) In Instellingen.Item(Titel).Leerlingen
            Dim ResultaatLijn As New CARD.ResultaatInstelling

            ResultaatLijn.Naam = LeerlingPaar.Value.Naam
            ResultaatLijn.ScoreGecorrigeerd = (LeerlingPaar.Value.ScoreGecorrigeerd)

            ResultaatInstelling.Add(ResultaatLijn)
        Next

        ''------------------------------------------------------------------------
        ReportViewerKlas.Visible = True
        ReportViewerLeerlingResultaat.Visible = False
        ReportViewerLeerlingVoortgang.Visible = False
        ResultaatInstellingBindingSource.DataSource = ResultaatInstelling
        ' ReDim with upper bound 1 gives two slots, for Titel and Gemiddeld.
        ReDim RepParameters(1)
        RepParameters(0) = New Microsoft.Reporting.WinForms.ReportParameter("Titel", Titel)
        ' For example, a class average of 7.46 becomes "Gemiddeld: 7.5"; the number is formatted
        ' with the current culture's decimal separator.
        RepParameters(1) = New Microsoft.Reporting.WinForms.ReportParameter("Gemiddeld", "Gemiddeld: " & Math.Round(Instellingen.Item(Titel).ScoreGecorrigeerd, 1))
        Me.ReportViewerKlas.LocalReport.SetParameters(RepParameters)
        Me.ReportViewerKlas.RefreshReport()

        ' Maximum is an Object, so the comparisons and arithmetic below are late-bound; element 11
        ' is the scale top, while elements 0 to 10 are the bars.
        Maximum = Instellingen.Item(Titel).StudentDiagram(11)

        StartX = 10
        EinddiagramX = 110
        StartY = 20
        EinddiagramY = 120
        Schaal = 10

        ' Draws six horizontal grid lines, i pixels below StartY, labelled Maximum*i/100. With
        ' Maximum 8 the labels are 0, 1.6, 3.2, 4.8, 6.4 and 8 (one decimal below 10); with
        ' Maximum 25 they are 0, 5, 10, 15, 20 and 25 (whole numbers).
        For i As Integer = 0 To 100 Step 20
            If Maximum < 10 Then
                Schaalwaarde = Math.Round((Maximum * i / 100), 1) 'Verdeling op basis van ten opzichte van het "Verwachtings"getal
            Else
                Schaalwaarde = Math.Round((Maximum * i / 100), 0) 'Verdeling op basis van ten opzichte van het "Verwachtings"getal
            End If

            Call Lijn(Me.PictureBox1, StartX, StartY + i, EinddiagramX + Schaal, StartY + i)
            Call Tekst(Me.PictureBox1, Schaalwaarde, 0, i + StartY, 12)
        Next

        ' Eleven columns, 0 to 10. When Maximum is 0, Score keeps its initial 0, so no bar is
        ' drawn and the division is skipped.
        For i As Integer = 0 To 10
            If Maximum <> 0 Then
                ' Converts a count into pixels against the 100-pixel height; for example, a value
                ' of 4 with Maximum 8 gives 50.
                Score = Instellingen.Item(TreeView1.SelectedNode.Text).StudentDiagram(i) * 100 / Maximum
            End If
            If Score <> 0 Then
                ' Column i starts at x = 10 + 10*i and is Schaal (10) pixels wide; column 3, for
                ' example, starts at x 40.
                Call Rechthoek(Me.PictureBox1, StartX + Schaal * i, StartY, Schaal, Score, 2)
            End If
            Call Lijn(Me.PictureBox1, StartX + Schaal * i, StartY, StartX + Schaal * i, EinddiagramY)
            ' The column number is written halfway up the top margin (y 10).
            Call Tekst(Me.PictureBox1, i, StartX + Schaal * i, StartY / 2, 12)
        Next
        ' Closing vertical line at x 120, the right edge of column 10.
        Call Lijn(Me.PictureBox1, StartX + Schaal * 11, StartY, StartX + Schaal * 11, EinddiagramY)

    End Sub
    ''' <summary>
    ''' Student view: lists the student's tests whose number is checked in clbToetsen and computes a
    ''' final grade from their corrected scores. cboBasis index 0 divides by the checked tests
    ''' actually taken; any other index divides by all checked items. For example, two taken tests
    ''' scoring 6 and 8 with four items checked give 7 or 3.5.
    ''' </summary>
    Public Sub TekenStudentResultaat()
        Dim AantalToetsen As Integer
        Dim objLeerling As CARD.Leerling
        Dim NaamLeerling As String
        Dim Gemiddelde As String

        Dim Bitmap1 = New System.Drawing.Bitmap(PictureBox1.Width, PictureBox1.Height)
        If PictureBox1.Image IsNot Nothing Then PictureBox1.Image.Dispose()
        PictureBox1.Image = Bitmap1
        Call WisAlles(Me.PictureBox1)

        Dim NaamInstelling As String
        ' A student node's parent is its class, and its text is the class key.
        NaamInstelling = TreeView1.SelectedNode.Parent.Text
        NaamLeerling = TreeView1.SelectedNode.Text
        objLeerling = Instellingen.Item(NaamInstelling).Leerlingen(NaamLeerling)

        Dim ResultaatLeerling As New List(Of CARD.ResultaatLeerling)
        Dim SubTotaal As Double

        For Each ToetsPaar As KeyValuePair(Of Byte, CARD.Toets) In objLeerling.Toetsen

            ' The test's Nummer is used directly as an item index into clbToetsen, so it must be
            ' below the list's item count or GetItemCheckState throws.
            If clbToetsen.GetItemCheckState(ToetsPaar.Value.Nummer) = CheckState.Checked Then
                Dim ResultaatLeerlijn As New CARD.ResultaatLeerling

                ResultaatLeerlijn.Naam = Instellingen.Item(NaamInstelling).ToetsNamen(ToetsPaar.Value.Nummer)
                ResultaatLeerlijn.ScoreGecorrigeerd = ToetsPaar.Value.ScoreGecorrigeerd
                ResultaatLeerling.Add(ResultaatLeerlijn)

                SubTotaal += ToetsPaar.Value.ScoreGecorrigeerd
                AantalToetsen += 1
            End If
        Next
        If cboBasis.SelectedIndex = 0 Then
            If AantalToetsen > 0 Then
                Gemiddelde = "Eindcijfer: " & Math.Round((SubTotaal / AantalToetsen), 1)
                ' An average above 10 replaces the rounded grade with "10+".
                If SubTotaal / AantalToetsen > 10 Then
                    Gemiddelde = "10+"
                End If
            Else
                Gemiddelde = "Er zijn geen TOETSEN gedaan."
            End If
        Else
            ' Counts checked items, including tests the student has not taken, which count as
            ' zero.
            If clbToetsen.CheckedItems.Count > 0 Then
                Gemiddelde = "Eindcijfer: " & Math.Round((SubTotaal / clbToetsen.CheckedItems.Count), 1)
                If SubTotaal / clbToetsen.CheckedItems.Count > 10 Then
                    Gemiddelde = "10+"
                End If
            Else
                Gemiddelde = "Er zijn geen TOETSEN die gedaan moeten worden."
            End If
        End If
        ReportViewerKlas.Visible = False
        ReportViewerLeerlingResultaat.Visible = True
        ReportViewerLeerlingVoortgang.Visible = False
        ResultaatLeerlingBindingSource.DataSource = ResultaatLeerling

        ' Two parameters, Titel and Eindcijfer, as the student report expects.
        Dim RepParameters(1) As Microsoft.Reporting.WinForms.ReportParameter
        RepParameters(0) = New Microsoft.Reporting.WinForms.ReportParameter("Titel", NaamLeerling)
        RepParameters(1) = New Microsoft.Reporting.WinForms.ReportParameter("Eindcijfer", Gemiddelde)
        Me.ReportViewerLeerlingResultaat.LocalReport.SetParameters(RepParameters)
        Me.ReportViewerLeerlingResultaat.RefreshReport()
    End Sub
    ''' <summary>
    ''' Progress view: flattens every attempt of every test of the student into one row, with start
    ''' time, raw and corrected score, test name and level, and shows it in the progress report.
    ''' </summary>
    Public Sub TekenStudentVoortgang()
        Dim Bitmap1 = New System.Drawing.Bitmap(PictureBox1.Width, PictureBox1.Height)
        If PictureBox1.Image IsNot Nothing Then PictureBox1.Image.Dispose()
        PictureBox1.Image = Bitmap1
        Dim ResultaatVoortgang As New List(Of CARD.VoortgangLeerling)
        Dim NaamInstelling As String
        Dim NaamLeerling As String
        Dim objLeerling As CARD.Leerling
        Dim AantalPogingen As Integer

        Call WisAlles(Me.PictureBox1)

        ' A progress node sits two levels under its class: the grandparent gives the class key and
        ' the parent gives the student key.
        NaamInstelling = TreeView1.SelectedNode.Parent.Parent.Text
        NaamLeerling = TreeView1.SelectedNode.Parent.Text
        objLeerling = Instellingen.Item(NaamInstelling).Leerlingen(NaamLeerling)

        AantalPogingen = 0
        Dim PogingPaar As KeyValuePair(Of Byte, CARD.Poging)
        For Each ToetsPaar As KeyValuePair(Of Byte, CARD.Toets) In objLeerling.Toetsen
            For Each PogingPaar In ToetsPaar.Value.Pogingen
                Dim VoortgangLijn As New CARD.VoortgangLeerling
                VoortgangLijn.Begintijd = (PogingPaar.Value.TijdBegin)
                VoortgangLijn.Score = (PogingPaar.Value.Score)
                VoortgangLijn.ScoreGecorrigeerd = (PogingPaar.Value.ScoreGecorrigeerd)
                VoortgangLijn.Toets = Instellingen.Item(NaamInstelling).ToetsNamen(ToetsPaar.Value.Nummer)
                VoortgangLijn.Niveau = PogingPaar.Value.Level
                ResultaatVoortgang.Add(VoortgangLijn)
                AantalPogingen += 1
            Next
        Next

        ' The Integer count converts to True for any nonzero value. With no attempts, the picture
        ' is cleared but the report viewers keep whatever visibility they had.
        If AantalPogingen Then ''Er zijn pogingen gevonden!!!

            ReportViewerKlas.Visible = False
            ReportViewerLeerlingResultaat.Visible = False
            ReportViewerLeerlingVoortgang.Visible = True

            ResultaatVoortgangBindingSource.DataSource = ResultaatVoortgang
            ' Bound 0 gives a single Titel parameter.
            Dim RepParameters(0) As Microsoft.Reporting.WinForms.ReportParameter
            RepParameters(0) = New Microsoft.Reporting.WinForms.ReportParameter("Titel", NaamLeerling)
            ReportViewerLeerlingVoortgang.LocalReport.SetParameters(RepParameters)

            Me.ReportViewerLeerlingVoortgang.RefreshReport()

        End If
    End Sub
    ''' <summary>
    ''' Hides all three report viewers and clears the picture, for nodes that have no view.
    ''' </summary>
    Public Sub AllesLeeg()
        ReportViewerLeerlingResultaat.Visible = False
        ReportViewerKlas.Visible = False
        ReportViewerLeerlingVoortgang.Visible = False
        Call WisAlles(Me.PictureBox1)
    End Sub

    ''' <summary>
    ''' Chooses the view by node depth; nodes deeper than level 3 leave the display as it is.
    ''' </summary>
    Public Sub TekenPlaatje()
        If TreeView1.SelectedNode IsNot Nothing Then
            Select Case TreeView1.SelectedNode.Level  ''Tekent het diagram van de individuele klas
                Case 0 ''Klas
                    Call TekenStudentdiagram()
                Case 1 ''Leerling
                    Call TekenStudentResultaat()
                Case 2 ''Voortgang    
                    Call TekenStudentVoortgang()
                Case 3
                    Call AllesLeeg()
                Case Else
            End Select
        End If
    End Sub
    ''' <summary>
    ''' The edit and delete buttons and the context menu only make sense for class and student
    ''' nodes, which are the only levels Verwijderen and Eigenschappen handle; cmdNieuweKlas is
    ''' switched on here but never switched off.
    ''' </summary>
    Private Sub TreeView1_AfterSelect(ByVal sender As Object, ByVal e As System.Windows.Forms.TreeViewEventArgs) Handles TreeView1.AfterSelect
        ''Verschillende plaatjes kiezen als je een andere Node kiest.
        If TreeView1.SelectedNode.Level > 1 Then
            cmdInstellingen.Enabled = False
            cmdVerwijderen.Enabled = False
            RechterMuisMenu.Enabled = False
        Else
            cmdInstellingen.Enabled = True
            cmdVerwijderen.Enabled = True
            cmdNieuweKlas.Enabled = True
            RechterMuisMenu.Enabled = True
        End If

        Call TekenPlaatje()
    End Sub

    ''' <summary>
    ''' Accepts the chosen folder only if it contains WinCARD.exe. It then makes that folder the
    ''' process's current directory, the window caption and the saved setting, which FormClosed
    ''' persists. The dialog result is not checked; a cancelled dialog leaves SelectedPath at its
    ''' previous value, and with no folder the file check fails and returns False.
    ''' </summary>
    Function KiesWerkDirectory() As Boolean
        FolderBrowserDialog1.ShowNewFolderButton = False
        FolderBrowserDialog1.Description = "Kies de map van WinCard"
        FolderBrowserDialog1.ShowDialog()

        Dim MapVanWincard As String
        MapVanWincard = FolderBrowserDialog1.SelectedPath
        If My.Computer.FileSystem.FileExists(MapVanWincard & "\WinCARD.exe") Then
            My.Computer.FileSystem.CurrentDirectory = MapVanWincard
            Me.Text = "CARDResults [" & MapVanWincard & "]"
            My.Settings.CurrentDirectory = MapVanWincard
            Return True
        Else
            Return False
        End If
    End Function

    ''' <summary>
    ''' Tries three sources in order: the process's current directory, the saved CurrentDirectory
    ''' setting, and the folder dialog. OrElse opens the dialog only when neither of the first two
    ''' holds WinCARD.exe.
    ''' </summary>
    Function StelWerkDirectoryIn() As Boolean
        ''voor uitvoering, 
        Dim werkDirectory As String = System.IO.Path.GetFullPath(".") ''haalt dus de workdirectory op
        ''App.Path is omgezet naar workdirectory
        Dim wincardGevonden As Boolean = My.Computer.FileSystem.FileExists(werkDirectory & "\WinCARD.exe")

        If wincardGevonden = False Then ''We hebben geen WinCard gevonden
            Try ''eerst settings.currentdir
                werkDirectory = My.Settings.CurrentDirectory
                wincardGevonden = My.Computer.FileSystem.FileExists(werkDirectory & "\WinCARD.exe")
                ' Setting the current directory throws when the saved path is empty or missing;
                ' the catch leaves wincardGevonden False so the dialog is shown.
                My.Computer.FileSystem.CurrentDirectory = werkDirectory
            Catch ex As Exception

            End Try
        End If

        ' The caption may show a saved path that failed the check; a successful dialog then
        ' overwrites it.
        Me.Text = "CARDResults [" & werkDirectory & "]"
        Return wincardGevonden OrElse KiesWerkDirectory()

    End Function

    ''' <summary>
    ''' On failure, it locks the form except cmdOpen, so choosing a folder is the only action left.
    ''' On success, it unlocks the form, loads the data and sets the default filter choices.
    ''' </summary>
    Function Open() As Object
        If StelWerkDirectoryIn() = False Then
            ' Assumes the tree already holds at least one node.
            TreeView1.Nodes(0).Text = "Open de map waarin WinCARD.exe staat"
            TreeView1.Enabled = False
            GroupBox2.Enabled = False
            For Each item In GroupBox1.Controls
                If Not (item Is cmdOpen) Then
                    item.Enabled = False
                End If
            Next
        Else
            TreeView1.Enabled = True
            GroupBox2.Enabled = True
            For Each item In GroupBox1.Controls
                item.Enabled = True
            Next
            Call IniFiles()
            Call VulTreeView()
            ' Changing a combo's SelectedIndex raises SelectedIndexChanged, so each of these
            ' assignments can trigger TekenPlaatje.
            cboNiveau.SelectedIndex = 1
            cboNiveauCorrectie.SelectedIndex = 0
            cboPoging.SelectedIndex = 1
            cboBasis.SelectedIndex = 0
            ' Checks items 0 to 8, so clbToetsen must hold at least nine items.
            For i As Integer = 0 To 8
                clbToetsen.SetItemCheckState(i, CheckState.Checked)
            Next
        End If
    End Function

    Private Sub frmCardManager_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Open()
    End Sub
    ''' <summary>
    ''' Any filter change redraws the view for the current node, using the new settings.
    ''' </summary>
    Private Sub SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) _
        Handles cboNiveauCorrectie.SelectedIndexChanged, clbToetsen.SelectedIndexChanged, cboPoging.SelectedIndexChanged, _
        cboNiveau.SelectedIndexChanged, cboBasis.SelectedIndexChanged
        Call TekenPlaatje()
    End Sub

    ''' <summary>
    ''' Only the tree node is added here, under the name the dialog reports, and only when the
    ''' dialog returns OK.
    ''' </summary>
    Private Sub NieuweKlas_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdNieuweKlas.Click
        Dim frmNieuweKlas As New frmNieuwe_Instelling   ' Instantieren...

        If frmNieuweKlas.ShowDialog = Windows.Forms.DialogResult.OK Then
            TreeView1.Nodes.Add(frmNieuweKlas.NieuweInstellingNaam)
        End If
    End Sub

    ''' <summary>
    ''' Asks for confirmation, then deletes a class (level 0) or a student (level 1). The node is
    ''' removed only when the data deletion returns True; deeper levels are ignored.
    ''' </summary>
    Private Sub Verwijderen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdVerwijderen.Click, VerwijderenToolStripMenuItem.Click
        If TreeView1.SelectedNode IsNot Nothing Then
            If MsgBox("Weet u dit zeker? Er is geen Undo mogelijkheid.", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
                Select Case TreeView1.SelectedNode.Level
                    Case 0
                        If InstellingVerwijderen(TreeView1.SelectedNode.Text) Then
                            TreeView1.SelectedNode.Remove()
                        End If
                        Exit Select
                    Case 1
                        If LeerlingVerwijderen(TreeView1.SelectedNode.Parent.Text, TreeView1.SelectedNode.Text) Then
                            TreeView1.SelectedNode.Remove()
                        End If
                        Exit Select
                    Case Else
                End Select
            End If
        End If
    End Sub
    ''' <summary>
    ''' Refuses template classes. Sends the class's settings file to the recycle bin; if that fails,
    ''' it returns False with nothing else changed. The results directory is deleted only when no
    ''' other class with a different settings file points at it, and, if the class still has
    ''' students, only after the user agrees.
    ''' </summary>
    Function InstellingVerwijderen(ByVal Naam) As Boolean
        If Instellingen(Naam).Template = True Then
            MsgBox(Naam & " is een template, deze mag niet verwijderd worden.")
            Return False
        End If
        ''Werking.
        ''Eerst bewaren we de waardes die we gaan wissen: Bestand en Directory
        Dim BestandNaam As String = Instellingen.Item(Naam).Bestand
        Dim DirectoryNaam As String = Instellingen.Item(Naam).ResultatenDirectory

        ''Dan verwijderen we de instelling, dus bestand
        ''and add it to the recycle bin
        Try
            My.Computer.FileSystem.DeleteFile(BestandNaam, _
                                              FileIO.UIOption.OnlyErrorDialogs, _
                                              FileIO.RecycleOption.SendToRecycleBin)
        Catch
            Return False
        End Try

        ''Dan checkenwe even of er niet ook nog een andere instelling naar de zelfde directory verwijst, en zolang zoeken we alle instellingen door
        Dim VerwijstNaarZelfdeDirectory

        ' The class being deleted is still in Instellingen at this point; the Bestand comparison
        ' is what keeps it from counting as another user of the directory.
        For Each obj In Instellingen
            If obj.Value.ResultatenDirectory = DirectoryNaam And _
                obj.Value.Bestand <> BestandNaam Then
                ' The flag stays Nothing unless a match is found, and the If below treats Nothing
                ' as no match.
                VerwijstNaarZelfdeDirectory = True
            End If
        Next
        ''Dan als er geen andere instelling is, wissen we ook de directory en alle resultaten...
        If Not VerwijstNaarZelfdeDirectory Then ''Als er geen instelling is, MOET DE DIRRECTORY NG GEWIST WRDN
            ' If the user answers No, the directory and its results stay on disk.
            If Instellingen(Naam).Leerlingen.Count > 0 Then ''Er zijn hier nog leerlingen te vinden...
                Dim wis As MsgBoxResult
                wis = MsgBox("wilt u alle resultaten wissen", MsgBoxStyle.YesNo, "WinCARD Manager")
                If wis = MsgBoxResult.Yes Then
                    Try
                        My.Computer.FileSystem.DeleteDirectory(DirectoryNaam, FileIO.DeleteDirectoryOption.DeleteAllContents)
                    Catch ex As Exception
                        MsgBox(ex.Message)
                    End Try
                End If
            Else
                Try
                    My.Computer.FileSystem.DeleteDirectory(DirectoryNaam, FileIO.DeleteDirectoryOption.DeleteAllContents)
                Catch ex As Exception
                    MsgBox(ex.Message)
                End Try
            End If
        End If
        ' Returns True even when the directory was kept or could not be deleted, because the
        ' settings file is already gone; the class no longer counts as a user of its directory.
        Instellingen.Remove(Naam)
        Return True
    End Function
    ''' <summary>
    ''' Sends the student's results file to the recycle bin and removes the student from the class
    ''' only after that succeeds; any failure returns False with the entry kept.
    ''' </summary>
    Function LeerlingVerwijderen(ByVal NaamInstelling, ByVal NaamLeerling) As Boolean

        Dim BestandNaam As String = Instellingen.Item(NaamInstelling).Leerlingen(NaamLeerling).Bestand

        ''''''Maar zou het niet ook kunnen dat een andere file op die zelfde plaats staat??? Dat dat in indien toevalligerwijze zelfde naam ens.
        ''''''''Aangezien hij al een keer gevonden...
        Try
            My.Computer.FileSystem.DeleteFile(BestandNaam, FileIO.UIOption.OnlyErrorDialogs, FileIO.RecycleOption.SendToRecycleBin)
            Instellingen.Item(NaamInstelling).Leerlingen.Remove(NaamLeerling)
        Catch
            Return False
        End Try

        Return True

    End Function
    ''' <summary>
    ''' Moves a student between classes. It refuses if the target already has that name. It moves
    ''' the results file to the target's results directory as NaamLeerling &amp; ".results",
    ''' overwriting any file with that name, and only then moves the same Leerling object between
    ''' the two dictionaries.
    ''' </summary>
    Function LeerlingVerplaatsen(ByVal NaamOudeInstelling, ByVal NaamNieuweInstelling, ByVal NaamLeerling) As Boolean
        If Instellingen.Item(NaamNieuweInstelling).Leerlingen.ContainsKey(NaamLeerling) Then
            MsgBox("Naam bestaat al")
            Return False
        Else
            Dim ResultaatNieuweMap
            Dim PadEnNaamOudeLeerling As String

            Dim Leerling As CARD.Leerling = Instellingen.Item(NaamOudeInstelling).Leerlingen(NaamLeerling)

            PadEnNaamOudeLeerling = Instellingen.Item(NaamOudeInstelling).Leerlingen(NaamLeerling).Bestand
            ' For example, student Piet moving into a class whose results directory is Res gets
            ' Res\Piet.results.
            ResultaatNieuweMap = Instellingen.Item(NaamNieuweInstelling).ResultatenDirectory & "\" & NaamLeerling & ".results"

            Try
                My.Computer.FileSystem.MoveFile(PadEnNaamOudeLeerling, ResultaatNieuweMap, True)
            Catch ex As Exception
                Return False
            End Try

            Instellingen.Item(NaamNieuweInstelling).Leerlingen.Add(NaamLeerling, Leerling)
            ' The object is shared with the old entry, so this updates the Bestand that the moved
            ' student now carries.
            Instellingen.Item(NaamNieuweInstelling).Leerlingen(NaamLeerling).Bestand = ResultaatNieuweMap
            Instellingen.Item(NaamOudeInstelling).Leerlingen.Remove(NaamLeerling)
        End If ''Als de naam nog niet bestaat
        Return True
    End Function

    ''' <summary>
    ''' Only student nodes can be dragged. The TreeNode itself is the drag data that DragDrop reads
    ''' back under its type name.
    ''' </summary>
    Sub TreeView1_ItemDrag(ByVal sender As System.Object, ByVal e As System.Windows.Forms.ItemDragEventArgs) Handles TreeView1.ItemDrag
        If e.Item.Level = 1 Then ' Alleen indien leerlingen
            DoDragDrop(e.Item, DragDropEffects.Move)
        End If


    End Sub
    ''' <summary>
    ''' Every drag over the tree is shown as a move; DragDrop itself checks the data type.
    ''' </summary>
    Sub TreeView_DragEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles TreeView1.DragEnter
        e.Effect = DragDropEffects.Move
    End Sub
    Sub TreeView_DragDrop(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles TreeView1.DragDrop
        ' Check for node data.
        If e.Data.GetDataPresent("System.Windows.Forms.TreeNode", False) Then
            Dim DestinationNode As TreeNode
            Dim DraggedNode As TreeNode

            ' Get the drop location.
            Dim Destination As TreeView = CType(sender, TreeView)
            Dim loc As Point = Destination.PointToClient(New Point(e.X, e.Y))
            ' Get the destination node.
            DestinationNode = Destination.GetNodeAt(loc)
            ' A drop below the last node hits no node and moves nothing.
            If DestinationNode Is Nothing Then Exit Sub

            ' Climbs to the class node, so a drop on a student or a progress node targets that
            ' node's class. A drop onto the student's own class fails in LeerlingVerplaatsen
            ' because the name already exists.
            Do Until DestinationNode.Level = 0  ' Als de doelposite geen klas is....
                DestinationNode = DestinationNode.Parent
            Loop

            ' Get the dragged node.
            DraggedNode = CType(e.Data.GetData("System.Windows.Forms.TreeNode"), TreeNode)
            ' If there is a dragged node and it is not   
            ' the same as the destination node...
            If Not DestinationNode Is DraggedNode Then
                ' Add a copy of the dragged node at the drop 
                ' location and expand it.
                If LeerlingVerplaatsen(DraggedNode.Parent.Text, DestinationNode.Text, DraggedNode.Text) Then
                    ' Clone copies the node together with its child nodes, so the student keeps
                    ' its subtree under the new class before the original is removed.
                    DestinationNode.Nodes.Add(DraggedNode.Clone())
                    DestinationNode.Expand()
                    DraggedNode.Remove()
                End If
            End If
        End If
    End Sub

   
    ''' <summary>
    ''' Opens the settings dialog for a class node or a student node. For a student whose name was
    ''' changed, it updates Naam and Bestand on the object and then re-keys it: Add under the new
    ''' name runs before Remove of the old one, because Add still reads the object through the old
    ''' key.
    ''' </summary>
    Private Sub EigenschappenToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdInstellingen.Click, EigenschappenToolStripMenuItem.Click
        Dim NaamInstelling As String = ""
        Dim NaamLeerling As String = ""

        If TreeView1.SelectedNode IsNot Nothing Then
            If TreeView1.SelectedNode.Level = 0 Then
                NaamInstelling = TreeView1.SelectedNode.Text
                Dim frmIns As New frmInstellingenWijzigen()

                frmIns.IniFileNaam = NaamInstelling
                frmIns.ShowDialog()
            End If
            If TreeView1.SelectedNode.Level = 1 Then
                NaamInstelling = TreeView1.SelectedNode.Parent.Text
                NaamLeerling = TreeView1.SelectedNode.Text

                Dim frmLeerlingIns As New frmLeerlingInstellingenWijzigen()

                frmLeerlingIns.IniFileNaam = NaamInstelling
                frmLeerlingIns.LeerlingNaam = NaamLeerling
                frmLeerlingIns.ShowDialog()

                ' The node text is updated first; the dictionary is re-keyed below.
                If frmLeerlingIns.NaamIsGewijzigd = True Then ''Als de gebruiker de naam wijzigd.....
                    TreeView1.SelectedNode.Text = frmLeerlingIns.LeerlingNaam
                    TreeView1.SelectedNode.ForeColor = Drawing.Color.Black

                    Instellingen.Item(NaamInstelling).Leerlingen.Item(NaamLeerling).Naam = frmLeerlingIns.LeerlingNaam
                    Instellingen.Item(NaamInstelling).Leerlingen.Item(NaamLeerling).Bestand = frmLeerlingIns.LeerlingBestandsNaam

                    Instellingen.Item(NaamInstelling).Leerlingen.Add(frmLeerlingIns.LeerlingNaam, Instellingen.Item(NaamInstelling).Leerlingen.Item(NaamLeerling))
                    Instellingen.Item(NaamInstelling).Leerlingen.Remove(NaamLeerling)

                End If
            End If

        End If
    End Sub

    ''' <summary>
    ''' Adds the students returned by the dialog under the selected class, or under the parent class
    ''' when a student is selected. The nodes are added for every returned name without checking how
    ''' the dialog was closed.
    ''' </summary>
    Private Sub cmdNieuweLeerling_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles _
        NieuweLeerlingToolStripMenuItem.Click, cmdNieuweLeerling.Click

        Dim frmNL As frmNieuweLeerling
        Dim NaamInstelling As String = ""

        If TreeView1.SelectedNode IsNot Nothing Then
            Select Case TreeView1.SelectedNode.Level
                Case 0
                    NaamInstelling = TreeView1.SelectedNode.Text
                    frmNL = New frmNieuweLeerling()

                    frmNL.IniFileNaam = NaamInstelling
                    frmNL.ShowDialog()
                    For Each item In frmNL.NieuweLeerlingNamen
                        TreeView1.SelectedNode.Nodes.Add(item)
                    Next
                Case 1
                    NaamInstelling = TreeView1.SelectedNode.Parent.Text
                    frmNL = New frmNieuweLeerling()

                    frmNL.IniFileNaam = NaamInstelling
                    frmNL.ShowDialog()
                    For Each item In frmNL.NieuweLeerlingNamen
                        TreeView1.SelectedNode.Parent.Nodes.Add(item)
                    Next

                Case Else
                    MsgBox("Selecteer eerst de klas")
            End Select
        End If
    End Sub

    Private Sub TreeView1_NodeMouseClick( _
        ByVal sender As Object, ByVal e As System.Windows.Forms.TreeNodeMouseClickEventArgs) Handles TreeView1.NodeMouseClick
        ' A TreeView does not select a node on right-click, so selecting here makes the context
        ' menu and buttons act on the clicked node; setting SelectedNode also raises AfterSelect
        ' and redraws.
        TreeView1.SelectedNode = TreeView1.GetNodeAt(e.X, e.Y)
    End Sub

    ''' <summary>
    ''' The dialog result is ignored; Open repeats the full check and finds the folder that
    ''' KiesWerkDirectory just made current.
    ''' </summary>
    Private Sub cmdOpen_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdOpen.Click
        Call KiesWerkDirectory()
        Call Open()
    End Sub

    ''' <summary>
    ''' Saves the CurrentDirectory setting written by KiesWerkDirectory, so the next start finds the
    ''' folder without a dialog.
    ''' </summary>
    Private Sub frmCardManager_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles MyBase.FormClosed
        My.Settings.Save()
    End Sub
End Class
