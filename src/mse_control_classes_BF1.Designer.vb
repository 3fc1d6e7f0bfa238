<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class mse_control_classes_BF1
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
        Me.lblEliteCavalry = New Global.DORMELIO.mseLabel()
        Me.lblTankerPilot = New Global.DORMELIO.mseLabel()
        Me.lblSniper = New Global.DORMELIO.mseLabel()
        Me.lblSupport = New Global.DORMELIO.mseLabel()
        Me.lblMedic = New Global.DORMELIO.mseLabel()
        Me.lblAssault = New Global.DORMELIO.mseLabel()
        Me.SuspendLayout()
        '
        'lblEliteCavalry
        '
        Me.lblEliteCavalry.BackColor = System.Drawing.Color.Transparent
        Me.lblEliteCavalry.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblEliteCavalry.Font = New System.Drawing.Font("Vermin Vibes", 10.0!)
        Me.lblEliteCavalry.ForeColor = System.Drawing.Color.White
        Me.lblEliteCavalry.Glow = 9
        Me.lblEliteCavalry.GlowColor = System.Drawing.Color.LightSteelBlue
        Me.lblEliteCavalry.Location = New System.Drawing.Point(67, 170)
        Me.lblEliteCavalry.Name = "lblEliteCavalry"
        Me.lblEliteCavalry.ShadowColor = System.Drawing.Color.Black
        Me.lblEliteCavalry.ShadowOffset = New System.Drawing.Point(6, 6)
        Me.lblEliteCavalry.ShadowState = True
        Me.lblEliteCavalry.Size = New System.Drawing.Size(93, 37)
        Me.lblEliteCavalry.TabIndex = 107
        Me.lblEliteCavalry.Text = "Elite Class" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Cavalry"
        '
        'lblTankerPilot
        '
        Me.lblTankerPilot.BackColor = System.Drawing.Color.Transparent
        Me.lblTankerPilot.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblTankerPilot.Font = New System.Drawing.Font("Vermin Vibes", 10.0!)
        Me.lblTankerPilot.ForeColor = System.Drawing.Color.White
        Me.lblTankerPilot.Glow = 9
        Me.lblTankerPilot.GlowColor = System.Drawing.Color.LightSteelBlue
        Me.lblTankerPilot.Location = New System.Drawing.Point(67, 132)
        Me.lblTankerPilot.Name = "lblTankerPilot"
        Me.lblTankerPilot.ShadowColor = System.Drawing.Color.Black
        Me.lblTankerPilot.ShadowOffset = New System.Drawing.Point(6, 6)
        Me.lblTankerPilot.ShadowState = True
        Me.lblTankerPilot.Size = New System.Drawing.Size(93, 37)
        Me.lblTankerPilot.TabIndex = 108
        Me.lblTankerPilot.Text = "Tanker" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Pilot"
        '
        'lblSniper
        '
        Me.lblSniper.BackColor = System.Drawing.Color.Transparent
        Me.lblSniper.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblSniper.Font = New System.Drawing.Font("Vermin Vibes", 10.0!)
        Me.lblSniper.ForeColor = System.Drawing.Color.White
        Me.lblSniper.Glow = 9
        Me.lblSniper.GlowColor = System.Drawing.Color.LightSteelBlue
        Me.lblSniper.Location = New System.Drawing.Point(67, 104)
        Me.lblSniper.Name = "lblSniper"
        Me.lblSniper.ShadowColor = System.Drawing.Color.Black
        Me.lblSniper.ShadowOffset = New System.Drawing.Point(6, 6)
        Me.lblSniper.ShadowState = True
        Me.lblSniper.Size = New System.Drawing.Size(93, 27)
        Me.lblSniper.TabIndex = 109
        Me.lblSniper.Text = "Sniper"
        '
        'lblSupport
        '
        Me.lblSupport.BackColor = System.Drawing.Color.Transparent
        Me.lblSupport.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblSupport.Font = New System.Drawing.Font("Vermin Vibes", 10.0!)
        Me.lblSupport.ForeColor = System.Drawing.Color.White
        Me.lblSupport.Glow = 9
        Me.lblSupport.GlowColor = System.Drawing.Color.LightSteelBlue
        Me.lblSupport.Location = New System.Drawing.Point(67, 76)
        Me.lblSupport.Name = "lblSupport"
        Me.lblSupport.ShadowColor = System.Drawing.Color.Black
        Me.lblSupport.ShadowOffset = New System.Drawing.Point(6, 6)
        Me.lblSupport.ShadowState = True
        Me.lblSupport.Size = New System.Drawing.Size(93, 27)
        Me.lblSupport.TabIndex = 110
        Me.lblSupport.Text = "Support"
        '
        'lblMedic
        '
        Me.lblMedic.BackColor = System.Drawing.Color.Transparent
        Me.lblMedic.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblMedic.Font = New System.Drawing.Font("Vermin Vibes", 10.0!)
        Me.lblMedic.ForeColor = System.Drawing.Color.White
        Me.lblMedic.Glow = 9
        Me.lblMedic.GlowColor = System.Drawing.Color.LightSteelBlue
        Me.lblMedic.Location = New System.Drawing.Point(67, 48)
        Me.lblMedic.Name = "lblMedic"
        Me.lblMedic.ShadowColor = System.Drawing.Color.Black
        Me.lblMedic.ShadowOffset = New System.Drawing.Point(6, 6)
        Me.lblMedic.ShadowState = True
        Me.lblMedic.Size = New System.Drawing.Size(93, 27)
        Me.lblMedic.TabIndex = 111
        Me.lblMedic.Text = "Medic"
        '
        'lblAssault
        '
        Me.lblAssault.BackColor = System.Drawing.Color.Transparent
        Me.lblAssault.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblAssault.Font = New System.Drawing.Font("Vermin Vibes", 12.0!)
        Me.lblAssault.ForeColor = System.Drawing.Color.White
        Me.lblAssault.Glow = 9
        Me.lblAssault.GlowColor = System.Drawing.Color.DarkRed
        Me.lblAssault.Location = New System.Drawing.Point(67, 20)
        Me.lblAssault.Name = "lblAssault"
        Me.lblAssault.ShadowColor = System.Drawing.Color.Black
        Me.lblAssault.ShadowOffset = New System.Drawing.Point(6, 6)
        Me.lblAssault.ShadowState = True
        Me.lblAssault.Size = New System.Drawing.Size(93, 27)
        Me.lblAssault.TabIndex = 112
        Me.lblAssault.Text = "Assault"
        '
        'mse_control_classes
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.ControlDarkDark
        Me.Controls.Add(Me.lblEliteCavalry)
        Me.Controls.Add(Me.lblTankerPilot)
        Me.Controls.Add(Me.lblSniper)
        Me.Controls.Add(Me.lblSupport)
        Me.Controls.Add(Me.lblMedic)
        Me.Controls.Add(Me.lblAssault)
        Me.DoubleBuffered = True
        Me.Name = "mse_control_classes"
        Me.Size = New System.Drawing.Size(185, 230)
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents lblEliteCavalry As mseLabel
    Friend WithEvents lblTankerPilot As mseLabel
    Friend WithEvents lblSniper As mseLabel
    Friend WithEvents lblSupport As mseLabel
    Friend WithEvents lblMedic As mseLabel
    Friend WithEvents lblAssault As mseLabel

End Class
