<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class mse_control_selectedclass_CSGO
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
        Me.lbl_class_key = New DORMELIO.mse_control_keylabel()
        Me.button_save = New DORMELIO.mseLabel()
        Me.lbl_class_ski_text = New DORMELIO.mseLabel()
        Me.lbl_class_color_text = New DORMELIO.mseLabel()
        Me.lbl_class_color = New DORMELIO.mse_small_colorpicker()
        Me.lbl_class_ski = New DORMELIO.mseLabel()
        Me.lbl_class_key_text = New DORMELIO.mseLabel()
        Me.lbl_class_smwi = New DORMELIO.mseLabel()
        Me.lbl_class_smwi_text = New DORMELIO.mseLabel()
        Me.lbl_class_name = New DORMELIO.mseLabel()
        Me.SuspendLayout()
        '
        'lbl_class_key
        '
        Me.lbl_class_key.BackColor = System.Drawing.Color.Transparent
        Me.lbl_class_key.isReadOnly = False
        Me.lbl_class_key.key = System.Windows.Forms.Keys.None
        Me.lbl_class_key.keytype = DORMELIO.enumTypeKey.loadout
        Me.lbl_class_key.Location = New System.Drawing.Point(103, 33)
        Me.lbl_class_key.Name = "lbl_class_key"
        Me.lbl_class_key.onlyEvents = False
        Me.lbl_class_key.showMacro = True
        Me.lbl_class_key.Size = New System.Drawing.Size(155, 28)
        Me.lbl_class_key.TabIndex = 135
        Me.lbl_class_key.typeKey = DORMELIO.enumTypeKey.loadout
        '
        'button_save
        '
        Me.button_save.BackColor = System.Drawing.Color.Transparent
        Me.button_save.Cursor = System.Windows.Forms.Cursors.Hand
        Me.button_save.Font = New System.Drawing.Font("Vermin Vibes", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.button_save.ForeColor = System.Drawing.Color.White
        Me.button_save.Glow = 9
        Me.button_save.GlowColor = System.Drawing.Color.DarkRed
        Me.button_save.Location = New System.Drawing.Point(207, 128)
        Me.button_save.Name = "button_save"
        Me.button_save.ShadowColor = System.Drawing.Color.Black
        Me.button_save.ShadowOffset = New System.Drawing.Point(4, 4)
        Me.button_save.ShadowState = True
        Me.button_save.Size = New System.Drawing.Size(50, 20)
        Me.button_save.TabIndex = 134
        Me.button_save.Text = "Save"
        Me.button_save.Visible = False
        '
        'lbl_class_ski_text
        '
        Me.lbl_class_ski_text.BackColor = System.Drawing.Color.Transparent
        Me.lbl_class_ski_text.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl_class_ski_text.Font = New System.Drawing.Font("Vermin Vibes", 10.0!)
        Me.lbl_class_ski_text.ForeColor = System.Drawing.Color.White
        Me.lbl_class_ski_text.Glow = 9
        Me.lbl_class_ski_text.GlowColor = System.Drawing.Color.RoyalBlue
        Me.lbl_class_ski_text.Location = New System.Drawing.Point(44, 96)
        Me.lbl_class_ski_text.Name = "lbl_class_ski_text"
        Me.lbl_class_ski_text.ShadowColor = System.Drawing.Color.Black
        Me.lbl_class_ski_text.ShadowOffset = New System.Drawing.Point(6, 6)
        Me.lbl_class_ski_text.ShadowState = True
        Me.lbl_class_ski_text.Size = New System.Drawing.Size(53, 20)
        Me.lbl_class_ski_text.TabIndex = 127
        Me.lbl_class_ski_text.Text = "SKI"
        Me.lbl_class_ski_text.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl_class_color_text
        '
        Me.lbl_class_color_text.BackColor = System.Drawing.Color.Transparent
        Me.lbl_class_color_text.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl_class_color_text.Font = New System.Drawing.Font("Vermin Vibes", 10.0!)
        Me.lbl_class_color_text.ForeColor = System.Drawing.Color.White
        Me.lbl_class_color_text.Glow = 9
        Me.lbl_class_color_text.GlowColor = System.Drawing.Color.RoyalBlue
        Me.lbl_class_color_text.Location = New System.Drawing.Point(44, 61)
        Me.lbl_class_color_text.Name = "lbl_class_color_text"
        Me.lbl_class_color_text.ShadowColor = System.Drawing.Color.Black
        Me.lbl_class_color_text.ShadowOffset = New System.Drawing.Point(6, 6)
        Me.lbl_class_color_text.ShadowState = True
        Me.lbl_class_color_text.Size = New System.Drawing.Size(53, 30)
        Me.lbl_class_color_text.TabIndex = 121
        Me.lbl_class_color_text.Text = "Color"
        Me.lbl_class_color_text.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl_class_color
        '
        Me.lbl_class_color.BackColor = System.Drawing.Color.Transparent
        Me.lbl_class_color.Location = New System.Drawing.Point(103, 61)
        Me.lbl_class_color.maxSize = 180
        Me.lbl_class_color.minSize = -180
        Me.lbl_class_color.Name = "lbl_class_color"
        Me.lbl_class_color.numericValue = 0
        Me.lbl_class_color.Size = New System.Drawing.Size(130, 30)
        Me.lbl_class_color.TabIndex = 133
        '
        'lbl_class_ski
        '
        Me.lbl_class_ski.BackColor = System.Drawing.Color.Transparent
        Me.lbl_class_ski.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lbl_class_ski.Font = New System.Drawing.Font("Vermin Vibes", 10.0!)
        Me.lbl_class_ski.ForeColor = System.Drawing.Color.White
        Me.lbl_class_ski.Glow = 9
        Me.lbl_class_ski.GlowColor = System.Drawing.Color.DarkGreen
        Me.lbl_class_ski.Location = New System.Drawing.Point(112, 91)
        Me.lbl_class_ski.Name = "lbl_class_ski"
        Me.lbl_class_ski.ShadowColor = System.Drawing.Color.Black
        Me.lbl_class_ski.ShadowOffset = New System.Drawing.Point(6, 6)
        Me.lbl_class_ski.ShadowState = True
        Me.lbl_class_ski.Size = New System.Drawing.Size(86, 30)
        Me.lbl_class_ski.TabIndex = 122
        Me.lbl_class_ski.Text = "true"
        '
        'lbl_class_key_text
        '
        Me.lbl_class_key_text.BackColor = System.Drawing.Color.Transparent
        Me.lbl_class_key_text.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl_class_key_text.Font = New System.Drawing.Font("Vermin Vibes", 10.0!)
        Me.lbl_class_key_text.ForeColor = System.Drawing.Color.White
        Me.lbl_class_key_text.Glow = 9
        Me.lbl_class_key_text.GlowColor = System.Drawing.Color.RoyalBlue
        Me.lbl_class_key_text.Location = New System.Drawing.Point(44, 33)
        Me.lbl_class_key_text.Name = "lbl_class_key_text"
        Me.lbl_class_key_text.ShadowColor = System.Drawing.Color.Black
        Me.lbl_class_key_text.ShadowOffset = New System.Drawing.Point(6, 6)
        Me.lbl_class_key_text.ShadowState = True
        Me.lbl_class_key_text.Size = New System.Drawing.Size(53, 28)
        Me.lbl_class_key_text.TabIndex = 130
        Me.lbl_class_key_text.Text = "Key"
        Me.lbl_class_key_text.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl_class_smwi
        '
        Me.lbl_class_smwi.BackColor = System.Drawing.Color.Transparent
        Me.lbl_class_smwi.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lbl_class_smwi.Font = New System.Drawing.Font("Vermin Vibes", 10.0!)
        Me.lbl_class_smwi.ForeColor = System.Drawing.Color.White
        Me.lbl_class_smwi.Glow = 9
        Me.lbl_class_smwi.GlowColor = System.Drawing.Color.DarkRed
        Me.lbl_class_smwi.Location = New System.Drawing.Point(112, 121)
        Me.lbl_class_smwi.Name = "lbl_class_smwi"
        Me.lbl_class_smwi.ShadowColor = System.Drawing.Color.Black
        Me.lbl_class_smwi.ShadowOffset = New System.Drawing.Point(6, 6)
        Me.lbl_class_smwi.ShadowState = True
        Me.lbl_class_smwi.Size = New System.Drawing.Size(86, 30)
        Me.lbl_class_smwi.TabIndex = 124
        Me.lbl_class_smwi.Text = "false"
        '
        'lbl_class_smwi_text
        '
        Me.lbl_class_smwi_text.BackColor = System.Drawing.Color.Transparent
        Me.lbl_class_smwi_text.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl_class_smwi_text.Font = New System.Drawing.Font("Vermin Vibes", 10.0!)
        Me.lbl_class_smwi_text.ForeColor = System.Drawing.Color.White
        Me.lbl_class_smwi_text.Glow = 9
        Me.lbl_class_smwi_text.GlowColor = System.Drawing.Color.RoyalBlue
        Me.lbl_class_smwi_text.Location = New System.Drawing.Point(44, 126)
        Me.lbl_class_smwi_text.Name = "lbl_class_smwi_text"
        Me.lbl_class_smwi_text.ShadowColor = System.Drawing.Color.Black
        Me.lbl_class_smwi_text.ShadowOffset = New System.Drawing.Point(6, 6)
        Me.lbl_class_smwi_text.ShadowState = True
        Me.lbl_class_smwi_text.Size = New System.Drawing.Size(53, 20)
        Me.lbl_class_smwi_text.TabIndex = 125
        Me.lbl_class_smwi_text.Text = "SMWI"
        Me.lbl_class_smwi_text.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl_class_name
        '
        Me.lbl_class_name.BackColor = System.Drawing.Color.Transparent
        Me.lbl_class_name.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl_class_name.Font = New System.Drawing.Font("Vermin Vibes", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_class_name.ForeColor = System.Drawing.Color.White
        Me.lbl_class_name.Glow = 9
        Me.lbl_class_name.GlowColor = System.Drawing.Color.DarkRed
        Me.lbl_class_name.Location = New System.Drawing.Point(110, 5)
        Me.lbl_class_name.Name = "lbl_class_name"
        Me.lbl_class_name.Padding = New System.Windows.Forms.Padding(10, 0, 0, 0)
        Me.lbl_class_name.ShadowColor = System.Drawing.Color.Black
        Me.lbl_class_name.ShadowOffset = New System.Drawing.Point(6, 6)
        Me.lbl_class_name.ShadowState = True
        Me.lbl_class_name.Size = New System.Drawing.Size(147, 27)
        Me.lbl_class_name.TabIndex = 126
        Me.lbl_class_name.Text = "Assault"
        Me.lbl_class_name.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'mse_control_selectedclass_CSGO
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.ControlDarkDark
        Me.Controls.Add(Me.lbl_class_key)
        Me.Controls.Add(Me.button_save)
        Me.Controls.Add(Me.lbl_class_ski_text)
        Me.Controls.Add(Me.lbl_class_color_text)
        Me.Controls.Add(Me.lbl_class_color)
        Me.Controls.Add(Me.lbl_class_ski)
        Me.Controls.Add(Me.lbl_class_key_text)
        Me.Controls.Add(Me.lbl_class_smwi)
        Me.Controls.Add(Me.lbl_class_smwi_text)
        Me.Controls.Add(Me.lbl_class_name)
        Me.DoubleBuffered = True
        Me.Name = "mse_control_selectedclass_CSGO"
        Me.Size = New System.Drawing.Size(285, 170)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents lbl_class_ski_text As DORMELIO.mseLabel
    Friend WithEvents lbl_class_color_text As DORMELIO.mseLabel
    Friend WithEvents lbl_class_color As DORMELIO.mse_small_colorpicker
    Friend WithEvents lbl_class_ski As DORMELIO.mseLabel
    Friend WithEvents lbl_class_key_text As DORMELIO.mseLabel
    Friend WithEvents lbl_class_smwi As DORMELIO.mseLabel
    Friend WithEvents lbl_class_smwi_text As DORMELIO.mseLabel
    Friend WithEvents lbl_class_name As DORMELIO.mseLabel
    Friend WithEvents button_save As DORMELIO.mseLabel
    Friend WithEvents lbl_class_key As DORMELIO.mse_control_keylabel

End Class
