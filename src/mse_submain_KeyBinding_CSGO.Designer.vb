<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class mse_submain_KeyBinding_CSGO
    Inherits System.Windows.Forms.UserControl

    'UserControl esegue l'override del metodo Dispose per pulire l'elenco dei componenti.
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

    'Richiesto da Progettazione Windows Form
    Private components As System.ComponentModel.IContainer

    'NOTA: la procedura che segue è richiesta da Progettazione Windows Form
    'Può essere modificata in Progettazione Windows Form.  
    'Non modificarla nell'editor del codice.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.TimerAnimationAction = New System.Windows.Forms.Timer(Me.components)
        Me.button_save = New DORMELIO.mseLabel()
        Me.Mse_control_Keybinding_wasd1 = New DORMELIO.mse_control_Keybinding_wasd_CSGO()
        Me.Mse_control_Keybinding_debug1 = New DORMELIO.mse_control_Keybinding_debug_CSGO()
        Me.Mse_control_Keybinding_action1 = New DORMELIO.mse_control_Keybinding_action_CSGO()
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
        'mse_submain_KeyBinding_CSGO
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.ControlDarkDark
        Me.Controls.Add(Me.button_save)
        Me.Controls.Add(Me.Mse_control_Keybinding_wasd1)
        Me.Controls.Add(Me.Mse_control_Keybinding_debug1)
        Me.Controls.Add(Me.Mse_control_Keybinding_action1)
        Me.DoubleBuffered = True
        Me.Name = "mse_submain_KeyBinding_CSGO"
        Me.Size = New System.Drawing.Size(950, 540)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Mse_control_Keybinding_action1 As DORMELIO.mse_control_Keybinding_action_CSGO
    Friend WithEvents Mse_control_Keybinding_debug1 As DORMELIO.mse_control_Keybinding_debug_CSGO
    Friend WithEvents Mse_control_Keybinding_wasd1 As DORMELIO.mse_control_Keybinding_wasd_CSGO
    Friend WithEvents button_save As DORMELIO.mseLabel
    Friend WithEvents TimerAnimationAction As System.Windows.Forms.Timer
    Friend WithEvents TimerAnimationWasd As System.Windows.Forms.Timer
    Friend WithEvents TimerAnimationDebug As System.Windows.Forms.Timer

End Class
