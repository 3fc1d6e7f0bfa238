Partial Class mse_main_Live_PUBG
    Inherits System.Windows.Forms.Form

    Private components As System.ComponentModel.IContainer

    <System.Diagnostics.DebuggerNonUserCode()>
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
    ''' The 360 by 360 borderless face of the live window, laid out as the other games' live windows:
    ''' the bunny-hop and jump-crouch LEDs stand where the Battlefield windows have revive and
    ''' auto-spot.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.Mse_Main_Logo = New DORMELIO.mse_control_Logo()
        Me.Mse_control_MinimizeButton1 = New DORMELIO.mse_control_MinimizeButton()
        Me.Mse_control_CloseButton1 = New DORMELIO.mse_control_CloseButton()
        Me.Mse_control_SoundButton1 = New DORMELIO.mse_control_SoundButton()
        Me.SuspendLayout()

        Me.Timer1.Interval = 50

        Me.lbl_MagSize_value = mse_main_Live_BF4.NewLabel("lbl_MagSize_value", "30", 107, 202, 25, 10, 8.0!, Color.Black, ContentAlignment.MiddleLeft)
        Me.lbl_MagSize_text = mse_main_Live_BF4.NewLabel("lbl_MagSize_text", "Mag Size", 104, 191, 46, 10, 8.0!, Color.Black, ContentAlignment.MiddleLeft)
        Me.lbl_Key_class = mse_main_Live_BF4.NewLabel("lbl_Key_class", "KeyName", 106, 145, 46, 10, 8.0!, Color.Black, ContentAlignment.MiddleLeft)
        Me.lbl_Key_name = mse_main_Live_BF4.NewLabel("lbl_Key_name", "KeyName", 186, 212, 73, 10, 8.0!, Color.Black, ContentAlignment.MiddleLeft)
        Me.lbl_key_title = mse_main_Live_BF4.NewLabel("lbl_key_title", "Key", 134, 212, 46, 10, 8.0!, Color.Black, ContentAlignment.MiddleRight)
        Me.lbl_modemacro = mse_main_Live_BF4.NewLabel("lbl_modemacro", "normal", 129, 104, 105, 10, 6.0!, Color.Black, ContentAlignment.TopLeft)
        Me.lbl_Class_name = mse_main_Live_BF4.NewLabel("lbl_Class_name", "single", 108, 133, 88, 10, 8.0!, Color.Black, ContentAlignment.MiddleLeft)
        Me.lbl_macro_status = mse_main_Live_BF4.NewLabel("lbl_macro_status", "disabled", 129, 114, 105, 20, 10.0!, Color.DarkRed, ContentAlignment.TopLeft)
        Me.lbl_weapon_name = mse_main_Live_BF4.NewLabel("lbl_weapon_name", "weapon name", 106, 227, 151, 36, 10.0!, Color.Firebrick, ContentAlignment.TopCenter)
        Me.lbl_weapon_name.Glow = 9
        Me.lbl_weapon_name.ShadowOffset = New Point(6, 6)
        Me.lbl_game_short = mse_main_Live_BF4.NewLabel("lbl_game_short", "PUBG", 28, 106, 58, 31, 14.0!, Color.RoyalBlue, ContentAlignment.TopCenter)

        ' The LEDs: a letter or a word lit in its glow colour; all but the slot LEDs are clickable.
        Me.btnTuning = mse_main_Live_BF4.NewLabel("btnTuning", "Tuning", 172, 42, 57, 29, 12.0!, Color.Black, ContentAlignment.MiddleLeft)
        Me.aimmode_led = mse_main_Live_BF4.NewLabel("aimmode_led", "a", 235, 304, 23, 35, 12.0!, Color.Firebrick, ContentAlignment.TopLeft)
        Me.bunnyhop_led = mse_main_Live_BF4.NewLabel("bunnyhop_led", "b", 259, 291, 23, 35, 12.0!, Color.Firebrick, ContentAlignment.TopLeft)
        Me.primary_led = mse_main_Live_BF4.NewLabel("primary_led", "p", 109, 304, 23, 35, 12.0!, Color.Firebrick, ContentAlignment.TopLeft)
        Me.sniperassault_led = mse_main_Live_BF4.NewLabel("sniperassault_led", "s", 80, 291, 23, 35, 12.0!, Color.Firebrick, ContentAlignment.TopLeft)
        Me.turnmacro_led = mse_main_Live_BF4.NewLabel("turnmacro_led", "t", 59, 270, 23, 35, 12.0!, Color.Firebrick, ContentAlignment.TopLeft)
        Me.JumpCrouching_led = mse_main_Live_BF4.NewLabel("JumpCrouching_led", "j", 280, 270, 23, 35, 12.0!, Color.Firebrick, ContentAlignment.TopLeft)
        Me.expert_led = mse_main_Live_BF4.NewLabel("expert_led", "Exp", 280, 222, 46, 29, 12.0!, Color.Black, ContentAlignment.TopLeft)
        Me.smwi_led = mse_main_Live_BF4.NewLabel("smwi_led", "SMWI", 280, 108, 46, 29, 12.0!, Color.Red, ContentAlignment.TopLeft)
        Me.ski_led = mse_main_Live_BF4.NewLabel("ski_led", "SKI", 282, 143, 46, 29, 12.0!, Color.Red, ContentAlignment.TopLeft)
        Me.rec_led = mse_main_Live_BF4.NewLabel("rec_led", "Rec", 282, 186, 46, 25, 12.0!, Color.Black, ContentAlignment.TopLeft)
        For Each _led As mseLabel In {btnTuning, aimmode_led, bunnyhop_led, primary_led, sniperassault_led, turnmacro_led, JumpCrouching_led, expert_led, smwi_led, ski_led, rec_led, lbl_game_short}
            _led.Cursor = Cursors.Hand
        Next
        Me.ski_1_led = mse_main_Live_BF4.NewLabel("ski_1_led", "1", 102, 247, 20, 15, 12.0!, Color.Firebrick, ContentAlignment.TopLeft)
        Me.ski_2_led = mse_main_Live_BF4.NewLabel("ski_2_led", "2", 124, 266, 20, 15, 12.0!, Color.Firebrick, ContentAlignment.TopLeft)
        Me.ski_3_led = mse_main_Live_BF4.NewLabel("ski_3_led", "3", 154, 276, 20, 15, 12.0!, Color.Firebrick, ContentAlignment.TopLeft)
        Me.ski_4_led = mse_main_Live_BF4.NewLabel("ski_4_led", "4", 190, 276, 20, 15, 12.0!, Color.Firebrick, ContentAlignment.TopLeft)
        Me.ski_5_led = mse_main_Live_BF4.NewLabel("ski_5_led", "5", 218, 266, 20, 15, 12.0!, Color.Firebrick, ContentAlignment.TopLeft)
        Me.ski_6_led = mse_main_Live_BF4.NewLabel("ski_6_led", "6", 244, 247, 20, 15, 12.0!, Color.Firebrick, ContentAlignment.TopLeft)

        With Me.Mse_Main_Logo
            .clientUserSubscription = 1
            .Location = New Point(142, 321)
            .LogoImage = Mse_LocalDB.mse_Logo.Disabled
            .Name = "Mse_Main_Logo"
            .Opacity = 1.0!
            .Size = New Size(78, 25)
        End With
        Me.Mse_control_CloseButton1.SetBounds(250, 33, 30, 30)
        Me.Mse_control_MinimizeButton1.SetBounds(282, 58, 25, 25)
        Me.Mse_control_SoundButton1.SetBounds(72, 44, 30, 30)
        ' The three window buttons share one look, set late-bound as their types differ.
        For Each _button As Object In New Control() {Mse_control_CloseButton1, Mse_control_MinimizeButton1, Mse_control_SoundButton1}
            _button.Cursor = Cursors.Hand
            _button.mse_light_intensity = Mse_LocalDB.mse_light_intensity.Disabled
            _button.Opacity = 0.0!
            _button.PressedButton = True
            _button.ShadowEnabled = True
            _button.ShadowIntensity = 3
        Next

        Me.AutoScaleDimensions = New SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = AutoScaleMode.Font
        Me.BackColor = SystemColors.Desktop
        Me.BackgroundImageLayout = ImageLayout.None
        Me.ClientSize = New Size(360, 360)
        Me.Controls.AddRange(New Control() {Me.lbl_MagSize_value, Me.lbl_MagSize_text, Me.lbl_Key_class, Me.lbl_Key_name, Me.lbl_key_title,
                             Me.lbl_modemacro, Me.lbl_Class_name, Me.Mse_Main_Logo, Me.Mse_control_MinimizeButton1, Me.Mse_control_CloseButton1,
                             Me.aimmode_led, Me.btnTuning, Me.bunnyhop_led, Me.primary_led, Me.sniperassault_led, Me.turnmacro_led, Me.JumpCrouching_led,
                             Me.lbl_macro_status, Me.ski_6_led, Me.ski_5_led, Me.ski_4_led, Me.ski_3_led, Me.ski_2_led, Me.ski_1_led, Me.lbl_game_short,
                             Me.expert_led, Me.smwi_led, Me.ski_led, Me.rec_led, Me.Mse_control_SoundButton1, Me.lbl_weapon_name})
        Me.DoubleBuffered = True
        Me.FormBorderStyle = FormBorderStyle.None
        Me.Name = "mse_main_Live_PUBG"
        Me.Text = "Live"
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents Mse_Main_Logo As mse_control_Logo
    Friend WithEvents Mse_control_MinimizeButton1 As mse_control_MinimizeButton
    Friend WithEvents Mse_control_CloseButton1 As mse_control_CloseButton
    Friend WithEvents Mse_control_SoundButton1 As mse_control_SoundButton
    Friend WithEvents lbl_MagSize_value As mseLabel
    Friend WithEvents lbl_MagSize_text As mseLabel
    Friend WithEvents lbl_Key_class As mseLabel
    Friend WithEvents lbl_Key_name As mseLabel
    Friend WithEvents lbl_key_title As mseLabel
    Friend WithEvents lbl_modemacro As mseLabel
    Friend WithEvents lbl_Class_name As mseLabel
    Friend WithEvents lbl_macro_status As mseLabel
    Friend WithEvents lbl_weapon_name As mseLabel
    Friend WithEvents lbl_game_short As mseLabel
    Friend WithEvents btnTuning As mseLabel
    Friend WithEvents aimmode_led As mseLabel
    Friend WithEvents bunnyhop_led As mseLabel
    Friend WithEvents primary_led As mseLabel
    Friend WithEvents sniperassault_led As mseLabel
    Friend WithEvents turnmacro_led As mseLabel
    Friend WithEvents JumpCrouching_led As mseLabel
    Friend WithEvents expert_led As mseLabel
    Friend WithEvents smwi_led As mseLabel
    Friend WithEvents ski_led As mseLabel
    Friend WithEvents rec_led As mseLabel
    Friend WithEvents ski_1_led As mseLabel
    Friend WithEvents ski_2_led As mseLabel
    Friend WithEvents ski_3_led As mseLabel
    Friend WithEvents ski_4_led As mseLabel
    Friend WithEvents ski_5_led As mseLabel
    Friend WithEvents ski_6_led As mseLabel

End Class
