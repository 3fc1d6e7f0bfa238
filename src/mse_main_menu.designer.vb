<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class mse_main_menu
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
        Me.picHighLightMenu = New System.Windows.Forms.PictureBox()
        Me.TimerAnimationLight = New System.Windows.Forms.Timer(Me.components)
        Me.mnuDatabase = New DORMELIO.mseLabel()
        Me.mnuSubscription = New DORMELIO.mseLabel()
        Me.mnuSupport = New DORMELIO.mseLabel()
        Me.mnuDevices = New DORMELIO.mseLabel()
        Me.mnuOptions = New DORMELIO.mseLabel()
        CType(Me.picHighLightMenu, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'picHighLightMenu
        '
        Me.picHighLightMenu.BackColor = System.Drawing.Color.Transparent
        Me.picHighLightMenu.Location = New System.Drawing.Point(31, 37)
        Me.picHighLightMenu.Name = "picHighLightMenu"
        Me.picHighLightMenu.Size = New System.Drawing.Size(193, 5)
        Me.picHighLightMenu.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.picHighLightMenu.TabIndex = 52
        Me.picHighLightMenu.TabStop = False
        '
        'TimerAnimationLight
        '
        '
        'mnuDatabase
        '
        Me.mnuDatabase.BackColor = System.Drawing.Color.Transparent
        Me.mnuDatabase.Cursor = System.Windows.Forms.Cursors.Hand
        Me.mnuDatabase.Font = New System.Drawing.Font("Vermin Vibes", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.mnuDatabase.ForeColor = System.Drawing.Color.White
        Me.mnuDatabase.Glow = 9
        Me.mnuDatabase.GlowColor = System.Drawing.Color.Red
        Me.mnuDatabase.Location = New System.Drawing.Point(31, 5)
        Me.mnuDatabase.Name = "mnuDatabase"
        Me.mnuDatabase.ShadowColor = System.Drawing.Color.Black
        Me.mnuDatabase.ShadowOffset = New System.Drawing.Point(6, 6)
        Me.mnuDatabase.ShadowState = True
        Me.mnuDatabase.Size = New System.Drawing.Size(193, 32)
        Me.mnuDatabase.TabIndex = 53
        Me.mnuDatabase.Text = "Macro Database"
        '
        'mnuSubscription
        '
        Me.mnuSubscription.BackColor = System.Drawing.Color.Transparent
        Me.mnuSubscription.Cursor = System.Windows.Forms.Cursors.Hand
        Me.mnuSubscription.Font = New System.Drawing.Font("Vermin Vibes", 14.25!)
        Me.mnuSubscription.ForeColor = System.Drawing.Color.White
        Me.mnuSubscription.Glow = 9
        Me.mnuSubscription.GlowColor = System.Drawing.Color.RoyalBlue
        Me.mnuSubscription.Location = New System.Drawing.Point(766, 5)
        Me.mnuSubscription.Name = "mnuSubscription"
        Me.mnuSubscription.ShadowColor = System.Drawing.Color.Black
        Me.mnuSubscription.ShadowOffset = New System.Drawing.Point(6, 6)
        Me.mnuSubscription.ShadowState = True
        Me.mnuSubscription.Size = New System.Drawing.Size(158, 32)
        Me.mnuSubscription.TabIndex = 54
        Me.mnuSubscription.Text = "Subscription"
        '
        'mnuSupport
        '
        Me.mnuSupport.BackColor = System.Drawing.Color.Transparent
        Me.mnuSupport.Cursor = System.Windows.Forms.Cursors.Hand
        Me.mnuSupport.Font = New System.Drawing.Font("Vermin Vibes", 14.25!)
        Me.mnuSupport.ForeColor = System.Drawing.Color.White
        Me.mnuSupport.Glow = 9
        Me.mnuSupport.GlowColor = System.Drawing.Color.RoyalBlue
        Me.mnuSupport.Location = New System.Drawing.Point(594, 5)
        Me.mnuSupport.Name = "mnuSupport"
        Me.mnuSupport.ShadowColor = System.Drawing.Color.Black
        Me.mnuSupport.ShadowOffset = New System.Drawing.Point(6, 6)
        Me.mnuSupport.ShadowState = True
        Me.mnuSupport.Size = New System.Drawing.Size(116, 32)
        Me.mnuSupport.TabIndex = 55
        Me.mnuSupport.Text = "Support"
        '
        'mnuDevices
        '
        Me.mnuDevices.BackColor = System.Drawing.Color.Transparent
        Me.mnuDevices.Cursor = System.Windows.Forms.Cursors.Hand
        Me.mnuDevices.Font = New System.Drawing.Font("Vermin Vibes", 14.25!)
        Me.mnuDevices.ForeColor = System.Drawing.Color.White
        Me.mnuDevices.Glow = 9
        Me.mnuDevices.GlowColor = System.Drawing.Color.RoyalBlue
        Me.mnuDevices.Location = New System.Drawing.Point(280, 5)
        Me.mnuDevices.Name = "mnuDevices"
        Me.mnuDevices.ShadowColor = System.Drawing.Color.Black
        Me.mnuDevices.ShadowOffset = New System.Drawing.Point(6, 6)
        Me.mnuDevices.ShadowState = True
        Me.mnuDevices.Size = New System.Drawing.Size(103, 32)
        Me.mnuDevices.TabIndex = 57
        Me.mnuDevices.Text = "Devices"
        '
        'mnuOptions
        '
        Me.mnuOptions.BackColor = System.Drawing.Color.Transparent
        Me.mnuOptions.Cursor = System.Windows.Forms.Cursors.Hand
        Me.mnuOptions.Font = New System.Drawing.Font("Vermin Vibes", 14.25!)
        Me.mnuOptions.ForeColor = System.Drawing.Color.White
        Me.mnuOptions.Glow = 9
        Me.mnuOptions.GlowColor = System.Drawing.Color.RoyalBlue
        Me.mnuOptions.Location = New System.Drawing.Point(439, 5)
        Me.mnuOptions.Name = "mnuOptions"
        Me.mnuOptions.ShadowColor = System.Drawing.Color.Black
        Me.mnuOptions.ShadowOffset = New System.Drawing.Point(6, 6)
        Me.mnuOptions.ShadowState = True
        Me.mnuOptions.Size = New System.Drawing.Size(99, 32)
        Me.mnuOptions.TabIndex = 56
        Me.mnuOptions.Text = "Options"
        '
        'mse_main_menu
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.ControlDarkDark
        Me.Controls.Add(Me.mnuDatabase)
        Me.Controls.Add(Me.mnuSubscription)
        Me.Controls.Add(Me.mnuSupport)
        Me.Controls.Add(Me.mnuDevices)
        Me.Controls.Add(Me.mnuOptions)
        Me.Controls.Add(Me.picHighLightMenu)
        Me.DoubleBuffered = True
        Me.Name = "mse_main_menu"
        Me.Size = New System.Drawing.Size(968, 55)
        CType(Me.picHighLightMenu, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents mnuDatabase As mseLabel
    Friend WithEvents mnuSubscription As mseLabel
    Friend WithEvents mnuSupport As mseLabel
    Friend WithEvents mnuDevices As mseLabel
    Friend WithEvents mnuOptions As mseLabel
    Friend WithEvents picHighLightMenu As System.Windows.Forms.PictureBox
    Friend WithEvents TimerAnimationLight As Timer
End Class
