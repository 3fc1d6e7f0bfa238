<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class mse_control_Revive_BF3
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
        Me.revive_position = New DORMELIO.mse_small_numeric_Horizontal()
        Me.revive_time_ms = New DORMELIO.mse_small_numeric_Horizontal()
        Me.revive_deployMed = New DORMELIO.mseLabel()
        Me.revive_enabled = New DORMELIO.mseLabel()
        Me.lbl_revivemacro_title = New DORMELIO.mseLabel()
        Me.lbl_time = New DORMELIO.mseLabel()
        Me.lbl_position = New DORMELIO.mseLabel()
        Me.lbl_deployMed = New DORMELIO.mseLabel()
        Me.lbl_enabled = New DORMELIO.mseLabel()
        Me.effect_type = New DORMELIO.mseLabel()
        Me.light_enabled = New DORMELIO.mseLabel()
        Me.lbl_lightEffects_title = New DORMELIO.mseLabel()
        Me.lbl_Type_effect = New DORMELIO.mseLabel()
        Me.lbl_light_enabled_text = New DORMELIO.mseLabel()
        Me.SuspendLayout()
        '
        'revive_position
        '
        Me.revive_position.BackColor = System.Drawing.Color.Transparent
        Me.revive_position.Location = New System.Drawing.Point(292, 70)
        Me.revive_position.maxSize = 4
        Me.revive_position.minSize = 3
        Me.revive_position.Name = "revive_position"
        Me.revive_position.numericValue = 3
        Me.revive_position.Size = New System.Drawing.Size(100, 30)
        Me.revive_position.TabIndex = 198
        '
        'revive_time_ms
        '
        Me.revive_time_ms.BackColor = System.Drawing.Color.Transparent
        Me.revive_time_ms.Location = New System.Drawing.Point(119, 70)
        Me.revive_time_ms.maxSize = 3000
        Me.revive_time_ms.minSize = 1
        Me.revive_time_ms.Name = "revive_time_ms"
        Me.revive_time_ms.numericValue = 100
        Me.revive_time_ms.Size = New System.Drawing.Size(100, 30)
        Me.revive_time_ms.TabIndex = 199
        '
        'revive_deployMed
        '
        Me.revive_deployMed.BackColor = System.Drawing.Color.Transparent
        Me.revive_deployMed.Cursor = System.Windows.Forms.Cursors.Hand
        Me.revive_deployMed.Font = New System.Drawing.Font("Vermin Vibes", 10.0!)
        Me.revive_deployMed.ForeColor = System.Drawing.Color.White
        Me.revive_deployMed.Glow = 9
        Me.revive_deployMed.GlowColor = System.Drawing.Color.DarkRed
        Me.revive_deployMed.Location = New System.Drawing.Point(124, 103)
        Me.revive_deployMed.Name = "revive_deployMed"
        Me.revive_deployMed.ShadowColor = System.Drawing.Color.Black
        Me.revive_deployMed.ShadowOffset = New System.Drawing.Point(6, 6)
        Me.revive_deployMed.ShadowState = True
        Me.revive_deployMed.Size = New System.Drawing.Size(86, 30)
        Me.revive_deployMed.TabIndex = 196
        Me.revive_deployMed.Text = "false"
        '
        'revive_enabled
        '
        Me.revive_enabled.BackColor = System.Drawing.Color.Transparent
        Me.revive_enabled.Cursor = System.Windows.Forms.Cursors.Hand
        Me.revive_enabled.Font = New System.Drawing.Font("Vermin Vibes", 10.0!)
        Me.revive_enabled.ForeColor = System.Drawing.Color.White
        Me.revive_enabled.Glow = 9
        Me.revive_enabled.GlowColor = System.Drawing.Color.DarkGreen
        Me.revive_enabled.Location = New System.Drawing.Point(124, 40)
        Me.revive_enabled.Name = "revive_enabled"
        Me.revive_enabled.ShadowColor = System.Drawing.Color.Black
        Me.revive_enabled.ShadowOffset = New System.Drawing.Point(6, 6)
        Me.revive_enabled.ShadowState = True
        Me.revive_enabled.Size = New System.Drawing.Size(86, 30)
        Me.revive_enabled.TabIndex = 197
        Me.revive_enabled.Text = "true"
        '
        'lbl_revivemacro_title
        '
        Me.lbl_revivemacro_title.BackColor = System.Drawing.Color.Transparent
        Me.lbl_revivemacro_title.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl_revivemacro_title.Font = New System.Drawing.Font("Vermin Vibes", 14.0!)
        Me.lbl_revivemacro_title.ForeColor = System.Drawing.Color.White
        Me.lbl_revivemacro_title.GlowColor = System.Drawing.Color.Gold
        Me.lbl_revivemacro_title.Location = New System.Drawing.Point(38, 10)
        Me.lbl_revivemacro_title.Name = "lbl_revivemacro_title"
        Me.lbl_revivemacro_title.ShadowColor = System.Drawing.Color.Black
        Me.lbl_revivemacro_title.ShadowOffset = New System.Drawing.Point(6, 6)
        Me.lbl_revivemacro_title.ShadowState = True
        Me.lbl_revivemacro_title.Size = New System.Drawing.Size(170, 30)
        Me.lbl_revivemacro_title.TabIndex = 195
        Me.lbl_revivemacro_title.Text = "Revive Macro"
        Me.lbl_revivemacro_title.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl_time
        '
        Me.lbl_time.BackColor = System.Drawing.Color.Transparent
        Me.lbl_time.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl_time.Font = New System.Drawing.Font("Vermin Vibes", 10.0!)
        Me.lbl_time.ForeColor = System.Drawing.Color.White
        Me.lbl_time.Glow = 9
        Me.lbl_time.GlowColor = System.Drawing.Color.RoyalBlue
        Me.lbl_time.Location = New System.Drawing.Point(39, 70)
        Me.lbl_time.Name = "lbl_time"
        Me.lbl_time.ShadowColor = System.Drawing.Color.Black
        Me.lbl_time.ShadowOffset = New System.Drawing.Point(6, 6)
        Me.lbl_time.ShadowState = True
        Me.lbl_time.Size = New System.Drawing.Size(74, 30)
        Me.lbl_time.TabIndex = 191
        Me.lbl_time.Text = "Timing (ms)"
        Me.lbl_time.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl_position
        '
        Me.lbl_position.BackColor = System.Drawing.Color.Transparent
        Me.lbl_position.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl_position.Font = New System.Drawing.Font("Vermin Vibes", 10.0!)
        Me.lbl_position.ForeColor = System.Drawing.Color.White
        Me.lbl_position.Glow = 9
        Me.lbl_position.GlowColor = System.Drawing.Color.RoyalBlue
        Me.lbl_position.Location = New System.Drawing.Point(225, 70)
        Me.lbl_position.Name = "lbl_position"
        Me.lbl_position.ShadowColor = System.Drawing.Color.Black
        Me.lbl_position.ShadowOffset = New System.Drawing.Point(6, 6)
        Me.lbl_position.ShadowState = True
        Me.lbl_position.Size = New System.Drawing.Size(61, 30)
        Me.lbl_position.TabIndex = 192
        Me.lbl_position.Text = "Position"
        Me.lbl_position.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl_deployMed
        '
        Me.lbl_deployMed.BackColor = System.Drawing.Color.Transparent
        Me.lbl_deployMed.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl_deployMed.Font = New System.Drawing.Font("Vermin Vibes", 10.0!)
        Me.lbl_deployMed.ForeColor = System.Drawing.Color.White
        Me.lbl_deployMed.Glow = 9
        Me.lbl_deployMed.GlowColor = System.Drawing.Color.RoyalBlue
        Me.lbl_deployMed.Location = New System.Drawing.Point(39, 103)
        Me.lbl_deployMed.Name = "lbl_deployMed"
        Me.lbl_deployMed.ShadowColor = System.Drawing.Color.Black
        Me.lbl_deployMed.ShadowOffset = New System.Drawing.Point(6, 6)
        Me.lbl_deployMed.ShadowState = True
        Me.lbl_deployMed.Size = New System.Drawing.Size(74, 30)
        Me.lbl_deployMed.TabIndex = 193
        Me.lbl_deployMed.Text = "Deploy Med"
        Me.lbl_deployMed.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl_enabled
        '
        Me.lbl_enabled.BackColor = System.Drawing.Color.Transparent
        Me.lbl_enabled.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl_enabled.Font = New System.Drawing.Font("Vermin Vibes", 10.0!)
        Me.lbl_enabled.ForeColor = System.Drawing.Color.White
        Me.lbl_enabled.Glow = 9
        Me.lbl_enabled.GlowColor = System.Drawing.Color.RoyalBlue
        Me.lbl_enabled.Location = New System.Drawing.Point(39, 40)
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
        'mse_control_Revive_BF3
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.ControlDarkDark
        Me.Controls.Add(Me.effect_type)
        Me.Controls.Add(Me.light_enabled)
        Me.Controls.Add(Me.lbl_lightEffects_title)
        Me.Controls.Add(Me.lbl_Type_effect)
        Me.Controls.Add(Me.lbl_light_enabled_text)
        Me.Controls.Add(Me.revive_position)
        Me.Controls.Add(Me.revive_time_ms)
        Me.Controls.Add(Me.revive_deployMed)
        Me.Controls.Add(Me.revive_enabled)
        Me.Controls.Add(Me.lbl_revivemacro_title)
        Me.Controls.Add(Me.lbl_time)
        Me.Controls.Add(Me.lbl_position)
        Me.Controls.Add(Me.lbl_deployMed)
        Me.Controls.Add(Me.lbl_enabled)
        Me.DoubleBuffered = True
        Me.Name = "mse_control_Revive_BF3"
        Me.Size = New System.Drawing.Size(425, 250)
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents revive_position As mse_small_numeric_Horizontal
    Friend WithEvents revive_time_ms As mse_small_numeric_Horizontal
    Friend WithEvents revive_deployMed As mseLabel
    Friend WithEvents revive_enabled As mseLabel
    Friend WithEvents lbl_revivemacro_title As mseLabel
    Friend WithEvents lbl_time As mseLabel
    Friend WithEvents lbl_position As mseLabel
    Friend WithEvents lbl_deployMed As mseLabel
    Friend WithEvents lbl_enabled As mseLabel
    Friend WithEvents effect_type As mseLabel
    Friend WithEvents light_enabled As mseLabel
    Friend WithEvents lbl_lightEffects_title As mseLabel
    Friend WithEvents lbl_Type_effect As mseLabel
    Friend WithEvents lbl_light_enabled_text As mseLabel
End Class
