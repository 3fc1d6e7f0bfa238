<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class mse_main_menuOptions
    Inherits System.Windows.Forms.UserControl

    'UserControl sovrascrive il metodo Dispose per pulire l'elenco dei componenti.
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
    'Non modificarla utilizzando l'editor del codice.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.TimerAnimationLight = New System.Windows.Forms.Timer(Me.components)
        Me.mnuGeneraloption = New DORMELIO.mseLabel()
        Me.mnuDisplay = New DORMELIO.mseLabel()
        Me.picHighLightMenu = New System.Windows.Forms.PictureBox()
        Me.mnuSkins = New DORMELIO.mseLabel()
        Me.mnuLive = New DORMELIO.mseLabel()
        CType(Me.picHighLightMenu, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'mnuGeneraloption
        '
        Me.mnuGeneraloption.BackColor = System.Drawing.Color.Transparent
        Me.mnuGeneraloption.Cursor = System.Windows.Forms.Cursors.Hand
        Me.mnuGeneraloption.Font = New System.Drawing.Font("Vermin Vibes", 14.0!)
        Me.mnuGeneraloption.ForeColor = System.Drawing.Color.White
        Me.mnuGeneraloption.Glow = 9
        Me.mnuGeneraloption.GlowColor = System.Drawing.Color.Red
        Me.mnuGeneraloption.Location = New System.Drawing.Point(54, 6)
        Me.mnuGeneraloption.Name = "mnuGeneraloption"
        Me.mnuGeneraloption.ShadowColor = System.Drawing.Color.Black
        Me.mnuGeneraloption.ShadowOffset = New System.Drawing.Point(6, 6)
        Me.mnuGeneraloption.ShadowState = True
        Me.mnuGeneraloption.Size = New System.Drawing.Size(96, 30)
        Me.mnuGeneraloption.TabIndex = 53
        Me.mnuGeneraloption.Text = "General"
        '
        'mnuDisplay
        '
        Me.mnuDisplay.BackColor = System.Drawing.Color.Transparent
        Me.mnuDisplay.Cursor = System.Windows.Forms.Cursors.Hand
        Me.mnuDisplay.Font = New System.Drawing.Font("Vermin Vibes", 12.0!)
        Me.mnuDisplay.ForeColor = System.Drawing.Color.White
        Me.mnuDisplay.Glow = 9
        Me.mnuDisplay.GlowColor = System.Drawing.Color.RoyalBlue
        Me.mnuDisplay.Location = New System.Drawing.Point(270, 6)
        Me.mnuDisplay.Name = "mnuDisplay"
        Me.mnuDisplay.ShadowColor = System.Drawing.Color.Black
        Me.mnuDisplay.ShadowOffset = New System.Drawing.Point(6, 6)
        Me.mnuDisplay.ShadowState = True
        Me.mnuDisplay.Size = New System.Drawing.Size(91, 30)
        Me.mnuDisplay.TabIndex = 57
        Me.mnuDisplay.Text = "Display"
        '
        'picHighLightMenu
        '
        Me.picHighLightMenu.BackColor = System.Drawing.Color.Transparent
        Me.picHighLightMenu.Location = New System.Drawing.Point(54, 36)
        Me.picHighLightMenu.Name = "picHighLightMenu"
        Me.picHighLightMenu.Size = New System.Drawing.Size(96, 5)
        Me.picHighLightMenu.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.picHighLightMenu.TabIndex = 52
        Me.picHighLightMenu.TabStop = False
        '
        'mnuSkins
        '
        Me.mnuSkins.BackColor = System.Drawing.Color.Transparent
        Me.mnuSkins.Cursor = System.Windows.Forms.Cursors.Hand
        Me.mnuSkins.Font = New System.Drawing.Font("Vermin Vibes", 12.0!)
        Me.mnuSkins.ForeColor = System.Drawing.Color.White
        Me.mnuSkins.Glow = 9
        Me.mnuSkins.GlowColor = System.Drawing.Color.RoyalBlue
        Me.mnuSkins.Location = New System.Drawing.Point(670, 7)
        Me.mnuSkins.Name = "mnuSkins"
        Me.mnuSkins.ShadowColor = System.Drawing.Color.Black
        Me.mnuSkins.ShadowOffset = New System.Drawing.Point(6, 6)
        Me.mnuSkins.ShadowState = True
        Me.mnuSkins.Size = New System.Drawing.Size(69, 30)
        Me.mnuSkins.TabIndex = 57
        Me.mnuSkins.Text = "Skins"
        '
        'mnuLive
        '
        Me.mnuLive.BackColor = System.Drawing.Color.Transparent
        Me.mnuLive.Cursor = System.Windows.Forms.Cursors.Hand
        Me.mnuLive.Font = New System.Drawing.Font("Vermin Vibes", 12.0!)
        Me.mnuLive.ForeColor = System.Drawing.Color.White
        Me.mnuLive.Glow = 9
        Me.mnuLive.GlowColor = System.Drawing.Color.RoyalBlue
        Me.mnuLive.Location = New System.Drawing.Point(481, 6)
        Me.mnuLive.Name = "mnuLive"
        Me.mnuLive.ShadowColor = System.Drawing.Color.Black
        Me.mnuLive.ShadowOffset = New System.Drawing.Point(6, 6)
        Me.mnuLive.ShadowState = True
        Me.mnuLive.Size = New System.Drawing.Size(69, 30)
        Me.mnuLive.TabIndex = 57
        Me.mnuLive.Text = "Live !"
        '
        'mse_main_menuOptions
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.ControlDarkDark
        Me.Controls.Add(Me.mnuGeneraloption)
        Me.Controls.Add(Me.mnuLive)
        Me.Controls.Add(Me.mnuSkins)
        Me.Controls.Add(Me.mnuDisplay)
        Me.Controls.Add(Me.picHighLightMenu)
        Me.DoubleBuffered = True
        Me.Name = "mse_main_menuOptions"
        Me.Size = New System.Drawing.Size(968, 45)
        CType(Me.picHighLightMenu, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents mnuGeneraloption As DORMELIO.mseLabel
    Friend WithEvents mnuDisplay As DORMELIO.mseLabel
    Friend WithEvents picHighLightMenu As System.Windows.Forms.PictureBox
    Friend WithEvents TimerAnimationLight As System.Windows.Forms.Timer
    Friend WithEvents mnuSkins As DORMELIO.mseLabel
    Friend WithEvents mnuLive As DORMELIO.mseLabel
End Class
