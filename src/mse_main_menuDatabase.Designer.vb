<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class mse_main_menuDatabase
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
        Me.components = New System.ComponentModel.Container()
        Me.picHighLightMenu = New System.Windows.Forms.PictureBox()
        Me.TimerAnimationLight = New System.Windows.Forms.Timer(Me.components)
        Me.mnuSupportedGames = New DORMELIO.mseLabel()
        Me.mnuDevices = New DORMELIO.mseLabel()
        CType(Me.picHighLightMenu, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'picHighLightMenu
        '
        Me.picHighLightMenu.BackColor = System.Drawing.Color.Transparent
        Me.picHighLightMenu.Location = New System.Drawing.Point(54, 36)
        Me.picHighLightMenu.Name = "picHighLightMenu"
        Me.picHighLightMenu.Size = New System.Drawing.Size(181, 5)
        Me.picHighLightMenu.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.picHighLightMenu.TabIndex = 52
        Me.picHighLightMenu.TabStop = False
        '
        'TimerAnimationLight
        '
        '
        'mnuSupportedGames
        '
        Me.mnuSupportedGames.BackColor = System.Drawing.Color.Transparent
        Me.mnuSupportedGames.Cursor = System.Windows.Forms.Cursors.Hand
        Me.mnuSupportedGames.Font = New System.Drawing.Font("Vermin Vibes", 14.0!)
        Me.mnuSupportedGames.ForeColor = System.Drawing.Color.White
        Me.mnuSupportedGames.Glow = 9
        Me.mnuSupportedGames.GlowColor = System.Drawing.Color.Red
        Me.mnuSupportedGames.Location = New System.Drawing.Point(54, 6)
        Me.mnuSupportedGames.Name = "mnuSupportedGames"
        Me.mnuSupportedGames.ShadowColor = System.Drawing.Color.Black
        Me.mnuSupportedGames.ShadowOffset = New System.Drawing.Point(6, 6)
        Me.mnuSupportedGames.ShadowState = True
        Me.mnuSupportedGames.Size = New System.Drawing.Size(181, 30)
        Me.mnuSupportedGames.TabIndex = 53
        Me.mnuSupportedGames.Text = "Supported Games"
        '
        'mnuDevices
        '
        Me.mnuDevices.BackColor = System.Drawing.Color.Transparent
        Me.mnuDevices.Cursor = System.Windows.Forms.Cursors.Hand
        Me.mnuDevices.Font = New System.Drawing.Font("Vermin Vibes", 12.0!)
        Me.mnuDevices.ForeColor = System.Drawing.Color.White
        Me.mnuDevices.Glow = 9
        Me.mnuDevices.GlowColor = System.Drawing.Color.RoyalBlue
        Me.mnuDevices.Location = New System.Drawing.Point(309, 6)
        Me.mnuDevices.Name = "mnuDevices"
        Me.mnuDevices.ShadowColor = System.Drawing.Color.Black
        Me.mnuDevices.ShadowOffset = New System.Drawing.Point(6, 6)
        Me.mnuDevices.ShadowState = True
        Me.mnuDevices.Size = New System.Drawing.Size(141, 30)
        Me.mnuDevices.TabIndex = 57
        Me.mnuDevices.Text = "Custom Games"
        Me.mnuDevices.Visible = False
        '
        'mse_main_menuDatabase
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.ControlDarkDark
        Me.Controls.Add(Me.mnuSupportedGames)
        Me.Controls.Add(Me.mnuDevices)
        Me.Controls.Add(Me.picHighLightMenu)
        Me.DoubleBuffered = True
        Me.Name = "mse_main_menuDatabase"
        Me.Size = New System.Drawing.Size(968, 45)
        CType(Me.picHighLightMenu, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents mnuSupportedGames As DORMELIO.mseLabel
    Friend WithEvents mnuDevices As DORMELIO.mseLabel
    Friend WithEvents picHighLightMenu As PictureBox
    Friend WithEvents TimerAnimationLight As Timer
End Class
