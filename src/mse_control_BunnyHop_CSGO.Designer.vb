<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class mse_control_BunnyHop_CSGO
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
        Me.bunnyhop_time_ms = New DORMELIO.mse_small_numeric_Horizontal()
        Me.bunnyhop_enabled = New DORMELIO.mseLabel()
        Me.lbl_bunnyhopmacro_title = New DORMELIO.mseLabel()
        Me.lbl_time = New DORMELIO.mseLabel()
        Me.lbl_enabled = New DORMELIO.mseLabel()
        Me.effect_type = New DORMELIO.mseLabel()
        Me.light_enabled = New DORMELIO.mseLabel()
        Me.lbl_lightEffects_title = New DORMELIO.mseLabel()
        Me.lbl_Type_effect = New DORMELIO.mseLabel()
        Me.lbl_light_enabled_text = New DORMELIO.mseLabel()
        Me.SuspendLayout()
        '
        'bunnyhop_time_ms
        '
        Me.bunnyhop_time_ms.BackColor = System.Drawing.Color.Transparent
        Me.bunnyhop_time_ms.Location = New System.Drawing.Point(119, 90)
        Me.bunnyhop_time_ms.maxSize = 3000
        Me.bunnyhop_time_ms.minSize = 1
        Me.bunnyhop_time_ms.Name = "bunnyhop_time_ms"
        Me.bunnyhop_time_ms.numericValue = 100
        Me.bunnyhop_time_ms.Size = New System.Drawing.Size(100, 30)
        Me.bunnyhop_time_ms.TabIndex = 199
        '
        'bunnyhop_enabled
        '
        Me.bunnyhop_enabled.BackColor = System.Drawing.Color.Transparent
        Me.bunnyhop_enabled.Cursor = System.Windows.Forms.Cursors.Hand
        Me.bunnyhop_enabled.Font = New System.Drawing.Font("Vermin Vibes", 10.0!)
        Me.bunnyhop_enabled.ForeColor = System.Drawing.Color.White
        Me.bunnyhop_enabled.Glow = 9
        Me.bunnyhop_enabled.GlowColor = System.Drawing.Color.DarkGreen
        Me.bunnyhop_enabled.Location = New System.Drawing.Point(124, 48)
        Me.bunnyhop_enabled.Name = "bunnyhop_enabled"
        Me.bunnyhop_enabled.ShadowColor = System.Drawing.Color.Black
        Me.bunnyhop_enabled.ShadowOffset = New System.Drawing.Point(6, 6)
        Me.bunnyhop_enabled.ShadowState = True
        Me.bunnyhop_enabled.Size = New System.Drawing.Size(86, 30)
        Me.bunnyhop_enabled.TabIndex = 197
        Me.bunnyhop_enabled.Text = "true"
        '
        'lbl_bunnyhopmacro_title
        '
        Me.lbl_bunnyhopmacro_title.BackColor = System.Drawing.Color.Transparent
        Me.lbl_bunnyhopmacro_title.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl_bunnyhopmacro_title.Font = New System.Drawing.Font("Vermin Vibes", 14.0!)
        Me.lbl_bunnyhopmacro_title.ForeColor = System.Drawing.Color.White
        Me.lbl_bunnyhopmacro_title.GlowColor = System.Drawing.Color.Gold
        Me.lbl_bunnyhopmacro_title.Location = New System.Drawing.Point(38, 10)
        Me.lbl_bunnyhopmacro_title.Name = "lbl_bunnyhopmacro_title"
        Me.lbl_bunnyhopmacro_title.ShadowColor = System.Drawing.Color.Black
        Me.lbl_bunnyhopmacro_title.ShadowOffset = New System.Drawing.Point(6, 6)
        Me.lbl_bunnyhopmacro_title.ShadowState = True
        Me.lbl_bunnyhopmacro_title.Size = New System.Drawing.Size(170, 30)
        Me.lbl_bunnyhopmacro_title.TabIndex = 195
        Me.lbl_bunnyhopmacro_title.Text = "BunnyHop Macro"
        Me.lbl_bunnyhopmacro_title.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl_time
        '
        Me.lbl_time.BackColor = System.Drawing.Color.Transparent
        Me.lbl_time.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl_time.Font = New System.Drawing.Font("Vermin Vibes", 10.0!)
        Me.lbl_time.ForeColor = System.Drawing.Color.White
        Me.lbl_time.Glow = 9
        Me.lbl_time.GlowColor = System.Drawing.Color.RoyalBlue
        Me.lbl_time.Location = New System.Drawing.Point(39, 90)
        Me.lbl_time.Name = "lbl_time"
        Me.lbl_time.ShadowColor = System.Drawing.Color.Black
        Me.lbl_time.ShadowOffset = New System.Drawing.Point(6, 6)
        Me.lbl_time.ShadowState = True
        Me.lbl_time.Size = New System.Drawing.Size(74, 30)
        Me.lbl_time.TabIndex = 191
        Me.lbl_time.Text = "Timing (ms)"
        Me.lbl_time.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl_enabled
        '
        Me.lbl_enabled.BackColor = System.Drawing.Color.Transparent
        Me.lbl_enabled.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl_enabled.Font = New System.Drawing.Font("Vermin Vibes", 10.0!)
        Me.lbl_enabled.ForeColor = System.Drawing.Color.White
        Me.lbl_enabled.Glow = 9
        Me.lbl_enabled.GlowColor = System.Drawing.Color.RoyalBlue
        Me.lbl_enabled.Location = New System.Drawing.Point(39, 48)
        Me.lbl_enabled.Name = "lbl_enabled"
        Me.lbl_enabled.ShadowColor = System.Drawing.Color.Black
        Me.lbl_enabled.ShadowOffset = New System.Drawing.Point(6, 6)
        Me.lbl_enabled.ShadowState = True
        Me.lbl_enabled.Size = New System.Drawing.Size(74, 30)
        Me.lbl_enabled.TabIndex = 194
        Me.lbl_enabled.Text = "enabled"
        Me.lbl_enabled.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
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
        Me.effect_type.TabIndex = 204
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
        Me.light_enabled.TabIndex = 205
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
        Me.lbl_lightEffects_title.TabIndex = 203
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
        Me.lbl_Type_effect.TabIndex = 201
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
        Me.lbl_light_enabled_text.TabIndex = 202
        Me.lbl_light_enabled_text.Text = "Enabled"
        Me.lbl_light_enabled_text.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'mse_control_BunnyHop_CSGO
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.ControlDarkDark
        Me.Controls.Add(Me.effect_type)
        Me.Controls.Add(Me.light_enabled)
        Me.Controls.Add(Me.lbl_lightEffects_title)
        Me.Controls.Add(Me.lbl_Type_effect)
        Me.Controls.Add(Me.lbl_light_enabled_text)
        Me.Controls.Add(Me.bunnyhop_time_ms)
        Me.Controls.Add(Me.bunnyhop_enabled)
        Me.Controls.Add(Me.lbl_bunnyhopmacro_title)
        Me.Controls.Add(Me.lbl_time)
        Me.Controls.Add(Me.lbl_enabled)
        Me.DoubleBuffered = True
        Me.Name = "mse_control_BunnyHop_CSGO"
        Me.Size = New System.Drawing.Size(425, 250)
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents bunnyhop_time_ms As DORMELIO.mse_small_numeric_Horizontal
    Friend WithEvents bunnyhop_enabled As DORMELIO.mseLabel
    Friend WithEvents lbl_bunnyhopmacro_title As DORMELIO.mseLabel
    Friend WithEvents lbl_time As DORMELIO.mseLabel
    Friend WithEvents lbl_enabled As DORMELIO.mseLabel
    Friend WithEvents effect_type As DORMELIO.mseLabel
    Friend WithEvents light_enabled As DORMELIO.mseLabel
    Friend WithEvents lbl_lightEffects_title As DORMELIO.mseLabel
    Friend WithEvents lbl_Type_effect As DORMELIO.mseLabel
    Friend WithEvents lbl_light_enabled_text As DORMELIO.mseLabel
End Class
