<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class mse_control_Keybinding_extra_BF4
    Inherits System.Windows.Forms.UserControl

    'UserControl reemplaza a Dispose para limpiar la lista de componentes.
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

    'Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer

    'NOTA: el Diseñador de Windows Forms necesita el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.all_color = New DORMELIO.mse_small_colorpicker()
        Me.lbl_clickAll = New DORMELIO.mseLabel()
        Me.turn_key = New DORMELIO.mse_control_keylabel()
        Me.revive_key = New DORMELIO.mse_control_keylabel()
        Me.autospot_key = New DORMELIO.mse_control_keylabel()
        Me.turn_color = New DORMELIO.mse_small_colorpicker()
        Me.revive_color = New DORMELIO.mse_small_colorpicker()
        Me.autospot_color = New DORMELIO.mse_small_colorpicker()
        Me.lbl_extra_text = New DORMELIO.mseLabel()
        Me.lbl_turn_text = New DORMELIO.mseLabel()
        Me.lbl_revive_text = New DORMELIO.mseLabel()
        Me.lbl_Autospot_text = New DORMELIO.mseLabel()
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
        'turn_key
        '
        Me.turn_key.BackColor = System.Drawing.Color.Transparent
        Me.turn_key.isReadOnly = False
        Me.turn_key.key = System.Windows.Forms.Keys.Y
        Me.turn_key.keytype = DORMELIO.enumTypeKey.submacro
        Me.turn_key.Location = New System.Drawing.Point(236, 126)
        Me.turn_key.Name = "turn_key"
        Me.turn_key.onlyEvents = False
        Me.turn_key.showMacro = False
        Me.turn_key.Size = New System.Drawing.Size(101, 28)
        Me.turn_key.TabIndex = 185
        Me.turn_key.typeKey = DORMELIO.enumTypeKey.loadout
        '
        'revive_key
        '
        Me.revive_key.BackColor = System.Drawing.Color.Transparent
        Me.revive_key.isReadOnly = False
        Me.revive_key.key = System.Windows.Forms.Keys.D3
        Me.revive_key.keytype = DORMELIO.enumTypeKey.submacro
        Me.revive_key.Location = New System.Drawing.Point(236, 98)
        Me.revive_key.Name = "revive_key"
        Me.revive_key.onlyEvents = False
        Me.revive_key.showMacro = False
        Me.revive_key.Size = New System.Drawing.Size(101, 28)
        Me.revive_key.TabIndex = 186
        Me.revive_key.typeKey = DORMELIO.enumTypeKey.loadout
        '
        'autospot_key
        '
        Me.autospot_key.BackColor = System.Drawing.Color.Transparent
        Me.autospot_key.isReadOnly = False
        Me.autospot_key.key = System.Windows.Forms.Keys.Q
        Me.autospot_key.keytype = DORMELIO.enumTypeKey.submacro
        Me.autospot_key.Location = New System.Drawing.Point(236, 70)
        Me.autospot_key.Name = "autospot_key"
        Me.autospot_key.onlyEvents = False
        Me.autospot_key.showMacro = False
        Me.autospot_key.Size = New System.Drawing.Size(101, 28)
        Me.autospot_key.TabIndex = 187
        Me.autospot_key.typeKey = DORMELIO.enumTypeKey.loadout
        '
        'turn_color
        '
        Me.turn_color.BackColor = System.Drawing.Color.Transparent
        Me.turn_color.Location = New System.Drawing.Point(106, 130)
        Me.turn_color.maxSize = 180
        Me.turn_color.minSize = -180
        Me.turn_color.Name = "turn_color"
        Me.turn_color.numericValue = 25
        Me.turn_color.Size = New System.Drawing.Size(130, 30)
        Me.turn_color.TabIndex = 182
        '
        'revive_color
        '
        Me.revive_color.BackColor = System.Drawing.Color.Transparent
        Me.revive_color.Location = New System.Drawing.Point(106, 100)
        Me.revive_color.maxSize = 180
        Me.revive_color.minSize = -180
        Me.revive_color.Name = "revive_color"
        Me.revive_color.numericValue = 25
        Me.revive_color.Size = New System.Drawing.Size(130, 30)
        Me.revive_color.TabIndex = 183
        '
        'autospot_color
        '
        Me.autospot_color.BackColor = System.Drawing.Color.Transparent
        Me.autospot_color.Location = New System.Drawing.Point(106, 70)
        Me.autospot_color.maxSize = 180
        Me.autospot_color.minSize = -180
        Me.autospot_color.Name = "autospot_color"
        Me.autospot_color.numericValue = 25
        Me.autospot_color.Size = New System.Drawing.Size(130, 30)
        Me.autospot_color.TabIndex = 184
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
        Me.lbl_turn_text.Location = New System.Drawing.Point(28, 130)
        Me.lbl_turn_text.Name = "lbl_turn_text"
        Me.lbl_turn_text.ShadowColor = System.Drawing.Color.Black
        Me.lbl_turn_text.ShadowOffset = New System.Drawing.Point(6, 6)
        Me.lbl_turn_text.ShadowState = True
        Me.lbl_turn_text.Size = New System.Drawing.Size(78, 30)
        Me.lbl_turn_text.TabIndex = 178
        Me.lbl_turn_text.Text = "Turn"
        Me.lbl_turn_text.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lbl_revive_text
        '
        Me.lbl_revive_text.BackColor = System.Drawing.Color.Transparent
        Me.lbl_revive_text.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl_revive_text.Font = New System.Drawing.Font("Vermin Vibes", 10.0!)
        Me.lbl_revive_text.ForeColor = System.Drawing.Color.White
        Me.lbl_revive_text.Glow = 9
        Me.lbl_revive_text.GlowColor = System.Drawing.Color.RoyalBlue
        Me.lbl_revive_text.Location = New System.Drawing.Point(28, 100)
        Me.lbl_revive_text.Name = "lbl_revive_text"
        Me.lbl_revive_text.ShadowColor = System.Drawing.Color.Black
        Me.lbl_revive_text.ShadowOffset = New System.Drawing.Point(6, 6)
        Me.lbl_revive_text.ShadowState = True
        Me.lbl_revive_text.Size = New System.Drawing.Size(78, 30)
        Me.lbl_revive_text.TabIndex = 179
        Me.lbl_revive_text.Text = "Revive"
        Me.lbl_revive_text.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lbl_Autospot_text
        '
        Me.lbl_Autospot_text.BackColor = System.Drawing.Color.Transparent
        Me.lbl_Autospot_text.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl_Autospot_text.Font = New System.Drawing.Font("Vermin Vibes", 10.0!)
        Me.lbl_Autospot_text.ForeColor = System.Drawing.Color.White
        Me.lbl_Autospot_text.Glow = 9
        Me.lbl_Autospot_text.GlowColor = System.Drawing.Color.RoyalBlue
        Me.lbl_Autospot_text.Location = New System.Drawing.Point(28, 70)
        Me.lbl_Autospot_text.Name = "lbl_Autospot_text"
        Me.lbl_Autospot_text.ShadowColor = System.Drawing.Color.Black
        Me.lbl_Autospot_text.ShadowOffset = New System.Drawing.Point(6, 6)
        Me.lbl_Autospot_text.ShadowState = True
        Me.lbl_Autospot_text.Size = New System.Drawing.Size(78, 30)
        Me.lbl_Autospot_text.TabIndex = 180
        Me.lbl_Autospot_text.Text = "AutoSpot"
        Me.lbl_Autospot_text.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'mse_control_Keybinding_extra_BF4
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.ControlDarkDark
        Me.Controls.Add(Me.turn_key)
        Me.Controls.Add(Me.revive_key)
        Me.Controls.Add(Me.autospot_key)
        Me.Controls.Add(Me.turn_color)
        Me.Controls.Add(Me.revive_color)
        Me.Controls.Add(Me.autospot_color)
        Me.Controls.Add(Me.lbl_extra_text)
        Me.Controls.Add(Me.lbl_turn_text)
        Me.Controls.Add(Me.lbl_revive_text)
        Me.Controls.Add(Me.lbl_Autospot_text)
        Me.Controls.Add(Me.all_color)
        Me.Controls.Add(Me.lbl_clickAll)
        Me.DoubleBuffered = True
        Me.Name = "mse_control_Keybinding_extra_BF4"
        Me.Size = New System.Drawing.Size(425, 250)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents all_color As DORMELIO.mse_small_colorpicker
    Friend WithEvents lbl_clickAll As DORMELIO.mseLabel
    Friend WithEvents turn_key As DORMELIO.mse_control_keylabel
    Friend WithEvents revive_key As DORMELIO.mse_control_keylabel
    Friend WithEvents autospot_key As DORMELIO.mse_control_keylabel
    Friend WithEvents turn_color As DORMELIO.mse_small_colorpicker
    Friend WithEvents revive_color As DORMELIO.mse_small_colorpicker
    Friend WithEvents autospot_color As DORMELIO.mse_small_colorpicker
    Friend WithEvents lbl_extra_text As DORMELIO.mseLabel
    Friend WithEvents lbl_turn_text As DORMELIO.mseLabel
    Friend WithEvents lbl_revive_text As DORMELIO.mseLabel
    Friend WithEvents lbl_Autospot_text As DORMELIO.mseLabel
End Class
