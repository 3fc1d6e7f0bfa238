Partial Class mse_main_Live_CSGO
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'Form overrides dispose to clean up the component list.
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

    ''' <summary>
    ''' The 360 by 360 borderless face: the labels, the LEDs (the bunny-hop and switch LEDs where the
    ''' other games have revive and auto-spot) and the corner buttons.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.Mse_Main_Logo = New DORMELIO.mse_control_Logo()
        Me.Mse_control_MinimizeButton1 = New DORMELIO.mse_control_MinimizeButton()
        Me.Mse_control_CloseButton1 = New DORMELIO.mse_control_CloseButton()
        Me.Mse_control_SoundButton1 = New DORMELIO.mse_control_SoundButton()
        Me.SuspendLayout()
        Me.Timer1.Interval = 50
        '
        'Labels: name, text, x, y, width, height, font size, glow colour, alignment
        '
        Dim left As ContentAlignment = ContentAlignment.MiddleLeft
        Dim right As ContentAlignment = ContentAlignment.MiddleRight
        Dim top As ContentAlignment = ContentAlignment.TopLeft
        Me.lbl_smoothlevel = Face("lbl_smoothlevel", "s10", 209, 132, 25, 10, 8, Color.Black, left)
        Me.lbl_MagSize_value = Face("lbl_MagSize_value", "25", 107, 202, 25, 10, 8, Color.Black, left)
        Me.lbl_MagSize_text = Face("lbl_MagSize_text", "Mag Size", 104, 191, 46, 10, 8, Color.Black, left)
        Me.MseLabel1 = Face("MseLabel1", "mode", 236, 190, 34, 10, 8, Color.Black, left)
        Me.lbl_rpm_value = Face("lbl_rpm_value", "900", 212, 143, 46, 10, 8, Color.Black, right)
        Me.lbl_rpm_title = Face("lbl_rpm_title", "rpm", 209, 132, 46, 10, 8, Color.Black, right)
        Me.lbl_Key_class = Face("lbl_Key_class", "KeyName", 106, 145, 46, 10, 8, Color.Black, left)
        Me.lbl_Key_name = Face("lbl_Key_name", "KeyName", 186, 212, 73, 10, 8, Color.Black, left)
        Me.lbl_key_title = Face("lbl_key_title", "Key", 134, 212, 46, 10, 8, Color.Black, right)
        Me.lbl_modemacro = Face("lbl_modemacro", "normal", 129, 104, 105, 10, 6, Color.Black, top)
        Me.lbl_Class_name = Face("lbl_Class_name", "class", 108, 133, 88, 10, 8, Color.Black, left)
        Me.lbl_macro_status = Face("lbl_macro_status", "disabled", 129, 114, 105, 20, 10, Color.DarkRed, top)
        Me.lbl_weapon_name = Face("lbl_weapon_name", "weapon name", 106, 227, 151, 36, 10, Color.Firebrick, ContentAlignment.TopCenter)
        Me.lbl_weapon_name.ShadowOffset = New Point(6, 6)
        Me.lbl_game_short = Face("lbl_game_short", "CSGO", 26, 106, 62, 31, 14, Color.RoyalBlue, ContentAlignment.TopCenter)
        Me.btnTuning = Face("btnTuning", "Tuning", 172, 42, 57, 29, 12, Color.Black, left)
        Me.aimmode_led = Face("aimmode_led", "a", 235, 304, 23, 35, 12, Color.Firebrick, top)
        Me.Switch_led = Face("Switch_led", "w", 259, 291, 23, 35, 12, Color.Firebrick, top)
        Me.primary_led = Face("primary_led", "p", 109, 304, 23, 35, 12, Color.Firebrick, top)
        Me.sniperassault_led = Face("sniperassault_led", "s", 80, 291, 23, 35, 12, Color.Firebrick, top)
        Me.turnmacro_led = Face("turnmacro_led", "t", 59, 270, 23, 35, 12, Color.Firebrick, top)
        Me.bunnyhop_led = Face("bunnyhop_led", "b", 280, 270, 23, 35, 12, Color.Firebrick, top)
        Me.expert_led = Face("expert_led", "Exp", 280, 222, 46, 29, 12, Color.Black, top)
        Me.smwi_led = Face("smwi_led", "SMWI", 280, 108, 46, 29, 12, Color.Red, top)
        Me.ski_led = Face("ski_led", "SKI", 282, 143, 46, 29, 12, Color.Red, top)
        Me.rec_led = Face("rec_led", "Rec", 282, 186, 46, 25, 12, Color.Black, top)
        Me.ski_1_led = Face("ski_1_led", "1", 102, 247, 20, 15, 12, Color.Firebrick, top)
        Me.ski_2_led = Face("ski_2_led", "2", 124, 266, 20, 15, 12, Color.Firebrick, top)
        Me.ski_3_led = Face("ski_3_led", "3", 154, 276, 20, 15, 12, Color.Firebrick, top)
        Me.ski_4_led = Face("ski_4_led", "4", 190, 276, 20, 15, 12, Color.Firebrick, top)
        Me.ski_5_led = Face("ski_5_led", "5", 218, 266, 20, 15, 12, Color.Firebrick, top)
        Me.ski_6_led = Face("ski_6_led", "6", 244, 247, 20, 15, 12, Color.Firebrick, top)
        For Each _clickable As Control In New Control() {Me.lbl_game_short, Me.btnTuning, Me.aimmode_led, Me.Switch_led, Me.primary_led, Me.sniperassault_led,
                                                         Me.turnmacro_led, Me.bunnyhop_led, Me.expert_led, Me.smwi_led, Me.ski_led, Me.rec_led, Me.Mse_Main_Logo,
                                                         Me.Mse_control_MinimizeButton1, Me.Mse_control_CloseButton1, Me.Mse_control_SoundButton1}
            _clickable.Cursor = Cursors.Hand
        Next
        '
        'Mse_Main_Logo
        '
        Me.Mse_Main_Logo.clientUserSubscription = 1
        Me.Mse_Main_Logo.Location = New Point(142, 321)
        Me.Mse_Main_Logo.LogoImage = Mse_LocalDB.mse_Logo.Disabled
        Me.Mse_Main_Logo.Name = "Mse_Main_Logo"
        Me.Mse_Main_Logo.Opacity = 1.0!
        Me.Mse_Main_Logo.Size = New Size(78, 25)
        '
        'The window buttons, in the default skin until the window takes the user's
        '
        Me.Mse_control_CloseButton1.SetBounds(250, 33, 30, 30)
        Me.Mse_control_CloseButton1.Name = "Mse_control_CloseButton1"
        Me.Mse_control_MinimizeButton1.SetBounds(282, 58, 25, 25)
        Me.Mse_control_MinimizeButton1.Name = "Mse_control_MinimizeButton1"
        Me.Mse_control_SoundButton1.SetBounds(72, 44, 30, 30)
        Me.Mse_control_SoundButton1.Name = "Mse_control_SoundButton1"
        For Each _button As Object In New Control() {Me.Mse_control_CloseButton1, Me.Mse_control_MinimizeButton1, Me.Mse_control_SoundButton1}
            _button.mse_light_color = Mse_LocalDB.mse_light_color.Red
            _button.mse_light_intensity = Mse_LocalDB.mse_light_intensity.Disabled
            _button.mse_skin_Custom = New Point(0, 0)
            _button.mse_skin_subscription = Mse_LocalDB.mse_Skin_Subscription.Standard
            _button.mse_skin_type = Mse_LocalDB.mse_Type_Skin.Classic
            _button.Opacity = 0.0!
            _button.PressedButton = True
            _button.ShadowEnabled = True
            _button.ShadowIntensity = 3
        Next
        '
        'mse_main_Live_CSGO
        '
        Me.AutoScaleDimensions = New SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = AutoScaleMode.Font
        Me.BackColor = SystemColors.Desktop
        Me.BackgroundImageLayout = ImageLayout.None
        Me.ClientSize = New Size(360, 360)
        Me.Controls.AddRange(New Control() {Me.lbl_smoothlevel, Me.lbl_MagSize_value, Me.lbl_MagSize_text, Me.MseLabel1, Me.lbl_rpm_value, Me.lbl_rpm_title,
                             Me.lbl_Key_class, Me.lbl_Key_name, Me.lbl_key_title, Me.lbl_modemacro, Me.lbl_Class_name, Me.Mse_Main_Logo,
                             Me.Mse_control_MinimizeButton1, Me.Mse_control_CloseButton1, Me.aimmode_led, Me.btnTuning, Me.Switch_led, Me.primary_led,
                             Me.sniperassault_led, Me.turnmacro_led, Me.bunnyhop_led, Me.lbl_macro_status, Me.ski_6_led, Me.ski_5_led, Me.ski_4_led,
                             Me.ski_3_led, Me.ski_2_led, Me.lbl_game_short, Me.expert_led, Me.smwi_led, Me.ski_1_led, Me.ski_led, Me.rec_led,
                             Me.Mse_control_SoundButton1, Me.lbl_weapon_name})
        Me.DoubleBuffered = True
        Me.FormBorderStyle = FormBorderStyle.None
        Me.Name = "mse_main_Live_CSGO"
        Me.Text = "Live"
        Me.ResumeLayout(False)

    End Sub

    ''' <summary>A transparent white label with a black shadow, glowing in glowColor.</summary>
    Private Shared Function Face(ByVal name As String, ByVal text As String, ByVal x As Integer, ByVal y As Integer, ByVal width As Integer, ByVal height As Integer,
                                 ByVal fontSize As Single, ByVal glowColor As Color, ByVal align As ContentAlignment) As mseLabel
        Return New mseLabel With {.Name = name, .Text = text, .Bounds = New Rectangle(x, y, width, height), .Font = New Font("Vermin Vibes", fontSize),
                                  .BackColor = Color.Transparent, .ForeColor = Color.White, .Glow = 9, .GlowColor = glowColor,
                                  .ShadowColor = Color.Black, .ShadowOffset = New Point(4, 4), .TextAlign = align}
    End Function

End Class
