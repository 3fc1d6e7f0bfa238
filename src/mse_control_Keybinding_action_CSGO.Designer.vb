<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class mse_control_Keybinding_action_CSGO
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
        Me.lbl_action_title = New DORMELIO.mseLabel()
        Me.jump_key = New DORMELIO.mse_control_keylabel()
        Me.walk_key = New DORMELIO.mse_control_keylabel()
        Me.scoreboard_key = New DORMELIO.mse_control_keylabel()
        Me.menu_key = New DORMELIO.mse_control_keylabel()
        Me.reload_key = New DORMELIO.mse_control_keylabel()
        Me.crouch_key = New DORMELIO.mse_control_keylabel()
        Me.actionuse_key = New DORMELIO.mse_control_keylabel()
        Me.all_color = New DORMELIO.mse_small_colorpicker()
        Me.jump_color = New DORMELIO.mse_small_colorpicker()
        Me.menu_color = New DORMELIO.mse_small_colorpicker()
        Me.walk_color = New DORMELIO.mse_small_colorpicker()
        Me.reload_color = New DORMELIO.mse_small_colorpicker()
        Me.scoreboard_color = New DORMELIO.mse_small_colorpicker()
        Me.crouch_color = New DORMELIO.mse_small_colorpicker()
        Me.actionuse_color = New DORMELIO.mse_small_colorpicker()
        Me.lbl_action_walk = New DORMELIO.mseLabel()
        Me.lbl_action_menu = New DORMELIO.mseLabel()
        Me.lbl_action_reload = New DORMELIO.mseLabel()
        Me.lbl_action_scoreboard = New DORMELIO.mseLabel()
        Me.lbl_action_use = New DORMELIO.mseLabel()
        Me.lbl_action_jump = New DORMELIO.mseLabel()
        Me.lbl_clickAll = New DORMELIO.mseLabel()
        Me.lbl_action_crouch = New DORMELIO.mseLabel()
        Me.lbl_action_switch = New DORMELIO.mseLabel()
        Me.switch_color = New DORMELIO.mse_small_colorpicker()
        Me.switch_key = New DORMELIO.mse_control_keylabel()
        Me.SuspendLayout()
        '
        'lbl_action_title
        '
        Me.lbl_action_title.BackColor = System.Drawing.Color.Transparent
        Me.lbl_action_title.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl_action_title.Font = New System.Drawing.Font("Vermin Vibes", 14.0!)
        Me.lbl_action_title.ForeColor = System.Drawing.Color.White
        Me.lbl_action_title.GlowColor = System.Drawing.Color.Gold
        Me.lbl_action_title.Location = New System.Drawing.Point(22, 30)
        Me.lbl_action_title.Name = "lbl_action_title"
        Me.lbl_action_title.ShadowColor = System.Drawing.Color.Black
        Me.lbl_action_title.ShadowOffset = New System.Drawing.Point(6, 6)
        Me.lbl_action_title.ShadowState = True
        Me.lbl_action_title.Size = New System.Drawing.Size(86, 30)
        Me.lbl_action_title.TabIndex = 172
        Me.lbl_action_title.Text = "ACTION"
        Me.lbl_action_title.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'jump_key
        '
        Me.jump_key.BackColor = System.Drawing.Color.Transparent
        Me.jump_key.isReadOnly = False
        Me.jump_key.key = System.Windows.Forms.Keys.Space
        Me.jump_key.keytype = DORMELIO.enumTypeKey.action
        Me.jump_key.Location = New System.Drawing.Point(238, 391)
        Me.jump_key.Name = "jump_key"
        Me.jump_key.onlyEvents = True
        Me.jump_key.showMacro = False
        Me.jump_key.Size = New System.Drawing.Size(101, 28)
        Me.jump_key.TabIndex = 157
        Me.jump_key.typeKey = DORMELIO.enumTypeKey.loadout
        '
        'walk_key
        '
        Me.walk_key.BackColor = System.Drawing.Color.Transparent
        Me.walk_key.isReadOnly = False
        Me.walk_key.key = System.Windows.Forms.Keys.LShiftKey
        Me.walk_key.keytype = DORMELIO.enumTypeKey.action
        Me.walk_key.Location = New System.Drawing.Point(238, 338)
        Me.walk_key.Name = "walk_key"
        Me.walk_key.onlyEvents = True
        Me.walk_key.showMacro = False
        Me.walk_key.Size = New System.Drawing.Size(101, 28)
        Me.walk_key.TabIndex = 158
        Me.walk_key.typeKey = DORMELIO.enumTypeKey.loadout
        '
        'scoreboard_key
        '
        Me.scoreboard_key.BackColor = System.Drawing.Color.Transparent
        Me.scoreboard_key.isReadOnly = False
        Me.scoreboard_key.key = System.Windows.Forms.Keys.Tab
        Me.scoreboard_key.keytype = DORMELIO.enumTypeKey.action
        Me.scoreboard_key.Location = New System.Drawing.Point(238, 232)
        Me.scoreboard_key.Name = "scoreboard_key"
        Me.scoreboard_key.onlyEvents = True
        Me.scoreboard_key.showMacro = False
        Me.scoreboard_key.Size = New System.Drawing.Size(101, 28)
        Me.scoreboard_key.TabIndex = 161
        Me.scoreboard_key.typeKey = DORMELIO.enumTypeKey.loadout
        '
        'menu_key
        '
        Me.menu_key.BackColor = System.Drawing.Color.Transparent
        Me.menu_key.isReadOnly = False
        Me.menu_key.key = System.Windows.Forms.Keys.Escape
        Me.menu_key.keytype = DORMELIO.enumTypeKey.action
        Me.menu_key.Location = New System.Drawing.Point(238, 285)
        Me.menu_key.Name = "menu_key"
        Me.menu_key.onlyEvents = True
        Me.menu_key.showMacro = False
        Me.menu_key.Size = New System.Drawing.Size(101, 28)
        Me.menu_key.TabIndex = 171
        Me.menu_key.typeKey = DORMELIO.enumTypeKey.loadout
        '
        'reload_key
        '
        Me.reload_key.BackColor = System.Drawing.Color.Transparent
        Me.reload_key.isReadOnly = False
        Me.reload_key.key = System.Windows.Forms.Keys.R
        Me.reload_key.keytype = DORMELIO.enumTypeKey.action
        Me.reload_key.Location = New System.Drawing.Point(238, 126)
        Me.reload_key.Name = "reload_key"
        Me.reload_key.onlyEvents = True
        Me.reload_key.showMacro = False
        Me.reload_key.Size = New System.Drawing.Size(101, 28)
        Me.reload_key.TabIndex = 164
        Me.reload_key.typeKey = DORMELIO.enumTypeKey.loadout
        '
        'crouch_key
        '
        Me.crouch_key.BackColor = System.Drawing.Color.Transparent
        Me.crouch_key.isReadOnly = False
        Me.crouch_key.key = System.Windows.Forms.Keys.LControlKey
        Me.crouch_key.keytype = DORMELIO.enumTypeKey.action
        Me.crouch_key.Location = New System.Drawing.Point(238, 73)
        Me.crouch_key.Name = "crouch_key"
        Me.crouch_key.onlyEvents = True
        Me.crouch_key.showMacro = False
        Me.crouch_key.Size = New System.Drawing.Size(101, 28)
        Me.crouch_key.TabIndex = 166
        Me.crouch_key.typeKey = DORMELIO.enumTypeKey.loadout
        '
        'actionuse_key
        '
        Me.actionuse_key.BackColor = System.Drawing.Color.Transparent
        Me.actionuse_key.isReadOnly = False
        Me.actionuse_key.key = System.Windows.Forms.Keys.E
        Me.actionuse_key.keytype = DORMELIO.enumTypeKey.action
        Me.actionuse_key.Location = New System.Drawing.Point(238, 179)
        Me.actionuse_key.Name = "actionuse_key"
        Me.actionuse_key.onlyEvents = True
        Me.actionuse_key.showMacro = False
        Me.actionuse_key.Size = New System.Drawing.Size(101, 28)
        Me.actionuse_key.TabIndex = 167
        Me.actionuse_key.typeKey = DORMELIO.enumTypeKey.loadout
        '
        'all_color
        '
        Me.all_color.BackColor = System.Drawing.Color.Transparent
        Me.all_color.Location = New System.Drawing.Point(222, 19)
        Me.all_color.maxSize = 180
        Me.all_color.minSize = -180
        Me.all_color.Name = "all_color"
        Me.all_color.numericValue = 0
        Me.all_color.Size = New System.Drawing.Size(130, 30)
        Me.all_color.TabIndex = 155
        '
        'jump_color
        '
        Me.jump_color.BackColor = System.Drawing.Color.Transparent
        Me.jump_color.Location = New System.Drawing.Point(108, 391)
        Me.jump_color.maxSize = 180
        Me.jump_color.minSize = -180
        Me.jump_color.Name = "jump_color"
        Me.jump_color.numericValue = 0
        Me.jump_color.Size = New System.Drawing.Size(130, 30)
        Me.jump_color.TabIndex = 155
        '
        'menu_color
        '
        Me.menu_color.BackColor = System.Drawing.Color.Transparent
        Me.menu_color.Location = New System.Drawing.Point(108, 285)
        Me.menu_color.maxSize = 180
        Me.menu_color.minSize = -180
        Me.menu_color.Name = "menu_color"
        Me.menu_color.numericValue = 0
        Me.menu_color.Size = New System.Drawing.Size(130, 30)
        Me.menu_color.TabIndex = 152
        '
        'walk_color
        '
        Me.walk_color.BackColor = System.Drawing.Color.Transparent
        Me.walk_color.Location = New System.Drawing.Point(108, 338)
        Me.walk_color.maxSize = 180
        Me.walk_color.minSize = -180
        Me.walk_color.Name = "walk_color"
        Me.walk_color.numericValue = 0
        Me.walk_color.Size = New System.Drawing.Size(130, 30)
        Me.walk_color.TabIndex = 151
        '
        'reload_color
        '
        Me.reload_color.BackColor = System.Drawing.Color.Transparent
        Me.reload_color.Location = New System.Drawing.Point(108, 126)
        Me.reload_color.maxSize = 180
        Me.reload_color.minSize = -180
        Me.reload_color.Name = "reload_color"
        Me.reload_color.numericValue = 0
        Me.reload_color.Size = New System.Drawing.Size(130, 30)
        Me.reload_color.TabIndex = 150
        '
        'scoreboard_color
        '
        Me.scoreboard_color.BackColor = System.Drawing.Color.Transparent
        Me.scoreboard_color.Location = New System.Drawing.Point(108, 232)
        Me.scoreboard_color.maxSize = 180
        Me.scoreboard_color.minSize = -180
        Me.scoreboard_color.Name = "scoreboard_color"
        Me.scoreboard_color.numericValue = 0
        Me.scoreboard_color.Size = New System.Drawing.Size(130, 30)
        Me.scoreboard_color.TabIndex = 149
        '
        'crouch_color
        '
        Me.crouch_color.BackColor = System.Drawing.Color.Transparent
        Me.crouch_color.Location = New System.Drawing.Point(108, 73)
        Me.crouch_color.maxSize = 180
        Me.crouch_color.minSize = -180
        Me.crouch_color.Name = "crouch_color"
        Me.crouch_color.numericValue = 0
        Me.crouch_color.Size = New System.Drawing.Size(130, 30)
        Me.crouch_color.TabIndex = 148
        '
        'actionuse_color
        '
        Me.actionuse_color.BackColor = System.Drawing.Color.Transparent
        Me.actionuse_color.Location = New System.Drawing.Point(108, 179)
        Me.actionuse_color.maxSize = 180
        Me.actionuse_color.minSize = -180
        Me.actionuse_color.Name = "actionuse_color"
        Me.actionuse_color.numericValue = 0
        Me.actionuse_color.Size = New System.Drawing.Size(130, 30)
        Me.actionuse_color.TabIndex = 147
        '
        'lbl_action_walk
        '
        Me.lbl_action_walk.BackColor = System.Drawing.Color.Transparent
        Me.lbl_action_walk.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl_action_walk.Font = New System.Drawing.Font("Vermin Vibes", 10.0!)
        Me.lbl_action_walk.ForeColor = System.Drawing.Color.White
        Me.lbl_action_walk.Glow = 9
        Me.lbl_action_walk.GlowColor = System.Drawing.Color.RoyalBlue
        Me.lbl_action_walk.Location = New System.Drawing.Point(22, 338)
        Me.lbl_action_walk.Name = "lbl_action_walk"
        Me.lbl_action_walk.ShadowColor = System.Drawing.Color.Black
        Me.lbl_action_walk.ShadowOffset = New System.Drawing.Point(6, 6)
        Me.lbl_action_walk.ShadowState = True
        Me.lbl_action_walk.Size = New System.Drawing.Size(86, 30)
        Me.lbl_action_walk.TabIndex = 131
        Me.lbl_action_walk.Text = "WALK"
        Me.lbl_action_walk.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lbl_action_menu
        '
        Me.lbl_action_menu.BackColor = System.Drawing.Color.Transparent
        Me.lbl_action_menu.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl_action_menu.Font = New System.Drawing.Font("Vermin Vibes", 10.0!)
        Me.lbl_action_menu.ForeColor = System.Drawing.Color.White
        Me.lbl_action_menu.Glow = 9
        Me.lbl_action_menu.GlowColor = System.Drawing.Color.RoyalBlue
        Me.lbl_action_menu.Location = New System.Drawing.Point(22, 285)
        Me.lbl_action_menu.Name = "lbl_action_menu"
        Me.lbl_action_menu.ShadowColor = System.Drawing.Color.Black
        Me.lbl_action_menu.ShadowOffset = New System.Drawing.Point(6, 6)
        Me.lbl_action_menu.ShadowState = True
        Me.lbl_action_menu.Size = New System.Drawing.Size(86, 30)
        Me.lbl_action_menu.TabIndex = 134
        Me.lbl_action_menu.Text = "Menu"
        Me.lbl_action_menu.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lbl_action_reload
        '
        Me.lbl_action_reload.BackColor = System.Drawing.Color.Transparent
        Me.lbl_action_reload.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl_action_reload.Font = New System.Drawing.Font("Vermin Vibes", 10.0!)
        Me.lbl_action_reload.ForeColor = System.Drawing.Color.White
        Me.lbl_action_reload.Glow = 9
        Me.lbl_action_reload.GlowColor = System.Drawing.Color.RoyalBlue
        Me.lbl_action_reload.Location = New System.Drawing.Point(22, 126)
        Me.lbl_action_reload.Name = "lbl_action_reload"
        Me.lbl_action_reload.ShadowColor = System.Drawing.Color.Black
        Me.lbl_action_reload.ShadowOffset = New System.Drawing.Point(6, 6)
        Me.lbl_action_reload.ShadowState = True
        Me.lbl_action_reload.Size = New System.Drawing.Size(86, 30)
        Me.lbl_action_reload.TabIndex = 141
        Me.lbl_action_reload.Text = "Reload"
        Me.lbl_action_reload.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lbl_action_scoreboard
        '
        Me.lbl_action_scoreboard.BackColor = System.Drawing.Color.Transparent
        Me.lbl_action_scoreboard.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl_action_scoreboard.Font = New System.Drawing.Font("Vermin Vibes", 10.0!)
        Me.lbl_action_scoreboard.ForeColor = System.Drawing.Color.White
        Me.lbl_action_scoreboard.Glow = 9
        Me.lbl_action_scoreboard.GlowColor = System.Drawing.Color.RoyalBlue
        Me.lbl_action_scoreboard.Location = New System.Drawing.Point(22, 232)
        Me.lbl_action_scoreboard.Name = "lbl_action_scoreboard"
        Me.lbl_action_scoreboard.ShadowColor = System.Drawing.Color.Black
        Me.lbl_action_scoreboard.ShadowOffset = New System.Drawing.Point(6, 6)
        Me.lbl_action_scoreboard.ShadowState = True
        Me.lbl_action_scoreboard.Size = New System.Drawing.Size(86, 30)
        Me.lbl_action_scoreboard.TabIndex = 136
        Me.lbl_action_scoreboard.Text = "ScoreBoard"
        Me.lbl_action_scoreboard.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lbl_action_use
        '
        Me.lbl_action_use.BackColor = System.Drawing.Color.Transparent
        Me.lbl_action_use.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl_action_use.Font = New System.Drawing.Font("Vermin Vibes", 10.0!)
        Me.lbl_action_use.ForeColor = System.Drawing.Color.White
        Me.lbl_action_use.Glow = 9
        Me.lbl_action_use.GlowColor = System.Drawing.Color.RoyalBlue
        Me.lbl_action_use.Location = New System.Drawing.Point(22, 179)
        Me.lbl_action_use.Name = "lbl_action_use"
        Me.lbl_action_use.ShadowColor = System.Drawing.Color.Black
        Me.lbl_action_use.ShadowOffset = New System.Drawing.Point(6, 6)
        Me.lbl_action_use.ShadowState = True
        Me.lbl_action_use.Size = New System.Drawing.Size(86, 30)
        Me.lbl_action_use.TabIndex = 137
        Me.lbl_action_use.Text = "Action Use"
        Me.lbl_action_use.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lbl_action_jump
        '
        Me.lbl_action_jump.BackColor = System.Drawing.Color.Transparent
        Me.lbl_action_jump.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl_action_jump.Font = New System.Drawing.Font("Vermin Vibes", 10.0!)
        Me.lbl_action_jump.ForeColor = System.Drawing.Color.White
        Me.lbl_action_jump.Glow = 9
        Me.lbl_action_jump.GlowColor = System.Drawing.Color.RoyalBlue
        Me.lbl_action_jump.Location = New System.Drawing.Point(22, 391)
        Me.lbl_action_jump.Name = "lbl_action_jump"
        Me.lbl_action_jump.ShadowColor = System.Drawing.Color.Black
        Me.lbl_action_jump.ShadowOffset = New System.Drawing.Point(6, 6)
        Me.lbl_action_jump.ShadowState = True
        Me.lbl_action_jump.Size = New System.Drawing.Size(86, 30)
        Me.lbl_action_jump.TabIndex = 139
        Me.lbl_action_jump.Text = "Jump"
        Me.lbl_action_jump.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lbl_clickAll
        '
        Me.lbl_clickAll.BackColor = System.Drawing.Color.Transparent
        Me.lbl_clickAll.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lbl_clickAll.Font = New System.Drawing.Font("Vermin Vibes", 10.0!)
        Me.lbl_clickAll.ForeColor = System.Drawing.Color.White
        Me.lbl_clickAll.Glow = 9
        Me.lbl_clickAll.GlowColor = System.Drawing.Color.Olive
        Me.lbl_clickAll.Location = New System.Drawing.Point(140, 11)
        Me.lbl_clickAll.Name = "lbl_clickAll"
        Me.lbl_clickAll.ShadowColor = System.Drawing.Color.Black
        Me.lbl_clickAll.ShadowOffset = New System.Drawing.Point(6, 6)
        Me.lbl_clickAll.ShadowState = True
        Me.lbl_clickAll.Size = New System.Drawing.Size(76, 46)
        Me.lbl_clickAll.TabIndex = 142
        Me.lbl_clickAll.Text = "CLICK TO ALL"
        Me.lbl_clickAll.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lbl_action_crouch
        '
        Me.lbl_action_crouch.BackColor = System.Drawing.Color.Transparent
        Me.lbl_action_crouch.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl_action_crouch.Font = New System.Drawing.Font("Vermin Vibes", 10.0!)
        Me.lbl_action_crouch.ForeColor = System.Drawing.Color.White
        Me.lbl_action_crouch.Glow = 9
        Me.lbl_action_crouch.GlowColor = System.Drawing.Color.RoyalBlue
        Me.lbl_action_crouch.Location = New System.Drawing.Point(22, 73)
        Me.lbl_action_crouch.Name = "lbl_action_crouch"
        Me.lbl_action_crouch.ShadowColor = System.Drawing.Color.Black
        Me.lbl_action_crouch.ShadowOffset = New System.Drawing.Point(6, 6)
        Me.lbl_action_crouch.ShadowState = True
        Me.lbl_action_crouch.Size = New System.Drawing.Size(86, 30)
        Me.lbl_action_crouch.TabIndex = 129
        Me.lbl_action_crouch.Text = "Crouch"
        Me.lbl_action_crouch.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lbl_action_switch
        '
        Me.lbl_action_switch.BackColor = System.Drawing.Color.Transparent
        Me.lbl_action_switch.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl_action_switch.Font = New System.Drawing.Font("Vermin Vibes", 10.0!)
        Me.lbl_action_switch.ForeColor = System.Drawing.Color.White
        Me.lbl_action_switch.Glow = 9
        Me.lbl_action_switch.GlowColor = System.Drawing.Color.RoyalBlue
        Me.lbl_action_switch.Location = New System.Drawing.Point(23, 444)
        Me.lbl_action_switch.Name = "lbl_action_switch"
        Me.lbl_action_switch.ShadowColor = System.Drawing.Color.Black
        Me.lbl_action_switch.ShadowOffset = New System.Drawing.Point(6, 6)
        Me.lbl_action_switch.ShadowState = True
        Me.lbl_action_switch.Size = New System.Drawing.Size(86, 30)
        Me.lbl_action_switch.TabIndex = 139
        Me.lbl_action_switch.Text = "Switch"
        Me.lbl_action_switch.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'switch_color
        '
        Me.switch_color.BackColor = System.Drawing.Color.Transparent
        Me.switch_color.Location = New System.Drawing.Point(109, 444)
        Me.switch_color.maxSize = 180
        Me.switch_color.minSize = -180
        Me.switch_color.Name = "switch_color"
        Me.switch_color.numericValue = 0
        Me.switch_color.Size = New System.Drawing.Size(130, 30)
        Me.switch_color.TabIndex = 155
        '
        'switch_key
        '
        Me.switch_key.BackColor = System.Drawing.Color.Transparent
        Me.switch_key.isReadOnly = False
        Me.switch_key.key = System.Windows.Forms.Keys.Q
        Me.switch_key.keytype = DORMELIO.enumTypeKey.action
        Me.switch_key.Location = New System.Drawing.Point(239, 444)
        Me.switch_key.Name = "switch_key"
        Me.switch_key.onlyEvents = True
        Me.switch_key.showMacro = False
        Me.switch_key.Size = New System.Drawing.Size(101, 28)
        Me.switch_key.TabIndex = 157
        Me.switch_key.typeKey = DORMELIO.enumTypeKey.loadout
        '
        'mse_control_Keybinding_action_CSGO
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.ControlDarkDark
        Me.Controls.Add(Me.lbl_action_title)
        Me.Controls.Add(Me.switch_key)
        Me.Controls.Add(Me.jump_key)
        Me.Controls.Add(Me.walk_key)
        Me.Controls.Add(Me.scoreboard_key)
        Me.Controls.Add(Me.menu_key)
        Me.Controls.Add(Me.reload_key)
        Me.Controls.Add(Me.crouch_key)
        Me.Controls.Add(Me.actionuse_key)
        Me.Controls.Add(Me.all_color)
        Me.Controls.Add(Me.switch_color)
        Me.Controls.Add(Me.jump_color)
        Me.Controls.Add(Me.menu_color)
        Me.Controls.Add(Me.walk_color)
        Me.Controls.Add(Me.reload_color)
        Me.Controls.Add(Me.scoreboard_color)
        Me.Controls.Add(Me.crouch_color)
        Me.Controls.Add(Me.actionuse_color)
        Me.Controls.Add(Me.lbl_action_walk)
        Me.Controls.Add(Me.lbl_action_menu)
        Me.Controls.Add(Me.lbl_action_reload)
        Me.Controls.Add(Me.lbl_action_scoreboard)
        Me.Controls.Add(Me.lbl_action_use)
        Me.Controls.Add(Me.lbl_action_switch)
        Me.Controls.Add(Me.lbl_action_jump)
        Me.Controls.Add(Me.lbl_clickAll)
        Me.Controls.Add(Me.lbl_action_crouch)
        Me.DoubleBuffered = True
        Me.Name = "mse_control_Keybinding_action_CSGO"
        Me.Size = New System.Drawing.Size(400, 500)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents lbl_action_title As DORMELIO.mseLabel
    Friend WithEvents jump_key As DORMELIO.mse_control_keylabel
    Friend WithEvents walk_key As DORMELIO.mse_control_keylabel
    Friend WithEvents scoreboard_key As DORMELIO.mse_control_keylabel
    Friend WithEvents menu_key As DORMELIO.mse_control_keylabel
    Friend WithEvents reload_key As DORMELIO.mse_control_keylabel
    Friend WithEvents crouch_key As DORMELIO.mse_control_keylabel
    Friend WithEvents actionuse_key As DORMELIO.mse_control_keylabel
    Friend WithEvents jump_color As DORMELIO.mse_small_colorpicker
    Friend WithEvents menu_color As DORMELIO.mse_small_colorpicker
    Friend WithEvents walk_color As DORMELIO.mse_small_colorpicker
    Friend WithEvents reload_color As DORMELIO.mse_small_colorpicker
    Friend WithEvents scoreboard_color As DORMELIO.mse_small_colorpicker
    Friend WithEvents crouch_color As DORMELIO.mse_small_colorpicker
    Friend WithEvents actionuse_color As DORMELIO.mse_small_colorpicker
    Friend WithEvents lbl_action_walk As DORMELIO.mseLabel
    Friend WithEvents lbl_action_menu As DORMELIO.mseLabel
    Friend WithEvents lbl_action_reload As DORMELIO.mseLabel
    Friend WithEvents lbl_action_scoreboard As DORMELIO.mseLabel
    Friend WithEvents lbl_action_use As DORMELIO.mseLabel
    Friend WithEvents lbl_action_jump As DORMELIO.mseLabel
    Friend WithEvents lbl_action_crouch As DORMELIO.mseLabel
    Friend WithEvents all_color As DORMELIO.mse_small_colorpicker
    Friend WithEvents lbl_clickAll As DORMELIO.mseLabel
    Friend WithEvents lbl_action_switch As DORMELIO.mseLabel
    Friend WithEvents switch_color As DORMELIO.mse_small_colorpicker
    Friend WithEvents switch_key As DORMELIO.mse_control_keylabel
End Class
