Imports DORMELIO.MseService
Imports Mse_LocalDB

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class mse_control_UserOptions_CSGO
    Inherits System.Windows.Forms.UserControl

    'UserControl overrides dispose to clean up the component list.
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
        Me.effect_type = New DORMELIO.mseLabel()
        Me.shoot_the_thrill = New DORMELIO.mseLabel()
        Me.light_enabled = New DORMELIO.mseLabel()
        Me.lbl_lightEffects_title = New DORMELIO.mseLabel()
        Me.lbl_Type_effect = New DORMELIO.mseLabel()
        Me.lbl_ShoottheThrill = New DORMELIO.mseLabel()
        Me.lbl_light_enabled_text = New DORMELIO.mseLabel()
        Me.getPrimary = New DORMELIO.mseLabel()
        Me.lbl_getPrimary_text = New DORMELIO.mseLabel()
        Me.oka_Enabled = New DORMELIO.mseLabel()
        Me.okn_Enabled = New DORMELIO.mseLabel()
        Me.oks_enabled = New DORMELIO.mseLabel()
        Me.lbl_onekeystart_title = New DORMELIO.mseLabel()
        Me.lbl_mousefire_text = New DORMELIO.mseLabel()
        Me.lbl_onekeystart_text = New DORMELIO.mseLabel()
        Me.lbl_oks_enabled_text = New DORMELIO.mseLabel()
        Me.lbl_getSecondary_text = New DORMELIO.mseLabel()
        Me.getSecondary = New DORMELIO.mseLabel()
        Me.SuspendLayout()
        '
        'effect_type
        '
        Me.effect_type.BackColor = System.Drawing.Color.Transparent
        Me.effect_type.Cursor = System.Windows.Forms.Cursors.Hand
        Me.effect_type.Font = New System.Drawing.Font("Vermin Vibes", 10.0!)
        Me.effect_type.ForeColor = System.Drawing.Color.White
        Me.effect_type.Glow = 9
        Me.effect_type.GlowColor = System.Drawing.Color.DarkMagenta
        Me.effect_type.Location = New System.Drawing.Point(301, 164)
        Me.effect_type.Name = "effect_type"
        Me.effect_type.ShadowColor = System.Drawing.Color.Black
        Me.effect_type.ShadowOffset = New System.Drawing.Point(6, 6)
        Me.effect_type.ShadowState = True
        Me.effect_type.Size = New System.Drawing.Size(100, 30)
        Me.effect_type.TabIndex = 199
        Me.effect_type.Text = "Pulse"
        '
        'shoot_the_thrill
        '
        Me.shoot_the_thrill.BackColor = System.Drawing.Color.Transparent
        Me.shoot_the_thrill.Cursor = System.Windows.Forms.Cursors.Hand
        Me.shoot_the_thrill.Font = New System.Drawing.Font("Vermin Vibes", 10.0!)
        Me.shoot_the_thrill.ForeColor = System.Drawing.Color.White
        Me.shoot_the_thrill.Glow = 9
        Me.shoot_the_thrill.GlowColor = System.Drawing.Color.DarkGreen
        Me.shoot_the_thrill.Location = New System.Drawing.Point(166, 194)
        Me.shoot_the_thrill.Name = "shoot_the_thrill"
        Me.shoot_the_thrill.ShadowColor = System.Drawing.Color.Black
        Me.shoot_the_thrill.ShadowOffset = New System.Drawing.Point(6, 6)
        Me.shoot_the_thrill.ShadowState = True
        Me.shoot_the_thrill.Size = New System.Drawing.Size(86, 30)
        Me.shoot_the_thrill.TabIndex = 200
        Me.shoot_the_thrill.Text = "true"
        '
        'light_enabled
        '
        Me.light_enabled.BackColor = System.Drawing.Color.Transparent
        Me.light_enabled.Cursor = System.Windows.Forms.Cursors.Hand
        Me.light_enabled.Font = New System.Drawing.Font("Vermin Vibes", 10.0!)
        Me.light_enabled.ForeColor = System.Drawing.Color.White
        Me.light_enabled.Glow = 9
        Me.light_enabled.GlowColor = System.Drawing.Color.DarkGreen
        Me.light_enabled.Location = New System.Drawing.Point(131, 164)
        Me.light_enabled.Name = "light_enabled"
        Me.light_enabled.ShadowColor = System.Drawing.Color.Black
        Me.light_enabled.ShadowOffset = New System.Drawing.Point(6, 6)
        Me.light_enabled.ShadowState = True
        Me.light_enabled.Size = New System.Drawing.Size(86, 30)
        Me.light_enabled.TabIndex = 200
        Me.light_enabled.Text = "true"
        '
        'lbl_lightEffects_title
        '
        Me.lbl_lightEffects_title.BackColor = System.Drawing.Color.Transparent
        Me.lbl_lightEffects_title.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl_lightEffects_title.Font = New System.Drawing.Font("Vermin Vibes", 14.0!)
        Me.lbl_lightEffects_title.ForeColor = System.Drawing.Color.White
        Me.lbl_lightEffects_title.GlowColor = System.Drawing.Color.Gold
        Me.lbl_lightEffects_title.Location = New System.Drawing.Point(38, 130)
        Me.lbl_lightEffects_title.Name = "lbl_lightEffects_title"
        Me.lbl_lightEffects_title.ShadowColor = System.Drawing.Color.Black
        Me.lbl_lightEffects_title.ShadowOffset = New System.Drawing.Point(6, 6)
        Me.lbl_lightEffects_title.ShadowState = True
        Me.lbl_lightEffects_title.Size = New System.Drawing.Size(170, 34)
        Me.lbl_lightEffects_title.TabIndex = 198
        Me.lbl_lightEffects_title.Text = "Light Effects"
        Me.lbl_lightEffects_title.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl_Type_effect
        '
        Me.lbl_Type_effect.BackColor = System.Drawing.Color.Transparent
        Me.lbl_Type_effect.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl_Type_effect.Font = New System.Drawing.Font("Vermin Vibes", 10.0!)
        Me.lbl_Type_effect.ForeColor = System.Drawing.Color.White
        Me.lbl_Type_effect.Glow = 9
        Me.lbl_Type_effect.GlowColor = System.Drawing.Color.RoyalBlue
        Me.lbl_Type_effect.Location = New System.Drawing.Point(223, 164)
        Me.lbl_Type_effect.Name = "lbl_Type_effect"
        Me.lbl_Type_effect.ShadowColor = System.Drawing.Color.Black
        Me.lbl_Type_effect.ShadowOffset = New System.Drawing.Point(6, 6)
        Me.lbl_Type_effect.ShadowState = True
        Me.lbl_Type_effect.Size = New System.Drawing.Size(63, 30)
        Me.lbl_Type_effect.TabIndex = 196
        Me.lbl_Type_effect.Text = "Type"
        '
        'lbl_ShoottheThrill
        '
        Me.lbl_ShoottheThrill.BackColor = System.Drawing.Color.Transparent
        Me.lbl_ShoottheThrill.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl_ShoottheThrill.Font = New System.Drawing.Font("Vermin Vibes", 10.0!)
        Me.lbl_ShoottheThrill.ForeColor = System.Drawing.Color.White
        Me.lbl_ShoottheThrill.Glow = 9
        Me.lbl_ShoottheThrill.GlowColor = System.Drawing.Color.RoyalBlue
        Me.lbl_ShoottheThrill.Location = New System.Drawing.Point(39, 194)
        Me.lbl_ShoottheThrill.Name = "lbl_ShoottheThrill"
        Me.lbl_ShoottheThrill.ShadowColor = System.Drawing.Color.Black
        Me.lbl_ShoottheThrill.ShadowOffset = New System.Drawing.Point(6, 6)
        Me.lbl_ShoottheThrill.ShadowState = True
        Me.lbl_ShoottheThrill.Size = New System.Drawing.Size(121, 30)
        Me.lbl_ShoottheThrill.TabIndex = 197
        Me.lbl_ShoottheThrill.Text = "Shoot the Thrill"
        Me.lbl_ShoottheThrill.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl_light_enabled_text
        '
        Me.lbl_light_enabled_text.BackColor = System.Drawing.Color.Transparent
        Me.lbl_light_enabled_text.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl_light_enabled_text.Font = New System.Drawing.Font("Vermin Vibes", 10.0!)
        Me.lbl_light_enabled_text.ForeColor = System.Drawing.Color.White
        Me.lbl_light_enabled_text.Glow = 9
        Me.lbl_light_enabled_text.GlowColor = System.Drawing.Color.RoyalBlue
        Me.lbl_light_enabled_text.Location = New System.Drawing.Point(39, 164)
        Me.lbl_light_enabled_text.Name = "lbl_light_enabled_text"
        Me.lbl_light_enabled_text.ShadowColor = System.Drawing.Color.Black
        Me.lbl_light_enabled_text.ShadowOffset = New System.Drawing.Point(6, 6)
        Me.lbl_light_enabled_text.ShadowState = True
        Me.lbl_light_enabled_text.Size = New System.Drawing.Size(67, 30)
        Me.lbl_light_enabled_text.TabIndex = 197
        Me.lbl_light_enabled_text.Text = "Enabled"
        Me.lbl_light_enabled_text.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'getPrimary
        '
        Me.getPrimary.BackColor = System.Drawing.Color.Transparent
        Me.getPrimary.Cursor = System.Windows.Forms.Cursors.Hand
        Me.getPrimary.Font = New System.Drawing.Font("Vermin Vibes", 10.0!)
        Me.getPrimary.ForeColor = System.Drawing.Color.White
        Me.getPrimary.Glow = 9
        Me.getPrimary.GlowColor = System.Drawing.Color.DarkGreen
        Me.getPrimary.Location = New System.Drawing.Point(131, 100)
        Me.getPrimary.Name = "getPrimary"
        Me.getPrimary.ShadowColor = System.Drawing.Color.Black
        Me.getPrimary.ShadowOffset = New System.Drawing.Point(6, 6)
        Me.getPrimary.ShadowState = True
        Me.getPrimary.Size = New System.Drawing.Size(86, 30)
        Me.getPrimary.TabIndex = 191
        Me.getPrimary.Text = "true"
        '
        'lbl_getPrimary_text
        '
        Me.lbl_getPrimary_text.BackColor = System.Drawing.Color.Transparent
        Me.lbl_getPrimary_text.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl_getPrimary_text.Font = New System.Drawing.Font("Vermin Vibes", 10.0!)
        Me.lbl_getPrimary_text.ForeColor = System.Drawing.Color.White
        Me.lbl_getPrimary_text.Glow = 9
        Me.lbl_getPrimary_text.GlowColor = System.Drawing.Color.RoyalBlue
        Me.lbl_getPrimary_text.Location = New System.Drawing.Point(39, 100)
        Me.lbl_getPrimary_text.Name = "lbl_getPrimary_text"
        Me.lbl_getPrimary_text.ShadowColor = System.Drawing.Color.Black
        Me.lbl_getPrimary_text.ShadowOffset = New System.Drawing.Point(6, 6)
        Me.lbl_getPrimary_text.ShadowState = True
        Me.lbl_getPrimary_text.Size = New System.Drawing.Size(86, 30)
        Me.lbl_getPrimary_text.TabIndex = 190
        Me.lbl_getPrimary_text.Text = "Get Primary"
        Me.lbl_getPrimary_text.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'oka_Enabled
        '
        Me.oka_Enabled.BackColor = System.Drawing.Color.Transparent
        Me.oka_Enabled.Cursor = System.Windows.Forms.Cursors.Hand
        Me.oka_Enabled.Font = New System.Drawing.Font("Vermin Vibes", 10.0!)
        Me.oka_Enabled.ForeColor = System.Drawing.Color.White
        Me.oka_Enabled.Glow = 9
        Me.oka_Enabled.GlowColor = System.Drawing.Color.DarkRed
        Me.oka_Enabled.Location = New System.Drawing.Point(315, 70)
        Me.oka_Enabled.Name = "oka_Enabled"
        Me.oka_Enabled.ShadowColor = System.Drawing.Color.Black
        Me.oka_Enabled.ShadowOffset = New System.Drawing.Point(6, 6)
        Me.oka_Enabled.ShadowState = True
        Me.oka_Enabled.Size = New System.Drawing.Size(86, 30)
        Me.oka_Enabled.TabIndex = 189
        Me.oka_Enabled.Text = "false"
        '
        'okn_Enabled
        '
        Me.okn_Enabled.BackColor = System.Drawing.Color.Transparent
        Me.okn_Enabled.Cursor = System.Windows.Forms.Cursors.Hand
        Me.okn_Enabled.Font = New System.Drawing.Font("Vermin Vibes", 10.0!)
        Me.okn_Enabled.ForeColor = System.Drawing.Color.White
        Me.okn_Enabled.Glow = 9
        Me.okn_Enabled.GlowColor = System.Drawing.Color.DarkRed
        Me.okn_Enabled.Location = New System.Drawing.Point(131, 70)
        Me.okn_Enabled.Name = "okn_Enabled"
        Me.okn_Enabled.ShadowColor = System.Drawing.Color.Black
        Me.okn_Enabled.ShadowOffset = New System.Drawing.Point(6, 6)
        Me.okn_Enabled.ShadowState = True
        Me.okn_Enabled.Size = New System.Drawing.Size(86, 30)
        Me.okn_Enabled.TabIndex = 189
        Me.okn_Enabled.Text = "false"
        '
        'oks_enabled
        '
        Me.oks_enabled.BackColor = System.Drawing.Color.Transparent
        Me.oks_enabled.Cursor = System.Windows.Forms.Cursors.Hand
        Me.oks_enabled.Font = New System.Drawing.Font("Vermin Vibes", 10.0!)
        Me.oks_enabled.ForeColor = System.Drawing.Color.White
        Me.oks_enabled.Glow = 9
        Me.oks_enabled.GlowColor = System.Drawing.Color.DarkGreen
        Me.oks_enabled.Location = New System.Drawing.Point(131, 40)
        Me.oks_enabled.Name = "oks_enabled"
        Me.oks_enabled.ShadowColor = System.Drawing.Color.Black
        Me.oks_enabled.ShadowOffset = New System.Drawing.Point(6, 6)
        Me.oks_enabled.ShadowState = True
        Me.oks_enabled.Size = New System.Drawing.Size(86, 30)
        Me.oks_enabled.TabIndex = 189
        Me.oks_enabled.Text = "true"
        '
        'lbl_onekeystart_title
        '
        Me.lbl_onekeystart_title.BackColor = System.Drawing.Color.Transparent
        Me.lbl_onekeystart_title.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl_onekeystart_title.Font = New System.Drawing.Font("Vermin Vibes", 14.0!)
        Me.lbl_onekeystart_title.ForeColor = System.Drawing.Color.White
        Me.lbl_onekeystart_title.GlowColor = System.Drawing.Color.Gold
        Me.lbl_onekeystart_title.Location = New System.Drawing.Point(38, 10)
        Me.lbl_onekeystart_title.Name = "lbl_onekeystart_title"
        Me.lbl_onekeystart_title.ShadowColor = System.Drawing.Color.Black
        Me.lbl_onekeystart_title.ShadowOffset = New System.Drawing.Point(6, 6)
        Me.lbl_onekeystart_title.ShadowState = True
        Me.lbl_onekeystart_title.Size = New System.Drawing.Size(170, 30)
        Me.lbl_onekeystart_title.TabIndex = 188
        Me.lbl_onekeystart_title.Text = "One Key Start"
        Me.lbl_onekeystart_title.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl_mousefire_text
        '
        Me.lbl_mousefire_text.BackColor = System.Drawing.Color.Transparent
        Me.lbl_mousefire_text.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl_mousefire_text.Font = New System.Drawing.Font("Vermin Vibes", 10.0!)
        Me.lbl_mousefire_text.ForeColor = System.Drawing.Color.White
        Me.lbl_mousefire_text.Glow = 9
        Me.lbl_mousefire_text.GlowColor = System.Drawing.Color.RoyalBlue
        Me.lbl_mousefire_text.Location = New System.Drawing.Point(39, 70)
        Me.lbl_mousefire_text.Name = "lbl_mousefire_text"
        Me.lbl_mousefire_text.ShadowColor = System.Drawing.Color.Black
        Me.lbl_mousefire_text.ShadowOffset = New System.Drawing.Point(6, 6)
        Me.lbl_mousefire_text.ShadowState = True
        Me.lbl_mousefire_text.Size = New System.Drawing.Size(86, 30)
        Me.lbl_mousefire_text.TabIndex = 178
        Me.lbl_mousefire_text.Text = "Normal"
        Me.lbl_mousefire_text.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl_onekeystart_text
        '
        Me.lbl_onekeystart_text.BackColor = System.Drawing.Color.Transparent
        Me.lbl_onekeystart_text.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl_onekeystart_text.Font = New System.Drawing.Font("Vermin Vibes", 10.0!)
        Me.lbl_onekeystart_text.ForeColor = System.Drawing.Color.White
        Me.lbl_onekeystart_text.Glow = 9
        Me.lbl_onekeystart_text.GlowColor = System.Drawing.Color.RoyalBlue
        Me.lbl_onekeystart_text.Location = New System.Drawing.Point(223, 70)
        Me.lbl_onekeystart_text.Name = "lbl_onekeystart_text"
        Me.lbl_onekeystart_text.ShadowColor = System.Drawing.Color.Black
        Me.lbl_onekeystart_text.ShadowOffset = New System.Drawing.Point(6, 6)
        Me.lbl_onekeystart_text.ShadowState = True
        Me.lbl_onekeystart_text.Size = New System.Drawing.Size(86, 30)
        Me.lbl_onekeystart_text.TabIndex = 179
        Me.lbl_onekeystart_text.Text = "Autoburst"
        '
        'lbl_oks_enabled_text
        '
        Me.lbl_oks_enabled_text.BackColor = System.Drawing.Color.Transparent
        Me.lbl_oks_enabled_text.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl_oks_enabled_text.Font = New System.Drawing.Font("Vermin Vibes", 10.0!)
        Me.lbl_oks_enabled_text.ForeColor = System.Drawing.Color.White
        Me.lbl_oks_enabled_text.Glow = 9
        Me.lbl_oks_enabled_text.GlowColor = System.Drawing.Color.RoyalBlue
        Me.lbl_oks_enabled_text.Location = New System.Drawing.Point(39, 40)
        Me.lbl_oks_enabled_text.Name = "lbl_oks_enabled_text"
        Me.lbl_oks_enabled_text.ShadowColor = System.Drawing.Color.Black
        Me.lbl_oks_enabled_text.ShadowOffset = New System.Drawing.Point(6, 6)
        Me.lbl_oks_enabled_text.ShadowState = True
        Me.lbl_oks_enabled_text.Size = New System.Drawing.Size(86, 30)
        Me.lbl_oks_enabled_text.TabIndex = 180
        Me.lbl_oks_enabled_text.Text = "Enabled"
        Me.lbl_oks_enabled_text.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl_getSecondary_text
        '
        Me.lbl_getSecondary_text.BackColor = System.Drawing.Color.Transparent
        Me.lbl_getSecondary_text.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl_getSecondary_text.Font = New System.Drawing.Font("Vermin Vibes", 10.0!)
        Me.lbl_getSecondary_text.ForeColor = System.Drawing.Color.White
        Me.lbl_getSecondary_text.Glow = 9
        Me.lbl_getSecondary_text.GlowColor = System.Drawing.Color.RoyalBlue
        Me.lbl_getSecondary_text.Location = New System.Drawing.Point(223, 100)
        Me.lbl_getSecondary_text.Name = "lbl_getSecondary_text"
        Me.lbl_getSecondary_text.ShadowColor = System.Drawing.Color.Black
        Me.lbl_getSecondary_text.ShadowOffset = New System.Drawing.Point(6, 6)
        Me.lbl_getSecondary_text.ShadowState = True
        Me.lbl_getSecondary_text.Size = New System.Drawing.Size(86, 30)
        Me.lbl_getSecondary_text.TabIndex = 190
        Me.lbl_getSecondary_text.Text = "Secondary"
        Me.lbl_getSecondary_text.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'getSecondary
        '
        Me.getSecondary.BackColor = System.Drawing.Color.Transparent
        Me.getSecondary.Cursor = System.Windows.Forms.Cursors.Hand
        Me.getSecondary.Font = New System.Drawing.Font("Vermin Vibes", 10.0!)
        Me.getSecondary.ForeColor = System.Drawing.Color.White
        Me.getSecondary.Glow = 9
        Me.getSecondary.GlowColor = System.Drawing.Color.DarkGreen
        Me.getSecondary.Location = New System.Drawing.Point(315, 100)
        Me.getSecondary.Name = "getSecondary"
        Me.getSecondary.ShadowColor = System.Drawing.Color.Black
        Me.getSecondary.ShadowOffset = New System.Drawing.Point(6, 6)
        Me.getSecondary.ShadowState = True
        Me.getSecondary.Size = New System.Drawing.Size(86, 30)
        Me.getSecondary.TabIndex = 191
        Me.getSecondary.Text = "true"
        '
        'mse_control_UserOptions_CSGO
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.ControlDarkDark
        Me.Controls.Add(Me.effect_type)
        Me.Controls.Add(Me.shoot_the_thrill)
        Me.Controls.Add(Me.light_enabled)
        Me.Controls.Add(Me.lbl_lightEffects_title)
        Me.Controls.Add(Me.lbl_Type_effect)
        Me.Controls.Add(Me.lbl_ShoottheThrill)
        Me.Controls.Add(Me.lbl_light_enabled_text)
        Me.Controls.Add(Me.getSecondary)
        Me.Controls.Add(Me.lbl_getSecondary_text)
        Me.Controls.Add(Me.getPrimary)
        Me.Controls.Add(Me.lbl_getPrimary_text)
        Me.Controls.Add(Me.oka_Enabled)
        Me.Controls.Add(Me.okn_Enabled)
        Me.Controls.Add(Me.oks_enabled)
        Me.Controls.Add(Me.lbl_onekeystart_title)
        Me.Controls.Add(Me.lbl_mousefire_text)
        Me.Controls.Add(Me.lbl_onekeystart_text)
        Me.Controls.Add(Me.lbl_oks_enabled_text)
        Me.DoubleBuffered = True
        Me.Name = "mse_control_UserOptions_CSGO"
        Me.Size = New System.Drawing.Size(425, 250)
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents lbl_mousefire_text As mseLabel
    Friend WithEvents lbl_onekeystart_text As mseLabel
    Friend WithEvents lbl_oks_enabled_text As mseLabel
    Friend WithEvents lbl_onekeystart_title As mseLabel
    Friend WithEvents oks_enabled As mseLabel
    Friend WithEvents okn_Enabled As mseLabel
    Friend WithEvents oka_Enabled As mseLabel
    Friend WithEvents getPrimary As mseLabel
    Friend WithEvents lbl_getPrimary_text As mseLabel
    Friend WithEvents effect_type As mseLabel
    Friend WithEvents light_enabled As mseLabel
    Friend WithEvents lbl_lightEffects_title As mseLabel
    Friend WithEvents lbl_Type_effect As mseLabel
    Friend WithEvents lbl_light_enabled_text As mseLabel
    Friend WithEvents lbl_ShoottheThrill As mseLabel
    Friend WithEvents shoot_the_thrill As mseLabel
    Friend WithEvents lbl_getSecondary_text As mseLabel
    Friend WithEvents getSecondary As mseLabel
End Class
