<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class mse_skincustom_selector
    Inherits System.Windows.Forms.UserControl

    'UserControl esegue l'override del metodo Dispose per ripulire l'elenco dei componenti.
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
        Me.SkinY_value = New DORMELIO.mseLabel()
        Me.SkinX_value = New DORMELIO.mseLabel()
        Me.BottomArrow = New DORMELIO.mse_control_arrow()
        Me.TopArrow = New DORMELIO.mse_control_arrow()
        Me.RightArrow = New DORMELIO.mse_control_arrow()
        Me.LeftArrow = New DORMELIO.mse_control_arrow()
        Me.SuspendLayout()
        '
        'SkinY_value
        '
        Me.SkinY_value.BackColor = System.Drawing.Color.Transparent
        Me.SkinY_value.Cursor = System.Windows.Forms.Cursors.Hand
        Me.SkinY_value.Font = New System.Drawing.Font("Vermin Vibes", 14.0!)
        Me.SkinY_value.ForeColor = System.Drawing.Color.White
        Me.SkinY_value.Glow = 9
        Me.SkinY_value.GlowColor = System.Drawing.Color.DarkRed
        Me.SkinY_value.Location = New System.Drawing.Point(3, 30)
        Me.SkinY_value.Name = "SkinY_value"
        Me.SkinY_value.ShadowColor = System.Drawing.Color.Black
        Me.SkinY_value.ShadowOffset = New System.Drawing.Point(3, 3)
        Me.SkinY_value.ShadowState = True
        Me.SkinY_value.Size = New System.Drawing.Size(30, 30)
        Me.SkinY_value.TabIndex = 81
        Me.SkinY_value.Text = "0"
        Me.SkinY_value.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'SkinX_value
        '
        Me.SkinX_value.BackColor = System.Drawing.Color.Transparent
        Me.SkinX_value.Cursor = System.Windows.Forms.Cursors.Hand
        Me.SkinX_value.Font = New System.Drawing.Font("Vermin Vibes", 14.0!)
        Me.SkinX_value.ForeColor = System.Drawing.Color.White
        Me.SkinX_value.Glow = 9
        Me.SkinX_value.GlowColor = System.Drawing.Color.DarkRed
        Me.SkinX_value.Location = New System.Drawing.Point(30, 3)
        Me.SkinX_value.Name = "SkinX_value"
        Me.SkinX_value.ShadowColor = System.Drawing.Color.Black
        Me.SkinX_value.ShadowOffset = New System.Drawing.Point(3, 3)
        Me.SkinX_value.ShadowState = True
        Me.SkinX_value.Size = New System.Drawing.Size(30, 30)
        Me.SkinX_value.TabIndex = 81
        Me.SkinX_value.Text = "0"
        Me.SkinX_value.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'BottomArrow
        '
        Me.BottomArrow.ArrowSound = False
        Me.BottomArrow.BackColor = System.Drawing.Color.Transparent
        Me.BottomArrow.Cursor = System.Windows.Forms.Cursors.Hand
        Me.BottomArrow.Location = New System.Drawing.Point(333, 190)
        Me.BottomArrow.Name = "BottomArrow"
        Me.BottomArrow.Opacity = 1.0!
        Me.BottomArrow.Orientation = Mse_LocalDB.mse_Orientation.bottom
        Me.BottomArrow.Size = New System.Drawing.Size(24, 24)
        Me.BottomArrow.TabIndex = 82
        '
        'TopArrow
        '
        Me.TopArrow.ArrowSound = False
        Me.TopArrow.BackColor = System.Drawing.Color.Transparent
        Me.TopArrow.Cursor = System.Windows.Forms.Cursors.Hand
        Me.TopArrow.Location = New System.Drawing.Point(333, 3)
        Me.TopArrow.Name = "TopArrow"
        Me.TopArrow.Opacity = 1.0!
        Me.TopArrow.Orientation = Mse_LocalDB.mse_Orientation.up
        Me.TopArrow.Size = New System.Drawing.Size(24, 24)
        Me.TopArrow.TabIndex = 82
        '
        'RightArrow
        '
        Me.RightArrow.ArrowSound = False
        Me.RightArrow.BackColor = System.Drawing.Color.Transparent
        Me.RightArrow.Cursor = System.Windows.Forms.Cursors.Hand
        Me.RightArrow.Location = New System.Drawing.Point(639, 92)
        Me.RightArrow.Name = "RightArrow"
        Me.RightArrow.Opacity = 1.0!
        Me.RightArrow.Orientation = Mse_LocalDB.mse_Orientation.right
        Me.RightArrow.Size = New System.Drawing.Size(24, 24)
        Me.RightArrow.TabIndex = 82
        '
        'LeftArrow
        '
        Me.LeftArrow.ArrowSound = False
        Me.LeftArrow.BackColor = System.Drawing.Color.Transparent
        Me.LeftArrow.Cursor = System.Windows.Forms.Cursors.Hand
        Me.LeftArrow.Location = New System.Drawing.Point(3, 92)
        Me.LeftArrow.Name = "LeftArrow"
        Me.LeftArrow.Opacity = 1.0!
        Me.LeftArrow.Orientation = Mse_LocalDB.mse_Orientation.left
        Me.LeftArrow.Size = New System.Drawing.Size(24, 24)
        Me.LeftArrow.TabIndex = 82
        '
        'mse_skincustom_selector
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.ControlDarkDark
        Me.Controls.Add(Me.BottomArrow)
        Me.Controls.Add(Me.TopArrow)
        Me.Controls.Add(Me.RightArrow)
        Me.Controls.Add(Me.LeftArrow)
        Me.Controls.Add(Me.SkinY_value)
        Me.Controls.Add(Me.SkinX_value)
        Me.DoubleBuffered = True
        Me.Name = "mse_skincustom_selector"
        Me.Size = New System.Drawing.Size(666, 217)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents SkinX_value As mseLabel
    Friend WithEvents LeftArrow As mse_control_arrow
    Friend WithEvents RightArrow As mse_control_arrow
    Friend WithEvents TopArrow As mse_control_arrow
    Friend WithEvents BottomArrow As mse_control_arrow
    Friend WithEvents SkinY_value As mseLabel
End Class
