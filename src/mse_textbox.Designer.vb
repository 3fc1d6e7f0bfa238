<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class mse_textbox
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
        Me.txtControl = New System.Windows.Forms.TextBox()
        Me.TimerAnimationChange = New System.Windows.Forms.Timer(Me.components)
        Me.lblInfoMin = New DORMELIO.mseLabel()
        Me.btnCancel = New DORMELIO.mseLabel()
        Me.btnAction = New DORMELIO.mseLabel()
        Me.SuspendLayout()
        '
        'txtControl
        '
        Me.txtControl.BackColor = System.Drawing.Color.Black
        Me.txtControl.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtControl.Font = New System.Drawing.Font("Vermin Vibes", 12.0!)
        Me.txtControl.ForeColor = System.Drawing.Color.Teal
        Me.txtControl.Location = New System.Drawing.Point(3, 5)
        Me.txtControl.MaxLength = 10
        Me.txtControl.Name = "txtControl"
        Me.txtControl.Size = New System.Drawing.Size(124, 16)
        Me.txtControl.TabIndex = 0
        Me.txtControl.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'lblInfoMin
        '
        Me.lblInfoMin.BackColor = System.Drawing.Color.Transparent
        Me.lblInfoMin.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblInfoMin.Font = New System.Drawing.Font("Vermin Vibes", 8.0!)
        Me.lblInfoMin.ForeColor = System.Drawing.Color.White
        Me.lblInfoMin.Glow = 9
        Me.lblInfoMin.GlowColor = System.Drawing.Color.DarkRed
        Me.lblInfoMin.Location = New System.Drawing.Point(3, 27)
        Me.lblInfoMin.Name = "lblInfoMin"
        Me.lblInfoMin.ShadowColor = System.Drawing.Color.Black
        Me.lblInfoMin.ShadowOffset = New System.Drawing.Point(3, 3)
        Me.lblInfoMin.ShadowState = True
        Me.lblInfoMin.Size = New System.Drawing.Size(32, 15)
        Me.lblInfoMin.TabIndex = 75
        Me.lblInfoMin.Text = "Min 8"
        Me.lblInfoMin.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'btnCancel
        '
        Me.btnCancel.BackColor = System.Drawing.Color.Transparent
        Me.btnCancel.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnCancel.Font = New System.Drawing.Font("Vermin Vibes", 14.0!)
        Me.btnCancel.ForeColor = System.Drawing.Color.White
        Me.btnCancel.Glow = 9
        Me.btnCancel.GlowColor = System.Drawing.Color.DarkRed
        Me.btnCancel.Location = New System.Drawing.Point(136, 26)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.ShadowColor = System.Drawing.Color.Black
        Me.btnCancel.ShadowOffset = New System.Drawing.Point(6, 6)
        Me.btnCancel.ShadowState = True
        Me.btnCancel.Size = New System.Drawing.Size(79, 20)
        Me.btnCancel.TabIndex = 75
        Me.btnCancel.Text = "Cancel"
        Me.btnCancel.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'btnAction
        '
        Me.btnAction.BackColor = System.Drawing.Color.Transparent
        Me.btnAction.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnAction.Font = New System.Drawing.Font("Vermin Vibes", 14.0!)
        Me.btnAction.ForeColor = System.Drawing.Color.White
        Me.btnAction.Glow = 9
        Me.btnAction.GlowColor = System.Drawing.Color.DarkGreen
        Me.btnAction.Location = New System.Drawing.Point(136, 1)
        Me.btnAction.Name = "btnAction"
        Me.btnAction.ShadowColor = System.Drawing.Color.Black
        Me.btnAction.ShadowOffset = New System.Drawing.Point(6, 6)
        Me.btnAction.ShadowState = True
        Me.btnAction.Size = New System.Drawing.Size(79, 25)
        Me.btnAction.TabIndex = 75
        Me.btnAction.Text = "Accept"
        Me.btnAction.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'mse_textbox
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.ControlDarkDark
        Me.Controls.Add(Me.txtControl)
        Me.Controls.Add(Me.lblInfoMin)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnAction)
        Me.Name = "mse_textbox"
        Me.Size = New System.Drawing.Size(215, 50)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents txtControl As TextBox
    Friend WithEvents btnAction As mseLabel
    Friend WithEvents TimerAnimationChange As Timer
    Friend WithEvents lblInfoMin As mseLabel
    Friend WithEvents btnCancel As mseLabel
End Class
