<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class mse_control_keylabel
    Inherits System.Windows.Forms.UserControl

    'Form reemplaza a Dispose para limpiar la lista de componentes.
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
        Me.components = New System.ComponentModel.Container()
        Me.TimerAnimationSlide = New System.Windows.Forms.Timer(Me.components)
        Me.lbl_key = New DORMELIO.mseLabel()
        Me.lbl_Change = New DORMELIO.mseLabel()
        Me.TimerAnimationExit = New System.Windows.Forms.Timer(Me.components)
        Me.SuspendLayout()
        '
        'lbl_key
        '
        Me.lbl_key.BackColor = System.Drawing.Color.Transparent
        Me.lbl_key.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lbl_key.Font = New System.Drawing.Font("Vermin Vibes", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_key.ForeColor = System.Drawing.Color.White
        Me.lbl_key.Glow = 9
        Me.lbl_key.GlowColor = System.Drawing.Color.DarkRed
        Me.lbl_key.Location = New System.Drawing.Point(4, 2)
        Me.lbl_key.Name = "lbl_key"
        Me.lbl_key.ShadowColor = System.Drawing.Color.Black
        Me.lbl_key.ShadowOffset = New System.Drawing.Point(4, 4)
        Me.lbl_key.ShadowState = True
        Me.lbl_key.Size = New System.Drawing.Size(95, 20)
        Me.lbl_key.TabIndex = 133
        Me.lbl_key.Text = "lcontrolkey"
        '
        'lbl_Change
        '
        Me.lbl_Change.BackColor = System.Drawing.Color.Transparent
        Me.lbl_Change.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lbl_Change.Font = New System.Drawing.Font("Vermin Vibes", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_Change.ForeColor = System.Drawing.Color.White
        Me.lbl_Change.Glow = 9
        Me.lbl_Change.GlowColor = System.Drawing.Color.Olive
        Me.lbl_Change.Location = New System.Drawing.Point(105, 2)
        Me.lbl_Change.Name = "lbl_Change"
        Me.lbl_Change.ShadowColor = System.Drawing.Color.Black
        Me.lbl_Change.ShadowOffset = New System.Drawing.Point(4, 4)
        Me.lbl_Change.ShadowState = True
        Me.lbl_Change.Size = New System.Drawing.Size(42, 20)
        Me.lbl_Change.TabIndex = 133
        Me.lbl_Change.Text = "change"
        Me.lbl_Change.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'mse_control_keylabel
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.ControlDarkDark
        Me.Controls.Add(Me.lbl_key)
        Me.Controls.Add(Me.lbl_Change)
        Me.DoubleBuffered = True
        Me.Name = "mse_control_keylabel"
        Me.Size = New System.Drawing.Size(155, 28)
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents lbl_key As Global.DORMELIO.mseLabel
    Friend WithEvents lbl_Change As Global.DORMELIO.mseLabel
    Friend WithEvents TimerAnimationSlide As System.Windows.Forms.Timer
    Friend WithEvents TimerAnimationExit As System.Windows.Forms.Timer
End Class
