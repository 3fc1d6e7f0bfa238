<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class mse_submain_KeyBinding_BF3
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

    'Requise par le Concepteur Windows Form
    Private components As System.ComponentModel.IContainer

    'REMARQUE : la procédure suivante est requise par le Concepteur Windows Form
    'Elle peut être modifiée à l'aide du Concepteur Windows Form.  
    'Ne la modifiez pas à l'aide de l'éditeur de code.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.TimerAnimationAction = New System.Windows.Forms.Timer(Me.components)
        Me.button_save = New DORMELIO.mseLabel()
        Me.Mse_control_Keybinding_wasd1 = New DORMELIO.mse_control_Keybinding_wasd_BF3()
        Me.Mse_control_Keybinding_debug1 = New DORMELIO.mse_control_Keybinding_debug_BF3()
        Me.Mse_control_Keybinding_action1 = New DORMELIO.mse_control_Keybinding_action_BF3()
        Me.TimerAnimationWasd = New System.Windows.Forms.Timer(Me.components)
        Me.TimerAnimationDebug = New System.Windows.Forms.Timer(Me.components)
        Me.SuspendLayout()
        '
        'TimerAnimationAction
        '
        '
        'button_save
        '
        Me.button_save.BackColor = System.Drawing.Color.Transparent
        Me.button_save.Cursor = System.Windows.Forms.Cursors.Hand
        Me.button_save.Font = New System.Drawing.Font("Vermin Vibes", 18.0!)
        Me.button_save.ForeColor = System.Drawing.Color.White
        Me.button_save.Glow = 12
        Me.button_save.GlowColor = System.Drawing.Color.DarkRed
        Me.button_save.Location = New System.Drawing.Point(855, 17)
        Me.button_save.Name = "button_save"
        Me.button_save.ShadowColor = System.Drawing.Color.Black
        Me.button_save.ShadowOffset = New System.Drawing.Point(6, 6)
        Me.button_save.ShadowState = True
        Me.button_save.Size = New System.Drawing.Size(78, 44)
        Me.button_save.TabIndex = 133
        Me.button_save.Text = "SAVE"
        Me.button_save.Visible = False
        '
        'Mse_control_Keybinding_wasd1
        '
        Me.Mse_control_Keybinding_wasd1.BackColor = System.Drawing.Color.Transparent
        Me.Mse_control_Keybinding_wasd1.Location = New System.Drawing.Point(502, 73)
        Me.Mse_control_Keybinding_wasd1.Name = "Mse_control_Keybinding_wasd1"
        Me.Mse_control_Keybinding_wasd1.Size = New System.Drawing.Size(400, 200)
        Me.Mse_control_Keybinding_wasd1.TabIndex = 132
        '
        'Mse_control_Keybinding_debug1
        '
        Me.Mse_control_Keybinding_debug1.BackColor = System.Drawing.Color.Transparent
        Me.Mse_control_Keybinding_debug1.Location = New System.Drawing.Point(502, 301)
        Me.Mse_control_Keybinding_debug1.Name = "Mse_control_Keybinding_debug1"
        Me.Mse_control_Keybinding_debug1.Size = New System.Drawing.Size(400, 200)
        Me.Mse_control_Keybinding_debug1.TabIndex = 131
        '
        'Mse_control_Keybinding_action1
        '
        Me.Mse_control_Keybinding_action1.BackColor = System.Drawing.Color.Transparent
        Me.Mse_control_Keybinding_action1.Location = New System.Drawing.Point(48, 8)
        Me.Mse_control_Keybinding_action1.Name = "Mse_control_Keybinding_action1"
        Me.Mse_control_Keybinding_action1.Size = New System.Drawing.Size(425, 522)
        Me.Mse_control_Keybinding_action1.TabIndex = 130
        '
        'TimerAnimationWasd
        '
        '
        'TimerAnimationDebug
        '
        '
        'mse_submain_KeyBinding_BF3
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.ControlDarkDark
        Me.Controls.Add(Me.button_save)
        Me.Controls.Add(Me.Mse_control_Keybinding_wasd1)
        Me.Controls.Add(Me.Mse_control_Keybinding_debug1)
        Me.Controls.Add(Me.Mse_control_Keybinding_action1)
        Me.DoubleBuffered = True
        Me.Name = "mse_submain_KeyBinding_BF3"
        Me.Size = New System.Drawing.Size(950, 540)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Mse_control_Keybinding_action1 As DORMELIO.mse_control_Keybinding_action_BF3
    Friend WithEvents Mse_control_Keybinding_debug1 As DORMELIO.mse_control_Keybinding_debug_BF3
    Friend WithEvents Mse_control_Keybinding_wasd1 As DORMELIO.mse_control_Keybinding_wasd_BF3
    Friend WithEvents button_save As DORMELIO.mseLabel
    Friend WithEvents TimerAnimationAction As System.Windows.Forms.Timer
    Friend WithEvents TimerAnimationWasd As System.Windows.Forms.Timer
    Friend WithEvents TimerAnimationDebug As System.Windows.Forms.Timer
End Class
