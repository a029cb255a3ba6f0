' Lets a user register new students for one class. The names, typed one per line, and a single
' password are all checked before any file is touched. Each name that has no results file yet then
' gets a 75-byte binary results file in the class's results directory. The caller sets IniFileNaam
' before the form loads, and Load creates the NieuweLeerlingNamen list that the OK handler fills
' with the names added. Each created student is also added to the Leerlingen of the settings read
' for IniFileNaam, with checksums and flags that match the bytes written.
Imports System.IO
Partial Public Class frmNieuweLeerling
    Public IniFileNaam As String
    Public NieuweLeerlingNamen As List(Of String)

    Private Sub frmNieuweLeerling_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.Text = "Klas: " & IniFileNaam
        ' Recreated on each load, so the list holds only the names added while this form was open.
        NieuweLeerlingNamen = New List(Of String)
    End Sub

    Private Sub cmdAnnuleer_Click(sender As Object, e As EventArgs) Handles cmdAnnuleer.Click
        Me.Close()
    End Sub

    Private Sub cmdOK_Click(sender As Object, e As EventArgs) Handles cmdOK.Click
        ' Fixed file size with offsets 0 to 74; the last field written, a Short at 73, ends
        ' exactly at byte 75, so the file keeps this length.
        Const aantalGegevensbytes As Integer = 75
        ' One name per line; blank lines are skipped in both loops below.
        Dim NieuweLeerlingen() As String = txtNieuweLeerling.Lines
        Dim instelling As CARD.Instelling = Inlezen.Instellingen(IniFileNaam)
        Dim ResultatenDirectory As String = instelling.ResultatenDirectory


        ' One password applies to every name in this batch.
        Dim Naam_password As String = txtWachtwoord.Text
        ' testen op fout in naam
        For Each Naam As String In NieuweLeerlingen
            If Naam <> "" Then
                ' Every name is checked before the writing loop starts, so one bad name stops the
                ' whole batch before any file is created; for example, a 7-character name fails
                ' here even when the password is valid.
                If Naam.Length < 8 Or Naam_password.Length < 5 Then
                    MsgBox("Controleer " & Naam & vbCr & "Naam minimaal 8 karakters en Wachtwoord minimaal 5 karakters")
                    Return
                End If
                For Each karakter As Char In IO.Path.GetInvalidFileNameChars()
                    If Naam.Contains(karakter) Then
                        MsgBox("Controleer " & Naam & vbCr & "Geen vreemde tekens zoals: " & karakter)
                        Return
                    End If
                Next
            End If
        Next

        ' - leerlingnaam + '.Results' bestaat niet: bestand aanmaken
        For Each Naam As String In NieuweLeerlingen
            If Naam <> "" Then
                Dim fileStudent As String = IO.Path.GetFullPath(IO.Path.Combine(ResultatenDirectory, Naam + ".Results"))
                ' An existing file is left untouched and its name is not added. A name typed twice
                ' is created only once, because its file already exists when the repeat is
                ' reached.
                If FileIO.FileSystem.FileExists(fileStudent) = False Then '£ bestaat niet

                    ' maak file aan

                    Try
                        ' If the open fails, the outer catch reports it and the loop goes on to
                        ' the next name.
                        Using WriteFile As New BinaryWriter(System.IO.File.Open(fileStudent, FileMode.Create, FileAccess.Write, FileShare.None)) '£ deze file is speciaal want het bevat alleen het aantal resultaten maar geen testen
                            Try
                                ' Zero-fill first, so every byte not written later, such as offset
                                ' 44 and any flag that is off, reads as zero.
                                For i As Integer = 1 To aantalGegevensbytes
                                    WriteFile.Write(CByte(0))
                                Next
                                ' The checksum is taken over the bare file name with its
                                ' extension, not over the full path.
                                Dim fn_checksum As Integer = frmLeerlingInstellingenWijzigen.generate_file_name_checksum(Naam + ".Results")
                                Dim passwordNumber1 As Integer = frmLeerlingInstellingenWijzigen.generate_password_check_number(Naam_password, 1)
                                Dim passwordNumber2 As Integer = frmLeerlingInstellingenWijzigen.generate_password_check_number(Naam_password, 2)
                                Dim passwordRemainder As Short = frmLeerlingInstellingenWijzigen.generate_password_check_on_remainder(Naam_password)

                                ' Layout from offset 30: the Integer checksum at 30-33, the two
                                ' Integer password numbers at 34-37 and 38-41, and the Short
                                ' remainder at 42-43.
                                WriteFile.BaseStream.Seek(30, SeekOrigin.Begin)
                                WriteFile.Write(fn_checksum)
                                WriteFile.Write(passwordNumber1)
                                WriteFile.Write(passwordNumber2)
                                WriteFile.Write(passwordRemainder)

                                Dim NieuweLeerling As New CARD.Leerling(Naam, fileStudent)
                                NieuweLeerling.file_name_checksum = fn_checksum
                                NieuweLeerling.password_checksum1 = passwordNumber1
                                NieuweLeerling.password_checksum2 = passwordNumber2
                                NieuweLeerling.password_checksum_remainder = passwordRemainder
                                ' The student is registered here, before the later fields are
                                ' written, so an exception further on in this block still leaves
                                ' the name in Leerlingen and in NieuweLeerlingNamen.
                                instelling.Leerlingen.Add(Naam, NieuweLeerling)
                                NieuweLeerlingNamen.Add(Naam)


                                ' The result count, a UInt16 at 45-46, and a UInt32 at 47-50 are
                                ' both zero for a new student.
                                WriteFile.BaseStream.Seek(45, SeekOrigin.Begin)
                                Dim ui16 As UInt16 = 0 '£ aantal resultaten
                                WriteFile.Write(ui16)
                                Dim ui32 As UInt32 = 0
                                WriteFile.Write(ui32)
                                NieuweLeerling.GuidanceStartFromStart = 1

                                'optioneel (elk 1 byte):
                                '- GuidanceIsOnInitially
                                '- GuidanceCanBeSwitchedOnOrOff
                                '- GuidanceCanBeRestarted
                                '- TestResultsAreStored


                                'guidanceIsOnInitially
                                WriteFile.BaseStream.Seek(51, SeekOrigin.Begin)
                                ' Each flag byte, 51 to 54, is written only when its setting starts
                                ' with Y or y; a flag that is off keeps its zero. An empty setting
                                ' makes First throw; the inner catch reports it, and the file keeps
                                ' the bytes already written.
                                If UCase(instelling.GuidanceIsOnInitially.First) = "Y" Then
                                    ' BinaryWriter writes a Boolean as one byte, so True puts 1 at
                                    ' offset 51 and leaves 52 alone.
                                    WriteFile.Write(True)
                                    NieuweLeerling.GuidanceIsOnInitially = 1
                                End If
                                'guidanceCanBeSwitchedOnOrOff
                                WriteFile.BaseStream.Seek(52, SeekOrigin.Begin)
                                If UCase(instelling.GuidanceCanBeSwitchedOnOrOff.First) = "Y" Then
                                    WriteFile.Write(True)
                                    NieuweLeerling.GuidanceCanBeSwitchedOnOrOff = 1
                                End If
                                'Guidance can be restarted
                                WriteFile.BaseStream.Seek(53, SeekOrigin.Begin)
                                If UCase(instelling.GuidanceCanBeRestarted.First) = "Y" Then
                                    WriteFile.Write(True)
                                    NieuweLeerling.GuidanceCanBeRestarted = 1
                                End If

                                'TestResultsAreStored
                                WriteFile.BaseStream.Seek(54, SeekOrigin.Begin)
                                If UCase(instelling.TestResultsAreStored.First) = "Y" Then
                                    WriteFile.Write(True)
                                    NieuweLeerling.TestResultsAreStored = 1
                                End If
                                ' The Short -3 fills offsets 73-74, the last two bytes of the
                                ' 75-byte file.
                                WriteFile.BaseStream.Seek(73, SeekOrigin.Begin)
                                Dim w As Short = -3
                                WriteFile.Write(w)

                            Catch ex As Exception
                                MsgBox(ex.Message)
                            End Try
                        End Using


                        Me.Close()


                    Catch ex As Exception
                        MsgBox(ex.Message)
                    End Try


                End If
            End If
        Next

        Me.Close()
    End Sub

End Class
