<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class mse_submain_Configure_BF3
    Inherits System.Windows.Forms.UserControl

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

    Private components As System.ComponentModel.IContainer

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.Mse_control_weaponselector_BF31 = New DORMELIO.mse_control_weaponselector_BF3()
        Me.Mse_control_GraphRecoil_BF31 = New DORMELIO.mse_control_GraphRecoil_BF3()
        Me.Mse_control_normalmacro_BF31 = New DORMELIO.mse_control_normalmacro_BF3()
        Me.Mse_control_bursted_macro_BF31 = New DORMELIO.mse_control_bursted_macro_BF3()
        Me.Mse_control_AimMode_macro_BF31 = New DORMELIO.mse_control_AimMode_macro_BF3()
        Me.Mse_control_Autoburst1_BF31 = New DORMELIO.mse_control_Autoburst1_BF3()
        Me.Mse_control_Autoburst2_BF31 = New DORMELIO.mse_control_Autoburst2_BF3()
        Me.lbl_loadout = New DORMELIO.mseLabel()
        Me.button_save = New DORMELIO.mseLabel()
        Me.SuspendLayout()
        '
        'Mse_control_weaponselector_BF31
        '
        Me.Mse_control_weaponselector_BF31.BackColor = System.Drawing.Color.Transparent
        Me.Mse_control_weaponselector_BF31.Location = New System.Drawing.Point(20, 20)
        Me.Mse_control_weaponselector_BF31.Name = "Mse_control_weaponselector_BF31"
        Me.Mse_control_weaponselector_BF31.Size = New System.Drawing.Size(200, 130)
        Me.Mse_control_weaponselector_BF31.TabIndex = 0
        '
        'Mse_control_GraphRecoil_BF31
        '
        Me.Mse_control_GraphRecoil_BF31.BackColor = System.Drawing.Color.Transparent
        Me.Mse_control_GraphRecoil_BF31.Location = New System.Drawing.Point(20, 170)
        Me.Mse_control_GraphRecoil_BF31.Name = "Mse_control_GraphRecoil_BF31"
        Me.Mse_control_GraphRecoil_BF31.Size = New System.Drawing.Size(200, 300)
        Me.Mse_control_GraphRecoil_BF31.TabIndex = 1
        '
        'Mse_control_normalmacro_BF31
        '
        Me.Mse_control_normalmacro_BF31.BackColor = System.Drawing.Color.Transparent
        Me.Mse_control_normalmacro_BF31.Location = New System.Drawing.Point(250, 20)
        Me.Mse_control_normalmacro_BF31.Name = "Mse_control_normalmacro_BF31"
        Me.Mse_control_normalmacro_BF31.Size = New System.Drawing.Size(200, 130)
        Me.Mse_control_normalmacro_BF31.TabIndex = 2
        '
        'Mse_control_bursted_macro_BF31
        '
        Me.Mse_control_bursted_macro_BF31.BackColor = System.Drawing.Color.Transparent
        Me.Mse_control_bursted_macro_BF31.Location = New System.Drawing.Point(250, 170)
        Me.Mse_control_bursted_macro_BF31.Name = "Mse_control_bursted_macro_BF31"
        Me.Mse_control_bursted_macro_BF31.Size = New System.Drawing.Size(200, 130)
        Me.Mse_control_bursted_macro_BF31.TabIndex = 3
        '
        'Mse_control_AimMode_macro_BF31
        '
        Me.Mse_control_AimMode_macro_BF31.BackColor = System.Drawing.Color.Transparent
        Me.Mse_control_AimMode_macro_BF31.Location = New System.Drawing.Point(250, 320)
        Me.Mse_control_AimMode_macro_BF31.Name = "Mse_control_AimMode_macro_BF31"
        Me.Mse_control_AimMode_macro_BF31.Size = New System.Drawing.Size(200, 190)
        Me.Mse_control_AimMode_macro_BF31.TabIndex = 4
        '
        'Mse_control_Autoburst1_BF31
        '
        Me.Mse_control_Autoburst1_BF31.BackColor = System.Drawing.Color.Transparent
        Me.Mse_control_Autoburst1_BF31.Location = New System.Drawing.Point(480, 20)
        Me.Mse_control_Autoburst1_BF31.Name = "Mse_control_Autoburst1_BF31"
        Me.Mse_control_Autoburst1_BF31.Size = New System.Drawing.Size(200, 240)
        Me.Mse_control_Autoburst1_BF31.TabIndex = 5
        '
        'Mse_control_Autoburst2_BF31
        '
        Me.Mse_control_Autoburst2_BF31.BackColor = System.Drawing.Color.Transparent
        Me.Mse_control_Autoburst2_BF31.Location = New System.Drawing.Point(710, 20)
        Me.Mse_control_Autoburst2_BF31.Name = "Mse_control_Autoburst2_BF31"
        Me.Mse_control_Autoburst2_BF31.Size = New System.Drawing.Size(200, 240)
        Me.Mse_control_Autoburst2_BF31.TabIndex = 6
        '
        'lbl_loadout
        '
        Me.lbl_loadout.BackColor = System.Drawing.Color.Transparent
        Me.lbl_loadout.Font = New System.Drawing.Font("Vermin Vibes", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_loadout.ForeColor = System.Drawing.Color.White
        Me.lbl_loadout.Glow = 12
        Me.lbl_loadout.GlowColor = System.Drawing.Color.DarkRed
        Me.lbl_loadout.Location = New System.Drawing.Point(480, 290)
        Me.lbl_loadout.Name = "lbl_loadout"
        Me.lbl_loadout.ShadowColor = System.Drawing.Color.Black
        Me.lbl_loadout.ShadowOffset = New System.Drawing.Point(6, 6)
        Me.lbl_loadout.ShadowState = True
        Me.lbl_loadout.Size = New System.Drawing.Size(430, 39)
        Me.lbl_loadout.TabIndex = 7
        Me.lbl_loadout.Text = "loadout"
        Me.lbl_loadout.TextAlign = System.Drawing.ContentAlignment.TopLeft
        '
        'button_save
        '
        Me.button_save.BackColor = System.Drawing.Color.Transparent
        Me.button_save.Cursor = System.Windows.Forms.Cursors.Hand
        Me.button_save.Font = New System.Drawing.Font("Vermin Vibes", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.button_save.ForeColor = System.Drawing.Color.White
        Me.button_save.Glow = 12
        Me.button_save.GlowColor = System.Drawing.Color.DarkRed
        Me.button_save.Location = New System.Drawing.Point(832, 480)
        Me.button_save.Name = "button_save"
        Me.button_save.ShadowColor = System.Drawing.Color.Black
        Me.button_save.ShadowOffset = New System.Drawing.Point(6, 6)
        Me.button_save.ShadowState = True
        Me.button_save.Size = New System.Drawing.Size(78, 39)
        Me.button_save.TabIndex = 8
        Me.button_save.Text = "save"
        Me.button_save.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.button_save.Visible = False
        '
        'mse_submain_Configure_BF3
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.ControlDarkDark
        Me.Controls.Add(Me.Mse_control_weaponselector_BF31)
        Me.Controls.Add(Me.Mse_control_GraphRecoil_BF31)
        Me.Controls.Add(Me.Mse_control_normalmacro_BF31)
        Me.Controls.Add(Me.Mse_control_bursted_macro_BF31)
        Me.Controls.Add(Me.Mse_control_AimMode_macro_BF31)
        Me.Controls.Add(Me.Mse_control_Autoburst1_BF31)
        Me.Controls.Add(Me.Mse_control_Autoburst2_BF31)
        Me.Controls.Add(Me.lbl_loadout)
        Me.Controls.Add(Me.button_save)
        Me.DoubleBuffered = True
        Me.Name = "mse_submain_Configure_BF3"
        Me.Size = New System.Drawing.Size(950, 540)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Mse_control_weaponselector_BF31 As DORMELIO.mse_control_weaponselector_BF3
    Friend WithEvents Mse_control_GraphRecoil_BF31 As DORMELIO.mse_control_GraphRecoil_BF3
    Friend WithEvents Mse_control_normalmacro_BF31 As DORMELIO.mse_control_normalmacro_BF3
    Friend WithEvents Mse_control_bursted_macro_BF31 As DORMELIO.mse_control_bursted_macro_BF3
    Friend WithEvents Mse_control_AimMode_macro_BF31 As DORMELIO.mse_control_AimMode_macro_BF3
    Friend WithEvents Mse_control_Autoburst1_BF31 As DORMELIO.mse_control_Autoburst1_BF3
    Friend WithEvents Mse_control_Autoburst2_BF31 As DORMELIO.mse_control_Autoburst2_BF3
    Friend WithEvents lbl_loadout As DORMELIO.mseLabel
    Friend WithEvents button_save As DORMELIO.mseLabel
End Class
