<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class mse_control_Keybinding_extra2_CSGO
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
        Me.lbl_mousefire_text = New DORMELIO.mseLabel()
        Me.lbl_onekeystart_text = New DORMELIO.mseLabel()
        Me.lbl_keyboardfire_text = New DORMELIO.mseLabel()
        Me.lbl_custom_text = New DORMELIO.mseLabel()
        Me.mousefire_key = New DORMELIO.mse_control_keylabel()
        Me.onekeystart_key = New DORMELIO.mse_control_keylabel()
        Me.keyboardfire_key = New DORMELIO.mse_control_keylabel()
        Me.mousefire_color = New DORMELIO.mse_small_colorpicker()
        Me.onekeystart_color = New DORMELIO.mse_small_colorpicker()
        Me.keyboardfire_color = New DORMELIO.mse_small_colorpicker()
        Me.all_color = New DORMELIO.mse_small_colorpicker()
        Me.lbl_clickAll = New DORMELIO.mseLabel()
        Me.SuspendLayout()
        '
        'lbl_mousefire_text
        '
        Me.lbl_mousefire_text.BackColor = System.Drawing.Color.Transparent
        Me.lbl_mousefire_text.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl_mousefire_text.Font = New System.Drawing.Font("Vermin Vibes", 10.0!)
        Me.lbl_mousefire_text.ForeColor = System.Drawing.Color.White
        Me.lbl_mousefire_text.Glow = 9
        Me.lbl_mousefire_text.GlowColor = System.Drawing.Color.RoyalBlue
        Me.lbl_mousefire_text.Location = New System.Drawing.Point(28, 100)
        Me.lbl_mousefire_text.Name = "lbl_mousefire_text"
        Me.lbl_mousefire_text.ShadowColor = System.Drawing.Color.Black
        Me.lbl_mousefire_text.ShadowOffset = New System.Drawing.Point(6, 6)
        Me.lbl_mousefire_text.ShadowState = True
        Me.lbl_mousefire_text.Size = New System.Drawing.Size(78, 30)
        Me.lbl_mousefire_text.TabIndex = 178
        Me.lbl_mousefire_text.Text = "Mouse Fire"
        Me.lbl_mousefire_text.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lbl_onekeystart_text
        '
        Me.lbl_onekeystart_text.BackColor = System.Drawing.Color.Transparent
        Me.lbl_onekeystart_text.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl_onekeystart_text.Font = New System.Drawing.Font("Vermin Vibes", 10.0!)
        Me.lbl_onekeystart_text.ForeColor = System.Drawing.Color.White
        Me.lbl_onekeystart_text.Glow = 9
        Me.lbl_onekeystart_text.GlowColor = System.Drawing.Color.RoyalBlue
        Me.lbl_onekeystart_text.Location = New System.Drawing.Point(13, 130)
        Me.lbl_onekeystart_text.Name = "lbl_onekeystart_text"
        Me.lbl_onekeystart_text.ShadowColor = System.Drawing.Color.Black
        Me.lbl_onekeystart_text.ShadowOffset = New System.Drawing.Point(6, 6)
        Me.lbl_onekeystart_text.ShadowState = True
        Me.lbl_onekeystart_text.Size = New System.Drawing.Size(93, 30)
        Me.lbl_onekeystart_text.TabIndex = 179
        Me.lbl_onekeystart_text.Text = "One Key Start"
        Me.lbl_onekeystart_text.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lbl_keyboardfire_text
        '
        Me.lbl_keyboardfire_text.BackColor = System.Drawing.Color.Transparent
        Me.lbl_keyboardfire_text.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl_keyboardfire_text.Font = New System.Drawing.Font("Vermin Vibes", 10.0!)
        Me.lbl_keyboardfire_text.ForeColor = System.Drawing.Color.White
        Me.lbl_keyboardfire_text.Glow = 9
        Me.lbl_keyboardfire_text.GlowColor = System.Drawing.Color.RoyalBlue
        Me.lbl_keyboardfire_text.Location = New System.Drawing.Point(10, 70)
        Me.lbl_keyboardfire_text.Name = "lbl_keyboardfire_text"
        Me.lbl_keyboardfire_text.ShadowColor = System.Drawing.Color.Black
        Me.lbl_keyboardfire_text.ShadowOffset = New System.Drawing.Point(6, 6)
        Me.lbl_keyboardfire_text.ShadowState = True
        Me.lbl_keyboardfire_text.Size = New System.Drawing.Size(96, 30)
        Me.lbl_keyboardfire_text.TabIndex = 180
        Me.lbl_keyboardfire_text.Text = "Keyboard Fire"
        Me.lbl_keyboardfire_text.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lbl_custom_text
        '
        Me.lbl_custom_text.BackColor = System.Drawing.Color.Transparent
        Me.lbl_custom_text.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl_custom_text.Font = New System.Drawing.Font("Vermin Vibes", 14.0!)
        Me.lbl_custom_text.ForeColor = System.Drawing.Color.White
        Me.lbl_custom_text.GlowColor = System.Drawing.Color.Gold
        Me.lbl_custom_text.Location = New System.Drawing.Point(31, 40)
        Me.lbl_custom_text.Name = "lbl_custom_text"
        Me.lbl_custom_text.ShadowColor = System.Drawing.Color.Black
        Me.lbl_custom_text.ShadowOffset = New System.Drawing.Point(6, 6)
        Me.lbl_custom_text.ShadowState = True
        Me.lbl_custom_text.Size = New System.Drawing.Size(78, 30)
        Me.lbl_custom_text.TabIndex = 188
        Me.lbl_custom_text.Text = "Custom"
        Me.lbl_custom_text.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'mousefire_key
        '
        Me.mousefire_key.BackColor = System.Drawing.Color.Transparent
        Me.mousefire_key.isReadOnly = True
        Me.mousefire_key.key = System.Windows.Forms.Keys.None
        Me.mousefire_key.keytype = DORMELIO.enumTypeKey.loadout
        Me.mousefire_key.Location = New System.Drawing.Point(236, 99)
        Me.mousefire_key.Name = "mousefire_key"
        Me.mousefire_key.onlyEvents = False
        Me.mousefire_key.showMacro = False
        Me.mousefire_key.Size = New System.Drawing.Size(101, 28)
        Me.mousefire_key.TabIndex = 194
        Me.mousefire_key.typeKey = DORMELIO.enumTypeKey.loadout
        '
        'onekeystart_key
        '
        Me.onekeystart_key.BackColor = System.Drawing.Color.Transparent
        Me.onekeystart_key.isReadOnly = False
        Me.onekeystart_key.key = System.Windows.Forms.Keys.LMenu
        Me.onekeystart_key.keytype = DORMELIO.enumTypeKey.submacro
        Me.onekeystart_key.Location = New System.Drawing.Point(236, 129)
        Me.onekeystart_key.Name = "onekeystart_key"
        Me.onekeystart_key.onlyEvents = False
        Me.onekeystart_key.showMacro = False
        Me.onekeystart_key.Size = New System.Drawing.Size(101, 28)
        Me.onekeystart_key.TabIndex = 195
        Me.onekeystart_key.typeKey = DORMELIO.enumTypeKey.loadout
        '
        'keyboardfire_key
        '
        Me.keyboardfire_key.BackColor = System.Drawing.Color.Transparent
        Me.keyboardfire_key.isReadOnly = False
        Me.keyboardfire_key.key = System.Windows.Forms.Keys.RControlKey
        Me.keyboardfire_key.keytype = DORMELIO.enumTypeKey.submacro
        Me.keyboardfire_key.Location = New System.Drawing.Point(236, 69)
        Me.keyboardfire_key.Name = "keyboardfire_key"
        Me.keyboardfire_key.onlyEvents = False
        Me.keyboardfire_key.showMacro = False
        Me.keyboardfire_key.Size = New System.Drawing.Size(101, 28)
        Me.keyboardfire_key.TabIndex = 196
        Me.keyboardfire_key.typeKey = DORMELIO.enumTypeKey.loadout
        '
        'mousefire_color
        '
        Me.mousefire_color.BackColor = System.Drawing.Color.Transparent
        Me.mousefire_color.Enabled = False
        Me.mousefire_color.Location = New System.Drawing.Point(106, 99)
        Me.mousefire_color.maxSize = 180
        Me.mousefire_color.minSize = -180
        Me.mousefire_color.Name = "mousefire_color"
        Me.mousefire_color.numericValue = 30
        Me.mousefire_color.Size = New System.Drawing.Size(130, 30)
        Me.mousefire_color.TabIndex = 191
        '
        'onekeystart_color
        '
        Me.onekeystart_color.BackColor = System.Drawing.Color.Transparent
        Me.onekeystart_color.Location = New System.Drawing.Point(106, 129)
        Me.onekeystart_color.maxSize = 180
        Me.onekeystart_color.minSize = -180
        Me.onekeystart_color.Name = "onekeystart_color"
        Me.onekeystart_color.numericValue = 30
        Me.onekeystart_color.Size = New System.Drawing.Size(130, 30)
        Me.onekeystart_color.TabIndex = 192
        '
        'keyboardfire_color
        '
        Me.keyboardfire_color.BackColor = System.Drawing.Color.Transparent
        Me.keyboardfire_color.Location = New System.Drawing.Point(106, 69)
        Me.keyboardfire_color.maxSize = 180
        Me.keyboardfire_color.minSize = -180
        Me.keyboardfire_color.Name = "keyboardfire_color"
        Me.keyboardfire_color.numericValue = 30
        Me.keyboardfire_color.Size = New System.Drawing.Size(130, 30)
        Me.keyboardfire_color.TabIndex = 193
        '
        'all_color
        '
        Me.all_color.BackColor = System.Drawing.Color.Transparent
        Me.all_color.Location = New System.Drawing.Point(222, 19)
        Me.all_color.maxSize = 180
        Me.all_color.minSize = -180
        Me.all_color.Name = "all_color"
        Me.all_color.numericValue = 30
        Me.all_color.Size = New System.Drawing.Size(130, 30)
        Me.all_color.TabIndex = 190
        '
        'lbl_clickAll
        '
        Me.lbl_clickAll.BackColor = System.Drawing.Color.Transparent
        Me.lbl_clickAll.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lbl_clickAll.Font = New System.Drawing.Font("Vermin Vibes", 10.0!)
        Me.lbl_clickAll.ForeColor = System.Drawing.Color.White
        Me.lbl_clickAll.Glow = 9
        Me.lbl_clickAll.GlowColor = System.Drawing.Color.Olive
        Me.lbl_clickAll.Location = New System.Drawing.Point(140, 11)
        Me.lbl_clickAll.Name = "lbl_clickAll"
        Me.lbl_clickAll.ShadowColor = System.Drawing.Color.Black
        Me.lbl_clickAll.ShadowOffset = New System.Drawing.Point(6, 6)
        Me.lbl_clickAll.ShadowState = True
        Me.lbl_clickAll.Size = New System.Drawing.Size(76, 46)
        Me.lbl_clickAll.TabIndex = 189
        Me.lbl_clickAll.Text = "CLICK TO ALL"
        Me.lbl_clickAll.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'mse_control_Keybinding_extra2_CSGO
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.ControlDarkDark
        Me.Controls.Add(Me.mousefire_key)
        Me.Controls.Add(Me.onekeystart_key)
        Me.Controls.Add(Me.keyboardfire_key)
        Me.Controls.Add(Me.mousefire_color)
        Me.Controls.Add(Me.onekeystart_color)
        Me.Controls.Add(Me.keyboardfire_color)
        Me.Controls.Add(Me.all_color)
        Me.Controls.Add(Me.lbl_clickAll)
        Me.Controls.Add(Me.lbl_custom_text)
        Me.Controls.Add(Me.lbl_mousefire_text)
        Me.Controls.Add(Me.lbl_onekeystart_text)
        Me.Controls.Add(Me.lbl_keyboardfire_text)
        Me.DoubleBuffered = True
        Me.Name = "mse_control_Keybinding_extra2_CSGO"
        Me.Size = New System.Drawing.Size(425, 250)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents lbl_mousefire_text As mseLabel
    Friend WithEvents lbl_onekeystart_text As mseLabel
    Friend WithEvents lbl_keyboardfire_text As mseLabel
    Friend WithEvents lbl_custom_text As mseLabel
    Friend WithEvents mousefire_key As mse_control_keylabel
    Friend WithEvents onekeystart_key As mse_control_keylabel
    Friend WithEvents keyboardfire_key As mse_control_keylabel
    Friend WithEvents mousefire_color As mse_small_colorpicker
    Friend WithEvents onekeystart_color As mse_small_colorpicker
    Friend WithEvents keyboardfire_color As mse_small_colorpicker
    Friend WithEvents all_color As mse_small_colorpicker
    Friend WithEvents lbl_clickAll As mseLabel
End Class
