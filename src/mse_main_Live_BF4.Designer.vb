Partial Class mse_main_Live_BF4
    Inherits System.Windows.Forms.Form

    Private components As System.ComponentModel.IContainer

    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing Then
                CloseLive()
            End If
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    ''' <summary>
    ''' The 360 by 360 borderless face of the live window: its labels, LEDs and corner buttons, at
    ''' the places the other games' live windows have them.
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

        ' The small white information labels.
        Me.lbl_smoothlevel = NewLabel("lbl_smoothlevel", "s10", 209, 132, 25, 10, 8.0!, Color.Black, ContentAlignment.MiddleLeft)
        Me.lbl_MagSize_value = NewLabel("lbl_MagSize_value", "25", 107, 202, 25, 10, 8.0!, Color.Black, ContentAlignment.MiddleLeft)
        Me.lbl_MagSize_text = NewLabel("lbl_MagSize_text", "Mag Size", 104, 191, 46, 10, 8.0!, Color.Black, ContentAlignment.MiddleLeft)
        Me.MseLabel1 = NewLabel("MseLabel1", "mode", 236, 190, 34, 10, 8.0!, Color.Black, ContentAlignment.MiddleLeft)
        Me.lbl_rpm_value = NewLabel("lbl_rpm_value", "900", 212, 143, 46, 10, 8.0!, Color.Black, ContentAlignment.MiddleRight)
        Me.lbl_rpm_title = NewLabel("lbl_rpm_title", "rpm", 209, 132, 46, 10, 8.0!, Color.Black, ContentAlignment.MiddleRight)
        Me.lbl_Key_class = NewLabel("lbl_Key_class", "KeyName", 106, 145, 46, 10, 8.0!, Color.Black, ContentAlignment.MiddleLeft)
        Me.lbl_Key_name = NewLabel("lbl_Key_name", "KeyName", 186, 212, 73, 10, 8.0!, Color.Black, ContentAlignment.MiddleLeft)
        Me.lbl_key_title = NewLabel("lbl_key_title", "Key", 134, 212, 46, 10, 8.0!, Color.Black, ContentAlignment.MiddleRight)
        Me.lbl_modemacro = NewLabel("lbl_modemacro", "normal", 129, 104, 105, 10, 6.0!, Color.Black, ContentAlignment.TopLeft)
        Me.lbl_Class_name = NewLabel("lbl_Class_name", "assault", 108, 133, 88, 10, 8.0!, Color.Black, ContentAlignment.MiddleLeft)
        Me.lbl_macro_status = NewLabel("lbl_macro_status", "disabled", 129, 114, 105, 20, 10.0!, Color.DarkRed, ContentAlignment.TopLeft)
        Me.lbl_weapon_name = NewLabel("lbl_weapon_name", "weapon name", 106, 227, 151, 36, 10.0!, Color.Firebrick, ContentAlignment.TopCenter)
        Me.lbl_weapon_name.Glow = 9
        Me.lbl_weapon_name.ShadowOffset = New Point(6, 6)
        Me.lbl_game_short = NewLabel("lbl_game_short", "BF4", 32, 106, 50, 31, 14.0!, Color.RoyalBlue, ContentAlignment.TopCenter)
        Me.lbl_game_short.Cursor = Cursors.Hand

        ' The LEDs: a letter or a word lit in its glow colour; the clickable ones show a hand.
        Me.btnTuning = NewLed("btnTuning", "Tuning", 172, 42, 57, 29, Color.Black)
        Me.btnTuning.TextAlign = ContentAlignment.MiddleLeft
        Me.aimmode_led = NewLed("aimmode_led", "a", 235, 304, 23, 35, Color.Firebrick)
        Me.revive_led = NewLed("revive_led", "r", 259, 291, 23, 35, Color.Firebrick)
        Me.primary_led = NewLed("primary_led", "p", 109, 304, 23, 35, Color.Firebrick)
        Me.sniperassault_led = NewLed("sniperassault_led", "s", 80, 291, 23, 35, Color.Firebrick)
        Me.turnmacro_led = NewLed("turnmacro_led", "t", 59, 270, 23, 35, Color.Firebrick)
        Me.autospot_led = NewLed("autospot_led", "q", 280, 270, 23, 35, Color.Firebrick)
        Me.expert_led = NewLed("expert_led", "Exp", 280, 222, 46, 29, Color.Black)
        Me.smwi_led = NewLed("smwi_led", "SMWI", 280, 108, 46, 29, Color.Red)
        Me.ski_led = NewLed("ski_led", "SKI", 282, 143, 46, 29, Color.Red)
        Me.rec_led = NewLed("rec_led", "Rec", 282, 186, 46, 25, Color.Black)
        Me.ski_1_led = NewLed("ski_1_led", "1", 102, 247, 20, 15, Color.Firebrick)
        Me.ski_2_led = NewLed("ski_2_led", "2", 124, 266, 20, 15, Color.Firebrick)
        Me.ski_3_led = NewLed("ski_3_led", "3", 154, 276, 20, 15, Color.Firebrick)
        Me.ski_4_led = NewLed("ski_4_led", "4", 190, 276, 20, 15, Color.Firebrick)
        Me.ski_5_led = NewLed("ski_5_led", "5", 218, 266, 20, 15, Color.Firebrick)
        Me.ski_6_led = NewLed("ski_6_led", "6", 244, 247, 20, 15, Color.Firebrick)
        For Each _ski As mseLabel In {ski_1_led, ski_2_led, ski_3_led, ski_4_led, ski_5_led, ski_6_led}
            _ski.Cursor = Cursors.Default
        Next

        With Me.Mse_Main_Logo
            .clientUserSubscription = 1
            .Cursor = Cursors.Hand
            .Location = New Point(142, 321)
            .LogoImage = Mse_LocalDB.mse_Logo.Disabled
            .Name = "Mse_Main_Logo"
            .Opacity = 1.0!
            .Size = New Size(78, 25)
        End With
        SetCornerButton(Me.Mse_control_CloseButton1, "Mse_control_CloseButton1", 250, 33, 30)
        SetCornerButton(Me.Mse_control_MinimizeButton1, "Mse_control_MinimizeButton1", 282, 58, 25)
        SetCornerButton(Me.Mse_control_SoundButton1, "Mse_control_SoundButton1", 72, 44, 30)

        Me.AutoScaleDimensions = New SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = AutoScaleMode.Font
        Me.BackColor = SystemColors.Desktop
        Me.BackgroundImageLayout = ImageLayout.None
        Me.ClientSize = New Size(360, 360)
        Me.Controls.AddRange(New Control() {Me.lbl_smoothlevel, Me.lbl_MagSize_value, Me.lbl_MagSize_text, Me.MseLabel1, Me.lbl_rpm_value, Me.lbl_rpm_title,
                             Me.lbl_Key_class, Me.lbl_Key_name, Me.lbl_key_title, Me.lbl_modemacro, Me.lbl_Class_name, Me.Mse_Main_Logo,
                             Me.Mse_control_MinimizeButton1, Me.Mse_control_CloseButton1, Me.aimmode_led, Me.btnTuning, Me.revive_led, Me.primary_led,
                             Me.sniperassault_led, Me.turnmacro_led, Me.autospot_led, Me.lbl_macro_status, Me.ski_6_led, Me.ski_5_led, Me.ski_4_led,
                             Me.ski_3_led, Me.ski_2_led, Me.lbl_game_short, Me.expert_led, Me.smwi_led, Me.ski_1_led, Me.ski_led, Me.rec_led,
                             Me.Mse_control_SoundButton1, Me.lbl_weapon_name})
        Me.DoubleBuffered = True
        Me.FormBorderStyle = FormBorderStyle.None
        Me.Name = "mse_main_Live_BF4"
        Me.Text = "Live"
        Me.ResumeLayout(False)

    End Sub

    Friend Shared Function NewLabel(ByVal _name As String, ByVal _text As String, ByVal x As Integer, ByVal y As Integer, ByVal w As Integer, ByVal h As Integer,
                                     ByVal _fontSize As Single, ByVal _glowColor As Color, ByVal _align As ContentAlignment) As mseLabel
        Return New mseLabel With {.Name = _name, .Text = _text, .Location = New Point(x, y), .Size = New Size(w, h),
                                  .Font = New Font("Vermin Vibes", _fontSize), .ForeColor = Color.White, .GlowColor = _glowColor,
                                  .ShadowColor = Color.Black, .ShadowOffset = New Point(4, 4), .TextAlign = _align}
    End Function

    Private Shared Function NewLed(ByVal _name As String, ByVal _text As String, ByVal x As Integer, ByVal y As Integer, ByVal w As Integer, ByVal h As Integer,
                                   ByVal _glowColor As Color) As mseLabel
        Dim _led As mseLabel = NewLabel(_name, _text, x, y, w, h, 12.0!, _glowColor, ContentAlignment.TopLeft)
        _led.Cursor = Cursors.Hand
        Return _led
    End Function

    Private Shared Sub SetCornerButton(ByVal _button As Object, ByVal _name As String, ByVal x As Integer, ByVal y As Integer, ByVal _size As Integer)
        _button.Cursor = Cursors.Hand
        _button.Location = New Point(x, y)
        _button.mse_light_color = Mse_LocalDB.mse_light_color.Red
        _button.mse_light_intensity = Mse_LocalDB.mse_light_intensity.Disabled
        _button.mse_skin_Custom = New Point(0, 0)
        _button.mse_skin_subscription = Mse_LocalDB.mse_Skin_Subscription.Standard
        _button.mse_skin_type = Mse_LocalDB.mse_Type_Skin.Classic
        _button.Name = _name
        _button.Opacity = 0.0!
        _button.PressedButton = True
        _button.ShadowEnabled = True
        _button.ShadowIntensity = 3
        _button.Size = New Size(_size, _size)
    End Sub

End Class
