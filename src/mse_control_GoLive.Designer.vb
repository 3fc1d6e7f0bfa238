<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class mse_control_GoLive
    Inherits System.Windows.Forms.UserControl

    'UserControl remplace la méthode Dispose pour nettoyer la liste des composants.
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

    'Requise par le Concepteur Windows Form
    Private components As System.ComponentModel.IContainer

    'REMARQUE : la procédure suivante est requise par le Concepteur Windows Form
    'Elle peut être modifiée à l'aide du Concepteur Windows Form.  
    'Ne la modifiez pas à l'aide de l'éditeur de code.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.TimerAnimationFade = New System.Windows.Forms.Timer(Me.components)
        Me.mse_golive_button = New DORMELIO.mseLabel()
        Me.mse_game_shortname = New DORMELIO.mseLabel()
        Me.SuspendLayout()
        '
        'TimerAnimationFade
        '
        Me.TimerAnimationFade.Interval = 30
        '
        'mse_golive_button
        '
        Me.mse_golive_button.BackColor = System.Drawing.Color.Transparent
        Me.mse_golive_button.Cursor = System.Windows.Forms.Cursors.Hand
        Me.mse_golive_button.Font = New System.Drawing.Font("Vermin Vibes", 10.0!)
        Me.mse_golive_button.ForeColor = System.Drawing.Color.White
        Me.mse_golive_button.GlowColor = System.Drawing.Color.RoyalBlue
        Me.mse_golive_button.Location = New System.Drawing.Point(0, 0)
        Me.mse_golive_button.Name = "mse_golive_button"
        Me.mse_golive_button.Padding = New System.Windows.Forms.Padding(0, 3, 0, 0)
        Me.mse_golive_button.ShadowColor = System.Drawing.Color.Black
        Me.mse_golive_button.ShadowState = True
        Me.mse_golive_button.Size = New System.Drawing.Size(80, 20)
        Me.mse_golive_button.TabIndex = 14
        Me.mse_golive_button.Text = "Go Live !"
        Me.mse_golive_button.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'mse_game_shortname
        '
        Me.mse_game_shortname.BackColor = System.Drawing.Color.Transparent
        Me.mse_game_shortname.Cursor = System.Windows.Forms.Cursors.Hand
        Me.mse_game_shortname.Font = New System.Drawing.Font("Vermin Vibes", 20.0!)
        Me.mse_game_shortname.ForeColor = System.Drawing.Color.White
        Me.mse_game_shortname.GlowColor = System.Drawing.Color.RoyalBlue
        Me.mse_game_shortname.Location = New System.Drawing.Point(0, 20)
        Me.mse_game_shortname.Name = "mse_game_shortname"
        Me.mse_game_shortname.Padding = New System.Windows.Forms.Padding(0, 3, 0, 0)
        Me.mse_game_shortname.ShadowColor = System.Drawing.Color.Black
        Me.mse_game_shortname.ShadowState = True
        Me.mse_game_shortname.Size = New System.Drawing.Size(80, 80)
        Me.mse_game_shortname.TabIndex = 12
        Me.mse_game_shortname.Text = "BF1"
        '
        'mse_control_GoLive
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.ControlDarkDark
        Me.Controls.Add(Me.mse_golive_button)
        Me.Controls.Add(Me.mse_game_shortname)
        Me.Cursor = System.Windows.Forms.Cursors.Hand
        Me.DoubleBuffered = True
        Me.Name = "mse_control_GoLive"
        Me.Size = New System.Drawing.Size(80, 100)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents TimerAnimationFade As Timer
    Friend WithEvents mse_game_shortname As DORMELIO.mseLabel
    Friend WithEvents mse_golive_button As DORMELIO.mseLabel
End Class
