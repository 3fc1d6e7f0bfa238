<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class mse_control_Keybinding_action_BF3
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
        Me.lbl_action_title = New Global.DORMELIO.mseLabel()
        Me.jump_key = New Global.DORMELIO.mse_control_keylabel()
        Me.steadyscope_key = New Global.DORMELIO.mse_control_keylabel()
        Me.mapzoom_key = New Global.DORMELIO.mse_control_keylabel()
        Me.firemode_key = New Global.DORMELIO.mse_control_keylabel()
        Me.scoreboard_key = New Global.DORMELIO.mse_control_keylabel()
        Me.prone_key = New Global.DORMELIO.mse_control_keylabel()
        Me.fullmap_key = New Global.DORMELIO.mse_control_keylabel()
        Me.menu_key = New Global.DORMELIO.mse_control_keylabel()
        Me.reload_key = New Global.DORMELIO.mse_control_keylabel()
        Me.crouch_key = New Global.DORMELIO.mse_control_keylabel()
        Me.actionuse_key = New Global.DORMELIO.mse_control_keylabel()
        Me.knife_key = New Global.DORMELIO.mse_control_keylabel()
        Me.gasmask_key = New Global.DORMELIO.mse_control_keylabel()
        Me.grenade_key = New Global.DORMELIO.mse_control_keylabel()
        Me.all_color = New Global.DORMELIO.mse_small_colorpicker()
        Me.jump_color = New Global.DORMELIO.mse_small_colorpicker()
        Me.fullmap_color = New Global.DORMELIO.mse_small_colorpicker()
        Me.firemode_color = New Global.DORMELIO.mse_small_colorpicker()
        Me.menu_color = New Global.DORMELIO.mse_small_colorpicker()
        Me.prone_color = New Global.DORMELIO.mse_small_colorpicker()
        Me.steadyscope_color = New Global.DORMELIO.mse_small_colorpicker()
        Me.mapzoom_color = New Global.DORMELIO.mse_small_colorpicker()
        Me.reload_color = New Global.DORMELIO.mse_small_colorpicker()
        Me.scoreboard_color = New Global.DORMELIO.mse_small_colorpicker()
        Me.crouch_color = New Global.DORMELIO.mse_small_colorpicker()
        Me.actionuse_color = New Global.DORMELIO.mse_small_colorpicker()
        Me.knife_color = New Global.DORMELIO.mse_small_colorpicker()
        Me.gasmask_color = New Global.DORMELIO.mse_small_colorpicker()
        Me.grenade_color = New Global.DORMELIO.mse_small_colorpicker()
        Me.lbl_action_knife = New Global.DORMELIO.mseLabel()
        Me.lbl_action_steadyscope = New Global.DORMELIO.mseLabel()
        Me.lbl_action_fullmap = New Global.DORMELIO.mseLabel()
        Me.lbl_action_mapzoom = New Global.DORMELIO.mseLabel()
        Me.lbl_action_firemode = New Global.DORMELIO.mseLabel()
        Me.lbl_action_menu = New Global.DORMELIO.mseLabel()
        Me.lbl_action_reload = New Global.DORMELIO.mseLabel()
        Me.lbl_action_scoreboard = New Global.DORMELIO.mseLabel()
        Me.lbl_action_use = New Global.DORMELIO.mseLabel()
        Me.lbl_action_gasmask = New Global.DORMELIO.mseLabel()
        Me.lbl_action_jump = New Global.DORMELIO.mseLabel()
        Me.lbl_action_prone = New Global.DORMELIO.mseLabel()
        Me.lbl_clickAll = New Global.DORMELIO.mseLabel()
        Me.lbl_action_grenade = New Global.DORMELIO.mseLabel()
        Me.lbl_action_crouch = New Global.DORMELIO.mseLabel()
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
        Me.jump_key.keytype = Global.DORMELIO.enumTypeKey.action
        Me.jump_key.Location = New System.Drawing.Point(238, 453)
        Me.jump_key.Name = "jump_key"
        Me.jump_key.onlyEvents = True
        Me.jump_key.showMacro = False
        Me.jump_key.Size = New System.Drawing.Size(101, 28)
        Me.jump_key.TabIndex = 157
        Me.jump_key.typeKey = Global.DORMELIO.enumTypeKey.loadout
        '
        'steadyscope_key
        '
        Me.steadyscope_key.BackColor = System.Drawing.Color.Transparent
        Me.steadyscope_key.isReadOnly = False
        Me.steadyscope_key.key = System.Windows.Forms.Keys.LShiftKey
        Me.steadyscope_key.keytype = Global.DORMELIO.enumTypeKey.action
        Me.steadyscope_key.Location = New System.Drawing.Point(238, 423)
        Me.steadyscope_key.Name = "steadyscope_key"
        Me.steadyscope_key.onlyEvents = True
        Me.steadyscope_key.showMacro = False
        Me.steadyscope_key.Size = New System.Drawing.Size(101, 28)
        Me.steadyscope_key.TabIndex = 158
        Me.steadyscope_key.typeKey = Global.DORMELIO.enumTypeKey.loadout
        '
        'mapzoom_key
        '
        Me.mapzoom_key.BackColor = System.Drawing.Color.Transparent
        Me.mapzoom_key.isReadOnly = False
        Me.mapzoom_key.key = System.Windows.Forms.Keys.N
        Me.mapzoom_key.keytype = Global.DORMELIO.enumTypeKey.action
        Me.mapzoom_key.Location = New System.Drawing.Point(238, 363)
        Me.mapzoom_key.Name = "mapzoom_key"
        Me.mapzoom_key.onlyEvents = True
        Me.mapzoom_key.showMacro = False
        Me.mapzoom_key.Size = New System.Drawing.Size(101, 28)
        Me.mapzoom_key.TabIndex = 159
        Me.mapzoom_key.typeKey = Global.DORMELIO.enumTypeKey.loadout
        '
        'firemode_key
        '
        Me.firemode_key.BackColor = System.Drawing.Color.Transparent
        Me.firemode_key.isReadOnly = False
        Me.firemode_key.key = System.Windows.Forms.Keys.V
        Me.firemode_key.keytype = Global.DORMELIO.enumTypeKey.action
        Me.firemode_key.Location = New System.Drawing.Point(238, 213)
        Me.firemode_key.Name = "firemode_key"
        Me.firemode_key.onlyEvents = True
        Me.firemode_key.showMacro = False
        Me.firemode_key.Size = New System.Drawing.Size(101, 28)
        Me.firemode_key.TabIndex = 160
        Me.firemode_key.typeKey = Global.DORMELIO.enumTypeKey.loadout
        '
        'scoreboard_key
        '
        Me.scoreboard_key.BackColor = System.Drawing.Color.Transparent
        Me.scoreboard_key.isReadOnly = False
        Me.scoreboard_key.key = System.Windows.Forms.Keys.Tab
        Me.scoreboard_key.keytype = Global.DORMELIO.enumTypeKey.action
        Me.scoreboard_key.Location = New System.Drawing.Point(238, 303)
        Me.scoreboard_key.Name = "scoreboard_key"
        Me.scoreboard_key.onlyEvents = True
        Me.scoreboard_key.showMacro = False
        Me.scoreboard_key.Size = New System.Drawing.Size(101, 28)
        Me.scoreboard_key.TabIndex = 161
        Me.scoreboard_key.typeKey = Global.DORMELIO.enumTypeKey.loadout
        '
        'prone_key
        '
        Me.prone_key.BackColor = System.Drawing.Color.Transparent
        Me.prone_key.isReadOnly = False
        Me.prone_key.key = System.Windows.Forms.Keys.Z
        Me.prone_key.keytype = Global.DORMELIO.enumTypeKey.action
        Me.prone_key.Location = New System.Drawing.Point(238, 153)
        Me.prone_key.Name = "prone_key"
        Me.prone_key.onlyEvents = True
        Me.prone_key.showMacro = False
        Me.prone_key.Size = New System.Drawing.Size(101, 28)
        Me.prone_key.TabIndex = 162
        Me.prone_key.typeKey = Global.DORMELIO.enumTypeKey.loadout
        '
        'fullmap_key
        '
        Me.fullmap_key.BackColor = System.Drawing.Color.Transparent
        Me.fullmap_key.isReadOnly = False
        Me.fullmap_key.key = System.Windows.Forms.Keys.M
        Me.fullmap_key.keytype = Global.DORMELIO.enumTypeKey.action
        Me.fullmap_key.Location = New System.Drawing.Point(238, 393)
        Me.fullmap_key.Name = "fullmap_key"
        Me.fullmap_key.onlyEvents = True
        Me.fullmap_key.showMacro = False
        Me.fullmap_key.Size = New System.Drawing.Size(101, 28)
        Me.fullmap_key.TabIndex = 163
        Me.fullmap_key.typeKey = Global.DORMELIO.enumTypeKey.loadout
        '
        'menu_key
        '
        Me.menu_key.BackColor = System.Drawing.Color.Transparent
        Me.menu_key.isReadOnly = False
        Me.menu_key.key = System.Windows.Forms.Keys.Escape
        Me.menu_key.keytype = Global.DORMELIO.enumTypeKey.action
        Me.menu_key.Location = New System.Drawing.Point(238, 333)
        Me.menu_key.Name = "menu_key"
        Me.menu_key.onlyEvents = True
        Me.menu_key.showMacro = False
        Me.menu_key.Size = New System.Drawing.Size(101, 28)
        Me.menu_key.TabIndex = 171
        Me.menu_key.typeKey = Global.DORMELIO.enumTypeKey.loadout
        '
        'reload_key
        '
        Me.reload_key.BackColor = System.Drawing.Color.Transparent
        Me.reload_key.isReadOnly = False
        Me.reload_key.key = System.Windows.Forms.Keys.R
        Me.reload_key.keytype = Global.DORMELIO.enumTypeKey.action
        Me.reload_key.Location = New System.Drawing.Point(238, 183)
        Me.reload_key.Name = "reload_key"
        Me.reload_key.onlyEvents = True
        Me.reload_key.showMacro = False
        Me.reload_key.Size = New System.Drawing.Size(101, 28)
        Me.reload_key.TabIndex = 164
        Me.reload_key.typeKey = Global.DORMELIO.enumTypeKey.loadout
        '
        'crouch_key
        '
        Me.crouch_key.BackColor = System.Drawing.Color.Transparent
        Me.crouch_key.isReadOnly = False
        Me.crouch_key.key = System.Windows.Forms.Keys.X
        Me.crouch_key.keytype = Global.DORMELIO.enumTypeKey.action
        Me.crouch_key.Location = New System.Drawing.Point(238, 123)
        Me.crouch_key.Name = "crouch_key"
        Me.crouch_key.onlyEvents = True
        Me.crouch_key.showMacro = False
        Me.crouch_key.Size = New System.Drawing.Size(101, 28)
        Me.crouch_key.TabIndex = 166
        Me.crouch_key.typeKey = Global.DORMELIO.enumTypeKey.loadout
        '
        'actionuse_key
        '
        Me.actionuse_key.BackColor = System.Drawing.Color.Transparent
        Me.actionuse_key.isReadOnly = False
        Me.actionuse_key.key = System.Windows.Forms.Keys.E
        Me.actionuse_key.keytype = Global.DORMELIO.enumTypeKey.action
        Me.actionuse_key.Location = New System.Drawing.Point(238, 273)
        Me.actionuse_key.Name = "actionuse_key"
        Me.actionuse_key.onlyEvents = True
        Me.actionuse_key.showMacro = False
        Me.actionuse_key.Size = New System.Drawing.Size(101, 28)
        Me.actionuse_key.TabIndex = 167
        Me.actionuse_key.typeKey = Global.DORMELIO.enumTypeKey.loadout
        '
        'knife_key
        '
        Me.knife_key.BackColor = System.Drawing.Color.Transparent
        Me.knife_key.isReadOnly = False
        Me.knife_key.key = System.Windows.Forms.Keys.F
        Me.knife_key.keytype = Global.DORMELIO.enumTypeKey.action
        Me.knife_key.Location = New System.Drawing.Point(238, 93)
        Me.knife_key.Name = "knife_key"
        Me.knife_key.onlyEvents = True
        Me.knife_key.showMacro = False
        Me.knife_key.Size = New System.Drawing.Size(101, 28)
        Me.knife_key.TabIndex = 168
        Me.knife_key.typeKey = Global.DORMELIO.enumTypeKey.loadout
        '
        'gasmask_key
        '
        Me.gasmask_key.BackColor = System.Drawing.Color.Transparent
        Me.gasmask_key.isReadOnly = False
        Me.gasmask_key.key = System.Windows.Forms.Keys.T
        Me.gasmask_key.keytype = Global.DORMELIO.enumTypeKey.action
        Me.gasmask_key.Location = New System.Drawing.Point(238, 243)
        Me.gasmask_key.Name = "gasmask_key"
        Me.gasmask_key.onlyEvents = True
        Me.gasmask_key.showMacro = False
        Me.gasmask_key.Size = New System.Drawing.Size(101, 28)
        Me.gasmask_key.TabIndex = 169
        Me.gasmask_key.typeKey = Global.DORMELIO.enumTypeKey.loadout
        '
        'grenade_key
        '
        Me.grenade_key.BackColor = System.Drawing.Color.Transparent
        Me.grenade_key.isReadOnly = False
        Me.grenade_key.key = System.Windows.Forms.Keys.G
        Me.grenade_key.keytype = Global.DORMELIO.enumTypeKey.action
        Me.grenade_key.Location = New System.Drawing.Point(238, 63)
        Me.grenade_key.Name = "grenade_key"
        Me.grenade_key.onlyEvents = True
        Me.grenade_key.showMacro = False
        Me.grenade_key.Size = New System.Drawing.Size(101, 28)
        Me.grenade_key.TabIndex = 170
        Me.grenade_key.typeKey = Global.DORMELIO.enumTypeKey.loadout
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
        Me.jump_color.Location = New System.Drawing.Point(108, 453)
        Me.jump_color.maxSize = 180
        Me.jump_color.minSize = -180
        Me.jump_color.Name = "jump_color"
        Me.jump_color.numericValue = 0
        Me.jump_color.Size = New System.Drawing.Size(130, 30)
        Me.jump_color.TabIndex = 155
        '
        'fullmap_color
        '
        Me.fullmap_color.BackColor = System.Drawing.Color.Transparent
        Me.fullmap_color.Location = New System.Drawing.Point(108, 393)
        Me.fullmap_color.maxSize = 180
        Me.fullmap_color.minSize = -180
        Me.fullmap_color.Name = "fullmap_color"
        Me.fullmap_color.numericValue = 0
        Me.fullmap_color.Size = New System.Drawing.Size(130, 30)
        Me.fullmap_color.TabIndex = 154
        '
        'firemode_color
        '
        Me.firemode_color.BackColor = System.Drawing.Color.Transparent
        Me.firemode_color.Location = New System.Drawing.Point(108, 213)
        Me.firemode_color.maxSize = 180
        Me.firemode_color.minSize = -180
        Me.firemode_color.Name = "firemode_color"
        Me.firemode_color.numericValue = 0
        Me.firemode_color.Size = New System.Drawing.Size(130, 30)
        Me.firemode_color.TabIndex = 153
        '
        'menu_color
        '
        Me.menu_color.BackColor = System.Drawing.Color.Transparent
        Me.menu_color.Location = New System.Drawing.Point(108, 333)
        Me.menu_color.maxSize = 180
        Me.menu_color.minSize = -180
        Me.menu_color.Name = "menu_color"
        Me.menu_color.numericValue = 0
        Me.menu_color.Size = New System.Drawing.Size(130, 30)
        Me.menu_color.TabIndex = 152
        '
        'prone_color
        '
        Me.prone_color.BackColor = System.Drawing.Color.Transparent
        Me.prone_color.Location = New System.Drawing.Point(108, 153)
        Me.prone_color.maxSize = 180
        Me.prone_color.minSize = -180
        Me.prone_color.Name = "prone_color"
        Me.prone_color.numericValue = 0
        Me.prone_color.Size = New System.Drawing.Size(130, 30)
        Me.prone_color.TabIndex = 156
        '
        'steadyscope_color
        '
        Me.steadyscope_color.BackColor = System.Drawing.Color.Transparent
        Me.steadyscope_color.Location = New System.Drawing.Point(108, 423)
        Me.steadyscope_color.maxSize = 180
        Me.steadyscope_color.minSize = -180
        Me.steadyscope_color.Name = "steadyscope_color"
        Me.steadyscope_color.numericValue = 0
        Me.steadyscope_color.Size = New System.Drawing.Size(130, 30)
        Me.steadyscope_color.TabIndex = 151
        '
        'mapzoom_color
        '
        Me.mapzoom_color.BackColor = System.Drawing.Color.Transparent
        Me.mapzoom_color.Location = New System.Drawing.Point(108, 363)
        Me.mapzoom_color.maxSize = 180
        Me.mapzoom_color.minSize = -180
        Me.mapzoom_color.Name = "mapzoom_color"
        Me.mapzoom_color.numericValue = 0
        Me.mapzoom_color.Size = New System.Drawing.Size(130, 30)
        Me.mapzoom_color.TabIndex = 143
        '
        'reload_color
        '
        Me.reload_color.BackColor = System.Drawing.Color.Transparent
        Me.reload_color.Location = New System.Drawing.Point(108, 183)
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
        Me.scoreboard_color.Location = New System.Drawing.Point(108, 303)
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
        Me.crouch_color.Location = New System.Drawing.Point(108, 123)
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
        Me.actionuse_color.Location = New System.Drawing.Point(108, 273)
        Me.actionuse_color.maxSize = 180
        Me.actionuse_color.minSize = -180
        Me.actionuse_color.Name = "actionuse_color"
        Me.actionuse_color.numericValue = 0
        Me.actionuse_color.Size = New System.Drawing.Size(130, 30)
        Me.actionuse_color.TabIndex = 147
        '
        'knife_color
        '
        Me.knife_color.BackColor = System.Drawing.Color.Transparent
        Me.knife_color.Location = New System.Drawing.Point(108, 93)
        Me.knife_color.maxSize = 180
        Me.knife_color.minSize = -180
        Me.knife_color.Name = "knife_color"
        Me.knife_color.numericValue = 0
        Me.knife_color.Size = New System.Drawing.Size(130, 30)
        Me.knife_color.TabIndex = 146
        '
        'gasmask_color
        '
        Me.gasmask_color.BackColor = System.Drawing.Color.Transparent
        Me.gasmask_color.Location = New System.Drawing.Point(108, 243)
        Me.gasmask_color.maxSize = 180
        Me.gasmask_color.minSize = -180
        Me.gasmask_color.Name = "gasmask_color"
        Me.gasmask_color.numericValue = 0
        Me.gasmask_color.Size = New System.Drawing.Size(130, 30)
        Me.gasmask_color.TabIndex = 145
        '
        'grenade_color
        '
        Me.grenade_color.BackColor = System.Drawing.Color.Transparent
        Me.grenade_color.Location = New System.Drawing.Point(108, 63)
        Me.grenade_color.maxSize = 180
        Me.grenade_color.minSize = -180
        Me.grenade_color.Name = "grenade_color"
        Me.grenade_color.numericValue = 0
        Me.grenade_color.Size = New System.Drawing.Size(130, 30)
        Me.grenade_color.TabIndex = 144
        '
        'lbl_action_knife
        '
        Me.lbl_action_knife.BackColor = System.Drawing.Color.Transparent
        Me.lbl_action_knife.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl_action_knife.Font = New System.Drawing.Font("Vermin Vibes", 10.0!)
        Me.lbl_action_knife.ForeColor = System.Drawing.Color.White
        Me.lbl_action_knife.Glow = 9
        Me.lbl_action_knife.GlowColor = System.Drawing.Color.RoyalBlue
        Me.lbl_action_knife.Location = New System.Drawing.Point(22, 93)
        Me.lbl_action_knife.Name = "lbl_action_knife"
        Me.lbl_action_knife.ShadowColor = System.Drawing.Color.Black
        Me.lbl_action_knife.ShadowOffset = New System.Drawing.Point(6, 6)
        Me.lbl_action_knife.ShadowState = True
        Me.lbl_action_knife.Size = New System.Drawing.Size(86, 30)
        Me.lbl_action_knife.TabIndex = 130
        Me.lbl_action_knife.Text = "Knife"
        Me.lbl_action_knife.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lbl_action_steadyscope
        '
        Me.lbl_action_steadyscope.BackColor = System.Drawing.Color.Transparent
        Me.lbl_action_steadyscope.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl_action_steadyscope.Font = New System.Drawing.Font("Vermin Vibes", 10.0!)
        Me.lbl_action_steadyscope.ForeColor = System.Drawing.Color.White
        Me.lbl_action_steadyscope.Glow = 9
        Me.lbl_action_steadyscope.GlowColor = System.Drawing.Color.RoyalBlue
        Me.lbl_action_steadyscope.Location = New System.Drawing.Point(22, 423)
        Me.lbl_action_steadyscope.Name = "lbl_action_steadyscope"
        Me.lbl_action_steadyscope.ShadowColor = System.Drawing.Color.Black
        Me.lbl_action_steadyscope.ShadowOffset = New System.Drawing.Point(6, 6)
        Me.lbl_action_steadyscope.ShadowState = True
        Me.lbl_action_steadyscope.Size = New System.Drawing.Size(86, 30)
        Me.lbl_action_steadyscope.TabIndex = 131
        Me.lbl_action_steadyscope.Text = "STEADYSCOPE"
        Me.lbl_action_steadyscope.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lbl_action_fullmap
        '
        Me.lbl_action_fullmap.BackColor = System.Drawing.Color.Transparent
        Me.lbl_action_fullmap.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl_action_fullmap.Font = New System.Drawing.Font("Vermin Vibes", 10.0!)
        Me.lbl_action_fullmap.ForeColor = System.Drawing.Color.White
        Me.lbl_action_fullmap.Glow = 9
        Me.lbl_action_fullmap.GlowColor = System.Drawing.Color.RoyalBlue
        Me.lbl_action_fullmap.Location = New System.Drawing.Point(22, 393)
        Me.lbl_action_fullmap.Name = "lbl_action_fullmap"
        Me.lbl_action_fullmap.ShadowColor = System.Drawing.Color.Black
        Me.lbl_action_fullmap.ShadowOffset = New System.Drawing.Point(6, 6)
        Me.lbl_action_fullmap.ShadowState = True
        Me.lbl_action_fullmap.Size = New System.Drawing.Size(86, 30)
        Me.lbl_action_fullmap.TabIndex = 135
        Me.lbl_action_fullmap.Text = "FULL MAP"
        Me.lbl_action_fullmap.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lbl_action_mapzoom
        '
        Me.lbl_action_mapzoom.BackColor = System.Drawing.Color.Transparent
        Me.lbl_action_mapzoom.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl_action_mapzoom.Font = New System.Drawing.Font("Vermin Vibes", 10.0!)
        Me.lbl_action_mapzoom.ForeColor = System.Drawing.Color.White
        Me.lbl_action_mapzoom.Glow = 9
        Me.lbl_action_mapzoom.GlowColor = System.Drawing.Color.RoyalBlue
        Me.lbl_action_mapzoom.Location = New System.Drawing.Point(22, 363)
        Me.lbl_action_mapzoom.Name = "lbl_action_mapzoom"
        Me.lbl_action_mapzoom.ShadowColor = System.Drawing.Color.Black
        Me.lbl_action_mapzoom.ShadowOffset = New System.Drawing.Point(6, 6)
        Me.lbl_action_mapzoom.ShadowState = True
        Me.lbl_action_mapzoom.Size = New System.Drawing.Size(86, 30)
        Me.lbl_action_mapzoom.TabIndex = 132
        Me.lbl_action_mapzoom.Text = "Map Zoom"
        Me.lbl_action_mapzoom.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lbl_action_firemode
        '
        Me.lbl_action_firemode.BackColor = System.Drawing.Color.Transparent
        Me.lbl_action_firemode.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl_action_firemode.Font = New System.Drawing.Font("Vermin Vibes", 10.0!)
        Me.lbl_action_firemode.ForeColor = System.Drawing.Color.White
        Me.lbl_action_firemode.Glow = 9
        Me.lbl_action_firemode.GlowColor = System.Drawing.Color.RoyalBlue
        Me.lbl_action_firemode.Location = New System.Drawing.Point(22, 213)
        Me.lbl_action_firemode.Name = "lbl_action_firemode"
        Me.lbl_action_firemode.ShadowColor = System.Drawing.Color.Black
        Me.lbl_action_firemode.ShadowOffset = New System.Drawing.Point(6, 6)
        Me.lbl_action_firemode.ShadowState = True
        Me.lbl_action_firemode.Size = New System.Drawing.Size(86, 30)
        Me.lbl_action_firemode.TabIndex = 133
        Me.lbl_action_firemode.Text = "Fire Mode"
        Me.lbl_action_firemode.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lbl_action_menu
        '
        Me.lbl_action_menu.BackColor = System.Drawing.Color.Transparent
        Me.lbl_action_menu.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl_action_menu.Font = New System.Drawing.Font("Vermin Vibes", 10.0!)
        Me.lbl_action_menu.ForeColor = System.Drawing.Color.White
        Me.lbl_action_menu.Glow = 9
        Me.lbl_action_menu.GlowColor = System.Drawing.Color.RoyalBlue
        Me.lbl_action_menu.Location = New System.Drawing.Point(22, 333)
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
        Me.lbl_action_reload.Location = New System.Drawing.Point(22, 183)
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
        Me.lbl_action_scoreboard.Location = New System.Drawing.Point(22, 303)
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
        Me.lbl_action_use.Location = New System.Drawing.Point(22, 273)
        Me.lbl_action_use.Name = "lbl_action_use"
        Me.lbl_action_use.ShadowColor = System.Drawing.Color.Black
        Me.lbl_action_use.ShadowOffset = New System.Drawing.Point(6, 6)
        Me.lbl_action_use.ShadowState = True
        Me.lbl_action_use.Size = New System.Drawing.Size(86, 30)
        Me.lbl_action_use.TabIndex = 137
        Me.lbl_action_use.Text = "Action Use"
        Me.lbl_action_use.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lbl_action_gasmask
        '
        Me.lbl_action_gasmask.BackColor = System.Drawing.Color.Transparent
        Me.lbl_action_gasmask.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl_action_gasmask.Font = New System.Drawing.Font("Vermin Vibes", 10.0!)
        Me.lbl_action_gasmask.ForeColor = System.Drawing.Color.White
        Me.lbl_action_gasmask.Glow = 9
        Me.lbl_action_gasmask.GlowColor = System.Drawing.Color.RoyalBlue
        Me.lbl_action_gasmask.Location = New System.Drawing.Point(22, 243)
        Me.lbl_action_gasmask.Name = "lbl_action_gasmask"
        Me.lbl_action_gasmask.ShadowColor = System.Drawing.Color.Black
        Me.lbl_action_gasmask.ShadowOffset = New System.Drawing.Point(6, 6)
        Me.lbl_action_gasmask.ShadowState = True
        Me.lbl_action_gasmask.Size = New System.Drawing.Size(86, 30)
        Me.lbl_action_gasmask.TabIndex = 138
        Me.lbl_action_gasmask.Text = "Weapon Light"
        Me.lbl_action_gasmask.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lbl_action_jump
        '
        Me.lbl_action_jump.BackColor = System.Drawing.Color.Transparent
        Me.lbl_action_jump.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl_action_jump.Font = New System.Drawing.Font("Vermin Vibes", 10.0!)
        Me.lbl_action_jump.ForeColor = System.Drawing.Color.White
        Me.lbl_action_jump.Glow = 9
        Me.lbl_action_jump.GlowColor = System.Drawing.Color.RoyalBlue
        Me.lbl_action_jump.Location = New System.Drawing.Point(22, 453)
        Me.lbl_action_jump.Name = "lbl_action_jump"
        Me.lbl_action_jump.ShadowColor = System.Drawing.Color.Black
        Me.lbl_action_jump.ShadowOffset = New System.Drawing.Point(6, 6)
        Me.lbl_action_jump.ShadowState = True
        Me.lbl_action_jump.Size = New System.Drawing.Size(86, 30)
        Me.lbl_action_jump.TabIndex = 139
        Me.lbl_action_jump.Text = "Jump"
        Me.lbl_action_jump.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lbl_action_prone
        '
        Me.lbl_action_prone.BackColor = System.Drawing.Color.Transparent
        Me.lbl_action_prone.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl_action_prone.Font = New System.Drawing.Font("Vermin Vibes", 10.0!)
        Me.lbl_action_prone.ForeColor = System.Drawing.Color.White
        Me.lbl_action_prone.Glow = 9
        Me.lbl_action_prone.GlowColor = System.Drawing.Color.RoyalBlue
        Me.lbl_action_prone.Location = New System.Drawing.Point(22, 153)
        Me.lbl_action_prone.Name = "lbl_action_prone"
        Me.lbl_action_prone.ShadowColor = System.Drawing.Color.Black
        Me.lbl_action_prone.ShadowOffset = New System.Drawing.Point(6, 6)
        Me.lbl_action_prone.ShadowState = True
        Me.lbl_action_prone.Size = New System.Drawing.Size(86, 30)
        Me.lbl_action_prone.TabIndex = 140
        Me.lbl_action_prone.Text = "Prone"
        Me.lbl_action_prone.TextAlign = System.Drawing.ContentAlignment.MiddleRight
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
        'lbl_action_grenade
        '
        Me.lbl_action_grenade.BackColor = System.Drawing.Color.Transparent
        Me.lbl_action_grenade.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl_action_grenade.Font = New System.Drawing.Font("Vermin Vibes", 10.0!)
        Me.lbl_action_grenade.ForeColor = System.Drawing.Color.White
        Me.lbl_action_grenade.Glow = 9
        Me.lbl_action_grenade.GlowColor = System.Drawing.Color.RoyalBlue
        Me.lbl_action_grenade.Location = New System.Drawing.Point(22, 63)
        Me.lbl_action_grenade.Name = "lbl_action_grenade"
        Me.lbl_action_grenade.ShadowColor = System.Drawing.Color.Black
        Me.lbl_action_grenade.ShadowOffset = New System.Drawing.Point(6, 6)
        Me.lbl_action_grenade.ShadowState = True
        Me.lbl_action_grenade.Size = New System.Drawing.Size(86, 30)
        Me.lbl_action_grenade.TabIndex = 142
        Me.lbl_action_grenade.Text = "Grenade"
        Me.lbl_action_grenade.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lbl_action_crouch
        '
        Me.lbl_action_crouch.BackColor = System.Drawing.Color.Transparent
        Me.lbl_action_crouch.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl_action_crouch.Font = New System.Drawing.Font("Vermin Vibes", 10.0!)
        Me.lbl_action_crouch.ForeColor = System.Drawing.Color.White
        Me.lbl_action_crouch.Glow = 9
        Me.lbl_action_crouch.GlowColor = System.Drawing.Color.RoyalBlue
        Me.lbl_action_crouch.Location = New System.Drawing.Point(22, 123)
        Me.lbl_action_crouch.Name = "lbl_action_crouch"
        Me.lbl_action_crouch.ShadowColor = System.Drawing.Color.Black
        Me.lbl_action_crouch.ShadowOffset = New System.Drawing.Point(6, 6)
        Me.lbl_action_crouch.ShadowState = True
        Me.lbl_action_crouch.Size = New System.Drawing.Size(86, 30)
        Me.lbl_action_crouch.TabIndex = 129
        Me.lbl_action_crouch.Text = "Crouch"
        Me.lbl_action_crouch.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'mse_control_Keybinding_action_BF3
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.ControlDarkDark
        Me.Controls.Add(Me.lbl_action_title)
        Me.Controls.Add(Me.jump_key)
        Me.Controls.Add(Me.steadyscope_key)
        Me.Controls.Add(Me.mapzoom_key)
        Me.Controls.Add(Me.firemode_key)
        Me.Controls.Add(Me.scoreboard_key)
        Me.Controls.Add(Me.prone_key)
        Me.Controls.Add(Me.fullmap_key)
        Me.Controls.Add(Me.menu_key)
        Me.Controls.Add(Me.reload_key)
        Me.Controls.Add(Me.crouch_key)
        Me.Controls.Add(Me.actionuse_key)
        Me.Controls.Add(Me.knife_key)
        Me.Controls.Add(Me.gasmask_key)
        Me.Controls.Add(Me.grenade_key)
        Me.Controls.Add(Me.all_color)
        Me.Controls.Add(Me.jump_color)
        Me.Controls.Add(Me.fullmap_color)
        Me.Controls.Add(Me.firemode_color)
        Me.Controls.Add(Me.menu_color)
        Me.Controls.Add(Me.prone_color)
        Me.Controls.Add(Me.steadyscope_color)
        Me.Controls.Add(Me.mapzoom_color)
        Me.Controls.Add(Me.reload_color)
        Me.Controls.Add(Me.scoreboard_color)
        Me.Controls.Add(Me.crouch_color)
        Me.Controls.Add(Me.actionuse_color)
        Me.Controls.Add(Me.knife_color)
        Me.Controls.Add(Me.gasmask_color)
        Me.Controls.Add(Me.grenade_color)
        Me.Controls.Add(Me.lbl_action_knife)
        Me.Controls.Add(Me.lbl_action_steadyscope)
        Me.Controls.Add(Me.lbl_action_fullmap)
        Me.Controls.Add(Me.lbl_action_mapzoom)
        Me.Controls.Add(Me.lbl_action_firemode)
        Me.Controls.Add(Me.lbl_action_menu)
        Me.Controls.Add(Me.lbl_action_reload)
        Me.Controls.Add(Me.lbl_action_scoreboard)
        Me.Controls.Add(Me.lbl_action_use)
        Me.Controls.Add(Me.lbl_action_gasmask)
        Me.Controls.Add(Me.lbl_action_jump)
        Me.Controls.Add(Me.lbl_action_prone)
        Me.Controls.Add(Me.lbl_clickAll)
        Me.Controls.Add(Me.lbl_action_grenade)
        Me.Controls.Add(Me.lbl_action_crouch)
        Me.DoubleBuffered = True
        Me.Name = "mse_control_Keybinding_action_BF3"
        Me.Size = New System.Drawing.Size(400, 500)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents lbl_action_title As mseLabel
    Friend WithEvents jump_key As mse_control_keylabel
    Friend WithEvents steadyscope_key As mse_control_keylabel
    Friend WithEvents mapzoom_key As mse_control_keylabel
    Friend WithEvents firemode_key As mse_control_keylabel
    Friend WithEvents scoreboard_key As mse_control_keylabel
    Friend WithEvents prone_key As mse_control_keylabel
    Friend WithEvents fullmap_key As mse_control_keylabel
    Friend WithEvents menu_key As mse_control_keylabel
    Friend WithEvents reload_key As mse_control_keylabel
    Friend WithEvents crouch_key As mse_control_keylabel
    Friend WithEvents actionuse_key As mse_control_keylabel
    Friend WithEvents knife_key As mse_control_keylabel
    Friend WithEvents gasmask_key As mse_control_keylabel
    Friend WithEvents grenade_key As mse_control_keylabel
    Friend WithEvents jump_color As mse_small_colorpicker
    Friend WithEvents fullmap_color As mse_small_colorpicker
    Friend WithEvents firemode_color As mse_small_colorpicker
    Friend WithEvents menu_color As mse_small_colorpicker
    Friend WithEvents prone_color As mse_small_colorpicker
    Friend WithEvents steadyscope_color As mse_small_colorpicker
    Friend WithEvents mapzoom_color As mse_small_colorpicker
    Friend WithEvents reload_color As mse_small_colorpicker
    Friend WithEvents scoreboard_color As mse_small_colorpicker
    Friend WithEvents crouch_color As mse_small_colorpicker
    Friend WithEvents actionuse_color As mse_small_colorpicker
    Friend WithEvents knife_color As mse_small_colorpicker
    Friend WithEvents gasmask_color As mse_small_colorpicker
    Friend WithEvents grenade_color As mse_small_colorpicker
    Friend WithEvents lbl_action_knife As mseLabel
    Friend WithEvents lbl_action_steadyscope As mseLabel
    Friend WithEvents lbl_action_fullmap As mseLabel
    Friend WithEvents lbl_action_mapzoom As mseLabel
    Friend WithEvents lbl_action_firemode As mseLabel
    Friend WithEvents lbl_action_menu As mseLabel
    Friend WithEvents lbl_action_reload As mseLabel
    Friend WithEvents lbl_action_scoreboard As mseLabel
    Friend WithEvents lbl_action_use As mseLabel
    Friend WithEvents lbl_action_gasmask As mseLabel
    Friend WithEvents lbl_action_jump As mseLabel
    Friend WithEvents lbl_action_prone As mseLabel
    Friend WithEvents lbl_action_grenade As mseLabel
    Friend WithEvents lbl_action_crouch As mseLabel
    Friend WithEvents all_color As mse_small_colorpicker
    Friend WithEvents lbl_clickAll As mseLabel

End Class
