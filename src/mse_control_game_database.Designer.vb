<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class mse_control_game_database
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
        Me.mse_game_title = New mseLabel()
        Me.SuspendLayout()
        '
        'mse_game_title
        '
        Me.mse_game_title.BackColor = System.Drawing.Color.Transparent
        Me.mse_game_title.Cursor = System.Windows.Forms.Cursors.Default
        Me.mse_game_title.Font = New System.Drawing.Font("Vermin Vibes", 10.0!)
        Me.mse_game_title.ForeColor = System.Drawing.Color.White
        Me.mse_game_title.GlowColor = System.Drawing.Color.RoyalBlue
        Me.mse_game_title.Location = New System.Drawing.Point(10, 5)
        Me.mse_game_title.Name = "mse_game_title"
        Me.mse_game_title.Padding = New System.Windows.Forms.Padding(0, 3, 0, 0)
        Me.mse_game_title.ShadowColor = System.Drawing.Color.Black
        Me.mse_game_title.ShadowState = True
        Me.mse_game_title.Size = New System.Drawing.Size(106, 40)
        Me.mse_game_title.TabIndex = 11
        Me.mse_game_title.Text = "Battlefield 1"
        '
        'mse_control_game_database
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.ControlDarkDark
        Me.Controls.Add(Me.mse_game_title)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.DoubleBuffered = True
        Me.Name = "mse_control_game_database"
        Me.Size = New System.Drawing.Size(126, 260)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents mse_game_title As DORMELIO.mseLabel

End Class
