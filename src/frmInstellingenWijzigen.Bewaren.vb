' Copies the choices on this settings form into the shared Instelling structure and writes each
' value to an ini file through INI_file.Schrijven. On load, the settings are read using
' IniFileNaam, and the path returned in Instelling.Bestand is kept in IniFileBestandsNaam, which
' every later write uses. Load therefore has to run before any save. The OK button saves and then
' closes the form. VulcboTextfile fills the text-file combo with matching files from the current
' directory and shows the stored choice.
Imports System.IO
Partial Public Class frmInstellingenWijzigen
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The save runs before Close, so all values are written before the form goes away; this
    ''' handler has no path that closes without saving.
    ''' </summary>
    Private Sub cmdOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdOK.Click
        ' Opslaan van de wijzigingen
        ' --------------------------
        Call InstellingBewaren()

        Me.Close()
    End Sub
    ''' <summary>
    ''' Each setting is first stored in Instelling and then written from that field, so the
    ''' structure and the ini file end up holding the same value.
    ''' </summary>
    Public Sub InstellingBewaren()
        Dim Aantal As Integer

        ' Toelichting:
        ' ------------
        ' Deze procedure leest de data in uit de detailinvoer en bewaart deze in
        '  - de datastructuur 'Instellingen'
        '  - de inifile


        ' GENERAL
        ' -------
        ' RBStandardTechnicalProjectionsAmerican
        ' RBStandardTechnicalProjectionsEuropean
        If Me.optStandardTechnicalProjectionAmerikaans.Checked Then
            ' If neither projection option is checked, the previous value in Instelling is kept
            ' and written again unchanged.
            Instelling.StandardTechnicalProjection = "A"
        End If
        If Me.optStandardTechnicalProjectionEuropees.Checked Then
            Instelling.StandardTechnicalProjection = "E"
        End If
        INI_file.Schrijven(Me.IniFileBestandsNaam, "GENERAL", "Standard Technical Projection", Instelling.StandardTechnicalProjection)

        ' RBInitialNonTechnicalViewSettingsIsometric
        ' RBInitialNonTechnicalViewSettingsPerspective
        ' CHBInitialNonTechnicalViewSettingsHiddenLines
        ' CHBInitialNonTechnicalViewSettingsColored
        Dim NonTechnicalViewSettings As String = ""
        If Me.optInitialNonTechnicalViewSettingsIsometrisch.Checked Then
            NonTechnicalViewSettings = "I"
        End If
        If Me.optInitialNonTechnicalViewSettingsPerspectief.Checked Then
            NonTechnicalViewSettings = "P"
        End If
        If Me.chkInitialNonTechnicalViewSettingsHiddenLines.Checked Then
            NonTechnicalViewSettings = NonTechnicalViewSettings + "H"
        End If
        If Me.chkInitialNonTechnicalViewSettingsIngekleurd.Checked Then
            NonTechnicalViewSettings = NonTechnicalViewSettings + "C"
        End If
        Instelling.InitialNonTechnicalViewSettings = NonTechnicalViewSettings

        INI_file.Schrijven(Me.IniFileBestandsNaam, "GENERAL", "Initial Non-Technical View Settings", Instelling.InitialNonTechnicalViewSettings)

        ' RBInitialTechnicalViewSettingsAmerican
        ' RBInitialTechnicalViewSettingsEuropean
        ' RBInitialTechnicalViewSettings3Views
        ' RBInitialTechnicalViewSettings6Views
        ' CHBInitialTechnicalViewSettingsColored
        ' CHBInitialTechnicalViewSettingsNames
        Dim TechnicalViewsSettings As String = ""
        ' The same scheme applies here, in the order A/E, then 3/6, then C, then N; for example,
        ' European with 6 views and names gives "E6N".
        If Me.optInitialTechnicalViewSettingsAmerikaans.Checked Then
            TechnicalViewsSettings = "A"
        End If
        If Me.optInitialTechnicalViewSettingsEuropees.Checked Then
            TechnicalViewsSettings = "E"
        End If
        ' The view-count letters are appended, not assigned, so they always follow the projection
        ' letter.
        If Me.optInitialTechnicalViewSettings3Aanzichten.Checked Then
            TechnicalViewsSettings = TechnicalViewsSettings + "3"
        End If
        If Me.optInitialTechnicalViewSettings6Aanzichten.Checked Then
            TechnicalViewsSettings = TechnicalViewsSettings + "6"
        End If
        If Me.chkInitialTechnicalViewSettingsKleuren.Checked Then
            TechnicalViewsSettings = TechnicalViewsSettings + "C"
        End If
        If Me.chkInitialTechnicalViewSettingsNamen.Checked Then
            TechnicalViewsSettings = TechnicalViewsSettings + "N"
        End If
        Instelling.InitialTechnicalViewsSettings = TechnicalViewsSettings
        INI_file.Schrijven(Me.IniFileBestandsNaam, "GENERAL", "Initial Technical Views Settings", Instelling.InitialTechnicalViewsSettings)

        ' CHBUsePastelColors
        Call YesNo(Me.chkUsePastelColors.Checked, Instelling.UsePastelColors)
        ' The write uses the Instelling field that was passed to YesNo, so it must come after that
        ' call.
        INI_file.Schrijven(Me.IniFileBestandsNaam, "GENERAL", "Use Pastel Colors", Instelling.UsePastelColors)

        ' CHBRotateOnExcercise
        Call YesNo(Me.chkRotateOnExcercise.Checked, Instelling.RotateOnExcercise)
        INI_file.Schrijven(Me.IniFileBestandsNaam, "GENERAL", "Rotate On Excercise", Instelling.RotateOnExcercise)

        ' CHBHiddenLinesInSection
        Call YesNo(Me.chkHiddenLinesInSection.Checked, Instelling.HiddenLinesInSection)
        INI_file.Schrijven(Me.IniFileBestandsNaam, "GENERAL", "Hidden Lines In Section", Instelling.HiddenLinesInSection)

        ' CHBKeepMainWindowMaximized
        Call YesNo(Me.chkKeepMainWindowMaximized.Checked, Instelling.KeepMainWindowMaximized)
        INI_file.Schrijven(Me.IniFileBestandsNaam, "GENERAL", "Keep Main Window Maximized", Instelling.KeepMainWindowMaximized)

        ' CHBMonopolizeSystem
        Call YesNo(Me.chkMonopolizeSystem.Checked, Instelling.MonopolizeSystem)
        INI_file.Schrijven(Me.IniFileBestandsNaam, "GENERAL", "Monopolize System", Instelling.MonopolizeSystem)

        ' NEW STUDENTS
        ' ------------
        ' CHBAllowStudentsToCreateNewFiles
        ' CHBGuidanceCanBeRestarted
        ' CHBGuidanceCanBeSwitchedOnOrOff
        ' CHBGuidanceIsOnInitially
        ' CHBTestResultsAreStored
        Call YesNo(Me.chkAllowStudentsToCreateNewFiles.Checked, Instelling.AllowStudentsToCreateNewFiles)
        ' All five student options are converted first and then written below in the same order
        ' under the NEW STUDENTS section.
        Call YesNo(Me.chkGuidanceCanBeRestarted.Checked, Instelling.GuidanceCanBeRestarted)
        Call YesNo(Me.chkGuidanceCanBeSwitchedOnOrOff.Checked, Instelling.GuidanceCanBeSwitchedOnOrOff)
        Call YesNo(Me.chkGuidanceIsOnInitially.Checked, Instelling.GuidanceIsOnInitially)
        Call YesNo(Me.chkTestResultsAreStored.Checked, Instelling.TestResultsAreStored)

        INI_file.Schrijven(Me.IniFileBestandsNaam, "NEW STUDENTS", "Allow Students to Create New Files", Instelling.AllowStudentsToCreateNewFiles)
        INI_file.Schrijven(Me.IniFileBestandsNaam, "NEW STUDENTS", "Guidance can be restarted", Instelling.GuidanceCanBeRestarted)
        INI_file.Schrijven(Me.IniFileBestandsNaam, "NEW STUDENTS", "Guidance can be switched on or off", Instelling.GuidanceCanBeSwitchedOnOrOff)
        INI_file.Schrijven(Me.IniFileBestandsNaam, "NEW STUDENTS", "Guidance is on initially", Instelling.GuidanceIsOnInitially)
        INI_file.Schrijven(Me.IniFileBestandsNaam, "NEW STUDENTS", "Test results are stored", Instelling.TestResultsAreStored)

        ' CBBTextFile
        Instelling.TextFile = Me.cboTextFile.Text
        ' The text and guidance file names go to the GENERAL section even though they are handled
        ' after the student options; only the section name decides where they land.
        INI_file.Schrijven(Me.IniFileBestandsNaam, "GENERAL", "Text File", Instelling.TextFile)

        ' CBBGuidanceFile
        Instelling.GuidanceFile = Me.cboGuidanceFile.Text
        INI_file.Schrijven(Me.IniFileBestandsNaam, "GENERAL", "Guidance File", Instelling.GuidanceFile)

        ' OBJECT FILES
        ' -------------
        ' CLBObjectFiles
        Aantal = 0
        ' The list is emptied so that afterwards it holds only the items checked now, in
        ' CheckedItems order.
        Instelling.ObjectFile.Clear()
        Dim Objectfile As Object
        Dim i As Integer
        For Each Objectfile In Me.chkListBoxObjecten.CheckedItems
            Aantal = Aantal + 1
            ' Keys are numbered consecutively from File1, so three checked items are written as
            ' File1, File2 and File3.
            INI_file.Schrijven(Me.IniFileBestandsNaam, "OBJECT FILES", "File" + CStr(Aantal), CStr(Objectfile))
            Instelling.ObjectFile.Add(CStr(Objectfile))
        Next
        ' This removes the keys left over from an earlier, longer selection; with three items,
        ' File4 through File100 are deleted. When 100 or more items are checked, the loop does not
        ' run, and keys above File100 are never removed here.
        For i = (Aantal + 1) To 100
            INI_file.Verwijderen(Me.IniFileBestandsNaam, "OBJECT FILES", "File" + CStr(i))
        Next

    End Sub

    Private Sub frmInstellingenWijzigen_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Writes go to the path in Instelling.Bestand, which can differ from IniFileNaam, so that
        ' path is kept for InstellingBewaren.
        Instelling = Inlezen.Instellingen(Me.IniFileNaam)
        Me.IniFileBestandsNaam = Instelling.Bestand
        Call Toondialoogbox()
    End Sub
    Sub VulcboTextfile()
        ' Toelichting:
        ' ------------
        ' Deze procedure schrijft de dataitems naar het detailscherm.

        Dim path As String = System.IO.Path.GetFullPath(".")
        ' Only files named WinCard*.txt directly in the process's current directory are found, and
        ' they come back as full paths.
        Dim files As Collections.ObjectModel.ReadOnlyCollection(Of String) = My.Computer.FileSystem.GetFiles(path, FileIO.SearchOption.SearchTopLevelOnly, "WinCard*.txt")
        Dim name As String
        Me.cboTextFile.Items.Clear()
        For Each name In files
            ' Only the bare file name is listed, matching the form in which TextFile is stored and
            ' written.
            name = System.IO.Path.GetFileName(name)
            Me.cboTextFile.Items.Add(name)
        Next name
        ' The stored name is set after the list is rebuilt, so the current choice is still shown.
        Me.cboTextFile.Text = Instelling.TextFile
    End Sub
End Class
