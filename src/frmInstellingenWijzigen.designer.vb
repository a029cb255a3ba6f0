Partial Class frmInstellingenWijzigen
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmInstellingenWijzigen))
        Me.cmdOK = New System.Windows.Forms.Button()
        Me.cmdAnnuleer = New System.Windows.Forms.Button()
        Me.cmdReset = New System.Windows.Forms.Button()
        Me.cmdTest = New System.Windows.Forms.Button()
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.TabPageAlgemeneInstellingen = New System.Windows.Forms.TabPage()
        Me.GroupBoxGeneral = New System.Windows.Forms.GroupBox()
        Me.chkHiddenLinesInSection = New System.Windows.Forms.CheckBox()
        Me.chkRotateOnExcercise = New System.Windows.Forms.CheckBox()
        Me.optStandardTechnicalProjectionEuropees = New System.Windows.Forms.RadioButton()
        Me.optStandardTechnicalProjectionAmerikaans = New System.Windows.Forms.RadioButton()
        Me.Panel8 = New System.Windows.Forms.Panel()
        Me.GroupBoxWeergaveRuimtelijkFiguurBijOefening = New System.Windows.Forms.GroupBox()
        Me.chkTestResultsAreStored = New System.Windows.Forms.CheckBox()
        Me.chkAllowStudentsToCreateNewFiles = New System.Windows.Forms.CheckBox()
        Me.GroupBoxWeergaveWerkblad3D = New System.Windows.Forms.GroupBox()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.optInitialTechnicalViewSettings6Aanzichten = New System.Windows.Forms.RadioButton()
        Me.optInitialTechnicalViewSettings3Aanzichten = New System.Windows.Forms.RadioButton()
        Me.lblAantalAanzichten = New System.Windows.Forms.Label()
        Me.chkInitialTechnicalViewSettingsNamen = New System.Windows.Forms.CheckBox()
        Me.chkInitialTechnicalViewSettingsKleuren = New System.Windows.Forms.CheckBox()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.optInitialTechnicalViewSettingsGeen = New System.Windows.Forms.RadioButton()
        Me.optInitialTechnicalViewSettingsEuropees = New System.Windows.Forms.RadioButton()
        Me.optInitialTechnicalViewSettingsAmerikaans = New System.Windows.Forms.RadioButton()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.chkInitialNonTechnicalViewSettingsHiddenLines = New System.Windows.Forms.CheckBox()
        Me.chkInitialNonTechnicalViewSettingsIngekleurd = New System.Windows.Forms.CheckBox()
        Me.Panel4 = New System.Windows.Forms.Panel()
        Me.optInitialNonTechnicalViewSettingsGeen = New System.Windows.Forms.RadioButton()
        Me.optInitialNonTechnicalViewSettingsPerspectief = New System.Windows.Forms.RadioButton()
        Me.optInitialNonTechnicalViewSettingsIsometrisch = New System.Windows.Forms.RadioButton()
        Me.GroupBoxVenster = New System.Windows.Forms.GroupBox()
        Me.chkUsePastelColors = New System.Windows.Forms.CheckBox()
        Me.chkMonopolizeSystem = New System.Windows.Forms.CheckBox()
        Me.chkKeepMainWindowMaximized = New System.Windows.Forms.CheckBox()
        Me.GroupBoxNewStudents = New System.Windows.Forms.GroupBox()
        Me.chkGuidanceIsOnInitially = New System.Windows.Forms.CheckBox()
        Me.chkGuidanceCanBeSwitchedOnOrOff = New System.Windows.Forms.CheckBox()
        Me.chkGuidanceCanBeRestarted = New System.Windows.Forms.CheckBox()
        Me.TabPageTeksten = New System.Windows.Forms.TabPage()
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel()
        Me.Panel5 = New System.Windows.Forms.Panel()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.cboTextFile = New System.Windows.Forms.ComboBox()
        Me.lblTextFile = New System.Windows.Forms.Label()
        Me.Panel14 = New System.Windows.Forms.Panel()
        Me.GroupBox5 = New System.Windows.Forms.GroupBox()
        Me.SplitContainer1 = New System.Windows.Forms.SplitContainer()
        Me.Panel13 = New System.Windows.Forms.Panel()
        Me.TextBoxTekstenTekstFileOrgineel = New System.Windows.Forms.TextBox()
        Me.ToolStrip2 = New System.Windows.Forms.ToolStrip()
        Me.lblAantalOrigineel = New System.Windows.Forms.ToolStripLabel()
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator()
        Me.lblOrgineleFile = New System.Windows.Forms.ToolStripLabel()
        Me.ListBoxSleutelsTekstFileOrigineel = New System.Windows.Forms.ListBox()
        Me.Panel10 = New System.Windows.Forms.Panel()
        Me.ListBoxSleutelsTekstFileGewijzigd = New System.Windows.Forms.ListBox()
        Me.TextBoxTekstenTekstFileGewijzigd = New System.Windows.Forms.TextBox()
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip()
        Me.cmdTekstBestandNieuw = New System.Windows.Forms.ToolStripButton()
        Me.cmdTekstBestandKiesBestand = New System.Windows.Forms.ToolStripButton()
        Me.cmdTekstBestandBewaren = New System.Windows.Forms.ToolStripButton()
        Me.toolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.cmdTekstbestandSynchroniceren = New System.Windows.Forms.ToolStripButton()
        Me.toolStripSeparator = New System.Windows.Forms.ToolStripSeparator()
        Me.lblAantalTeVertalen = New System.Windows.Forms.ToolStripLabel()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.lblTeVertalenFile = New System.Windows.Forms.ToolStripLabel()
        Me.TabPageSturing = New System.Windows.Forms.TabPage()
        Me.TableLayoutPanel2 = New System.Windows.Forms.TableLayoutPanel()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.GroupBox4 = New System.Windows.Forms.GroupBox()
        Me.cboGuidanceFile = New System.Windows.Forms.ComboBox()
        Me.lblStruringFile = New System.Windows.Forms.Label()
        Me.Panel11 = New System.Windows.Forms.Panel()
        Me.TextBoxSturing = New System.Windows.Forms.TextBox()
        Me.ToolStrip4 = New System.Windows.Forms.ToolStrip()
        Me.TabPageObjecten = New System.Windows.Forms.TabPage()
        Me.TableLayoutPanel3 = New System.Windows.Forms.TableLayoutPanel()
        Me.Panel7 = New System.Windows.Forms.Panel()
        Me.chkListBoxObjecten = New System.Windows.Forms.CheckedListBox()
        Me.Panel6 = New System.Windows.Forms.Panel()
        Me.ToolStrip5 = New System.Windows.Forms.ToolStrip()
        Me.cboObjecten = New System.Windows.Forms.ToolStripComboBox()
        Me.cmdCompileObjectenFile = New System.Windows.Forms.ToolStripButton()
        Me.TextBoxObject = New System.Windows.Forms.TextBox()
        Me.TabPageGeavanceerdeInstellingen = New System.Windows.Forms.TabPage()
        Me.SplitContainer2 = New System.Windows.Forms.SplitContainer()
        Me.Panel9 = New System.Windows.Forms.Panel()
        Me.TextBoxIniFile = New System.Windows.Forms.TextBox()
        Me.ToolStrip3 = New System.Windows.Forms.ToolStrip()
        Me.cmdOpslaanIniFile = New System.Windows.Forms.ToolStripButton()
        Me.toolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator()
        Me.toolStripSeparator5 = New System.Windows.Forms.ToolStripSeparator()
        Me.cmdVerversIniFile = New System.Windows.Forms.ToolStripButton()
        Me.Panel12 = New System.Windows.Forms.Panel()
        Me.cmdUitlegIniFile = New System.Windows.Forms.Button()
        Me.cmdOpenDirectoryResultaten = New System.Windows.Forms.Button()
        Me.cmdOpenDirectoryWinCARD = New System.Windows.Forms.Button()
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog()
        Me.SaveFileDialog1 = New System.Windows.Forms.SaveFileDialog()
        Me.cmdBewaren = New System.Windows.Forms.Button()
        Me.TabControl1.SuspendLayout()
        Me.TabPageAlgemeneInstellingen.SuspendLayout()
        Me.GroupBoxGeneral.SuspendLayout()
        Me.Panel8.SuspendLayout()
        Me.GroupBoxWeergaveRuimtelijkFiguurBijOefening.SuspendLayout()
        Me.GroupBoxWeergaveWerkblad3D.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.Panel4.SuspendLayout()
        Me.GroupBoxVenster.SuspendLayout()
        Me.GroupBoxNewStudents.SuspendLayout()
        Me.TabPageTeksten.SuspendLayout()
        Me.TableLayoutPanel1.SuspendLayout()
        Me.Panel5.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox5.SuspendLayout()
        Me.SplitContainer1.Panel1.SuspendLayout()
        Me.SplitContainer1.Panel2.SuspendLayout()
        Me.SplitContainer1.SuspendLayout()
        Me.Panel13.SuspendLayout()
        Me.ToolStrip2.SuspendLayout()
        Me.Panel10.SuspendLayout()
        Me.ToolStrip1.SuspendLayout()
        Me.TabPageSturing.SuspendLayout()
        Me.TableLayoutPanel2.SuspendLayout()
        Me.Panel3.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        Me.Panel11.SuspendLayout()
        Me.TabPageObjecten.SuspendLayout()
        Me.TableLayoutPanel3.SuspendLayout()
        Me.Panel7.SuspendLayout()
        Me.Panel6.SuspendLayout()
        Me.ToolStrip5.SuspendLayout()
        Me.TabPageGeavanceerdeInstellingen.SuspendLayout()
        Me.SplitContainer2.Panel1.SuspendLayout()
        Me.SplitContainer2.Panel2.SuspendLayout()
        Me.SplitContainer2.SuspendLayout()
        Me.Panel9.SuspendLayout()
        Me.ToolStrip3.SuspendLayout()
        Me.Panel12.SuspendLayout()
        Me.SuspendLayout()
        '
        'cmdOK
        '
        Me.cmdOK.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdOK.Location = New System.Drawing.Point(457, 479)
        Me.cmdOK.Name = "cmdOK"
        Me.cmdOK.Size = New System.Drawing.Size(153, 23)
        Me.cmdOK.TabIndex = 1
        Me.cmdOK.Text = "Bewaren en venster sluiten"
        Me.cmdOK.UseVisualStyleBackColor = True
        '
        'cmdAnnuleer
        '
        Me.cmdAnnuleer.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdAnnuleer.Location = New System.Drawing.Point(697, 479)
        Me.cmdAnnuleer.Name = "cmdAnnuleer"
        Me.cmdAnnuleer.Size = New System.Drawing.Size(75, 23)
        Me.cmdAnnuleer.TabIndex = 2
        Me.cmdAnnuleer.Text = "Annuleer"
        Me.cmdAnnuleer.UseVisualStyleBackColor = True
        '
        'cmdReset
        '
        Me.cmdReset.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdReset.Location = New System.Drawing.Point(616, 479)
        Me.cmdReset.Name = "cmdReset"
        Me.cmdReset.Size = New System.Drawing.Size(75, 23)
        Me.cmdReset.TabIndex = 5
        Me.cmdReset.Text = "Reset"
        Me.cmdReset.UseVisualStyleBackColor = True
        '
        'cmdTest
        '
        Me.cmdTest.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdTest.Location = New System.Drawing.Point(330, 479)
        Me.cmdTest.Name = "cmdTest"
        Me.cmdTest.Size = New System.Drawing.Size(121, 23)
        Me.cmdTest.TabIndex = 11
        Me.cmdTest.Text = "Bewaren en Testen"
        Me.cmdTest.UseVisualStyleBackColor = True
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.TabPageAlgemeneInstellingen)
        Me.TabControl1.Controls.Add(Me.TabPageTeksten)
        Me.TabControl1.Controls.Add(Me.TabPageSturing)
        Me.TabControl1.Controls.Add(Me.TabPageObjecten)
        Me.TabControl1.Controls.Add(Me.TabPageGeavanceerdeInstellingen)
        Me.TabControl1.Dock = System.Windows.Forms.DockStyle.Top
        Me.TabControl1.Location = New System.Drawing.Point(0, 0)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(784, 459)
        Me.TabControl1.TabIndex = 14
        '
        'TabPageAlgemeneInstellingen
        '
        Me.TabPageAlgemeneInstellingen.BackColor = System.Drawing.SystemColors.GradientInactiveCaption
        Me.TabPageAlgemeneInstellingen.Controls.Add(Me.GroupBoxGeneral)
        Me.TabPageAlgemeneInstellingen.Controls.Add(Me.Panel8)
        Me.TabPageAlgemeneInstellingen.Location = New System.Drawing.Point(4, 22)
        Me.TabPageAlgemeneInstellingen.Name = "TabPageAlgemeneInstellingen"
        Me.TabPageAlgemeneInstellingen.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPageAlgemeneInstellingen.Size = New System.Drawing.Size(776, 433)
        Me.TabPageAlgemeneInstellingen.TabIndex = 0
        Me.TabPageAlgemeneInstellingen.Text = "Algemene instellingen"
        Me.TabPageAlgemeneInstellingen.UseVisualStyleBackColor = True
        '
        'GroupBoxGeneral
        '
        Me.GroupBoxGeneral.Controls.Add(Me.chkHiddenLinesInSection)
        Me.GroupBoxGeneral.Controls.Add(Me.chkRotateOnExcercise)
        Me.GroupBoxGeneral.Controls.Add(Me.optStandardTechnicalProjectionEuropees)
        Me.GroupBoxGeneral.Controls.Add(Me.optStandardTechnicalProjectionAmerikaans)
        Me.GroupBoxGeneral.Location = New System.Drawing.Point(8, 6)
        Me.GroupBoxGeneral.Name = "GroupBoxGeneral"
        Me.GroupBoxGeneral.Size = New System.Drawing.Size(390, 95)
        Me.GroupBoxGeneral.TabIndex = 14
        Me.GroupBoxGeneral.TabStop = False
        Me.GroupBoxGeneral.Text = "Oefeningen en toetsen"
        '
        'chkHiddenLinesInSection
        '
        Me.chkHiddenLinesInSection.AutoSize = True
        Me.chkHiddenLinesInSection.Location = New System.Drawing.Point(6, 64)
        Me.chkHiddenLinesInSection.Name = "chkHiddenLinesInSection"
        Me.chkHiddenLinesInSection.Size = New System.Drawing.Size(236, 17)
        Me.chkHiddenLinesInSection.TabIndex = 0
        Me.chkHiddenLinesInSection.Text = "Verborgen lijnen in doorsneden zijn verplicht."
        Me.chkHiddenLinesInSection.UseVisualStyleBackColor = True
        '
        'chkRotateOnExcercise
        '
        Me.chkRotateOnExcercise.AutoSize = True
        Me.chkRotateOnExcercise.Location = New System.Drawing.Point(6, 41)
        Me.chkRotateOnExcercise.Name = "chkRotateOnExcercise"
        Me.chkRotateOnExcercise.Size = New System.Drawing.Size(335, 17)
        Me.chkRotateOnExcercise.TabIndex = 1
        Me.chkRotateOnExcercise.Text = "Isometrische projectie draait bij de start van een oefening of toets."
        Me.chkRotateOnExcercise.UseVisualStyleBackColor = True
        '
        'optStandardTechnicalProjectionEuropees
        '
        Me.optStandardTechnicalProjectionEuropees.AutoSize = True
        Me.optStandardTechnicalProjectionEuropees.Location = New System.Drawing.Point(146, 20)
        Me.optStandardTechnicalProjectionEuropees.Name = "optStandardTechnicalProjectionEuropees"
        Me.optStandardTechnicalProjectionEuropees.Size = New System.Drawing.Size(113, 17)
        Me.optStandardTechnicalProjectionEuropees.TabIndex = 1
        Me.optStandardTechnicalProjectionEuropees.Text = "Europese projectie"
        Me.optStandardTechnicalProjectionEuropees.UseVisualStyleBackColor = True
        '
        'optStandardTechnicalProjectionAmerikaans
        '
        Me.optStandardTechnicalProjectionAmerikaans.AutoSize = True
        Me.optStandardTechnicalProjectionAmerikaans.Checked = True
        Me.optStandardTechnicalProjectionAmerikaans.Location = New System.Drawing.Point(7, 20)
        Me.optStandardTechnicalProjectionAmerikaans.Name = "optStandardTechnicalProjectionAmerikaans"
        Me.optStandardTechnicalProjectionAmerikaans.Size = New System.Drawing.Size(123, 17)
        Me.optStandardTechnicalProjectionAmerikaans.TabIndex = 0
        Me.optStandardTechnicalProjectionAmerikaans.TabStop = True
        Me.optStandardTechnicalProjectionAmerikaans.Text = "Amerikaans projectie"
        Me.optStandardTechnicalProjectionAmerikaans.UseVisualStyleBackColor = True
        '
        'Panel8
        '
        Me.Panel8.BackColor = System.Drawing.SystemColors.GradientInactiveCaption
        Me.Panel8.Controls.Add(Me.GroupBoxWeergaveRuimtelijkFiguurBijOefening)
        Me.Panel8.Controls.Add(Me.GroupBoxWeergaveWerkblad3D)
        Me.Panel8.Controls.Add(Me.GroupBox1)
        Me.Panel8.Controls.Add(Me.GroupBoxVenster)
        Me.Panel8.Controls.Add(Me.GroupBoxNewStudents)
        Me.Panel8.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel8.Location = New System.Drawing.Point(3, 3)
        Me.Panel8.Name = "Panel8"
        Me.Panel8.Size = New System.Drawing.Size(770, 427)
        Me.Panel8.TabIndex = 22
        '
        'GroupBoxWeergaveRuimtelijkFiguurBijOefening
        '
        Me.GroupBoxWeergaveRuimtelijkFiguurBijOefening.Controls.Add(Me.chkTestResultsAreStored)
        Me.GroupBoxWeergaveRuimtelijkFiguurBijOefening.Controls.Add(Me.chkAllowStudentsToCreateNewFiles)
        Me.GroupBoxWeergaveRuimtelijkFiguurBijOefening.Location = New System.Drawing.Point(414, 104)
        Me.GroupBoxWeergaveRuimtelijkFiguurBijOefening.Name = "GroupBoxWeergaveRuimtelijkFiguurBijOefening"
        Me.GroupBoxWeergaveRuimtelijkFiguurBijOefening.Size = New System.Drawing.Size(344, 68)
        Me.GroupBoxWeergaveRuimtelijkFiguurBijOefening.TabIndex = 17
        Me.GroupBoxWeergaveRuimtelijkFiguurBijOefening.TabStop = False
        Me.GroupBoxWeergaveRuimtelijkFiguurBijOefening.Text = "Resultaten"
        '
        'chkTestResultsAreStored
        '
        Me.chkTestResultsAreStored.AutoSize = True
        Me.chkTestResultsAreStored.Location = New System.Drawing.Point(11, 20)
        Me.chkTestResultsAreStored.Name = "chkTestResultsAreStored"
        Me.chkTestResultsAreStored.Size = New System.Drawing.Size(188, 17)
        Me.chkTestResultsAreStored.TabIndex = 4
        Me.chkTestResultsAreStored.Text = "De resultaten worden opgeslagen."
        Me.chkTestResultsAreStored.UseVisualStyleBackColor = True
        '
        'chkAllowStudentsToCreateNewFiles
        '
        Me.chkAllowStudentsToCreateNewFiles.AutoSize = True
        Me.chkAllowStudentsToCreateNewFiles.Location = New System.Drawing.Point(11, 41)
        Me.chkAllowStudentsToCreateNewFiles.Name = "chkAllowStudentsToCreateNewFiles"
        Me.chkAllowStudentsToCreateNewFiles.Size = New System.Drawing.Size(307, 17)
        Me.chkAllowStudentsToCreateNewFiles.TabIndex = 0
        Me.chkAllowStudentsToCreateNewFiles.Text = "Sta toe dat nieuwe studenten aangemaakt kunnen worden."
        Me.chkAllowStudentsToCreateNewFiles.UseVisualStyleBackColor = True
        '
        'GroupBoxWeergaveWerkblad3D
        '
        Me.GroupBoxWeergaveWerkblad3D.Controls.Add(Me.Panel2)
        Me.GroupBoxWeergaveWerkblad3D.Controls.Add(Me.lblAantalAanzichten)
        Me.GroupBoxWeergaveWerkblad3D.Controls.Add(Me.chkInitialTechnicalViewSettingsNamen)
        Me.GroupBoxWeergaveWerkblad3D.Controls.Add(Me.chkInitialTechnicalViewSettingsKleuren)
        Me.GroupBoxWeergaveWerkblad3D.Controls.Add(Me.Panel1)
        Me.GroupBoxWeergaveWerkblad3D.Location = New System.Drawing.Point(173, 237)
        Me.GroupBoxWeergaveWerkblad3D.Name = "GroupBoxWeergaveWerkblad3D"
        Me.GroupBoxWeergaveWerkblad3D.Size = New System.Drawing.Size(222, 174)
        Me.GroupBoxWeergaveWerkblad3D.TabIndex = 16
        Me.GroupBoxWeergaveWerkblad3D.TabStop = False
        Me.GroupBoxWeergaveWerkblad3D.Text = "Werkblad Rechte Projectie"
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.optInitialTechnicalViewSettings6Aanzichten)
        Me.Panel2.Controls.Add(Me.optInitialTechnicalViewSettings3Aanzichten)
        Me.Panel2.Location = New System.Drawing.Point(105, 96)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(86, 28)
        Me.Panel2.TabIndex = 1
        '
        'optInitialTechnicalViewSettings6Aanzichten
        '
        Me.optInitialTechnicalViewSettings6Aanzichten.AutoSize = True
        Me.optInitialTechnicalViewSettings6Aanzichten.Location = New System.Drawing.Point(48, 5)
        Me.optInitialTechnicalViewSettings6Aanzichten.Name = "optInitialTechnicalViewSettings6Aanzichten"
        Me.optInitialTechnicalViewSettings6Aanzichten.Size = New System.Drawing.Size(31, 17)
        Me.optInitialTechnicalViewSettings6Aanzichten.TabIndex = 1
        Me.optInitialTechnicalViewSettings6Aanzichten.TabStop = True
        Me.optInitialTechnicalViewSettings6Aanzichten.Text = "6"
        Me.optInitialTechnicalViewSettings6Aanzichten.UseVisualStyleBackColor = True
        '
        'optInitialTechnicalViewSettings3Aanzichten
        '
        Me.optInitialTechnicalViewSettings3Aanzichten.AutoSize = True
        Me.optInitialTechnicalViewSettings3Aanzichten.Location = New System.Drawing.Point(11, 5)
        Me.optInitialTechnicalViewSettings3Aanzichten.Name = "optInitialTechnicalViewSettings3Aanzichten"
        Me.optInitialTechnicalViewSettings3Aanzichten.Size = New System.Drawing.Size(31, 17)
        Me.optInitialTechnicalViewSettings3Aanzichten.TabIndex = 0
        Me.optInitialTechnicalViewSettings3Aanzichten.TabStop = True
        Me.optInitialTechnicalViewSettings3Aanzichten.Text = "3"
        Me.optInitialTechnicalViewSettings3Aanzichten.UseVisualStyleBackColor = True
        '
        'lblAantalAanzichten
        '
        Me.lblAantalAanzichten.AutoSize = True
        Me.lblAantalAanzichten.Location = New System.Drawing.Point(6, 99)
        Me.lblAantalAanzichten.Name = "lblAantalAanzichten"
        Me.lblAantalAanzichten.Size = New System.Drawing.Size(93, 13)
        Me.lblAantalAanzichten.TabIndex = 4
        Me.lblAantalAanzichten.Text = "Aantal Aanzichten"
        '
        'chkInitialTechnicalViewSettingsNamen
        '
        Me.chkInitialTechnicalViewSettingsNamen.AutoSize = True
        Me.chkInitialTechnicalViewSettingsNamen.Location = New System.Drawing.Point(9, 145)
        Me.chkInitialTechnicalViewSettingsNamen.Name = "chkInitialTechnicalViewSettingsNamen"
        Me.chkInitialTechnicalViewSettingsNamen.Size = New System.Drawing.Size(115, 17)
        Me.chkInitialTechnicalViewSettingsNamen.TabIndex = 3
        Me.chkInitialTechnicalViewSettingsNamen.Text = "Aanzicht Indicaties"
        Me.chkInitialTechnicalViewSettingsNamen.UseVisualStyleBackColor = True
        '
        'chkInitialTechnicalViewSettingsKleuren
        '
        Me.chkInitialTechnicalViewSettingsKleuren.AutoSize = True
        Me.chkInitialTechnicalViewSettingsKleuren.Location = New System.Drawing.Point(9, 122)
        Me.chkInitialTechnicalViewSettingsKleuren.Name = "chkInitialTechnicalViewSettingsKleuren"
        Me.chkInitialTechnicalViewSettingsKleuren.Size = New System.Drawing.Size(50, 17)
        Me.chkInitialTechnicalViewSettingsKleuren.TabIndex = 2
        Me.chkInitialTechnicalViewSettingsKleuren.Text = "Kleur"
        Me.chkInitialTechnicalViewSettingsKleuren.UseVisualStyleBackColor = True
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.optInitialTechnicalViewSettingsGeen)
        Me.Panel1.Controls.Add(Me.optInitialTechnicalViewSettingsEuropees)
        Me.Panel1.Controls.Add(Me.optInitialTechnicalViewSettingsAmerikaans)
        Me.Panel1.Location = New System.Drawing.Point(9, 19)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(138, 70)
        Me.Panel1.TabIndex = 0
        '
        'optInitialTechnicalViewSettingsGeen
        '
        Me.optInitialTechnicalViewSettingsGeen.AutoSize = True
        Me.optInitialTechnicalViewSettingsGeen.Checked = True
        Me.optInitialTechnicalViewSettingsGeen.Location = New System.Drawing.Point(4, 47)
        Me.optInitialTechnicalViewSettingsGeen.Name = "optInitialTechnicalViewSettingsGeen"
        Me.optInitialTechnicalViewSettingsGeen.Size = New System.Drawing.Size(90, 17)
        Me.optInitialTechnicalViewSettingsGeen.TabIndex = 2
        Me.optInitialTechnicalViewSettingsGeen.TabStop = True
        Me.optInitialTechnicalViewSettingsGeen.Text = "Niet zichtbaar"
        Me.optInitialTechnicalViewSettingsGeen.UseVisualStyleBackColor = True
        '
        'optInitialTechnicalViewSettingsEuropees
        '
        Me.optInitialTechnicalViewSettingsEuropees.AutoSize = True
        Me.optInitialTechnicalViewSettingsEuropees.Location = New System.Drawing.Point(4, 24)
        Me.optInitialTechnicalViewSettingsEuropees.Name = "optInitialTechnicalViewSettingsEuropees"
        Me.optInitialTechnicalViewSettingsEuropees.Size = New System.Drawing.Size(115, 17)
        Me.optInitialTechnicalViewSettingsEuropees.TabIndex = 1
        Me.optInitialTechnicalViewSettingsEuropees.Text = "Europese Methode"
        Me.optInitialTechnicalViewSettingsEuropees.UseVisualStyleBackColor = True
        '
        'optInitialTechnicalViewSettingsAmerikaans
        '
        Me.optInitialTechnicalViewSettingsAmerikaans.AutoSize = True
        Me.optInitialTechnicalViewSettingsAmerikaans.Location = New System.Drawing.Point(4, 4)
        Me.optInitialTechnicalViewSettingsAmerikaans.Name = "optInitialTechnicalViewSettingsAmerikaans"
        Me.optInitialTechnicalViewSettingsAmerikaans.Size = New System.Drawing.Size(131, 17)
        Me.optInitialTechnicalViewSettingsAmerikaans.TabIndex = 0
        Me.optInitialTechnicalViewSettingsAmerikaans.Text = "Amerikaanse Methode"
        Me.optInitialTechnicalViewSettingsAmerikaans.UseVisualStyleBackColor = True
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.chkInitialNonTechnicalViewSettingsHiddenLines)
        Me.GroupBox1.Controls.Add(Me.chkInitialNonTechnicalViewSettingsIngekleurd)
        Me.GroupBox1.Controls.Add(Me.Panel4)
        Me.GroupBox1.Location = New System.Drawing.Point(12, 237)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(155, 174)
        Me.GroupBox1.TabIndex = 19
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Werkblad Scheve Projectie."
        '
        'chkInitialNonTechnicalViewSettingsHiddenLines
        '
        Me.chkInitialNonTechnicalViewSettingsHiddenLines.AutoSize = True
        Me.chkInitialNonTechnicalViewSettingsHiddenLines.Location = New System.Drawing.Point(12, 99)
        Me.chkInitialNonTechnicalViewSettingsHiddenLines.Name = "chkInitialNonTechnicalViewSettingsHiddenLines"
        Me.chkInitialNonTechnicalViewSettingsHiddenLines.Size = New System.Drawing.Size(102, 17)
        Me.chkInitialNonTechnicalViewSettingsHiddenLines.TabIndex = 3
        Me.chkInitialNonTechnicalViewSettingsHiddenLines.Text = "Verborgen lijnen"
        Me.chkInitialNonTechnicalViewSettingsHiddenLines.UseVisualStyleBackColor = True
        '
        'chkInitialNonTechnicalViewSettingsIngekleurd
        '
        Me.chkInitialNonTechnicalViewSettingsIngekleurd.AutoSize = True
        Me.chkInitialNonTechnicalViewSettingsIngekleurd.Location = New System.Drawing.Point(12, 122)
        Me.chkInitialNonTechnicalViewSettingsIngekleurd.Name = "chkInitialNonTechnicalViewSettingsIngekleurd"
        Me.chkInitialNonTechnicalViewSettingsIngekleurd.Size = New System.Drawing.Size(50, 17)
        Me.chkInitialNonTechnicalViewSettingsIngekleurd.TabIndex = 2
        Me.chkInitialNonTechnicalViewSettingsIngekleurd.Text = "Kleur"
        Me.chkInitialNonTechnicalViewSettingsIngekleurd.UseVisualStyleBackColor = True
        '
        'Panel4
        '
        Me.Panel4.Controls.Add(Me.optInitialNonTechnicalViewSettingsGeen)
        Me.Panel4.Controls.Add(Me.optInitialNonTechnicalViewSettingsPerspectief)
        Me.Panel4.Controls.Add(Me.optInitialNonTechnicalViewSettingsIsometrisch)
        Me.Panel4.Location = New System.Drawing.Point(7, 20)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(123, 69)
        Me.Panel4.TabIndex = 0
        '
        'optInitialNonTechnicalViewSettingsGeen
        '
        Me.optInitialNonTechnicalViewSettingsGeen.AutoSize = True
        Me.optInitialNonTechnicalViewSettingsGeen.Checked = True
        Me.optInitialNonTechnicalViewSettingsGeen.Location = New System.Drawing.Point(5, 46)
        Me.optInitialNonTechnicalViewSettingsGeen.Name = "optInitialNonTechnicalViewSettingsGeen"
        Me.optInitialNonTechnicalViewSettingsGeen.Size = New System.Drawing.Size(90, 17)
        Me.optInitialNonTechnicalViewSettingsGeen.TabIndex = 2
        Me.optInitialNonTechnicalViewSettingsGeen.TabStop = True
        Me.optInitialNonTechnicalViewSettingsGeen.Text = "Niet zichtbaar"
        Me.optInitialNonTechnicalViewSettingsGeen.UseVisualStyleBackColor = True
        '
        'optInitialNonTechnicalViewSettingsPerspectief
        '
        Me.optInitialNonTechnicalViewSettingsPerspectief.AutoSize = True
        Me.optInitialNonTechnicalViewSettingsPerspectief.Location = New System.Drawing.Point(5, 3)
        Me.optInitialNonTechnicalViewSettingsPerspectief.Name = "optInitialNonTechnicalViewSettingsPerspectief"
        Me.optInitialNonTechnicalViewSettingsPerspectief.Size = New System.Drawing.Size(78, 17)
        Me.optInitialNonTechnicalViewSettingsPerspectief.TabIndex = 1
        Me.optInitialNonTechnicalViewSettingsPerspectief.Text = "Perspectief"
        Me.optInitialNonTechnicalViewSettingsPerspectief.UseVisualStyleBackColor = True
        '
        'optInitialNonTechnicalViewSettingsIsometrisch
        '
        Me.optInitialNonTechnicalViewSettingsIsometrisch.AutoSize = True
        Me.optInitialNonTechnicalViewSettingsIsometrisch.Location = New System.Drawing.Point(5, 23)
        Me.optInitialNonTechnicalViewSettingsIsometrisch.Name = "optInitialNonTechnicalViewSettingsIsometrisch"
        Me.optInitialNonTechnicalViewSettingsIsometrisch.Size = New System.Drawing.Size(78, 17)
        Me.optInitialNonTechnicalViewSettingsIsometrisch.TabIndex = 0
        Me.optInitialNonTechnicalViewSettingsIsometrisch.Text = "Isometrisch"
        Me.optInitialNonTechnicalViewSettingsIsometrisch.UseVisualStyleBackColor = True
        '
        'GroupBoxVenster
        '
        Me.GroupBoxVenster.Controls.Add(Me.chkUsePastelColors)
        Me.GroupBoxVenster.Controls.Add(Me.chkMonopolizeSystem)
        Me.GroupBoxVenster.Controls.Add(Me.chkKeepMainWindowMaximized)
        Me.GroupBoxVenster.Location = New System.Drawing.Point(407, 237)
        Me.GroupBoxVenster.Name = "GroupBoxVenster"
        Me.GroupBoxVenster.Size = New System.Drawing.Size(344, 174)
        Me.GroupBoxVenster.TabIndex = 18
        Me.GroupBoxVenster.TabStop = False
        Me.GroupBoxVenster.Text = "Venster"
        '
        'chkUsePastelColors
        '
        Me.chkUsePastelColors.AutoSize = True
        Me.chkUsePastelColors.Location = New System.Drawing.Point(7, 67)
        Me.chkUsePastelColors.Name = "chkUsePastelColors"
        Me.chkUsePastelColors.Size = New System.Drawing.Size(129, 17)
        Me.chkUsePastelColors.TabIndex = 0
        Me.chkUsePastelColors.Text = "Gebruik pastelkleuren"
        Me.chkUsePastelColors.UseVisualStyleBackColor = True
        '
        'chkMonopolizeSystem
        '
        Me.chkMonopolizeSystem.AutoSize = True
        Me.chkMonopolizeSystem.Location = New System.Drawing.Point(7, 44)
        Me.chkMonopolizeSystem.Name = "chkMonopolizeSystem"
        Me.chkMonopolizeSystem.Size = New System.Drawing.Size(194, 17)
        Me.chkMonopolizeSystem.TabIndex = 1
        Me.chkMonopolizeSystem.Text = "Programma monopoliseert computer"
        Me.chkMonopolizeSystem.UseVisualStyleBackColor = True
        '
        'chkKeepMainWindowMaximized
        '
        Me.chkKeepMainWindowMaximized.AutoSize = True
        Me.chkKeepMainWindowMaximized.Location = New System.Drawing.Point(7, 20)
        Me.chkKeepMainWindowMaximized.Name = "chkKeepMainWindowMaximized"
        Me.chkKeepMainWindowMaximized.Size = New System.Drawing.Size(246, 17)
        Me.chkKeepMainWindowMaximized.TabIndex = 0
        Me.chkKeepMainWindowMaximized.Text = "Venster van het programma is gemaximaliseerd"
        Me.chkKeepMainWindowMaximized.UseVisualStyleBackColor = True
        '
        'GroupBoxNewStudents
        '
        Me.GroupBoxNewStudents.Controls.Add(Me.chkGuidanceIsOnInitially)
        Me.GroupBoxNewStudents.Controls.Add(Me.chkGuidanceCanBeSwitchedOnOrOff)
        Me.GroupBoxNewStudents.Controls.Add(Me.chkGuidanceCanBeRestarted)
        Me.GroupBoxNewStudents.Location = New System.Drawing.Point(414, 3)
        Me.GroupBoxNewStudents.Name = "GroupBoxNewStudents"
        Me.GroupBoxNewStudents.Size = New System.Drawing.Size(344, 95)
        Me.GroupBoxNewStudents.TabIndex = 15
        Me.GroupBoxNewStudents.TabStop = False
        Me.GroupBoxNewStudents.Text = "Sturing"
        '
        'chkGuidanceIsOnInitially
        '
        Me.chkGuidanceIsOnInitially.AutoSize = True
        Me.chkGuidanceIsOnInitially.Location = New System.Drawing.Point(6, 19)
        Me.chkGuidanceIsOnInitially.Name = "chkGuidanceIsOnInitially"
        Me.chkGuidanceIsOnInitially.Size = New System.Drawing.Size(141, 17)
        Me.chkGuidanceIsOnInitially.TabIndex = 3
        Me.chkGuidanceIsOnInitially.Text = "Sturing staat initieel aan."
        Me.chkGuidanceIsOnInitially.UseVisualStyleBackColor = True
        '
        'chkGuidanceCanBeSwitchedOnOrOff
        '
        Me.chkGuidanceCanBeSwitchedOnOrOff.AutoSize = True
        Me.chkGuidanceCanBeSwitchedOnOrOff.Location = New System.Drawing.Point(6, 42)
        Me.chkGuidanceCanBeSwitchedOnOrOff.Name = "chkGuidanceCanBeSwitchedOnOrOff"
        Me.chkGuidanceCanBeSwitchedOnOrOff.Size = New System.Drawing.Size(197, 17)
        Me.chkGuidanceCanBeSwitchedOnOrOff.TabIndex = 2
        Me.chkGuidanceCanBeSwitchedOnOrOff.Text = "Sturing kan aan of uit gezet worden."
        Me.chkGuidanceCanBeSwitchedOnOrOff.UseVisualStyleBackColor = True
        '
        'chkGuidanceCanBeRestarted
        '
        Me.chkGuidanceCanBeRestarted.AutoSize = True
        Me.chkGuidanceCanBeRestarted.Location = New System.Drawing.Point(6, 65)
        Me.chkGuidanceCanBeRestarted.Name = "chkGuidanceCanBeRestarted"
        Me.chkGuidanceCanBeRestarted.Size = New System.Drawing.Size(245, 17)
        Me.chkGuidanceCanBeRestarted.TabIndex = 1
        Me.chkGuidanceCanBeRestarted.Text = "Sturing kan worden aangezet vanaf het begin."
        Me.chkGuidanceCanBeRestarted.UseVisualStyleBackColor = True
        '
        'TabPageTeksten
        '
        Me.TabPageTeksten.BackColor = System.Drawing.Color.Transparent
        Me.TabPageTeksten.Controls.Add(Me.TableLayoutPanel1)
        Me.TabPageTeksten.Controls.Add(Me.GroupBox5)
        Me.TabPageTeksten.Location = New System.Drawing.Point(4, 22)
        Me.TabPageTeksten.Name = "TabPageTeksten"
        Me.TabPageTeksten.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPageTeksten.Size = New System.Drawing.Size(776, 433)
        Me.TabPageTeksten.TabIndex = 1
        Me.TabPageTeksten.Text = "Teksten"
        Me.TabPageTeksten.UseVisualStyleBackColor = True
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.BackColor = System.Drawing.Color.Transparent
        Me.TableLayoutPanel1.ColumnCount = 2
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.Controls.Add(Me.Panel5, 0, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.Panel14, 1, 0)
        Me.TableLayoutPanel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(3, 3)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 1
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(770, 81)
        Me.TableLayoutPanel1.TabIndex = 34
        '
        'Panel5
        '
        Me.Panel5.BackColor = System.Drawing.SystemColors.GradientInactiveCaption
        Me.Panel5.Controls.Add(Me.GroupBox2)
        Me.Panel5.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel5.Location = New System.Drawing.Point(3, 3)
        Me.Panel5.Name = "Panel5"
        Me.Panel5.Size = New System.Drawing.Size(379, 75)
        Me.Panel5.TabIndex = 34
        '
        'GroupBox2
        '
        Me.GroupBox2.BackColor = System.Drawing.Color.Transparent
        Me.GroupBox2.Controls.Add(Me.cboTextFile)
        Me.GroupBox2.Controls.Add(Me.lblTextFile)
        Me.GroupBox2.Location = New System.Drawing.Point(14, 3)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(353, 55)
        Me.GroupBox2.TabIndex = 33
        Me.GroupBox2.TabStop = False
        '
        'cboTextFile
        '
        Me.cboTextFile.FormattingEnabled = True
        Me.cboTextFile.Location = New System.Drawing.Point(146, 19)
        Me.cboTextFile.Name = "cboTextFile"
        Me.cboTextFile.Size = New System.Drawing.Size(183, 21)
        Me.cboTextFile.TabIndex = 0
        '
        'lblTextFile
        '
        Me.lblTextFile.AutoSize = True
        Me.lblTextFile.Location = New System.Drawing.Point(6, 27)
        Me.lblTextFile.Name = "lblTextFile"
        Me.lblTextFile.Size = New System.Drawing.Size(134, 13)
        Me.lblTextFile.TabIndex = 1
        Me.lblTextFile.Text = "Actief Tekstbestand of taal"
        '
        'Panel14
        '
        Me.Panel14.BackColor = System.Drawing.SystemColors.GradientInactiveCaption
        Me.Panel14.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel14.Location = New System.Drawing.Point(388, 3)
        Me.Panel14.Name = "Panel14"
        Me.Panel14.Size = New System.Drawing.Size(379, 75)
        Me.Panel14.TabIndex = 35
        '
        'GroupBox5
        '
        Me.GroupBox5.Controls.Add(Me.SplitContainer1)
        Me.GroupBox5.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.GroupBox5.Location = New System.Drawing.Point(3, 84)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.Size = New System.Drawing.Size(770, 346)
        Me.GroupBox5.TabIndex = 32
        Me.GroupBox5.TabStop = False
        Me.GroupBox5.Text = " "
        '
        'SplitContainer1
        '
        Me.SplitContainer1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainer1.Location = New System.Drawing.Point(3, 16)
        Me.SplitContainer1.Name = "SplitContainer1"
        '
        'SplitContainer1.Panel1
        '
        Me.SplitContainer1.Panel1.Controls.Add(Me.Panel13)
        '
        'SplitContainer1.Panel2
        '
        Me.SplitContainer1.Panel2.Controls.Add(Me.Panel10)
        Me.SplitContainer1.Size = New System.Drawing.Size(764, 327)
        Me.SplitContainer1.SplitterDistance = 380
        Me.SplitContainer1.TabIndex = 31
        '
        'Panel13
        '
        Me.Panel13.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel13.Controls.Add(Me.TextBoxTekstenTekstFileOrgineel)
        Me.Panel13.Controls.Add(Me.ToolStrip2)
        Me.Panel13.Controls.Add(Me.ListBoxSleutelsTekstFileOrigineel)
        Me.Panel13.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel13.Location = New System.Drawing.Point(0, 0)
        Me.Panel13.Name = "Panel13"
        Me.Panel13.Size = New System.Drawing.Size(380, 327)
        Me.Panel13.TabIndex = 27
        '
        'TextBoxTekstenTekstFileOrgineel
        '
        Me.TextBoxTekstenTekstFileOrgineel.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.TextBoxTekstenTekstFileOrgineel.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBoxTekstenTekstFileOrgineel.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.TextBoxTekstenTekstFileOrgineel.Location = New System.Drawing.Point(0, 98)
        Me.TextBoxTekstenTekstFileOrgineel.Multiline = True
        Me.TextBoxTekstenTekstFileOrgineel.Name = "TextBoxTekstenTekstFileOrgineel"
        Me.TextBoxTekstenTekstFileOrgineel.ReadOnly = True
        Me.TextBoxTekstenTekstFileOrgineel.Size = New System.Drawing.Size(376, 225)
        Me.TextBoxTekstenTekstFileOrgineel.TabIndex = 18
        Me.TextBoxTekstenTekstFileOrgineel.WordWrap = False
        '
        'ToolStrip2
        '
        Me.ToolStrip2.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.lblAantalOrigineel, Me.ToolStripSeparator3, Me.lblOrgineleFile})
        Me.ToolStrip2.Location = New System.Drawing.Point(0, 0)
        Me.ToolStrip2.Name = "ToolStrip2"
        Me.ToolStrip2.Size = New System.Drawing.Size(376, 25)
        Me.ToolStrip2.TabIndex = 26
        Me.ToolStrip2.Text = "ToolStrip2"
        '
        'lblAantalOrigineel
        '
        Me.lblAantalOrigineel.Name = "lblAantalOrigineel"
        Me.lblAantalOrigineel.Size = New System.Drawing.Size(13, 22)
        Me.lblAantalOrigineel.Text = "0"
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.ToolStripSeparator3.Size = New System.Drawing.Size(6, 25)
        '
        'lblOrgineleFile
        '
        Me.lblOrgineleFile.Name = "lblOrgineleFile"
        Me.lblOrgineleFile.Size = New System.Drawing.Size(74, 22)
        Me.lblOrgineleFile.Text = "Originele file"
        '
        'ListBoxSleutelsTekstFileOrigineel
        '
        Me.ListBoxSleutelsTekstFileOrigineel.AllowDrop = True
        Me.ListBoxSleutelsTekstFileOrigineel.BackColor = System.Drawing.SystemColors.MenuBar
        Me.ListBoxSleutelsTekstFileOrigineel.Enabled = False
        Me.ListBoxSleutelsTekstFileOrigineel.FormattingEnabled = True
        Me.ListBoxSleutelsTekstFileOrigineel.Location = New System.Drawing.Point(1, 28)
        Me.ListBoxSleutelsTekstFileOrigineel.Name = "ListBoxSleutelsTekstFileOrigineel"
        Me.ListBoxSleutelsTekstFileOrigineel.Size = New System.Drawing.Size(377, 69)
        Me.ListBoxSleutelsTekstFileOrigineel.TabIndex = 25
        '
        'Panel10
        '
        Me.Panel10.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel10.Controls.Add(Me.ListBoxSleutelsTekstFileGewijzigd)
        Me.Panel10.Controls.Add(Me.TextBoxTekstenTekstFileGewijzigd)
        Me.Panel10.Controls.Add(Me.ToolStrip1)
        Me.Panel10.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel10.Location = New System.Drawing.Point(0, 0)
        Me.Panel10.Name = "Panel10"
        Me.Panel10.Size = New System.Drawing.Size(380, 327)
        Me.Panel10.TabIndex = 31
        '
        'ListBoxSleutelsTekstFileGewijzigd
        '
        Me.ListBoxSleutelsTekstFileGewijzigd.AllowDrop = True
        Me.ListBoxSleutelsTekstFileGewijzigd.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ListBoxSleutelsTekstFileGewijzigd.Enabled = False
        Me.ListBoxSleutelsTekstFileGewijzigd.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.ListBoxSleutelsTekstFileGewijzigd.FormattingEnabled = True
        Me.ListBoxSleutelsTekstFileGewijzigd.Location = New System.Drawing.Point(0, 25)
        Me.ListBoxSleutelsTekstFileGewijzigd.Name = "ListBoxSleutelsTekstFileGewijzigd"
        Me.ListBoxSleutelsTekstFileGewijzigd.Size = New System.Drawing.Size(376, 69)
        Me.ListBoxSleutelsTekstFileGewijzigd.TabIndex = 26
        '
        'TextBoxTekstenTekstFileGewijzigd
        '
        Me.TextBoxTekstenTekstFileGewijzigd.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.TextBoxTekstenTekstFileGewijzigd.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBoxTekstenTekstFileGewijzigd.Location = New System.Drawing.Point(0, 98)
        Me.TextBoxTekstenTekstFileGewijzigd.Multiline = True
        Me.TextBoxTekstenTekstFileGewijzigd.Name = "TextBoxTekstenTekstFileGewijzigd"
        Me.TextBoxTekstenTekstFileGewijzigd.Size = New System.Drawing.Size(376, 225)
        Me.TextBoxTekstenTekstFileGewijzigd.TabIndex = 21
        Me.TextBoxTekstenTekstFileGewijzigd.WordWrap = False
        '
        'ToolStrip1
        '
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.cmdTekstBestandNieuw, Me.cmdTekstBestandKiesBestand, Me.cmdTekstBestandBewaren, Me.toolStripSeparator1, Me.cmdTekstbestandSynchroniceren, Me.toolStripSeparator, Me.lblAantalTeVertalen, Me.ToolStripSeparator2, Me.lblTeVertalenFile})
        Me.ToolStrip1.Location = New System.Drawing.Point(0, 0)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.Size = New System.Drawing.Size(376, 25)
        Me.ToolStrip1.TabIndex = 30
        Me.ToolStrip1.Text = "ToolStrip1"
        '
        'cmdTekstBestandNieuw
        '
        Me.cmdTekstBestandNieuw.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.cmdTekstBestandNieuw.Image = CType(resources.GetObject("cmdTekstBestandNieuw.Image"), System.Drawing.Image)
        Me.cmdTekstBestandNieuw.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.cmdTekstBestandNieuw.Name = "cmdTekstBestandNieuw"
        Me.cmdTekstBestandNieuw.Size = New System.Drawing.Size(23, 22)
        Me.cmdTekstBestandNieuw.Text = "&New"
        '
        'cmdTekstBestandKiesBestand
        '
        Me.cmdTekstBestandKiesBestand.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.cmdTekstBestandKiesBestand.Image = CType(resources.GetObject("cmdTekstBestandKiesBestand.Image"), System.Drawing.Image)
        Me.cmdTekstBestandKiesBestand.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.cmdTekstBestandKiesBestand.Name = "cmdTekstBestandKiesBestand"
        Me.cmdTekstBestandKiesBestand.Size = New System.Drawing.Size(23, 22)
        Me.cmdTekstBestandKiesBestand.Text = "&Open"
        '
        'cmdTekstBestandBewaren
        '
        Me.cmdTekstBestandBewaren.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.cmdTekstBestandBewaren.Image = CType(resources.GetObject("cmdTekstBestandBewaren.Image"), System.Drawing.Image)
        Me.cmdTekstBestandBewaren.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.cmdTekstBestandBewaren.Name = "cmdTekstBestandBewaren"
        Me.cmdTekstBestandBewaren.Size = New System.Drawing.Size(23, 22)
        Me.cmdTekstBestandBewaren.Text = "&Save"
        '
        'toolStripSeparator1
        '
        Me.toolStripSeparator1.Name = "toolStripSeparator1"
        Me.toolStripSeparator1.Size = New System.Drawing.Size(6, 25)
        '
        'cmdTekstbestandSynchroniceren
        '
        Me.cmdTekstbestandSynchroniceren.BackColor = System.Drawing.Color.Transparent
        Me.cmdTekstbestandSynchroniceren.Image = My.Resources.Resources.Ververs
        Me.cmdTekstbestandSynchroniceren.ImageTransparentColor = System.Drawing.Color.White
        Me.cmdTekstbestandSynchroniceren.Name = "cmdTekstbestandSynchroniceren"
        Me.cmdTekstbestandSynchroniceren.Size = New System.Drawing.Size(108, 22)
        Me.cmdTekstbestandSynchroniceren.Text = "Synchroniseren"
        '
        'toolStripSeparator
        '
        Me.toolStripSeparator.Name = "toolStripSeparator"
        Me.toolStripSeparator.Size = New System.Drawing.Size(6, 25)
        '
        'lblAantalTeVertalen
        '
        Me.lblAantalTeVertalen.Name = "lblAantalTeVertalen"
        Me.lblAantalTeVertalen.Size = New System.Drawing.Size(13, 22)
        Me.lblAantalTeVertalen.Text = "0"
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(6, 25)
        '
        'lblTeVertalenFile
        '
        Me.lblTeVertalenFile.Name = "lblTeVertalenFile"
        Me.lblTeVertalenFile.Size = New System.Drawing.Size(187, 15)
        Me.lblTeVertalenFile.Text = "Tekstbestand dat veranderd wordt"
        '
        'TabPageSturing
        '
        Me.TabPageSturing.Controls.Add(Me.TableLayoutPanel2)
        Me.TabPageSturing.Location = New System.Drawing.Point(4, 22)
        Me.TabPageSturing.Name = "TabPageSturing"
        Me.TabPageSturing.Size = New System.Drawing.Size(776, 433)
        Me.TabPageSturing.TabIndex = 3
        Me.TabPageSturing.Text = "Sturing"
        Me.TabPageSturing.UseVisualStyleBackColor = True
        '
        'TableLayoutPanel2
        '
        Me.TableLayoutPanel2.ColumnCount = 2
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 28.99484!))
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 71.00516!))
        Me.TableLayoutPanel2.Controls.Add(Me.Panel3, 0, 0)
        Me.TableLayoutPanel2.Controls.Add(Me.Panel11, 1, 0)
        Me.TableLayoutPanel2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel2.Location = New System.Drawing.Point(0, 0)
        Me.TableLayoutPanel2.Name = "TableLayoutPanel2"
        Me.TableLayoutPanel2.RowCount = 1
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 20.09238!))
        Me.TableLayoutPanel2.Size = New System.Drawing.Size(776, 433)
        Me.TableLayoutPanel2.TabIndex = 5
        '
        'Panel3
        '
        Me.Panel3.BackColor = System.Drawing.SystemColors.GradientInactiveCaption
        Me.Panel3.Controls.Add(Me.GroupBox4)
        Me.Panel3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel3.Location = New System.Drawing.Point(3, 3)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(218, 427)
        Me.Panel3.TabIndex = 5
        '
        'GroupBox4
        '
        Me.GroupBox4.BackColor = System.Drawing.Color.Transparent
        Me.GroupBox4.Controls.Add(Me.cboGuidanceFile)
        Me.GroupBox4.Controls.Add(Me.lblStruringFile)
        Me.GroupBox4.Location = New System.Drawing.Point(5, 3)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(209, 65)
        Me.GroupBox4.TabIndex = 4
        Me.GroupBox4.TabStop = False
        '
        'cboGuidanceFile
        '
        Me.cboGuidanceFile.FormattingEnabled = True
        Me.cboGuidanceFile.Location = New System.Drawing.Point(55, 19)
        Me.cboGuidanceFile.Name = "cboGuidanceFile"
        Me.cboGuidanceFile.Size = New System.Drawing.Size(144, 21)
        Me.cboGuidanceFile.TabIndex = 3
        '
        'lblStruringFile
        '
        Me.lblStruringFile.AutoSize = True
        Me.lblStruringFile.Location = New System.Drawing.Point(6, 27)
        Me.lblStruringFile.Name = "lblStruringFile"
        Me.lblStruringFile.Size = New System.Drawing.Size(43, 13)
        Me.lblStruringFile.TabIndex = 2
        Me.lblStruringFile.Text = "Sturing:"
        '
        'Panel11
        '
        Me.Panel11.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel11.Controls.Add(Me.TextBoxSturing)
        Me.Panel11.Controls.Add(Me.ToolStrip4)
        Me.Panel11.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel11.Location = New System.Drawing.Point(227, 3)
        Me.Panel11.Name = "Panel11"
        Me.Panel11.Size = New System.Drawing.Size(546, 427)
        Me.Panel11.TabIndex = 6
        '
        'TextBoxSturing
        '
        Me.TextBoxSturing.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TextBoxSturing.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBoxSturing.Location = New System.Drawing.Point(0, 25)
        Me.TextBoxSturing.Multiline = True
        Me.TextBoxSturing.Name = "TextBoxSturing"
        Me.TextBoxSturing.ReadOnly = True
        Me.TextBoxSturing.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.TextBoxSturing.Size = New System.Drawing.Size(542, 398)
        Me.TextBoxSturing.TabIndex = 0
        Me.TextBoxSturing.WordWrap = False
        '
        'ToolStrip4
        '
        Me.ToolStrip4.Location = New System.Drawing.Point(0, 0)
        Me.ToolStrip4.Name = "ToolStrip4"
        Me.ToolStrip4.Size = New System.Drawing.Size(542, 25)
        Me.ToolStrip4.TabIndex = 0
        Me.ToolStrip4.Text = "ToolStrip4"
        '
        'TabPageObjecten
        '
        Me.TabPageObjecten.Controls.Add(Me.TableLayoutPanel3)
        Me.TabPageObjecten.Location = New System.Drawing.Point(4, 22)
        Me.TabPageObjecten.Name = "TabPageObjecten"
        Me.TabPageObjecten.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPageObjecten.Size = New System.Drawing.Size(776, 433)
        Me.TabPageObjecten.TabIndex = 4
        Me.TabPageObjecten.Text = "Objecten"
        Me.TabPageObjecten.UseVisualStyleBackColor = True
        '
        'TableLayoutPanel3
        '
        Me.TableLayoutPanel3.ColumnCount = 2
        Me.TableLayoutPanel3.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 29.35065!))
        Me.TableLayoutPanel3.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 70.64935!))
        Me.TableLayoutPanel3.Controls.Add(Me.Panel7, 0, 0)
        Me.TableLayoutPanel3.Controls.Add(Me.Panel6, 1, 0)
        Me.TableLayoutPanel3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel3.Location = New System.Drawing.Point(3, 3)
        Me.TableLayoutPanel3.Name = "TableLayoutPanel3"
        Me.TableLayoutPanel3.RowCount = 1
        Me.TableLayoutPanel3.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 25.99532!))
        Me.TableLayoutPanel3.Size = New System.Drawing.Size(770, 427)
        Me.TableLayoutPanel3.TabIndex = 3
        '
        'Panel7
        '
        Me.Panel7.BackColor = System.Drawing.SystemColors.GradientInactiveCaption
        Me.Panel7.Controls.Add(Me.chkListBoxObjecten)
        Me.Panel7.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel7.Location = New System.Drawing.Point(3, 3)
        Me.Panel7.Name = "Panel7"
        Me.Panel7.Size = New System.Drawing.Size(220, 421)
        Me.Panel7.TabIndex = 4
        '
        'chkListBoxObjecten
        '
        Me.chkListBoxObjecten.FormattingEnabled = True
        Me.chkListBoxObjecten.Location = New System.Drawing.Point(16, 29)
        Me.chkListBoxObjecten.Name = "chkListBoxObjecten"
        Me.chkListBoxObjecten.Size = New System.Drawing.Size(181, 364)
        Me.chkListBoxObjecten.TabIndex = 0
        '
        'Panel6
        '
        Me.Panel6.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel6.Controls.Add(Me.ToolStrip5)
        Me.Panel6.Controls.Add(Me.TextBoxObject)
        Me.Panel6.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel6.Location = New System.Drawing.Point(229, 3)
        Me.Panel6.Name = "Panel6"
        Me.Panel6.Size = New System.Drawing.Size(538, 421)
        Me.Panel6.TabIndex = 5
        '
        'ToolStrip5
        '
        Me.ToolStrip5.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.cboObjecten, Me.cmdCompileObjectenFile})
        Me.ToolStrip5.Location = New System.Drawing.Point(0, 0)
        Me.ToolStrip5.Name = "ToolStrip5"
        Me.ToolStrip5.Size = New System.Drawing.Size(534, 25)
        Me.ToolStrip5.TabIndex = 2
        Me.ToolStrip5.Text = "ToolStrip5"
        '
        'cboObjecten
        '
        Me.cboObjecten.Name = "cboObjecten"
        Me.cboObjecten.Size = New System.Drawing.Size(121, 25)
        '
        'cmdCompileObjectenFile
        '
        Me.cmdCompileObjectenFile.Image = CType(resources.GetObject("cmdCompileObjectenFile.Image"), System.Drawing.Image)
        Me.cmdCompileObjectenFile.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.cmdCompileObjectenFile.Name = "cmdCompileObjectenFile"
        Me.cmdCompileObjectenFile.Size = New System.Drawing.Size(82, 22)
        Me.cmdCompileObjectenFile.Text = "Compileer"
        '
        'TextBoxObject
        '
        Me.TextBoxObject.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.TextBoxObject.Location = New System.Drawing.Point(0, 28)
        Me.TextBoxObject.Multiline = True
        Me.TextBoxObject.Name = "TextBoxObject"
        Me.TextBoxObject.ReadOnly = True
        Me.TextBoxObject.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.TextBoxObject.Size = New System.Drawing.Size(534, 389)
        Me.TextBoxObject.TabIndex = 1
        '
        'TabPageGeavanceerdeInstellingen
        '
        Me.TabPageGeavanceerdeInstellingen.BackColor = System.Drawing.SystemColors.GradientInactiveCaption
        Me.TabPageGeavanceerdeInstellingen.Controls.Add(Me.SplitContainer2)
        Me.TabPageGeavanceerdeInstellingen.Location = New System.Drawing.Point(4, 22)
        Me.TabPageGeavanceerdeInstellingen.Name = "TabPageGeavanceerdeInstellingen"
        Me.TabPageGeavanceerdeInstellingen.Size = New System.Drawing.Size(776, 433)
        Me.TabPageGeavanceerdeInstellingen.TabIndex = 2
        Me.TabPageGeavanceerdeInstellingen.Text = "Geavanceerde instellingen"
        Me.TabPageGeavanceerdeInstellingen.UseVisualStyleBackColor = True
        '
        'SplitContainer2
        '
        Me.SplitContainer2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainer2.Location = New System.Drawing.Point(0, 0)
        Me.SplitContainer2.Name = "SplitContainer2"
        '
        'SplitContainer2.Panel1
        '
        Me.SplitContainer2.Panel1.Controls.Add(Me.Panel9)
        '
        'SplitContainer2.Panel2
        '
        Me.SplitContainer2.Panel2.Controls.Add(Me.Panel12)
        Me.SplitContainer2.Size = New System.Drawing.Size(776, 433)
        Me.SplitContainer2.SplitterDistance = 542
        Me.SplitContainer2.TabIndex = 5
        '
        'Panel9
        '
        Me.Panel9.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel9.Controls.Add(Me.TextBoxIniFile)
        Me.Panel9.Controls.Add(Me.ToolStrip3)
        Me.Panel9.Location = New System.Drawing.Point(20, 23)
        Me.Panel9.Name = "Panel9"
        Me.Panel9.Size = New System.Drawing.Size(492, 387)
        Me.Panel9.TabIndex = 2
        '
        'TextBoxIniFile
        '
        Me.TextBoxIniFile.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TextBoxIniFile.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBoxIniFile.Location = New System.Drawing.Point(0, 25)
        Me.TextBoxIniFile.Multiline = True
        Me.TextBoxIniFile.Name = "TextBoxIniFile"
        Me.TextBoxIniFile.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.TextBoxIniFile.Size = New System.Drawing.Size(488, 358)
        Me.TextBoxIniFile.TabIndex = 0
        Me.TextBoxIniFile.WordWrap = False
        '
        'ToolStrip3
        '
        Me.ToolStrip3.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.cmdOpslaanIniFile, Me.toolStripSeparator4, Me.toolStripSeparator5, Me.cmdVerversIniFile})
        Me.ToolStrip3.Location = New System.Drawing.Point(0, 0)
        Me.ToolStrip3.Name = "ToolStrip3"
        Me.ToolStrip3.Size = New System.Drawing.Size(488, 25)
        Me.ToolStrip3.TabIndex = 1
        Me.ToolStrip3.Text = "ToolStrip3"
        '
        'cmdOpslaanIniFile
        '
        Me.cmdOpslaanIniFile.Image = CType(resources.GetObject("cmdOpslaanIniFile.Image"), System.Drawing.Image)
        Me.cmdOpslaanIniFile.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.cmdOpslaanIniFile.Name = "cmdOpslaanIniFile"
        Me.cmdOpslaanIniFile.Size = New System.Drawing.Size(117, 22)
        Me.cmdOpslaanIniFile.Text = "Sla deze tekst op."
        '
        'toolStripSeparator4
        '
        Me.toolStripSeparator4.Name = "toolStripSeparator4"
        Me.toolStripSeparator4.Size = New System.Drawing.Size(6, 25)
        '
        'toolStripSeparator5
        '
        Me.toolStripSeparator5.Name = "toolStripSeparator5"
        Me.toolStripSeparator5.Size = New System.Drawing.Size(6, 25)
        '
        'cmdVerversIniFile
        '
        Me.cmdVerversIniFile.Image = My.Resources.Resources.Ververs
        Me.cmdVerversIniFile.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.cmdVerversIniFile.Name = "cmdVerversIniFile"
        Me.cmdVerversIniFile.Size = New System.Drawing.Size(280, 22)
        Me.cmdVerversIniFile.Text = "Bewaar alle instellingen, Ververs deze teksteditor"
        '
        'Panel12
        '
        Me.Panel12.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel12.Controls.Add(Me.cmdUitlegIniFile)
        Me.Panel12.Controls.Add(Me.cmdOpenDirectoryResultaten)
        Me.Panel12.Controls.Add(Me.cmdOpenDirectoryWinCARD)
        Me.Panel12.Location = New System.Drawing.Point(16, 25)
        Me.Panel12.Name = "Panel12"
        Me.Panel12.Size = New System.Drawing.Size(198, 383)
        Me.Panel12.TabIndex = 5
        '
        'cmdUitlegIniFile
        '
        Me.cmdUitlegIniFile.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.cmdUitlegIniFile.Location = New System.Drawing.Point(0, 310)
        Me.cmdUitlegIniFile.Name = "cmdUitlegIniFile"
        Me.cmdUitlegIniFile.Size = New System.Drawing.Size(194, 23)
        Me.cmdUitlegIniFile.TabIndex = 5
        Me.cmdUitlegIniFile.Text = "Informatie over deze Instellingen"
        Me.cmdUitlegIniFile.UseVisualStyleBackColor = True
        '
        'cmdOpenDirectoryResultaten
        '
        Me.cmdOpenDirectoryResultaten.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.cmdOpenDirectoryResultaten.Location = New System.Drawing.Point(0, 333)
        Me.cmdOpenDirectoryResultaten.Name = "cmdOpenDirectoryResultaten"
        Me.cmdOpenDirectoryResultaten.Size = New System.Drawing.Size(194, 23)
        Me.cmdOpenDirectoryResultaten.TabIndex = 4
        Me.cmdOpenDirectoryResultaten.Text = "Open de Directory van de Resultaten"
        Me.cmdOpenDirectoryResultaten.UseVisualStyleBackColor = True
        '
        'cmdOpenDirectoryWinCARD
        '
        Me.cmdOpenDirectoryWinCARD.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.cmdOpenDirectoryWinCARD.Location = New System.Drawing.Point(0, 356)
        Me.cmdOpenDirectoryWinCARD.Name = "cmdOpenDirectoryWinCARD"
        Me.cmdOpenDirectoryWinCARD.Size = New System.Drawing.Size(194, 23)
        Me.cmdOpenDirectoryWinCARD.TabIndex = 3
        Me.cmdOpenDirectoryWinCARD.Text = "Open de Directory van WinCARD"
        Me.cmdOpenDirectoryWinCARD.UseVisualStyleBackColor = True
        '
        'OpenFileDialog1
        '
        Me.OpenFileDialog1.FileName = "OpenFileDialog1"
        '
        'cmdBewaren
        '
        Me.cmdBewaren.Location = New System.Drawing.Point(249, 479)
        Me.cmdBewaren.Name = "cmdBewaren"
        Me.cmdBewaren.Size = New System.Drawing.Size(75, 23)
        Me.cmdBewaren.TabIndex = 15
        Me.cmdBewaren.Text = "Bewaren"
        Me.cmdBewaren.UseVisualStyleBackColor = True
        '
        'frmInstellingenWijzigen
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.GradientInactiveCaption
        Me.ClientSize = New System.Drawing.Size(784, 512)
        Me.Controls.Add(Me.cmdBewaren)
        Me.Controls.Add(Me.TabControl1)
        Me.Controls.Add(Me.cmdTest)
        Me.Controls.Add(Me.cmdReset)
        Me.Controls.Add(Me.cmdAnnuleer)
        Me.Controls.Add(Me.cmdOK)
        Me.MaximumSize = New System.Drawing.Size(800, 550)
        Me.MinimumSize = New System.Drawing.Size(800, 550)
        Me.Name = "frmInstellingenWijzigen"
        Me.Text = "Instellingen "
        Me.TabControl1.ResumeLayout(False)
        Me.TabPageAlgemeneInstellingen.ResumeLayout(False)
        Me.GroupBoxGeneral.ResumeLayout(False)
        Me.GroupBoxGeneral.PerformLayout()
        Me.Panel8.ResumeLayout(False)
        Me.GroupBoxWeergaveRuimtelijkFiguurBijOefening.ResumeLayout(False)
        Me.GroupBoxWeergaveRuimtelijkFiguurBijOefening.PerformLayout()
        Me.GroupBoxWeergaveWerkblad3D.ResumeLayout(False)
        Me.GroupBoxWeergaveWerkblad3D.PerformLayout()
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.Panel4.ResumeLayout(False)
        Me.Panel4.PerformLayout()
        Me.GroupBoxVenster.ResumeLayout(False)
        Me.GroupBoxVenster.PerformLayout()
        Me.GroupBoxNewStudents.ResumeLayout(False)
        Me.GroupBoxNewStudents.PerformLayout()
        Me.TabPageTeksten.ResumeLayout(False)
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.Panel5.ResumeLayout(False)
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.GroupBox5.ResumeLayout(False)
        Me.SplitContainer1.Panel1.ResumeLayout(False)
        Me.SplitContainer1.Panel2.ResumeLayout(False)
        Me.SplitContainer1.ResumeLayout(False)
        Me.Panel13.ResumeLayout(False)
        Me.Panel13.PerformLayout()
        Me.ToolStrip2.ResumeLayout(False)
        Me.ToolStrip2.PerformLayout()
        Me.Panel10.ResumeLayout(False)
        Me.Panel10.PerformLayout()
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        Me.TabPageSturing.ResumeLayout(False)
        Me.TableLayoutPanel2.ResumeLayout(False)
        Me.Panel3.ResumeLayout(False)
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox4.PerformLayout()
        Me.Panel11.ResumeLayout(False)
        Me.Panel11.PerformLayout()
        Me.TabPageObjecten.ResumeLayout(False)
        Me.TableLayoutPanel3.ResumeLayout(False)
        Me.Panel7.ResumeLayout(False)
        Me.Panel6.ResumeLayout(False)
        Me.Panel6.PerformLayout()
        Me.ToolStrip5.ResumeLayout(False)
        Me.ToolStrip5.PerformLayout()
        Me.TabPageGeavanceerdeInstellingen.ResumeLayout(False)
        Me.SplitContainer2.Panel1.ResumeLayout(False)
        Me.SplitContainer2.Panel2.ResumeLayout(False)
        Me.SplitContainer2.ResumeLayout(False)
        Me.Panel9.ResumeLayout(False)
        Me.Panel9.PerformLayout()
        Me.ToolStrip3.ResumeLayout(False)
        Me.ToolStrip3.PerformLayout()
        Me.Panel12.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
End Class
