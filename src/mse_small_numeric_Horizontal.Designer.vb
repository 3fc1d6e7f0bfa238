<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class mse_small_numeric_Horizontal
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
        Me.RightArrow = New DORMELIO.mse_control_arrow()
        Me.LeftArrow = New DORMELIO.mse_control_arrow()
        Me.numeric_value = New DORMELIO.mseLabel()
        Me.TimerAnimationCount = New System.Windows.Forms.Timer(Me.components)
        Me.SuspendLayout()
        '
        'RightArrow
        '
        Me.RightArrow.ArrowSound = True
        Me.RightArrow.BackColor = System.Drawing.Color.Transparent
        Me.RightArrow.Cursor = System.Windows.Forms.Cursors.Hand
        Me.RightArrow.Location = New System.Drawing.Point(75, 3)
        Me.RightArrow.Name = "RightArrow"
        Me.RightArrow.Opacity = 1.0!
        Me.RightArrow.Orientation = Global.Mse_LocalDB.mse_Orientation.Right
        Me.RightArrow.Size = New System.Drawing.Size(24, 24)
        Me.RightArrow.TabIndex = 82
        '
        'LeftArrow
        '
        Me.LeftArrow.ArrowSound = True
        Me.LeftArrow.BackColor = System.Drawing.Color.Transparent
        Me.LeftArrow.Cursor = System.Windows.Forms.Cursors.Hand
        Me.LeftArrow.Location = New System.Drawing.Point(1, 3)
        Me.LeftArrow.Name = "LeftArrow"
        Me.LeftArrow.Opacity = 1.0!
        Me.LeftArrow.Orientation = Global.Mse_LocalDB.mse_Orientation.Left
        Me.LeftArrow.Size = New System.Drawing.Size(24, 24)
        Me.LeftArrow.TabIndex = 82
        '
        'numeric_value
        '
        Me.numeric_value.BackColor = System.Drawing.Color.Transparent
        Me.numeric_value.Cursor = System.Windows.Forms.Cursors.Hand
        Me.numeric_value.Font = New System.Drawing.Font("Vermin Vibes", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.numeric_value.ForeColor = System.Drawing.Color.White
        Me.numeric_value.Glow = 9
        Me.numeric_value.GlowColor = System.Drawing.Color.DarkRed
        Me.numeric_value.Location = New System.Drawing.Point(26, 5)
        Me.numeric_value.Name = "numeric_value"
        Me.numeric_value.ShadowColor = System.Drawing.Color.Black
        Me.numeric_value.ShadowOffset = New System.Drawing.Point(4, 4)
        Me.numeric_value.ShadowState = True
        Me.numeric_value.Size = New System.Drawing.Size(48, 20)
        Me.numeric_value.TabIndex = 81
        Me.numeric_value.Text = "0"
        '
        'TimerAnimationCount
        '
        '
        'mse__small_numeric_Horizontal
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.ControlDarkDark
        Me.Controls.Add(Me.RightArrow)
        Me.Controls.Add(Me.LeftArrow)
        Me.Controls.Add(Me.numeric_value)
        Me.DoubleBuffered = True
        Me.Name = "mse__small_numeric_Horizontal"
        Me.Size = New System.Drawing.Size(100, 30)
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents numeric_value As mseLabel
    Friend WithEvents LeftArrow As mse_control_arrow
    Friend WithEvents RightArrow As mse_control_arrow
    Friend WithEvents TimerAnimationCount As Timer
End Class
