Imports System.ComponentModel
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class mse_control_Keybinding_debug_BF3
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

    ' NOTE: The following procedure is required by the Windows Form Designer
    ' It can be modified using the Windows Form Designer.  
    ' Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.all_color = New DORMELIO.mse_small_colorpicker()
        Me.lbl_clickAll = New DORMELIO.mseLabel()
        Me.lbl_debug_title_text = New DORMELIO.mseLabel()
        Me.close_key = New DORMELIO.mse_control_keylabel()
        Me.modifier_key = New DORMELIO.mse_control_keylabel()
        Me.open_key = New DORMELIO.mse_control_keylabel()
        Me.close_color = New DORMELIO.mse_small_colorpicker()
        Me.modifier_color = New DORMELIO.mse_small_colorpicker()
        Me.open_color = New DORMELIO.mse_small_colorpicker()
        Me.close_text = New DORMELIO.mseLabel()
        Me.modifier_text = New DORMELIO.mseLabel()
        Me.open_text = New DORMELIO.mseLabel()
        Me.SuspendLayout()
        '
        'all_color
        '
        Me.all_color.BackColor = System.Drawing.Color.Transparent
        Me.all_color.Location = New System.Drawing.Point(222, 15)
        Me.all_color.maxSize = 180
        Me.all_color.minSize = -180
        Me.all_color.Name = "all_color"
        Me.all_color.numericValue = 110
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
        Me.lbl_clickAll.Location = New System.Drawing.Point(140, 7)
        Me.lbl_clickAll.Name = "lbl_clickAll"
        Me.lbl_clickAll.ShadowColor = System.Drawing.Color.Black
        Me.lbl_clickAll.ShadowOffset = New System.Drawing.Point(6, 6)
        Me.lbl_clickAll.ShadowState = True
        Me.lbl_clickAll.Size = New System.Drawing.Size(76, 46)
        Me.lbl_clickAll.TabIndex = 156
        Me.lbl_clickAll.Text = "CLICK TO ALL"
        Me.lbl_clickAll.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lbl_debug_title_text
        '
        Me.lbl_debug_title_text.BackColor = System.Drawing.Color.Transparent
        Me.lbl_debug_title_text.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl_debug_title_text.Font = New System.Drawing.Font("Vermin Vibes", 14.0!)
        Me.lbl_debug_title_text.ForeColor = System.Drawing.Color.White
        Me.lbl_debug_title_text.GlowColor = System.Drawing.Color.Gold
        Me.lbl_debug_title_text.Location = New System.Drawing.Point(22, 36)
        Me.lbl_debug_title_text.Name = "lbl_debug_title_text"
        Me.lbl_debug_title_text.ShadowColor = System.Drawing.Color.Black
        Me.lbl_debug_title_text.ShadowOffset = New System.Drawing.Point(6, 6)
        Me.lbl_debug_title_text.ShadowState = True
        Me.lbl_debug_title_text.Size = New System.Drawing.Size(86, 30)
        Me.lbl_debug_title_text.TabIndex = 139
        Me.lbl_debug_title_text.Text = "Debug"
        Me.lbl_debug_title_text.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'close_key
        '
        Me.close_key.BackColor = System.Drawing.Color.Transparent
        Me.close_key.isReadOnly = False
        Me.close_key.key = System.Windows.Forms.Keys.Enter
        Me.close_key.keytype = DORMELIO.enumTypeKey.debug
        Me.close_key.Location = New System.Drawing.Point(238, 126)
        Me.close_key.Name = "close_key"
        Me.close_key.onlyEvents = False
        Me.close_key.showMacro = False
        Me.close_key.Size = New System.Drawing.Size(101, 28)
        Me.close_key.TabIndex = 136
        Me.close_key.typeKey = DORMELIO.enumTypeKey.loadout
        '
        'modifier_key
        '
        Me.modifier_key.BackColor = System.Drawing.Color.Transparent
        Me.modifier_key.isReadOnly = False
        Me.modifier_key.key = System.Windows.Forms.Keys.RShiftKey
        Me.modifier_key.keytype = DORMELIO.enumTypeKey.debug
        Me.modifier_key.Location = New System.Drawing.Point(238, 96)
        Me.modifier_key.Name = "modifier_key"
        Me.modifier_key.onlyEvents = False
        Me.modifier_key.showMacro = False
        Me.modifier_key.Size = New System.Drawing.Size(101, 28)
        Me.modifier_key.TabIndex = 137
        Me.modifier_key.typeKey = DORMELIO.enumTypeKey.loadout
        '
        'open_key
        '
        Me.open_key.BackColor = System.Drawing.Color.Transparent
        Me.open_key.isReadOnly = False
        Me.open_key.key = System.Windows.Forms.Keys.Delete
        Me.open_key.keytype = DORMELIO.enumTypeKey.debug
        Me.open_key.Location = New System.Drawing.Point(238, 66)
        Me.open_key.Name = "open_key"
        Me.open_key.onlyEvents = False
        Me.open_key.showMacro = False
        Me.open_key.Size = New System.Drawing.Size(101, 28)
        Me.open_key.TabIndex = 138
        Me.open_key.typeKey = DORMELIO.enumTypeKey.loadout
        '
        'close_color
        '
        Me.close_color.BackColor = System.Drawing.Color.Transparent
        Me.close_color.Location = New System.Drawing.Point(108, 126)
        Me.close_color.maxSize = 180
        Me.close_color.minSize = -180
        Me.close_color.Name = "close_color"
        Me.close_color.numericValue = 110
        Me.close_color.Size = New System.Drawing.Size(130, 30)
        Me.close_color.TabIndex = 133
        '
        'modifier_color
        '
        Me.modifier_color.BackColor = System.Drawing.Color.Transparent
        Me.modifier_color.Location = New System.Drawing.Point(108, 96)
        Me.modifier_color.maxSize = 180
        Me.modifier_color.minSize = -180
        Me.modifier_color.Name = "modifier_color"
        Me.modifier_color.numericValue = 110
        Me.modifier_color.Size = New System.Drawing.Size(130, 30)
        Me.modifier_color.TabIndex = 134
        '
        'open_color
        '
        Me.open_color.BackColor = System.Drawing.Color.Transparent
        Me.open_color.Location = New System.Drawing.Point(108, 66)
        Me.open_color.maxSize = 180
        Me.open_color.minSize = -180
        Me.open_color.Name = "open_color"
        Me.open_color.numericValue = 110
        Me.open_color.Size = New System.Drawing.Size(130, 30)
        Me.open_color.TabIndex = 135
        '
        'close_text
        '
        Me.close_text.BackColor = System.Drawing.Color.Transparent
        Me.close_text.Cursor = System.Windows.Forms.Cursors.Default
        Me.close_text.Font = New System.Drawing.Font("Vermin Vibes", 10.0!)
        Me.close_text.ForeColor = System.Drawing.Color.White
        Me.close_text.Glow = 9
        Me.close_text.GlowColor = System.Drawing.Color.RoyalBlue
        Me.close_text.Location = New System.Drawing.Point(22, 126)
        Me.close_text.Name = "close_text"
        Me.close_text.ShadowColor = System.Drawing.Color.Black
        Me.close_text.ShadowOffset = New System.Drawing.Point(6, 6)
        Me.close_text.ShadowState = True
        Me.close_text.Size = New System.Drawing.Size(86, 30)
        Me.close_text.TabIndex = 130
        Me.close_text.Text = "Close"
        Me.close_text.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'modifier_text
        '
        Me.modifier_text.BackColor = System.Drawing.Color.Transparent
        Me.modifier_text.Cursor = System.Windows.Forms.Cursors.Default
        Me.modifier_text.Font = New System.Drawing.Font("Vermin Vibes", 10.0!)
        Me.modifier_text.ForeColor = System.Drawing.Color.White
        Me.modifier_text.Glow = 9
        Me.modifier_text.GlowColor = System.Drawing.Color.RoyalBlue
        Me.modifier_text.Location = New System.Drawing.Point(22, 96)
        Me.modifier_text.Name = "modifier_text"
        Me.modifier_text.ShadowColor = System.Drawing.Color.Black
        Me.modifier_text.ShadowOffset = New System.Drawing.Point(6, 6)
        Me.modifier_text.ShadowState = True
        Me.modifier_text.Size = New System.Drawing.Size(86, 30)
        Me.modifier_text.TabIndex = 131
        Me.modifier_text.Text = "Modifier + wasd"
        Me.modifier_text.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'open_text
        '
        Me.open_text.BackColor = System.Drawing.Color.Transparent
        Me.open_text.Cursor = System.Windows.Forms.Cursors.Default
        Me.open_text.Font = New System.Drawing.Font("Vermin Vibes", 10.0!)
        Me.open_text.ForeColor = System.Drawing.Color.White
        Me.open_text.Glow = 9
        Me.open_text.GlowColor = System.Drawing.Color.RoyalBlue
        Me.open_text.Location = New System.Drawing.Point(22, 66)
        Me.open_text.Name = "open_text"
        Me.open_text.ShadowColor = System.Drawing.Color.Black
        Me.open_text.ShadowOffset = New System.Drawing.Point(6, 6)
        Me.open_text.ShadowState = True
        Me.open_text.Size = New System.Drawing.Size(86, 30)
        Me.open_text.TabIndex = 132
        Me.open_text.Text = "Open"
        Me.open_text.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'mse_control_Keybinding_debug_BF3
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.ControlDarkDark
        Me.Controls.Add(Me.all_color)
        Me.Controls.Add(Me.lbl_clickAll)
        Me.Controls.Add(Me.lbl_debug_title_text)
        Me.Controls.Add(Me.close_key)
        Me.Controls.Add(Me.modifier_key)
        Me.Controls.Add(Me.open_key)
        Me.Controls.Add(Me.close_color)
        Me.Controls.Add(Me.modifier_color)
        Me.Controls.Add(Me.open_color)
        Me.Controls.Add(Me.close_text)
        Me.Controls.Add(Me.modifier_text)
        Me.Controls.Add(Me.open_text)
        Me.DoubleBuffered = True
        Me.Name = "mse_control_Keybinding_debug_BF3"
        Me.Size = New System.Drawing.Size(400, 200)
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents lbl_debug_title_text As mseLabel
    Friend WithEvents close_key As mse_control_keylabel
    Friend WithEvents modifier_key As mse_control_keylabel
    Friend WithEvents open_key As mse_control_keylabel
    Friend WithEvents close_color As mse_small_colorpicker
    Friend WithEvents modifier_color As mse_small_colorpicker
    Friend WithEvents open_color As mse_small_colorpicker
    Friend WithEvents close_text As mseLabel
    Friend WithEvents modifier_text As mseLabel
    Friend WithEvents open_text As mseLabel
    Friend WithEvents all_color As mse_small_colorpicker
    Friend WithEvents lbl_clickAll As mseLabel
End Class
