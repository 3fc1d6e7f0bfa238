<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class mse_control_loadout_PUBG
    Inherits System.Windows.Forms.UserControl

    'Control remplace la méthode Dispose pour nettoyer la liste des composants.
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

    'Requise par le Concepteur de composants Windows
    Private components As System.ComponentModel.IContainer

    'REMARQUE : la procédure suivante est requise par le Concepteur de composants Windows
    'Elle peut être modifiée à l'aide du Concepteur de composants Windows.  
    'Ne la modifiez pas à l'aide de l'éditeur de code.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.lblSelect = New DORMELIO.mseLabel()
        Me.lblWeaponName = New DORMELIO.mseLabel()
        Me.SuspendLayout()
        '
        'lblSelect
        '
        Me.lblSelect.BackColor = System.Drawing.Color.Transparent
        Me.lblSelect.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblSelect.Font = New System.Drawing.Font("Vermin Vibes", 9.0!)
        Me.lblSelect.ForeColor = System.Drawing.Color.White
        Me.lblSelect.Glow = 9
        Me.lblSelect.GlowColor = System.Drawing.Color.RoyalBlue
        Me.lblSelect.Location = New System.Drawing.Point(20, 80)
        Me.lblSelect.Name = "lblSelect"
        Me.lblSelect.ShadowColor = System.Drawing.Color.Black
        Me.lblSelect.ShadowOffset = New System.Drawing.Point(4, 4)
        Me.lblSelect.ShadowState = True
        Me.lblSelect.Size = New System.Drawing.Size(120, 16)
        Me.lblSelect.TabIndex = 120
        Me.lblSelect.Text = "Select"
        '
        'lblWeaponName
        '
        Me.lblWeaponName.BackColor = System.Drawing.Color.Transparent
        Me.lblWeaponName.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblWeaponName.Font = New System.Drawing.Font("Vermin Vibes", 9.0!)
        Me.lblWeaponName.ForeColor = System.Drawing.Color.White
        Me.lblWeaponName.Glow = 9
        Me.lblWeaponName.GlowColor = System.Drawing.Color.RoyalBlue
        Me.lblWeaponName.Location = New System.Drawing.Point(30, 15)
        Me.lblWeaponName.Name = "lblWeaponName"
        Me.lblWeaponName.ShadowColor = System.Drawing.Color.Black
        Me.lblWeaponName.ShadowOffset = New System.Drawing.Point(4, 4)
        Me.lblWeaponName.ShadowState = True
        Me.lblWeaponName.Size = New System.Drawing.Size(100, 25)
        Me.lblWeaponName.TabIndex = 118
        Me.lblWeaponName.Text = "weapon name"
        '
        'mse_control_loadout
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.ControlDarkDark
        Me.Controls.Add(Me.lblSelect)
        Me.Controls.Add(Me.lblWeaponName)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.DoubleBuffered = True
        Me.Name = "mse_control_loadout"
        Me.Size = New System.Drawing.Size(160, 110)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents lblWeaponName As mseLabel
    Friend WithEvents lblSelect As mseLabel
End Class
