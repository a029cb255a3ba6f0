Imports CARDResults

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' A WinCARD folder made for each test in a temporary folder, the program's main window started
''' in it the way My.MyApplication starts it, and the dialogs and message boxes that a job opens
''' answered from a timer, since a modal window blocks the test until it closes.
''' </summary>
Public MustInherit Class WinCARDTest
    Implements IDisposable

    Protected ReadOnly Map As String = Path.Combine(Path.GetTempPath(), "CARDResultsTest" & Guid.NewGuid().ToString("N"))

    Protected Sub New()
        Directory.CreateDirectory(Path.Combine(Map, "ini"))
        Directory.CreateDirectory(Path.Combine(Map, "objects"))
        Directory.CreateDirectory(Path.Combine(Map, "res", "Klas A"))
        Directory.CreateDirectory(Path.Combine(Map, "res", "Klas B"))
        Script("WinCARD.exe")
        Script(Path.Combine("objects", "convobj.exe"))
        Script(Path.Combine("bin", "Explorer"))
        File.WriteAllText(Path.Combine(Map, "WinCARD.txt"),
            "$   [TITEL]" & vbLf & "WinCARD" & vbLf & "$   [MAIN_MENUS]" & vbLf & "*scheiding" & vbLf &
            String.Join(vbLf, Enumerable.Range(1, 15).Select(Function(i) "Menu" & i)) & vbLf &
            String.Join(vbLf, Enumerable.Range(0, 9).Select(Function(i) "Toets &" & Chr(65 + i))) & vbLf &
            "$   [EINDE]" & vbLf & "Tot ziens." & vbLf & "Dag." & vbLf & "$   [SLOT]" & vbLf & "Einde.")
        Instellingen("Wincard.ini", "res", "IHC", "E6CN")
        Instellingen(Path.Combine("ini", "Klas A.ini"), "res\Klas A", "P", "A3", "File1=X")
        Instellingen(Path.Combine("ini", "Klas B.ini"), "res\Klas B", "I", "E6")
        File.WriteAllText(Path.Combine(Map, "GUID1.txt"), "Sturing een")
        File.WriteAllText(Path.Combine(Map, "GUID2.txt"), "Sturing twee")
        File.WriteAllText(Path.Combine(Map, "X.obj"), "x")
        File.WriteAllText(Path.Combine(Map, "Y.obj"), "y")
        File.WriteAllText(Path.Combine(Map, "objects", "a.src"), "bron a")
        File.WriteAllText(Path.Combine(Map, "objects", "b.src"), "bron b")
        ' JanJansen: test A twice (7 of 9 at level 1, 9 of 10 at level 2), test B once (4 of 8 at
        ' level 3). PietPuk carries the checksum of another file name and has no tests.
        Resultaten(Path.Combine("res", "Klas A", "JanJansen.Results"), "JanJansen", {0, 1, 9, 7}, {0, 2, 10, 9}, {1, 3, 8, 4})
        Resultaten(Path.Combine("res", "Klas A", "PietPuk.Results"), "Anders")
        Environment.CurrentDirectory = Map
    End Sub

    Private Sub Script(ByVal naam As String)
        Dim pad As String = Path.Combine(Map, naam)
        Directory.CreateDirectory(Path.GetDirectoryName(pad))
        File.WriteAllText(pad, "#!/bin/sh" & vbLf & "echo ""$PWD $*"" > """ & pad & ".gestart""" & vbLf)
        Process.Start("chmod", "+x """ & pad & """").WaitForExit()
    End Sub

    ''' <summary>Waits up to five seconds for the script to write what it was started with.</summary>
    Protected Function Gestart(ByVal naam As String) As String
        Dim pad As String = Path.Combine(Map, naam & ".gestart")
        For i As Integer = 1 To 50
            If File.Exists(pad) AndAlso File.ReadAllText(pad) <> "" Then Return File.ReadAllText(pad).Trim()
            Threading.Thread.Sleep(100)
        Next
        Return Nothing
    End Function

    Protected Sub Instellingen(ByVal naam As String, ByVal resultaten As String, ByVal nietTechnisch As String, ByVal technisch As String, ParamArray objecten() As String)
        File.WriteAllText(Path.Combine(Map, naam), String.Join(vbLf,
            "[GENERAL]", "Student Files Directory=" & resultaten, "Text File=WinCARD.txt", "Guidance File=GUID1.txt",
            "Standard Technical Projection=E", "Initial Non-Technical View Settings=" & nietTechnisch,
            "Initial Technical Views Settings=" & technisch, "Use Pastel Colors=Yes", "Rotate On Excercise=No",
            "Hidden Lines In Section=Yes", "Keep Main Window Maximized=No", "Monopolize System=Yes",
            "[NEW STUDENTS]", "Allow Students to Create New Files=Yes", "Guidance can be restarted=No",
            "Guidance can be switched on or off=Yes", "Guidance is on initially=No", "Test results are stored=Yes",
            "[OBJECT FILES]", String.Join(vbLf, objecten)))
    End Sub

    ''' <summary>
    ''' Writes a results file as Inlezen.Toetsen reads it: each attempt {test, level, questions,
    ''' right}, chained per test from slot 5, started on 2 March 2026 at 10:00 plus one day per
    ''' attempt and lasting 12 minutes 30 seconds.
    ''' </summary>
    Protected Sub Resultaten(ByVal naam As String, ByVal checksumNaam As String, ParamArray pogingen()() As Integer)
        Dim data(74 + 15 * pogingen.Length) As Byte
        Dim slot As Integer = 5
        For Each poging As Integer() In pogingen
            Dim vorige = pogingen.Take(slot - 5).LastOrDefault(Function(p) p(0) = poging(0))
            If vorige Is Nothing Then
                Dim kop As Integer = poging(0) * 2 + If(poging(0) > 6, 1, 0)
                BitConverter.GetBytes(CUShort(slot)).CopyTo(data, kop)
            Else
                data(Array.IndexOf(pogingen, vorige) * 15 + 75 + 13) = CByte(slot)
            End If
            Dim begin As Integer = (46 << 25) Or (3 << 21) Or ((slot - 3) << 16) Or (10 << 11)
            BitConverter.GetBytes(begin).CopyTo(data, slot * 15)
            BitConverter.GetBytes(begin + (12 << 5) + 15).CopyTo(data, slot * 15 + 4)
            data(slot * 15 + 8) = CByte(poging(1))
            BitConverter.GetBytes(CUShort(poging(2))).CopyTo(data, slot * 15 + 9)
            BitConverter.GetBytes(CUShort(poging(3))).CopyTo(data, slot * 15 + 11)
            slot += 1
        Next
        Dim checksum As Integer = CARDResults.My.MyProject.Forms.frmLeerlingInstellingenWijzigen.generate_file_name_checksum(checksumNaam & ".Results")
        BitConverter.GetBytes(checksum).CopyTo(data, 30)
        data(45) = 1
        data(51) = 1
        data(54) = 1
        File.WriteAllBytes(Path.Combine(Map, naam), data)
    End Sub

    ''' <summary>The main window, started in Map as the program starts it.</summary>
    Friend Function Hoofdvenster() As frmCardManager
        Dim venster As frmCardManager = CARDResults.My.MyProject.Forms.frmCardManager
        If Not venster.Visible Then venster.Show()
        Application.DoEvents()
        Return venster
    End Function

    Protected Function Knoop(ByVal ParamArray teksten() As String) As TreeNode
        Dim knopen As TreeNodeCollection = Hoofdvenster().TreeView1.Nodes
        Dim gevonden As TreeNode = Nothing
        For Each tekst As String In teksten
            gevonden = knopen.Cast(Of TreeNode).FirstOrDefault(Function(k) k.Text = tekst)
            If gevonden Is Nothing Then Return Nothing
            knopen = gevonden.Nodes
        Next
        Return gevonden
    End Function

    Protected Sub Kies(ByVal ParamArray teksten() As String)
        Hoofdvenster().TreeView1.SelectedNode = Knoop(teksten)
        Application.DoEvents()
    End Sub

    ''' <summary>Makes students with Nieuwe leerling in the selected class; returns the message boxes answered.</summary>
    Protected Function NieuweLeerlingen(ByVal namen As String, ByVal wachtwoord As String) As Integer
        Return Bedien(Of frmNieuweLeerling)(Sub() Hoofdvenster().cmdNieuweLeerling.PerformClick(),
                                            Sub(dialoog)
                                                dialoog.txtNieuweLeerling.Text = namen
                                                dialoog.txtWachtwoord.Text = wachtwoord
                                                dialoog.cmdOK.PerformClick()
                                            End Sub)
    End Function

    ''' <summary>The text that a report of the main window shows.</summary>
    Protected Function Rapport(ByVal naam As String) As String
        Return Hoofdvenster().Controls.Find(naam, True)(0).Controls(0).Text
    End Function

    Private ReadOnly Behandeld As New List(Of Form)
    Private Meldingen As Integer

    ''' <summary>
    ''' Runs start; each window that opens meanwhile is handled on a timer tick: a message box is
    ''' answered with its default button, any other new window of type T is handed to actie once
    ''' and closed after it when still open. Returns the number of message boxes answered.
    ''' </summary>
    Protected Function Bedien(Of T As Form)(ByVal start As Action, Optional ByVal actie As Action(Of T) = Nothing) As Integer
        Dim vooraf As New List(Of Form)(Application.OpenForms.Cast(Of Form).Where(Function(venster) venster.Visible)) From {CARDResults.My.MyProject.Forms.frmCardManager}
        Dim meldingenVooraf As Integer = Meldingen
        ' A dialog object shown once more, like a common dialog, is a new window to answer.
        Behandeld.RemoveAll(Function(venster) Not venster.Visible)
        Dim fout As Exception = Nothing
        Dim klok As New Timer With {.Interval = 50}
        Dim einde As Date = Date.Now.AddSeconds(30)
        AddHandler klok.Tick,
            Sub()
                Dim nieuw = Application.OpenForms.Cast(Of Form).Except(vooraf).ToList()
                Behandeld.RemoveAll(Function(venster) Not venster.Visible)
                If Date.Now > einde Then
                    ' A window nobody answers would block the test run: close what opened.
                    fout = New TimeoutException("a window stayed open")
                    nieuw.ForEach(Sub(venster) venster.Close())
                End If
                For Each venster As Form In nieuw
                    Dim melding As Boolean = venster.GetType().Name = "MessageBoxForm"
                    If Behandeld.Contains(venster) OrElse Not venster.Visible OrElse Not (melding OrElse TypeOf venster Is T) Then Continue For
                    Behandeld.Add(venster)
                    If melding Then Meldingen += 1
                    ' Handled from the window's own message loop, not inside this tick, so that a
                    ' message box the handling opens is answered by a later tick.
                    venster.BeginInvoke(
                        Sub()
                            Try
                                If melding Then
                                    CType(venster.AcceptButton, Button).PerformClick()
                                ElseIf actie IsNot Nothing Then
                                    actie(CType(venster, T))
                                End If
                            Catch ex As Exception
                                fout = ex
                            End Try
                            If venster.Visible Then venster.Close()
                        End Sub)
                Next
            End Sub
        klok.Start()
        Try
            start()
        Finally
            klok.Stop()
            klok.Dispose()
        End Try
        If fout IsNot Nothing Then Throw New Exception("In a dialog: " & fout.Message, fout)
        Return Meldingen - meldingenVooraf
    End Function

    ''' <summary>
    ''' Answers a file dialog: types the name, when one is given, and presses its default button.
    ''' </summary>
    Protected Sub KiesBestand(ByVal dialoog As Form, Optional ByVal naam As String = Nothing)
        If naam IsNot Nothing Then
            dialoog.Controls.OfType(Of ComboBox).First(Function(c) c.DropDownStyle = ComboBoxStyle.DropDown).Text = naam
        End If
        CType(dialoog.AcceptButton, Button).PerformClick()
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        For Each venster As Form In Application.OpenForms.Cast(Of Form).ToList()
            venster.Close()
        Next
        Environment.CurrentDirectory = Path.GetTempPath()
        Directory.Delete(Map, True)
    End Sub

End Class
