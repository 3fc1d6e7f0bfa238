<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class mse_control_bursted_macro_BF4
    Inherits System.Windows.Forms.UserControl

    'UserControl reemplaza a Dispose para limpiar la lista de componentes.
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

    'Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer

    'NOTA: el Diseñador de Windows Forms necesita el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.time_value = New DORMELIO.mse_small_numeric_Horizontal()
        Me.burst_value = New DORMELIO.mse_small_numeric_Horizontal()
        Me.lbl_normal_title = New DORMELIO.mseLabel()
        Me.lbl_time = New DORMELIO.mseLabel()
        Me.lbl_Burst = New DORMELIO.mseLabel()
        Me.SuspendLayout()
        '
        'time_value
        '
        Me.time_value.BackColor = System.Drawing.Color.Transparent
        Me.time_value.Location = New System.Drawing.Point(84, 77)
        Me.time_value.maxSize = 2000
        Me.time_value.minSize = 1
        Me.time_value.Name = "time_value"
        Me.time_value.numericValue = 300
        Me.time_value.Size = New System.Drawing.Size(100, 30)
        Me.time_value.TabIndex = 201
        '
        'burst_value
        '
        Me.burst_value.BackColor = System.Drawing.Color.Transparent
        Me.burst_value.Location = New System.Drawing.Point(84, 38)
        Me.burst_value.maxSize = 1000
        Me.burst_value.minSize = 2
        Me.burst_value.Name = "burst_value"
        Me.burst_value.numericValue = 2
        Me.burst_value.Size = New System.Drawing.Size(100, 30)
        Me.burst_value.TabIndex = 202
        '
        'lbl_normal_title
        '
        Me.lbl_normal_title.BackColor = System.Drawing.Color.Transparent
        Me.lbl_normal_title.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl_normal_title.Font = New System.Drawing.Font("Vermin Vibes", 10.0!)
        Me.lbl_normal_title.ForeColor = System.Drawing.Color.White
        Me.lbl_normal_title.Glow = 6
        Me.lbl_normal_title.GlowColor = System.Drawing.Color.Gold
        Me.lbl_normal_title.Location = New System.Drawing.Point(38, 10)
        Me.lbl_normal_title.Name = "lbl_normal_title"
        Me.lbl_normal_title.ShadowColor = System.Drawing.Color.Black
        Me.lbl_normal_title.ShadowOffset = New System.Drawing.Point(6, 6)
        Me.lbl_normal_title.ShadowState = True
        Me.lbl_normal_title.Size = New System.Drawing.Size(146, 25)
        Me.lbl_normal_title.TabIndex = 205
        Me.lbl_normal_title.Text = "Normal - Bursted"
        Me.lbl_normal_title.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl_time
        '
        Me.lbl_time.BackColor = System.Drawing.Color.Transparent
        Me.lbl_time.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl_time.Font = New System.Drawing.Font("Vermin Vibes", 10.0!)
        Me.lbl_time.ForeColor = System.Drawing.Color.White
        Me.lbl_time.Glow = 9
        Me.lbl_time.GlowColor = System.Drawing.Color.RoyalBlue
        Me.lbl_time.Location = New System.Drawing.Point(23, 77)
        Me.lbl_time.Name = "lbl_time"
        Me.lbl_time.ShadowColor = System.Drawing.Color.Black
        Me.lbl_time.ShadowOffset = New System.Drawing.Point(6, 6)
        Me.lbl_time.ShadowState = True
        Me.lbl_time.Size = New System.Drawing.Size(54, 30)
        Me.lbl_time.TabIndex = 203
        Me.lbl_time.Text = "Timing"
        '
        'lbl_Burst
        '
        Me.lbl_Burst.BackColor = System.Drawing.Color.Transparent
        Me.lbl_Burst.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl_Burst.Font = New System.Drawing.Font("Vermin Vibes", 10.0!)
        Me.lbl_Burst.ForeColor = System.Drawing.Color.White
        Me.lbl_Burst.Glow = 9
        Me.lbl_Burst.GlowColor = System.Drawing.Color.RoyalBlue
        Me.lbl_Burst.Location = New System.Drawing.Point(23, 38)
        Me.lbl_Burst.Name = "lbl_Burst"
        Me.lbl_Burst.ShadowColor = System.Drawing.Color.Black
        Me.lbl_Burst.ShadowOffset = New System.Drawing.Point(6, 6)
        Me.lbl_Burst.ShadowState = True
        Me.lbl_Burst.Size = New System.Drawing.Size(54, 30)
        Me.lbl_Burst.TabIndex = 204
        Me.lbl_Burst.Text = "Burst"
        '
        'mse_control_bursted_macro_BF4
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.ControlDarkDark
        Me.Controls.Add(Me.time_value)
        Me.Controls.Add(Me.burst_value)
        Me.Controls.Add(Me.lbl_normal_title)
        Me.Controls.Add(Me.lbl_time)
        Me.Controls.Add(Me.lbl_Burst)
        Me.DoubleBuffered = True
        Me.Name = "mse_control_bursted_macro_BF4"
        Me.Size = New System.Drawing.Size(200, 130)
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents time_value As DORMELIO.mse_small_numeric_Horizontal
    Friend WithEvents burst_value As DORMELIO.mse_small_numeric_Horizontal
    Friend WithEvents lbl_normal_title As DORMELIO.mseLabel
    Friend WithEvents lbl_time As DORMELIO.mseLabel
    Friend WithEvents lbl_Burst As DORMELIO.mseLabel
End Class
