<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class mse_control_classes_PUBG
    Inherits System.Windows.Forms.UserControl

    'UserControl esegue l'override del metodo Dispose per pulire l'elenco dei componenti.
    <System.Diagnostics.DebuggerNonUserCode()>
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
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.lblSniper = New DORMELIO.mseLabel()
        Me.lblSupport = New DORMELIO.mseLabel()
        Me.lblMedic = New DORMELIO.mseLabel()
        Me.lblAssault = New DORMELIO.mseLabel()
        Me.SuspendLayout()
        '
        'lblSniper
        '
        Me.lblSniper.BackColor = System.Drawing.Color.Transparent
        Me.lblSniper.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblSniper.Font = New System.Drawing.Font("Vermin Vibes", 10.0!)
        Me.lblSniper.ForeColor = System.Drawing.Color.White
        Me.lblSniper.Glow = 9
        Me.lblSniper.GlowColor = System.Drawing.Color.LightSteelBlue
        Me.lblSniper.Location = New System.Drawing.Point(67, 162)
        Me.lblSniper.Name = "lblSniper"
        Me.lblSniper.ShadowColor = System.Drawing.Color.Black
        Me.lblSniper.ShadowOffset = New System.Drawing.Point(6, 6)
        Me.lblSniper.ShadowState = True
        Me.lblSniper.Size = New System.Drawing.Size(93, 27)
        Me.lblSniper.TabIndex = 109
        Me.lblSniper.Text = "Multi"
        '
        'lblSupport
        '
        Me.lblSupport.BackColor = System.Drawing.Color.Transparent
        Me.lblSupport.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblSupport.Font = New System.Drawing.Font("Vermin Vibes", 10.0!)
        Me.lblSupport.ForeColor = System.Drawing.Color.White
        Me.lblSupport.Glow = 9
        Me.lblSupport.GlowColor = System.Drawing.Color.LightSteelBlue
        Me.lblSupport.Location = New System.Drawing.Point(67, 111)
        Me.lblSupport.Name = "lblSupport"
        Me.lblSupport.ShadowColor = System.Drawing.Color.Black
        Me.lblSupport.ShadowOffset = New System.Drawing.Point(6, 6)
        Me.lblSupport.ShadowState = True
        Me.lblSupport.Size = New System.Drawing.Size(93, 27)
        Me.lblSupport.TabIndex = 110
        Me.lblSupport.Text = "Mixed"
        '
        'lblMedic
        '
        Me.lblMedic.BackColor = System.Drawing.Color.Transparent
        Me.lblMedic.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblMedic.Font = New System.Drawing.Font("Vermin Vibes", 10.0!)
        Me.lblMedic.ForeColor = System.Drawing.Color.White
        Me.lblMedic.Glow = 9
        Me.lblMedic.GlowColor = System.Drawing.Color.LightSteelBlue
        Me.lblMedic.Location = New System.Drawing.Point(67, 67)
        Me.lblMedic.Name = "lblMedic"
        Me.lblMedic.ShadowColor = System.Drawing.Color.Black
        Me.lblMedic.ShadowOffset = New System.Drawing.Point(6, 6)
        Me.lblMedic.ShadowState = True
        Me.lblMedic.Size = New System.Drawing.Size(93, 27)
        Me.lblMedic.TabIndex = 111
        Me.lblMedic.Text = "Duo"
        '
        'lblAssault
        '
        Me.lblAssault.BackColor = System.Drawing.Color.Transparent
        Me.lblAssault.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblAssault.Font = New System.Drawing.Font("Vermin Vibes", 12.0!)
        Me.lblAssault.ForeColor = System.Drawing.Color.White
        Me.lblAssault.Glow = 9
        Me.lblAssault.GlowColor = System.Drawing.Color.DarkRed
        Me.lblAssault.Location = New System.Drawing.Point(67, 24)
        Me.lblAssault.Name = "lblAssault"
        Me.lblAssault.ShadowColor = System.Drawing.Color.Black
        Me.lblAssault.ShadowOffset = New System.Drawing.Point(6, 6)
        Me.lblAssault.ShadowState = True
        Me.lblAssault.Size = New System.Drawing.Size(93, 27)
        Me.lblAssault.TabIndex = 112
        Me.lblAssault.Text = "Single"
        '
        'mse_control_classes_PUBG
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.ControlDarkDark
        Me.Controls.Add(Me.lblSniper)
        Me.Controls.Add(Me.lblSupport)
        Me.Controls.Add(Me.lblMedic)
        Me.Controls.Add(Me.lblAssault)
        Me.DoubleBuffered = True
        Me.Name = "mse_control_classes_PUBG"
        Me.Size = New System.Drawing.Size(185, 230)
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents lblSniper As mseLabel
    Friend WithEvents lblSupport As mseLabel
    Friend WithEvents lblMedic As mseLabel
    Friend WithEvents lblAssault As mseLabel
End Class
