<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmTekstenWijzigen1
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
        Me.TextBox1 = New System.Windows.Forms.TextBox
        Me.cmdSluiten = New System.Windows.Forms.Button
        Me.cmdBewaren = New System.Windows.Forms.Button
        Me.TextBox2 = New System.Windows.Forms.TextBox
        Me.lblOrgineleFile = New System.Windows.Forms.Label
        Me.lblTeVertalenFile = New System.Windows.Forms.Label
        Me.cmdKiesBestand = New System.Windows.Forms.Button
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog
        Me.ListBox1 = New System.Windows.Forms.ListBox
        Me.ListBox2 = New System.Windows.Forms.ListBox
        Me.SaveFileDialog1 = New System.Windows.Forms.SaveFileDialog
        Me.cmdAanvullen = New System.Windows.Forms.Button
        Me.cmdOpschonen = New System.Windows.Forms.Button
        Me.lblAantalTeVertalen = New System.Windows.Forms.Label
        Me.lblAantalOrigineel = New System.Windows.Forms.Label
        Me.SuspendLayout()
        '
        'TextBox1
        '
        Me.TextBox1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TextBox1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox1.Location = New System.Drawing.Point(233, 50)
        Me.TextBox1.Multiline = True
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.ReadOnly = True
        Me.TextBox1.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me.TextBox1.Size = New System.Drawing.Size(430, 135)
        Me.TextBox1.TabIndex = 1
        Me.TextBox1.WordWrap = False
        '
        'cmdSluiten
        '
        Me.cmdSluiten.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdSluiten.Location = New System.Drawing.Point(586, 434)
        Me.cmdSluiten.Name = "cmdSluiten"
        Me.cmdSluiten.Size = New System.Drawing.Size(75, 23)
        Me.cmdSluiten.TabIndex = 2
        Me.cmdSluiten.Text = "Sluiten"
        Me.cmdSluiten.UseVisualStyleBackColor = True
        '
        'cmdBewaren
        '
        Me.cmdBewaren.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdBewaren.Enabled = False
        Me.cmdBewaren.Location = New System.Drawing.Point(505, 434)
        Me.cmdBewaren.Name = "cmdBewaren"
        Me.cmdBewaren.Size = New System.Drawing.Size(75, 23)
        Me.cmdBewaren.TabIndex = 4
        Me.cmdBewaren.Text = "Bewaren"
        Me.cmdBewaren.UseVisualStyleBackColor = True
        '
        'TextBox2
        '
        Me.TextBox2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TextBox2.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox2.Location = New System.Drawing.Point(240, 214)
        Me.TextBox2.Multiline = True
        Me.TextBox2.Name = "TextBox2"
        Me.TextBox2.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me.TextBox2.Size = New System.Drawing.Size(430, 174)
        Me.TextBox2.TabIndex = 6
        '
        'lblOrgineleFile
        '
        Me.lblOrgineleFile.AutoSize = True
        Me.lblOrgineleFile.Location = New System.Drawing.Point(12, 34)
        Me.lblOrgineleFile.Name = "lblOrgineleFile"
        Me.lblOrgineleFile.Size = New System.Drawing.Size(64, 13)
        Me.lblOrgineleFile.TabIndex = 9
        Me.lblOrgineleFile.Text = "Originele file"
        '
        'lblTeVertalenFile
        '
        Me.lblTeVertalenFile.AutoSize = True
        Me.lblTeVertalenFile.Location = New System.Drawing.Point(143, 199)
        Me.lblTeVertalenFile.Name = "lblTeVertalenFile"
        Me.lblTeVertalenFile.Size = New System.Drawing.Size(77, 13)
        Me.lblTeVertalenFile.TabIndex = 10
        Me.lblTeVertalenFile.Text = "Te vertalen file"
        '
        'cmdKiesBestand
        '
        Me.cmdKiesBestand.Location = New System.Drawing.Point(97, 190)
        Me.cmdKiesBestand.Name = "cmdKiesBestand"
        Me.cmdKiesBestand.Size = New System.Drawing.Size(39, 23)
        Me.cmdKiesBestand.TabIndex = 11
        Me.cmdKiesBestand.Text = ". . ."
        Me.cmdKiesBestand.UseVisualStyleBackColor = True
        '
        'OpenFileDialog1
        '
        Me.OpenFileDialog1.FileName = "OpenFileDialog1"
        '
        'ListBox1
        '
        Me.ListBox1.AllowDrop = True
        Me.ListBox1.Enabled = False
        Me.ListBox1.FormattingEnabled = True
        Me.ListBox1.Location = New System.Drawing.Point(12, 50)
        Me.ListBox1.Name = "ListBox1"
        Me.ListBox1.Size = New System.Drawing.Size(215, 134)
        Me.ListBox1.TabIndex = 12
        '
        'ListBox2
        '
        Me.ListBox2.AllowDrop = True
        Me.ListBox2.Enabled = False
        Me.ListBox2.FormattingEnabled = True
        Me.ListBox2.Location = New System.Drawing.Point(15, 215)
        Me.ListBox2.Name = "ListBox2"
        Me.ListBox2.Size = New System.Drawing.Size(218, 173)
        Me.ListBox2.TabIndex = 13
        '
        'cmdAanvullen
        '
        Me.cmdAanvullen.Location = New System.Drawing.Point(15, 396)
        Me.cmdAanvullen.Name = "cmdAanvullen"
        Me.cmdAanvullen.Size = New System.Drawing.Size(75, 23)
        Me.cmdAanvullen.TabIndex = 14
        Me.cmdAanvullen.Text = "Aanvullen"
        Me.cmdAanvullen.UseVisualStyleBackColor = True
        '
        'cmdOpschonen
        '
        Me.cmdOpschonen.Location = New System.Drawing.Point(97, 395)
        Me.cmdOpschonen.Name = "cmdOpschonen"
        Me.cmdOpschonen.Size = New System.Drawing.Size(75, 23)
        Me.cmdOpschonen.TabIndex = 15
        Me.cmdOpschonen.Text = "Opschonen"
        Me.cmdOpschonen.UseVisualStyleBackColor = True
        '
        'lblAantalTeVertalen
        '
        Me.lblAantalTeVertalen.AutoSize = True
        Me.lblAantalTeVertalen.Location = New System.Drawing.Point(258, 195)
        Me.lblAantalTeVertalen.Name = "lblAantalTeVertalen"
        Me.lblAantalTeVertalen.Size = New System.Drawing.Size(13, 13)
        Me.lblAantalTeVertalen.TabIndex = 16
        Me.lblAantalTeVertalen.Text = "0"
        '
        'lblAantalOrigineel
        '
        Me.lblAantalOrigineel.AutoSize = True
        Me.lblAantalOrigineel.Location = New System.Drawing.Point(237, 34)
        Me.lblAantalOrigineel.Name = "lblAantalOrigineel"
        Me.lblAantalOrigineel.Size = New System.Drawing.Size(13, 13)
        Me.lblAantalOrigineel.TabIndex = 17
        Me.lblAantalOrigineel.Text = "0"
        '
        'frmTekstenWijzigen1
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(673, 469)
        Me.Controls.Add(Me.lblAantalOrigineel)
        Me.Controls.Add(Me.lblAantalTeVertalen)
        Me.Controls.Add(Me.cmdOpschonen)
        Me.Controls.Add(Me.cmdAanvullen)
        Me.Controls.Add(Me.ListBox2)
        Me.Controls.Add(Me.ListBox1)
        Me.Controls.Add(Me.cmdKiesBestand)
        Me.Controls.Add(Me.lblTeVertalenFile)
        Me.Controls.Add(Me.lblOrgineleFile)
        Me.Controls.Add(Me.TextBox2)
        Me.Controls.Add(Me.cmdBewaren)
        Me.Controls.Add(Me.cmdSluiten)
        Me.Controls.Add(Me.TextBox1)
        Me.Name = "frmTekstenWijzigen1"
        Me.Text = "VertaalHulpmiddel"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
    Friend WithEvents cmdSluiten As System.Windows.Forms.Button
    Friend WithEvents cmdBewaren As System.Windows.Forms.Button
    Friend WithEvents TextBox2 As System.Windows.Forms.TextBox
    Friend WithEvents lblOrgineleFile As System.Windows.Forms.Label
    Friend WithEvents lblTeVertalenFile As System.Windows.Forms.Label
    Friend WithEvents cmdKiesBestand As System.Windows.Forms.Button
    Friend WithEvents OpenFileDialog1 As System.Windows.Forms.OpenFileDialog
    Friend WithEvents ListBox1 As System.Windows.Forms.ListBox
    Friend WithEvents ListBox2 As System.Windows.Forms.ListBox
    Friend WithEvents SaveFileDialog1 As System.Windows.Forms.SaveFileDialog
    Friend WithEvents cmdAanvullen As System.Windows.Forms.Button
    Friend WithEvents cmdOpschonen As System.Windows.Forms.Button
    Friend WithEvents lblAantalTeVertalen As System.Windows.Forms.Label
    Friend WithEvents lblAantalOrigineel As System.Windows.Forms.Label

End Class
