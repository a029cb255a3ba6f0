<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmLeerlingInstellingenWijzigen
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
        Me.TabControl1 = New System.Windows.Forms.TabControl
        Me.TabPageSturing = New System.Windows.Forms.TabPage
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.chkGuidanceStartsFromStart = New System.Windows.Forms.CheckBox
        Me.chkGuidanceCanBeRestarted = New System.Windows.Forms.CheckBox
        Me.chkGuidanceCanBeSwitchedOnOrOff = New System.Windows.Forms.CheckBox
        Me.chkGuidanceIsOn = New System.Windows.Forms.CheckBox
        Me.TabPageResultaat = New System.Windows.Forms.TabPage
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.chkTestResultsAreStored = New System.Windows.Forms.CheckBox
        Me.cmdVerwijderTestResultaten = New System.Windows.Forms.Button
        Me.TabPageNaamWachtwoord = New System.Windows.Forms.TabPage
        Me.txtWachtwoord2 = New System.Windows.Forms.TextBox
        Me.lblWachtwoord2 = New System.Windows.Forms.Label
        Me.lblWachtwoord = New System.Windows.Forms.Label
        Me.txtWachtwoord1 = New System.Windows.Forms.TextBox
        Me.lblNaamLeerling = New System.Windows.Forms.Label
        Me.txtNaamLeerling = New System.Windows.Forms.TextBox
        Me.cmdVeranderWachtwoord = New System.Windows.Forms.Button
        Me.cmdOK = New System.Windows.Forms.Button
        Me.cmdAnnuleer = New System.Windows.Forms.Button
        Me.TabControl1.SuspendLayout()
        Me.TabPageSturing.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.TabPageResultaat.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.TabPageNaamWachtwoord.SuspendLayout()
        Me.SuspendLayout()
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.TabPageSturing)
        Me.TabControl1.Controls.Add(Me.TabPageResultaat)
        Me.TabControl1.Controls.Add(Me.TabPageNaamWachtwoord)
        Me.TabControl1.Dock = System.Windows.Forms.DockStyle.Top
        Me.TabControl1.Location = New System.Drawing.Point(0, 0)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(360, 281)
        Me.TabControl1.TabIndex = 0
        '
        'TabPageSturing
        '
        Me.TabPageSturing.Controls.Add(Me.GroupBox1)
        Me.TabPageSturing.Location = New System.Drawing.Point(4, 22)
        Me.TabPageSturing.Name = "TabPageSturing"
        Me.TabPageSturing.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPageSturing.Size = New System.Drawing.Size(352, 255)
        Me.TabPageSturing.TabIndex = 0
        Me.TabPageSturing.Text = "Sturing"
        Me.TabPageSturing.UseVisualStyleBackColor = True
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.chkGuidanceStartsFromStart)
        Me.GroupBox1.Controls.Add(Me.chkGuidanceCanBeRestarted)
        Me.GroupBox1.Controls.Add(Me.chkGuidanceCanBeSwitchedOnOrOff)
        Me.GroupBox1.Controls.Add(Me.chkGuidanceIsOn)
        Me.GroupBox1.Location = New System.Drawing.Point(8, 15)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(327, 127)
        Me.GroupBox1.TabIndex = 1
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Sturing"
        '
        'chkGuidanceStartsFromStart
        '
        Me.chkGuidanceStartsFromStart.AutoSize = True
        Me.chkGuidanceStartsFromStart.Location = New System.Drawing.Point(7, 91)
        Me.chkGuidanceStartsFromStart.Name = "chkGuidanceStartsFromStart"
        Me.chkGuidanceStartsFromStart.Size = New System.Drawing.Size(171, 17)
        Me.chkGuidanceStartsFromStart.TabIndex = 3
        Me.chkGuidanceStartsFromStart.Text = "Sturing begint vanaf het begin."
        Me.chkGuidanceStartsFromStart.UseVisualStyleBackColor = True
        '
        'chkGuidanceCanBeRestarted
        '
        Me.chkGuidanceCanBeRestarted.AutoSize = True
        Me.chkGuidanceCanBeRestarted.Location = New System.Drawing.Point(7, 67)
        Me.chkGuidanceCanBeRestarted.Name = "chkGuidanceCanBeRestarted"
        Me.chkGuidanceCanBeRestarted.Size = New System.Drawing.Size(288, 17)
        Me.chkGuidanceCanBeRestarted.TabIndex = 2
        Me.chkGuidanceCanBeRestarted.Text = "Sturing kan opnieuw vanaf het begin worden opgestart."
        Me.chkGuidanceCanBeRestarted.UseVisualStyleBackColor = True
        '
        'chkGuidanceCanBeSwitchedOnOrOff
        '
        Me.chkGuidanceCanBeSwitchedOnOrOff.AutoSize = True
        Me.chkGuidanceCanBeSwitchedOnOrOff.Location = New System.Drawing.Point(7, 43)
        Me.chkGuidanceCanBeSwitchedOnOrOff.Name = "chkGuidanceCanBeSwitchedOnOrOff"
        Me.chkGuidanceCanBeSwitchedOnOrOff.Size = New System.Drawing.Size(187, 17)
        Me.chkGuidanceCanBeSwitchedOnOrOff.TabIndex = 1
        Me.chkGuidanceCanBeSwitchedOnOrOff.Text = "Sturing kan aan/uit worden gezet."
        Me.chkGuidanceCanBeSwitchedOnOrOff.UseVisualStyleBackColor = True
        '
        'chkGuidanceIsOn
        '
        Me.chkGuidanceIsOn.AutoSize = True
        Me.chkGuidanceIsOn.Location = New System.Drawing.Point(7, 19)
        Me.chkGuidanceIsOn.Name = "chkGuidanceIsOn"
        Me.chkGuidanceIsOn.Size = New System.Drawing.Size(109, 17)
        Me.chkGuidanceIsOn.TabIndex = 0
        Me.chkGuidanceIsOn.Text = "Sturing staat aan."
        Me.chkGuidanceIsOn.UseVisualStyleBackColor = True
        '
        'TabPageResultaat
        '
        Me.TabPageResultaat.Controls.Add(Me.GroupBox2)
        Me.TabPageResultaat.Controls.Add(Me.cmdVerwijderTestResultaten)
        Me.TabPageResultaat.Location = New System.Drawing.Point(4, 22)
        Me.TabPageResultaat.Name = "TabPageResultaat"
        Me.TabPageResultaat.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPageResultaat.Size = New System.Drawing.Size(352, 255)
        Me.TabPageResultaat.TabIndex = 1
        Me.TabPageResultaat.Text = "Resultaten"
        Me.TabPageResultaat.UseVisualStyleBackColor = True
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.chkTestResultsAreStored)
        Me.GroupBox2.Location = New System.Drawing.Point(8, 16)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(327, 86)
        Me.GroupBox2.TabIndex = 4
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Resultaten"
        '
        'chkTestResultsAreStored
        '
        Me.chkTestResultsAreStored.AutoSize = True
        Me.chkTestResultsAreStored.Location = New System.Drawing.Point(6, 19)
        Me.chkTestResultsAreStored.Name = "chkTestResultsAreStored"
        Me.chkTestResultsAreStored.Size = New System.Drawing.Size(233, 17)
        Me.chkTestResultsAreStored.TabIndex = 3
        Me.chkTestResultsAreStored.Text = "Resultaten van de toetsen worden bewaard"
        Me.chkTestResultsAreStored.UseVisualStyleBackColor = True
        '
        'cmdVerwijderTestResultaten
        '
        Me.cmdVerwijderTestResultaten.Location = New System.Drawing.Point(6, 212)
        Me.cmdVerwijderTestResultaten.Name = "cmdVerwijderTestResultaten"
        Me.cmdVerwijderTestResultaten.Size = New System.Drawing.Size(160, 23)
        Me.cmdVerwijderTestResultaten.TabIndex = 2
        Me.cmdVerwijderTestResultaten.Text = "Verwijder alle Test Resultaten"
        Me.cmdVerwijderTestResultaten.UseVisualStyleBackColor = True
        '
        'TabPageNaamWachtwoord
        '
        Me.TabPageNaamWachtwoord.Controls.Add(Me.txtWachtwoord2)
        Me.TabPageNaamWachtwoord.Controls.Add(Me.lblWachtwoord2)
        Me.TabPageNaamWachtwoord.Controls.Add(Me.lblWachtwoord)
        Me.TabPageNaamWachtwoord.Controls.Add(Me.txtWachtwoord1)
        Me.TabPageNaamWachtwoord.Controls.Add(Me.lblNaamLeerling)
        Me.TabPageNaamWachtwoord.Controls.Add(Me.txtNaamLeerling)
        Me.TabPageNaamWachtwoord.Controls.Add(Me.cmdVeranderWachtwoord)
        Me.TabPageNaamWachtwoord.Location = New System.Drawing.Point(4, 22)
        Me.TabPageNaamWachtwoord.Name = "TabPageNaamWachtwoord"
        Me.TabPageNaamWachtwoord.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPageNaamWachtwoord.Size = New System.Drawing.Size(352, 255)
        Me.TabPageNaamWachtwoord.TabIndex = 2
        Me.TabPageNaamWachtwoord.Text = "Naam en Wachtwoord"
        Me.TabPageNaamWachtwoord.UseVisualStyleBackColor = True
        '
        'txtWachtwoord2
        '
        Me.txtWachtwoord2.Location = New System.Drawing.Point(15, 122)
        Me.txtWachtwoord2.Name = "txtWachtwoord2"
        Me.txtWachtwoord2.Size = New System.Drawing.Size(100, 20)
        Me.txtWachtwoord2.TabIndex = 9
        Me.txtWachtwoord2.UseSystemPasswordChar = True
        '
        'lblWachtwoord2
        '
        Me.lblWachtwoord2.AutoSize = True
        Me.lblWachtwoord2.Location = New System.Drawing.Point(15, 106)
        Me.lblWachtwoord2.Name = "lblWachtwoord2"
        Me.lblWachtwoord2.Size = New System.Drawing.Size(158, 13)
        Me.lblWachtwoord2.TabIndex = 8
        Me.lblWachtwoord2.Text = "Vul het wachtwoord opnieuw in:"
        '
        'lblWachtwoord
        '
        Me.lblWachtwoord.AutoSize = True
        Me.lblWachtwoord.Location = New System.Drawing.Point(15, 67)
        Me.lblWachtwoord.Name = "lblWachtwoord"
        Me.lblWachtwoord.Size = New System.Drawing.Size(71, 13)
        Me.lblWachtwoord.TabIndex = 7
        Me.lblWachtwoord.Text = "Wachtwoord:"
        '
        'txtWachtwoord1
        '
        Me.txtWachtwoord1.Location = New System.Drawing.Point(15, 83)
        Me.txtWachtwoord1.Name = "txtWachtwoord1"
        Me.txtWachtwoord1.Size = New System.Drawing.Size(100, 20)
        Me.txtWachtwoord1.TabIndex = 6
        Me.txtWachtwoord1.UseSystemPasswordChar = True
        '
        'lblNaamLeerling
        '
        Me.lblNaamLeerling.AutoSize = True
        Me.lblNaamLeerling.Location = New System.Drawing.Point(12, 28)
        Me.lblNaamLeerling.Name = "lblNaamLeerling"
        Me.lblNaamLeerling.Size = New System.Drawing.Size(74, 13)
        Me.lblNaamLeerling.TabIndex = 5
        Me.lblNaamLeerling.Text = "Naam leerling:"
        '
        'txtNaamLeerling
        '
        Me.txtNaamLeerling.Location = New System.Drawing.Point(15, 44)
        Me.txtNaamLeerling.Name = "txtNaamLeerling"
        Me.txtNaamLeerling.Size = New System.Drawing.Size(175, 20)
        Me.txtNaamLeerling.TabIndex = 4
        '
        'cmdVeranderWachtwoord
        '
        Me.cmdVeranderWachtwoord.Location = New System.Drawing.Point(15, 148)
        Me.cmdVeranderWachtwoord.Name = "cmdVeranderWachtwoord"
        Me.cmdVeranderWachtwoord.Size = New System.Drawing.Size(215, 23)
        Me.cmdVeranderWachtwoord.TabIndex = 2
        Me.cmdVeranderWachtwoord.Text = "Verander de naam en het wachtwoord"
        Me.cmdVeranderWachtwoord.UseVisualStyleBackColor = True
        '
        'cmdOK
        '
        Me.cmdOK.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdOK.Location = New System.Drawing.Point(192, 295)
        Me.cmdOK.Name = "cmdOK"
        Me.cmdOK.Size = New System.Drawing.Size(75, 23)
        Me.cmdOK.TabIndex = 1
        Me.cmdOK.Text = "OK"
        Me.cmdOK.UseVisualStyleBackColor = True
        '
        'cmdAnnuleer
        '
        Me.cmdAnnuleer.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdAnnuleer.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cmdAnnuleer.Location = New System.Drawing.Point(273, 295)
        Me.cmdAnnuleer.Name = "cmdAnnuleer"
        Me.cmdAnnuleer.Size = New System.Drawing.Size(75, 23)
        Me.cmdAnnuleer.TabIndex = 2
        Me.cmdAnnuleer.Text = "Annuleer"
        Me.cmdAnnuleer.UseVisualStyleBackColor = True
        '
        'frmLeerlingInstellingenWijzigen
        '
        Me.AcceptButton = Me.cmdOK
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.cmdAnnuleer
        Me.ClientSize = New System.Drawing.Size(360, 337)
        Me.Controls.Add(Me.cmdAnnuleer)
        Me.Controls.Add(Me.cmdOK)
        Me.Controls.Add(Me.TabControl1)
        Me.Name = "frmLeerlingInstellingenWijzigen"
        Me.Text = "frmLeerlingInstellingenWijzigen"
        Me.TabControl1.ResumeLayout(False)
        Me.TabPageSturing.ResumeLayout(False)
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.TabPageResultaat.ResumeLayout(False)
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.TabPageNaamWachtwoord.ResumeLayout(False)
        Me.TabPageNaamWachtwoord.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents TabPageSturing As System.Windows.Forms.TabPage
    Friend WithEvents chkGuidanceIsOn As System.Windows.Forms.CheckBox
    Friend WithEvents TabPageResultaat As System.Windows.Forms.TabPage
    Friend WithEvents cmdOK As System.Windows.Forms.Button
    Friend WithEvents cmdAnnuleer As System.Windows.Forms.Button
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents chkGuidanceCanBeSwitchedOnOrOff As System.Windows.Forms.CheckBox
    Friend WithEvents chkGuidanceStartsFromStart As System.Windows.Forms.CheckBox
    Friend WithEvents chkGuidanceCanBeRestarted As System.Windows.Forms.CheckBox
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents chkTestResultsAreStored As System.Windows.Forms.CheckBox
    Friend WithEvents cmdVerwijderTestResultaten As System.Windows.Forms.Button
    Friend WithEvents TabPageNaamWachtwoord As System.Windows.Forms.TabPage
    Friend WithEvents cmdVeranderWachtwoord As System.Windows.Forms.Button
    Friend WithEvents lblWachtwoord2 As System.Windows.Forms.Label
    Friend WithEvents lblWachtwoord As System.Windows.Forms.Label
    Friend WithEvents txtWachtwoord1 As System.Windows.Forms.TextBox
    Friend WithEvents lblNaamLeerling As System.Windows.Forms.Label
    Friend WithEvents txtNaamLeerling As System.Windows.Forms.TextBox
    Friend WithEvents txtWachtwoord2 As System.Windows.Forms.TextBox
End Class
