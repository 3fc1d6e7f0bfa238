<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class mse_control_Keybinding_submacros_BF3
    Inherits System.Windows.Forms.UserControl

    'Component overrides dispose to clean up the component list.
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

    'Required by the Control Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the component designer
    'It can be modified using the component designer.
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.Autoburst2_key = New DORMELIO.mse_control_keylabel()
        Me.ExpertMacro_Key = New DORMELIO.mse_control_keylabel()
        Me.AimMacro_Key = New DORMELIO.mse_control_keylabel()
        Me.Autoburst1_key = New DORMELIO.mse_control_keylabel()
        Me.bursted_key = New DORMELIO.mse_control_keylabel()
        Me.normal_key = New DORMELIO.mse_control_keylabel()
        Me.Autoburst2_color = New DORMELIO.mse_small_colorpicker()
        Me.ExpertMacro_Color = New DORMELIO.mse_small_colorpicker()
        Me.AimMacro_Color = New DORMELIO.mse_small_colorpicker()
        Me.Autoburst1_color = New DORMELIO.mse_small_colorpicker()
        Me.bursted_color = New DORMELIO.mse_small_colorpicker()
        Me.normal_color = New DORMELIO.mse_small_colorpicker()
        Me.lbl_submacros_text = New DORMELIO.mseLabel()
        Me.lbl_Autoburst2_text = New DORMELIO.mseLabel()
        Me.lbl_expertmacro_text = New DORMELIO.mseLabel()
        Me.lbl_aimmacro_text = New DORMELIO.mseLabel()
        Me.lbl_Autoburst1_text = New DORMELIO.mseLabel()
        Me.lbl_Bursted_text = New DORMELIO.mseLabel()
        Me.lbl_Normal_text = New DORMELIO.mseLabel()
        Me.all_color = New DORMELIO.mse_small_colorpicker()
        Me.lbl_clickAll = New DORMELIO.mseLabel()
        Me.SuspendLayout()
        '
        'Autoburst2_key
        '
        Me.Autoburst2_key.BackColor = System.Drawing.Color.Transparent
        Me.Autoburst2_key.isReadOnly = False
        Me.Autoburst2_key.key = System.Windows.Forms.Keys.Next
        Me.Autoburst2_key.keytype = DORMELIO.enumTypeKey.submacro
        Me.Autoburst2_key.Location = New System.Drawing.Point(248, 141)
        Me.Autoburst2_key.Name = "Autoburst2_key"
        Me.Autoburst2_key.onlyEvents = False
        Me.Autoburst2_key.showMacro = False
        Me.Autoburst2_key.Size = New System.Drawing.Size(101, 28)
        Me.Autoburst2_key.TabIndex = 189
        Me.Autoburst2_key.typeKey = DORMELIO.enumTypeKey.loadout
        '
        'ExpertMacro_Key
        '
        Me.ExpertMacro_Key.BackColor = System.Drawing.Color.Transparent
        Me.ExpertMacro_Key.isReadOnly = False
        Me.ExpertMacro_Key.key = System.Windows.Forms.Keys.LShiftKey
        Me.ExpertMacro_Key.keytype = DORMELIO.enumTypeKey.submacro
        Me.ExpertMacro_Key.Location = New System.Drawing.Point(248, 171)
        Me.ExpertMacro_Key.Name = "ExpertMacro_Key"
        Me.ExpertMacro_Key.onlyEvents = False
        Me.ExpertMacro_Key.showMacro = False
        Me.ExpertMacro_Key.Size = New System.Drawing.Size(101, 28)
        Me.ExpertMacro_Key.TabIndex = 190
        Me.ExpertMacro_Key.typeKey = DORMELIO.enumTypeKey.loadout
        '
        'AimMacro_Key
        '
        Me.AimMacro_Key.BackColor = System.Drawing.Color.Transparent
        Me.AimMacro_Key.isReadOnly = False
        Me.AimMacro_Key.key = System.Windows.Forms.Keys.LShiftKey
        Me.AimMacro_Key.keytype = DORMELIO.enumTypeKey.submacro
        Me.AimMacro_Key.Location = New System.Drawing.Point(248, 201)
        Me.AimMacro_Key.Name = "AimMacro_Key"
        Me.AimMacro_Key.onlyEvents = False
        Me.AimMacro_Key.showMacro = False
        Me.AimMacro_Key.Size = New System.Drawing.Size(101, 28)
        Me.AimMacro_Key.TabIndex = 190
        Me.AimMacro_Key.typeKey = DORMELIO.enumTypeKey.loadout
        '
        'Autoburst1_key
        '
        Me.Autoburst1_key.BackColor = System.Drawing.Color.Transparent
        Me.Autoburst1_key.isReadOnly = False
        Me.Autoburst1_key.key = System.Windows.Forms.Keys.[End]
        Me.Autoburst1_key.keytype = DORMELIO.enumTypeKey.submacro
        Me.Autoburst1_key.Location = New System.Drawing.Point(248, 111)
        Me.Autoburst1_key.Name = "Autoburst1_key"
        Me.Autoburst1_key.onlyEvents = False
        Me.Autoburst1_key.showMacro = False
        Me.Autoburst1_key.Size = New System.Drawing.Size(101, 28)
        Me.Autoburst1_key.TabIndex = 191
        Me.Autoburst1_key.typeKey = DORMELIO.enumTypeKey.loadout
        '
        'bursted_key
        '
        Me.bursted_key.BackColor = System.Drawing.Color.Transparent
        Me.bursted_key.isReadOnly = False
        Me.bursted_key.key = System.Windows.Forms.Keys.Delete
        Me.bursted_key.keytype = DORMELIO.enumTypeKey.submacro
        Me.bursted_key.Location = New System.Drawing.Point(248, 81)
        Me.bursted_key.Name = "bursted_key"
        Me.bursted_key.onlyEvents = False
        Me.bursted_key.showMacro = False
        Me.bursted_key.Size = New System.Drawing.Size(101, 28)
        Me.bursted_key.TabIndex = 192
        Me.bursted_key.typeKey = DORMELIO.enumTypeKey.loadout
        '
        'normal_key
        '
        Me.normal_key.BackColor = System.Drawing.Color.Transparent
        Me.normal_key.isReadOnly = False
        Me.normal_key.key = System.Windows.Forms.Keys.Delete
        Me.normal_key.keytype = DORMELIO.enumTypeKey.submacro
        Me.normal_key.Location = New System.Drawing.Point(248, 51)
        Me.normal_key.Name = "normal_key"
        Me.normal_key.onlyEvents = False
        Me.normal_key.showMacro = False
        Me.normal_key.Size = New System.Drawing.Size(101, 28)
        Me.normal_key.TabIndex = 193
        Me.normal_key.typeKey = DORMELIO.enumTypeKey.loadout
        '
        'Autoburst2_color
        '
        Me.Autoburst2_color.BackColor = System.Drawing.Color.Transparent
        Me.Autoburst2_color.Location = New System.Drawing.Point(112, 140)
        Me.Autoburst2_color.maxSize = 180
        Me.Autoburst2_color.minSize = -180
        Me.Autoburst2_color.Name = "Autoburst2_color"
        Me.Autoburst2_color.numericValue = -150
        Me.Autoburst2_color.Size = New System.Drawing.Size(130, 30)
        Me.Autoburst2_color.TabIndex = 184
        '
        'ExpertMacro_Color
        '
        Me.ExpertMacro_Color.BackColor = System.Drawing.Color.Transparent
        Me.ExpertMacro_Color.Location = New System.Drawing.Point(112, 170)
        Me.ExpertMacro_Color.maxSize = 180
        Me.ExpertMacro_Color.minSize = -180
        Me.ExpertMacro_Color.Name = "ExpertMacro_Color"
        Me.ExpertMacro_Color.numericValue = -150
        Me.ExpertMacro_Color.Size = New System.Drawing.Size(130, 30)
        Me.ExpertMacro_Color.TabIndex = 185
        '
        'AimMacro_Color
        '
        Me.AimMacro_Color.BackColor = System.Drawing.Color.Transparent
        Me.AimMacro_Color.Location = New System.Drawing.Point(112, 200)
        Me.AimMacro_Color.maxSize = 180
        Me.AimMacro_Color.minSize = -180
        Me.AimMacro_Color.Name = "AimMacro_Color"
        Me.AimMacro_Color.numericValue = -150
        Me.AimMacro_Color.Size = New System.Drawing.Size(130, 30)
        Me.AimMacro_Color.TabIndex = 185
        '
        'Autoburst1_color
        '
        Me.Autoburst1_color.BackColor = System.Drawing.Color.Transparent
        Me.Autoburst1_color.Location = New System.Drawing.Point(112, 110)
        Me.Autoburst1_color.maxSize = 180
        Me.Autoburst1_color.minSize = -180
        Me.Autoburst1_color.Name = "Autoburst1_color"
        Me.Autoburst1_color.numericValue = -150
        Me.Autoburst1_color.Size = New System.Drawing.Size(130, 30)
        Me.Autoburst1_color.TabIndex = 186
        '
        'bursted_color
        '
        Me.bursted_color.BackColor = System.Drawing.Color.Transparent
        Me.bursted_color.Location = New System.Drawing.Point(112, 80)
        Me.bursted_color.maxSize = 180
        Me.bursted_color.minSize = -180
        Me.bursted_color.Name = "bursted_color"
        Me.bursted_color.numericValue = -150
        Me.bursted_color.Size = New System.Drawing.Size(130, 30)
        Me.bursted_color.TabIndex = 187
        '
        'normal_color
        '
        Me.normal_color.BackColor = System.Drawing.Color.Transparent
        Me.normal_color.Location = New System.Drawing.Point(112, 50)
        Me.normal_color.maxSize = 180
        Me.normal_color.minSize = -180
        Me.normal_color.Name = "normal_color"
        Me.normal_color.numericValue = -150
        Me.normal_color.Size = New System.Drawing.Size(130, 30)
        Me.normal_color.TabIndex = 188
        '
        'lbl_submacros_text
        '
        Me.lbl_submacros_text.BackColor = System.Drawing.Color.Transparent
        Me.lbl_submacros_text.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl_submacros_text.Font = New System.Drawing.Font("Vermin Vibes", 14.0!)
        Me.lbl_submacros_text.ForeColor = System.Drawing.Color.White
        Me.lbl_submacros_text.GlowColor = System.Drawing.Color.Gold
        Me.lbl_submacros_text.Location = New System.Drawing.Point(27, 17)
        Me.lbl_submacros_text.Name = "lbl_submacros_text"
        Me.lbl_submacros_text.ShadowColor = System.Drawing.Color.Black
        Me.lbl_submacros_text.ShadowOffset = New System.Drawing.Point(6, 6)
        Me.lbl_submacros_text.ShadowState = True
        Me.lbl_submacros_text.Size = New System.Drawing.Size(105, 30)
        Me.lbl_submacros_text.TabIndex = 183
        Me.lbl_submacros_text.Text = "SubMacros"
        Me.lbl_submacros_text.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lbl_Autoburst2_text
        '
        Me.lbl_Autoburst2_text.BackColor = System.Drawing.Color.Transparent
        Me.lbl_Autoburst2_text.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl_Autoburst2_text.Font = New System.Drawing.Font("Vermin Vibes", 10.0!)
        Me.lbl_Autoburst2_text.ForeColor = System.Drawing.Color.White
        Me.lbl_Autoburst2_text.Glow = 9
        Me.lbl_Autoburst2_text.GlowColor = System.Drawing.Color.RoyalBlue
        Me.lbl_Autoburst2_text.Location = New System.Drawing.Point(20, 140)
        Me.lbl_Autoburst2_text.Name = "lbl_Autoburst2_text"
        Me.lbl_Autoburst2_text.ShadowColor = System.Drawing.Color.Black
        Me.lbl_Autoburst2_text.ShadowOffset = New System.Drawing.Point(6, 6)
        Me.lbl_Autoburst2_text.ShadowState = True
        Me.lbl_Autoburst2_text.Size = New System.Drawing.Size(86, 30)
        Me.lbl_Autoburst2_text.TabIndex = 178
        Me.lbl_Autoburst2_text.Text = "Autoburst 2"
        Me.lbl_Autoburst2_text.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lbl_expertmacro_text
        '
        Me.lbl_expertmacro_text.BackColor = System.Drawing.Color.Transparent
        Me.lbl_expertmacro_text.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl_expertmacro_text.Font = New System.Drawing.Font("Vermin Vibes", 10.0!)
        Me.lbl_expertmacro_text.ForeColor = System.Drawing.Color.White
        Me.lbl_expertmacro_text.Glow = 9
        Me.lbl_expertmacro_text.GlowColor = System.Drawing.Color.RoyalBlue
        Me.lbl_expertmacro_text.Location = New System.Drawing.Point(28, 170)
        Me.lbl_expertmacro_text.Name = "lbl_expertmacro_text"
        Me.lbl_expertmacro_text.ShadowColor = System.Drawing.Color.Black
        Me.lbl_expertmacro_text.ShadowOffset = New System.Drawing.Point(6, 6)
        Me.lbl_expertmacro_text.ShadowState = True
        Me.lbl_expertmacro_text.Size = New System.Drawing.Size(78, 30)
        Me.lbl_expertmacro_text.TabIndex = 179
        Me.lbl_expertmacro_text.Text = "Expert"
        Me.lbl_expertmacro_text.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lbl_aimmacro_text
        '
        Me.lbl_aimmacro_text.BackColor = System.Drawing.Color.Transparent
        Me.lbl_aimmacro_text.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl_aimmacro_text.Font = New System.Drawing.Font("Vermin Vibes", 10.0!)
        Me.lbl_aimmacro_text.ForeColor = System.Drawing.Color.White
        Me.lbl_aimmacro_text.Glow = 9
        Me.lbl_aimmacro_text.GlowColor = System.Drawing.Color.RoyalBlue
        Me.lbl_aimmacro_text.Location = New System.Drawing.Point(28, 200)
        Me.lbl_aimmacro_text.Name = "lbl_aimmacro_text"
        Me.lbl_aimmacro_text.ShadowColor = System.Drawing.Color.Black
        Me.lbl_aimmacro_text.ShadowOffset = New System.Drawing.Point(6, 6)
        Me.lbl_aimmacro_text.ShadowState = True
        Me.lbl_aimmacro_text.Size = New System.Drawing.Size(78, 30)
        Me.lbl_aimmacro_text.TabIndex = 179
        Me.lbl_aimmacro_text.Text = "Aim Macro"
        Me.lbl_aimmacro_text.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lbl_Autoburst1_text
        '
        Me.lbl_Autoburst1_text.BackColor = System.Drawing.Color.Transparent
        Me.lbl_Autoburst1_text.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl_Autoburst1_text.Font = New System.Drawing.Font("Vermin Vibes", 10.0!)
        Me.lbl_Autoburst1_text.ForeColor = System.Drawing.Color.White
        Me.lbl_Autoburst1_text.Glow = 9
        Me.lbl_Autoburst1_text.GlowColor = System.Drawing.Color.RoyalBlue
        Me.lbl_Autoburst1_text.Location = New System.Drawing.Point(28, 110)
        Me.lbl_Autoburst1_text.Name = "lbl_Autoburst1_text"
        Me.lbl_Autoburst1_text.ShadowColor = System.Drawing.Color.Black
        Me.lbl_Autoburst1_text.ShadowOffset = New System.Drawing.Point(6, 6)
        Me.lbl_Autoburst1_text.ShadowState = True
        Me.lbl_Autoburst1_text.Size = New System.Drawing.Size(78, 30)
        Me.lbl_Autoburst1_text.TabIndex = 180
        Me.lbl_Autoburst1_text.Text = "Autoburst 1"
        Me.lbl_Autoburst1_text.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lbl_Bursted_text
        '
        Me.lbl_Bursted_text.BackColor = System.Drawing.Color.Transparent
        Me.lbl_Bursted_text.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl_Bursted_text.Font = New System.Drawing.Font("Vermin Vibes", 10.0!)
        Me.lbl_Bursted_text.ForeColor = System.Drawing.Color.White
        Me.lbl_Bursted_text.Glow = 9
        Me.lbl_Bursted_text.GlowColor = System.Drawing.Color.RoyalBlue
        Me.lbl_Bursted_text.Location = New System.Drawing.Point(28, 80)
        Me.lbl_Bursted_text.Name = "lbl_Bursted_text"
        Me.lbl_Bursted_text.ShadowColor = System.Drawing.Color.Black
        Me.lbl_Bursted_text.ShadowOffset = New System.Drawing.Point(6, 6)
        Me.lbl_Bursted_text.ShadowState = True
        Me.lbl_Bursted_text.Size = New System.Drawing.Size(78, 30)
        Me.lbl_Bursted_text.TabIndex = 181
        Me.lbl_Bursted_text.Text = "Bursted"
        Me.lbl_Bursted_text.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lbl_Normal_text
        '
        Me.lbl_Normal_text.BackColor = System.Drawing.Color.Transparent
        Me.lbl_Normal_text.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl_Normal_text.Font = New System.Drawing.Font("Vermin Vibes", 10.0!)
        Me.lbl_Normal_text.ForeColor = System.Drawing.Color.White
        Me.lbl_Normal_text.Glow = 9
        Me.lbl_Normal_text.GlowColor = System.Drawing.Color.RoyalBlue
        Me.lbl_Normal_text.Location = New System.Drawing.Point(28, 50)
        Me.lbl_Normal_text.Name = "lbl_Normal_text"
        Me.lbl_Normal_text.ShadowColor = System.Drawing.Color.Black
        Me.lbl_Normal_text.ShadowOffset = New System.Drawing.Point(6, 6)
        Me.lbl_Normal_text.ShadowState = True
        Me.lbl_Normal_text.Size = New System.Drawing.Size(78, 30)
        Me.lbl_Normal_text.TabIndex = 182
        Me.lbl_Normal_text.Text = "Normal"
        Me.lbl_Normal_text.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'all_color
        '
        Me.all_color.BackColor = System.Drawing.Color.Transparent
        Me.all_color.Location = New System.Drawing.Point(222, 10)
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
        'mse_control_Keybinding_submacros_BF3
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.ControlDarkDark
        Me.Controls.Add(Me.Autoburst2_key)
        Me.Controls.Add(Me.ExpertMacro_Key)
        Me.Controls.Add(Me.AimMacro_Key)
        Me.Controls.Add(Me.Autoburst1_key)
        Me.Controls.Add(Me.bursted_key)
        Me.Controls.Add(Me.normal_key)
        Me.Controls.Add(Me.Autoburst2_color)
        Me.Controls.Add(Me.ExpertMacro_Color)
        Me.Controls.Add(Me.AimMacro_Color)
        Me.Controls.Add(Me.Autoburst1_color)
        Me.Controls.Add(Me.bursted_color)
        Me.Controls.Add(Me.normal_color)
        Me.Controls.Add(Me.lbl_submacros_text)
        Me.Controls.Add(Me.lbl_Autoburst2_text)
        Me.Controls.Add(Me.lbl_expertmacro_text)
        Me.Controls.Add(Me.lbl_aimmacro_text)
        Me.Controls.Add(Me.lbl_Autoburst1_text)
        Me.Controls.Add(Me.lbl_Bursted_text)
        Me.Controls.Add(Me.lbl_Normal_text)
        Me.Controls.Add(Me.all_color)
        Me.Controls.Add(Me.lbl_clickAll)
        Me.DoubleBuffered = True
        Me.Name = "mse_control_Keybinding_submacros_BF3"
        Me.Size = New System.Drawing.Size(425, 250)
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents all_color As mse_small_colorpicker
    Friend WithEvents lbl_clickAll As mseLabel
    Friend WithEvents Autoburst2_key As mse_control_keylabel
    Friend WithEvents AimMacro_Key As mse_control_keylabel
    Friend WithEvents Autoburst1_key As mse_control_keylabel
    Friend WithEvents bursted_key As mse_control_keylabel
    Friend WithEvents normal_key As mse_control_keylabel
    Friend WithEvents Autoburst2_color As mse_small_colorpicker
    Friend WithEvents AimMacro_Color As mse_small_colorpicker
    Friend WithEvents Autoburst1_color As mse_small_colorpicker
    Friend WithEvents bursted_color As mse_small_colorpicker
    Friend WithEvents normal_color As mse_small_colorpicker
    Friend WithEvents lbl_submacros_text As mseLabel
    Friend WithEvents lbl_Autoburst2_text As mseLabel
    Friend WithEvents lbl_aimmacro_text As mseLabel
    Friend WithEvents lbl_Autoburst1_text As mseLabel
    Friend WithEvents lbl_Bursted_text As mseLabel
    Friend WithEvents lbl_Normal_text As mseLabel
    Friend WithEvents lbl_expertmacro_text As mseLabel
    Friend WithEvents ExpertMacro_Color As mse_small_colorpicker
    Friend WithEvents ExpertMacro_Key As mse_control_keylabel
End Class
