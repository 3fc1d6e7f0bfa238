Partial Class mse_main_Live_BF1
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
    ''' The 360x360 borderless window with the controls the pieces declare, laid out as the other
    ''' Live windows.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.lbl_smoothlevel = New DORMELIO.mseLabel()
        Me.lbl_MagSize_value = New DORMELIO.mseLabel()
        Me.lbl_MagSize_text = New DORMELIO.mseLabel()
        Me.MseLabel1 = New DORMELIO.mseLabel()
        Me.lbl_rpm_value = New DORMELIO.mseLabel()
        Me.lbl_rpm_title = New DORMELIO.mseLabel()
        Me.lbl_Key_class = New DORMELIO.mseLabel()
        Me.lbl_Key_name = New DORMELIO.mseLabel()
        Me.lbl_key_title = New DORMELIO.mseLabel()
        Me.lbl_modemacro = New DORMELIO.mseLabel()
        Me.lbl_Class_name = New DORMELIO.mseLabel()
        Me.Mse_Main_Logo = New DORMELIO.mse_control_Logo()
        Me.Mse_control_MinimizeButton1 = New DORMELIO.mse_control_MinimizeButton()
        Me.Mse_control_CloseButton1 = New DORMELIO.mse_control_CloseButton()
        Me.aimmode_led = New DORMELIO.mseLabel()
        Me.btnTuning = New DORMELIO.mseLabel()
        Me.revive_led = New DORMELIO.mseLabel()
        Me.primary_led = New DORMELIO.mseLabel()
        Me.sniperassault_led = New DORMELIO.mseLabel()
        Me.turnmacro_led = New DORMELIO.mseLabel()
        Me.autospot_led = New DORMELIO.mseLabel()
        Me.lbl_macro_status = New DORMELIO.mseLabel()
        Me.ski_6_led = New DORMELIO.mseLabel()
        Me.ski_5_led = New DORMELIO.mseLabel()
        Me.ski_4_led = New DORMELIO.mseLabel()
        Me.ski_3_led = New DORMELIO.mseLabel()
        Me.ski_2_led = New DORMELIO.mseLabel()
        Me.lbl_game_short = New DORMELIO.mseLabel()
        Me.expert_led = New DORMELIO.mseLabel()
        Me.smwi_led = New DORMELIO.mseLabel()
        Me.ski_1_led = New DORMELIO.mseLabel()
        Me.ski_led = New DORMELIO.mseLabel()
        Me.rec_led = New DORMELIO.mseLabel()
        Me.Mse_control_SoundButton1 = New DORMELIO.mse_control_SoundButton()
        Me.lbl_weapon_name = New DORMELIO.mseLabel()
        Me.SuspendLayout()
        Dim small As New System.Drawing.Font("Vermin Vibes", 8.0!)
        Dim led As New System.Drawing.Font("Vermin Vibes", 12.0!)
        Dim middleLeft As System.Drawing.ContentAlignment = System.Drawing.ContentAlignment.MiddleLeft
        Dim middleRight As System.Drawing.ContentAlignment = System.Drawing.ContentAlignment.MiddleRight
        Dim topCenter As System.Drawing.ContentAlignment = System.Drawing.ContentAlignment.TopCenter
        Dim shadow4 As New System.Drawing.Point(4, 4)
        ' Every label is transparent with white text and a black shadow; the rest is set per label.
        Dim look = Sub(l As mseLabel, name As String, text As String, x As Integer, y As Integer, w As Integer, h As Integer, font As System.Drawing.Font, glow As System.Drawing.Color)
                       l.Name = name
                       l.Text = text
                       l.SetBounds(x, y, w, h)
                       l.Font = font
                       l.GlowColor = glow
                       l.BackColor = System.Drawing.Color.Transparent
                       l.ForeColor = System.Drawing.Color.White
                       l.ShadowColor = System.Drawing.Color.Black
                   End Sub
        Me.Timer1.Interval = 50
        look(lbl_smoothlevel, "lbl_smoothlevel", "s10", 209, 132, 25, 10, small, System.Drawing.Color.Black)
        look(lbl_MagSize_value, "lbl_MagSize_value", "25", 107, 202, 25, 10, small, System.Drawing.Color.Black)
        look(lbl_MagSize_text, "lbl_MagSize_text", "Mag Size", 104, 191, 46, 10, small, System.Drawing.Color.Black)
        look(MseLabel1, "MseLabel1", "mode", 236, 190, 34, 10, small, System.Drawing.Color.Black)
        look(lbl_rpm_value, "lbl_rpm_value", "900", 212, 143, 46, 10, small, System.Drawing.Color.Black)
        look(lbl_rpm_title, "lbl_rpm_title", "rpm", 209, 132, 46, 10, small, System.Drawing.Color.Black)
        look(lbl_Key_class, "lbl_Key_class", "KeyName", 106, 145, 46, 10, small, System.Drawing.Color.Black)
        look(lbl_Key_name, "lbl_Key_name", "KeyName", 186, 212, 73, 10, small, System.Drawing.Color.Black)
        look(lbl_key_title, "lbl_key_title", "Key", 134, 212, 46, 10, small, System.Drawing.Color.Black)
        look(lbl_modemacro, "lbl_modemacro", "normal", 129, 104, 105, 10, New System.Drawing.Font("Vermin Vibes", 6.0!), System.Drawing.Color.Black)
        look(lbl_Class_name, "lbl_Class_name", "assault", 108, 133, 88, 10, small, System.Drawing.Color.Black)
        For Each text As mseLabel In New mseLabel() {lbl_smoothlevel, lbl_MagSize_value, lbl_MagSize_text, MseLabel1, lbl_Key_class, lbl_Key_name, lbl_Class_name}
            text.TextAlign = middleLeft
        Next
        lbl_rpm_value.TextAlign = middleRight
        lbl_rpm_title.TextAlign = middleRight
        lbl_key_title.TextAlign = middleRight
        look(aimmode_led, "aimmode_led", "a", 235, 304, 23, 35, led, System.Drawing.Color.Firebrick)
        look(btnTuning, "btnTuning", "Tuning", 172, 42, 57, 29, led, System.Drawing.Color.Black)
        btnTuning.TextAlign = middleLeft
        look(revive_led, "revive_led", "r", 259, 291, 23, 35, led, System.Drawing.Color.Firebrick)
        look(primary_led, "primary_led", "p", 109, 304, 23, 35, led, System.Drawing.Color.Firebrick)
        look(sniperassault_led, "sniperassault_led", "s", 80, 291, 23, 35, led, System.Drawing.Color.Firebrick)
        look(turnmacro_led, "turnmacro_led", "t", 59, 270, 23, 35, led, System.Drawing.Color.Firebrick)
        look(autospot_led, "autospot_led", "q", 280, 270, 23, 35, led, System.Drawing.Color.Firebrick)
        look(lbl_macro_status, "lbl_macro_status", "Enabled", 129, 114, 105, 20, New System.Drawing.Font("Vermin Vibes", 10.0!), System.Drawing.Color.Firebrick)
        look(ski_6_led, "ski_6_led", "6", 244, 247, 20, 15, led, System.Drawing.Color.Firebrick)
        look(ski_5_led, "ski_5_led", "5", 218, 266, 20, 15, led, System.Drawing.Color.Firebrick)
        look(ski_4_led, "ski_4_led", "4", 190, 276, 20, 15, led, System.Drawing.Color.Firebrick)
        look(ski_3_led, "ski_3_led", "3", 154, 276, 20, 15, led, System.Drawing.Color.Firebrick)
        look(ski_2_led, "ski_2_led", "2", 124, 266, 20, 15, led, System.Drawing.Color.Firebrick)
        look(lbl_game_short, "lbl_game_short", "BF1", 32, 106, 50, 31, New System.Drawing.Font("Vermin Vibes", 14.0!), System.Drawing.Color.RoyalBlue)
        lbl_game_short.TextAlign = topCenter
        look(expert_led, "expert_led", "Exp", 280, 222, 46, 29, led, System.Drawing.Color.Black)
        look(smwi_led, "smwi_led", "SMWI", 280, 108, 46, 29, led, System.Drawing.Color.Red)
        look(ski_1_led, "ski_1_led", "1", 102, 247, 20, 15, led, System.Drawing.Color.Firebrick)
        look(ski_led, "ski_led", "SKI", 282, 143, 46, 29, led, System.Drawing.Color.Red)
        look(rec_led, "rec_led", "Rec", 282, 186, 46, 25, led, System.Drawing.Color.Black)
        look(lbl_weapon_name, "lbl_weapon_name", "weapon name", 106, 227, 151, 36, New System.Drawing.Font("Vermin Vibes", 10.0!), System.Drawing.Color.Firebrick)
        lbl_weapon_name.Glow = 9
        lbl_weapon_name.ShadowOffset = New System.Drawing.Point(6, 6)
        lbl_weapon_name.TextAlign = topCenter
        For Each text As mseLabel In New mseLabel() {lbl_smoothlevel, lbl_MagSize_value, lbl_MagSize_text, MseLabel1, lbl_rpm_value, lbl_rpm_title, lbl_Key_class, lbl_Key_name, lbl_key_title, lbl_modemacro, lbl_Class_name, lbl_game_short, expert_led, smwi_led, ski_led, rec_led}
            text.ShadowOffset = shadow4
        Next
        For Each clickable As Control In New Control() {aimmode_led, btnTuning, revive_led, primary_led, sniperassault_led, turnmacro_led, autospot_led, lbl_game_short, expert_led, smwi_led, ski_led, rec_led, Mse_Main_Logo, Mse_control_MinimizeButton1, Mse_control_CloseButton1, Mse_control_SoundButton1}
            clickable.Cursor = System.Windows.Forms.Cursors.Hand
        Next
        Me.Mse_Main_Logo.Name = "Mse_Main_Logo"
        Me.Mse_Main_Logo.clientUserSubscription = 1
        Me.Mse_Main_Logo.LogoImage = Mse_LocalDB.mse_Logo.Disabled
        Me.Mse_Main_Logo.Opacity = 1.0!
        Me.Mse_Main_Logo.SetBounds(142, 321, 78, 25)
        Me.Mse_control_MinimizeButton1.Name = "Mse_control_MinimizeButton1"
        Me.Mse_control_MinimizeButton1.SetBounds(282, 58, 25, 25)
        Me.Mse_control_CloseButton1.Name = "Mse_control_CloseButton1"
        Me.Mse_control_CloseButton1.SetBounds(250, 33, 30, 30)
        Me.Mse_control_SoundButton1.Name = "Mse_control_SoundButton1"
        Me.Mse_control_SoundButton1.SetBounds(72, 44, 30, 30)
        ' The three window buttons share one skin setting, set late-bound as their types differ.
        For Each button As Object In New Control() {Mse_control_MinimizeButton1, Mse_control_CloseButton1, Mse_control_SoundButton1}
            button.mse_light_color = Mse_LocalDB.mse_light_color.Red
            button.mse_light_intensity = Mse_LocalDB.mse_light_intensity.Disabled
            button.mse_skin_Custom = New System.Drawing.Point(0, 0)
            button.mse_skin_subscription = Mse_LocalDB.mse_Skin_Subscription.Standard
            button.mse_skin_type = Mse_LocalDB.mse_Type_Skin.Classic
            button.Opacity = 0.0!
            button.PressedButton = True
            button.ShadowEnabled = True
            button.ShadowIntensity = 3
        Next
        'mse_main_Live_BF1
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Desktop
        Me.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.ClientSize = New System.Drawing.Size(360, 360)
        Me.Controls.AddRange(New Control() {lbl_smoothlevel, lbl_MagSize_value, lbl_MagSize_text, MseLabel1, lbl_rpm_value, lbl_rpm_title, lbl_Key_class, lbl_Key_name, lbl_key_title, lbl_modemacro, lbl_Class_name, Mse_Main_Logo, Mse_control_MinimizeButton1, Mse_control_CloseButton1, aimmode_led, btnTuning, revive_led, primary_led, sniperassault_led, turnmacro_led, autospot_led, lbl_macro_status, ski_6_led, ski_5_led, ski_4_led, ski_3_led, ski_2_led, lbl_game_short, expert_led, smwi_led, ski_1_led, ski_led, rec_led, Mse_control_SoundButton1, lbl_weapon_name})
        Me.DoubleBuffered = True
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "mse_main_Live_BF1"
        Me.Text = "Live"
        Me.ResumeLayout(False)

    End Sub
End Class
