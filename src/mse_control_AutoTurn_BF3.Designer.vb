<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class mse_control_AutoTurn_BF3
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
        Me.lbl_aimmode_text = New DORMELIO.mseLabel()
        Me.effect_type = New DORMELIO.mseLabel()
        Me.light_enabled = New DORMELIO.mseLabel()
        Me.lbl_lightEffects_title = New DORMELIO.mseLabel()
        Me.lbl_Type_effect = New DORMELIO.mseLabel()
        Me.lbl_light_enabled_text = New DORMELIO.mseLabel()
        Me.aim_mode = New DORMELIO.mseLabel()
        Me.turn_mode = New DORMELIO.mseLabel()
        Me.autoturn_isenabled = New DORMELIO.mseLabel()
        Me.lbl_turn_title = New DORMELIO.mseLabel()
        Me.lbl_mode = New DORMELIO.mseLabel()
        Me.lbl_mousefire_text = New DORMELIO.mseLabel()
        Me.lbl_enabled = New DORMELIO.mseLabel()
        Me.lbl_sniperassault_text = New DORMELIO.mseLabel()
        Me.lbl_sniperassault = New DORMELIO.mseLabel()
        Me.sniperassault_value = New DORMELIO.mseLabel()
        Me.quickscope_ms = New DORMELIO.mse_small_numeric_Horizontal()
        Me.lbl_quickscope = New DORMELIO.mseLabel()
        Me.SuspendLayout()
        '
        'lbl_aimmode_text
        '
        Me.lbl_aimmode_text.BackColor = System.Drawing.Color.Transparent
        Me.lbl_aimmode_text.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl_aimmode_text.Font = New System.Drawing.Font("Vermin Vibes", 14.0!)
        Me.lbl_aimmode_text.ForeColor = System.Drawing.Color.White
        Me.lbl_aimmode_text.GlowColor = System.Drawing.Color.Gold
        Me.lbl_aimmode_text.Location = New System.Drawing.Point(218, 10)
        Me.lbl_aimmode_text.Name = "lbl_aimmode_text"
        Me.lbl_aimmode_text.ShadowColor = System.Drawing.Color.Black
        Me.lbl_aimmode_text.ShadowOffset = New System.Drawing.Point(6, 6)
        Me.lbl_aimmode_text.ShadowState = True
        Me.lbl_aimmode_text.Size = New System.Drawing.Size(140, 34)
        Me.lbl_aimmode_text.TabIndex = 201
        Me.lbl_aimmode_text.Text = "AimMode - Zoom"
        Me.lbl_aimmode_text.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'effect_type
        '
        Me.effect_type.BackColor = System.Drawing.Color.Transparent
        Me.effect_type.Cursor = System.Windows.Forms.Cursors.Hand
        Me.effect_type.Font = New System.Drawing.Font("Vermin Vibes", 10.0!)
        Me.effect_type.ForeColor = System.Drawing.Color.White
        Me.effect_type.Glow = 9
        Me.effect_type.GlowColor = System.Drawing.Color.DarkMagenta
        Me.effect_type.Location = New System.Drawing.Point(301, 188)
        Me.effect_type.Name = "effect_type"
        Me.effect_type.ShadowColor = System.Drawing.Color.Black
        Me.effect_type.ShadowOffset = New System.Drawing.Point(6, 6)
        Me.effect_type.ShadowState = True
        Me.effect_type.Size = New System.Drawing.Size(100, 30)
        Me.effect_type.TabIndex = 199
        Me.effect_type.Text = "Pulse"
        '
        'light_enabled
        '
        Me.light_enabled.BackColor = System.Drawing.Color.Transparent
        Me.light_enabled.Cursor = System.Windows.Forms.Cursors.Hand
        Me.light_enabled.Font = New System.Drawing.Font("Vermin Vibes", 10.0!)
        Me.light_enabled.ForeColor = System.Drawing.Color.White
        Me.light_enabled.Glow = 9
        Me.light_enabled.GlowColor = System.Drawing.Color.DarkGreen
        Me.light_enabled.Location = New System.Drawing.Point(124, 188)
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
        Me.lbl_lightEffects_title.Location = New System.Drawing.Point(38, 154)
        Me.lbl_lightEffects_title.Name = "lbl_lightEffects_title"
        Me.lbl_lightEffects_title.ShadowColor = System.Drawing.Color.Black
        Me.lbl_lightEffects_title.ShadowOffset = New System.Drawing.Point(6, 6)
        Me.lbl_lightEffects_title.ShadowState = True
        Me.lbl_lightEffects_title.Size = New System.Drawing.Size(144, 34)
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
        Me.lbl_Type_effect.Location = New System.Drawing.Point(216, 188)
        Me.lbl_Type_effect.Name = "lbl_Type_effect"
        Me.lbl_Type_effect.ShadowColor = System.Drawing.Color.Black
        Me.lbl_Type_effect.ShadowOffset = New System.Drawing.Point(6, 6)
        Me.lbl_Type_effect.ShadowState = True
        Me.lbl_Type_effect.Size = New System.Drawing.Size(63, 30)
        Me.lbl_Type_effect.TabIndex = 196
        Me.lbl_Type_effect.Text = "Type"
        '
        'lbl_light_enabled_text
        '
        Me.lbl_light_enabled_text.BackColor = System.Drawing.Color.Transparent
        Me.lbl_light_enabled_text.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl_light_enabled_text.Font = New System.Drawing.Font("Vermin Vibes", 10.0!)
        Me.lbl_light_enabled_text.ForeColor = System.Drawing.Color.White
        Me.lbl_light_enabled_text.Glow = 9
        Me.lbl_light_enabled_text.GlowColor = System.Drawing.Color.RoyalBlue
        Me.lbl_light_enabled_text.Location = New System.Drawing.Point(39, 188)
        Me.lbl_light_enabled_text.Name = "lbl_light_enabled_text"
        Me.lbl_light_enabled_text.ShadowColor = System.Drawing.Color.Black
        Me.lbl_light_enabled_text.ShadowOffset = New System.Drawing.Point(6, 6)
        Me.lbl_light_enabled_text.ShadowState = True
        Me.lbl_light_enabled_text.Size = New System.Drawing.Size(67, 30)
        Me.lbl_light_enabled_text.TabIndex = 197
        Me.lbl_light_enabled_text.Text = "Enabled"
        Me.lbl_light_enabled_text.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'aim_mode
        '
        Me.aim_mode.BackColor = System.Drawing.Color.Transparent
        Me.aim_mode.Cursor = System.Windows.Forms.Cursors.Hand
        Me.aim_mode.Font = New System.Drawing.Font("Vermin Vibes", 10.0!)
        Me.aim_mode.ForeColor = System.Drawing.Color.White
        Me.aim_mode.Glow = 9
        Me.aim_mode.GlowColor = System.Drawing.Color.DarkMagenta
        Me.aim_mode.Location = New System.Drawing.Point(313, 44)
        Me.aim_mode.Name = "aim_mode"
        Me.aim_mode.ShadowColor = System.Drawing.Color.Black
        Me.aim_mode.ShadowOffset = New System.Drawing.Point(6, 6)
        Me.aim_mode.ShadowState = True
        Me.aim_mode.Size = New System.Drawing.Size(86, 30)
        Me.aim_mode.TabIndex = 189
        Me.aim_mode.Text = "hold"
        '
        'turn_mode
        '
        Me.turn_mode.BackColor = System.Drawing.Color.Transparent
        Me.turn_mode.Cursor = System.Windows.Forms.Cursors.Hand
        Me.turn_mode.Font = New System.Drawing.Font("Vermin Vibes", 10.0!)
        Me.turn_mode.ForeColor = System.Drawing.Color.White
        Me.turn_mode.Glow = 9
        Me.turn_mode.GlowColor = System.Drawing.Color.DarkMagenta
        Me.turn_mode.Location = New System.Drawing.Point(124, 74)
        Me.turn_mode.Name = "turn_mode"
        Me.turn_mode.ShadowColor = System.Drawing.Color.Black
        Me.turn_mode.ShadowOffset = New System.Drawing.Point(6, 6)
        Me.turn_mode.ShadowState = True
        Me.turn_mode.Size = New System.Drawing.Size(86, 30)
        Me.turn_mode.TabIndex = 189
        Me.turn_mode.Text = "Right_180"
        '
        'autoturn_isenabled
        '
        Me.autoturn_isenabled.BackColor = System.Drawing.Color.Transparent
        Me.autoturn_isenabled.Cursor = System.Windows.Forms.Cursors.Hand
        Me.autoturn_isenabled.Font = New System.Drawing.Font("Vermin Vibes", 10.0!)
        Me.autoturn_isenabled.ForeColor = System.Drawing.Color.White
        Me.autoturn_isenabled.Glow = 9
        Me.autoturn_isenabled.GlowColor = System.Drawing.Color.DarkGreen
        Me.autoturn_isenabled.Location = New System.Drawing.Point(124, 44)
        Me.autoturn_isenabled.Name = "autoturn_isenabled"
        Me.autoturn_isenabled.ShadowColor = System.Drawing.Color.Black
        Me.autoturn_isenabled.ShadowOffset = New System.Drawing.Point(6, 6)
        Me.autoturn_isenabled.ShadowState = True
        Me.autoturn_isenabled.Size = New System.Drawing.Size(86, 30)
        Me.autoturn_isenabled.TabIndex = 189
        Me.autoturn_isenabled.Text = "true"
        '
        'lbl_turn_title
        '
        Me.lbl_turn_title.BackColor = System.Drawing.Color.Transparent
        Me.lbl_turn_title.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl_turn_title.Font = New System.Drawing.Font("Vermin Vibes", 14.0!)
        Me.lbl_turn_title.ForeColor = System.Drawing.Color.White
        Me.lbl_turn_title.GlowColor = System.Drawing.Color.Gold
        Me.lbl_turn_title.Location = New System.Drawing.Point(38, 10)
        Me.lbl_turn_title.Name = "lbl_turn_title"
        Me.lbl_turn_title.ShadowColor = System.Drawing.Color.Black
        Me.lbl_turn_title.ShadowOffset = New System.Drawing.Point(6, 6)
        Me.lbl_turn_title.ShadowState = True
        Me.lbl_turn_title.Size = New System.Drawing.Size(170, 34)
        Me.lbl_turn_title.TabIndex = 188
        Me.lbl_turn_title.Text = "Turn Macro"
        Me.lbl_turn_title.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl_mode
        '
        Me.lbl_mode.BackColor = System.Drawing.Color.Transparent
        Me.lbl_mode.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl_mode.Font = New System.Drawing.Font("Vermin Vibes", 10.0!)
        Me.lbl_mode.ForeColor = System.Drawing.Color.White
        Me.lbl_mode.Glow = 9
        Me.lbl_mode.GlowColor = System.Drawing.Color.RoyalBlue
        Me.lbl_mode.Location = New System.Drawing.Point(219, 44)
        Me.lbl_mode.Name = "lbl_mode"
        Me.lbl_mode.ShadowColor = System.Drawing.Color.Black
        Me.lbl_mode.ShadowOffset = New System.Drawing.Point(6, 6)
        Me.lbl_mode.ShadowState = True
        Me.lbl_mode.Size = New System.Drawing.Size(60, 30)
        Me.lbl_mode.TabIndex = 178
        Me.lbl_mode.Text = "Mode"
        '
        'lbl_mousefire_text
        '
        Me.lbl_mousefire_text.BackColor = System.Drawing.Color.Transparent
        Me.lbl_mousefire_text.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl_mousefire_text.Font = New System.Drawing.Font("Vermin Vibes", 10.0!)
        Me.lbl_mousefire_text.ForeColor = System.Drawing.Color.White
        Me.lbl_mousefire_text.Glow = 9
        Me.lbl_mousefire_text.GlowColor = System.Drawing.Color.RoyalBlue
        Me.lbl_mousefire_text.Location = New System.Drawing.Point(39, 74)
        Me.lbl_mousefire_text.Name = "lbl_mousefire_text"
        Me.lbl_mousefire_text.ShadowColor = System.Drawing.Color.Black
        Me.lbl_mousefire_text.ShadowOffset = New System.Drawing.Point(6, 6)
        Me.lbl_mousefire_text.ShadowState = True
        Me.lbl_mousefire_text.Size = New System.Drawing.Size(67, 30)
        Me.lbl_mousefire_text.TabIndex = 178
        Me.lbl_mousefire_text.Text = "Mode"
        Me.lbl_mousefire_text.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl_enabled
        '
        Me.lbl_enabled.BackColor = System.Drawing.Color.Transparent
        Me.lbl_enabled.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl_enabled.Font = New System.Drawing.Font("Vermin Vibes", 10.0!)
        Me.lbl_enabled.ForeColor = System.Drawing.Color.White
        Me.lbl_enabled.Glow = 9
        Me.lbl_enabled.GlowColor = System.Drawing.Color.RoyalBlue
        Me.lbl_enabled.Location = New System.Drawing.Point(39, 44)
        Me.lbl_enabled.Name = "lbl_enabled"
        Me.lbl_enabled.ShadowColor = System.Drawing.Color.Black
        Me.lbl_enabled.ShadowOffset = New System.Drawing.Point(6, 6)
        Me.lbl_enabled.ShadowState = True
        Me.lbl_enabled.Size = New System.Drawing.Size(67, 30)
        Me.lbl_enabled.TabIndex = 180
        Me.lbl_enabled.Text = "Enabled"
        Me.lbl_enabled.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl_sniperassault_text
        '
        Me.lbl_sniperassault_text.BackColor = System.Drawing.Color.Transparent
        Me.lbl_sniperassault_text.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl_sniperassault_text.Font = New System.Drawing.Font("Vermin Vibes", 14.0!)
        Me.lbl_sniperassault_text.ForeColor = System.Drawing.Color.White
        Me.lbl_sniperassault_text.GlowColor = System.Drawing.Color.Gold
        Me.lbl_sniperassault_text.Location = New System.Drawing.Point(218, 74)
        Me.lbl_sniperassault_text.Name = "lbl_sniperassault_text"
        Me.lbl_sniperassault_text.ShadowColor = System.Drawing.Color.Black
        Me.lbl_sniperassault_text.ShadowOffset = New System.Drawing.Point(6, 6)
        Me.lbl_sniperassault_text.ShadowState = True
        Me.lbl_sniperassault_text.Size = New System.Drawing.Size(140, 34)
        Me.lbl_sniperassault_text.TabIndex = 201
        Me.lbl_sniperassault_text.Text = "Sniper Assault"
        Me.lbl_sniperassault_text.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl_sniperassault
        '
        Me.lbl_sniperassault.BackColor = System.Drawing.Color.Transparent
        Me.lbl_sniperassault.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl_sniperassault.Font = New System.Drawing.Font("Vermin Vibes", 10.0!)
        Me.lbl_sniperassault.ForeColor = System.Drawing.Color.White
        Me.lbl_sniperassault.Glow = 9
        Me.lbl_sniperassault.GlowColor = System.Drawing.Color.RoyalBlue
        Me.lbl_sniperassault.Location = New System.Drawing.Point(228, 106)
        Me.lbl_sniperassault.Name = "lbl_sniperassault"
        Me.lbl_sniperassault.ShadowColor = System.Drawing.Color.Black
        Me.lbl_sniperassault.ShadowOffset = New System.Drawing.Point(6, 6)
        Me.lbl_sniperassault.ShadowState = True
        Me.lbl_sniperassault.Size = New System.Drawing.Size(67, 30)
        Me.lbl_sniperassault.TabIndex = 180
        Me.lbl_sniperassault.Text = "Enabled"
        Me.lbl_sniperassault.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'sniperassault_value
        '
        Me.sniperassault_value.BackColor = System.Drawing.Color.Transparent
        Me.sniperassault_value.Cursor = System.Windows.Forms.Cursors.Hand
        Me.sniperassault_value.Font = New System.Drawing.Font("Vermin Vibes", 10.0!)
        Me.sniperassault_value.ForeColor = System.Drawing.Color.White
        Me.sniperassault_value.Glow = 9
        Me.sniperassault_value.GlowColor = System.Drawing.Color.DarkGreen
        Me.sniperassault_value.Location = New System.Drawing.Point(313, 106)
        Me.sniperassault_value.Name = "sniperassault_value"
        Me.sniperassault_value.ShadowColor = System.Drawing.Color.Black
        Me.sniperassault_value.ShadowOffset = New System.Drawing.Point(6, 6)
        Me.sniperassault_value.ShadowState = True
        Me.sniperassault_value.Size = New System.Drawing.Size(86, 30)
        Me.sniperassault_value.TabIndex = 189
        Me.sniperassault_value.Text = "true"
        '
        'quickscope_ms
        '
        Me.quickscope_ms.BackColor = System.Drawing.Color.Transparent
        Me.quickscope_ms.Location = New System.Drawing.Point(308, 149)
        Me.quickscope_ms.maxSize = 3000
        Me.quickscope_ms.minSize = 1
        Me.quickscope_ms.Name = "quickscope_ms"
        Me.quickscope_ms.numericValue = 100
        Me.quickscope_ms.Size = New System.Drawing.Size(100, 30)
        Me.quickscope_ms.TabIndex = 203
        '
        'lbl_quickscope
        '
        Me.lbl_quickscope.BackColor = System.Drawing.Color.Transparent
        Me.lbl_quickscope.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl_quickscope.Font = New System.Drawing.Font("Vermin Vibes", 10.0!)
        Me.lbl_quickscope.ForeColor = System.Drawing.Color.White
        Me.lbl_quickscope.Glow = 9
        Me.lbl_quickscope.GlowColor = System.Drawing.Color.RoyalBlue
        Me.lbl_quickscope.Location = New System.Drawing.Point(214, 136)
        Me.lbl_quickscope.Name = "lbl_quickscope"
        Me.lbl_quickscope.ShadowColor = System.Drawing.Color.Black
        Me.lbl_quickscope.ShadowOffset = New System.Drawing.Point(6, 6)
        Me.lbl_quickscope.ShadowState = True
        Me.lbl_quickscope.Size = New System.Drawing.Size(88, 47)
        Me.lbl_quickscope.TabIndex = 202
        Me.lbl_quickscope.Text = "QuickScope (ms)"
        '
        'mse_control_AutoTurn_BF3
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.ControlDarkDark
        Me.Controls.Add(Me.quickscope_ms)
        Me.Controls.Add(Me.lbl_quickscope)
        Me.Controls.Add(Me.lbl_sniperassault_text)
        Me.Controls.Add(Me.lbl_aimmode_text)
        Me.Controls.Add(Me.effect_type)
        Me.Controls.Add(Me.light_enabled)
        Me.Controls.Add(Me.lbl_lightEffects_title)
        Me.Controls.Add(Me.lbl_Type_effect)
        Me.Controls.Add(Me.lbl_light_enabled_text)
        Me.Controls.Add(Me.aim_mode)
        Me.Controls.Add(Me.turn_mode)
        Me.Controls.Add(Me.sniperassault_value)
        Me.Controls.Add(Me.autoturn_isenabled)
        Me.Controls.Add(Me.lbl_turn_title)
        Me.Controls.Add(Me.lbl_mode)
        Me.Controls.Add(Me.lbl_mousefire_text)
        Me.Controls.Add(Me.lbl_sniperassault)
        Me.Controls.Add(Me.lbl_enabled)
        Me.DoubleBuffered = True
        Me.Name = "mse_control_AutoTurn_BF3"
        Me.Size = New System.Drawing.Size(425, 250)
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents lbl_mousefire_text As DORMELIO.mseLabel
    Friend WithEvents lbl_enabled As DORMELIO.mseLabel
    Friend WithEvents lbl_turn_title As DORMELIO.mseLabel
    Friend WithEvents autoturn_isenabled As DORMELIO.mseLabel
    Friend WithEvents turn_mode As DORMELIO.mseLabel
    Friend WithEvents effect_type As DORMELIO.mseLabel
    Friend WithEvents light_enabled As DORMELIO.mseLabel
    Friend WithEvents lbl_lightEffects_title As DORMELIO.mseLabel
    Friend WithEvents lbl_Type_effect As DORMELIO.mseLabel
    Friend WithEvents lbl_light_enabled_text As DORMELIO.mseLabel
    Friend WithEvents lbl_aimmode_text As DORMELIO.mseLabel
    Friend WithEvents lbl_mode As DORMELIO.mseLabel
    Friend WithEvents aim_mode As DORMELIO.mseLabel
    Friend WithEvents lbl_sniperassault_text As DORMELIO.mseLabel
    Friend WithEvents lbl_sniperassault As DORMELIO.mseLabel
    Friend WithEvents sniperassault_value As DORMELIO.mseLabel
    Friend WithEvents quickscope_ms As DORMELIO.mse_small_numeric_Horizontal
    Friend WithEvents lbl_quickscope As DORMELIO.mseLabel
End Class
