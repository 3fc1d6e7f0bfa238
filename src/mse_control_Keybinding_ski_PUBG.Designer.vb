<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class mse_control_Keybinding_ski_PUBG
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
        Me.knife_key = New mse_control_keylabel()
        Me.grenade_key = New mse_control_keylabel()
        Me.secondary_key = New mse_control_keylabel()
        Me.primary_key = New mse_control_keylabel()
        Me.knife_color = New mse_small_colorpicker()
        Me.grenade_color = New mse_small_colorpicker()
        Me.secondary_color = New mse_small_colorpicker()
        Me.primary_color = New mse_small_colorpicker()
        Me.lbl_ski_text = New mseLabel()
        Me.lbl_knife_text = New mseLabel()
        Me.lbl_grenade_text = New mseLabel()
        Me.lbl_secondary_text = New mseLabel()
        Me.lbl_primary_text = New mseLabel()
        Me.all_color = New mse_small_colorpicker()
        Me.lbl_clickAll = New mseLabel()
        Me.lbl_sidearm_text = New mseLabel()
        Me.sidearm_color = New mse_small_colorpicker()
        Me.sidearm_key = New mse_control_keylabel()
        Me.SuspendLayout()
        '
        'knife_key
        '
        Me.knife_key.BackColor = System.Drawing.Color.Transparent
        Me.knife_key.isReadOnly = False
        Me.knife_key.key = System.Windows.Forms.Keys.D4
        Me.knife_key.keytype = enumTypeKey.ski
        Me.knife_key.Location = New System.Drawing.Point(248, 163)
        Me.knife_key.Name = "knife_key"
        Me.knife_key.onlyEvents = False
        Me.knife_key.showMacro = False
        Me.knife_key.Size = New System.Drawing.Size(101, 28)
        Me.knife_key.TabIndex = 177
        Me.knife_key.typeKey = enumTypeKey.loadout
        '
        'grenade_key
        '
        Me.grenade_key.BackColor = System.Drawing.Color.Transparent
        Me.grenade_key.isReadOnly = False
        Me.grenade_key.key = System.Windows.Forms.Keys.D5
        Me.grenade_key.keytype = enumTypeKey.ski
        Me.grenade_key.Location = New System.Drawing.Point(248, 199)
        Me.grenade_key.Name = "grenade_key"
        Me.grenade_key.onlyEvents = False
        Me.grenade_key.showMacro = False
        Me.grenade_key.Size = New System.Drawing.Size(101, 28)
        Me.grenade_key.TabIndex = 175
        Me.grenade_key.typeKey = enumTypeKey.loadout
        '
        'secondary_key
        '
        Me.secondary_key.BackColor = System.Drawing.Color.Transparent
        Me.secondary_key.isReadOnly = False
        Me.secondary_key.key = System.Windows.Forms.Keys.D2
        Me.secondary_key.keytype = enumTypeKey.ski
        Me.secondary_key.Location = New System.Drawing.Point(248, 91)
        Me.secondary_key.Name = "secondary_key"
        Me.secondary_key.onlyEvents = False
        Me.secondary_key.showMacro = False
        Me.secondary_key.Size = New System.Drawing.Size(101, 28)
        Me.secondary_key.TabIndex = 173
        Me.secondary_key.typeKey = enumTypeKey.loadout
        '
        'primary_key
        '
        Me.primary_key.BackColor = System.Drawing.Color.Transparent
        Me.primary_key.isReadOnly = False
        Me.primary_key.key = System.Windows.Forms.Keys.D1
        Me.primary_key.keytype = enumTypeKey.ski
        Me.primary_key.Location = New System.Drawing.Point(248, 55)
        Me.primary_key.Name = "primary_key"
        Me.primary_key.onlyEvents = False
        Me.primary_key.showMacro = False
        Me.primary_key.Size = New System.Drawing.Size(101, 28)
        Me.primary_key.TabIndex = 172
        Me.primary_key.typeKey = enumTypeKey.loadout
        '
        'knife_color
        '
        Me.knife_color.BackColor = System.Drawing.Color.Transparent
        Me.knife_color.Location = New System.Drawing.Point(112, 163)
        Me.knife_color.maxSize = 180
        Me.knife_color.minSize = -180
        Me.knife_color.Name = "knife_color"
        Me.knife_color.numericValue = -120
        Me.knife_color.Size = New System.Drawing.Size(130, 30)
        Me.knife_color.TabIndex = 170
        '
        'grenade_color
        '
        Me.grenade_color.BackColor = System.Drawing.Color.Transparent
        Me.grenade_color.Location = New System.Drawing.Point(112, 199)
        Me.grenade_color.maxSize = 180
        Me.grenade_color.minSize = -180
        Me.grenade_color.Name = "grenade_color"
        Me.grenade_color.numericValue = -120
        Me.grenade_color.Size = New System.Drawing.Size(130, 30)
        Me.grenade_color.TabIndex = 171
        '
        'secondary_color
        '
        Me.secondary_color.BackColor = System.Drawing.Color.Transparent
        Me.secondary_color.Location = New System.Drawing.Point(112, 91)
        Me.secondary_color.maxSize = 180
        Me.secondary_color.minSize = -180
        Me.secondary_color.Name = "secondary_color"
        Me.secondary_color.numericValue = -120
        Me.secondary_color.Size = New System.Drawing.Size(130, 30)
        Me.secondary_color.TabIndex = 167
        '
        'primary_color
        '
        Me.primary_color.BackColor = System.Drawing.Color.Transparent
        Me.primary_color.Location = New System.Drawing.Point(112, 55)
        Me.primary_color.maxSize = 180
        Me.primary_color.minSize = -180
        Me.primary_color.Name = "primary_color"
        Me.primary_color.numericValue = -120
        Me.primary_color.Size = New System.Drawing.Size(130, 30)
        Me.primary_color.TabIndex = 166
        '
        'lbl_ski_text
        '
        Me.lbl_ski_text.BackColor = System.Drawing.Color.Transparent
        Me.lbl_ski_text.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl_ski_text.Font = New System.Drawing.Font("Vermin Vibes", 14.0!)
        Me.lbl_ski_text.ForeColor = System.Drawing.Color.White
        Me.lbl_ski_text.GlowColor = System.Drawing.Color.Gold
        Me.lbl_ski_text.Location = New System.Drawing.Point(59, 21)
        Me.lbl_ski_text.Name = "lbl_ski_text"
        Me.lbl_ski_text.ShadowColor = System.Drawing.Color.Black
        Me.lbl_ski_text.ShadowOffset = New System.Drawing.Point(6, 6)
        Me.lbl_ski_text.ShadowState = True
        Me.lbl_ski_text.Size = New System.Drawing.Size(47, 30)
        Me.lbl_ski_text.TabIndex = 165
        Me.lbl_ski_text.Text = "SKI"
        Me.lbl_ski_text.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lbl_knife_text
        '
        Me.lbl_knife_text.BackColor = System.Drawing.Color.Transparent
        Me.lbl_knife_text.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl_knife_text.Font = New System.Drawing.Font("Vermin Vibes", 10.0!)
        Me.lbl_knife_text.ForeColor = System.Drawing.Color.White
        Me.lbl_knife_text.Glow = 9
        Me.lbl_knife_text.GlowColor = System.Drawing.Color.RoyalBlue
        Me.lbl_knife_text.Location = New System.Drawing.Point(32, 163)
        Me.lbl_knife_text.Name = "lbl_knife_text"
        Me.lbl_knife_text.ShadowColor = System.Drawing.Color.Black
        Me.lbl_knife_text.ShadowOffset = New System.Drawing.Point(6, 6)
        Me.lbl_knife_text.ShadowState = True
        Me.lbl_knife_text.Size = New System.Drawing.Size(74, 30)
        Me.lbl_knife_text.TabIndex = 162
        Me.lbl_knife_text.Text = "Knife"
        Me.lbl_knife_text.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lbl_grenade_text
        '
        Me.lbl_grenade_text.BackColor = System.Drawing.Color.Transparent
        Me.lbl_grenade_text.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl_grenade_text.Font = New System.Drawing.Font("Vermin Vibes", 10.0!)
        Me.lbl_grenade_text.ForeColor = System.Drawing.Color.White
        Me.lbl_grenade_text.Glow = 9
        Me.lbl_grenade_text.GlowColor = System.Drawing.Color.RoyalBlue
        Me.lbl_grenade_text.Location = New System.Drawing.Point(32, 199)
        Me.lbl_grenade_text.Name = "lbl_grenade_text"
        Me.lbl_grenade_text.ShadowColor = System.Drawing.Color.Black
        Me.lbl_grenade_text.ShadowOffset = New System.Drawing.Point(6, 6)
        Me.lbl_grenade_text.ShadowState = True
        Me.lbl_grenade_text.Size = New System.Drawing.Size(74, 30)
        Me.lbl_grenade_text.TabIndex = 161
        Me.lbl_grenade_text.Text = "Grenade"
        Me.lbl_grenade_text.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lbl_secondary_text
        '
        Me.lbl_secondary_text.BackColor = System.Drawing.Color.Transparent
        Me.lbl_secondary_text.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl_secondary_text.Font = New System.Drawing.Font("Vermin Vibes", 10.0!)
        Me.lbl_secondary_text.ForeColor = System.Drawing.Color.White
        Me.lbl_secondary_text.Glow = 9
        Me.lbl_secondary_text.GlowColor = System.Drawing.Color.RoyalBlue
        Me.lbl_secondary_text.Location = New System.Drawing.Point(32, 91)
        Me.lbl_secondary_text.Name = "lbl_secondary_text"
        Me.lbl_secondary_text.ShadowColor = System.Drawing.Color.Black
        Me.lbl_secondary_text.ShadowOffset = New System.Drawing.Point(6, 6)
        Me.lbl_secondary_text.ShadowState = True
        Me.lbl_secondary_text.Size = New System.Drawing.Size(74, 30)
        Me.lbl_secondary_text.TabIndex = 164
        Me.lbl_secondary_text.Text = "Secondary"
        Me.lbl_secondary_text.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lbl_primary_text
        '
        Me.lbl_primary_text.BackColor = System.Drawing.Color.Transparent
        Me.lbl_primary_text.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl_primary_text.Font = New System.Drawing.Font("Vermin Vibes", 10.0!)
        Me.lbl_primary_text.ForeColor = System.Drawing.Color.White
        Me.lbl_primary_text.Glow = 9
        Me.lbl_primary_text.GlowColor = System.Drawing.Color.RoyalBlue
        Me.lbl_primary_text.Location = New System.Drawing.Point(32, 55)
        Me.lbl_primary_text.Name = "lbl_primary_text"
        Me.lbl_primary_text.ShadowColor = System.Drawing.Color.Black
        Me.lbl_primary_text.ShadowOffset = New System.Drawing.Point(6, 6)
        Me.lbl_primary_text.ShadowState = True
        Me.lbl_primary_text.Size = New System.Drawing.Size(74, 30)
        Me.lbl_primary_text.TabIndex = 159
        Me.lbl_primary_text.Text = "Primary"
        Me.lbl_primary_text.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'all_color
        '
        Me.all_color.BackColor = System.Drawing.Color.Transparent
        Me.all_color.Location = New System.Drawing.Point(222, 14)
        Me.all_color.maxSize = 180
        Me.all_color.minSize = -180
        Me.all_color.Name = "all_color"
        Me.all_color.numericValue = -120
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
        Me.lbl_clickAll.Location = New System.Drawing.Point(140, 6)
        Me.lbl_clickAll.Name = "lbl_clickAll"
        Me.lbl_clickAll.ShadowColor = System.Drawing.Color.Black
        Me.lbl_clickAll.ShadowOffset = New System.Drawing.Point(6, 6)
        Me.lbl_clickAll.ShadowState = True
        Me.lbl_clickAll.Size = New System.Drawing.Size(76, 46)
        Me.lbl_clickAll.TabIndex = 156
        Me.lbl_clickAll.Text = "CLICK TO ALL"
        Me.lbl_clickAll.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lbl_sidearm_text
        '
        Me.lbl_sidearm_text.BackColor = System.Drawing.Color.Transparent
        Me.lbl_sidearm_text.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl_sidearm_text.Font = New System.Drawing.Font("Vermin Vibes", 10.0!)
        Me.lbl_sidearm_text.ForeColor = System.Drawing.Color.White
        Me.lbl_sidearm_text.Glow = 9
        Me.lbl_sidearm_text.GlowColor = System.Drawing.Color.RoyalBlue
        Me.lbl_sidearm_text.Location = New System.Drawing.Point(32, 127)
        Me.lbl_sidearm_text.Name = "lbl_sidearm_text"
        Me.lbl_sidearm_text.ShadowColor = System.Drawing.Color.Black
        Me.lbl_sidearm_text.ShadowOffset = New System.Drawing.Point(6, 6)
        Me.lbl_sidearm_text.ShadowState = True
        Me.lbl_sidearm_text.Size = New System.Drawing.Size(74, 30)
        Me.lbl_sidearm_text.TabIndex = 164
        Me.lbl_sidearm_text.Text = "SideArm"
        Me.lbl_sidearm_text.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'sidearm_color
        '
        Me.sidearm_color.BackColor = System.Drawing.Color.Transparent
        Me.sidearm_color.Location = New System.Drawing.Point(112, 127)
        Me.sidearm_color.maxSize = 180
        Me.sidearm_color.minSize = -180
        Me.sidearm_color.Name = "sidearm_color"
        Me.sidearm_color.numericValue = -120
        Me.sidearm_color.Size = New System.Drawing.Size(130, 30)
        Me.sidearm_color.TabIndex = 167
        '
        'sidearm_key
        '
        Me.sidearm_key.BackColor = System.Drawing.Color.Transparent
        Me.sidearm_key.isReadOnly = False
        Me.sidearm_key.key = System.Windows.Forms.Keys.D3
        Me.sidearm_key.keytype = enumTypeKey.ski
        Me.sidearm_key.Location = New System.Drawing.Point(248, 127)
        Me.sidearm_key.Name = "sidearm_key"
        Me.sidearm_key.onlyEvents = False
        Me.sidearm_key.showMacro = False
        Me.sidearm_key.Size = New System.Drawing.Size(101, 28)
        Me.sidearm_key.TabIndex = 173
        Me.sidearm_key.typeKey = enumTypeKey.loadout
        '
        'mse_control_Keybinding_ski_PUBG
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.ControlDarkDark
        Me.Controls.Add(Me.knife_key)
        Me.Controls.Add(Me.grenade_key)
        Me.Controls.Add(Me.sidearm_key)
        Me.Controls.Add(Me.secondary_key)
        Me.Controls.Add(Me.primary_key)
        Me.Controls.Add(Me.knife_color)
        Me.Controls.Add(Me.grenade_color)
        Me.Controls.Add(Me.sidearm_color)
        Me.Controls.Add(Me.secondary_color)
        Me.Controls.Add(Me.primary_color)
        Me.Controls.Add(Me.lbl_ski_text)
        Me.Controls.Add(Me.lbl_knife_text)
        Me.Controls.Add(Me.lbl_grenade_text)
        Me.Controls.Add(Me.lbl_sidearm_text)
        Me.Controls.Add(Me.lbl_secondary_text)
        Me.Controls.Add(Me.lbl_primary_text)
        Me.Controls.Add(Me.all_color)
        Me.Controls.Add(Me.lbl_clickAll)
        Me.DoubleBuffered = True
        Me.Name = "mse_control_Keybinding_ski_PUBG"
        Me.Size = New System.Drawing.Size(425, 250)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents all_color As DORMELIO.mse_small_colorpicker
    Friend WithEvents lbl_clickAll As DORMELIO.mseLabel
    Friend WithEvents knife_key As DORMELIO.mse_control_keylabel
    Friend WithEvents grenade_key As DORMELIO.mse_control_keylabel
    Friend WithEvents secondary_key As DORMELIO.mse_control_keylabel
    Friend WithEvents primary_key As DORMELIO.mse_control_keylabel
    Friend WithEvents knife_color As DORMELIO.mse_small_colorpicker
    Friend WithEvents grenade_color As DORMELIO.mse_small_colorpicker
    Friend WithEvents secondary_color As DORMELIO.mse_small_colorpicker
    Friend WithEvents primary_color As DORMELIO.mse_small_colorpicker
    Friend WithEvents lbl_ski_text As DORMELIO.mseLabel
    Friend WithEvents lbl_knife_text As DORMELIO.mseLabel
    Friend WithEvents lbl_grenade_text As DORMELIO.mseLabel
    Friend WithEvents lbl_secondary_text As DORMELIO.mseLabel
    Friend WithEvents lbl_primary_text As DORMELIO.mseLabel
    Friend WithEvents lbl_sidearm_text As DORMELIO.mseLabel
    Friend WithEvents sidearm_color As DORMELIO.mse_small_colorpicker
    Friend WithEvents sidearm_key As DORMELIO.mse_control_keylabel
End Class
