<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class mse_control_AimMode_macro_BF3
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
        Me.y_value = New DORMELIO.mse_small_numeric_Horizontal()
        Me.x_value = New DORMELIO.mse_small_numeric_Horizontal()
        Me.lbl_aimmode_title = New DORMELIO.mseLabel()
        Me.lbl_y = New DORMELIO.mseLabel()
        Me.lbl_x = New DORMELIO.mseLabel()
        Me.lbl_autoreload_title = New DORMELIO.mseLabel()
        Me.lbl_reload = New DORMELIO.mseLabel()
        Me.reload_value = New DORMELIO.mse_small_numeric_Horizontal()
        Me.lbl_AimMode_isenabled_value = New DORMELIO.mseLabel()
        Me.lbl_AimMode_isenabled = New DORMELIO.mseLabel()
        Me.SuspendLayout()
        '
        'y_value
        '
        Me.y_value.BackColor = System.Drawing.Color.Transparent
        Me.y_value.Location = New System.Drawing.Point(84, 64)
        Me.y_value.maxSize = 100
        Me.y_value.minSize = -100
        Me.y_value.Name = "y_value"
        Me.y_value.numericValue = 0
        Me.y_value.Size = New System.Drawing.Size(100, 28)
        Me.y_value.TabIndex = 193
        '
        'x_value
        '
        Me.x_value.BackColor = System.Drawing.Color.Transparent
        Me.x_value.Location = New System.Drawing.Point(84, 32)
        Me.x_value.maxSize = 100
        Me.x_value.minSize = -100
        Me.x_value.Name = "x_value"
        Me.x_value.numericValue = 0
        Me.x_value.Size = New System.Drawing.Size(100, 28)
        Me.x_value.TabIndex = 194
        '
        'lbl_aimmode_title
        '
        Me.lbl_aimmode_title.BackColor = System.Drawing.Color.Transparent
        Me.lbl_aimmode_title.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl_aimmode_title.Font = New System.Drawing.Font("Vermin Vibes", 12.0!)
        Me.lbl_aimmode_title.ForeColor = System.Drawing.Color.White
        Me.lbl_aimmode_title.Glow = 6
        Me.lbl_aimmode_title.GlowColor = System.Drawing.Color.Gold
        Me.lbl_aimmode_title.Location = New System.Drawing.Point(38, 5)
        Me.lbl_aimmode_title.Name = "lbl_aimmode_title"
        Me.lbl_aimmode_title.ShadowColor = System.Drawing.Color.Black
        Me.lbl_aimmode_title.ShadowOffset = New System.Drawing.Point(6, 6)
        Me.lbl_aimmode_title.ShadowState = True
        Me.lbl_aimmode_title.Size = New System.Drawing.Size(94, 25)
        Me.lbl_aimmode_title.TabIndex = 200
        Me.lbl_aimmode_title.Text = "AimMode"
        Me.lbl_aimmode_title.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl_y
        '
        Me.lbl_y.BackColor = System.Drawing.Color.Transparent
        Me.lbl_y.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl_y.Font = New System.Drawing.Font("Vermin Vibes", 10.0!)
        Me.lbl_y.ForeColor = System.Drawing.Color.White
        Me.lbl_y.Glow = 9
        Me.lbl_y.GlowColor = System.Drawing.Color.RoyalBlue
        Me.lbl_y.Location = New System.Drawing.Point(23, 64)
        Me.lbl_y.Name = "lbl_y"
        Me.lbl_y.ShadowColor = System.Drawing.Color.Black
        Me.lbl_y.ShadowOffset = New System.Drawing.Point(6, 6)
        Me.lbl_y.ShadowState = True
        Me.lbl_y.Size = New System.Drawing.Size(54, 28)
        Me.lbl_y.TabIndex = 198
        Me.lbl_y.Text = "y"
        '
        'lbl_x
        '
        Me.lbl_x.BackColor = System.Drawing.Color.Transparent
        Me.lbl_x.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl_x.Font = New System.Drawing.Font("Vermin Vibes", 10.0!)
        Me.lbl_x.ForeColor = System.Drawing.Color.White
        Me.lbl_x.Glow = 9
        Me.lbl_x.GlowColor = System.Drawing.Color.RoyalBlue
        Me.lbl_x.Location = New System.Drawing.Point(23, 32)
        Me.lbl_x.Name = "lbl_x"
        Me.lbl_x.ShadowColor = System.Drawing.Color.Black
        Me.lbl_x.ShadowOffset = New System.Drawing.Point(6, 6)
        Me.lbl_x.ShadowState = True
        Me.lbl_x.Size = New System.Drawing.Size(54, 28)
        Me.lbl_x.TabIndex = 199
        Me.lbl_x.Text = "x"
        '
        'lbl_autoreload_title
        '
        Me.lbl_autoreload_title.BackColor = System.Drawing.Color.Transparent
        Me.lbl_autoreload_title.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl_autoreload_title.Font = New System.Drawing.Font("Vermin Vibes", 12.0!)
        Me.lbl_autoreload_title.ForeColor = System.Drawing.Color.White
        Me.lbl_autoreload_title.Glow = 6
        Me.lbl_autoreload_title.GlowColor = System.Drawing.Color.Gold
        Me.lbl_autoreload_title.Location = New System.Drawing.Point(38, 120)
        Me.lbl_autoreload_title.Name = "lbl_autoreload_title"
        Me.lbl_autoreload_title.ShadowColor = System.Drawing.Color.Black
        Me.lbl_autoreload_title.ShadowOffset = New System.Drawing.Point(6, 6)
        Me.lbl_autoreload_title.ShadowState = True
        Me.lbl_autoreload_title.Size = New System.Drawing.Size(125, 25)
        Me.lbl_autoreload_title.TabIndex = 200
        Me.lbl_autoreload_title.Text = "Autoreload"
        Me.lbl_autoreload_title.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl_reload
        '
        Me.lbl_reload.BackColor = System.Drawing.Color.Transparent
        Me.lbl_reload.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl_reload.Font = New System.Drawing.Font("Vermin Vibes", 10.0!)
        Me.lbl_reload.ForeColor = System.Drawing.Color.White
        Me.lbl_reload.Glow = 9
        Me.lbl_reload.GlowColor = System.Drawing.Color.RoyalBlue
        Me.lbl_reload.Location = New System.Drawing.Point(5, 144)
        Me.lbl_reload.Name = "lbl_reload"
        Me.lbl_reload.ShadowColor = System.Drawing.Color.Black
        Me.lbl_reload.ShadowOffset = New System.Drawing.Point(6, 6)
        Me.lbl_reload.ShadowState = True
        Me.lbl_reload.Size = New System.Drawing.Size(19, 28)
        Me.lbl_reload.TabIndex = 198
        Me.lbl_reload.Text = "reload"
        Me.lbl_reload.Visible = False
        '
        'reload_value
        '
        Me.reload_value.BackColor = System.Drawing.Color.Transparent
        Me.reload_value.Location = New System.Drawing.Point(38, 147)
        Me.reload_value.maxSize = 100
        Me.reload_value.minSize = 1
        Me.reload_value.Name = "reload_value"
        Me.reload_value.numericValue = 1
        Me.reload_value.Size = New System.Drawing.Size(100, 28)
        Me.reload_value.TabIndex = 193
        '
        'lbl_AimMode_isenabled_value
        '
        Me.lbl_AimMode_isenabled_value.BackColor = System.Drawing.Color.Transparent
        Me.lbl_AimMode_isenabled_value.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lbl_AimMode_isenabled_value.Font = New System.Drawing.Font("Vermin Vibes", 10.0!)
        Me.lbl_AimMode_isenabled_value.ForeColor = System.Drawing.Color.White
        Me.lbl_AimMode_isenabled_value.Glow = 9
        Me.lbl_AimMode_isenabled_value.GlowColor = System.Drawing.Color.DarkRed
        Me.lbl_AimMode_isenabled_value.Location = New System.Drawing.Point(99, 98)
        Me.lbl_AimMode_isenabled_value.Name = "lbl_AimMode_isenabled_value"
        Me.lbl_AimMode_isenabled_value.ShadowColor = System.Drawing.Color.Black
        Me.lbl_AimMode_isenabled_value.ShadowOffset = New System.Drawing.Point(6, 6)
        Me.lbl_AimMode_isenabled_value.ShadowState = True
        Me.lbl_AimMode_isenabled_value.Size = New System.Drawing.Size(64, 20)
        Me.lbl_AimMode_isenabled_value.TabIndex = 242
        Me.lbl_AimMode_isenabled_value.Text = "false"
        '
        'lbl_AimMode_isenabled
        '
        Me.lbl_AimMode_isenabled.BackColor = System.Drawing.Color.Transparent
        Me.lbl_AimMode_isenabled.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl_AimMode_isenabled.Font = New System.Drawing.Font("Vermin Vibes", 10.0!)
        Me.lbl_AimMode_isenabled.ForeColor = System.Drawing.Color.White
        Me.lbl_AimMode_isenabled.Glow = 9
        Me.lbl_AimMode_isenabled.GlowColor = System.Drawing.Color.RoyalBlue
        Me.lbl_AimMode_isenabled.Location = New System.Drawing.Point(23, 98)
        Me.lbl_AimMode_isenabled.Name = "lbl_AimMode_isenabled"
        Me.lbl_AimMode_isenabled.ShadowColor = System.Drawing.Color.Black
        Me.lbl_AimMode_isenabled.ShadowOffset = New System.Drawing.Point(6, 6)
        Me.lbl_AimMode_isenabled.ShadowState = True
        Me.lbl_AimMode_isenabled.Size = New System.Drawing.Size(70, 20)
        Me.lbl_AimMode_isenabled.TabIndex = 241
        Me.lbl_AimMode_isenabled.Text = "Enabled"
        '
        'mse_control_AimMode_macro_BF3
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.ControlDarkDark
        Me.Controls.Add(Me.lbl_AimMode_isenabled_value)
        Me.Controls.Add(Me.lbl_AimMode_isenabled)
        Me.Controls.Add(Me.reload_value)
        Me.Controls.Add(Me.y_value)
        Me.Controls.Add(Me.x_value)
        Me.Controls.Add(Me.lbl_autoreload_title)
        Me.Controls.Add(Me.lbl_aimmode_title)
        Me.Controls.Add(Me.lbl_reload)
        Me.Controls.Add(Me.lbl_y)
        Me.Controls.Add(Me.lbl_x)
        Me.DoubleBuffered = True
        Me.Name = "mse_control_AimMode_macro_BF3"
        Me.Size = New System.Drawing.Size(200, 190)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents y_value As DORMELIO.mse_small_numeric_Horizontal
    Friend WithEvents x_value As DORMELIO.mse_small_numeric_Horizontal
    Friend WithEvents lbl_aimmode_title As DORMELIO.mseLabel
    Friend WithEvents lbl_y As DORMELIO.mseLabel
    Friend WithEvents lbl_x As DORMELIO.mseLabel
    Friend WithEvents lbl_autoreload_title As DORMELIO.mseLabel
    Friend WithEvents lbl_reload As DORMELIO.mseLabel
    Friend WithEvents reload_value As DORMELIO.mse_small_numeric_Horizontal
    Friend WithEvents lbl_AimMode_isenabled_value As DORMELIO.mseLabel
    Friend WithEvents lbl_AimMode_isenabled As DORMELIO.mseLabel

End Class
