' Creates a new class setting by copying the 'Wincard' template ini under a new name and giving it
' its own results folder. Load proposes the first free 'Klas N' name and remembers the template's
' ini file and results folder. Editing the name keeps the ini path and results folder boxes in
' step with it. OK copies the ini, creates the folder and registers the setting, then hides the
' form with DialogResult OK so the caller can read NieuweInstellingNaam.
Imports System.IO
Partial Public Class frmNieuwe_Instelling
    Dim iniMap As String
    Dim ResultatenMapOrigineel As String
    Dim iniFileOrigineel As String
    Public NieuweInstellingNaam As String

    Private Sub frmNieuwe_Instelling_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        iniMap = Path.GetFullPath("ini")
        ' zoeken naar de naam van de eerste vrije Klas
        Dim i As Integer = 0
        Dim NieuweKlasNaam As String
        ' Counts up from 1 until no top-level file in the ini folder matches; with Klas 1.ini and
        ' Klas 2.ini present, the proposal is Klas 3.
        Do
            i += 1
            NieuweKlasNaam = "Klas " & i
        Loop While My.Computer.FileSystem.GetFiles(iniMap, FileIO.SearchOption.SearchTopLevelOnly, NieuweKlasNaam & ".ini").Count <> 0

        Try
            Dim Wincard As CARD.Instelling = Inlezen.Instellingen("Wincard")
            iniFileOrigineel = Wincard.Bestand
            ResultatenMapOrigineel = Wincard.ResultatenDirectory
            ' The trailing backslash lets the class name be appended directly as a subfolder.
            If ResultatenMapOrigineel.Last <> "\" Then ResultatenMapOrigineel &= "\"
        Catch ex As Exception
            MsgBox("De template 'Wincard' is niet aanwezig.")
        End Try
        ' Set last, so the TextChanged handler fills both path boxes from the values found above.
        txtNaam.Text = NieuweKlasNaam
    End Sub

    Private Sub cmdOK_Click(sender As Object, e As EventArgs) Handles cmdOK.Click
        Dim iniFileNeuw As String = txtIni.Text
        Dim ResultatenMapNeuw As String = txtResultaten.Text
        Try
            ' CopyFile does not overwrite, so an existing ini of that name ends in the message box
            ' and the form stays open.
            My.Computer.FileSystem.CopyFile(iniFileOrigineel, iniFileNeuw)
            My.Computer.FileSystem.CreateDirectory(ResultatenMapNeuw)
            INI_file.Schrijven(iniFileNeuw, "GENERAL", "Student Files Directory", ResultatenMapNeuw)

        Catch ex As Exception
            MsgBox(ex.Message)
            Return
        End Try
        Inlezen.VulInstelling(iniFileNeuw, False)

        NieuweInstellingNaam = txtNaam.Text
        Me.DialogResult = DialogResult.OK
        Me.Hide()
    End Sub

    Private Sub txtNaam_TextChanged(sender As Object, e As EventArgs) Handles txtNaam.TextChanged
        If txtNaam.Text.Count > 0 Then
            ' Yellow marks a name that holds a character not allowed in file names; an empty name
            ' keeps its current colour.
            If txtNaam.Text.IndexOfAny(IO.Path.GetInvalidFileNameChars()) >= 0 Then
                txtNaam.BackColor = Color.Yellow

            Else
                txtNaam.BackColor = Color.White
            End If
        End If
        txtIni.Text = iniFileVolledigeNaam(txtNaam.Text)
        txtResultaten.Text = ResultatenMapOrigineel & txtNaam.Text
    End Sub
    Function iniFileVolledigeNaam(naam As String) As String
        Return iniMap & "\" & naam & ".ini"
    End Function
End Class
