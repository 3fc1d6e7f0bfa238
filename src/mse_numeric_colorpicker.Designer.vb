<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class mse_numeric_colorpicker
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
        Me.TimerAnimationCount = New System.Windows.Forms.Timer(Me.components)
        Me.RightArrow = New DORMELIO.mse_control_arrow()
        Me.LeftArrow = New DORMELIO.mse_control_arrow()
        Me.numeric_value = New DORMELIO.mseLabel()
        Me.SuspendLayout()
        '
        'RightArrow
        '
        Me.RightArrow.ArrowSound = True
        Me.RightArrow.BackColor = System.Drawing.Color.Transparent
        Me.RightArrow.Cursor = System.Windows.Forms.Cursors.Hand
        Me.RightArrow.Location = New System.Drawing.Point(81, 8)
        Me.RightArrow.Name = "RightArrow"
        Me.RightArrow.Opacity = 1.0!
        Me.RightArrow.Orientation = Mse_LocalDB.mse_Orientation.right
        Me.RightArrow.Size = New System.Drawing.Size(24, 24)
        Me.RightArrow.TabIndex = 82
        '
        'LeftArrow
        '
        Me.LeftArrow.ArrowSound = True
        Me.LeftArrow.BackColor = System.Drawing.Color.Transparent
        Me.LeftArrow.Cursor = System.Windows.Forms.Cursors.Hand
        Me.LeftArrow.Location = New System.Drawing.Point(3, 8)
        Me.LeftArrow.Name = "LeftArrow"
        Me.LeftArrow.Opacity = 1.0!
        Me.LeftArrow.Orientation = Mse_LocalDB.mse_Orientation.left
        Me.LeftArrow.Size = New System.Drawing.Size(24, 24)
        Me.LeftArrow.TabIndex = 82
        '
        'numeric_value
        '
        Me.numeric_value.BackColor = System.Drawing.Color.Transparent
        Me.numeric_value.Cursor = System.Windows.Forms.Cursors.Hand
        Me.numeric_value.Font = New System.Drawing.Font("Vermin Vibes", 14.0!)
        Me.numeric_value.ForeColor = System.Drawing.Color.White
        Me.numeric_value.Glow = 9
        Me.numeric_value.GlowColor = System.Drawing.Color.DarkRed
        Me.numeric_value.Location = New System.Drawing.Point(27, 5)
        Me.numeric_value.Name = "numeric_value"
        Me.numeric_value.ShadowColor = System.Drawing.Color.Black
        Me.numeric_value.ShadowOffset = New System.Drawing.Point(4, 4)
        Me.numeric_value.ShadowState = True
        Me.numeric_value.Size = New System.Drawing.Size(54, 30)
        Me.numeric_value.TabIndex = 81
        Me.numeric_value.Text = "0"
        '
        'mse_numeric_colorpicker
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.ControlDarkDark
        Me.Controls.Add(Me.RightArrow)
        Me.Controls.Add(Me.LeftArrow)
        Me.Controls.Add(Me.numeric_value)
        Me.DoubleBuffered = True
        Me.Name = "mse_numeric_colorpicker"
        Me.Size = New System.Drawing.Size(145, 40)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents numeric_value As DORMELIO.mseLabel
    Friend WithEvents LeftArrow As DORMELIO.mse_control_arrow
    Friend WithEvents RightArrow As DORMELIO.mse_control_arrow
    Friend WithEvents TimerAnimationCount As System.Windows.Forms.Timer

End Class
