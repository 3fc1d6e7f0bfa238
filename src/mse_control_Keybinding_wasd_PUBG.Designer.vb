<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class mse_control_Keybinding_wasd_PUBG
    Inherits System.Windows.Forms.UserControl

    'UserControl reemplaza a Dispose para limpiar la lista de componentes.
    <System.Diagnostics.DebuggerNonUserCode()>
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
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.right_key = New DORMELIO.mse_control_keylabel()
        Me.left_key = New DORMELIO.mse_control_keylabel()
        Me.backward_key = New DORMELIO.mse_control_keylabel()
        Me.foward_key = New DORMELIO.mse_control_keylabel()
        Me.right_color = New DORMELIO.mse_small_colorpicker()
        Me.left_color = New DORMELIO.mse_small_colorpicker()
        Me.backward_color = New DORMELIO.mse_small_colorpicker()
        Me.foward_color = New DORMELIO.mse_small_colorpicker()
        Me.right_text = New DORMELIO.mseLabel()
        Me.wasd_title_text = New DORMELIO.mseLabel()
        Me.left_text = New DORMELIO.mseLabel()
        Me.backward_text = New DORMELIO.mseLabel()
        Me.foward_text = New DORMELIO.mseLabel()
        Me.all_color = New DORMELIO.mse_small_colorpicker()
        Me.lbl_clickAll = New DORMELIO.mseLabel()
        Me.SuspendLayout()
        '
        'right_key
        '
        Me.right_key.BackColor = System.Drawing.Color.Transparent
        Me.right_key.isReadOnly = False
        Me.right_key.key = System.Windows.Forms.Keys.D
        Me.right_key.keytype = DORMELIO.enumTypeKey.wasd
        Me.right_key.Location = New System.Drawing.Point(238, 136)
        Me.right_key.Name = "right_key"
        Me.right_key.onlyEvents = False
        Me.right_key.showMacro = False
        Me.right_key.Size = New System.Drawing.Size(101, 28)
        Me.right_key.TabIndex = 137
        Me.right_key.typeKey = DORMELIO.enumTypeKey.loadout
        '
        'left_key
        '
        Me.left_key.BackColor = System.Drawing.Color.Transparent
        Me.left_key.isReadOnly = False
        Me.left_key.key = System.Windows.Forms.Keys.A
        Me.left_key.keytype = DORMELIO.enumTypeKey.wasd
        Me.left_key.Location = New System.Drawing.Point(238, 106)
        Me.left_key.Name = "left_key"
        Me.left_key.onlyEvents = False
        Me.left_key.showMacro = False
        Me.left_key.Size = New System.Drawing.Size(101, 28)
        Me.left_key.TabIndex = 138
        Me.left_key.typeKey = DORMELIO.enumTypeKey.loadout
        '
        'backward_key
        '
        Me.backward_key.BackColor = System.Drawing.Color.Transparent
        Me.backward_key.isReadOnly = False
        Me.backward_key.key = System.Windows.Forms.Keys.S
        Me.backward_key.keytype = DORMELIO.enumTypeKey.wasd
        Me.backward_key.Location = New System.Drawing.Point(238, 76)
        Me.backward_key.Name = "backward_key"
        Me.backward_key.onlyEvents = False
        Me.backward_key.showMacro = False
        Me.backward_key.Size = New System.Drawing.Size(101, 28)
        Me.backward_key.TabIndex = 139
        Me.backward_key.typeKey = DORMELIO.enumTypeKey.loadout
        '
        'foward_key
        '
        Me.foward_key.BackColor = System.Drawing.Color.Transparent
        Me.foward_key.isReadOnly = False
        Me.foward_key.key = System.Windows.Forms.Keys.W
        Me.foward_key.keytype = DORMELIO.enumTypeKey.wasd
        Me.foward_key.Location = New System.Drawing.Point(238, 46)
        Me.foward_key.Name = "foward_key"
        Me.foward_key.onlyEvents = False
        Me.foward_key.showMacro = False
        Me.foward_key.Size = New System.Drawing.Size(101, 28)
        Me.foward_key.TabIndex = 140
        Me.foward_key.typeKey = DORMELIO.enumTypeKey.loadout
        '
        'right_color
        '
        Me.right_color.BackColor = System.Drawing.Color.Transparent
        Me.right_color.Location = New System.Drawing.Point(108, 136)
        Me.right_color.maxSize = 180
        Me.right_color.minSize = -180
        Me.right_color.Name = "right_color"
        Me.right_color.numericValue = 180
        Me.right_color.Size = New System.Drawing.Size(130, 30)
        Me.right_color.TabIndex = 133
        '
        'left_color
        '
        Me.left_color.BackColor = System.Drawing.Color.Transparent
        Me.left_color.Location = New System.Drawing.Point(108, 106)
        Me.left_color.maxSize = 180
        Me.left_color.minSize = -180
        Me.left_color.Name = "left_color"
        Me.left_color.numericValue = 180
        Me.left_color.Size = New System.Drawing.Size(130, 30)
        Me.left_color.TabIndex = 134
        '
        'backward_color
        '
        Me.backward_color.BackColor = System.Drawing.Color.Transparent
        Me.backward_color.Location = New System.Drawing.Point(108, 76)
        Me.backward_color.maxSize = 180
        Me.backward_color.minSize = -180
        Me.backward_color.Name = "backward_color"
        Me.backward_color.numericValue = 180
        Me.backward_color.Size = New System.Drawing.Size(130, 30)
        Me.backward_color.TabIndex = 135
        '
        'foward_color
        '
        Me.foward_color.BackColor = System.Drawing.Color.Transparent
        Me.foward_color.Location = New System.Drawing.Point(108, 46)
        Me.foward_color.maxSize = 180
        Me.foward_color.minSize = -180
        Me.foward_color.Name = "foward_color"
        Me.foward_color.numericValue = 180
        Me.foward_color.Size = New System.Drawing.Size(130, 30)
        Me.foward_color.TabIndex = 136
        '
        'right_text
        '
        Me.right_text.BackColor = System.Drawing.Color.Transparent
        Me.right_text.Cursor = System.Windows.Forms.Cursors.Default
        Me.right_text.Font = New System.Drawing.Font("Vermin Vibes", 10.0!)
        Me.right_text.ForeColor = System.Drawing.Color.White
        Me.right_text.Glow = 9
        Me.right_text.GlowColor = System.Drawing.Color.RoyalBlue
        Me.right_text.Location = New System.Drawing.Point(22, 136)
        Me.right_text.Name = "right_text"
        Me.right_text.ShadowColor = System.Drawing.Color.Black
        Me.right_text.ShadowOffset = New System.Drawing.Point(6, 6)
        Me.right_text.ShadowState = True
        Me.right_text.Size = New System.Drawing.Size(86, 30)
        Me.right_text.TabIndex = 128
        Me.right_text.Text = "Strafe Right"
        Me.right_text.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'wasd_title_text
        '
        Me.wasd_title_text.BackColor = System.Drawing.Color.Transparent
        Me.wasd_title_text.Cursor = System.Windows.Forms.Cursors.Default
        Me.wasd_title_text.Font = New System.Drawing.Font("Vermin Vibes", 14.0!)
        Me.wasd_title_text.ForeColor = System.Drawing.Color.White
        Me.wasd_title_text.GlowColor = System.Drawing.Color.Gold
        Me.wasd_title_text.Location = New System.Drawing.Point(22, 16)
        Me.wasd_title_text.Name = "wasd_title_text"
        Me.wasd_title_text.ShadowColor = System.Drawing.Color.Black
        Me.wasd_title_text.ShadowOffset = New System.Drawing.Point(6, 6)
        Me.wasd_title_text.ShadowState = True
        Me.wasd_title_text.Size = New System.Drawing.Size(86, 30)
        Me.wasd_title_text.TabIndex = 132
        Me.wasd_title_text.Text = "WASD"
        Me.wasd_title_text.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'left_text
        '
        Me.left_text.BackColor = System.Drawing.Color.Transparent
        Me.left_text.Cursor = System.Windows.Forms.Cursors.Default
        Me.left_text.Font = New System.Drawing.Font("Vermin Vibes", 10.0!)
        Me.left_text.ForeColor = System.Drawing.Color.White
        Me.left_text.Glow = 9
        Me.left_text.GlowColor = System.Drawing.Color.RoyalBlue
        Me.left_text.Location = New System.Drawing.Point(22, 106)
        Me.left_text.Name = "left_text"
        Me.left_text.ShadowColor = System.Drawing.Color.Black
        Me.left_text.ShadowOffset = New System.Drawing.Point(6, 6)
        Me.left_text.ShadowState = True
        Me.left_text.Size = New System.Drawing.Size(86, 30)
        Me.left_text.TabIndex = 129
        Me.left_text.Text = "Strafe Left"
        Me.left_text.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'backward_text
        '
        Me.backward_text.BackColor = System.Drawing.Color.Transparent
        Me.backward_text.Cursor = System.Windows.Forms.Cursors.Default
        Me.backward_text.Font = New System.Drawing.Font("Vermin Vibes", 10.0!)
        Me.backward_text.ForeColor = System.Drawing.Color.White
        Me.backward_text.Glow = 9
        Me.backward_text.GlowColor = System.Drawing.Color.RoyalBlue
        Me.backward_text.Location = New System.Drawing.Point(22, 76)
        Me.backward_text.Name = "backward_text"
        Me.backward_text.ShadowColor = System.Drawing.Color.Black
        Me.backward_text.ShadowOffset = New System.Drawing.Point(6, 6)
        Me.backward_text.ShadowState = True
        Me.backward_text.Size = New System.Drawing.Size(86, 30)
        Me.backward_text.TabIndex = 130
        Me.backward_text.Text = "Backward"
        Me.backward_text.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'foward_text
        '
        Me.foward_text.BackColor = System.Drawing.Color.Transparent
        Me.foward_text.Cursor = System.Windows.Forms.Cursors.Default
        Me.foward_text.Font = New System.Drawing.Font("Vermin Vibes", 10.0!)
        Me.foward_text.ForeColor = System.Drawing.Color.White
        Me.foward_text.Glow = 9
        Me.foward_text.GlowColor = System.Drawing.Color.RoyalBlue
        Me.foward_text.Location = New System.Drawing.Point(22, 46)
        Me.foward_text.Name = "foward_text"
        Me.foward_text.ShadowColor = System.Drawing.Color.Black
        Me.foward_text.ShadowOffset = New System.Drawing.Point(6, 6)
        Me.foward_text.ShadowState = True
        Me.foward_text.Size = New System.Drawing.Size(86, 30)
        Me.foward_text.TabIndex = 131
        Me.foward_text.Text = "Foward"
        Me.foward_text.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'all_color
        '
        Me.all_color.BackColor = System.Drawing.Color.Transparent
        Me.all_color.Location = New System.Drawing.Point(222, 10)
        Me.all_color.maxSize = 180
        Me.all_color.minSize = -180
        Me.all_color.Name = "all_color"
        Me.all_color.numericValue = 180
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
        Me.lbl_clickAll.Location = New System.Drawing.Point(140, 2)
        Me.lbl_clickAll.Name = "lbl_clickAll"
        Me.lbl_clickAll.ShadowColor = System.Drawing.Color.Black
        Me.lbl_clickAll.ShadowOffset = New System.Drawing.Point(6, 6)
        Me.lbl_clickAll.ShadowState = True
        Me.lbl_clickAll.Size = New System.Drawing.Size(76, 46)
        Me.lbl_clickAll.TabIndex = 156
        Me.lbl_clickAll.Text = "CLICK TO ALL"
        Me.lbl_clickAll.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'mse_control_Keybinding_wasd_PUBG
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.ControlDarkDark
        Me.Controls.Add(Me.all_color)
        Me.Controls.Add(Me.lbl_clickAll)
        Me.Controls.Add(Me.right_key)
        Me.Controls.Add(Me.left_key)
        Me.Controls.Add(Me.backward_key)
        Me.Controls.Add(Me.foward_key)
        Me.Controls.Add(Me.right_color)
        Me.Controls.Add(Me.left_color)
        Me.Controls.Add(Me.backward_color)
        Me.Controls.Add(Me.foward_color)
        Me.Controls.Add(Me.right_text)
        Me.Controls.Add(Me.wasd_title_text)
        Me.Controls.Add(Me.left_text)
        Me.Controls.Add(Me.backward_text)
        Me.Controls.Add(Me.foward_text)
        Me.DoubleBuffered = True
        Me.Name = "mse_control_Keybinding_wasd_PUBG"
        Me.Size = New System.Drawing.Size(400, 200)
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents right_key As mse_control_keylabel
    Friend WithEvents left_key As mse_control_keylabel
    Friend WithEvents backward_key As mse_control_keylabel
    Friend WithEvents foward_key As mse_control_keylabel
    Friend WithEvents right_color As mse_small_colorpicker
    Friend WithEvents left_color As mse_small_colorpicker
    Friend WithEvents backward_color As mse_small_colorpicker
    Friend WithEvents foward_color As mse_small_colorpicker
    Friend WithEvents right_text As mseLabel
    Friend WithEvents wasd_title_text As mseLabel
    Friend WithEvents left_text As mseLabel
    Friend WithEvents backward_text As mseLabel
    Friend WithEvents foward_text As mseLabel
    Friend WithEvents all_color As mse_small_colorpicker
    Friend WithEvents lbl_clickAll As mseLabel
End Class
