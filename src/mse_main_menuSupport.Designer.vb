<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class mse_main_menuSupport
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
        Me.picHighLightMenu = New System.Windows.Forms.PictureBox()
        Me.mnuCommunity = New DORMELIO.mseLabel()
        Me.mnuYoutube = New DORMELIO.mseLabel()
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
        Me.mnuInfo.Size = New System.Drawing.Size(140, 30)
        Me.mnuInfo.TabIndex = 53
        Me.mnuInfo.Text = "Links and Info"
        '
        'picHighLightMenu
        '
        Me.picHighLightMenu.BackColor = System.Drawing.Color.Transparent
        Me.picHighLightMenu.Location = New System.Drawing.Point(54, 36)
        Me.picHighLightMenu.Name = "picHighLightMenu"
        Me.picHighLightMenu.Size = New System.Drawing.Size(140, 5)
        Me.picHighLightMenu.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.picHighLightMenu.TabIndex = 52
        Me.picHighLightMenu.TabStop = False
        '
        'mnuCommunity
        '
        Me.mnuCommunity.BackColor = System.Drawing.Color.Transparent
        Me.mnuCommunity.Cursor = System.Windows.Forms.Cursors.Hand
        Me.mnuCommunity.Font = New System.Drawing.Font("Vermin Vibes", 12.0!)
        Me.mnuCommunity.ForeColor = System.Drawing.Color.White
        Me.mnuCommunity.Glow = 9
        Me.mnuCommunity.GlowColor = System.Drawing.Color.RoyalBlue
        Me.mnuCommunity.Location = New System.Drawing.Point(314, 7)
        Me.mnuCommunity.Name = "mnuCommunity"
        Me.mnuCommunity.ShadowColor = System.Drawing.Color.Black
        Me.mnuCommunity.ShadowOffset = New System.Drawing.Point(6, 6)
        Me.mnuCommunity.ShadowState = True
        Me.mnuCommunity.Size = New System.Drawing.Size(149, 30)
        Me.mnuCommunity.TabIndex = 58
        Me.mnuCommunity.Text = "Forum/Manuals"
        Me.mnuCommunity.Visible = False
        '
        'mnuYoutube
        '
        Me.mnuYoutube.BackColor = System.Drawing.Color.Transparent
        Me.mnuYoutube.Cursor = System.Windows.Forms.Cursors.Hand
        Me.mnuYoutube.Font = New System.Drawing.Font("Vermin Vibes", 12.0!)
        Me.mnuYoutube.ForeColor = System.Drawing.Color.White
        Me.mnuYoutube.Glow = 9
        Me.mnuYoutube.GlowColor = System.Drawing.Color.RoyalBlue
        Me.mnuYoutube.Location = New System.Drawing.Point(583, 7)
        Me.mnuYoutube.Name = "mnuYoutube"
        Me.mnuYoutube.ShadowColor = System.Drawing.Color.Black
        Me.mnuYoutube.ShadowOffset = New System.Drawing.Point(6, 6)
        Me.mnuYoutube.ShadowState = True
        Me.mnuYoutube.Size = New System.Drawing.Size(166, 30)
        Me.mnuYoutube.TabIndex = 58
        Me.mnuYoutube.Text = "Youtube Channel"
        Me.mnuYoutube.Visible = False
        '
        'mse_main_menuSupport
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.ControlDarkDark
        Me.Controls.Add(Me.mnuYoutube)
        Me.Controls.Add(Me.mnuCommunity)
        Me.Controls.Add(Me.mnuInfo)
        Me.Controls.Add(Me.picHighLightMenu)
        Me.DoubleBuffered = True
        Me.Name = "mse_main_menuSupport"
        Me.Size = New System.Drawing.Size(968, 45)
        CType(Me.picHighLightMenu, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents mnuInfo As mseLabel
    Friend WithEvents picHighLightMenu As System.Windows.Forms.PictureBox
    Friend WithEvents TimerAnimationLight As System.Windows.Forms.Timer
    Friend WithEvents mnuCommunity As DORMELIO.mseLabel
    Friend WithEvents mnuYoutube As DORMELIO.mseLabel

End Class
