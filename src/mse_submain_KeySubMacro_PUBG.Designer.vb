<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class mse_submain_KeySubMacro_PUBG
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
        Me.components = New System.ComponentModel.Container()
        Me.TimerAnimationSubMacros = New System.Windows.Forms.Timer(Me.components)
        Me.TimerAnimationSki = New System.Windows.Forms.Timer(Me.components)
        Me.TimerAnimationextra = New System.Windows.Forms.Timer(Me.components)
        Me.TimerAnimationextra2 = New System.Windows.Forms.Timer(Me.components)
        Me.Mse_control_Keybinding_extra21 = New DORMELIO.mse_control_Keybinding_extra2_PUBG()
        Me.Mse_control_Keybinding_extra1 = New DORMELIO.mse_control_Keybinding_extra_PUBG()
        Me.Mse_control_Keybinding_ski1 = New DORMELIO.mse_control_Keybinding_ski_PUBG()
        Me.Mse_control_Keybinding_submacros1 = New DORMELIO.mse_control_Keybinding_submacros_PUBG()
        Me.button_save = New DORMELIO.mseLabel()
        Me.SuspendLayout()
        '
        'TimerAnimationSubMacros
        '
        '
        'TimerAnimationSki
        '
        '
        'TimerAnimationextra
        '
        '
        'TimerAnimationextra2
        '
        '
        'Mse_control_Keybinding_extra21
        '
        Me.Mse_control_Keybinding_extra21.BackColor = System.Drawing.Color.Transparent
        Me.Mse_control_Keybinding_extra21.Location = New System.Drawing.Point(478, 283)
        Me.Mse_control_Keybinding_extra21.Name = "Mse_control_Keybinding_extra21"
        Me.Mse_control_Keybinding_extra21.Size = New System.Drawing.Size(425, 250)
        Me.Mse_control_Keybinding_extra21.TabIndex = 3
        '
        'Mse_control_Keybinding_extra1
        '
        Me.Mse_control_Keybinding_extra1.BackColor = System.Drawing.Color.Transparent
        Me.Mse_control_Keybinding_extra1.Location = New System.Drawing.Point(478, 6)
        Me.Mse_control_Keybinding_extra1.Name = "Mse_control_Keybinding_extra1"
        Me.Mse_control_Keybinding_extra1.Size = New System.Drawing.Size(425, 250)
        Me.Mse_control_Keybinding_extra1.TabIndex = 2
        '
        'Mse_control_Keybinding_ski1
        '
        Me.Mse_control_Keybinding_ski1.BackColor = System.Drawing.Color.Transparent
        Me.Mse_control_Keybinding_ski1.Location = New System.Drawing.Point(47, 283)
        Me.Mse_control_Keybinding_ski1.Name = "Mse_control_Keybinding_ski1"
        Me.Mse_control_Keybinding_ski1.Size = New System.Drawing.Size(425, 250)
        Me.Mse_control_Keybinding_ski1.TabIndex = 1
        '
        'Mse_control_Keybinding_submacros1
        '
        Me.Mse_control_Keybinding_submacros1.BackColor = System.Drawing.Color.Transparent
        Me.Mse_control_Keybinding_submacros1.Location = New System.Drawing.Point(47, 6)
        Me.Mse_control_Keybinding_submacros1.Name = "Mse_control_Keybinding_submacros1"
        Me.Mse_control_Keybinding_submacros1.Size = New System.Drawing.Size(425, 250)
        Me.Mse_control_Keybinding_submacros1.TabIndex = 0
        '
        'button_save
        '
        Me.button_save.BackColor = System.Drawing.Color.Transparent
        Me.button_save.Cursor = System.Windows.Forms.Cursors.Hand
        Me.button_save.Font = New System.Drawing.Font("Vermin Vibes", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.button_save.ForeColor = System.Drawing.Color.White
        Me.button_save.Glow = 12
        Me.button_save.GlowColor = System.Drawing.Color.DarkRed
        Me.button_save.Location = New System.Drawing.Point(436, 248)
        Me.button_save.Name = "button_save"
        Me.button_save.ShadowColor = System.Drawing.Color.Black
        Me.button_save.ShadowOffset = New System.Drawing.Point(6, 6)
        Me.button_save.ShadowState = True
        Me.button_save.Size = New System.Drawing.Size(78, 39)
        Me.button_save.TabIndex = 134
        Me.button_save.Text = "save"
        Me.button_save.Visible = False
        '
        'mse_submain_KeySubMacro_PUBG
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.ControlDarkDark
        Me.Controls.Add(Me.Mse_control_Keybinding_extra21)
        Me.Controls.Add(Me.Mse_control_Keybinding_extra1)
        Me.Controls.Add(Me.Mse_control_Keybinding_ski1)
        Me.Controls.Add(Me.Mse_control_Keybinding_submacros1)
        Me.Controls.Add(Me.button_save)
        Me.DoubleBuffered = True
        Me.Name = "mse_submain_KeySubMacro_PUBG"
        Me.Size = New System.Drawing.Size(950, 540)
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents Mse_control_Keybinding_submacros1 As mse_control_Keybinding_submacros_PUBG
    Friend WithEvents Mse_control_Keybinding_ski1 As mse_control_Keybinding_ski_PUBG
    Friend WithEvents Mse_control_Keybinding_extra1 As mse_control_Keybinding_extra_PUBG
    Friend WithEvents Mse_control_Keybinding_extra21 As mse_control_Keybinding_extra2_PUBG
    Friend WithEvents TimerAnimationSubMacros As Timer
    Friend WithEvents TimerAnimationSki As Timer
    Friend WithEvents TimerAnimationextra As Timer
    Friend WithEvents TimerAnimationextra2 As Timer
    Friend WithEvents button_save As mseLabel
End Class
