<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class mse_main_Live_BF3
    Inherits System.Windows.Forms.Form

    'Form esegue l'override del metodo Dispose per pulire l'elenco dei componenti.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing Then
                unistallHook()
                mse_core_LiveMacros.CloseLive(_local_mse_Keyboard, tRazer, tLogitech, tLogitechLCD, kickbackThread, autoSpotThread, reviveThread, turnThread, autoReloadThread)
            End If
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Richiesto da Progettazione Windows Form
    Private components As System.ComponentModel.IContainer

    'NOTA: la procedura che segue è richiesta da Progettazione Windows Form
    'Può essere modificata in Progettazione Windows Form.  
    'Non modificarla mediante l'editor del codice.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(mse_main_Live_BF3))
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
        '
        'Timer1
        '
        Me.Timer1.Interval = 50
        '
        'lbl_smoothlevel
        '
        Me.lbl_smoothlevel.BackColor = System.Drawing.Color.Transparent
        Me.lbl_smoothlevel.Font = New System.Drawing.Font("Vermin Vibes", 8.0!)
        Me.lbl_smoothlevel.ForeColor = System.Drawing.Color.White
        Me.lbl_smoothlevel.GlowColor = System.Drawing.Color.Black
        Me.lbl_smoothlevel.Location = New System.Drawing.Point(209, 132)
        Me.lbl_smoothlevel.Name = "lbl_smoothlevel"
        Me.lbl_smoothlevel.ShadowColor = System.Drawing.Color.Black
        Me.lbl_smoothlevel.ShadowOffset = New System.Drawing.Point(4, 4)
        Me.lbl_smoothlevel.Size = New System.Drawing.Size(25, 10)
        Me.lbl_smoothlevel.TabIndex = 217
        Me.lbl_smoothlevel.Text = "s10"
        Me.lbl_smoothlevel.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl_MagSize_value
        '
        Me.lbl_MagSize_value.BackColor = System.Drawing.Color.Transparent
        Me.lbl_MagSize_value.Font = New System.Drawing.Font("Vermin Vibes", 8.0!)
        Me.lbl_MagSize_value.ForeColor = System.Drawing.Color.White
        Me.lbl_MagSize_value.GlowColor = System.Drawing.Color.Black
        Me.lbl_MagSize_value.Location = New System.Drawing.Point(107, 202)
        Me.lbl_MagSize_value.Name = "lbl_MagSize_value"
        Me.lbl_MagSize_value.ShadowColor = System.Drawing.Color.Black
        Me.lbl_MagSize_value.ShadowOffset = New System.Drawing.Point(4, 4)
        Me.lbl_MagSize_value.Size = New System.Drawing.Size(25, 10)
        Me.lbl_MagSize_value.TabIndex = 217
        Me.lbl_MagSize_value.Text = "25"
        Me.lbl_MagSize_value.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl_MagSize_text
        '
        Me.lbl_MagSize_text.BackColor = System.Drawing.Color.Transparent
        Me.lbl_MagSize_text.Font = New System.Drawing.Font("Vermin Vibes", 8.0!)
        Me.lbl_MagSize_text.ForeColor = System.Drawing.Color.White
        Me.lbl_MagSize_text.GlowColor = System.Drawing.Color.Black
        Me.lbl_MagSize_text.Location = New System.Drawing.Point(104, 191)
        Me.lbl_MagSize_text.Name = "lbl_MagSize_text"
        Me.lbl_MagSize_text.ShadowColor = System.Drawing.Color.Black
        Me.lbl_MagSize_text.ShadowOffset = New System.Drawing.Point(4, 4)
        Me.lbl_MagSize_text.Size = New System.Drawing.Size(46, 10)
        Me.lbl_MagSize_text.TabIndex = 216
        Me.lbl_MagSize_text.Text = "Mag Size"
        Me.lbl_MagSize_text.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'MseLabel1
        '
        Me.MseLabel1.BackColor = System.Drawing.Color.Transparent
        Me.MseLabel1.Font = New System.Drawing.Font("Vermin Vibes", 8.0!)
        Me.MseLabel1.ForeColor = System.Drawing.Color.White
        Me.MseLabel1.GlowColor = System.Drawing.Color.Black
        Me.MseLabel1.Location = New System.Drawing.Point(236, 190)
        Me.MseLabel1.Name = "MseLabel1"
        Me.MseLabel1.ShadowColor = System.Drawing.Color.Black
        Me.MseLabel1.ShadowOffset = New System.Drawing.Point(4, 4)
        Me.MseLabel1.Size = New System.Drawing.Size(34, 10)
        Me.MseLabel1.TabIndex = 215
        Me.MseLabel1.Text = "mode"
        Me.MseLabel1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl_rpm_value
        '
        Me.lbl_rpm_value.BackColor = System.Drawing.Color.Transparent
        Me.lbl_rpm_value.Font = New System.Drawing.Font("Vermin Vibes", 8.0!)
        Me.lbl_rpm_value.ForeColor = System.Drawing.Color.White
        Me.lbl_rpm_value.GlowColor = System.Drawing.Color.Black
        Me.lbl_rpm_value.Location = New System.Drawing.Point(212, 143)
        Me.lbl_rpm_value.Name = "lbl_rpm_value"
        Me.lbl_rpm_value.ShadowColor = System.Drawing.Color.Black
        Me.lbl_rpm_value.ShadowOffset = New System.Drawing.Point(4, 4)
        Me.lbl_rpm_value.Size = New System.Drawing.Size(46, 10)
        Me.lbl_rpm_value.TabIndex = 214
        Me.lbl_rpm_value.Text = "900"
        Me.lbl_rpm_value.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lbl_rpm_title
        '
        Me.lbl_rpm_title.BackColor = System.Drawing.Color.Transparent
        Me.lbl_rpm_title.Font = New System.Drawing.Font("Vermin Vibes", 8.0!)
        Me.lbl_rpm_title.ForeColor = System.Drawing.Color.White
        Me.lbl_rpm_title.GlowColor = System.Drawing.Color.Black
        Me.lbl_rpm_title.Location = New System.Drawing.Point(209, 132)
        Me.lbl_rpm_title.Name = "lbl_rpm_title"
        Me.lbl_rpm_title.ShadowColor = System.Drawing.Color.Black
        Me.lbl_rpm_title.ShadowOffset = New System.Drawing.Point(4, 4)
        Me.lbl_rpm_title.Size = New System.Drawing.Size(46, 10)
        Me.lbl_rpm_title.TabIndex = 213
        Me.lbl_rpm_title.Text = "rpm"
        Me.lbl_rpm_title.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lbl_Key_class
        '
        Me.lbl_Key_class.BackColor = System.Drawing.Color.Transparent
        Me.lbl_Key_class.Font = New System.Drawing.Font("Vermin Vibes", 8.0!)
        Me.lbl_Key_class.ForeColor = System.Drawing.Color.White
        Me.lbl_Key_class.GlowColor = System.Drawing.Color.Black
        Me.lbl_Key_class.Location = New System.Drawing.Point(106, 145)
        Me.lbl_Key_class.Name = "lbl_Key_class"
        Me.lbl_Key_class.ShadowColor = System.Drawing.Color.Black
        Me.lbl_Key_class.ShadowOffset = New System.Drawing.Point(4, 4)
        Me.lbl_Key_class.Size = New System.Drawing.Size(46, 10)
        Me.lbl_Key_class.TabIndex = 212
        Me.lbl_Key_class.Text = "KeyName"
        Me.lbl_Key_class.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl_Key_name
        '
        Me.lbl_Key_name.BackColor = System.Drawing.Color.Transparent
        Me.lbl_Key_name.Font = New System.Drawing.Font("Vermin Vibes", 8.0!)
        Me.lbl_Key_name.ForeColor = System.Drawing.Color.White
        Me.lbl_Key_name.GlowColor = System.Drawing.Color.Black
        Me.lbl_Key_name.Location = New System.Drawing.Point(186, 212)
        Me.lbl_Key_name.Name = "lbl_Key_name"
        Me.lbl_Key_name.ShadowColor = System.Drawing.Color.Black
        Me.lbl_Key_name.ShadowOffset = New System.Drawing.Point(4, 4)
        Me.lbl_Key_name.Size = New System.Drawing.Size(73, 10)
        Me.lbl_Key_name.TabIndex = 211
        Me.lbl_Key_name.Text = "KeyName"
        Me.lbl_Key_name.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl_key_title
        '
        Me.lbl_key_title.BackColor = System.Drawing.Color.Transparent
        Me.lbl_key_title.Font = New System.Drawing.Font("Vermin Vibes", 8.0!)
        Me.lbl_key_title.ForeColor = System.Drawing.Color.White
        Me.lbl_key_title.GlowColor = System.Drawing.Color.Black
        Me.lbl_key_title.Location = New System.Drawing.Point(134, 212)
        Me.lbl_key_title.Name = "lbl_key_title"
        Me.lbl_key_title.ShadowColor = System.Drawing.Color.Black
        Me.lbl_key_title.ShadowOffset = New System.Drawing.Point(4, 4)
        Me.lbl_key_title.Size = New System.Drawing.Size(46, 10)
        Me.lbl_key_title.TabIndex = 211
        Me.lbl_key_title.Text = "Key"
        Me.lbl_key_title.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lbl_modemacro
        '
        Me.lbl_modemacro.BackColor = System.Drawing.Color.Transparent
        Me.lbl_modemacro.Font = New System.Drawing.Font("Vermin Vibes", 6.0!)
        Me.lbl_modemacro.ForeColor = System.Drawing.Color.White
        Me.lbl_modemacro.GlowColor = System.Drawing.Color.Black
        Me.lbl_modemacro.Location = New System.Drawing.Point(129, 104)
        Me.lbl_modemacro.Name = "lbl_modemacro"
        Me.lbl_modemacro.ShadowColor = System.Drawing.Color.Black
        Me.lbl_modemacro.ShadowOffset = New System.Drawing.Point(4, 4)
        Me.lbl_modemacro.Size = New System.Drawing.Size(105, 10)
        Me.lbl_modemacro.TabIndex = 210
        Me.lbl_modemacro.Text = "normal"
        '
        'lbl_Class_name
        '
        Me.lbl_Class_name.BackColor = System.Drawing.Color.Transparent
        Me.lbl_Class_name.Font = New System.Drawing.Font("Vermin Vibes", 8.0!)
        Me.lbl_Class_name.ForeColor = System.Drawing.Color.White
        Me.lbl_Class_name.GlowColor = System.Drawing.Color.Black
        Me.lbl_Class_name.Location = New System.Drawing.Point(108, 133)
        Me.lbl_Class_name.Name = "lbl_Class_name"
        Me.lbl_Class_name.ShadowColor = System.Drawing.Color.Black
        Me.lbl_Class_name.ShadowOffset = New System.Drawing.Point(4, 4)
        Me.lbl_Class_name.Size = New System.Drawing.Size(88, 10)
        Me.lbl_Class_name.TabIndex = 210
        Me.lbl_Class_name.Text = "assault"
        Me.lbl_Class_name.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Mse_Main_Logo
        '
        Me.Mse_Main_Logo.BackColor = System.Drawing.Color.Transparent
        Me.Mse_Main_Logo.clientUserSubscription = 1
        Me.Mse_Main_Logo.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Mse_Main_Logo.Location = New System.Drawing.Point(142, 321)
        Me.Mse_Main_Logo.LogoImage = Mse_LocalDB.mse_Logo.Disabled
        Me.Mse_Main_Logo.Name = "Mse_Main_Logo"
        Me.Mse_Main_Logo.Opacity = 1.0!
        Me.Mse_Main_Logo.Size = New System.Drawing.Size(78, 25)
        Me.Mse_Main_Logo.TabIndex = 208
        '
        'Mse_control_MinimizeButton1
        '
        Me.Mse_control_MinimizeButton1.BackColor = System.Drawing.Color.Transparent
        Me.Mse_control_MinimizeButton1.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Mse_control_MinimizeButton1.Location = New System.Drawing.Point(282, 58)
        Me.Mse_control_MinimizeButton1.mse_light_color = Mse_LocalDB.mse_light_color.Red
        Me.Mse_control_MinimizeButton1.mse_light_intensity = Mse_LocalDB.mse_light_intensity.Disabled
        Me.Mse_control_MinimizeButton1.mse_skin_Custom = New System.Drawing.Point(0, 0)
        Me.Mse_control_MinimizeButton1.mse_skin_subscription = Mse_LocalDB.mse_Skin_Subscription.Standard
        Me.Mse_control_MinimizeButton1.mse_skin_type = Mse_LocalDB.mse_Type_Skin.Classic
        Me.Mse_control_MinimizeButton1.Name = "Mse_control_MinimizeButton1"
        Me.Mse_control_MinimizeButton1.Opacity = 0.0!
        Me.Mse_control_MinimizeButton1.PressedButton = True
        Me.Mse_control_MinimizeButton1.ShadowEnabled = True
        Me.Mse_control_MinimizeButton1.ShadowIntensity = 3
        Me.Mse_control_MinimizeButton1.Size = New System.Drawing.Size(25, 25)
        Me.Mse_control_MinimizeButton1.TabIndex = 27
        '
        'Mse_control_CloseButton1
        '
        Me.Mse_control_CloseButton1.BackColor = System.Drawing.Color.Transparent
        Me.Mse_control_CloseButton1.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Mse_control_CloseButton1.Location = New System.Drawing.Point(250, 33)
        Me.Mse_control_CloseButton1.mse_light_color = Mse_LocalDB.mse_light_color.Red
        Me.Mse_control_CloseButton1.mse_light_intensity = Mse_LocalDB.mse_light_intensity.Disabled
        Me.Mse_control_CloseButton1.mse_skin_Custom = New System.Drawing.Point(0, 0)
        Me.Mse_control_CloseButton1.mse_skin_subscription = Mse_LocalDB.mse_Skin_Subscription.Standard
        Me.Mse_control_CloseButton1.mse_skin_type = Mse_LocalDB.mse_Type_Skin.Classic
        Me.Mse_control_CloseButton1.Name = "Mse_control_CloseButton1"
        Me.Mse_control_CloseButton1.Opacity = 0.0!
        Me.Mse_control_CloseButton1.PressedButton = True
        Me.Mse_control_CloseButton1.ShadowEnabled = True
        Me.Mse_control_CloseButton1.ShadowIntensity = 3
        Me.Mse_control_CloseButton1.Size = New System.Drawing.Size(30, 30)
        Me.Mse_control_CloseButton1.TabIndex = 26
        '
        'aimmode_led
        '
        Me.aimmode_led.BackColor = System.Drawing.Color.Transparent
        Me.aimmode_led.Cursor = System.Windows.Forms.Cursors.Hand
        Me.aimmode_led.Font = New System.Drawing.Font("Vermin Vibes", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.aimmode_led.ForeColor = System.Drawing.Color.White
        Me.aimmode_led.GlowColor = System.Drawing.Color.Firebrick
        Me.aimmode_led.Location = New System.Drawing.Point(235, 304)
        Me.aimmode_led.Name = "aimmode_led"
        Me.aimmode_led.ShadowColor = System.Drawing.Color.Black
        Me.aimmode_led.Size = New System.Drawing.Size(23, 35)
        Me.aimmode_led.TabIndex = 23
        Me.aimmode_led.Text = "a"
        '
        'btnTuning
        '
        Me.btnTuning.BackColor = System.Drawing.Color.Transparent
        Me.btnTuning.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnTuning.Font = New System.Drawing.Font("Vermin Vibes", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnTuning.ForeColor = System.Drawing.Color.White
        Me.btnTuning.GlowColor = System.Drawing.Color.Black
        Me.btnTuning.Location = New System.Drawing.Point(172, 42)
        Me.btnTuning.Name = "btnTuning"
        Me.btnTuning.ShadowColor = System.Drawing.Color.Black
        Me.btnTuning.Size = New System.Drawing.Size(57, 29)
        Me.btnTuning.TabIndex = 11
        Me.btnTuning.Text = "Tuning"
        Me.btnTuning.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'revive_led
        '
        Me.revive_led.BackColor = System.Drawing.Color.Transparent
        Me.revive_led.Cursor = System.Windows.Forms.Cursors.Hand
        Me.revive_led.Font = New System.Drawing.Font("Vermin Vibes", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.revive_led.ForeColor = System.Drawing.Color.White
        Me.revive_led.GlowColor = System.Drawing.Color.Firebrick
        Me.revive_led.Location = New System.Drawing.Point(259, 291)
        Me.revive_led.Name = "revive_led"
        Me.revive_led.ShadowColor = System.Drawing.Color.Black
        Me.revive_led.Size = New System.Drawing.Size(23, 35)
        Me.revive_led.TabIndex = 22
        Me.revive_led.Text = "r"
        '
        'primary_led
        '
        Me.primary_led.BackColor = System.Drawing.Color.Transparent
        Me.primary_led.Cursor = System.Windows.Forms.Cursors.Hand
        Me.primary_led.Font = New System.Drawing.Font("Vermin Vibes", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.primary_led.ForeColor = System.Drawing.Color.White
        Me.primary_led.GlowColor = System.Drawing.Color.Firebrick
        Me.primary_led.Location = New System.Drawing.Point(109, 304)
        Me.primary_led.Name = "primary_led"
        Me.primary_led.ShadowColor = System.Drawing.Color.Black
        Me.primary_led.Size = New System.Drawing.Size(23, 35)
        Me.primary_led.TabIndex = 22
        Me.primary_led.Text = "p"
        '
        'sniperassault_led
        '
        Me.sniperassault_led.BackColor = System.Drawing.Color.Transparent
        Me.sniperassault_led.Cursor = System.Windows.Forms.Cursors.Hand
        Me.sniperassault_led.Font = New System.Drawing.Font("Vermin Vibes", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sniperassault_led.ForeColor = System.Drawing.Color.White
        Me.sniperassault_led.GlowColor = System.Drawing.Color.Firebrick
        Me.sniperassault_led.Location = New System.Drawing.Point(80, 291)
        Me.sniperassault_led.Name = "sniperassault_led"
        Me.sniperassault_led.ShadowColor = System.Drawing.Color.Black
        Me.sniperassault_led.Size = New System.Drawing.Size(23, 35)
        Me.sniperassault_led.TabIndex = 22
        Me.sniperassault_led.Text = "s"
        '
        'turnmacro_led
        '
        Me.turnmacro_led.BackColor = System.Drawing.Color.Transparent
        Me.turnmacro_led.Cursor = System.Windows.Forms.Cursors.Hand
        Me.turnmacro_led.Font = New System.Drawing.Font("Vermin Vibes", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.turnmacro_led.ForeColor = System.Drawing.Color.White
        Me.turnmacro_led.GlowColor = System.Drawing.Color.Firebrick
        Me.turnmacro_led.Location = New System.Drawing.Point(59, 270)
        Me.turnmacro_led.Name = "turnmacro_led"
        Me.turnmacro_led.ShadowColor = System.Drawing.Color.Black
        Me.turnmacro_led.Size = New System.Drawing.Size(23, 35)
        Me.turnmacro_led.TabIndex = 22
        Me.turnmacro_led.Text = "t"
        '
        'autospot_led
        '
        Me.autospot_led.BackColor = System.Drawing.Color.Transparent
        Me.autospot_led.Cursor = System.Windows.Forms.Cursors.Hand
        Me.autospot_led.Font = New System.Drawing.Font("Vermin Vibes", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.autospot_led.ForeColor = System.Drawing.Color.White
        Me.autospot_led.GlowColor = System.Drawing.Color.Firebrick
        Me.autospot_led.Location = New System.Drawing.Point(280, 270)
        Me.autospot_led.Name = "autospot_led"
        Me.autospot_led.ShadowColor = System.Drawing.Color.Black
        Me.autospot_led.Size = New System.Drawing.Size(23, 35)
        Me.autospot_led.TabIndex = 22
        Me.autospot_led.Text = "q"
        '
        'lbl_macro_status
        '
        Me.lbl_macro_status.BackColor = System.Drawing.Color.Transparent
        Me.lbl_macro_status.Font = New System.Drawing.Font("Vermin Vibes", 10.0!)
        Me.lbl_macro_status.ForeColor = System.Drawing.Color.White
        Me.lbl_macro_status.GlowColor = System.Drawing.Color.Firebrick
        Me.lbl_macro_status.Location = New System.Drawing.Point(129, 114)
        Me.lbl_macro_status.Name = "lbl_macro_status"
        Me.lbl_macro_status.ShadowColor = System.Drawing.Color.Black
        Me.lbl_macro_status.Size = New System.Drawing.Size(105, 20)
        Me.lbl_macro_status.TabIndex = 20
        Me.lbl_macro_status.Text = "Enabled"
        '
        'ski_6_led
        '
        Me.ski_6_led.BackColor = System.Drawing.Color.Transparent
        Me.ski_6_led.Font = New System.Drawing.Font("Vermin Vibes", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ski_6_led.ForeColor = System.Drawing.Color.White
        Me.ski_6_led.GlowColor = System.Drawing.Color.Firebrick
        Me.ski_6_led.Location = New System.Drawing.Point(244, 247)
        Me.ski_6_led.Name = "ski_6_led"
        Me.ski_6_led.ShadowColor = System.Drawing.Color.Black
        Me.ski_6_led.Size = New System.Drawing.Size(20, 15)
        Me.ski_6_led.TabIndex = 19
        Me.ski_6_led.Text = "6"
        '
        'ski_5_led
        '
        Me.ski_5_led.BackColor = System.Drawing.Color.Transparent
        Me.ski_5_led.Font = New System.Drawing.Font("Vermin Vibes", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ski_5_led.ForeColor = System.Drawing.Color.White
        Me.ski_5_led.GlowColor = System.Drawing.Color.Firebrick
        Me.ski_5_led.Location = New System.Drawing.Point(218, 266)
        Me.ski_5_led.Name = "ski_5_led"
        Me.ski_5_led.ShadowColor = System.Drawing.Color.Black
        Me.ski_5_led.Size = New System.Drawing.Size(20, 15)
        Me.ski_5_led.TabIndex = 19
        Me.ski_5_led.Text = "5"
        '
        'ski_4_led
        '
        Me.ski_4_led.BackColor = System.Drawing.Color.Transparent
        Me.ski_4_led.Font = New System.Drawing.Font("Vermin Vibes", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ski_4_led.ForeColor = System.Drawing.Color.White
        Me.ski_4_led.GlowColor = System.Drawing.Color.Firebrick
        Me.ski_4_led.Location = New System.Drawing.Point(190, 276)
        Me.ski_4_led.Name = "ski_4_led"
        Me.ski_4_led.ShadowColor = System.Drawing.Color.Black
        Me.ski_4_led.Size = New System.Drawing.Size(20, 15)
        Me.ski_4_led.TabIndex = 19
        Me.ski_4_led.Text = "4"
        '
        'ski_3_led
        '
        Me.ski_3_led.BackColor = System.Drawing.Color.Transparent
        Me.ski_3_led.Font = New System.Drawing.Font("Vermin Vibes", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ski_3_led.ForeColor = System.Drawing.Color.White
        Me.ski_3_led.GlowColor = System.Drawing.Color.Firebrick
        Me.ski_3_led.Location = New System.Drawing.Point(154, 276)
        Me.ski_3_led.Name = "ski_3_led"
        Me.ski_3_led.ShadowColor = System.Drawing.Color.Black
        Me.ski_3_led.Size = New System.Drawing.Size(20, 15)
        Me.ski_3_led.TabIndex = 19
        Me.ski_3_led.Text = "3"
        '
        'ski_2_led
        '
        Me.ski_2_led.BackColor = System.Drawing.Color.Transparent
        Me.ski_2_led.Font = New System.Drawing.Font("Vermin Vibes", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ski_2_led.ForeColor = System.Drawing.Color.White
        Me.ski_2_led.GlowColor = System.Drawing.Color.Firebrick
        Me.ski_2_led.Location = New System.Drawing.Point(124, 266)
        Me.ski_2_led.Name = "ski_2_led"
        Me.ski_2_led.ShadowColor = System.Drawing.Color.Black
        Me.ski_2_led.Size = New System.Drawing.Size(20, 15)
        Me.ski_2_led.TabIndex = 19
        Me.ski_2_led.Text = "2"
        '
        'lbl_game_short
        '
        Me.lbl_game_short.BackColor = System.Drawing.Color.Transparent
        Me.lbl_game_short.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lbl_game_short.Font = New System.Drawing.Font("Vermin Vibes", 14.0!)
        Me.lbl_game_short.ForeColor = System.Drawing.Color.White
        Me.lbl_game_short.GlowColor = System.Drawing.Color.RoyalBlue
        Me.lbl_game_short.Location = New System.Drawing.Point(32, 106)
        Me.lbl_game_short.Name = "lbl_game_short"
        Me.lbl_game_short.ShadowColor = System.Drawing.Color.Black
        Me.lbl_game_short.ShadowOffset = New System.Drawing.Point(4, 4)
        Me.lbl_game_short.Size = New System.Drawing.Size(50, 31)
        Me.lbl_game_short.TabIndex = 18
        Me.lbl_game_short.Text = "BF3"
        Me.lbl_game_short.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'expert_led
        '
        Me.expert_led.BackColor = System.Drawing.Color.Transparent
        Me.expert_led.Cursor = System.Windows.Forms.Cursors.Hand
        Me.expert_led.Font = New System.Drawing.Font("Vermin Vibes", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.expert_led.ForeColor = System.Drawing.Color.White
        Me.expert_led.GlowColor = System.Drawing.Color.Black
        Me.expert_led.Location = New System.Drawing.Point(280, 222)
        Me.expert_led.Name = "expert_led"
        Me.expert_led.ShadowColor = System.Drawing.Color.Black
        Me.expert_led.ShadowOffset = New System.Drawing.Point(4, 4)
        Me.expert_led.Size = New System.Drawing.Size(46, 29)
        Me.expert_led.TabIndex = 18
        Me.expert_led.Text = "Exp"
        '
        'smwi_led
        '
        Me.smwi_led.BackColor = System.Drawing.Color.Transparent
        Me.smwi_led.Cursor = System.Windows.Forms.Cursors.Hand
        Me.smwi_led.Font = New System.Drawing.Font("Vermin Vibes", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.smwi_led.ForeColor = System.Drawing.Color.White
        Me.smwi_led.GlowColor = System.Drawing.Color.Red
        Me.smwi_led.Location = New System.Drawing.Point(280, 108)
        Me.smwi_led.Name = "smwi_led"
        Me.smwi_led.ShadowColor = System.Drawing.Color.Black
        Me.smwi_led.ShadowOffset = New System.Drawing.Point(4, 4)
        Me.smwi_led.Size = New System.Drawing.Size(46, 29)
        Me.smwi_led.TabIndex = 18
        Me.smwi_led.Text = "SMWI"
        '
        'ski_1_led
        '
        Me.ski_1_led.BackColor = System.Drawing.Color.Transparent
        Me.ski_1_led.Font = New System.Drawing.Font("Vermin Vibes", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ski_1_led.ForeColor = System.Drawing.Color.White
        Me.ski_1_led.GlowColor = System.Drawing.Color.Firebrick
        Me.ski_1_led.Location = New System.Drawing.Point(102, 247)
        Me.ski_1_led.Name = "ski_1_led"
        Me.ski_1_led.ShadowColor = System.Drawing.Color.Black
        Me.ski_1_led.Size = New System.Drawing.Size(20, 15)
        Me.ski_1_led.TabIndex = 18
        Me.ski_1_led.Text = "1"
        '
        'ski_led
        '
        Me.ski_led.BackColor = System.Drawing.Color.Transparent
        Me.ski_led.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ski_led.Font = New System.Drawing.Font("Vermin Vibes", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ski_led.ForeColor = System.Drawing.Color.White
        Me.ski_led.GlowColor = System.Drawing.Color.Red
        Me.ski_led.Location = New System.Drawing.Point(282, 143)
        Me.ski_led.Name = "ski_led"
        Me.ski_led.ShadowColor = System.Drawing.Color.Black
        Me.ski_led.ShadowOffset = New System.Drawing.Point(4, 4)
        Me.ski_led.Size = New System.Drawing.Size(46, 29)
        Me.ski_led.TabIndex = 18
        Me.ski_led.Text = "SKI"
        '
        'rec_led
        '
        Me.rec_led.BackColor = System.Drawing.Color.Transparent
        Me.rec_led.Cursor = System.Windows.Forms.Cursors.Hand
        Me.rec_led.Font = New System.Drawing.Font("Vermin Vibes", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rec_led.ForeColor = System.Drawing.Color.White
        Me.rec_led.GlowColor = System.Drawing.Color.Black
        Me.rec_led.Location = New System.Drawing.Point(282, 186)
        Me.rec_led.Name = "rec_led"
        Me.rec_led.ShadowColor = System.Drawing.Color.Black
        Me.rec_led.ShadowOffset = New System.Drawing.Point(4, 4)
        Me.rec_led.Size = New System.Drawing.Size(46, 25)
        Me.rec_led.TabIndex = 11
        Me.rec_led.Text = "Rec"
        '
        'Mse_control_SoundButton1
        '
        Me.Mse_control_SoundButton1.BackColor = System.Drawing.Color.Transparent
        Me.Mse_control_SoundButton1.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Mse_control_SoundButton1.Location = New System.Drawing.Point(72, 44)
        Me.Mse_control_SoundButton1.mse_light_color = Mse_LocalDB.mse_light_color.Red
        Me.Mse_control_SoundButton1.mse_light_intensity = Mse_LocalDB.mse_light_intensity.Disabled
        Me.Mse_control_SoundButton1.mse_skin_Custom = New System.Drawing.Point(0, 0)
        Me.Mse_control_SoundButton1.mse_skin_subscription = Mse_LocalDB.mse_Skin_Subscription.Standard
        Me.Mse_control_SoundButton1.mse_skin_type = Mse_LocalDB.mse_Type_Skin.Classic
        Me.Mse_control_SoundButton1.Name = "Mse_control_SoundButton1"
        Me.Mse_control_SoundButton1.Opacity = 0.0!
        Me.Mse_control_SoundButton1.PressedButton = True
        Me.Mse_control_SoundButton1.ShadowEnabled = True
        Me.Mse_control_SoundButton1.ShadowIntensity = 3
        Me.Mse_control_SoundButton1.Size = New System.Drawing.Size(30, 30)
        Me.Mse_control_SoundButton1.TabIndex = 209
        '
        'lbl_weapon_name
        '
        Me.lbl_weapon_name.BackColor = System.Drawing.Color.Transparent
        Me.lbl_weapon_name.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl_weapon_name.Font = New System.Drawing.Font("Vermin Vibes", 10.0!)
        Me.lbl_weapon_name.ForeColor = System.Drawing.Color.White
        Me.lbl_weapon_name.Glow = 9
        Me.lbl_weapon_name.GlowColor = System.Drawing.Color.Firebrick
        Me.lbl_weapon_name.Location = New System.Drawing.Point(106, 227)
        Me.lbl_weapon_name.Name = "lbl_weapon_name"
        Me.lbl_weapon_name.ShadowColor = System.Drawing.Color.Black
        Me.lbl_weapon_name.ShadowOffset = New System.Drawing.Point(6, 6)
        Me.lbl_weapon_name.Size = New System.Drawing.Size(151, 36)
        Me.lbl_weapon_name.TabIndex = 207
        Me.lbl_weapon_name.Text = "weapon name"
        Me.lbl_weapon_name.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'mse_main_Live_BF3
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Desktop
        Me.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.ClientSize = New System.Drawing.Size(360, 360)
        Me.Controls.Add(Me.lbl_smoothlevel)
        Me.Controls.Add(Me.lbl_MagSize_value)
        Me.Controls.Add(Me.lbl_MagSize_text)
        Me.Controls.Add(Me.MseLabel1)
        Me.Controls.Add(Me.lbl_rpm_value)
        Me.Controls.Add(Me.lbl_rpm_title)
        Me.Controls.Add(Me.lbl_Key_class)
        Me.Controls.Add(Me.lbl_Key_name)
        Me.Controls.Add(Me.lbl_key_title)
        Me.Controls.Add(Me.lbl_modemacro)
        Me.Controls.Add(Me.lbl_Class_name)
        Me.Controls.Add(Me.Mse_Main_Logo)
        Me.Controls.Add(Me.Mse_control_MinimizeButton1)
        Me.Controls.Add(Me.Mse_control_CloseButton1)
        Me.Controls.Add(Me.aimmode_led)
        Me.Controls.Add(Me.btnTuning)
        Me.Controls.Add(Me.revive_led)
        Me.Controls.Add(Me.primary_led)
        Me.Controls.Add(Me.sniperassault_led)
        Me.Controls.Add(Me.turnmacro_led)
        Me.Controls.Add(Me.autospot_led)
        Me.Controls.Add(Me.lbl_macro_status)
        Me.Controls.Add(Me.ski_6_led)
        Me.Controls.Add(Me.ski_5_led)
        Me.Controls.Add(Me.ski_4_led)
        Me.Controls.Add(Me.ski_3_led)
        Me.Controls.Add(Me.ski_2_led)
        Me.Controls.Add(Me.lbl_game_short)
        Me.Controls.Add(Me.expert_led)
        Me.Controls.Add(Me.smwi_led)
        Me.Controls.Add(Me.ski_1_led)
        Me.Controls.Add(Me.ski_led)
        Me.Controls.Add(Me.rec_led)
        Me.Controls.Add(Me.Mse_control_SoundButton1)
        Me.Controls.Add(Me.lbl_weapon_name)
        Me.DoubleBuffered = True
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "mse_main_Live_BF3"
        Me.Text = "Live"
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents lbl_smoothlevel As DORMELIO.mseLabel
    Friend WithEvents lbl_MagSize_value As DORMELIO.mseLabel
    Friend WithEvents lbl_MagSize_text As DORMELIO.mseLabel
    Friend WithEvents MseLabel1 As DORMELIO.mseLabel
    Friend WithEvents lbl_rpm_value As DORMELIO.mseLabel
    Friend WithEvents lbl_rpm_title As DORMELIO.mseLabel
    Friend WithEvents lbl_Key_class As DORMELIO.mseLabel
    Friend WithEvents lbl_key_title As DORMELIO.mseLabel
    Friend WithEvents lbl_modemacro As DORMELIO.mseLabel
    Friend WithEvents lbl_Class_name As DORMELIO.mseLabel
    Friend WithEvents Mse_Main_Logo As DORMELIO.mse_control_Logo
    Friend WithEvents Mse_control_MinimizeButton1 As DORMELIO.mse_control_MinimizeButton
    Friend WithEvents Mse_control_CloseButton1 As DORMELIO.mse_control_CloseButton
    Friend WithEvents aimmode_led As DORMELIO.mseLabel
    Friend WithEvents btnTuning As DORMELIO.mseLabel
    Friend WithEvents revive_led As DORMELIO.mseLabel
    Friend WithEvents primary_led As DORMELIO.mseLabel
    Friend WithEvents sniperassault_led As DORMELIO.mseLabel
    Friend WithEvents turnmacro_led As DORMELIO.mseLabel
    Friend WithEvents autospot_led As DORMELIO.mseLabel
    Friend WithEvents lbl_macro_status As DORMELIO.mseLabel
    Friend WithEvents ski_6_led As DORMELIO.mseLabel
    Friend WithEvents ski_5_led As DORMELIO.mseLabel
    Friend WithEvents ski_4_led As DORMELIO.mseLabel
    Friend WithEvents ski_3_led As DORMELIO.mseLabel
    Friend WithEvents ski_2_led As DORMELIO.mseLabel
    Friend WithEvents lbl_game_short As DORMELIO.mseLabel
    Friend WithEvents expert_led As DORMELIO.mseLabel
    Friend WithEvents smwi_led As DORMELIO.mseLabel
    Friend WithEvents ski_1_led As DORMELIO.mseLabel
    Friend WithEvents ski_led As DORMELIO.mseLabel
    Friend WithEvents rec_led As DORMELIO.mseLabel
End Class
