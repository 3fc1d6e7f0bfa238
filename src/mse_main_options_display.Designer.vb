<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class mse_main_options_display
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
        Me.onScreen_live_value = New DORMELIO.mse_numeric_Horizontal()
        Me.onScreen_main_value = New DORMELIO.mse_numeric_Horizontal()
        Me.secondary_resolution_value = New DORMELIO.mseLabel()
        Me.primary_resolution_value = New DORMELIO.mseLabel()
        Me.third_resolution_value = New DORMELIO.mseLabel()
        Me.lbl_third_title = New DORMELIO.mseLabel()
        Me.lbl_secondary_title = New DORMELIO.mseLabel()
        Me.lblPrimaryScreen = New DORMELIO.mseLabel()
        Me.AlwaysonTop_live_value = New DORMELIO.mseLabel()
        Me.AlwaysonTop_main_value = New DORMELIO.mseLabel()
        Me.StartPosition_live_value = New DORMELIO.mseLabel()
        Me.StartPosition_main_value = New DORMELIO.mseLabel()
        Me.button_save = New DORMELIO.mseLabel()
        Me.lbl_alwaysontop_live = New DORMELIO.mseLabel()
        Me.lbl_alwaysontop_main = New DORMELIO.mseLabel()
        Me.lbl_startposition_live = New DORMELIO.mseLabel()
        Me.lbl_multiscreen_title = New DORMELIO.mseLabel()
        Me.MseLabel19 = New DORMELIO.mseLabel()
        Me.lbl_Main_Title = New DORMELIO.mseLabel()
        Me.lblMultimonitorSupport = New DORMELIO.mseLabel()
        Me.lbl_startposition_main = New DORMELIO.mseLabel()
        Me.ScreenDetected_value = New DORMELIO.mseLabel()
        Me.autoresolution_value = New DORMELIO.mseLabel()
        Me.Position_live_value = New DORMELIO.mseLabel()
        Me.Position_main_value = New DORMELIO.mseLabel()
        Me.lbl_onscreen_live = New DORMELIO.mseLabel()
        Me.lbl_position_live = New DORMELIO.mseLabel()
        Me.lbl_position_main = New DORMELIO.mseLabel()
        Me.lbl_onscreen_main = New DORMELIO.mseLabel()
        Me.lblScreenDetected = New DORMELIO.mseLabel()
        Me.lbl_Autodetection = New DORMELIO.mseLabel()
        Me.Mse_control_device_Multimonitor1 = New DORMELIO.mse_control_device_Multimonitor()
        Me.SuspendLayout()
        '
        'onScreen_live_value
        '
        Me.onScreen_live_value.BackColor = System.Drawing.Color.Transparent
        Me.onScreen_live_value.Location = New System.Drawing.Point(242, 429)
        Me.onScreen_live_value.maxSize = 3
        Me.onScreen_live_value.minSize = 1
        Me.onScreen_live_value.Name = "onScreen_live_value"
        Me.onScreen_live_value.numericValue = 1
        Me.onScreen_live_value.Size = New System.Drawing.Size(115, 40)
        Me.onScreen_live_value.TabIndex = 94
        '
        'onScreen_main_value
        '
        Me.onScreen_main_value.BackColor = System.Drawing.Color.Transparent
        Me.onScreen_main_value.Location = New System.Drawing.Point(242, 218)
        Me.onScreen_main_value.maxSize = 3
        Me.onScreen_main_value.minSize = 1
        Me.onScreen_main_value.Name = "onScreen_main_value"
        Me.onScreen_main_value.numericValue = 1
        Me.onScreen_main_value.Size = New System.Drawing.Size(115, 40)
        Me.onScreen_main_value.TabIndex = 94
        '
        'secondary_resolution_value
        '
        Me.secondary_resolution_value.BackColor = System.Drawing.Color.Transparent
        Me.secondary_resolution_value.Cursor = System.Windows.Forms.Cursors.Default
        Me.secondary_resolution_value.Font = New System.Drawing.Font("Vermin Vibes", 12.0!)
        Me.secondary_resolution_value.ForeColor = System.Drawing.Color.White
        Me.secondary_resolution_value.Glow = 9
        Me.secondary_resolution_value.GlowColor = System.Drawing.Color.RoyalBlue
        Me.secondary_resolution_value.Location = New System.Drawing.Point(749, 417)
        Me.secondary_resolution_value.Name = "secondary_resolution_value"
        Me.secondary_resolution_value.ShadowColor = System.Drawing.Color.Black
        Me.secondary_resolution_value.ShadowOffset = New System.Drawing.Point(6, 6)
        Me.secondary_resolution_value.ShadowState = True
        Me.secondary_resolution_value.Size = New System.Drawing.Size(134, 30)
        Me.secondary_resolution_value.TabIndex = 93
        Me.secondary_resolution_value.Text = "( 1920 * 1080 )"
        '
        'primary_resolution_value
        '
        Me.primary_resolution_value.BackColor = System.Drawing.Color.Transparent
        Me.primary_resolution_value.Cursor = System.Windows.Forms.Cursors.Default
        Me.primary_resolution_value.Font = New System.Drawing.Font("Vermin Vibes", 12.0!)
        Me.primary_resolution_value.ForeColor = System.Drawing.Color.White
        Me.primary_resolution_value.Glow = 9
        Me.primary_resolution_value.GlowColor = System.Drawing.Color.RoyalBlue
        Me.primary_resolution_value.Location = New System.Drawing.Point(592, 417)
        Me.primary_resolution_value.Name = "primary_resolution_value"
        Me.primary_resolution_value.ShadowColor = System.Drawing.Color.Black
        Me.primary_resolution_value.ShadowOffset = New System.Drawing.Point(6, 6)
        Me.primary_resolution_value.ShadowState = True
        Me.primary_resolution_value.Size = New System.Drawing.Size(134, 30)
        Me.primary_resolution_value.TabIndex = 93
        Me.primary_resolution_value.Text = "( 1920 * 1080 )"
        '
        'third_resolution_value
        '
        Me.third_resolution_value.BackColor = System.Drawing.Color.Transparent
        Me.third_resolution_value.Cursor = System.Windows.Forms.Cursors.Default
        Me.third_resolution_value.Font = New System.Drawing.Font("Vermin Vibes", 12.0!)
        Me.third_resolution_value.ForeColor = System.Drawing.Color.White
        Me.third_resolution_value.Glow = 9
        Me.third_resolution_value.GlowColor = System.Drawing.Color.RoyalBlue
        Me.third_resolution_value.Location = New System.Drawing.Point(426, 417)
        Me.third_resolution_value.Name = "third_resolution_value"
        Me.third_resolution_value.ShadowColor = System.Drawing.Color.Black
        Me.third_resolution_value.ShadowOffset = New System.Drawing.Point(6, 6)
        Me.third_resolution_value.ShadowState = True
        Me.third_resolution_value.Size = New System.Drawing.Size(134, 30)
        Me.third_resolution_value.TabIndex = 93
        Me.third_resolution_value.Text = "( 1920 * 1080 )"
        '
        'lbl_third_title
        '
        Me.lbl_third_title.BackColor = System.Drawing.Color.Transparent
        Me.lbl_third_title.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl_third_title.Font = New System.Drawing.Font("Vermin Vibes", 12.0!)
        Me.lbl_third_title.ForeColor = System.Drawing.Color.White
        Me.lbl_third_title.Glow = 9
        Me.lbl_third_title.GlowColor = System.Drawing.Color.RoyalBlue
        Me.lbl_third_title.Location = New System.Drawing.Point(444, 387)
        Me.lbl_third_title.Name = "lbl_third_title"
        Me.lbl_third_title.ShadowColor = System.Drawing.Color.Black
        Me.lbl_third_title.ShadowOffset = New System.Drawing.Point(6, 6)
        Me.lbl_third_title.ShadowState = True
        Me.lbl_third_title.Size = New System.Drawing.Size(99, 30)
        Me.lbl_third_title.TabIndex = 93
        Me.lbl_third_title.Text = "Third"
        '
        'lbl_secondary_title
        '
        Me.lbl_secondary_title.BackColor = System.Drawing.Color.Transparent
        Me.lbl_secondary_title.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl_secondary_title.Font = New System.Drawing.Font("Vermin Vibes", 12.0!)
        Me.lbl_secondary_title.ForeColor = System.Drawing.Color.White
        Me.lbl_secondary_title.Glow = 9
        Me.lbl_secondary_title.GlowColor = System.Drawing.Color.RoyalBlue
        Me.lbl_secondary_title.Location = New System.Drawing.Point(767, 387)
        Me.lbl_secondary_title.Name = "lbl_secondary_title"
        Me.lbl_secondary_title.ShadowColor = System.Drawing.Color.Black
        Me.lbl_secondary_title.ShadowOffset = New System.Drawing.Point(6, 6)
        Me.lbl_secondary_title.ShadowState = True
        Me.lbl_secondary_title.Size = New System.Drawing.Size(99, 30)
        Me.lbl_secondary_title.TabIndex = 93
        Me.lbl_secondary_title.Text = "Secondary"
        '
        'lblPrimaryScreen
        '
        Me.lblPrimaryScreen.BackColor = System.Drawing.Color.Transparent
        Me.lblPrimaryScreen.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblPrimaryScreen.Font = New System.Drawing.Font("Vermin Vibes", 12.0!)
        Me.lblPrimaryScreen.ForeColor = System.Drawing.Color.White
        Me.lblPrimaryScreen.Glow = 9
        Me.lblPrimaryScreen.GlowColor = System.Drawing.Color.RoyalBlue
        Me.lblPrimaryScreen.Location = New System.Drawing.Point(610, 387)
        Me.lblPrimaryScreen.Name = "lblPrimaryScreen"
        Me.lblPrimaryScreen.ShadowColor = System.Drawing.Color.Black
        Me.lblPrimaryScreen.ShadowOffset = New System.Drawing.Point(6, 6)
        Me.lblPrimaryScreen.ShadowState = True
        Me.lblPrimaryScreen.Size = New System.Drawing.Size(99, 30)
        Me.lblPrimaryScreen.TabIndex = 93
        Me.lblPrimaryScreen.Text = "Primary"
        '
        'AlwaysonTop_live_value
        '
        Me.AlwaysonTop_live_value.BackColor = System.Drawing.Color.Transparent
        Me.AlwaysonTop_live_value.Cursor = System.Windows.Forms.Cursors.Hand
        Me.AlwaysonTop_live_value.Font = New System.Drawing.Font("Vermin Vibes", 14.0!)
        Me.AlwaysonTop_live_value.ForeColor = System.Drawing.Color.White
        Me.AlwaysonTop_live_value.Glow = 9
        Me.AlwaysonTop_live_value.GlowColor = System.Drawing.Color.DarkRed
        Me.AlwaysonTop_live_value.Location = New System.Drawing.Point(242, 349)
        Me.AlwaysonTop_live_value.Name = "AlwaysonTop_live_value"
        Me.AlwaysonTop_live_value.ShadowColor = System.Drawing.Color.Black
        Me.AlwaysonTop_live_value.ShadowOffset = New System.Drawing.Point(6, 6)
        Me.AlwaysonTop_live_value.ShadowState = True
        Me.AlwaysonTop_live_value.Size = New System.Drawing.Size(105, 40)
        Me.AlwaysonTop_live_value.TabIndex = 84
        Me.AlwaysonTop_live_value.Text = "true"
        '
        'AlwaysonTop_main_value
        '
        Me.AlwaysonTop_main_value.BackColor = System.Drawing.Color.Transparent
        Me.AlwaysonTop_main_value.Cursor = System.Windows.Forms.Cursors.Hand
        Me.AlwaysonTop_main_value.Font = New System.Drawing.Font("Vermin Vibes", 14.0!)
        Me.AlwaysonTop_main_value.ForeColor = System.Drawing.Color.White
        Me.AlwaysonTop_main_value.Glow = 9
        Me.AlwaysonTop_main_value.GlowColor = System.Drawing.Color.DarkRed
        Me.AlwaysonTop_main_value.Location = New System.Drawing.Point(242, 138)
        Me.AlwaysonTop_main_value.Name = "AlwaysonTop_main_value"
        Me.AlwaysonTop_main_value.ShadowColor = System.Drawing.Color.Black
        Me.AlwaysonTop_main_value.ShadowOffset = New System.Drawing.Point(6, 6)
        Me.AlwaysonTop_main_value.ShadowState = True
        Me.AlwaysonTop_main_value.Size = New System.Drawing.Size(105, 40)
        Me.AlwaysonTop_main_value.TabIndex = 84
        Me.AlwaysonTop_main_value.Text = "true"
        '
        'StartPosition_live_value
        '
        Me.StartPosition_live_value.BackColor = System.Drawing.Color.Transparent
        Me.StartPosition_live_value.Cursor = System.Windows.Forms.Cursors.Hand
        Me.StartPosition_live_value.Font = New System.Drawing.Font("Vermin Vibes", 14.0!)
        Me.StartPosition_live_value.ForeColor = System.Drawing.Color.White
        Me.StartPosition_live_value.Glow = 9
        Me.StartPosition_live_value.GlowColor = System.Drawing.Color.DarkRed
        Me.StartPosition_live_value.Location = New System.Drawing.Point(228, 469)
        Me.StartPosition_live_value.Name = "StartPosition_live_value"
        Me.StartPosition_live_value.ShadowColor = System.Drawing.Color.Black
        Me.StartPosition_live_value.ShadowOffset = New System.Drawing.Point(6, 6)
        Me.StartPosition_live_value.ShadowState = True
        Me.StartPosition_live_value.Size = New System.Drawing.Size(132, 40)
        Me.StartPosition_live_value.TabIndex = 84
        Me.StartPosition_live_value.Text = "topright"
        '
        'StartPosition_main_value
        '
        Me.StartPosition_main_value.BackColor = System.Drawing.Color.Transparent
        Me.StartPosition_main_value.Cursor = System.Windows.Forms.Cursors.Hand
        Me.StartPosition_main_value.Font = New System.Drawing.Font("Vermin Vibes", 14.0!)
        Me.StartPosition_main_value.ForeColor = System.Drawing.Color.White
        Me.StartPosition_main_value.Glow = 9
        Me.StartPosition_main_value.GlowColor = System.Drawing.Color.DarkRed
        Me.StartPosition_main_value.Location = New System.Drawing.Point(242, 258)
        Me.StartPosition_main_value.Name = "StartPosition_main_value"
        Me.StartPosition_main_value.ShadowColor = System.Drawing.Color.Black
        Me.StartPosition_main_value.ShadowOffset = New System.Drawing.Point(6, 6)
        Me.StartPosition_main_value.ShadowState = True
        Me.StartPosition_main_value.Size = New System.Drawing.Size(105, 40)
        Me.StartPosition_main_value.TabIndex = 84
        Me.StartPosition_main_value.Text = "Center"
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
        'lbl_alwaysontop_live
        '
        Me.lbl_alwaysontop_live.BackColor = System.Drawing.Color.Transparent
        Me.lbl_alwaysontop_live.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl_alwaysontop_live.Font = New System.Drawing.Font("Vermin Vibes", 14.0!)
        Me.lbl_alwaysontop_live.ForeColor = System.Drawing.Color.White
        Me.lbl_alwaysontop_live.Glow = 9
        Me.lbl_alwaysontop_live.GlowColor = System.Drawing.Color.RoyalBlue
        Me.lbl_alwaysontop_live.Location = New System.Drawing.Point(27, 349)
        Me.lbl_alwaysontop_live.Name = "lbl_alwaysontop_live"
        Me.lbl_alwaysontop_live.ShadowColor = System.Drawing.Color.Black
        Me.lbl_alwaysontop_live.ShadowOffset = New System.Drawing.Point(6, 6)
        Me.lbl_alwaysontop_live.ShadowState = True
        Me.lbl_alwaysontop_live.Size = New System.Drawing.Size(162, 40)
        Me.lbl_alwaysontop_live.TabIndex = 83
        Me.lbl_alwaysontop_live.Text = "Always on Top"
        Me.lbl_alwaysontop_live.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl_alwaysontop_main
        '
        Me.lbl_alwaysontop_main.BackColor = System.Drawing.Color.Transparent
        Me.lbl_alwaysontop_main.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl_alwaysontop_main.Font = New System.Drawing.Font("Vermin Vibes", 14.0!)
        Me.lbl_alwaysontop_main.ForeColor = System.Drawing.Color.White
        Me.lbl_alwaysontop_main.Glow = 9
        Me.lbl_alwaysontop_main.GlowColor = System.Drawing.Color.RoyalBlue
        Me.lbl_alwaysontop_main.Location = New System.Drawing.Point(26, 138)
        Me.lbl_alwaysontop_main.Name = "lbl_alwaysontop_main"
        Me.lbl_alwaysontop_main.ShadowColor = System.Drawing.Color.Black
        Me.lbl_alwaysontop_main.ShadowOffset = New System.Drawing.Point(6, 6)
        Me.lbl_alwaysontop_main.ShadowState = True
        Me.lbl_alwaysontop_main.Size = New System.Drawing.Size(163, 40)
        Me.lbl_alwaysontop_main.TabIndex = 83
        Me.lbl_alwaysontop_main.Text = "Always on Top"
        Me.lbl_alwaysontop_main.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl_startposition_live
        '
        Me.lbl_startposition_live.BackColor = System.Drawing.Color.Transparent
        Me.lbl_startposition_live.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl_startposition_live.Font = New System.Drawing.Font("Vermin Vibes", 14.0!)
        Me.lbl_startposition_live.ForeColor = System.Drawing.Color.White
        Me.lbl_startposition_live.Glow = 9
        Me.lbl_startposition_live.GlowColor = System.Drawing.Color.RoyalBlue
        Me.lbl_startposition_live.Location = New System.Drawing.Point(28, 469)
        Me.lbl_startposition_live.Name = "lbl_startposition_live"
        Me.lbl_startposition_live.ShadowColor = System.Drawing.Color.Black
        Me.lbl_startposition_live.ShadowOffset = New System.Drawing.Point(6, 6)
        Me.lbl_startposition_live.ShadowState = True
        Me.lbl_startposition_live.Size = New System.Drawing.Size(161, 40)
        Me.lbl_startposition_live.TabIndex = 83
        Me.lbl_startposition_live.Text = "start position"
        Me.lbl_startposition_live.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl_multiscreen_title
        '
        Me.lbl_multiscreen_title.BackColor = System.Drawing.Color.Transparent
        Me.lbl_multiscreen_title.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl_multiscreen_title.Font = New System.Drawing.Font("Vermin Vibes", 14.0!)
        Me.lbl_multiscreen_title.ForeColor = System.Drawing.Color.White
        Me.lbl_multiscreen_title.GlowColor = System.Drawing.Color.Olive
        Me.lbl_multiscreen_title.Location = New System.Drawing.Point(525, 108)
        Me.lbl_multiscreen_title.Name = "lbl_multiscreen_title"
        Me.lbl_multiscreen_title.ShadowColor = System.Drawing.Color.Black
        Me.lbl_multiscreen_title.ShadowOffset = New System.Drawing.Point(6, 6)
        Me.lbl_multiscreen_title.ShadowState = True
        Me.lbl_multiscreen_title.Size = New System.Drawing.Size(269, 30)
        Me.lbl_multiscreen_title.TabIndex = 90
        Me.lbl_multiscreen_title.Text = "MultiScreen"
        '
        'MseLabel19
        '
        Me.MseLabel19.BackColor = System.Drawing.Color.Transparent
        Me.MseLabel19.Cursor = System.Windows.Forms.Cursors.Default
        Me.MseLabel19.Font = New System.Drawing.Font("Vermin Vibes", 14.0!)
        Me.MseLabel19.ForeColor = System.Drawing.Color.White
        Me.MseLabel19.GlowColor = System.Drawing.Color.Olive
        Me.MseLabel19.Location = New System.Drawing.Point(27, 319)
        Me.MseLabel19.Name = "MseLabel19"
        Me.MseLabel19.ShadowColor = System.Drawing.Color.Black
        Me.MseLabel19.ShadowOffset = New System.Drawing.Point(6, 6)
        Me.MseLabel19.ShadowState = True
        Me.MseLabel19.Size = New System.Drawing.Size(87, 30)
        Me.MseLabel19.TabIndex = 90
        Me.MseLabel19.Text = "Live"
        Me.MseLabel19.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl_Main_Title
        '
        Me.lbl_Main_Title.BackColor = System.Drawing.Color.Transparent
        Me.lbl_Main_Title.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl_Main_Title.Font = New System.Drawing.Font("Vermin Vibes", 14.0!)
        Me.lbl_Main_Title.ForeColor = System.Drawing.Color.White
        Me.lbl_Main_Title.GlowColor = System.Drawing.Color.Olive
        Me.lbl_Main_Title.Location = New System.Drawing.Point(27, 108)
        Me.lbl_Main_Title.Name = "lbl_Main_Title"
        Me.lbl_Main_Title.ShadowColor = System.Drawing.Color.Black
        Me.lbl_Main_Title.ShadowOffset = New System.Drawing.Point(6, 6)
        Me.lbl_Main_Title.ShadowState = True
        Me.lbl_Main_Title.Size = New System.Drawing.Size(87, 30)
        Me.lbl_Main_Title.TabIndex = 90
        Me.lbl_Main_Title.Text = "Main"
        Me.lbl_Main_Title.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblMultimonitorSupport
        '
        Me.lblMultimonitorSupport.BackColor = System.Drawing.Color.Transparent
        Me.lblMultimonitorSupport.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblMultimonitorSupport.Font = New System.Drawing.Font("Vermin Vibes", 14.0!)
        Me.lblMultimonitorSupport.ForeColor = System.Drawing.Color.White
        Me.lblMultimonitorSupport.GlowColor = System.Drawing.Color.Olive
        Me.lblMultimonitorSupport.Location = New System.Drawing.Point(26, 17)
        Me.lblMultimonitorSupport.Name = "lblMultimonitorSupport"
        Me.lblMultimonitorSupport.ShadowColor = System.Drawing.Color.Black
        Me.lblMultimonitorSupport.ShadowOffset = New System.Drawing.Point(6, 6)
        Me.lblMultimonitorSupport.ShadowState = True
        Me.lblMultimonitorSupport.Size = New System.Drawing.Size(190, 30)
        Me.lblMultimonitorSupport.TabIndex = 90
        Me.lblMultimonitorSupport.Text = "Video Resolution"
        Me.lblMultimonitorSupport.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl_startposition_main
        '
        Me.lbl_startposition_main.BackColor = System.Drawing.Color.Transparent
        Me.lbl_startposition_main.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl_startposition_main.Font = New System.Drawing.Font("Vermin Vibes", 14.0!)
        Me.lbl_startposition_main.ForeColor = System.Drawing.Color.White
        Me.lbl_startposition_main.Glow = 9
        Me.lbl_startposition_main.GlowColor = System.Drawing.Color.RoyalBlue
        Me.lbl_startposition_main.Location = New System.Drawing.Point(26, 258)
        Me.lbl_startposition_main.Name = "lbl_startposition_main"
        Me.lbl_startposition_main.ShadowColor = System.Drawing.Color.Black
        Me.lbl_startposition_main.ShadowOffset = New System.Drawing.Point(6, 6)
        Me.lbl_startposition_main.ShadowState = True
        Me.lbl_startposition_main.Size = New System.Drawing.Size(163, 40)
        Me.lbl_startposition_main.TabIndex = 83
        Me.lbl_startposition_main.Text = "start position"
        Me.lbl_startposition_main.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ScreenDetected_value
        '
        Me.ScreenDetected_value.BackColor = System.Drawing.Color.Transparent
        Me.ScreenDetected_value.Cursor = System.Windows.Forms.Cursors.Default
        Me.ScreenDetected_value.Font = New System.Drawing.Font("Vermin Vibes", 14.0!)
        Me.ScreenDetected_value.ForeColor = System.Drawing.Color.White
        Me.ScreenDetected_value.Glow = 9
        Me.ScreenDetected_value.GlowColor = System.Drawing.Color.DarkRed
        Me.ScreenDetected_value.Location = New System.Drawing.Point(643, 168)
        Me.ScreenDetected_value.Name = "ScreenDetected_value"
        Me.ScreenDetected_value.ShadowColor = System.Drawing.Color.Black
        Me.ScreenDetected_value.ShadowOffset = New System.Drawing.Point(6, 6)
        Me.ScreenDetected_value.ShadowState = True
        Me.ScreenDetected_value.Size = New System.Drawing.Size(32, 30)
        Me.ScreenDetected_value.TabIndex = 88
        Me.ScreenDetected_value.Text = "2"
        '
        'autoresolution_value
        '
        Me.autoresolution_value.BackColor = System.Drawing.Color.Transparent
        Me.autoresolution_value.Cursor = System.Windows.Forms.Cursors.Hand
        Me.autoresolution_value.Font = New System.Drawing.Font("Vermin Vibes", 14.0!)
        Me.autoresolution_value.ForeColor = System.Drawing.Color.White
        Me.autoresolution_value.Glow = 9
        Me.autoresolution_value.GlowColor = System.Drawing.Color.DarkGreen
        Me.autoresolution_value.Location = New System.Drawing.Point(242, 47)
        Me.autoresolution_value.Name = "autoresolution_value"
        Me.autoresolution_value.ShadowColor = System.Drawing.Color.Black
        Me.autoresolution_value.ShadowOffset = New System.Drawing.Point(6, 6)
        Me.autoresolution_value.ShadowState = True
        Me.autoresolution_value.Size = New System.Drawing.Size(105, 40)
        Me.autoresolution_value.TabIndex = 88
        Me.autoresolution_value.Text = "true"
        '
        'Position_live_value
        '
        Me.Position_live_value.BackColor = System.Drawing.Color.Transparent
        Me.Position_live_value.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Position_live_value.Font = New System.Drawing.Font("Vermin Vibes", 14.0!)
        Me.Position_live_value.ForeColor = System.Drawing.Color.White
        Me.Position_live_value.Glow = 9
        Me.Position_live_value.GlowColor = System.Drawing.Color.DarkRed
        Me.Position_live_value.Location = New System.Drawing.Point(242, 389)
        Me.Position_live_value.Name = "Position_live_value"
        Me.Position_live_value.ShadowColor = System.Drawing.Color.Black
        Me.Position_live_value.ShadowOffset = New System.Drawing.Point(6, 6)
        Me.Position_live_value.ShadowState = True
        Me.Position_live_value.Size = New System.Drawing.Size(105, 40)
        Me.Position_live_value.TabIndex = 74
        Me.Position_live_value.Text = "Manual"
        '
        'Position_main_value
        '
        Me.Position_main_value.BackColor = System.Drawing.Color.Transparent
        Me.Position_main_value.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Position_main_value.Font = New System.Drawing.Font("Vermin Vibes", 14.0!)
        Me.Position_main_value.ForeColor = System.Drawing.Color.White
        Me.Position_main_value.Glow = 9
        Me.Position_main_value.GlowColor = System.Drawing.Color.DarkRed
        Me.Position_main_value.Location = New System.Drawing.Point(242, 178)
        Me.Position_main_value.Name = "Position_main_value"
        Me.Position_main_value.ShadowColor = System.Drawing.Color.Black
        Me.Position_main_value.ShadowOffset = New System.Drawing.Point(6, 6)
        Me.Position_main_value.ShadowState = True
        Me.Position_main_value.Size = New System.Drawing.Size(105, 40)
        Me.Position_main_value.TabIndex = 74
        Me.Position_main_value.Text = "Manual"
        '
        'lbl_onscreen_live
        '
        Me.lbl_onscreen_live.BackColor = System.Drawing.Color.Transparent
        Me.lbl_onscreen_live.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl_onscreen_live.Font = New System.Drawing.Font("Vermin Vibes", 14.0!)
        Me.lbl_onscreen_live.ForeColor = System.Drawing.Color.White
        Me.lbl_onscreen_live.Glow = 9
        Me.lbl_onscreen_live.GlowColor = System.Drawing.Color.RoyalBlue
        Me.lbl_onscreen_live.Location = New System.Drawing.Point(27, 429)
        Me.lbl_onscreen_live.Name = "lbl_onscreen_live"
        Me.lbl_onscreen_live.ShadowColor = System.Drawing.Color.Black
        Me.lbl_onscreen_live.ShadowOffset = New System.Drawing.Point(6, 6)
        Me.lbl_onscreen_live.ShadowState = True
        Me.lbl_onscreen_live.Size = New System.Drawing.Size(162, 40)
        Me.lbl_onscreen_live.TabIndex = 75
        Me.lbl_onscreen_live.Text = "on Screen"
        Me.lbl_onscreen_live.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl_position_live
        '
        Me.lbl_position_live.BackColor = System.Drawing.Color.Transparent
        Me.lbl_position_live.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl_position_live.Font = New System.Drawing.Font("Vermin Vibes", 14.0!)
        Me.lbl_position_live.ForeColor = System.Drawing.Color.White
        Me.lbl_position_live.Glow = 9
        Me.lbl_position_live.GlowColor = System.Drawing.Color.RoyalBlue
        Me.lbl_position_live.Location = New System.Drawing.Point(27, 389)
        Me.lbl_position_live.Name = "lbl_position_live"
        Me.lbl_position_live.ShadowColor = System.Drawing.Color.Black
        Me.lbl_position_live.ShadowOffset = New System.Drawing.Point(6, 6)
        Me.lbl_position_live.ShadowState = True
        Me.lbl_position_live.Size = New System.Drawing.Size(162, 40)
        Me.lbl_position_live.TabIndex = 73
        Me.lbl_position_live.Text = "Position"
        Me.lbl_position_live.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl_position_main
        '
        Me.lbl_position_main.BackColor = System.Drawing.Color.Transparent
        Me.lbl_position_main.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl_position_main.Font = New System.Drawing.Font("Vermin Vibes", 14.0!)
        Me.lbl_position_main.ForeColor = System.Drawing.Color.White
        Me.lbl_position_main.Glow = 9
        Me.lbl_position_main.GlowColor = System.Drawing.Color.RoyalBlue
        Me.lbl_position_main.Location = New System.Drawing.Point(26, 178)
        Me.lbl_position_main.Name = "lbl_position_main"
        Me.lbl_position_main.ShadowColor = System.Drawing.Color.Black
        Me.lbl_position_main.ShadowOffset = New System.Drawing.Point(6, 6)
        Me.lbl_position_main.ShadowState = True
        Me.lbl_position_main.Size = New System.Drawing.Size(163, 40)
        Me.lbl_position_main.TabIndex = 73
        Me.lbl_position_main.Text = "Position"
        Me.lbl_position_main.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl_onscreen_main
        '
        Me.lbl_onscreen_main.BackColor = System.Drawing.Color.Transparent
        Me.lbl_onscreen_main.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl_onscreen_main.Font = New System.Drawing.Font("Vermin Vibes", 14.0!)
        Me.lbl_onscreen_main.ForeColor = System.Drawing.Color.White
        Me.lbl_onscreen_main.Glow = 9
        Me.lbl_onscreen_main.GlowColor = System.Drawing.Color.RoyalBlue
        Me.lbl_onscreen_main.Location = New System.Drawing.Point(26, 218)
        Me.lbl_onscreen_main.Name = "lbl_onscreen_main"
        Me.lbl_onscreen_main.ShadowColor = System.Drawing.Color.Black
        Me.lbl_onscreen_main.ShadowOffset = New System.Drawing.Point(6, 6)
        Me.lbl_onscreen_main.ShadowState = True
        Me.lbl_onscreen_main.Size = New System.Drawing.Size(163, 40)
        Me.lbl_onscreen_main.TabIndex = 75
        Me.lbl_onscreen_main.Text = "on Screen"
        Me.lbl_onscreen_main.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblScreenDetected
        '
        Me.lblScreenDetected.BackColor = System.Drawing.Color.Transparent
        Me.lblScreenDetected.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblScreenDetected.Font = New System.Drawing.Font("Vermin Vibes", 14.0!)
        Me.lblScreenDetected.ForeColor = System.Drawing.Color.White
        Me.lblScreenDetected.Glow = 9
        Me.lblScreenDetected.GlowColor = System.Drawing.Color.RoyalBlue
        Me.lblScreenDetected.Location = New System.Drawing.Point(538, 138)
        Me.lblScreenDetected.Name = "lblScreenDetected"
        Me.lblScreenDetected.ShadowColor = System.Drawing.Color.Black
        Me.lblScreenDetected.ShadowOffset = New System.Drawing.Point(6, 6)
        Me.lblScreenDetected.ShadowState = True
        Me.lblScreenDetected.Size = New System.Drawing.Size(243, 30)
        Me.lblScreenDetected.TabIndex = 81
        Me.lblScreenDetected.Text = "System Screens detected"
        '
        'lbl_Autodetection
        '
        Me.lbl_Autodetection.BackColor = System.Drawing.Color.Transparent
        Me.lbl_Autodetection.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl_Autodetection.Font = New System.Drawing.Font("Vermin Vibes", 14.0!)
        Me.lbl_Autodetection.ForeColor = System.Drawing.Color.White
        Me.lbl_Autodetection.Glow = 9
        Me.lbl_Autodetection.GlowColor = System.Drawing.Color.RoyalBlue
        Me.lbl_Autodetection.Location = New System.Drawing.Point(27, 47)
        Me.lbl_Autodetection.Name = "lbl_Autodetection"
        Me.lbl_Autodetection.ShadowColor = System.Drawing.Color.Black
        Me.lbl_Autodetection.ShadowOffset = New System.Drawing.Point(6, 6)
        Me.lbl_Autodetection.ShadowState = True
        Me.lbl_Autodetection.Size = New System.Drawing.Size(162, 40)
        Me.lbl_Autodetection.TabIndex = 81
        Me.lbl_Autodetection.Text = "Autodetected"
        Me.lbl_Autodetection.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Mse_control_device_Multimonitor1
        '
        Me.Mse_control_device_Multimonitor1.BackColor = System.Drawing.Color.Transparent
        Me.Mse_control_device_Multimonitor1.deviceImage = "mse_device_keyboard_generic"
        Me.Mse_control_device_Multimonitor1.live_Monitor = 1
        Me.Mse_control_device_Multimonitor1.live_Position = DORMELIO.mse_screen_position.bottomright
        Me.Mse_control_device_Multimonitor1.Location = New System.Drawing.Point(409, 201)
        Me.Mse_control_device_Multimonitor1.mse_Monitor = 1
        Me.Mse_control_device_Multimonitor1.Name = "Mse_control_device_Multimonitor1"
        Me.Mse_control_device_Multimonitor1.Size = New System.Drawing.Size(501, 186)
        Me.Mse_control_device_Multimonitor1.TabIndex = 92
        '
        'mse_main_options_display
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.ControlDarkDark
        Me.Controls.Add(Me.onScreen_live_value)
        Me.Controls.Add(Me.onScreen_main_value)
        Me.Controls.Add(Me.secondary_resolution_value)
        Me.Controls.Add(Me.primary_resolution_value)
        Me.Controls.Add(Me.third_resolution_value)
        Me.Controls.Add(Me.lbl_third_title)
        Me.Controls.Add(Me.lbl_secondary_title)
        Me.Controls.Add(Me.lblPrimaryScreen)
        Me.Controls.Add(Me.AlwaysonTop_live_value)
        Me.Controls.Add(Me.AlwaysonTop_main_value)
        Me.Controls.Add(Me.StartPosition_live_value)
        Me.Controls.Add(Me.StartPosition_main_value)
        Me.Controls.Add(Me.button_save)
        Me.Controls.Add(Me.lbl_alwaysontop_live)
        Me.Controls.Add(Me.lbl_alwaysontop_main)
        Me.Controls.Add(Me.lbl_startposition_live)
        Me.Controls.Add(Me.lbl_multiscreen_title)
        Me.Controls.Add(Me.MseLabel19)
        Me.Controls.Add(Me.lbl_Main_Title)
        Me.Controls.Add(Me.lblMultimonitorSupport)
        Me.Controls.Add(Me.lbl_startposition_main)
        Me.Controls.Add(Me.ScreenDetected_value)
        Me.Controls.Add(Me.autoresolution_value)
        Me.Controls.Add(Me.Position_live_value)
        Me.Controls.Add(Me.Position_main_value)
        Me.Controls.Add(Me.lbl_onscreen_live)
        Me.Controls.Add(Me.lbl_position_live)
        Me.Controls.Add(Me.lbl_position_main)
        Me.Controls.Add(Me.lbl_onscreen_main)
        Me.Controls.Add(Me.lblScreenDetected)
        Me.Controls.Add(Me.lbl_Autodetection)
        Me.Controls.Add(Me.Mse_control_device_Multimonitor1)
        Me.DoubleBuffered = True
        Me.Name = "mse_main_options_display"
        Me.Size = New System.Drawing.Size(950, 540)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents button_save As DORMELIO.mseLabel
    Friend WithEvents lblMultimonitorSupport As DORMELIO.mseLabel
    Friend WithEvents lbl_Autodetection As DORMELIO.mseLabel
    Friend WithEvents lbl_position_main As DORMELIO.mseLabel
    Friend WithEvents Position_main_value As DORMELIO.mseLabel
    Friend WithEvents lbl_onscreen_main As DORMELIO.mseLabel
    Friend WithEvents lbl_startposition_main As DORMELIO.mseLabel
    Friend WithEvents StartPosition_main_value As DORMELIO.mseLabel
    Friend WithEvents autoresolution_value As DORMELIO.mseLabel
    Friend WithEvents lblScreenDetected As DORMELIO.mseLabel
    Friend WithEvents ScreenDetected_value As DORMELIO.mseLabel
    Friend WithEvents lbl_onscreen_live As DORMELIO.mseLabel
    Friend WithEvents lbl_startposition_live As DORMELIO.mseLabel
    Friend WithEvents StartPosition_live_value As DORMELIO.mseLabel
    Friend WithEvents Mse_control_device_Multimonitor1 As DORMELIO.mse_control_device_Multimonitor
    Friend WithEvents lblPrimaryScreen As DORMELIO.mseLabel
    Friend WithEvents lbl_third_title As DORMELIO.mseLabel
    Friend WithEvents lbl_secondary_title As DORMELIO.mseLabel
    Friend WithEvents third_resolution_value As DORMELIO.mseLabel
    Friend WithEvents primary_resolution_value As DORMELIO.mseLabel
    Friend WithEvents secondary_resolution_value As DORMELIO.mseLabel
    Friend WithEvents lbl_alwaysontop_main As DORMELIO.mseLabel
    Friend WithEvents AlwaysonTop_main_value As DORMELIO.mseLabel
    Friend WithEvents lbl_alwaysontop_live As DORMELIO.mseLabel
    Friend WithEvents AlwaysonTop_live_value As DORMELIO.mseLabel
    Friend WithEvents lbl_multiscreen_title As DORMELIO.mseLabel
    Friend WithEvents lbl_Main_Title As DORMELIO.mseLabel
    Friend WithEvents MseLabel19 As DORMELIO.mseLabel
    Friend WithEvents lbl_position_live As DORMELIO.mseLabel
    Friend WithEvents Position_live_value As DORMELIO.mseLabel
    Friend WithEvents onScreen_main_value As DORMELIO.mse_numeric_Horizontal
    Friend WithEvents onScreen_live_value As DORMELIO.mse_numeric_Horizontal
End Class
