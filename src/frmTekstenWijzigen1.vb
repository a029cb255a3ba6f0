' A form that compares a reference text file with a translation file and lets the user edit and
' save the translation. Both files use the same layout: a header line "$   [key]" followed by that
' key's text lines. InlezenFile parses either file into a key-to-text dictionary, and the two list
' boxes show each dictionary's keys. Selecting a key in one list selects the same key in the
' other. Edits, fills and clean-ups all change TekstTeVertalenFile, which Bewaren writes back in
' the reference file's key order after making a numbered backup.
Imports System.Windows.Forms.ToolStripItem
Imports System.IO


Public Class frmTekstenWijzigen1
    Dim OrgineleFile As String
    Dim TeVertalenFile As String

    ''' <summary>
    ''' Both dictionaries map a key to its text, which may span several lines. TekstTeVertalenFile
    ''' stays Nothing until cmdKiesBestand loads a file, and the list boxes and save button stay
    ''' disabled until then.
    ''' </summary>
    Public TekstOrigineleFile As Dictionary(Of String, String)
    Public TekstTeVertalenFile As Dictionary(Of String, String)

    ''' <summary>
    ''' Text lines pile up in Tekst, and each header stores the previous key's text. For example,
    ''' the lines "$   [A]", "x", "y", "$   [B]", "z" give A = "x" + newline + "y" and B = "z".
    ''' </summary>
    Public Function InlezenFile(ByVal Bestand As String) As Dictionary(Of String, String)
        Dim TekstenTekstDictionary As New Dictionary(Of String, String)
        Dim Sleutel As String = ""
        Dim Leesregel As String
        Dim InfoArray() As String
        Dim Tekst As String = ""

        Using reader As StreamReader = New StreamReader(Bestand)

            Do
                Leesregel = reader.ReadLine
                While Leesregel = "" And Not reader.EndOfStream
                    Tekst &= ControlChars.NewLine
                    Leesregel = reader.ReadLine()
                End While

                ' Blank lines were taken above, so only a blank last line is skipped here.
                If Leesregel <> "" Then


                    ' A header is recognised only by "$" as its first character.
                    If Not Leesregel.First = "$" Then
                        If Tekst <> "" Then
                            Tekst &= ControlChars.NewLine
                        End If
                        Tekst &= Leesregel
                    Else
                        ' A header looks like "$   [key]". Splitting on both brackets leaves the
                        ' key in InfoArray(1).
                        InfoArray = Leesregel.Split("["c, "]"c)
                        ' Tekst is only reset after an Add, so text before the first header is
                        ' carried into the first key's text. A duplicate key makes Add throw.
                        If Sleutel <> "" Then
                            TekstenTekstDictionary.Add(Sleutel, Tekst)
                            Tekst = ""
                        End If
                        ' The header must contain "[", otherwise InfoArray has a single element
                        ' and this index throws.
                        Sleutel = InfoArray(1)
                    End If
                End If
            Loop Until reader.EndOfStream

            ' The loop only collects the last key's text and never adds it.
            TekstenTekstDictionary.Add(Sleutel, Tekst)

        End Using
        Return TekstenTekstDictionary
    End Function

    Private Sub frmTekstenWijzigen1_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' GetFullPath resolves the bare name against the current working directory, so the
        ' reference file is found wherever the program is started from.
        OrgineleFile = "WinCARD.txt"
        OrgineleFile = System.IO.Path.GetFullPath(OrgineleFile)
        lblOrgineleFile.Text = OrgineleFile

        TekstOrigineleFile = InlezenFile(OrgineleFile)

        For Each sleutel As KeyValuePair(Of String, String) In TekstOrigineleFile
            ListBox1.Items.Add(sleutel.Key)
        Next

        ' The Integer count is converted implicitly to the label's text.
        lblAantalOrigineel.Text = TekstOrigineleFile.Count

    End Sub


    Private Sub cmdKiesBestand_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdKiesBestand.Click

        ' The filter is a list of description|pattern pairs, one pair for each entry in the
        ' dialog's file type list.
        OpenFileDialog1.Filter = "Tekst bestanden (*.txt) |*.txt| Backup bestanden (*.bak) | *.bak; *.bak(*)|All files (*.*)|*.*"
        If OpenFileDialog1.ShowDialog() = Windows.Forms.DialogResult.OK Then
            TeVertalenFile = OpenFileDialog1.FileName
            TeVertalenFile = System.IO.Path.GetFullPath(TeVertalenFile)
            lblTeVertalenFile.Text = TeVertalenFile

            ' This replaces the whole translation dictionary, so unsaved edits to a previously
            ' loaded file are lost.
            TekstTeVertalenFile = InlezenFile(TeVertalenFile)

            ververs()

            ListBox1.Enabled = True
            ListBox2.Enabled = True
            cmdBewaren.Enabled = True

        End If
    End Sub


    ''' <summary>
    ''' Setting Sorted lists the keys alphabetically. ListBox1 is not refilled here because the
    ''' reference keys never change, but ListBox2 is rebuilt, so call this after any key is added to
    ''' or removed from TekstTeVertalenFile.
    ''' </summary>
    Public Sub ververs()
        ListBox1.Sorted = True
        ListBox2.Sorted = True

        ListBox2.Items.Clear()

        For Each sleutel As KeyValuePair(Of String, String) In TekstTeVertalenFile
            ListBox2.Items.Add(sleutel.Key)
        Next

        lblAantalOrigineel.Text = TekstOrigineleFile.Count
        lblAantalTeVertalen.Text = TekstTeVertalenFile.Count
    End Sub


    Private Sub ListBox1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ListBox1.SelectedIndexChanged
        Dim KeySelect = ListBox1.SelectedItem

        TextBox1.Text = TekstOrigineleFile(KeySelect)

        If TekstTeVertalenFile.ContainsKey(KeySelect) Then
            ' Changing ListBox2's selection raises its own handler, which fills TextBox2 with the
            ' translated text.
            ListBox2.SelectedItem = KeySelect

        End If
    End Sub

    Private Sub ListBox2_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ListBox2.SelectedIndexChanged
        Dim KeySelect = ListBox2.SelectedItem
        ' Clearing the list leaves no key selected.
        If KeySelect Is Nothing Then Exit Sub

        ' Setting TextBox2.Text raises TextChanged, which writes the same text back under the
        ' selected key.
        TextBox2.Text = TekstTeVertalenFile(KeySelect)

        If TekstOrigineleFile.ContainsKey(KeySelect) Then
            ListBox1.SelectedItem = KeySelect
        End If
    End Sub


    Private Sub cmdBewaren_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdBewaren.Click


        SaveFileDialog1.Filter = "Tekst bestanden (*.txt)| *.txt"
        ' The dialog opens on the loaded translation file, so saving over it is the default.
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
                ' For example, "NL.txt" gives "NL.bak". If that exists, the loop tries
                ' "NL.bak(1)", then "NL.bak(2)", and so on. Each try is built from
                ' OrgineleBackupNaam, so the suffixes don't pile up.
                BackupName = Path.GetFileNameWithoutExtension(FileName) & ".bak"
                OrgineleBackupNaam = BackupName

                Teller = 1
                Do While FileIO.FileSystem.FileExists(FilePath & "\" & BackupName)
                    BackupName = OrgineleBackupNaam & "(" & Teller & ")"
                    Teller += 1
                Loop

                BackupName = FilePath & "\" & BackupName

                Call FileIO.FileSystem.CopyFile(FileName, BackupName, True)

            End If

            ' The target file's content is replaced entirely.
            Using writer As StreamWriter = New StreamWriter(FileName)

                ' The output follows the original file's key order. Keys found only in the
                ' translation are dropped, and keys missing from it are skipped until Aanvullen
                ' adds them.
                For Each SleutelPaar As KeyValuePair(Of String, String) In TekstOrigineleFile
                    Dim sleutel, Tekst As String
                    If Not TekstTeVertalenFile.ContainsKey(SleutelPaar.Key) Then Continue For

                    ' The header uses the same three-space form that InlezenFile parses, so a
                    ' saved file can be read back in.
                    sleutel = "$   [" & SleutelPaar.Key & "]"
                    Tekst = TekstTeVertalenFile(SleutelPaar.Key)
                    writer.WriteLine(sleutel)
                    writer.WriteLine(Tekst)
                Next
            End Using
        End If
    End Sub


    Private Sub cmdSluiten_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSluiten.Click
        Me.Close()
    End Sub


    Private Sub cmdAanvullen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdAanvullen.Click
        ' Keys missing from the translation get the reference text as a starting point.
        ' ListBox1.Items holds the same keys as TekstOrigineleFile.
        For Each sleutel In ListBox1.Items

            If Not TekstTeVertalenFile.ContainsKey(sleutel) Then
                TekstTeVertalenFile.Add(sleutel, TekstOrigineleFile(sleutel))
            End If
        Next
        ververs()
    End Sub

    Private Sub cmdOpschonen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdOpschonen.Click

        ' The loop runs over ListBox2.Items rather than the dictionary, so removing entries does
        ' not change the collection being enumerated. ververs then rebuilds the list.
        For Each sleutel In ListBox2.Items
            If Not TekstOrigineleFile.ContainsKey(sleutel) Then
                TekstTeVertalenFile.Remove(sleutel)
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
