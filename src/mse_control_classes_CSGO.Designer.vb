<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class mse_control_classes_CSGO
    Inherits System.Windows.Forms.UserControl

    'UserControl überschreibt den Löschvorgang, um die Komponentenliste zu bereinigen.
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
        Me.lblEliteCavalry = New DORMELIO.mseLabel()
        Me.lblTankerPilot = New DORMELIO.mseLabel()
        Me.lblSniper = New DORMELIO.mseLabel()
        Me.lblSupport = New DORMELIO.mseLabel()
        Me.lblMedic = New DORMELIO.mseLabel()
        Me.lblAssault = New DORMELIO.mseLabel()
        Me.SuspendLayout
        '
        'lblEliteCavalry
        '
        Me.lblEliteCavalry.BackColor = System.Drawing.Color.Transparent
        Me.lblEliteCavalry.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblEliteCavalry.Font = New System.Drawing.Font("Vermin Vibes", 10!)
        Me.lblEliteCavalry.ForeColor = System.Drawing.Color.White
        Me.lblEliteCavalry.Glow = 9
        Me.lblEliteCavalry.GlowColor = System.Drawing.Color.LightSteelBlue
        Me.lblEliteCavalry.Location = New System.Drawing.Point(67, 185)
        Me.lblEliteCavalry.Name = "lblEliteCavalry"
        Me.lblEliteCavalry.ShadowColor = System.Drawing.Color.Black
        Me.lblEliteCavalry.ShadowOffset = New System.Drawing.Point(6, 6)
        Me.lblEliteCavalry.ShadowState = true
        Me.lblEliteCavalry.Size = New System.Drawing.Size(93, 27)
        Me.lblEliteCavalry.TabIndex = 107
        Me.lblEliteCavalry.Text = "Counter"
        '
        'lblTankerPilot
        '
        Me.lblTankerPilot.BackColor = System.Drawing.Color.Transparent
        Me.lblTankerPilot.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblTankerPilot.Font = New System.Drawing.Font("Vermin Vibes", 10!)
        Me.lblTankerPilot.ForeColor = System.Drawing.Color.White
        Me.lblTankerPilot.Glow = 9
        Me.lblTankerPilot.GlowColor = System.Drawing.Color.LightSteelBlue
        Me.lblTankerPilot.Location = New System.Drawing.Point(67, 150)
        Me.lblTankerPilot.Name = "lblTankerPilot"
        Me.lblTankerPilot.ShadowColor = System.Drawing.Color.Black
        Me.lblTankerPilot.ShadowOffset = New System.Drawing.Point(6, 6)
        Me.lblTankerPilot.ShadowState = true
        Me.lblTankerPilot.Size = New System.Drawing.Size(93, 27)
        Me.lblTankerPilot.TabIndex = 108
        Me.lblTankerPilot.Text = "Counter"
        '
        'lblSniper
        '
        Me.lblSniper.BackColor = System.Drawing.Color.Transparent
        Me.lblSniper.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblSniper.Font = New System.Drawing.Font("Vermin Vibes", 10!)
        Me.lblSniper.ForeColor = System.Drawing.Color.White
        Me.lblSniper.Glow = 9
        Me.lblSniper.GlowColor = System.Drawing.Color.LightSteelBlue
        Me.lblSniper.Location = New System.Drawing.Point(67, 115)
        Me.lblSniper.Name = "lblSniper"
        Me.lblSniper.ShadowColor = System.Drawing.Color.Black
        Me.lblSniper.ShadowOffset = New System.Drawing.Point(6, 6)
        Me.lblSniper.ShadowState = true
        Me.lblSniper.Size = New System.Drawing.Size(93, 27)
        Me.lblSniper.TabIndex = 109
        Me.lblSniper.Text = "Counter"
        '
        'lblSupport
        '
        Me.lblSupport.BackColor = System.Drawing.Color.Transparent
        Me.lblSupport.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblSupport.Font = New System.Drawing.Font("Vermin Vibes", 10!)
        Me.lblSupport.ForeColor = System.Drawing.Color.White
        Me.lblSupport.Glow = 9
        Me.lblSupport.GlowColor = System.Drawing.Color.LightSteelBlue
        Me.lblSupport.Location = New System.Drawing.Point(67, 80)
        Me.lblSupport.Name = "lblSupport"
        Me.lblSupport.ShadowColor = System.Drawing.Color.Black
        Me.lblSupport.ShadowOffset = New System.Drawing.Point(6, 6)
        Me.lblSupport.ShadowState = true
        Me.lblSupport.Size = New System.Drawing.Size(93, 27)
        Me.lblSupport.TabIndex = 110
        Me.lblSupport.Text = "Terrorist"
        '
        'lblMedic
        '
        Me.lblMedic.BackColor = System.Drawing.Color.Transparent
        Me.lblMedic.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblMedic.Font = New System.Drawing.Font("Vermin Vibes", 10!)
        Me.lblMedic.ForeColor = System.Drawing.Color.White
        Me.lblMedic.Glow = 9
        Me.lblMedic.GlowColor = System.Drawing.Color.LightSteelBlue
        Me.lblMedic.Location = New System.Drawing.Point(67, 45)
        Me.lblMedic.Name = "lblMedic"
        Me.lblMedic.ShadowColor = System.Drawing.Color.Black
        Me.lblMedic.ShadowOffset = New System.Drawing.Point(6, 6)
        Me.lblMedic.ShadowState = true
        Me.lblMedic.Size = New System.Drawing.Size(93, 27)
        Me.lblMedic.TabIndex = 111
        Me.lblMedic.Text = "Terrorist"
        '
        'lblAssault
        '
        Me.lblAssault.BackColor = System.Drawing.Color.Transparent
        Me.lblAssault.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblAssault.Font = New System.Drawing.Font("Vermin Vibes", 12!)
        Me.lblAssault.ForeColor = System.Drawing.Color.White
        Me.lblAssault.Glow = 9
        Me.lblAssault.GlowColor = System.Drawing.Color.DarkRed
        Me.lblAssault.Location = New System.Drawing.Point(67, 10)
        Me.lblAssault.Name = "lblAssault"
        Me.lblAssault.ShadowColor = System.Drawing.Color.Black
        Me.lblAssault.ShadowOffset = New System.Drawing.Point(6, 6)
        Me.lblAssault.ShadowState = true
        Me.lblAssault.Size = New System.Drawing.Size(93, 27)
        Me.lblAssault.TabIndex = 112
        Me.lblAssault.Text = "Terrorist"
        '
        'mse_control_classes_CSGO
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6!, 13!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.ControlDarkDark
        Me.Controls.Add(Me.lblEliteCavalry)
        Me.Controls.Add(Me.lblTankerPilot)
        Me.Controls.Add(Me.lblSniper)
        Me.Controls.Add(Me.lblSupport)
        Me.Controls.Add(Me.lblMedic)
        Me.Controls.Add(Me.lblAssault)
        Me.DoubleBuffered = true
        Me.Name = "mse_control_classes_CSGO"
        Me.Size = New System.Drawing.Size(185, 230)
        Me.ResumeLayout(false)

End Sub
    Friend WithEvents lblEliteCavalry As mseLabel
    Friend WithEvents lblTankerPilot As mseLabel
    Friend WithEvents lblSniper As mseLabel
    Friend WithEvents lblSupport As mseLabel
    Friend WithEvents lblMedic As mseLabel
    Friend WithEvents lblAssault As mseLabel
End Class
