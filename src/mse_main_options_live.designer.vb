<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class mse_main_options_live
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
        Me.gamesize_value = New DORMELIO.mse_numeric_Horizontal()
        Me.closedock_value = New DORMELIO.mseLabel()
        Me.startdock_value = New DORMELIO.mseLabel()
        Me.shownotify_value = New DORMELIO.mseLabel()
        Me.notifyicon_value = New DORMELIO.mseLabel()
        Me.MseLabel1 = New DORMELIO.mseLabel()
        Me.lblDockKeyBind = New DORMELIO.mseLabel()
        Me.lblShowNotify = New DORMELIO.mseLabel()
        Me.lblNotifyIcon = New DORMELIO.mseLabel()
        Me.Mse_control_device_Singlemonitor1 = New DORMELIO.mse_control_device_Singlemonitor()
        Me.dockposition_value = New DORMELIO.mseLabel()
        Me.ingameonly_value = New DORMELIO.mseLabel()
        Me.enabledock_value = New DORMELIO.mseLabel()
        Me.button_save = New DORMELIO.mseLabel()
        Me.lblDockPosition = New DORMELIO.mseLabel()
        Me.lblInGameOnly = New DORMELIO.mseLabel()
        Me.lblEnableDock = New DORMELIO.mseLabel()
        Me.lblKeyBinding = New DORMELIO.mseLabel()
        Me.lblInGameOptions = New DORMELIO.mseLabel()
        Me.MseLabel21 = New DORMELIO.mseLabel()
        Me.lblGameSize = New DORMELIO.mseLabel()
        Me.SuspendLayout()
        '
        'gamesize_value
        '
        Me.gamesize_value.BackColor = System.Drawing.Color.Transparent
        Me.gamesize_value.Location = New System.Drawing.Point(254, 159)
        Me.gamesize_value.maxSize = 100
        Me.gamesize_value.minSize = 25
        Me.gamesize_value.Name = "gamesize_value"
        Me.gamesize_value.numericValue = 50
        Me.gamesize_value.Size = New System.Drawing.Size(115, 40)
        Me.gamesize_value.TabIndex = 99
        '
        'closedock_value
        '
        Me.closedock_value.BackColor = System.Drawing.Color.Transparent
        Me.closedock_value.Cursor = System.Windows.Forms.Cursors.Hand
        Me.closedock_value.Font = New System.Drawing.Font("Vermin Vibes", 14.0!)
        Me.closedock_value.ForeColor = System.Drawing.Color.White
        Me.closedock_value.Glow = 9
        Me.closedock_value.GlowColor = System.Drawing.Color.DarkRed
        Me.closedock_value.Location = New System.Drawing.Point(250, 476)
        Me.closedock_value.Name = "closedock_value"
        Me.closedock_value.ShadowColor = System.Drawing.Color.Black
        Me.closedock_value.ShadowOffset = New System.Drawing.Point(6, 6)
        Me.closedock_value.ShadowState = True
        Me.closedock_value.Size = New System.Drawing.Size(105, 30)
        Me.closedock_value.TabIndex = 97
        Me.closedock_value.Text = "Enter"
        Me.closedock_value.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'startdock_value
        '
        Me.startdock_value.BackColor = System.Drawing.Color.Transparent
        Me.startdock_value.Cursor = System.Windows.Forms.Cursors.Hand
        Me.startdock_value.Font = New System.Drawing.Font("Vermin Vibes", 14.0!)
        Me.startdock_value.ForeColor = System.Drawing.Color.White
        Me.startdock_value.Glow = 9
        Me.startdock_value.GlowColor = System.Drawing.Color.DarkRed
        Me.startdock_value.Location = New System.Drawing.Point(250, 428)
        Me.startdock_value.Name = "startdock_value"
        Me.startdock_value.ShadowColor = System.Drawing.Color.Black
        Me.startdock_value.ShadowOffset = New System.Drawing.Point(6, 6)
        Me.startdock_value.ShadowState = True
        Me.startdock_value.Size = New System.Drawing.Size(194, 30)
        Me.startdock_value.TabIndex = 97
        Me.startdock_value.Text = "Right Shift + Back"
        Me.startdock_value.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'shownotify_value
        '
        Me.shownotify_value.BackColor = System.Drawing.Color.Transparent
        Me.shownotify_value.Cursor = System.Windows.Forms.Cursors.Hand
        Me.shownotify_value.Font = New System.Drawing.Font("Vermin Vibes", 14.0!)
        Me.shownotify_value.ForeColor = System.Drawing.Color.White
        Me.shownotify_value.Glow = 9
        Me.shownotify_value.GlowColor = System.Drawing.Color.DarkRed
        Me.shownotify_value.Location = New System.Drawing.Point(254, 323)
        Me.shownotify_value.Name = "shownotify_value"
        Me.shownotify_value.ShadowColor = System.Drawing.Color.Black
        Me.shownotify_value.ShadowOffset = New System.Drawing.Point(6, 6)
        Me.shownotify_value.ShadowState = True
        Me.shownotify_value.Size = New System.Drawing.Size(105, 30)
        Me.shownotify_value.TabIndex = 97
        Me.shownotify_value.Text = "false"
        '
        'notifyicon_value
        '
        Me.notifyicon_value.BackColor = System.Drawing.Color.Transparent
        Me.notifyicon_value.Cursor = System.Windows.Forms.Cursors.Hand
        Me.notifyicon_value.Font = New System.Drawing.Font("Vermin Vibes", 14.0!)
        Me.notifyicon_value.ForeColor = System.Drawing.Color.White
        Me.notifyicon_value.Glow = 9
        Me.notifyicon_value.GlowColor = System.Drawing.Color.DarkRed
        Me.notifyicon_value.Location = New System.Drawing.Point(254, 270)
        Me.notifyicon_value.Name = "notifyicon_value"
        Me.notifyicon_value.ShadowColor = System.Drawing.Color.Black
        Me.notifyicon_value.ShadowOffset = New System.Drawing.Point(6, 6)
        Me.notifyicon_value.ShadowState = True
        Me.notifyicon_value.Size = New System.Drawing.Size(105, 30)
        Me.notifyicon_value.TabIndex = 98
        Me.notifyicon_value.Text = "false"
        '
        'MseLabel1
        '
        Me.MseLabel1.BackColor = System.Drawing.Color.Transparent
        Me.MseLabel1.Cursor = System.Windows.Forms.Cursors.Default
        Me.MseLabel1.Font = New System.Drawing.Font("Vermin Vibes", 14.0!)
        Me.MseLabel1.ForeColor = System.Drawing.Color.White
        Me.MseLabel1.Glow = 9
        Me.MseLabel1.GlowColor = System.Drawing.Color.RoyalBlue
        Me.MseLabel1.Location = New System.Drawing.Point(26, 476)
        Me.MseLabel1.Name = "MseLabel1"
        Me.MseLabel1.ShadowColor = System.Drawing.Color.Black
        Me.MseLabel1.ShadowOffset = New System.Drawing.Point(6, 6)
        Me.MseLabel1.ShadowState = True
        Me.MseLabel1.Size = New System.Drawing.Size(111, 30)
        Me.MseLabel1.TabIndex = 95
        Me.MseLabel1.Text = "Close Dock"
        Me.MseLabel1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblDockKeyBind
        '
        Me.lblDockKeyBind.BackColor = System.Drawing.Color.Transparent
        Me.lblDockKeyBind.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblDockKeyBind.Font = New System.Drawing.Font("Vermin Vibes", 14.0!)
        Me.lblDockKeyBind.ForeColor = System.Drawing.Color.White
        Me.lblDockKeyBind.Glow = 9
        Me.lblDockKeyBind.GlowColor = System.Drawing.Color.RoyalBlue
        Me.lblDockKeyBind.Location = New System.Drawing.Point(26, 428)
        Me.lblDockKeyBind.Name = "lblDockKeyBind"
        Me.lblDockKeyBind.ShadowColor = System.Drawing.Color.Black
        Me.lblDockKeyBind.ShadowOffset = New System.Drawing.Point(6, 6)
        Me.lblDockKeyBind.ShadowState = True
        Me.lblDockKeyBind.Size = New System.Drawing.Size(111, 30)
        Me.lblDockKeyBind.TabIndex = 95
        Me.lblDockKeyBind.Text = "Start Dock"
        Me.lblDockKeyBind.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblShowNotify
        '
        Me.lblShowNotify.BackColor = System.Drawing.Color.Transparent
        Me.lblShowNotify.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblShowNotify.Font = New System.Drawing.Font("Vermin Vibes", 14.0!)
        Me.lblShowNotify.ForeColor = System.Drawing.Color.White
        Me.lblShowNotify.Glow = 9
        Me.lblShowNotify.GlowColor = System.Drawing.Color.RoyalBlue
        Me.lblShowNotify.Location = New System.Drawing.Point(25, 323)
        Me.lblShowNotify.Name = "lblShowNotify"
        Me.lblShowNotify.ShadowColor = System.Drawing.Color.Black
        Me.lblShowNotify.ShadowOffset = New System.Drawing.Point(6, 6)
        Me.lblShowNotify.ShadowState = True
        Me.lblShowNotify.Size = New System.Drawing.Size(156, 30)
        Me.lblShowNotify.TabIndex = 95
        Me.lblShowNotify.Text = "Show Notify"
        Me.lblShowNotify.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblNotifyIcon
        '
        Me.lblNotifyIcon.BackColor = System.Drawing.Color.Transparent
        Me.lblNotifyIcon.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblNotifyIcon.Font = New System.Drawing.Font("Vermin Vibes", 14.0!)
        Me.lblNotifyIcon.ForeColor = System.Drawing.Color.White
        Me.lblNotifyIcon.Glow = 9
        Me.lblNotifyIcon.GlowColor = System.Drawing.Color.RoyalBlue
        Me.lblNotifyIcon.Location = New System.Drawing.Point(25, 270)
        Me.lblNotifyIcon.Name = "lblNotifyIcon"
        Me.lblNotifyIcon.ShadowColor = System.Drawing.Color.Black
        Me.lblNotifyIcon.ShadowOffset = New System.Drawing.Point(6, 6)
        Me.lblNotifyIcon.ShadowState = True
        Me.lblNotifyIcon.Size = New System.Drawing.Size(156, 30)
        Me.lblNotifyIcon.TabIndex = 96
        Me.lblNotifyIcon.Text = "Notify Icon"
        Me.lblNotifyIcon.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Mse_control_device_Singlemonitor1
        '
        Me.Mse_control_device_Singlemonitor1.BackColor = System.Drawing.Color.Transparent
        Me.Mse_control_device_Singlemonitor1.deviceImage = "mse_device_keyboard_generic"
        Me.Mse_control_device_Singlemonitor1.live_Monitor = 1
        Me.Mse_control_device_Singlemonitor1.live_Position = DORMELIO.mse_config_position.right
        Me.Mse_control_device_Singlemonitor1.Location = New System.Drawing.Point(423, 155)
        Me.Mse_control_device_Singlemonitor1.mse_Monitor = 1
        Me.Mse_control_device_Singlemonitor1.Name = "Mse_control_device_Singlemonitor1"
        Me.Mse_control_device_Singlemonitor1.showNotifyIcon = True
        Me.Mse_control_device_Singlemonitor1.showNotifyMessage = True
        Me.Mse_control_device_Singlemonitor1.Size = New System.Drawing.Size(501, 186)
        Me.Mse_control_device_Singlemonitor1.TabIndex = 94
        '
        'dockposition_value
        '
        Me.dockposition_value.BackColor = System.Drawing.Color.Transparent
        Me.dockposition_value.Cursor = System.Windows.Forms.Cursors.Hand
        Me.dockposition_value.Font = New System.Drawing.Font("Vermin Vibes", 14.0!)
        Me.dockposition_value.ForeColor = System.Drawing.Color.White
        Me.dockposition_value.Glow = 9
        Me.dockposition_value.GlowColor = System.Drawing.Color.DarkRed
        Me.dockposition_value.Location = New System.Drawing.Point(254, 217)
        Me.dockposition_value.Name = "dockposition_value"
        Me.dockposition_value.ShadowColor = System.Drawing.Color.Black
        Me.dockposition_value.ShadowOffset = New System.Drawing.Point(6, 6)
        Me.dockposition_value.ShadowState = True
        Me.dockposition_value.Size = New System.Drawing.Size(105, 30)
        Me.dockposition_value.TabIndex = 84
        Me.dockposition_value.Text = "right"
        '
        'ingameonly_value
        '
        Me.ingameonly_value.BackColor = System.Drawing.Color.Transparent
        Me.ingameonly_value.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ingameonly_value.Font = New System.Drawing.Font("Vermin Vibes", 14.0!)
        Me.ingameonly_value.ForeColor = System.Drawing.Color.White
        Me.ingameonly_value.Glow = 9
        Me.ingameonly_value.GlowColor = System.Drawing.Color.DarkRed
        Me.ingameonly_value.Location = New System.Drawing.Point(254, 58)
        Me.ingameonly_value.Name = "ingameonly_value"
        Me.ingameonly_value.ShadowColor = System.Drawing.Color.Black
        Me.ingameonly_value.ShadowOffset = New System.Drawing.Point(6, 6)
        Me.ingameonly_value.ShadowState = True
        Me.ingameonly_value.Size = New System.Drawing.Size(105, 30)
        Me.ingameonly_value.TabIndex = 84
        Me.ingameonly_value.Text = "true"
        '
        'enabledock_value
        '
        Me.enabledock_value.BackColor = System.Drawing.Color.Transparent
        Me.enabledock_value.Cursor = System.Windows.Forms.Cursors.Hand
        Me.enabledock_value.Font = New System.Drawing.Font("Vermin Vibes", 14.0!)
        Me.enabledock_value.ForeColor = System.Drawing.Color.White
        Me.enabledock_value.Glow = 9
        Me.enabledock_value.GlowColor = System.Drawing.Color.DarkRed
        Me.enabledock_value.Location = New System.Drawing.Point(254, 111)
        Me.enabledock_value.Name = "enabledock_value"
        Me.enabledock_value.ShadowColor = System.Drawing.Color.Black
        Me.enabledock_value.ShadowOffset = New System.Drawing.Point(6, 6)
        Me.enabledock_value.ShadowState = True
        Me.enabledock_value.Size = New System.Drawing.Size(105, 30)
        Me.enabledock_value.TabIndex = 84
        Me.enabledock_value.Text = "true"
        '
        'button_save
        '
        Me.button_save.BackColor = System.Drawing.Color.Transparent
        Me.button_save.Cursor = System.Windows.Forms.Cursors.Hand
        Me.button_save.Font = New System.Drawing.Font("Vermin Vibes", 20.0!)
        Me.button_save.ForeColor = System.Drawing.Color.White
        Me.button_save.Glow = 12
        Me.button_save.GlowColor = System.Drawing.Color.DarkRed
        Me.button_save.Location = New System.Drawing.Point(855, 17)
        Me.button_save.Name = "button_save"
        Me.button_save.ShadowColor = System.Drawing.Color.Black
        Me.button_save.ShadowOffset = New System.Drawing.Point(6, 6)
        Me.button_save.ShadowState = True
        Me.button_save.Size = New System.Drawing.Size(78, 44)
        Me.button_save.TabIndex = 91
        Me.button_save.Text = "save"
        Me.button_save.Visible = False
        '
        'lblDockPosition
        '
        Me.lblDockPosition.BackColor = System.Drawing.Color.Transparent
        Me.lblDockPosition.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblDockPosition.Font = New System.Drawing.Font("Vermin Vibes", 14.0!)
        Me.lblDockPosition.ForeColor = System.Drawing.Color.White
        Me.lblDockPosition.Glow = 9
        Me.lblDockPosition.GlowColor = System.Drawing.Color.RoyalBlue
        Me.lblDockPosition.Location = New System.Drawing.Point(25, 217)
        Me.lblDockPosition.Name = "lblDockPosition"
        Me.lblDockPosition.ShadowColor = System.Drawing.Color.Black
        Me.lblDockPosition.ShadowOffset = New System.Drawing.Point(6, 6)
        Me.lblDockPosition.ShadowState = True
        Me.lblDockPosition.Size = New System.Drawing.Size(156, 30)
        Me.lblDockPosition.TabIndex = 83
        Me.lblDockPosition.Text = "Dock position"
        Me.lblDockPosition.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblInGameOnly
        '
        Me.lblInGameOnly.BackColor = System.Drawing.Color.Transparent
        Me.lblInGameOnly.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblInGameOnly.Font = New System.Drawing.Font("Vermin Vibes", 14.0!)
        Me.lblInGameOnly.ForeColor = System.Drawing.Color.White
        Me.lblInGameOnly.Glow = 9
        Me.lblInGameOnly.GlowColor = System.Drawing.Color.RoyalBlue
        Me.lblInGameOnly.Location = New System.Drawing.Point(26, 58)
        Me.lblInGameOnly.Name = "lblInGameOnly"
        Me.lblInGameOnly.ShadowColor = System.Drawing.Color.Black
        Me.lblInGameOnly.ShadowOffset = New System.Drawing.Point(6, 6)
        Me.lblInGameOnly.ShadowState = True
        Me.lblInGameOnly.Size = New System.Drawing.Size(155, 30)
        Me.lblInGameOnly.TabIndex = 83
        Me.lblInGameOnly.Text = "in game only"
        Me.lblInGameOnly.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblEnableDock
        '
        Me.lblEnableDock.BackColor = System.Drawing.Color.Transparent
        Me.lblEnableDock.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblEnableDock.Font = New System.Drawing.Font("Vermin Vibes", 14.0!)
        Me.lblEnableDock.ForeColor = System.Drawing.Color.White
        Me.lblEnableDock.Glow = 9
        Me.lblEnableDock.GlowColor = System.Drawing.Color.RoyalBlue
        Me.lblEnableDock.Location = New System.Drawing.Point(25, 111)
        Me.lblEnableDock.Name = "lblEnableDock"
        Me.lblEnableDock.ShadowColor = System.Drawing.Color.Black
        Me.lblEnableDock.ShadowOffset = New System.Drawing.Point(6, 6)
        Me.lblEnableDock.ShadowState = True
        Me.lblEnableDock.Size = New System.Drawing.Size(156, 30)
        Me.lblEnableDock.TabIndex = 83
        Me.lblEnableDock.Text = "Enable dock"
        Me.lblEnableDock.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblKeyBinding
        '
        Me.lblKeyBinding.BackColor = System.Drawing.Color.Transparent
        Me.lblKeyBinding.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblKeyBinding.Font = New System.Drawing.Font("Vermin Vibes", 14.0!)
        Me.lblKeyBinding.ForeColor = System.Drawing.Color.White
        Me.lblKeyBinding.GlowColor = System.Drawing.Color.Olive
        Me.lblKeyBinding.Location = New System.Drawing.Point(26, 383)
        Me.lblKeyBinding.Name = "lblKeyBinding"
        Me.lblKeyBinding.ShadowColor = System.Drawing.Color.Black
        Me.lblKeyBinding.ShadowOffset = New System.Drawing.Point(6, 6)
        Me.lblKeyBinding.ShadowState = True
        Me.lblKeyBinding.Size = New System.Drawing.Size(206, 30)
        Me.lblKeyBinding.TabIndex = 90
        Me.lblKeyBinding.Text = "Default Keys Binding"
        Me.lblKeyBinding.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblInGameOptions
        '
        Me.lblInGameOptions.BackColor = System.Drawing.Color.Transparent
        Me.lblInGameOptions.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblInGameOptions.Font = New System.Drawing.Font("Vermin Vibes", 14.0!)
        Me.lblInGameOptions.ForeColor = System.Drawing.Color.White
        Me.lblInGameOptions.GlowColor = System.Drawing.Color.Olive
        Me.lblInGameOptions.Location = New System.Drawing.Point(26, 17)
        Me.lblInGameOptions.Name = "lblInGameOptions"
        Me.lblInGameOptions.ShadowColor = System.Drawing.Color.Black
        Me.lblInGameOptions.ShadowOffset = New System.Drawing.Point(6, 6)
        Me.lblInGameOptions.ShadowState = True
        Me.lblInGameOptions.Size = New System.Drawing.Size(189, 30)
        Me.lblInGameOptions.TabIndex = 90
        Me.lblInGameOptions.Text = "In game Options"
        Me.lblInGameOptions.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'MseLabel21
        '
        Me.MseLabel21.BackColor = System.Drawing.Color.Transparent
        Me.MseLabel21.Cursor = System.Windows.Forms.Cursors.Default
        Me.MseLabel21.Font = New System.Drawing.Font("Vermin Vibes", 12.0!)
        Me.MseLabel21.ForeColor = System.Drawing.Color.White
        Me.MseLabel21.Glow = 9
        Me.MseLabel21.GlowColor = System.Drawing.Color.RoyalBlue
        Me.MseLabel21.Location = New System.Drawing.Point(590, 343)
        Me.MseLabel21.Name = "MseLabel21"
        Me.MseLabel21.ShadowColor = System.Drawing.Color.Black
        Me.MseLabel21.ShadowOffset = New System.Drawing.Point(6, 6)
        Me.MseLabel21.ShadowState = True
        Me.MseLabel21.Size = New System.Drawing.Size(166, 30)
        Me.MseLabel21.TabIndex = 81
        Me.MseLabel21.Text = "Screen of Game"
        '
        'lblGameSize
        '
        Me.lblGameSize.BackColor = System.Drawing.Color.Transparent
        Me.lblGameSize.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblGameSize.Font = New System.Drawing.Font("Vermin Vibes", 14.0!)
        Me.lblGameSize.ForeColor = System.Drawing.Color.White
        Me.lblGameSize.Glow = 9
        Me.lblGameSize.GlowColor = System.Drawing.Color.RoyalBlue
        Me.lblGameSize.Location = New System.Drawing.Point(25, 164)
        Me.lblGameSize.Name = "lblGameSize"
        Me.lblGameSize.ShadowColor = System.Drawing.Color.Black
        Me.lblGameSize.ShadowOffset = New System.Drawing.Point(6, 6)
        Me.lblGameSize.ShadowState = True
        Me.lblGameSize.Size = New System.Drawing.Size(188, 30)
        Me.lblGameSize.TabIndex = 81
        Me.lblGameSize.Text = "Game Size ( % )"
        Me.lblGameSize.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'mse_main_options_live
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.ControlDarkDark
        Me.Controls.Add(Me.gamesize_value)
        Me.Controls.Add(Me.closedock_value)
        Me.Controls.Add(Me.startdock_value)
        Me.Controls.Add(Me.shownotify_value)
        Me.Controls.Add(Me.notifyicon_value)
        Me.Controls.Add(Me.MseLabel1)
        Me.Controls.Add(Me.lblDockKeyBind)
        Me.Controls.Add(Me.lblShowNotify)
        Me.Controls.Add(Me.lblNotifyIcon)
        Me.Controls.Add(Me.Mse_control_device_Singlemonitor1)
        Me.Controls.Add(Me.dockposition_value)
        Me.Controls.Add(Me.ingameonly_value)
        Me.Controls.Add(Me.enabledock_value)
        Me.Controls.Add(Me.button_save)
        Me.Controls.Add(Me.lblDockPosition)
        Me.Controls.Add(Me.lblInGameOnly)
        Me.Controls.Add(Me.lblEnableDock)
        Me.Controls.Add(Me.lblKeyBinding)
        Me.Controls.Add(Me.lblInGameOptions)
        Me.Controls.Add(Me.MseLabel21)
        Me.Controls.Add(Me.lblGameSize)
        Me.DoubleBuffered = True
        Me.Name = "mse_main_options_live"
        Me.Size = New System.Drawing.Size(950, 540)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents button_save As mseLabel
    Friend WithEvents lblInGameOptions As mseLabel
    Friend WithEvents lblGameSize As mseLabel
    Friend WithEvents lblEnableDock As mseLabel
    Friend WithEvents enabledock_value As mseLabel
    Friend WithEvents lblDockPosition As mseLabel
    Friend WithEvents dockposition_value As mseLabel
    Friend WithEvents MseLabel21 As mseLabel
    Friend WithEvents shownotify_value As mseLabel
    Friend WithEvents notifyicon_value As mseLabel
    Friend WithEvents lblShowNotify As mseLabel
    Friend WithEvents lblNotifyIcon As mseLabel
    Friend WithEvents Mse_control_device_Singlemonitor1 As mse_control_device_Singlemonitor
    Friend WithEvents lblInGameOnly As mseLabel
    Friend WithEvents ingameonly_value As mseLabel
    Friend WithEvents gamesize_value As mse_numeric_Horizontal
    Friend WithEvents lblDockKeyBind As mseLabel
    Friend WithEvents MseLabel1 As mseLabel
    Friend WithEvents lblKeyBinding As mseLabel
    Friend WithEvents startdock_value As mseLabel
    Friend WithEvents closedock_value As mseLabel
End Class
