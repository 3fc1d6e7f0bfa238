<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class mse_submain_Options_BF1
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
        Me.TimerAnimationOneStart = New System.Windows.Forms.Timer(Me.components)
        Me.TimerAnimationAutoSpot = New System.Windows.Forms.Timer(Me.components)
        Me.TimerAnimationTurn = New System.Windows.Forms.Timer(Me.components)
        Me.TimerAnimationRevive = New System.Windows.Forms.Timer(Me.components)
        Me.Mse_control_UserOptions_BF11 = New DORMELIO.mse_control_UserOptions_BF1()
        Me.button_save = New DORMELIO.mseLabel()
        Me.Mse_control_AutoSpot_BF11 = New DORMELIO.mse_control_AutoSpot_BF1()
        Me.Mse_control_AutoTurn_BF11 = New DORMELIO.mse_control_AutoTurn_BF1()
        Me.Mse_control_Revive_BF11 = New DORMELIO.mse_control_Revive_BF1()
        Me.SuspendLayout()
        '
        'Mse_control_UserOptions_BF11
        '
        Me.Mse_control_UserOptions_BF11.BackColor = System.Drawing.Color.Transparent
        Me.Mse_control_UserOptions_BF11.Location = New System.Drawing.Point(5, 3)
        Me.Mse_control_UserOptions_BF11.Name = "Mse_control_UserOptions_BF11"
        Me.Mse_control_UserOptions_BF11.Size = New System.Drawing.Size(425, 250)
        Me.Mse_control_UserOptions_BF11.TabIndex = 135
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
        'Mse_control_AutoSpot_BF11
        '
        Me.Mse_control_AutoSpot_BF11.BackColor = System.Drawing.Color.Transparent
        Me.Mse_control_AutoSpot_BF11.Location = New System.Drawing.Point(522, 3)
        Me.Mse_control_AutoSpot_BF11.Name = "Mse_control_AutoSpot_BF11"
        Me.Mse_control_AutoSpot_BF11.Size = New System.Drawing.Size(425, 250)
        Me.Mse_control_AutoSpot_BF11.TabIndex = 136
        '
        'Mse_control_AutoTurn_BF11
        '
        Me.Mse_control_AutoTurn_BF11.BackColor = System.Drawing.Color.Transparent
        Me.Mse_control_AutoTurn_BF11.Location = New System.Drawing.Point(5, 287)
        Me.Mse_control_AutoTurn_BF11.Name = "Mse_control_AutoTurn_BF11"
        Me.Mse_control_AutoTurn_BF11.Size = New System.Drawing.Size(425, 250)
        Me.Mse_control_AutoTurn_BF11.TabIndex = 137
        '
        'Mse_control_Revive_BF11
        '
        Me.Mse_control_Revive_BF11.BackColor = System.Drawing.Color.Transparent
        Me.Mse_control_Revive_BF11.Location = New System.Drawing.Point(522, 287)
        Me.Mse_control_Revive_BF11.Name = "Mse_control_Revive_BF11"
        Me.Mse_control_Revive_BF11.Size = New System.Drawing.Size(425, 250)
        Me.Mse_control_Revive_BF11.TabIndex = 138
        '
        'mse_submain_Options_BF1
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.ControlDarkDark
        Me.Controls.Add(Me.Mse_control_Revive_BF11)
        Me.Controls.Add(Me.Mse_control_AutoTurn_BF11)
        Me.Controls.Add(Me.Mse_control_AutoSpot_BF11)
        Me.Controls.Add(Me.Mse_control_UserOptions_BF11)
        Me.Controls.Add(Me.button_save)
        Me.DoubleBuffered = True
        Me.Name = "mse_submain_Options_BF1"
        Me.Size = New System.Drawing.Size(950, 540)
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents TimerAnimationOneStart As Timer
    Friend WithEvents TimerAnimationAutoSpot As Timer
    Friend WithEvents TimerAnimationTurn As Timer
    Friend WithEvents TimerAnimationRevive As Timer
    Friend WithEvents button_save As mseLabel
    Friend WithEvents Mse_control_UserOptions_BF11 As mse_control_UserOptions_BF1
    Friend WithEvents Mse_control_AutoSpot_BF11 As mse_control_AutoSpot_BF1
    Friend WithEvents Mse_control_AutoTurn_BF11 As mse_control_AutoTurn_BF1
    Friend WithEvents Mse_control_Revive_BF11 As mse_control_Revive_BF1
End Class
