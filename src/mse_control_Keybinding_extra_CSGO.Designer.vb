<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class mse_control_Keybinding_extra_CSGO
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
        Me.all_color = New DORMELIO.mse_small_colorpicker()
        Me.turn_color = New DORMELIO.mse_small_colorpicker()
        Me.turn_key = New DORMELIO.mse_control_keylabel()
        Me.lbl_extra_text = New DORMELIO.mseLabel()
        Me.lbl_turn_text = New DORMELIO.mseLabel()
        Me.lbl_clickAll = New DORMELIO.mseLabel()
        Me.bunnyhop_color = New DORMELIO.mse_small_colorpicker()
        Me.bunnyhop_key = New DORMELIO.mse_control_keylabel()
        Me.lbl_BunnyHop_text = New DORMELIO.mseLabel()
        Me.SuspendLayout()
        '
        'all_color
        '
        Me.all_color.BackColor = System.Drawing.Color.Transparent
        Me.all_color.Location = New System.Drawing.Point(222, 20)
        Me.all_color.maxSize = 180
        Me.all_color.minSize = -180
        Me.all_color.Name = "all_color"
        Me.all_color.numericValue = -150
        Me.all_color.Size = New System.Drawing.Size(130, 30)
        Me.all_color.TabIndex = 157
        '
        'turn_color
        '
        Me.turn_color.BackColor = System.Drawing.Color.Transparent
        Me.turn_color.Location = New System.Drawing.Point(106, 158)
        Me.turn_color.maxSize = 180
        Me.turn_color.minSize = -180
        Me.turn_color.Name = "turn_color"
        Me.turn_color.numericValue = 25
        Me.turn_color.Size = New System.Drawing.Size(130, 30)
        Me.turn_color.TabIndex = 182
        '
        'turn_key
        '
        Me.turn_key.BackColor = System.Drawing.Color.Transparent
        Me.turn_key.isReadOnly = False
        Me.turn_key.key = System.Windows.Forms.Keys.Y
        Me.turn_key.keytype = DORMELIO.enumTypeKey.submacro
        Me.turn_key.Location = New System.Drawing.Point(236, 154)
        Me.turn_key.Name = "turn_key"
        Me.turn_key.onlyEvents = False
        Me.turn_key.showMacro = False
        Me.turn_key.Size = New System.Drawing.Size(101, 28)
        Me.turn_key.TabIndex = 185
        Me.turn_key.typeKey = DORMELIO.enumTypeKey.loadout
        '
        'lbl_extra_text
        '
        Me.lbl_extra_text.BackColor = System.Drawing.Color.Transparent
        Me.lbl_extra_text.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl_extra_text.Font = New System.Drawing.Font("Vermin Vibes", 14.0!)
        Me.lbl_extra_text.ForeColor = System.Drawing.Color.White
        Me.lbl_extra_text.GlowColor = System.Drawing.Color.Gold
        Me.lbl_extra_text.Location = New System.Drawing.Point(31, 40)
        Me.lbl_extra_text.Name = "lbl_extra_text"
        Me.lbl_extra_text.ShadowColor = System.Drawing.Color.Black
        Me.lbl_extra_text.ShadowOffset = New System.Drawing.Point(6, 6)
        Me.lbl_extra_text.ShadowState = True
        Me.lbl_extra_text.Size = New System.Drawing.Size(78, 30)
        Me.lbl_extra_text.TabIndex = 181
        Me.lbl_extra_text.Text = "Extra"
        Me.lbl_extra_text.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lbl_turn_text
        '
        Me.lbl_turn_text.BackColor = System.Drawing.Color.Transparent
        Me.lbl_turn_text.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl_turn_text.Font = New System.Drawing.Font("Vermin Vibes", 10.0!)
        Me.lbl_turn_text.ForeColor = System.Drawing.Color.White
        Me.lbl_turn_text.Glow = 9
        Me.lbl_turn_text.GlowColor = System.Drawing.Color.RoyalBlue
        Me.lbl_turn_text.Location = New System.Drawing.Point(28, 158)
        Me.lbl_turn_text.Name = "lbl_turn_text"
        Me.lbl_turn_text.ShadowColor = System.Drawing.Color.Black
        Me.lbl_turn_text.ShadowOffset = New System.Drawing.Point(6, 6)
        Me.lbl_turn_text.ShadowState = True
        Me.lbl_turn_text.Size = New System.Drawing.Size(78, 30)
        Me.lbl_turn_text.TabIndex = 178
        Me.lbl_turn_text.Text = "Turn"
        Me.lbl_turn_text.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lbl_clickAll
        '
        Me.lbl_clickAll.BackColor = System.Drawing.Color.Transparent
        Me.lbl_clickAll.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lbl_clickAll.Font = New System.Drawing.Font("Vermin Vibes", 10.0!)
        Me.lbl_clickAll.ForeColor = System.Drawing.Color.White
        Me.lbl_clickAll.Glow = 9
        Me.lbl_clickAll.GlowColor = System.Drawing.Color.Olive
        Me.lbl_clickAll.Location = New System.Drawing.Point(140, 12)
        Me.lbl_clickAll.Name = "lbl_clickAll"
        Me.lbl_clickAll.ShadowColor = System.Drawing.Color.Black
        Me.lbl_clickAll.ShadowOffset = New System.Drawing.Point(6, 6)
        Me.lbl_clickAll.ShadowState = True
        Me.lbl_clickAll.Size = New System.Drawing.Size(76, 46)
        Me.lbl_clickAll.TabIndex = 156
        Me.lbl_clickAll.Text = "CLICK TO ALL"
        Me.lbl_clickAll.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'bunnyhop_color
        '
        Me.bunnyhop_color.BackColor = System.Drawing.Color.Transparent
        Me.bunnyhop_color.Location = New System.Drawing.Point(106, 98)
        Me.bunnyhop_color.maxSize = 180
        Me.bunnyhop_color.minSize = -180
        Me.bunnyhop_color.Name = "bunnyhop_color"
        Me.bunnyhop_color.numericValue = 25
        Me.bunnyhop_color.Size = New System.Drawing.Size(130, 30)
        Me.bunnyhop_color.TabIndex = 184
        '
        'bunnyhop_key
        '
        Me.bunnyhop_key.BackColor = System.Drawing.Color.Transparent
        Me.bunnyhop_key.isReadOnly = False
        Me.bunnyhop_key.key = System.Windows.Forms.Keys.Space
        Me.bunnyhop_key.keytype = DORMELIO.enumTypeKey.submacro
        Me.bunnyhop_key.Location = New System.Drawing.Point(236, 98)
        Me.bunnyhop_key.Name = "bunnyhop_key"
        Me.bunnyhop_key.onlyEvents = False
        Me.bunnyhop_key.showMacro = False
        Me.bunnyhop_key.Size = New System.Drawing.Size(101, 28)
        Me.bunnyhop_key.TabIndex = 187
        Me.bunnyhop_key.typeKey = DORMELIO.enumTypeKey.loadout
        '
        'lbl_BunnyHop_text
        '
        Me.lbl_BunnyHop_text.BackColor = System.Drawing.Color.Transparent
        Me.lbl_BunnyHop_text.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl_BunnyHop_text.Font = New System.Drawing.Font("Vermin Vibes", 10.0!)
        Me.lbl_BunnyHop_text.ForeColor = System.Drawing.Color.White
        Me.lbl_BunnyHop_text.Glow = 9
        Me.lbl_BunnyHop_text.GlowColor = System.Drawing.Color.RoyalBlue
        Me.lbl_BunnyHop_text.Location = New System.Drawing.Point(28, 98)
        Me.lbl_BunnyHop_text.Name = "lbl_BunnyHop_text"
        Me.lbl_BunnyHop_text.ShadowColor = System.Drawing.Color.Black
        Me.lbl_BunnyHop_text.ShadowOffset = New System.Drawing.Point(6, 6)
        Me.lbl_BunnyHop_text.ShadowState = True
        Me.lbl_BunnyHop_text.Size = New System.Drawing.Size(78, 30)
        Me.lbl_BunnyHop_text.TabIndex = 180
        Me.lbl_BunnyHop_text.Text = "BunnyHop"
        Me.lbl_BunnyHop_text.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'mse_control_Keybinding_extra_CSGO
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.ControlDarkDark
        Me.Controls.Add(Me.turn_key)
        Me.Controls.Add(Me.bunnyhop_key)
        Me.Controls.Add(Me.turn_color)
        Me.Controls.Add(Me.bunnyhop_color)
        Me.Controls.Add(Me.lbl_extra_text)
        Me.Controls.Add(Me.lbl_turn_text)
        Me.Controls.Add(Me.lbl_BunnyHop_text)
        Me.Controls.Add(Me.all_color)
        Me.Controls.Add(Me.lbl_clickAll)
        Me.DoubleBuffered = True
        Me.Name = "mse_control_Keybinding_extra_CSGO"
        Me.Size = New System.Drawing.Size(425, 250)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents all_color As mse_small_colorpicker
    Friend WithEvents lbl_clickAll As mseLabel
    Friend WithEvents turn_key As mse_control_keylabel
    Friend WithEvents turn_color As mse_small_colorpicker
    Friend WithEvents lbl_extra_text As mseLabel
    Friend WithEvents lbl_turn_text As mseLabel
    Friend WithEvents bunnyhop_color As mse_small_colorpicker
    Friend WithEvents bunnyhop_key As mse_control_keylabel
    Friend WithEvents lbl_BunnyHop_text As mseLabel

End Class
