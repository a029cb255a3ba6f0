Imports System.Windows.Forms.ToolStripItem
Imports System.IO


Public Class frmTekstenWijzigen1
    Dim OrgineleFile As String
    Dim TeVertalenFile As String

    Public TekstOrigineleFile As Dictionary(Of String, String)
    Public TekstTeVertalenFile As Dictionary(Of String, String)

    Public Function InlezenFile(ByVal Bestand As String) As Dictionary(Of String, String)
        Dim TempDictonary As New Dictionary(Of String, String)
        Dim MVar As String = ""
        Dim NVar As String
        Dim str() As String
        Dim TekstEen As String = ""

        Using reader As StreamReader = New StreamReader(Bestand)

            Do
                NVar = reader.ReadLine
                ' Each blank line adds a newline, so blank lines inside a text are kept. Blank
                ' lines just before a header stay on the end of the previous key's text.
                While NVar = "" And Not reader.EndOfStream
                    TekstEen &= ControlChars.NewLine
                    NVar = reader.ReadLine()
                End While

                ' Blank lines were taken above, so only a blank last line is skipped here.
                If NVar <> "" Then


                    If Not NVar.First = "$" Then
                        If TekstEen <> "" Then
                            TekstEen &= ControlChars.NewLine
                        End If
                        TekstEen &= NVar
                    Else
                        ' A header looks like "$   [key]". Splitting on both brackets leaves the
                        ' key in str(1).
                        str = NVar.Split("["c, "]"c)
                        ' TekstEen is only reset after an Add, so text before the first header is
                        ' carried into the first key's text. A duplicate key makes Add throw.
                        If MVar <> "" Then
                            TempDictonary.Add(MVar, TekstEen)
                            TekstEen = ""
                        End If
                        MVar = str(1)
                    End If
                End If
            Loop Until reader.EndOfStream

            ' The loop only collects the last key's text and never adds it.
            TempDictonary.Add(MVar, TekstEen)

        End Using
        Return TempDictonary
    End Function

    Private Sub frmTekstenWijzigen1_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' A relative name resolves against the current working directory.
        OrgineleFile = "WinCARD.txt"
        OrgineleFile = System.IO.Path.GetFullPath(OrgineleFile)
        lblOrgineleFile.Text = OrgineleFile

        TekstOrigineleFile = InlezenFile(OrgineleFile)

        For Each ItemVar As KeyValuePair(Of String, String) In TekstOrigineleFile
            ListBox1.Items.Add(ItemVar.Key)
        Next

        lblAantalOrigineel.Text = TekstOrigineleFile.Count

    End Sub


    Private Sub cmdKiesBestand_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdKiesBestand.Click

        OpenFileDialog1.Filter = "Tekst bestanden (*.txt) |*.txt| Backup bestanden (*.bak) | *.bak; *.bak(*)|All files (*.*)|*.*"
        If OpenFileDialog1.ShowDialog() = Windows.Forms.DialogResult.OK Then
            TeVertalenFile = OpenFileDialog1.FileName
            TeVertalenFile = System.IO.Path.GetFullPath(TeVertalenFile)
            lblTeVertalenFile.Text = TeVertalenFile

            TekstTeVertalenFile = InlezenFile(TeVertalenFile)

            ververs()

            ListBox1.Enabled = True
            ListBox2.Enabled = True
            cmdBewaren.Enabled = True

        End If
    End Sub


    Public Sub ververs()
        ListBox1.Sorted = True
        ListBox2.Sorted = True

        ListBox2.Items.Clear()

        For Each ItemVar As KeyValuePair(Of String, String) In TekstTeVertalenFile
            ListBox2.Items.Add(ItemVar.Key)
        Next

        lblAantalOrigineel.Text = TekstOrigineleFile.Count
        lblAantalTeVertalen.Text = TekstTeVertalenFile.Count
    End Sub


    Private Sub ListBox1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ListBox1.SelectedIndexChanged
        Dim TekstKeuzeVar = ListBox1.SelectedItem

        TextBox1.Text = TekstOrigineleFile(TekstKeuzeVar)

        If TekstTeVertalenFile.ContainsKey(TekstKeuzeVar) Then
            ' This fires ListBox2's handler, which selects the same item back; the index is
            ' unchanged, so the events stop there.
            ListBox2.SelectedItem = TekstKeuzeVar

        End If
    End Sub

    Private Sub ListBox2_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ListBox2.SelectedIndexChanged
        Dim TekstKeuzeVar = ListBox2.SelectedItem
        ' Clearing the list leaves no key selected.
        If TekstKeuzeVar Is Nothing Then Exit Sub

        TextBox2.Text = TekstTeVertalenFile(TekstKeuzeVar)

        If TekstOrigineleFile.ContainsKey(TekstKeuzeVar) Then
            ListBox1.SelectedItem = TekstKeuzeVar
        End If
    End Sub


    Private Sub cmdBewaren_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdBewaren.Click


        SaveFileDialog1.Filter = "Tekst bestanden (*.txt)| *.txt"
        SaveFileDialog1.FileName = TeVertalenFile

        If SaveFileDialog1.ShowDialog() = Windows.Forms.DialogResult.OK Then

            Dim FileName As String = SaveFileDialog1.FileName
            Dim BackupName As String
            If FileIO.FileSystem.FileExists(FileName) Then

                Dim FilePath As String
                Dim OrgineleBackupNaam As String
                Dim Teller As Integer

                'Create backup file
                FilePath = System.IO.Path.GetDirectoryName(FileName)
                BackupName = Path.GetFileNameWithoutExtension(FileName) & ".bak"
                OrgineleBackupNaam = BackupName

                Teller = 1
                ' Backups are numbered "name.bak", then "name.bak(1)", "name.bak(2)" and so on, up
                ' to the first free name. The open dialog's filter lists these.
                Do While FileIO.FileSystem.FileExists(FilePath & "\" & BackupName)
                    BackupName = OrgineleBackupNaam & "(" & Teller & ")"
                    Teller += 1
                Loop

                BackupName = FilePath & "\" & BackupName

                ' The copy must run before the StreamWriter below truncates the file.
                Call FileIO.FileSystem.CopyFile(FileName, BackupName, True)

            End If

            Using writer As StreamWriter = New StreamWriter(FileName)

                Dim VertaaldeTekst As Dictionary(Of String, String)
                VertaaldeTekst = TekstTeVertalenFile

                ' The output follows the original file's key order. Keys found only in the
                ' translation are dropped, and keys missing from it are skipped until Aanvullen
                ' adds them.
                For Each dictentry As KeyValuePair(Of String, String) In TekstOrigineleFile
                    Dim sleutel, teken As String
                    If Not VertaaldeTekst.ContainsKey(dictentry.Key) Then Continue For

                    sleutel = "$   [" & dictentry.Key.ToString & "]"
                    teken = VertaaldeTekst(dictentry.Key)
                    writer.WriteLine(sleutel)
                    writer.WriteLine(teken)
                Next
            End Using
        End If
    End Sub


    Private Sub cmdSluiten_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSluiten.Click
        Me.Close()
    End Sub


    Private Sub cmdAanvullen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdAanvullen.Click
        ' New keys start with the original text as their translation.
        For Each itemvar In ListBox1.Items

            If Not TekstTeVertalenFile.ContainsKey(itemvar) Then
                TekstTeVertalenFile.Add(itemvar, TekstOrigineleFile(itemvar))
            End If
        Next
        ververs()
    End Sub

    Private Sub cmdOpschonen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdOpschonen.Click

        ' This enumerates the list box items, not the dictionary, so removing entries does not
        ' break the loop.
        For Each ItemVar In ListBox2.Items
            If Not TekstOrigineleFile.ContainsKey(ItemVar) Then
                TekstTeVertalenFile.Remove(ItemVar)
            End If
        Next
        ververs()
    End Sub

    Private Sub TextBox2_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox2.TextChanged
        ' Every edit goes straight into the translation dictionary that Bewaren writes, under the
        ' selected key.
        If ListBox2.SelectedItem Is Nothing Then Exit Sub
        TekstTeVertalenFile(ListBox2.SelectedItem) = TextBox2.Text
    End Sub

    Private Sub CloseToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub


End Class
