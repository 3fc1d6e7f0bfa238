<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class mse_main_database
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
        Me.mse_golive_container = New System.Windows.Forms.Panel()
        Me.TimerAnimationGoLive = New System.Windows.Forms.Timer(Me.components)
        Me.LiveArrow = New DORMELIO.mse_control_arrow()
        Me.SuspendLayout()
        '
        'mse_golive_container
        '
        Me.mse_golive_container.Location = New System.Drawing.Point(851, 402)
        Me.mse_golive_container.Name = "mse_golive_container"
        Me.mse_golive_container.Size = New System.Drawing.Size(80, 100)
        Me.mse_golive_container.TabIndex = 0
        '
        'LiveArrow
        '
        Me.LiveArrow.ArrowSound = False
        Me.LiveArrow.BackColor = System.Drawing.Color.Transparent
        Me.LiveArrow.Cursor = System.Windows.Forms.Cursors.Hand
        Me.LiveArrow.Location = New System.Drawing.Point(875, 502)
        Me.LiveArrow.Name = "LiveArrow"
        Me.LiveArrow.Opacity = 1.0!
        Me.LiveArrow.Orientation = Mse_LocalDB.mse_Orientation.system_Horizon
        Me.LiveArrow.Size = New System.Drawing.Size(32, 32)
        Me.LiveArrow.TabIndex = 14
        '
        'mse_main_database
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.ControlDarkDark
        Me.Controls.Add(Me.LiveArrow)
        Me.Controls.Add(Me.mse_golive_container)
        Me.DoubleBuffered = True
        Me.Name = "mse_main_database"
        Me.Size = New System.Drawing.Size(950, 540)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents mse_golive_container As Panel
    Friend WithEvents TimerAnimationGoLive As Timer
    Friend WithEvents LiveArrow As mse_control_arrow
End Class
