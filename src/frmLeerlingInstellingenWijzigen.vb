''' <summary>
''' Edits one pupil's settings, which are stored in a binary ".Results" file, and copies every
''' change into the in-memory Leerling object. The caller sets IniFileNaam and LeerlingNaam before
''' the form loads. Load turns these into the Instelling object, the Leerling object and the file
''' path, then fills the controls. OK writes the guidance and test flags at fixed byte offsets, and
''' the delete button zeroes the start of the file. The password button checks the input, may rename
''' the file to a new name, and writes checksums built by the three checksum functions, opening the
''' file anew through a BinaryWriter that its Using block disposes.
''' </summary>
Public Class frmLeerlingInstellingenWijzigen

    Public IniFileNaam As String
    Private IniFileBestandsNaam As String
    Private Instelling As CARD.Instelling

    ''' <summary>
    ''' Set to True only by the password button, when a non-empty name that differs from
    ''' LeerlingNaam is entered; it is public and never reset inside the form.
    ''' </summary>
    Public NaamIsGewijzigd As Boolean
    Public LeerlingNaam As String
    Public LeerlingBestandsNaam As String
    Private Leerling As CARD.Leerling
    ''' <summary>
    ''' Both lookups use the names the caller put in IniFileNaam and LeerlingNaam, so those must be
    ''' set before the form is shown; LeerlingBestandsNaam is then replaced by the path the Leerling
    ''' object holds.
    ''' </summary>
    Private Sub frmLeerlingInstellingenWijzigen_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        Instelling = Instellingen.Item(IniFileNaam)
        Leerling = Instellingen.Item(IniFileNaam).Leerlingen.Item(LeerlingNaam)
        IniFileBestandsNaam = Instelling.Bestand
        LeerlingBestandsNaam = Leerling.Bestand
        Toondialoogbox()
    End Sub


    ''' <summary>
    ''' Stored flag values are assigned straight to CheckState, so a stored 0 shows as Unchecked and
    ''' a 1 as Checked.
    ''' </summary>
    Public Sub Toondialoogbox()

        Me.Text = "Instellingen van " & LeerlingNaam & "in" & IniFileNaam
        chkGuidanceIsOn.CheckState = Leerling.GuidanceIsOnInitially
        chkGuidanceCanBeSwitchedOnOrOff.CheckState = Leerling.GuidanceCanBeSwitchedOnOrOff
        chkTestResultsAreStored.CheckState = Leerling.TestResultsAreStored
        chkGuidanceCanBeRestarted.CheckState = Leerling.GuidanceCanBeRestarted
        chkGuidanceStartsFromStart.CheckState = Leerling.GuidanceStartFromStart
        txtNaamLeerling.Text = LeerlingNaam

    End Sub
    Private Sub cmdAnnuleer_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdAnnuleer.Click
        Me.Close()
    End Sub

    Private Sub cmdOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdOK.Click
        ' Write access with FileShare.ReadWrite lets the file be opened while other handles keep
        ' it open; the Try below covers only the writes, not the opening.
        Using BinaryWriterLeerling As New System.IO.BinaryWriter(IO.File.Open(LeerlingBestandsNaam, IO.FileMode.Open, IO.FileAccess.Write, IO.FileShare.ReadWrite))
            Try
                BinaryWriterLeerling.BaseStream.Seek(45, IO.SeekOrigin.Begin)
                ' When checked, the 2-byte UShort and 4-byte UInteger zero bytes 45 through 50,
                ' ending exactly at 51 where the next Seek lands; when unchecked, nothing is
                ' written there and GuidanceStartFromStart keeps its earlier value.
                If chkGuidanceStartsFromStart.CheckState Then
                    Dim short_waarde_0 As UShort = 0
                    BinaryWriterLeerling.Write(short_waarde_0)
                    Dim int_waarde_0 As UInteger = 0
                    BinaryWriterLeerling.Write(int_waarde_0)
                    Leerling.GuidanceStartFromStart = 1
                End If
                BinaryWriterLeerling.BaseStream.Seek(51, IO.SeekOrigin.Begin)
                ' Each flag is first copied from its check box into Leerling and then written from
                ' Leerling, so memory and file get the same value, in the fixed order IsOn,
                ' SwitchedOnOrOff, Restarted, TestResultsAreStored; the bytes each takes follow
                ' the declared type of that member.
                Leerling.GuidanceIsOnInitially = chkGuidanceIsOn.CheckState
                BinaryWriterLeerling.Write(Leerling.GuidanceIsOnInitially)
                Leerling.GuidanceCanBeSwitchedOnOrOff = chkGuidanceCanBeSwitchedOnOrOff.CheckState
                BinaryWriterLeerling.Write(Leerling.GuidanceCanBeSwitchedOnOrOff)
                Leerling.GuidanceCanBeRestarted = chkGuidanceCanBeRestarted.CheckState
                BinaryWriterLeerling.Write(Leerling.GuidanceCanBeRestarted)
                Leerling.TestResultsAreStored = chkTestResultsAreStored.CheckState
                BinaryWriterLeerling.Write(Leerling.TestResultsAreStored)
            Catch ex As Exception
                MsgBox(ex.Message)
            End Try
        End Using
        Me.Close()
    End Sub

    Private Sub cmdVerwijderTestResultaten_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdVerwijderTestResultaten.Click
        ' Never assigned, so it holds the default 0.
        Dim byte_waarde_0 As Byte
        Dim short_waarde_0 As Short
        Using BinaryWriterLeerling As New System.IO.BinaryWriter(IO.File.Open(LeerlingBestandsNaam, IO.FileMode.Open, IO.FileAccess.Write, IO.FileShare.ReadWrite))
            Try
                Dim i As Integer
                ' No Seek is done, so writing starts at offset 0: seven zero Shorts fill bytes
                ' 0-13, the zero byte after i = 6 fills byte 14, and two more Shorts fill 15-18,
                ' 19 bytes in all. No Leerling member changes and the form stays open.
                For i = 0 To 8
                    short_waarde_0 = 0
                    BinaryWriterLeerling.Write(short_waarde_0)
                    If i = 6 Then
                        BinaryWriterLeerling.Write(byte_waarde_0)
                    End If
                Next
            Catch ex As Exception
                MsgBox(ex.Message)
            End Try
        End Using
    End Sub

    Public Function generate_password_check_number(ByVal password As String, ByVal nr_number As Integer) As Integer
        '******************************************************************************
        '*** generate_password_check_number
        '*** This function returns the check number for password checking
        '******************************************************************************

        Dim int_value As Integer
        Dim current_factor As Integer
        Dim i As Short
        Dim start_value As Short

        password = UCase(password)
        current_factor = 1
        int_value = 0

        'first we do this for password characters 1 TO 4
        'then we do it for password characters 5 TO 8
        If nr_number = 1 Then
            start_value = 1
        Else
            start_value = 5
        End If

        ' Packs four uppercased characters into one Integer, two decimal digits each: nr_number 1
        ' takes characters 1-4, any other value 5-8. Each code is taken mod 100 and multiplied by
        ' 1, 100, 10000, 1000000, so the maximum is 99999999. Example "ABCDE": part 1 = 65 +
        ' 66*100 + 67*10000 + 68*1000000 = 68676665; part 2 holds only "E" = 69. Positions past
        ' the end are skipped.
        For i = start_value To start_value + 3
            If password.Length >= i Then
                int_value = int_value + Int(AscW(password.Chars(i - 1)) Mod 100) * current_factor
                current_factor = 100 * current_factor
            End If
        Next i

        generate_password_check_number = int_value

    End Function

    Public Function generate_password_check_on_remainder(ByVal password As String) As Short
        '******************************************************************************
        '*** generate_password_check_on_remainder
        '*** This function returns check code for the part of password
        '*** longer than  8 characters
        '******************************************************************************

        Dim i As Integer
        password = UCase(password)
        generate_password_check_on_remainder = 0

        'verify if the password has more than 8 characters, and if so, operate
        If password.Length > 8 Then
            ' Each character from position 9 on adds its position times its code, e.g.
            ' "ABCDEFGHIJ" gives 9*73 + 10*74 = 1397; eight or fewer characters leave 0. The total
            ' is held in a Short, so with Visual Basic's default overflow checking a sum above
            ' 32767 raises an OverflowException.
            For i = 9 To password.Length
                generate_password_check_on_remainder = generate_password_check_on_remainder + i * AscW(password.Chars(i - 1))
            Next
        End If

    End Function

    Function generate_file_name_checksum(ByVal Naam) As Integer
        '******************************************************************************
        '*** Function generate_file_name_checksum
        '*** This function generates a checksumnumber for long_name
        '*** All characters in long name are multiplied by their sequence number.
        '*** So, aaaa returns: 1*a + 2*a + 3*a + 4*a = 10*a
        '*** The result is stored in character_sum
        '******************************************************************************

        Dim character_sum As Integer
        Dim i As Long

        'Initilisation
        Naam = UCase(Naam)

        character_sum = 0

        ' Uppercasing first makes the sum ignore case: "ab" and "AB" both give 1*65 + 2*66 = 197.
        ' Asc uses the system ANSI code page, unlike the AscW calls in the password functions.
        For i = 1 To Len(Naam)
            character_sum = character_sum + i * Asc(Mid$(Naam, i, 1))
        Next i

        generate_file_name_checksum = character_sum
    End Function

    Private Sub cmdVeranderWachtwoord_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdVeranderWachtwoord.Click
        Dim password_checksum1 As Integer
        Dim password_checksum2 As Integer
        Dim password_checksum_remainder As Short
        Dim file_name_checksum As Integer
        Dim MijnOrigineleBestandsNaam As String
        Dim WerkDirectory As String
        Dim MijnNieuweBestandsNaam As String
        Dim nieuwe_naam As String
        Dim nieuwe_password As String

        ' The match test runs before any length or name check, and nothing has been changed on
        ' disk or in Leerling at any early exit.
        nieuwe_password = txtWachtwoord1.Text

        'first we do all the checks and if they pass, we perform

        'check if the two passwords entered are the same
        If txtWachtwoord1.Text <> txtWachtwoord2.Text Then
            MsgBox("De wachtwoorden zijn niet aan elkaar gelijk: voer deze opnieuw in.")
            Exit Sub
        End If

        'password check
        If nieuwe_password <> "" Then 'new password given
            ' An empty entry keeps the old checksums, so the five-character minimum applies only
            ' to a new password; a 5-character one gets its second checksum from the fifth
            ' character alone and a remainder of 0.
            If nieuwe_password.Length < 5 Then
                MsgBox("Wachtwoord minimaal 5 karakters")
                Exit Sub
            End If
            password_checksum1 = generate_password_check_number(nieuwe_password, 1)
            password_checksum2 = generate_password_check_number(nieuwe_password, 2)
            password_checksum_remainder = generate_password_check_on_remainder(nieuwe_password)
        Else 'no new password given
            'keep the old values
            password_checksum1 = Leerling.password_checksum1
            password_checksum2 = Leerling.password_checksum2
            password_checksum_remainder = Leerling.password_checksum_remainder
        End If

        'check name is given
        nieuwe_naam = txtNaamLeerling.Text
        ' The comparison with LeerlingNaam is case-sensitive, so "jan" to "Jan" counts as a new
        ' name and sets NaamIsGewijzigd; the checksum covers the name plus ".Results".
        If Not (nieuwe_naam = "") And Not (nieuwe_naam = LeerlingNaam) Then 'new name is given

            'generate new file checksum 
            NaamIsGewijzigd = True
            file_name_checksum = generate_file_name_checksum(nieuwe_naam & ".Results")
        Else 'no new name is given
            nieuwe_naam = LeerlingNaam
            file_name_checksum = Leerling.file_name_checksum
        End If


        'rename the .results file 
        MijnOrigineleBestandsNaam = LeerlingBestandsNaam
        WerkDirectory = System.IO.Path.GetDirectoryName(MijnOrigineleBestandsNaam)
        MijnNieuweBestandsNaam = System.IO.Path.Combine(WerkDirectory, nieuwe_naam & ".Results")

        'we may only rename if the files are not the same.
        If UCase(MijnNieuweBestandsNaam) <> UCase(MijnOrigineleBestandsNaam) Then
            Try
                'rename the file 
                Microsoft.VisualBasic.FileIO.FileSystem.RenameFile(MijnOrigineleBestandsNaam, nieuwe_naam & ".Results")
            Catch ex As Exception
                MsgBox(ex.Message)
                Exit Sub
            End Try
        End If
        ' From here on both fields hold the new values, so the write below opens the renamed file.
        LeerlingBestandsNaam = MijnNieuweBestandsNaam
        LeerlingNaam = nieuwe_naam

        'write the new values to disk
        Using BinaryWriterLeerling As New System.IO.BinaryWriter(IO.File.Open(LeerlingBestandsNaam, IO.FileMode.Open, IO.FileAccess.Write, IO.FileShare.ReadWrite))
            Try
                Leerling.file_name_checksum = file_name_checksum
                Leerling.password_checksum1 = password_checksum1
                Leerling.password_checksum2 = password_checksum2
                Leerling.password_checksum_remainder = password_checksum_remainder
                ' The four checksums are written in one run from offset 30: file name, password
                ' part 1, part 2, remainder; the Leerling members are set first so memory matches
                ' the file. Unlike OK, this handler leaves the form open.
                BinaryWriterLeerling.BaseStream.Seek(30, IO.SeekOrigin.Begin)
                BinaryWriterLeerling.Write(Leerling.file_name_checksum)
                BinaryWriterLeerling.Write(Leerling.password_checksum1)
                BinaryWriterLeerling.Write(Leerling.password_checksum2)
                BinaryWriterLeerling.Write(Leerling.password_checksum_remainder)
            Catch ex As Exception
                MsgBox(ex.Message)
            End Try
        End Using

    End Sub

    Private Sub txtNaamLeerling_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtNaamLeerling.TextChanged
        ' Forbidden file-name characters only turn the box yellow and do not block saving, where
        ' such a name makes the rename show an error. An empty box is skipped, so clearing it
        ' leaves the colour as it was.
        If txtNaamLeerling.Text.Count > 0 Then
            If txtNaamLeerling.Text.IndexOfAny(System.IO.Path.GetInvalidFileNameChars) >= 0 Then
                txtNaamLeerling.BackColor = Color.Yellow
            Else
                txtNaamLeerling.BackColor = Color.White
            End If
        End If
    End Sub
End Class
