<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class mse_main_menuSubscription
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
        Me.components = New System.ComponentModel.Container()
        Me.TimerAnimationLight = New System.Windows.Forms.Timer(Me.components)
        Me.mnuInfo = New DORMELIO.mseLabel()
        Me.mnuClient = New DORMELIO.mseLabel()
        Me.picHighLightMenu = New System.Windows.Forms.PictureBox()
        CType(Me.picHighLightMenu, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'mnuInfo
        '
        Me.mnuInfo.BackColor = System.Drawing.Color.Transparent
        Me.mnuInfo.Cursor = System.Windows.Forms.Cursors.Hand
        Me.mnuInfo.Font = New System.Drawing.Font("Vermin Vibes", 14.0!)
        Me.mnuInfo.ForeColor = System.Drawing.Color.White
        Me.mnuInfo.Glow = 9
        Me.mnuInfo.GlowColor = System.Drawing.Color.Red
        Me.mnuInfo.Location = New System.Drawing.Point(54, 6)
        Me.mnuInfo.Name = "mnuInfo"
        Me.mnuInfo.ShadowColor = System.Drawing.Color.Black
        Me.mnuInfo.ShadowOffset = New System.Drawing.Point(6, 6)
        Me.mnuInfo.ShadowState = True
        Me.mnuInfo.Size = New System.Drawing.Size(202, 30)
        Me.mnuInfo.TabIndex = 53
        Me.mnuInfo.Text = "Subscription details"
        '
        'mnuClient
        '
        Me.mnuClient.BackColor = System.Drawing.Color.Transparent
        Me.mnuClient.Cursor = System.Windows.Forms.Cursors.Hand
        Me.mnuClient.Font = New System.Drawing.Font("Vermin Vibes", 12.0!)
        Me.mnuClient.ForeColor = System.Drawing.Color.White
        Me.mnuClient.Glow = 9
        Me.mnuClient.GlowColor = System.Drawing.Color.RoyalBlue
        Me.mnuClient.Location = New System.Drawing.Point(384, 6)
        Me.mnuClient.Name = "mnuClient"
        Me.mnuClient.ShadowColor = System.Drawing.Color.Black
        Me.mnuClient.ShadowOffset = New System.Drawing.Point(6, 6)
        Me.mnuClient.ShadowState = True
        Me.mnuClient.Size = New System.Drawing.Size(112, 30)
        Me.mnuClient.TabIndex = 57
        Me.mnuClient.Text = "Client info"
        Me.mnuClient.Visible = False
        '
        'picHighLightMenu
        '
        Me.picHighLightMenu.BackColor = System.Drawing.Color.Transparent
        Me.picHighLightMenu.Location = New System.Drawing.Point(54, 36)
        Me.picHighLightMenu.Name = "picHighLightMenu"
        Me.picHighLightMenu.Size = New System.Drawing.Size(202, 5)
        Me.picHighLightMenu.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.picHighLightMenu.TabIndex = 52
        Me.picHighLightMenu.TabStop = False
        '
        'mse_main_menuSubscription
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.ControlDarkDark
        Me.Controls.Add(Me.mnuInfo)
        Me.Controls.Add(Me.mnuClient)
        Me.Controls.Add(Me.picHighLightMenu)
        Me.DoubleBuffered = True
        Me.Name = "mse_main_menuSubscription"
        Me.Size = New System.Drawing.Size(968, 45)
        CType(Me.picHighLightMenu, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents mnuInfo As mseLabel
    Friend WithEvents mnuClient As mseLabel
    Friend WithEvents picHighLightMenu As PictureBox
    Friend WithEvents TimerAnimationLight As Timer
End Class
