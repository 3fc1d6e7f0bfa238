<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class mse_control_Keybinding_ski_BF3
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
        Me.lbl_clickAll = New DORMELIO.mseLabel()
        Me.knife_key = New DORMELIO.mse_control_keylabel()
        Me.gadget2_key = New DORMELIO.mse_control_keylabel()
        Me.grenade_key = New DORMELIO.mse_control_keylabel()
        Me.gadget1_key = New DORMELIO.mse_control_keylabel()
        Me.secondary_key = New DORMELIO.mse_control_keylabel()
        Me.primary_key = New DORMELIO.mse_control_keylabel()
        Me.knife_color = New DORMELIO.mse_small_colorpicker()
        Me.gadget2_color = New DORMELIO.mse_small_colorpicker()
        Me.grenade_color = New DORMELIO.mse_small_colorpicker()
        Me.gadget1_color = New DORMELIO.mse_small_colorpicker()
        Me.secondary_color = New DORMELIO.mse_small_colorpicker()
        Me.primary_color = New DORMELIO.mse_small_colorpicker()
        Me.lbl_ski_text = New DORMELIO.mseLabel()
        Me.lbl_gadget2_text = New DORMELIO.mseLabel()
        Me.lbl_knife_text = New DORMELIO.mseLabel()
        Me.lbl_grenade_text = New DORMELIO.mseLabel()
        Me.lbl_gadget1_text = New DORMELIO.mseLabel()
        Me.lbl_secondary_text = New DORMELIO.mseLabel()
        Me.lbl_primary_text = New DORMELIO.mseLabel()
        Me.SuspendLayout()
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
        'knife_key
        '
        Me.knife_key.BackColor = System.Drawing.Color.Transparent
        Me.knife_key.isReadOnly = False
        Me.knife_key.key = System.Windows.Forms.Keys.D6
        Me.knife_key.keytype = DORMELIO.enumTypeKey.ski
        Me.knife_key.Location = New System.Drawing.Point(248, 201)
        Me.knife_key.Name = "knife_key"
        Me.knife_key.onlyEvents = False
        Me.knife_key.showMacro = False
        Me.knife_key.Size = New System.Drawing.Size(101, 28)
        Me.knife_key.TabIndex = 177
        Me.knife_key.typeKey = DORMELIO.enumTypeKey.loadout
        '
        'gadget2_key
        '
        Me.gadget2_key.BackColor = System.Drawing.Color.Transparent
        Me.gadget2_key.isReadOnly = False
        Me.gadget2_key.key = System.Windows.Forms.Keys.D4
        Me.gadget2_key.keytype = DORMELIO.enumTypeKey.ski
        Me.gadget2_key.Location = New System.Drawing.Point(248, 141)
        Me.gadget2_key.Name = "gadget2_key"
        Me.gadget2_key.onlyEvents = False
        Me.gadget2_key.showMacro = False
        Me.gadget2_key.Size = New System.Drawing.Size(101, 28)
        Me.gadget2_key.TabIndex = 176
        Me.gadget2_key.typeKey = DORMELIO.enumTypeKey.loadout
        '
        'grenade_key
        '
        Me.grenade_key.BackColor = System.Drawing.Color.Transparent
        Me.grenade_key.isReadOnly = False
        Me.grenade_key.key = System.Windows.Forms.Keys.D5
        Me.grenade_key.keytype = DORMELIO.enumTypeKey.ski
        Me.grenade_key.Location = New System.Drawing.Point(248, 171)
        Me.grenade_key.Name = "grenade_key"
        Me.grenade_key.onlyEvents = False
        Me.grenade_key.showMacro = False
        Me.grenade_key.Size = New System.Drawing.Size(101, 28)
        Me.grenade_key.TabIndex = 175
        Me.grenade_key.typeKey = DORMELIO.enumTypeKey.loadout
        '
        'gadget1_key
        '
        Me.gadget1_key.BackColor = System.Drawing.Color.Transparent
        Me.gadget1_key.isReadOnly = False
        Me.gadget1_key.key = System.Windows.Forms.Keys.D3
        Me.gadget1_key.keytype = DORMELIO.enumTypeKey.ski
        Me.gadget1_key.Location = New System.Drawing.Point(248, 111)
        Me.gadget1_key.Name = "gadget1_key"
        Me.gadget1_key.onlyEvents = False
        Me.gadget1_key.showMacro = False
        Me.gadget1_key.Size = New System.Drawing.Size(101, 28)
        Me.gadget1_key.TabIndex = 174
        Me.gadget1_key.typeKey = DORMELIO.enumTypeKey.loadout
        '
        'secondary_key
        '
        Me.secondary_key.BackColor = System.Drawing.Color.Transparent
        Me.secondary_key.isReadOnly = False
        Me.secondary_key.key = System.Windows.Forms.Keys.D2
        Me.secondary_key.keytype = DORMELIO.enumTypeKey.ski
        Me.secondary_key.Location = New System.Drawing.Point(248, 81)
        Me.secondary_key.Name = "secondary_key"
        Me.secondary_key.onlyEvents = False
        Me.secondary_key.showMacro = False
        Me.secondary_key.Size = New System.Drawing.Size(101, 28)
        Me.secondary_key.TabIndex = 173
        Me.secondary_key.typeKey = DORMELIO.enumTypeKey.loadout
        '
        'primary_key
        '
        Me.primary_key.BackColor = System.Drawing.Color.Transparent
        Me.primary_key.isReadOnly = False
        Me.primary_key.key = System.Windows.Forms.Keys.D1
        Me.primary_key.keytype = DORMELIO.enumTypeKey.ski
        Me.primary_key.Location = New System.Drawing.Point(248, 51)
        Me.primary_key.Name = "primary_key"
        Me.primary_key.onlyEvents = False
        Me.primary_key.showMacro = False
        Me.primary_key.Size = New System.Drawing.Size(101, 28)
        Me.primary_key.TabIndex = 172
        Me.primary_key.typeKey = DORMELIO.enumTypeKey.loadout
        '
        'knife_color
        '
        Me.knife_color.BackColor = System.Drawing.Color.Transparent
        Me.knife_color.Location = New System.Drawing.Point(112, 201)
        Me.knife_color.maxSize = 180
        Me.knife_color.minSize = -180
        Me.knife_color.Name = "knife_color"
        Me.knife_color.numericValue = -120
        Me.knife_color.Size = New System.Drawing.Size(130, 30)
        Me.knife_color.TabIndex = 170
        '
        'gadget2_color
        '
        Me.gadget2_color.BackColor = System.Drawing.Color.Transparent
        Me.gadget2_color.Location = New System.Drawing.Point(112, 141)
        Me.gadget2_color.maxSize = 180
        Me.gadget2_color.minSize = -180
        Me.gadget2_color.Name = "gadget2_color"
        Me.gadget2_color.numericValue = -120
        Me.gadget2_color.Size = New System.Drawing.Size(130, 30)
        Me.gadget2_color.TabIndex = 169
        '
        'grenade_color
        '
        Me.grenade_color.BackColor = System.Drawing.Color.Transparent
        Me.grenade_color.Location = New System.Drawing.Point(112, 171)
        Me.grenade_color.maxSize = 180
        Me.grenade_color.minSize = -180
        Me.grenade_color.Name = "grenade_color"
        Me.grenade_color.numericValue = -120
        Me.grenade_color.Size = New System.Drawing.Size(130, 30)
        Me.grenade_color.TabIndex = 171
        '
        'gadget1_color
        '
        Me.gadget1_color.BackColor = System.Drawing.Color.Transparent
        Me.gadget1_color.Location = New System.Drawing.Point(112, 111)
        Me.gadget1_color.maxSize = 180
        Me.gadget1_color.minSize = -180
        Me.gadget1_color.Name = "gadget1_color"
        Me.gadget1_color.numericValue = -120
        Me.gadget1_color.Size = New System.Drawing.Size(130, 30)
        Me.gadget1_color.TabIndex = 168
        '
        'secondary_color
        '
        Me.secondary_color.BackColor = System.Drawing.Color.Transparent
        Me.secondary_color.Location = New System.Drawing.Point(112, 81)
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
        Me.primary_color.Location = New System.Drawing.Point(112, 51)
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
        'lbl_gadget2_text
        '
        Me.lbl_gadget2_text.BackColor = System.Drawing.Color.Transparent
        Me.lbl_gadget2_text.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl_gadget2_text.Font = New System.Drawing.Font("Vermin Vibes", 10.0!)
        Me.lbl_gadget2_text.ForeColor = System.Drawing.Color.White
        Me.lbl_gadget2_text.Glow = 9
        Me.lbl_gadget2_text.GlowColor = System.Drawing.Color.RoyalBlue
        Me.lbl_gadget2_text.Location = New System.Drawing.Point(32, 141)
        Me.lbl_gadget2_text.Name = "lbl_gadget2_text"
        Me.lbl_gadget2_text.ShadowColor = System.Drawing.Color.Black
        Me.lbl_gadget2_text.ShadowOffset = New System.Drawing.Point(6, 6)
        Me.lbl_gadget2_text.ShadowState = True
        Me.lbl_gadget2_text.Size = New System.Drawing.Size(74, 30)
        Me.lbl_gadget2_text.TabIndex = 163
        Me.lbl_gadget2_text.Text = "Gadget 2"
        Me.lbl_gadget2_text.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lbl_knife_text
        '
        Me.lbl_knife_text.BackColor = System.Drawing.Color.Transparent
        Me.lbl_knife_text.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl_knife_text.Font = New System.Drawing.Font("Vermin Vibes", 10.0!)
        Me.lbl_knife_text.ForeColor = System.Drawing.Color.White
        Me.lbl_knife_text.Glow = 9
        Me.lbl_knife_text.GlowColor = System.Drawing.Color.RoyalBlue
        Me.lbl_knife_text.Location = New System.Drawing.Point(32, 201)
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
        Me.lbl_grenade_text.Location = New System.Drawing.Point(32, 171)
        Me.lbl_grenade_text.Name = "lbl_grenade_text"
        Me.lbl_grenade_text.ShadowColor = System.Drawing.Color.Black
        Me.lbl_grenade_text.ShadowOffset = New System.Drawing.Point(6, 6)
        Me.lbl_grenade_text.ShadowState = True
        Me.lbl_grenade_text.Size = New System.Drawing.Size(74, 30)
        Me.lbl_grenade_text.TabIndex = 161
        Me.lbl_grenade_text.Text = "Grenade"
        Me.lbl_grenade_text.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lbl_gadget1_text
        '
        Me.lbl_gadget1_text.BackColor = System.Drawing.Color.Transparent
        Me.lbl_gadget1_text.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl_gadget1_text.Font = New System.Drawing.Font("Vermin Vibes", 10.0!)
        Me.lbl_gadget1_text.ForeColor = System.Drawing.Color.White
        Me.lbl_gadget1_text.Glow = 9
        Me.lbl_gadget1_text.GlowColor = System.Drawing.Color.RoyalBlue
        Me.lbl_gadget1_text.Location = New System.Drawing.Point(32, 111)
        Me.lbl_gadget1_text.Name = "lbl_gadget1_text"
        Me.lbl_gadget1_text.ShadowColor = System.Drawing.Color.Black
        Me.lbl_gadget1_text.ShadowOffset = New System.Drawing.Point(6, 6)
        Me.lbl_gadget1_text.ShadowState = True
        Me.lbl_gadget1_text.Size = New System.Drawing.Size(74, 30)
        Me.lbl_gadget1_text.TabIndex = 160
        Me.lbl_gadget1_text.Text = "Gadget 1"
        Me.lbl_gadget1_text.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lbl_secondary_text
        '
        Me.lbl_secondary_text.BackColor = System.Drawing.Color.Transparent
        Me.lbl_secondary_text.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl_secondary_text.Font = New System.Drawing.Font("Vermin Vibes", 10.0!)
        Me.lbl_secondary_text.ForeColor = System.Drawing.Color.White
        Me.lbl_secondary_text.Glow = 9
        Me.lbl_secondary_text.GlowColor = System.Drawing.Color.RoyalBlue
        Me.lbl_secondary_text.Location = New System.Drawing.Point(32, 81)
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
        Me.lbl_primary_text.Location = New System.Drawing.Point(32, 51)
        Me.lbl_primary_text.Name = "lbl_primary_text"
        Me.lbl_primary_text.ShadowColor = System.Drawing.Color.Black
        Me.lbl_primary_text.ShadowOffset = New System.Drawing.Point(6, 6)
        Me.lbl_primary_text.ShadowState = True
        Me.lbl_primary_text.Size = New System.Drawing.Size(74, 30)
        Me.lbl_primary_text.TabIndex = 159
        Me.lbl_primary_text.Text = "Primary"
        Me.lbl_primary_text.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'mse_control_Keybinding_ski_BF3
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.ControlDarkDark
        Me.Controls.Add(Me.knife_key)
        Me.Controls.Add(Me.gadget2_key)
        Me.Controls.Add(Me.grenade_key)
        Me.Controls.Add(Me.gadget1_key)
        Me.Controls.Add(Me.secondary_key)
        Me.Controls.Add(Me.primary_key)
        Me.Controls.Add(Me.knife_color)
        Me.Controls.Add(Me.gadget2_color)
        Me.Controls.Add(Me.grenade_color)
        Me.Controls.Add(Me.gadget1_color)
        Me.Controls.Add(Me.secondary_color)
        Me.Controls.Add(Me.primary_color)
        Me.Controls.Add(Me.lbl_ski_text)
        Me.Controls.Add(Me.lbl_gadget2_text)
        Me.Controls.Add(Me.lbl_knife_text)
        Me.Controls.Add(Me.lbl_grenade_text)
        Me.Controls.Add(Me.lbl_gadget1_text)
        Me.Controls.Add(Me.lbl_secondary_text)
        Me.Controls.Add(Me.lbl_primary_text)
        Me.Controls.Add(Me.all_color)
        Me.Controls.Add(Me.lbl_clickAll)
        Me.DoubleBuffered = True
        Me.Name = "mse_control_Keybinding_ski_BF3"
        Me.Size = New System.Drawing.Size(425, 250)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents all_color As mse_small_colorpicker
    Friend WithEvents lbl_clickAll As mseLabel
    Friend WithEvents knife_key As mse_control_keylabel
    Friend WithEvents gadget2_key As mse_control_keylabel
    Friend WithEvents grenade_key As mse_control_keylabel
    Friend WithEvents gadget1_key As mse_control_keylabel
    Friend WithEvents secondary_key As mse_control_keylabel
    Friend WithEvents primary_key As mse_control_keylabel
    Friend WithEvents knife_color As mse_small_colorpicker
    Friend WithEvents gadget2_color As mse_small_colorpicker
    Friend WithEvents grenade_color As mse_small_colorpicker
    Friend WithEvents gadget1_color As mse_small_colorpicker
    Friend WithEvents secondary_color As mse_small_colorpicker
    Friend WithEvents primary_color As mse_small_colorpicker
    Friend WithEvents lbl_ski_text As mseLabel
    Friend WithEvents lbl_gadget2_text As mseLabel
    Friend WithEvents lbl_knife_text As mseLabel
    Friend WithEvents lbl_grenade_text As mseLabel
    Friend WithEvents lbl_gadget1_text As mseLabel
    Friend WithEvents lbl_secondary_text As mseLabel
    Friend WithEvents lbl_primary_text As mseLabel

End Class
