<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class mse_control_Autoburst1_BF1
    Inherits System.Windows.Forms.UserControl

    'Das Formular überschreibt den Löschvorgang, um die Komponentenliste zu bereinigen.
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

    'Wird vom Windows Form-Designer benötigt.
    Private components As System.ComponentModel.IContainer

    'Hinweis: Die folgende Prozedur ist für den Windows Form-Designer erforderlich.
    'Das Bearbeiten ist mit dem Windows Form-Designer möglich.  
    'Das Bearbeiten mit dem Code-Editor ist nicht möglich.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.stop_value = New DORMELIO.mse_small_numeric_Horizontal()
        Me.MseLabel1 = New DORMELIO.mseLabel()
        Me.down_value = New DORMELIO.mse_small_numeric_Horizontal()
        Me.up_value = New DORMELIO.mse_small_numeric_Horizontal()
        Me.smoothlevel_value = New DORMELIO.mse_small_numeric_Horizontal()
        Me.y_value = New DORMELIO.mse_small_numeric_Horizontal()
        Me.x_value = New DORMELIO.mse_small_numeric_Horizontal()
        Me.lbl_autoburst_title = New DORMELIO.mseLabel()
        Me.lbl_down = New DORMELIO.mseLabel()
        Me.lbl_up = New DORMELIO.mseLabel()
        Me.lbl_smoothlevel = New DORMELIO.mseLabel()
        Me.lbl_y = New DORMELIO.mseLabel()
        Me.lbl_x = New DORMELIO.mseLabel()
        Me.SuspendLayout()
        '
        'stop_value
        '
        Me.stop_value.BackColor = System.Drawing.Color.Transparent
        Me.stop_value.Location = New System.Drawing.Point(84, 195)
        Me.stop_value.maxSize = 1000
        Me.stop_value.minSize = 1
        Me.stop_value.Name = "stop_value"
        Me.stop_value.numericValue = 100
        Me.stop_value.Size = New System.Drawing.Size(100, 28)
        Me.stop_value.TabIndex = 201
        '
        'MseLabel1
        '
        Me.MseLabel1.BackColor = System.Drawing.Color.Transparent
        Me.MseLabel1.Cursor = System.Windows.Forms.Cursors.Default
        Me.MseLabel1.Font = New System.Drawing.Font("Vermin Vibes", 10.0!)
        Me.MseLabel1.ForeColor = System.Drawing.Color.White
        Me.MseLabel1.Glow = 9
        Me.MseLabel1.GlowColor = System.Drawing.Color.RoyalBlue
        Me.MseLabel1.Location = New System.Drawing.Point(23, 195)
        Me.MseLabel1.Name = "MseLabel1"
        Me.MseLabel1.ShadowColor = System.Drawing.Color.Black
        Me.MseLabel1.ShadowOffset = New System.Drawing.Point(6, 6)
        Me.MseLabel1.ShadowState = True
        Me.MseLabel1.Size = New System.Drawing.Size(54, 28)
        Me.MseLabel1.TabIndex = 202
        Me.MseLabel1.Text = "Stop"
        '
        'down_value
        '
        Me.down_value.BackColor = System.Drawing.Color.Transparent
        Me.down_value.Location = New System.Drawing.Point(84, 163)
        Me.down_value.maxSize = 9999
        Me.down_value.minSize = 10
        Me.down_value.Name = "down_value"
        Me.down_value.numericValue = 100
        Me.down_value.Size = New System.Drawing.Size(100, 28)
        Me.down_value.TabIndex = 190
        '
        'up_value
        '
        Me.up_value.BackColor = System.Drawing.Color.Transparent
        Me.up_value.Location = New System.Drawing.Point(84, 135)
        Me.up_value.maxSize = 9999
        Me.up_value.minSize = 10
        Me.up_value.Name = "up_value"
        Me.up_value.numericValue = 100
        Me.up_value.Size = New System.Drawing.Size(100, 28)
        Me.up_value.TabIndex = 191
        '
        'smoothlevel_value
        '
        Me.smoothlevel_value.BackColor = System.Drawing.Color.Transparent
        Me.smoothlevel_value.Location = New System.Drawing.Point(84, 99)
        Me.smoothlevel_value.maxSize = 10
        Me.smoothlevel_value.minSize = 1
        Me.smoothlevel_value.Name = "smoothlevel_value"
        Me.smoothlevel_value.numericValue = 1
        Me.smoothlevel_value.Size = New System.Drawing.Size(100, 28)
        Me.smoothlevel_value.TabIndex = 192
        '
        'y_value
        '
        Me.y_value.BackColor = System.Drawing.Color.Transparent
        Me.y_value.Location = New System.Drawing.Point(84, 67)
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
        Me.x_value.Location = New System.Drawing.Point(84, 35)
        Me.x_value.maxSize = 100
        Me.x_value.minSize = -100
        Me.x_value.Name = "x_value"
        Me.x_value.numericValue = 0
        Me.x_value.Size = New System.Drawing.Size(100, 28)
        Me.x_value.TabIndex = 194
        '
        'lbl_autoburst_title
        '
        Me.lbl_autoburst_title.BackColor = System.Drawing.Color.Transparent
        Me.lbl_autoburst_title.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl_autoburst_title.Font = New System.Drawing.Font("Vermin Vibes", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_autoburst_title.ForeColor = System.Drawing.Color.White
        Me.lbl_autoburst_title.Glow = 6
        Me.lbl_autoburst_title.GlowColor = System.Drawing.Color.Gold
        Me.lbl_autoburst_title.Location = New System.Drawing.Point(38, 10)
        Me.lbl_autoburst_title.Name = "lbl_autoburst_title"
        Me.lbl_autoburst_title.ShadowColor = System.Drawing.Color.Black
        Me.lbl_autoburst_title.ShadowOffset = New System.Drawing.Point(6, 6)
        Me.lbl_autoburst_title.ShadowState = True
        Me.lbl_autoburst_title.Size = New System.Drawing.Size(108, 25)
        Me.lbl_autoburst_title.TabIndex = 200
        Me.lbl_autoburst_title.Text = "Autoburst 1"
        Me.lbl_autoburst_title.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl_down
        '
        Me.lbl_down.BackColor = System.Drawing.Color.Transparent
        Me.lbl_down.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lbl_down.Font = New System.Drawing.Font("Vermin Vibes", 10.0!)
        Me.lbl_down.ForeColor = System.Drawing.Color.White
        Me.lbl_down.Glow = 9
        Me.lbl_down.GlowColor = System.Drawing.Color.RoyalBlue
        Me.lbl_down.Location = New System.Drawing.Point(23, 163)
        Me.lbl_down.Name = "lbl_down"
        Me.lbl_down.ShadowColor = System.Drawing.Color.Black
        Me.lbl_down.ShadowOffset = New System.Drawing.Point(6, 6)
        Me.lbl_down.ShadowState = True
        Me.lbl_down.Size = New System.Drawing.Size(54, 28)
        Me.lbl_down.TabIndex = 195
        Me.lbl_down.Text = "Down"
        '
        'lbl_up
        '
        Me.lbl_up.BackColor = System.Drawing.Color.Transparent
        Me.lbl_up.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lbl_up.Font = New System.Drawing.Font("Vermin Vibes", 10.0!)
        Me.lbl_up.ForeColor = System.Drawing.Color.White
        Me.lbl_up.Glow = 9
        Me.lbl_up.GlowColor = System.Drawing.Color.RoyalBlue
        Me.lbl_up.Location = New System.Drawing.Point(24, 135)
        Me.lbl_up.Name = "lbl_up"
        Me.lbl_up.ShadowColor = System.Drawing.Color.Black
        Me.lbl_up.ShadowOffset = New System.Drawing.Point(6, 6)
        Me.lbl_up.ShadowState = True
        Me.lbl_up.Size = New System.Drawing.Size(54, 28)
        Me.lbl_up.TabIndex = 196
        Me.lbl_up.Text = "Up"
        '
        'lbl_smoothlevel
        '
        Me.lbl_smoothlevel.BackColor = System.Drawing.Color.Transparent
        Me.lbl_smoothlevel.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl_smoothlevel.Font = New System.Drawing.Font("Vermin Vibes", 10.0!)
        Me.lbl_smoothlevel.ForeColor = System.Drawing.Color.White
        Me.lbl_smoothlevel.Glow = 9
        Me.lbl_smoothlevel.GlowColor = System.Drawing.Color.RoyalBlue
        Me.lbl_smoothlevel.Location = New System.Drawing.Point(23, 99)
        Me.lbl_smoothlevel.Name = "lbl_smoothlevel"
        Me.lbl_smoothlevel.ShadowColor = System.Drawing.Color.Black
        Me.lbl_smoothlevel.ShadowOffset = New System.Drawing.Point(4, 4)
        Me.lbl_smoothlevel.ShadowState = True
        Me.lbl_smoothlevel.Size = New System.Drawing.Size(54, 30)
        Me.lbl_smoothlevel.TabIndex = 197
        Me.lbl_smoothlevel.Text = "Smooth Level"
        '
        'lbl_y
        '
        Me.lbl_y.BackColor = System.Drawing.Color.Transparent
        Me.lbl_y.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lbl_y.Font = New System.Drawing.Font("Vermin Vibes", 10.0!)
        Me.lbl_y.ForeColor = System.Drawing.Color.White
        Me.lbl_y.Glow = 9
        Me.lbl_y.GlowColor = System.Drawing.Color.RoyalBlue
        Me.lbl_y.Location = New System.Drawing.Point(24, 67)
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
        Me.lbl_x.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lbl_x.Font = New System.Drawing.Font("Vermin Vibes", 10.0!)
        Me.lbl_x.ForeColor = System.Drawing.Color.White
        Me.lbl_x.Glow = 9
        Me.lbl_x.GlowColor = System.Drawing.Color.RoyalBlue
        Me.lbl_x.Location = New System.Drawing.Point(24, 35)
        Me.lbl_x.Name = "lbl_x"
        Me.lbl_x.ShadowColor = System.Drawing.Color.Black
        Me.lbl_x.ShadowOffset = New System.Drawing.Point(6, 6)
        Me.lbl_x.ShadowState = True
        Me.lbl_x.Size = New System.Drawing.Size(54, 28)
        Me.lbl_x.TabIndex = 199
        Me.lbl_x.Text = "x"
        '
        'mse_control_Autoburst1_BF1
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.ControlDarkDark
        Me.Controls.Add(Me.stop_value)
        Me.Controls.Add(Me.MseLabel1)
        Me.Controls.Add(Me.down_value)
        Me.Controls.Add(Me.up_value)
        Me.Controls.Add(Me.smoothlevel_value)
        Me.Controls.Add(Me.y_value)
        Me.Controls.Add(Me.x_value)
        Me.Controls.Add(Me.lbl_autoburst_title)
        Me.Controls.Add(Me.lbl_down)
        Me.Controls.Add(Me.lbl_up)
        Me.Controls.Add(Me.lbl_smoothlevel)
        Me.Controls.Add(Me.lbl_y)
        Me.Controls.Add(Me.lbl_x)
        Me.DoubleBuffered = True
        Me.Name = "mse_control_Autoburst1_BF1"
        Me.Size = New System.Drawing.Size(200, 240)
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents down_value As mse_small_numeric_Horizontal
    Friend WithEvents up_value As mse_small_numeric_Horizontal
    Friend WithEvents smoothlevel_value As mse_small_numeric_Horizontal
    Friend WithEvents y_value As mse_small_numeric_Horizontal
    Friend WithEvents x_value As mse_small_numeric_Horizontal
    Friend WithEvents lbl_autoburst_title As mseLabel
    Friend WithEvents lbl_down As mseLabel
    Friend WithEvents lbl_up As mseLabel
    Friend WithEvents lbl_smoothlevel As mseLabel
    Friend WithEvents lbl_y As mseLabel
    Friend WithEvents lbl_x As mseLabel
    Friend WithEvents stop_value As mse_small_numeric_Horizontal
    Friend WithEvents MseLabel1 As mseLabel
End Class
