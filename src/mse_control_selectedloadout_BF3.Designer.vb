<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class mse_control_selectedloadout_BF3
    Inherits System.Windows.Forms.UserControl

    'UserControl remplace la méthode Dispose pour nettoyer la liste des composants.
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

    'Requise par le concepteur Windows Form
    Private components As System.ComponentModel.IContainer

    'REMARQUE : la procédure suivante est requise par le concepteur Windows Form
    'Elle peut être modifiée à l'aide du concepteur Windows Form.  
    'Ne la modifiez pas à l'aide de l'éditeur de code.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.lbl_loadout_key = New DORMELIO.mse_control_keylabel()
        Me.lblConfigure = New DORMELIO.mseLabel()
        Me.button_save = New DORMELIO.mseLabel()
        Me.lbl_loadout_color = New DORMELIO.mse_small_colorpicker()
        Me.lbl_loadout_key_text = New DORMELIO.mseLabel()
        Me.lbl_loadout_color_text = New DORMELIO.mseLabel()
        Me.lbl_weapon_name = New DORMELIO.mseLabel()
        Me.SuspendLayout()
        '
        'lbl_loadout_key
        '
        Me.lbl_loadout_key.BackColor = System.Drawing.Color.Transparent
        Me.lbl_loadout_key.isReadOnly = False
        Me.lbl_loadout_key.key = System.Windows.Forms.Keys.None
        Me.lbl_loadout_key.keytype = DORMELIO.enumTypeKey.macro
        Me.lbl_loadout_key.Location = New System.Drawing.Point(103, 31)
        Me.lbl_loadout_key.Name = "lbl_loadout_key"
        Me.lbl_loadout_key.onlyEvents = False
        Me.lbl_loadout_key.showMacro = True
        Me.lbl_loadout_key.Size = New System.Drawing.Size(130, 28)
        Me.lbl_loadout_key.TabIndex = 137
        Me.lbl_loadout_key.typeKey = DORMELIO.enumTypeKey.loadout
        '
        'lblConfigure
        '
        Me.lblConfigure.BackColor = System.Drawing.Color.Transparent
        Me.lblConfigure.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblConfigure.Font = New System.Drawing.Font("Vermin Vibes", 9.0!)
        Me.lblConfigure.ForeColor = System.Drawing.Color.White
        Me.lblConfigure.Glow = 9
        Me.lblConfigure.GlowColor = System.Drawing.Color.RoyalBlue
        Me.lblConfigure.Location = New System.Drawing.Point(59, 93)
        Me.lblConfigure.Name = "lblConfigure"
        Me.lblConfigure.ShadowColor = System.Drawing.Color.Black
        Me.lblConfigure.ShadowOffset = New System.Drawing.Point(4, 4)
        Me.lblConfigure.ShadowState = True
        Me.lblConfigure.Size = New System.Drawing.Size(140, 16)
        Me.lblConfigure.TabIndex = 136
        Me.lblConfigure.Text = "Configure"
        Me.lblConfigure.Visible = False
        '
        'button_save
        '
        Me.button_save.BackColor = System.Drawing.Color.Transparent
        Me.button_save.Cursor = System.Windows.Forms.Cursors.Hand
        Me.button_save.Font = New System.Drawing.Font("Vermin Vibes", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.button_save.ForeColor = System.Drawing.Color.White
        Me.button_save.Glow = 9
        Me.button_save.GlowColor = System.Drawing.Color.DarkRed
        Me.button_save.Location = New System.Drawing.Point(207, 91)
        Me.button_save.Name = "button_save"
        Me.button_save.ShadowColor = System.Drawing.Color.Black
        Me.button_save.ShadowOffset = New System.Drawing.Point(4, 4)
        Me.button_save.ShadowState = True
        Me.button_save.Size = New System.Drawing.Size(50, 20)
        Me.button_save.TabIndex = 135
        Me.button_save.Text = "Save"
        Me.button_save.Visible = False
        '
        'lbl_loadout_color
        '
        Me.lbl_loadout_color.BackColor = System.Drawing.Color.Transparent
        Me.lbl_loadout_color.Location = New System.Drawing.Point(103, 59)
        Me.lbl_loadout_color.maxSize = 180
        Me.lbl_loadout_color.minSize = -180
        Me.lbl_loadout_color.Name = "lbl_loadout_color"
        Me.lbl_loadout_color.numericValue = 0
        Me.lbl_loadout_color.Size = New System.Drawing.Size(130, 30)
        Me.lbl_loadout_color.TabIndex = 134
        '
        'lbl_loadout_key_text
        '
        Me.lbl_loadout_key_text.BackColor = System.Drawing.Color.Transparent
        Me.lbl_loadout_key_text.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl_loadout_key_text.Font = New System.Drawing.Font("Vermin Vibes", 10.0!)
        Me.lbl_loadout_key_text.ForeColor = System.Drawing.Color.White
        Me.lbl_loadout_key_text.Glow = 9
        Me.lbl_loadout_key_text.GlowColor = System.Drawing.Color.RoyalBlue
        Me.lbl_loadout_key_text.Location = New System.Drawing.Point(44, 32)
        Me.lbl_loadout_key_text.Name = "lbl_loadout_key_text"
        Me.lbl_loadout_key_text.ShadowColor = System.Drawing.Color.Black
        Me.lbl_loadout_key_text.ShadowOffset = New System.Drawing.Point(6, 6)
        Me.lbl_loadout_key_text.ShadowState = True
        Me.lbl_loadout_key_text.Size = New System.Drawing.Size(42, 27)
        Me.lbl_loadout_key_text.TabIndex = 131
        Me.lbl_loadout_key_text.Text = "Key"
        Me.lbl_loadout_key_text.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl_loadout_color_text
        '
        Me.lbl_loadout_color_text.BackColor = System.Drawing.Color.Transparent
        Me.lbl_loadout_color_text.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl_loadout_color_text.Font = New System.Drawing.Font("Vermin Vibes", 10.0!)
        Me.lbl_loadout_color_text.ForeColor = System.Drawing.Color.White
        Me.lbl_loadout_color_text.Glow = 9
        Me.lbl_loadout_color_text.GlowColor = System.Drawing.Color.RoyalBlue
        Me.lbl_loadout_color_text.Location = New System.Drawing.Point(44, 61)
        Me.lbl_loadout_color_text.Name = "lbl_loadout_color_text"
        Me.lbl_loadout_color_text.ShadowColor = System.Drawing.Color.Black
        Me.lbl_loadout_color_text.ShadowOffset = New System.Drawing.Point(6, 6)
        Me.lbl_loadout_color_text.ShadowState = True
        Me.lbl_loadout_color_text.Size = New System.Drawing.Size(59, 27)
        Me.lbl_loadout_color_text.TabIndex = 123
        Me.lbl_loadout_color_text.Text = "Color"
        Me.lbl_loadout_color_text.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl_weapon_name
        '
        Me.lbl_weapon_name.BackColor = System.Drawing.Color.Transparent
        Me.lbl_weapon_name.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl_weapon_name.Font = New System.Drawing.Font("Vermin Vibes", 10.0!)
        Me.lbl_weapon_name.ForeColor = System.Drawing.Color.White
        Me.lbl_weapon_name.Glow = 9
        Me.lbl_weapon_name.GlowColor = System.Drawing.Color.DarkRed
        Me.lbl_weapon_name.Location = New System.Drawing.Point(13, 4)
        Me.lbl_weapon_name.Name = "lbl_weapon_name"
        Me.lbl_weapon_name.ShadowColor = System.Drawing.Color.Black
        Me.lbl_weapon_name.ShadowOffset = New System.Drawing.Point(6, 6)
        Me.lbl_weapon_name.ShadowState = True
        Me.lbl_weapon_name.Size = New System.Drawing.Size(259, 27)
        Me.lbl_weapon_name.TabIndex = 128
        Me.lbl_weapon_name.Text = "weapon name"
        '
        'mse_control_selectedloadout_BF3
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.ControlDarkDark
        Me.Controls.Add(Me.lbl_loadout_key)
        Me.Controls.Add(Me.lblConfigure)
        Me.Controls.Add(Me.button_save)
        Me.Controls.Add(Me.lbl_loadout_color)
        Me.Controls.Add(Me.lbl_loadout_key_text)
        Me.Controls.Add(Me.lbl_loadout_color_text)
        Me.Controls.Add(Me.lbl_weapon_name)
        Me.DoubleBuffered = True
        Me.Name = "mse_control_selectedloadout_BF3"
        Me.Size = New System.Drawing.Size(285, 130)
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents lbl_loadout_color As mse_small_colorpicker
    Friend WithEvents lbl_loadout_key_text As mseLabel
    Friend WithEvents lbl_loadout_color_text As mseLabel
    Friend WithEvents lbl_weapon_name As mseLabel
    Friend WithEvents button_save As mseLabel
    Friend WithEvents lblConfigure As mseLabel
    Friend WithEvents lbl_loadout_key As mse_control_keylabel
End Class
