<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmCardManager
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim ReportDataSource1 As Microsoft.Reporting.WinForms.ReportDataSource = New Microsoft.Reporting.WinForms.ReportDataSource
        Dim ReportDataSource2 As Microsoft.Reporting.WinForms.ReportDataSource = New Microsoft.Reporting.WinForms.ReportDataSource
        Dim TreeNode4 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Node1")
        Dim TreeNode5 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Node2")
        Dim TreeNode6 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Node0", New System.Windows.Forms.TreeNode() {TreeNode4, TreeNode5})
        Dim ReportDataSource3 As Microsoft.Reporting.WinForms.ReportDataSource = New Microsoft.Reporting.WinForms.ReportDataSource
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog
        Me.cmdVervers = New System.Windows.Forms.Button
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.lblVerplichteToetsen = New System.Windows.Forms.Label
        Me.cboNiveau = New System.Windows.Forms.ComboBox
        Me.lblBasis = New System.Windows.Forms.Label
        Me.clbToetsen = New System.Windows.Forms.CheckedListBox
        Me.cboBasis = New System.Windows.Forms.ComboBox
        Me.cboNiveauCorrectie = New System.Windows.Forms.ComboBox
        Me.lblPoging = New System.Windows.Forms.Label
        Me.cboPoging = New System.Windows.Forms.ComboBox
        Me.lblNiveauCorrectie = New System.Windows.Forms.Label
        Me.lblNiveau = New System.Windows.Forms.Label
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.cmdOpen = New System.Windows.Forms.Button
        Me.cmdNieuweLeerling = New System.Windows.Forms.Button
        Me.cmdInstellingen = New System.Windows.Forms.Button
        Me.cmdVerwijderen = New System.Windows.Forms.Button
        Me.cmdNieuweKlas = New System.Windows.Forms.Button
        Me.StatusStrip1 = New System.Windows.Forms.StatusStrip
        Me.ToolStripProgressBar1 = New System.Windows.Forms.ToolStripProgressBar
        Me.PictureBox1 = New System.Windows.Forms.PictureBox
        Me.ReportViewerKlas = New Microsoft.Reporting.WinForms.ReportViewer
        Me.ReportViewerLeerlingResultaat = New Microsoft.Reporting.WinForms.ReportViewer
        Me.SplitContainer1 = New System.Windows.Forms.SplitContainer
        Me.SplitContainer3 = New System.Windows.Forms.SplitContainer
        Me.TreeView1 = New System.Windows.Forms.TreeView
        Me.RechterMuisMenu = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.VerwijderenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.EigenschappenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.NieuweLeerlingToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ReportViewerLeerlingVoortgang = New Microsoft.Reporting.WinForms.ReportViewer
        Me.ToolStripContainer1 = New System.Windows.Forms.ToolStripContainer
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.FolderBrowserDialog1 = New System.Windows.Forms.FolderBrowserDialog
        Me.ResultaatVoortgangBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.ResultaatLeerlingBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.ResultaatInstellingBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.Panel1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.StatusStrip1.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainer1.Panel1.SuspendLayout()
        Me.SplitContainer1.Panel2.SuspendLayout()
        Me.SplitContainer1.SuspendLayout()
        Me.SplitContainer3.Panel1.SuspendLayout()
        Me.SplitContainer3.Panel2.SuspendLayout()
        Me.SplitContainer3.SuspendLayout()
        Me.RechterMuisMenu.SuspendLayout()
        Me.ToolStripContainer1.SuspendLayout()
        CType(Me.ResultaatVoortgangBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ResultaatLeerlingBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ResultaatInstellingBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'OpenFileDialog1
        '
        Me.OpenFileDialog1.FileName = "OpenFileDialog1"
        Me.OpenFileDialog1.RestoreDirectory = True
        '
        'cmdVervers
        '
        Me.cmdVervers.Location = New System.Drawing.Point(9, 38)
        Me.cmdVervers.Name = "cmdVervers"
        Me.cmdVervers.Size = New System.Drawing.Size(64, 23)
        Me.cmdVervers.TabIndex = 4
        Me.cmdVervers.Text = "Verversen"
        Me.cmdVervers.UseVisualStyleBackColor = True
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.SystemColors.GradientInactiveCaption
        Me.Panel1.Controls.Add(Me.GroupBox2)
        Me.Panel1.Controls.Add(Me.GroupBox1)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(974, 80)
        Me.Panel1.TabIndex = 6
        '
        'GroupBox2
        '
        Me.GroupBox2.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox2.Controls.Add(Me.lblVerplichteToetsen)
        Me.GroupBox2.Controls.Add(Me.cboNiveau)
        Me.GroupBox2.Controls.Add(Me.lblBasis)
        Me.GroupBox2.Controls.Add(Me.clbToetsen)
        Me.GroupBox2.Controls.Add(Me.cboBasis)
        Me.GroupBox2.Controls.Add(Me.cboNiveauCorrectie)
        Me.GroupBox2.Controls.Add(Me.lblPoging)
        Me.GroupBox2.Controls.Add(Me.cboPoging)
        Me.GroupBox2.Controls.Add(Me.lblNiveauCorrectie)
        Me.GroupBox2.Controls.Add(Me.lblNiveau)
        Me.GroupBox2.Location = New System.Drawing.Point(265, 3)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(697, 71)
        Me.GroupBox2.TabIndex = 21
        Me.GroupBox2.TabStop = False
        '
        'lblVerplichteToetsen
        '
        Me.lblVerplichteToetsen.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblVerplichteToetsen.AutoSize = True
        Me.lblVerplichteToetsen.Location = New System.Drawing.Point(475, 12)
        Me.lblVerplichteToetsen.Name = "lblVerplichteToetsen"
        Me.lblVerplichteToetsen.Size = New System.Drawing.Size(92, 13)
        Me.lblVerplichteToetsen.TabIndex = 18
        Me.lblVerplichteToetsen.Text = "Verplichte toetsen"
        '
        'cboNiveau
        '
        Me.cboNiveau.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cboNiveau.FormattingEnabled = True
        Me.cboNiveau.Items.AddRange(New Object() {"1. Makkelijke vormen", "2. Gemiddelde vormen", "3. Moeilijke vormen"})
        Me.cboNiveau.Location = New System.Drawing.Point(55, 14)
        Me.cboNiveau.Name = "cboNiveau"
        Me.cboNiveau.Size = New System.Drawing.Size(157, 21)
        Me.cboNiveau.TabIndex = 5
        '
        'lblBasis
        '
        Me.lblBasis.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblBasis.AutoSize = True
        Me.lblBasis.Location = New System.Drawing.Point(218, 46)
        Me.lblBasis.Name = "lblBasis"
        Me.lblBasis.Size = New System.Drawing.Size(113, 13)
        Me.lblBasis.TabIndex = 17
        Me.lblBasis.Text = "Eindcijfer op basis van"
        '
        'clbToetsen
        '
        Me.clbToetsen.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.clbToetsen.CheckOnClick = True
        Me.clbToetsen.FormattingEnabled = True
        Me.clbToetsen.Items.AddRange(New Object() {"A. Vlakken Kleuren", "B. Lijn Aanwijzen (Isom. Proj.)", "C. Lijn Aanwijzen (Rechte Proj.)", "D. Ontbrekende Lijn (Isom. Proj.)", "E. Ontbrekende Lijn (Rechte Proj.)", "F. Een Ontbrekend Aanzicht A", "G. Een Ontbrekend Aanzicht B", "H. Drie Ontbrekende Aanzichten", "I. Doorsnede Construeren"})
        Me.clbToetsen.Location = New System.Drawing.Point(478, 27)
        Me.clbToetsen.Name = "clbToetsen"
        Me.clbToetsen.Size = New System.Drawing.Size(205, 34)
        Me.clbToetsen.TabIndex = 7
        '
        'cboBasis
        '
        Me.cboBasis.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cboBasis.FormattingEnabled = True
        Me.cboBasis.Items.AddRange(New Object() {"de gedane toetsen", "de verplichte toetsen"})
        Me.cboBasis.Location = New System.Drawing.Point(334, 39)
        Me.cboBasis.Name = "cboBasis"
        Me.cboBasis.Size = New System.Drawing.Size(135, 21)
        Me.cboBasis.TabIndex = 16
        '
        'cboNiveauCorrectie
        '
        Me.cboNiveauCorrectie.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cboNiveauCorrectie.FormatString = "N2"
        Me.cboNiveauCorrectie.FormattingEnabled = True
        Me.cboNiveauCorrectie.Items.AddRange(New Object() {"0", "0.5", "1", "1.5", "2"})
        Me.cboNiveauCorrectie.Location = New System.Drawing.Point(119, 39)
        Me.cboNiveauCorrectie.Name = "cboNiveauCorrectie"
        Me.cboNiveauCorrectie.Size = New System.Drawing.Size(93, 21)
        Me.cboNiveauCorrectie.TabIndex = 8
        '
        'lblPoging
        '
        Me.lblPoging.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblPoging.AutoSize = True
        Me.lblPoging.Location = New System.Drawing.Point(288, 20)
        Me.lblPoging.Name = "lblPoging"
        Me.lblPoging.Size = New System.Drawing.Size(40, 13)
        Me.lblPoging.TabIndex = 12
        Me.lblPoging.Text = "Poging"
        '
        'cboPoging
        '
        Me.cboPoging.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cboPoging.FormattingEnabled = True
        Me.cboPoging.Items.AddRange(New Object() {"Alle pogingen tellen mee", "Beste score telt", "Laatste poging telt"})
        Me.cboPoging.Location = New System.Drawing.Point(334, 12)
        Me.cboPoging.Name = "cboPoging"
        Me.cboPoging.Size = New System.Drawing.Size(135, 21)
        Me.cboPoging.TabIndex = 9
        '
        'lblNiveauCorrectie
        '
        Me.lblNiveauCorrectie.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblNiveauCorrectie.AutoSize = True
        Me.lblNiveauCorrectie.Location = New System.Drawing.Point(5, 48)
        Me.lblNiveauCorrectie.Name = "lblNiveauCorrectie"
        Me.lblNiveauCorrectie.Size = New System.Drawing.Size(108, 13)
        Me.lblNiveauCorrectie.TabIndex = 11
        Me.lblNiveauCorrectie.Text = "Correctie voor niveau"
        '
        'lblNiveau
        '
        Me.lblNiveau.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblNiveau.AutoSize = True
        Me.lblNiveau.Location = New System.Drawing.Point(5, 22)
        Me.lblNiveau.Name = "lblNiveau"
        Me.lblNiveau.Size = New System.Drawing.Size(41, 13)
        Me.lblNiveau.TabIndex = 10
        Me.lblNiveau.Text = "Niveau"
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.cmdOpen)
        Me.GroupBox1.Controls.Add(Me.cmdNieuweLeerling)
        Me.GroupBox1.Controls.Add(Me.cmdInstellingen)
        Me.GroupBox1.Controls.Add(Me.cmdVervers)
        Me.GroupBox1.Controls.Add(Me.cmdVerwijderen)
        Me.GroupBox1.Controls.Add(Me.cmdNieuweKlas)
        Me.GroupBox1.Location = New System.Drawing.Point(3, 3)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(251, 71)
        Me.GroupBox1.TabIndex = 20
        Me.GroupBox1.TabStop = False
        '
        'cmdOpen
        '
        Me.cmdOpen.Location = New System.Drawing.Point(9, 12)
        Me.cmdOpen.Name = "cmdOpen"
        Me.cmdOpen.Size = New System.Drawing.Size(64, 23)
        Me.cmdOpen.TabIndex = 20
        Me.cmdOpen.Text = "Open"
        Me.cmdOpen.UseVisualStyleBackColor = True
        '
        'cmdNieuweLeerling
        '
        Me.cmdNieuweLeerling.Location = New System.Drawing.Point(76, 37)
        Me.cmdNieuweLeerling.Name = "cmdNieuweLeerling"
        Me.cmdNieuweLeerling.Size = New System.Drawing.Size(87, 23)
        Me.cmdNieuweLeerling.TabIndex = 19
        Me.cmdNieuweLeerling.Text = "Nieuwe leerling"
        Me.cmdNieuweLeerling.UseVisualStyleBackColor = True
        '
        'cmdInstellingen
        '
        Me.cmdInstellingen.Location = New System.Drawing.Point(169, 37)
        Me.cmdInstellingen.Name = "cmdInstellingen"
        Me.cmdInstellingen.Size = New System.Drawing.Size(75, 23)
        Me.cmdInstellingen.TabIndex = 15
        Me.cmdInstellingen.Text = "Instellen"
        Me.cmdInstellingen.UseVisualStyleBackColor = True
        '
        'cmdVerwijderen
        '
        Me.cmdVerwijderen.Location = New System.Drawing.Point(169, 12)
        Me.cmdVerwijderen.Name = "cmdVerwijderen"
        Me.cmdVerwijderen.Size = New System.Drawing.Size(75, 23)
        Me.cmdVerwijderen.TabIndex = 14
        Me.cmdVerwijderen.Text = "Verwijderen"
        Me.cmdVerwijderen.UseVisualStyleBackColor = True
        '
        'cmdNieuweKlas
        '
        Me.cmdNieuweKlas.Location = New System.Drawing.Point(76, 12)
        Me.cmdNieuweKlas.Name = "cmdNieuweKlas"
        Me.cmdNieuweKlas.Size = New System.Drawing.Size(87, 23)
        Me.cmdNieuweKlas.TabIndex = 13
        Me.cmdNieuweKlas.Text = "Nieuwe klas"
        Me.cmdNieuweKlas.UseVisualStyleBackColor = True
        '
        'StatusStrip1
        '
        Me.StatusStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripProgressBar1})
        Me.StatusStrip1.Location = New System.Drawing.Point(0, 620)
        Me.StatusStrip1.Name = "StatusStrip1"
        Me.StatusStrip1.Size = New System.Drawing.Size(974, 22)
        Me.StatusStrip1.TabIndex = 7
        Me.StatusStrip1.Text = "StatusStrip1"
        '
        'ToolStripProgressBar1
        '
        Me.ToolStripProgressBar1.Name = "ToolStripProgressBar1"
        Me.ToolStripProgressBar1.Size = New System.Drawing.Size(100, 16)
        '
        'PictureBox1
        '
        Me.PictureBox1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.PictureBox1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PictureBox1.Location = New System.Drawing.Point(0, 0)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(255, 241)
        Me.PictureBox1.TabIndex = 0
        Me.PictureBox1.TabStop = False
        '
        'ReportViewerKlas
        '
        Me.ReportViewerKlas.Dock = System.Windows.Forms.DockStyle.Fill
        ReportDataSource1.Name = "ResultaatInstelling"
        ReportDataSource1.Value = Me.ResultaatInstellingBindingSource
        Me.ReportViewerKlas.LocalReport.DataSources.Add(ReportDataSource1)
        Me.ReportViewerKlas.LocalReport.DisplayName = "r"
        Me.ReportViewerKlas.LocalReport.ReportEmbeddedResource = "CARDResults.ReportKlas.rdlc"
        Me.ReportViewerKlas.Location = New System.Drawing.Point(0, 0)
        Me.ReportViewerKlas.Name = "ReportViewerKlas"
        Me.ReportViewerKlas.Size = New System.Drawing.Size(715, 540)
        Me.ReportViewerKlas.TabIndex = 2
        '
        'ReportViewerLeerlingResultaat
        '
        Me.ReportViewerLeerlingResultaat.Dock = System.Windows.Forms.DockStyle.Fill
        ReportDataSource2.Name = "ResultaatLeerling"
        ReportDataSource2.Value = Me.ResultaatLeerlingBindingSource
        Me.ReportViewerLeerlingResultaat.LocalReport.DataSources.Add(ReportDataSource2)
        Me.ReportViewerLeerlingResultaat.LocalReport.ReportEmbeddedResource = "CARDResults.ReportLeerlingResultaat.rdlc"
        Me.ReportViewerLeerlingResultaat.Location = New System.Drawing.Point(0, 0)
        Me.ReportViewerLeerlingResultaat.Name = "ReportViewerLeerlingResultaat"
        Me.ReportViewerLeerlingResultaat.Size = New System.Drawing.Size(715, 540)
        Me.ReportViewerLeerlingResultaat.TabIndex = 3
        '
        'SplitContainer1
        '
        Me.SplitContainer1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainer1.Location = New System.Drawing.Point(0, 80)
        Me.SplitContainer1.Name = "SplitContainer1"
        '
        'SplitContainer1.Panel1
        '
        Me.SplitContainer1.Panel1.Controls.Add(Me.SplitContainer3)
        '
        'SplitContainer1.Panel2
        '
        Me.SplitContainer1.Panel2.Controls.Add(Me.ReportViewerLeerlingVoortgang)
        Me.SplitContainer1.Panel2.Controls.Add(Me.ReportViewerLeerlingResultaat)
        Me.SplitContainer1.Panel2.Controls.Add(Me.ReportViewerKlas)
        Me.SplitContainer1.Size = New System.Drawing.Size(974, 540)
        Me.SplitContainer1.SplitterDistance = 255
        Me.SplitContainer1.TabIndex = 8
        '
        'SplitContainer3
        '
        Me.SplitContainer3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainer3.Location = New System.Drawing.Point(0, 0)
        Me.SplitContainer3.Name = "SplitContainer3"
        Me.SplitContainer3.Orientation = System.Windows.Forms.Orientation.Horizontal
        '
        'SplitContainer3.Panel1
        '
        Me.SplitContainer3.Panel1.Controls.Add(Me.TreeView1)
        '
        'SplitContainer3.Panel2
        '
        Me.SplitContainer3.Panel2.Controls.Add(Me.PictureBox1)
        Me.SplitContainer3.Size = New System.Drawing.Size(255, 540)
        Me.SplitContainer3.SplitterDistance = 295
        Me.SplitContainer3.TabIndex = 1
        '
        'TreeView1
        '
        Me.TreeView1.AllowDrop = True
        Me.TreeView1.ContextMenuStrip = Me.RechterMuisMenu
        Me.TreeView1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TreeView1.Location = New System.Drawing.Point(0, 0)
        Me.TreeView1.Name = "TreeView1"
        TreeNode4.Name = "Node1"
        TreeNode4.Text = "Node1"
        TreeNode5.Name = "Node2"
        TreeNode5.Text = "Node2"
        TreeNode6.Name = "Node0"
        TreeNode6.Text = "Node0"
        Me.TreeView1.Nodes.AddRange(New System.Windows.Forms.TreeNode() {TreeNode6})
        Me.TreeView1.Size = New System.Drawing.Size(255, 295)
        Me.TreeView1.TabIndex = 0
        '
        'RechterMuisMenu
        '
        Me.RechterMuisMenu.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.VerwijderenToolStripMenuItem, Me.EigenschappenToolStripMenuItem, Me.NieuweLeerlingToolStripMenuItem})
        Me.RechterMuisMenu.Name = "ContextMenuStrip1"
        Me.RechterMuisMenu.Size = New System.Drawing.Size(160, 70)
        '
        'VerwijderenToolStripMenuItem
        '
        Me.VerwijderenToolStripMenuItem.Name = "VerwijderenToolStripMenuItem"
        Me.VerwijderenToolStripMenuItem.Size = New System.Drawing.Size(159, 22)
        Me.VerwijderenToolStripMenuItem.Text = "Verwijderen"
        '
        'EigenschappenToolStripMenuItem
        '
        Me.EigenschappenToolStripMenuItem.Name = "EigenschappenToolStripMenuItem"
        Me.EigenschappenToolStripMenuItem.Size = New System.Drawing.Size(159, 22)
        Me.EigenschappenToolStripMenuItem.Text = "Instellingen"
        '
        'NieuweLeerlingToolStripMenuItem
        '
        Me.NieuweLeerlingToolStripMenuItem.Name = "NieuweLeerlingToolStripMenuItem"
        Me.NieuweLeerlingToolStripMenuItem.Size = New System.Drawing.Size(159, 22)
        Me.NieuweLeerlingToolStripMenuItem.Text = "Nieuwe Leerling"
        '
        'ReportViewerLeerlingVoortgang
        '
        Me.ReportViewerLeerlingVoortgang.AutoScroll = True
        Me.ReportViewerLeerlingVoortgang.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ReportViewerLeerlingVoortgang.DocumentMapCollapsed = True
        ReportDataSource3.Name = "VoortgangLeerling"
        ReportDataSource3.Value = Me.ResultaatVoortgangBindingSource
        Me.ReportViewerLeerlingVoortgang.LocalReport.DataSources.Add(ReportDataSource3)
        Me.ReportViewerLeerlingVoortgang.LocalReport.ReportEmbeddedResource = "CARDResults.ReportLeerlingVoortgang.rdlc"
        Me.ReportViewerLeerlingVoortgang.Location = New System.Drawing.Point(0, 0)
        Me.ReportViewerLeerlingVoortgang.Name = "ReportViewerLeerlingVoortgang"
        Me.ReportViewerLeerlingVoortgang.ShowDocumentMapButton = False
        Me.ReportViewerLeerlingVoortgang.Size = New System.Drawing.Size(715, 540)
        Me.ReportViewerLeerlingVoortgang.TabIndex = 4
        '
        'ToolStripContainer1
        '
        '
        'ToolStripContainer1.ContentPanel
        '
        Me.ToolStripContainer1.ContentPanel.Size = New System.Drawing.Size(974, 617)
        Me.ToolStripContainer1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ToolStripContainer1.Location = New System.Drawing.Point(0, 0)
        Me.ToolStripContainer1.Name = "ToolStripContainer1"
        Me.ToolStripContainer1.Size = New System.Drawing.Size(974, 642)
        Me.ToolStripContainer1.TabIndex = 5
        Me.ToolStripContainer1.Text = "ToolStripContainer1"
        '
        'FolderBrowserDialog1
        '
        Me.FolderBrowserDialog1.ShowNewFolderButton = False
        '
        'ResultaatVoortgangBindingSource
        '
        Me.ResultaatVoortgangBindingSource.DataSource = GetType(CARDResults.CARD.VoortgangLeerling)
        '
        'ResultaatLeerlingBindingSource
        '
        Me.ResultaatLeerlingBindingSource.DataSource = GetType(CARDResults.CARD.ResultaatLeerling)
        '
        'ResultaatInstellingBindingSource
        '
        Me.ResultaatInstellingBindingSource.DataSource = GetType(CARDResults.CARD.ResultaatInstelling)
        '
        'frmCardManager
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(974, 642)
        Me.Controls.Add(Me.SplitContainer1)
        Me.Controls.Add(Me.StatusStrip1)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.ToolStripContainer1)
        Me.MinimumSize = New System.Drawing.Size(990, 300)
        Me.Name = "frmCardManager"
        Me.Text = "CARD Manager"
        Me.Panel1.ResumeLayout(False)
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.StatusStrip1.ResumeLayout(False)
        Me.StatusStrip1.PerformLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainer1.Panel1.ResumeLayout(False)
        Me.SplitContainer1.Panel2.ResumeLayout(False)
        Me.SplitContainer1.ResumeLayout(False)
        Me.SplitContainer3.Panel1.ResumeLayout(False)
        Me.SplitContainer3.Panel2.ResumeLayout(False)
        Me.SplitContainer3.ResumeLayout(False)
        Me.RechterMuisMenu.ResumeLayout(False)
        Me.ToolStripContainer1.ResumeLayout(False)
        Me.ToolStripContainer1.PerformLayout()
        CType(Me.ResultaatVoortgangBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ResultaatLeerlingBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ResultaatInstellingBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents OpenFileDialog1 As System.Windows.Forms.OpenFileDialog
    Friend WithEvents cmdVervers As System.Windows.Forms.Button
    Friend WithEvents StatusStrip1 As System.Windows.Forms.StatusStrip
    Friend WithEvents ToolStripProgressBar1 As System.Windows.Forms.ToolStripProgressBar
    Friend WithEvents cboNiveau As System.Windows.Forms.ComboBox
    Friend WithEvents clbToetsen As System.Windows.Forms.CheckedListBox
    Friend WithEvents cboPoging As System.Windows.Forms.ComboBox
    Friend WithEvents cboNiveauCorrectie As System.Windows.Forms.ComboBox
    Friend WithEvents lblPoging As System.Windows.Forms.Label
    Friend WithEvents lblNiveauCorrectie As System.Windows.Forms.Label
    Friend WithEvents lblNiveau As System.Windows.Forms.Label
    Friend WithEvents ResultaatInstellingBindingSource As System.Windows.Forms.BindingSource
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents SplitContainer1 As System.Windows.Forms.SplitContainer
    Friend WithEvents SplitContainer3 As System.Windows.Forms.SplitContainer
    Friend WithEvents TreeView1 As System.Windows.Forms.TreeView
    Friend WithEvents ResultaatLeerlingBindingSource As System.Windows.Forms.BindingSource
    Friend WithEvents ResultaatVoortgangBindingSource As System.Windows.Forms.BindingSource
    Friend WithEvents cmdNieuweKlas As System.Windows.Forms.Button
    Friend WithEvents RechterMuisMenu As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents VerwijderenToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents EigenschappenToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Private WithEvents ReportViewerKlas As Microsoft.Reporting.WinForms.ReportViewer
    Private WithEvents ReportViewerLeerlingResultaat As Microsoft.Reporting.WinForms.ReportViewer
    Private WithEvents ReportViewerLeerlingVoortgang As Microsoft.Reporting.WinForms.ReportViewer
    Friend WithEvents ToolStripContainer1 As System.Windows.Forms.ToolStripContainer
    Friend WithEvents cmdVerwijderen As System.Windows.Forms.Button
    Friend WithEvents cmdInstellingen As System.Windows.Forms.Button
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents cboBasis As System.Windows.Forms.ComboBox
    Friend WithEvents lblBasis As System.Windows.Forms.Label
    Friend WithEvents lblVerplichteToetsen As System.Windows.Forms.Label
    Friend WithEvents FolderBrowserDialog1 As System.Windows.Forms.FolderBrowserDialog
    Friend WithEvents cmdNieuweLeerling As System.Windows.Forms.Button
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents NieuweLeerlingToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents cmdOpen As System.Windows.Forms.Button

End Class
