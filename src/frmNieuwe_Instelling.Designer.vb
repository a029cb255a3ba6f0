<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class frmNieuwe_Instelling
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()>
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
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.txtNaam = New System.Windows.Forms.TextBox()
        Me.lblNaam = New System.Windows.Forms.Label()
        Me.lblMapIni = New System.Windows.Forms.Label()
        Me.lblMapResultaten = New System.Windows.Forms.Label()
        Me.txtIni = New System.Windows.Forms.TextBox()
        Me.txtResultaten = New System.Windows.Forms.TextBox()
        Me.cmdOK = New System.Windows.Forms.Button()
        Me.cmdCancel = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'txtNaam
        '
        Me.txtNaam.Location = New System.Drawing.Point(100, 12)
        Me.txtNaam.Name = "txtNaam"
        Me.txtNaam.Size = New System.Drawing.Size(122, 20)
        Me.txtNaam.TabIndex = 0
        '
        'lblNaam
        '
        Me.lblNaam.AutoSize = True
        Me.lblNaam.Location = New System.Drawing.Point(12, 19)
        Me.lblNaam.Name = "lblNaam"
        Me.lblNaam.Size = New System.Drawing.Size(35, 13)
        Me.lblNaam.TabIndex = 1
        Me.lblNaam.Text = "Naam"
        '
        'lblMapIni
        '
        Me.lblMapIni.AutoSize = True
        Me.lblMapIni.Location = New System.Drawing.Point(13, 68)
        Me.lblMapIni.Name = "lblMapIni"
        Me.lblMapIni.Size = New System.Drawing.Size(79, 13)
        Me.lblMapIni.TabIndex = 2
        Me.lblMapIni.Text = "BestandsNaam"
        '
        'lblMapResultaten
        '
        Me.lblMapResultaten.AutoSize = True
        Me.lblMapResultaten.Location = New System.Drawing.Point(12, 115)
        Me.lblMapResultaten.Name = "lblMapResultaten"
        Me.lblMapResultaten.Size = New System.Drawing.Size(82, 13)
        Me.lblMapResultaten.TabIndex = 3
        Me.lblMapResultaten.Text = "Map Resultaten"
        '
        'txtIni
        '
        Me.txtIni.Enabled = False
        Me.txtIni.Location = New System.Drawing.Point(100, 61)
        Me.txtIni.Name = "txtIni"
        Me.txtIni.Size = New System.Drawing.Size(465, 20)
        Me.txtIni.TabIndex = 1
        '
        'txtResultaten
        '
        Me.txtResultaten.Enabled = False
        Me.txtResultaten.Location = New System.Drawing.Point(100, 108)
        Me.txtResultaten.Name = "txtResultaten"
        Me.txtResultaten.Size = New System.Drawing.Size(465, 20)
        Me.txtResultaten.TabIndex = 2
        '
        'cmdOK
        '
        Me.cmdOK.Location = New System.Drawing.Point(398, 149)
        Me.cmdOK.Name = "cmdOK"
        Me.cmdOK.Size = New System.Drawing.Size(75, 23)
        Me.cmdOK.TabIndex = 3
        Me.cmdOK.Text = "OK"
        Me.cmdOK.UseVisualStyleBackColor = True
        '
        'cmdCancel
        '
        Me.cmdCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cmdCancel.Location = New System.Drawing.Point(490, 149)
        Me.cmdCancel.Name = "cmdCancel"
        Me.cmdCancel.Size = New System.Drawing.Size(75, 23)
        Me.cmdCancel.TabIndex = 4
        Me.cmdCancel.Text = "Annuleer"
        Me.cmdCancel.UseVisualStyleBackColor = True
        '
        'frmNieuwe_Instelling
        '
        Me.AcceptButton = Me.cmdOK
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.cmdCancel
        Me.ClientSize = New System.Drawing.Size(590, 184)
        Me.Controls.Add(Me.cmdCancel)
        Me.Controls.Add(Me.cmdOK)
        Me.Controls.Add(Me.txtResultaten)
        Me.Controls.Add(Me.txtIni)
        Me.Controls.Add(Me.lblMapResultaten)
        Me.Controls.Add(Me.lblMapIni)
        Me.Controls.Add(Me.lblNaam)
        Me.Controls.Add(Me.txtNaam)
        Me.Name = "frmNieuwe_Instelling"
        Me.Text = "Nieuwe Instelling (Klas)"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents txtNaam As System.Windows.Forms.TextBox
    Friend WithEvents lblNaam As System.Windows.Forms.Label
    Friend WithEvents lblMapIni As System.Windows.Forms.Label
    Friend WithEvents lblMapResultaten As System.Windows.Forms.Label
    Friend WithEvents txtIni As System.Windows.Forms.TextBox
    Friend WithEvents txtResultaten As System.Windows.Forms.TextBox
    Friend WithEvents cmdOK As System.Windows.Forms.Button
    Friend WithEvents cmdCancel As System.Windows.Forms.Button
End Class
