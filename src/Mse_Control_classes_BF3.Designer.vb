<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class mse_control_classes_BF3
    Inherits System.Windows.Forms.UserControl

    'UserControl remplace la méthode Dispose pour nettoyer la liste des composants.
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

    'Requise par le Concepteur Windows Form
    Private components As System.ComponentModel.IContainer

    'REMARQUE : la procédure suivante est requise par le Concepteur Windows Form
    'Elle peut être modifiée à l'aide du Concepteur Windows Form.  
    'Ne la modifiez pas à l'aide de l'éditeur de code.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.lblSniper = New Dormelio.mseLabel()
        Me.lblSupport = New Dormelio.mseLabel()
        Me.lblEngineer = New Dormelio.mseLabel()
        Me.lblAssault = New Dormelio.mseLabel()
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
        Me.lblSniper.Location = New System.Drawing.Point(67, 158)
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
        Me.lblSupport.Location = New System.Drawing.Point(67, 114)
        Me.lblSupport.Name = "lblSupport"
        Me.lblSupport.ShadowColor = System.Drawing.Color.Black
        Me.lblSupport.ShadowOffset = New System.Drawing.Point(6, 6)
        Me.lblSupport.ShadowState = True
        Me.lblSupport.Size = New System.Drawing.Size(93, 27)
        Me.lblSupport.TabIndex = 110
        Me.lblSupport.Text = "Support"
        '
        'lblEngineer
        '
        Me.lblEngineer.BackColor = System.Drawing.Color.Transparent
        Me.lblEngineer.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblEngineer.Font = New System.Drawing.Font("Vermin Vibes", 10.0!)
        Me.lblEngineer.ForeColor = System.Drawing.Color.White
        Me.lblEngineer.Glow = 9
        Me.lblEngineer.GlowColor = System.Drawing.Color.LightSteelBlue
        Me.lblEngineer.Location = New System.Drawing.Point(67, 70)
        Me.lblEngineer.Name = "lblEngineer"
        Me.lblEngineer.ShadowColor = System.Drawing.Color.Black
        Me.lblEngineer.ShadowOffset = New System.Drawing.Point(6, 6)
        Me.lblEngineer.ShadowState = True
        Me.lblEngineer.Size = New System.Drawing.Size(93, 27)
        Me.lblEngineer.TabIndex = 111
        Me.lblEngineer.Text = "Engineer"
        '
        'lblAssault
        '
        Me.lblAssault.BackColor = System.Drawing.Color.Transparent
        Me.lblAssault.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblAssault.Font = New System.Drawing.Font("Vermin Vibes", 12.0!)
        Me.lblAssault.ForeColor = System.Drawing.Color.White
        Me.lblAssault.Glow = 9
        Me.lblAssault.GlowColor = System.Drawing.Color.DarkRed
        Me.lblAssault.Location = New System.Drawing.Point(67, 26)
        Me.lblAssault.Name = "lblAssault"
        Me.lblAssault.ShadowColor = System.Drawing.Color.Black
        Me.lblAssault.ShadowOffset = New System.Drawing.Point(6, 6)
        Me.lblAssault.ShadowState = True
        Me.lblAssault.Size = New System.Drawing.Size(93, 27)
        Me.lblAssault.TabIndex = 112
        Me.lblAssault.Text = "Assault"
        '
        'mse_control_classes_BF3
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.ControlDarkDark
        Me.Controls.Add(Me.lblSniper)
        Me.Controls.Add(Me.lblSupport)
        Me.Controls.Add(Me.lblEngineer)
        Me.Controls.Add(Me.lblAssault)
        Me.DoubleBuffered = True
        Me.Name = "mse_control_classes_BF3"
        Me.Size = New System.Drawing.Size(185, 230)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents lblSniper As mseLabel
    Friend WithEvents lblSupport As mseLabel
    Friend WithEvents lblEngineer As mseLabel
    Friend WithEvents lblAssault As mseLabel
End Class
