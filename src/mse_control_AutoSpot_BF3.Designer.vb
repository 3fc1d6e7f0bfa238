<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class mse_control_AutoSpot_BF3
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
        Me.lbl_delay = New DORMELIO.mseLabel()
        Me.lbl_push = New DORMELIO.mseLabel()
        Me.lbl_enabled = New DORMELIO.mseLabel()
        Me.lbl_autospotmacro_title = New DORMELIO.mseLabel()
        Me.autospot_enabled = New DORMELIO.mseLabel()
        Me.autospot_delay_ms = New DORMELIO.mse_small_numeric_Horizontal()
        Me.autospot_push = New DORMELIO.mse_small_numeric_Horizontal()
        Me.lbl_deployMed = New DORMELIO.mseLabel()
        Me.autospot_onzoom = New DORMELIO.mseLabel()
        Me.effect_type = New DORMELIO.mseLabel()
        Me.light_enabled = New DORMELIO.mseLabel()
        Me.lbl_lightEffects_title = New DORMELIO.mseLabel()
        Me.lbl_Type_effect = New DORMELIO.mseLabel()
        Me.lbl_light_enabled_text = New DORMELIO.mseLabel()
        Me.SuspendLayout()
        '
        'lbl_delay
        '
        Me.lbl_delay.BackColor = System.Drawing.Color.Transparent
        Me.lbl_delay.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl_delay.Font = New System.Drawing.Font("Vermin Vibes", 10.0!)
        Me.lbl_delay.ForeColor = System.Drawing.Color.White
        Me.lbl_delay.Glow = 9
        Me.lbl_delay.GlowColor = System.Drawing.Color.RoyalBlue
        Me.lbl_delay.Location = New System.Drawing.Point(216, 75)
        Me.lbl_delay.Name = "lbl_delay"
        Me.lbl_delay.ShadowColor = System.Drawing.Color.Black
        Me.lbl_delay.ShadowOffset = New System.Drawing.Point(6, 6)
        Me.lbl_delay.ShadowState = True
        Me.lbl_delay.Size = New System.Drawing.Size(79, 30)
        Me.lbl_delay.TabIndex = 178
        Me.lbl_delay.Text = "Delay (ms)"
        '
        'lbl_push
        '
        Me.lbl_push.BackColor = System.Drawing.Color.Transparent
        Me.lbl_push.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl_push.Font = New System.Drawing.Font("Vermin Vibes", 10.0!)
        Me.lbl_push.ForeColor = System.Drawing.Color.White
        Me.lbl_push.Glow = 9
        Me.lbl_push.GlowColor = System.Drawing.Color.RoyalBlue
        Me.lbl_push.Location = New System.Drawing.Point(39, 75)
        Me.lbl_push.Name = "lbl_push"
        Me.lbl_push.ShadowColor = System.Drawing.Color.Black
        Me.lbl_push.ShadowOffset = New System.Drawing.Point(6, 6)
        Me.lbl_push.ShadowState = True
        Me.lbl_push.Size = New System.Drawing.Size(67, 30)
        Me.lbl_push.TabIndex = 179
        Me.lbl_push.Text = "Push"
        Me.lbl_push.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl_enabled
        '
        Me.lbl_enabled.BackColor = System.Drawing.Color.Transparent
        Me.lbl_enabled.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl_enabled.Font = New System.Drawing.Font("Vermin Vibes", 10.0!)
        Me.lbl_enabled.ForeColor = System.Drawing.Color.White
        Me.lbl_enabled.Glow = 9
        Me.lbl_enabled.GlowColor = System.Drawing.Color.RoyalBlue
        Me.lbl_enabled.Location = New System.Drawing.Point(39, 41)
        Me.lbl_enabled.Name = "lbl_enabled"
        Me.lbl_enabled.ShadowColor = System.Drawing.Color.Black
        Me.lbl_enabled.ShadowOffset = New System.Drawing.Point(6, 6)
        Me.lbl_enabled.ShadowState = True
        Me.lbl_enabled.Size = New System.Drawing.Size(67, 30)
        Me.lbl_enabled.TabIndex = 180
        Me.lbl_enabled.Text = "enabled"
        Me.lbl_enabled.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl_autospotmacro_title
        '
        Me.lbl_autospotmacro_title.BackColor = System.Drawing.Color.Transparent
        Me.lbl_autospotmacro_title.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl_autospotmacro_title.Font = New System.Drawing.Font("Vermin Vibes", 14.0!)
        Me.lbl_autospotmacro_title.ForeColor = System.Drawing.Color.White
        Me.lbl_autospotmacro_title.GlowColor = System.Drawing.Color.Gold
        Me.lbl_autospotmacro_title.Location = New System.Drawing.Point(38, 10)
        Me.lbl_autospotmacro_title.Name = "lbl_autospotmacro_title"
        Me.lbl_autospotmacro_title.ShadowColor = System.Drawing.Color.Black
        Me.lbl_autospotmacro_title.ShadowOffset = New System.Drawing.Point(6, 6)
        Me.lbl_autospotmacro_title.ShadowState = True
        Me.lbl_autospotmacro_title.Size = New System.Drawing.Size(170, 31)
        Me.lbl_autospotmacro_title.TabIndex = 188
        Me.lbl_autospotmacro_title.Text = "Autospot Macro"
        Me.lbl_autospotmacro_title.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'autospot_enabled
        '
        Me.autospot_enabled.BackColor = System.Drawing.Color.Transparent
        Me.autospot_enabled.Cursor = System.Windows.Forms.Cursors.Hand
        Me.autospot_enabled.Font = New System.Drawing.Font("Vermin Vibes", 10.0!)
        Me.autospot_enabled.ForeColor = System.Drawing.Color.White
        Me.autospot_enabled.Glow = 9
        Me.autospot_enabled.GlowColor = System.Drawing.Color.DarkGreen
        Me.autospot_enabled.Location = New System.Drawing.Point(112, 41)
        Me.autospot_enabled.Name = "autospot_enabled"
        Me.autospot_enabled.ShadowColor = System.Drawing.Color.Black
        Me.autospot_enabled.ShadowOffset = New System.Drawing.Point(6, 6)
        Me.autospot_enabled.ShadowState = True
        Me.autospot_enabled.Size = New System.Drawing.Size(96, 30)
        Me.autospot_enabled.TabIndex = 189
        Me.autospot_enabled.Text = "true"
        '
        'autospot_delay_ms
        '
        Me.autospot_delay_ms.BackColor = System.Drawing.Color.Transparent
        Me.autospot_delay_ms.Location = New System.Drawing.Point(301, 75)
        Me.autospot_delay_ms.maxSize = 3000
        Me.autospot_delay_ms.minSize = 1
        Me.autospot_delay_ms.Name = "autospot_delay_ms"
        Me.autospot_delay_ms.numericValue = 100
        Me.autospot_delay_ms.Size = New System.Drawing.Size(100, 30)
        Me.autospot_delay_ms.TabIndex = 190
        '
        'autospot_push
        '
        Me.autospot_push.BackColor = System.Drawing.Color.Transparent
        Me.autospot_push.Location = New System.Drawing.Point(115, 75)
        Me.autospot_push.maxSize = 25
        Me.autospot_push.minSize = 1
        Me.autospot_push.Name = "autospot_push"
        Me.autospot_push.numericValue = 5
        Me.autospot_push.Size = New System.Drawing.Size(100, 30)
        Me.autospot_push.TabIndex = 190
        '
        'lbl_deployMed
        '
        Me.lbl_deployMed.BackColor = System.Drawing.Color.Transparent
        Me.lbl_deployMed.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl_deployMed.Font = New System.Drawing.Font("Vermin Vibes", 10.0!)
        Me.lbl_deployMed.ForeColor = System.Drawing.Color.White
        Me.lbl_deployMed.Glow = 9
        Me.lbl_deployMed.GlowColor = System.Drawing.Color.RoyalBlue
        Me.lbl_deployMed.Location = New System.Drawing.Point(39, 109)
        Me.lbl_deployMed.Name = "lbl_deployMed"
        Me.lbl_deployMed.ShadowColor = System.Drawing.Color.Black
        Me.lbl_deployMed.ShadowOffset = New System.Drawing.Point(6, 6)
        Me.lbl_deployMed.ShadowState = True
        Me.lbl_deployMed.Size = New System.Drawing.Size(67, 30)
        Me.lbl_deployMed.TabIndex = 180
        Me.lbl_deployMed.Text = "On Zoom"
        Me.lbl_deployMed.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'autospot_onzoom
        '
        Me.autospot_onzoom.BackColor = System.Drawing.Color.Transparent
        Me.autospot_onzoom.Cursor = System.Windows.Forms.Cursors.Hand
        Me.autospot_onzoom.Font = New System.Drawing.Font("Vermin Vibes", 10.0!)
        Me.autospot_onzoom.ForeColor = System.Drawing.Color.White
        Me.autospot_onzoom.Glow = 9
        Me.autospot_onzoom.GlowColor = System.Drawing.Color.DarkRed
        Me.autospot_onzoom.Location = New System.Drawing.Point(112, 109)
        Me.autospot_onzoom.Name = "autospot_onzoom"
        Me.autospot_onzoom.ShadowColor = System.Drawing.Color.Black
        Me.autospot_onzoom.ShadowOffset = New System.Drawing.Point(6, 6)
        Me.autospot_onzoom.ShadowState = True
        Me.autospot_onzoom.Size = New System.Drawing.Size(103, 30)
        Me.autospot_onzoom.TabIndex = 189
        Me.autospot_onzoom.Text = "false"
        '
        'effect_type
        '
        Me.effect_type.BackColor = System.Drawing.Color.Transparent
        Me.effect_type.Cursor = System.Windows.Forms.Cursors.Hand
        Me.effect_type.Font = New System.Drawing.Font("Vermin Vibes", 10.0!)
        Me.effect_type.ForeColor = System.Drawing.Color.White
        Me.effect_type.Glow = 9
        Me.effect_type.GlowColor = System.Drawing.Color.DarkMagenta
        Me.effect_type.Location = New System.Drawing.Point(301, 181)
        Me.effect_type.Name = "effect_type"
        Me.effect_type.ShadowColor = System.Drawing.Color.Black
        Me.effect_type.ShadowOffset = New System.Drawing.Point(6, 6)
        Me.effect_type.ShadowState = True
        Me.effect_type.Size = New System.Drawing.Size(100, 30)
        Me.effect_type.TabIndex = 194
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
        Me.light_enabled.Location = New System.Drawing.Point(124, 181)
        Me.light_enabled.Name = "light_enabled"
        Me.light_enabled.ShadowColor = System.Drawing.Color.Black
        Me.light_enabled.ShadowOffset = New System.Drawing.Point(6, 6)
        Me.light_enabled.ShadowState = True
        Me.light_enabled.Size = New System.Drawing.Size(86, 30)
        Me.light_enabled.TabIndex = 195
        Me.light_enabled.Text = "true"
        '
        'lbl_lightEffects_title
        '
        Me.lbl_lightEffects_title.BackColor = System.Drawing.Color.Transparent
        Me.lbl_lightEffects_title.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl_lightEffects_title.Font = New System.Drawing.Font("Vermin Vibes", 14.0!)
        Me.lbl_lightEffects_title.ForeColor = System.Drawing.Color.White
        Me.lbl_lightEffects_title.GlowColor = System.Drawing.Color.Gold
        Me.lbl_lightEffects_title.Location = New System.Drawing.Point(38, 147)
        Me.lbl_lightEffects_title.Name = "lbl_lightEffects_title"
        Me.lbl_lightEffects_title.ShadowColor = System.Drawing.Color.Black
        Me.lbl_lightEffects_title.ShadowOffset = New System.Drawing.Point(6, 6)
        Me.lbl_lightEffects_title.ShadowState = True
        Me.lbl_lightEffects_title.Size = New System.Drawing.Size(170, 34)
        Me.lbl_lightEffects_title.TabIndex = 193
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
        Me.lbl_Type_effect.Location = New System.Drawing.Point(216, 181)
        Me.lbl_Type_effect.Name = "lbl_Type_effect"
        Me.lbl_Type_effect.ShadowColor = System.Drawing.Color.Black
        Me.lbl_Type_effect.ShadowOffset = New System.Drawing.Point(6, 6)
        Me.lbl_Type_effect.ShadowState = True
        Me.lbl_Type_effect.Size = New System.Drawing.Size(63, 30)
        Me.lbl_Type_effect.TabIndex = 191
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
        Me.lbl_light_enabled_text.Location = New System.Drawing.Point(39, 181)
        Me.lbl_light_enabled_text.Name = "lbl_light_enabled_text"
        Me.lbl_light_enabled_text.ShadowColor = System.Drawing.Color.Black
        Me.lbl_light_enabled_text.ShadowOffset = New System.Drawing.Point(6, 6)
        Me.lbl_light_enabled_text.ShadowState = True
        Me.lbl_light_enabled_text.Size = New System.Drawing.Size(67, 30)
        Me.lbl_light_enabled_text.TabIndex = 192
        Me.lbl_light_enabled_text.Text = "Enabled"
        Me.lbl_light_enabled_text.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'mse_control_AutoSpot_BF3
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.ControlDarkDark
        Me.Controls.Add(Me.effect_type)
        Me.Controls.Add(Me.light_enabled)
        Me.Controls.Add(Me.lbl_lightEffects_title)
        Me.Controls.Add(Me.lbl_Type_effect)
        Me.Controls.Add(Me.lbl_light_enabled_text)
        Me.Controls.Add(Me.autospot_push)
        Me.Controls.Add(Me.autospot_delay_ms)
        Me.Controls.Add(Me.autospot_onzoom)
        Me.Controls.Add(Me.autospot_enabled)
        Me.Controls.Add(Me.lbl_autospotmacro_title)
        Me.Controls.Add(Me.lbl_delay)
        Me.Controls.Add(Me.lbl_push)
        Me.Controls.Add(Me.lbl_deployMed)
        Me.Controls.Add(Me.lbl_enabled)
        Me.DoubleBuffered = True
        Me.Name = "mse_control_AutoSpot_BF3"
        Me.Size = New System.Drawing.Size(425, 250)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents lbl_delay As DORMELIO.mseLabel
    Friend WithEvents lbl_push As DORMELIO.mseLabel
    Friend WithEvents lbl_enabled As DORMELIO.mseLabel
    Friend WithEvents lbl_autospotmacro_title As DORMELIO.mseLabel
    Friend WithEvents autospot_enabled As DORMELIO.mseLabel
    Friend WithEvents autospot_delay_ms As DORMELIO.mse_small_numeric_Horizontal
    Friend WithEvents autospot_push As DORMELIO.mse_small_numeric_Horizontal
    Friend WithEvents lbl_deployMed As DORMELIO.mseLabel
    Friend WithEvents autospot_onzoom As DORMELIO.mseLabel
    Friend WithEvents effect_type As DORMELIO.mseLabel
    Friend WithEvents light_enabled As DORMELIO.mseLabel
    Friend WithEvents lbl_lightEffects_title As DORMELIO.mseLabel
    Friend WithEvents lbl_Type_effect As DORMELIO.mseLabel
    Friend WithEvents lbl_light_enabled_text As DORMELIO.mseLabel
End Class
