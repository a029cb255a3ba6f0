<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmNieuweLeerling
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
        Me.txtNieuweLeerling = New System.Windows.Forms.TextBox()
        Me.cmdOK = New System.Windows.Forms.Button()
        Me.cmdAnnuleer = New System.Windows.Forms.Button()
        Me.txtWachtwoord = New System.Windows.Forms.TextBox()
        Me.lblWachtwoord = New System.Windows.Forms.Label()
        Me.SuspendLayout()
        '
        'txtNieuweLeerling
        '
        Me.txtNieuweLeerling.AllowDrop = True
        Me.txtNieuweLeerling.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.txtNieuweLeerling.Location = New System.Drawing.Point(12, 12)
        Me.txtNieuweLeerling.Multiline = True
        Me.txtNieuweLeerling.Name = "txtNieuweLeerling"
        Me.txtNieuweLeerling.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me.txtNieuweLeerling.Size = New System.Drawing.Size(224, 255)
        Me.txtNieuweLeerling.TabIndex = 0
        '
        'cmdOK
        '
        Me.cmdOK.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdOK.Location = New System.Drawing.Point(76, 325)
        Me.cmdOK.Name = "cmdOK"
        Me.cmdOK.Size = New System.Drawing.Size(75, 23)
        Me.cmdOK.TabIndex = 1
        Me.cmdOK.Text = "OK"
        Me.cmdOK.UseVisualStyleBackColor = True
        '
        'cmdAnnuleer
        '
        Me.cmdAnnuleer.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdAnnuleer.Location = New System.Drawing.Point(157, 325)
        Me.cmdAnnuleer.Name = "cmdAnnuleer"
        Me.cmdAnnuleer.Size = New System.Drawing.Size(75, 23)
        Me.cmdAnnuleer.TabIndex = 2
        Me.cmdAnnuleer.Text = "Annuleer"
        Me.cmdAnnuleer.UseVisualStyleBackColor = True
        '
        'txtWachtwoord
        '
        Me.txtWachtwoord.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtWachtwoord.Location = New System.Drawing.Point(82, 289)
        Me.txtWachtwoord.Name = "txtWachtwoord"
        Me.txtWachtwoord.Size = New System.Drawing.Size(150, 20)
        Me.txtWachtwoord.TabIndex = 3
        Me.txtWachtwoord.Text = "12345"
        '
        'lblWachtwoord
        '
        Me.lblWachtwoord.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblWachtwoord.AutoSize = True
        Me.lblWachtwoord.Location = New System.Drawing.Point(5, 289)
        Me.lblWachtwoord.Name = "lblWachtwoord"
        Me.lblWachtwoord.Size = New System.Drawing.Size(71, 13)
        Me.lblWachtwoord.TabIndex = 4
        Me.lblWachtwoord.Text = "Wachtwoord:"
        '
        'frmNieuweLeerling
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(244, 364)
        Me.Controls.Add(Me.lblWachtwoord)
        Me.Controls.Add(Me.txtWachtwoord)
        Me.Controls.Add(Me.cmdAnnuleer)
        Me.Controls.Add(Me.cmdOK)
        Me.Controls.Add(Me.txtNieuweLeerling)
        Me.MinimumSize = New System.Drawing.Size(260, 200)
        Me.Name = "frmNieuweLeerling"
        Me.Text = "Nieuwe Leerling"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents txtNieuweLeerling As System.Windows.Forms.TextBox
    Friend WithEvents cmdOK As System.Windows.Forms.Button
    Friend WithEvents cmdAnnuleer As System.Windows.Forms.Button
    Friend WithEvents txtWachtwoord As System.Windows.Forms.TextBox
    Friend WithEvents lblWachtwoord As System.Windows.Forms.Label
End Class
