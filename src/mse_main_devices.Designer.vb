<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class mse_main_devices
    Inherits System.Windows.Forms.UserControl

    'UserControl remplace la méthode Dispose pour nettoyer la liste des composants.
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

    'Requise par le Concepteur Windows Form
    Private components As System.ComponentModel.IContainer

    'REMARQUE : la procédure suivante est requise par le Concepteur Windows Form
    'Elle peut être modifiée à l'aide du Concepteur Windows Form.  
    'Ne la modifiez pas à l'aide de l'éditeur de code.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.mse_device_Container = New System.Windows.Forms.Panel()
        Me.TimerAnimationDevice = New System.Windows.Forms.Timer(Me.components)
        Me.lblLightSettings = New DORMELIO.mseLabel()
        Me.isSelected_value = New DORMELIO.mseLabel()
        Me.button_save = New DORMELIO.mseLabel()
        Me.isLightEnabled_value = New DORMELIO.mseLabel()
        Me.lblisSelected = New DORMELIO.mseLabel()
        Me.lblisLightEnabled = New DORMELIO.mseLabel()
        Me.lblDeviceDetails = New DORMELIO.mseLabel()
        Me.lblLogitechTitle = New DORMELIO.mseLabel()
        Me.Buttons_value = New DORMELIO.mseLabel()
        Me.lbl_buttons = New DORMELIO.mseLabel()
        Me.logitech_type_value = New DORMELIO.mseLabel()
        Me.lblLCDEnabled = New DORMELIO.mseLabel()
        Me.lbl_LogitechType = New DORMELIO.mseLabel()
        Me.Type_value = New DORMELIO.mseLabel()
        Me.lbl_type = New DORMELIO.mseLabel()
        Me.LCDEnabled_value = New DORMELIO.mseLabel()
        Me.isLCD_value = New DORMELIO.mseLabel()
        Me.lbl_supportlcd = New DORMELIO.mseLabel()
        Me.Keys_value = New DORMELIO.mseLabel()
        Me.lbl_keys = New DORMELIO.mseLabel()
        Me.issupportLight_value = New DORMELIO.mseLabel()
        Me.lbl_supportLighting = New DORMELIO.mseLabel()
        Me.Layout_value = New DORMELIO.mseLabel()
        Me.lbl_layout = New DORMELIO.mseLabel()
        Me.Manufacturer_value = New DORMELIO.mseLabel()
        Me.lbl_manufacturer = New DORMELIO.mseLabel()
        Me.Model_value = New DORMELIO.mseLabel()
        Me.lbl_Model = New DORMELIO.mseLabel()
        Me.Name_value = New DORMELIO.mseLabel()
        Me.lbl_name = New DORMELIO.mseLabel()
        Me.RightArrow = New mse_control_arrow()
        Me.LeftArrow = New mse_control_arrow()
        Me.SuspendLayout()
        '
        'mse_device_Container
        '
        Me.mse_device_Container.Location = New System.Drawing.Point(433, 37)
        Me.mse_device_Container.Name = "mse_device_Container"
        Me.mse_device_Container.Size = New System.Drawing.Size(400, 300)
        Me.mse_device_Container.TabIndex = 60
        '
        'lblLightSettings
        '
        Me.lblLightSettings.BackColor = System.Drawing.Color.Transparent
        Me.lblLightSettings.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblLightSettings.Font = New System.Drawing.Font("Vermin Vibes", 14.0!)
        Me.lblLightSettings.ForeColor = System.Drawing.Color.White
        Me.lblLightSettings.GlowColor = System.Drawing.Color.Olive
        Me.lblLightSettings.Location = New System.Drawing.Point(490, 466)
        Me.lblLightSettings.Name = "lblLightSettings"
        Me.lblLightSettings.ShadowColor = System.Drawing.Color.Black
        Me.lblLightSettings.ShadowOffset = New System.Drawing.Point(6, 6)
        Me.lblLightSettings.ShadowState = True
        Me.lblLightSettings.Size = New System.Drawing.Size(146, 30)
        Me.lblLightSettings.TabIndex = 74
        Me.lblLightSettings.Text = "Light settings"
        Me.lblLightSettings.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'isSelected_value
        '
        Me.isSelected_value.BackColor = System.Drawing.Color.Transparent
        Me.isSelected_value.Cursor = System.Windows.Forms.Cursors.Hand
        Me.isSelected_value.Font = New System.Drawing.Font("Vermin Vibes", 12.0!)
        Me.isSelected_value.ForeColor = System.Drawing.Color.White
        Me.isSelected_value.Glow = 9
        Me.isSelected_value.GlowColor = System.Drawing.Color.DarkRed
        Me.isSelected_value.Location = New System.Drawing.Point(645, 374)
        Me.isSelected_value.MouseOverColor = System.Drawing.Color.DarkGoldenrod
        Me.isSelected_value.MouseOverForeColor = System.Drawing.Color.White
        Me.isSelected_value.Name = "isSelected_value"
        Me.isSelected_value.ShadowColor = System.Drawing.Color.Black
        Me.isSelected_value.ShadowOffset = New System.Drawing.Point(6, 6)
        Me.isSelected_value.ShadowState = True
        Me.isSelected_value.Size = New System.Drawing.Size(148, 30)
        Me.isSelected_value.TabIndex = 70
        Me.isSelected_value.Text = "false"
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
        Me.button_save.TabIndex = 71
        Me.button_save.Text = "save"
        Me.button_save.Visible = False
        '
        'isLightEnabled_value
        '
        Me.isLightEnabled_value.BackColor = System.Drawing.Color.Transparent
        Me.isLightEnabled_value.Cursor = System.Windows.Forms.Cursors.Hand
        Me.isLightEnabled_value.Font = New System.Drawing.Font("Vermin Vibes", 12.0!)
        Me.isLightEnabled_value.ForeColor = System.Drawing.Color.White
        Me.isLightEnabled_value.Glow = 9
        Me.isLightEnabled_value.GlowColor = System.Drawing.Color.DarkRed
        Me.isLightEnabled_value.Location = New System.Drawing.Point(645, 499)
        Me.isLightEnabled_value.Name = "isLightEnabled_value"
        Me.isLightEnabled_value.ShadowColor = System.Drawing.Color.Black
        Me.isLightEnabled_value.ShadowOffset = New System.Drawing.Point(6, 6)
        Me.isLightEnabled_value.ShadowState = True
        Me.isLightEnabled_value.Size = New System.Drawing.Size(148, 30)
        Me.isLightEnabled_value.TabIndex = 71
        Me.isLightEnabled_value.Text = "false"
        '
        'lblisSelected
        '
        Me.lblisSelected.BackColor = System.Drawing.Color.Transparent
        Me.lblisSelected.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblisSelected.Font = New System.Drawing.Font("Vermin Vibes", 14.0!)
        Me.lblisSelected.ForeColor = System.Drawing.Color.White
        Me.lblisSelected.Glow = 9
        Me.lblisSelected.GlowColor = System.Drawing.Color.RoyalBlue
        Me.lblisSelected.Location = New System.Drawing.Point(490, 374)
        Me.lblisSelected.Name = "lblisSelected"
        Me.lblisSelected.ShadowColor = System.Drawing.Color.Black
        Me.lblisSelected.ShadowOffset = New System.Drawing.Point(6, 6)
        Me.lblisSelected.ShadowState = True
        Me.lblisSelected.Size = New System.Drawing.Size(148, 30)
        Me.lblisSelected.TabIndex = 72
        Me.lblisSelected.Text = "is Selected"
        Me.lblisSelected.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblisLightEnabled
        '
        Me.lblisLightEnabled.BackColor = System.Drawing.Color.Transparent
        Me.lblisLightEnabled.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblisLightEnabled.Font = New System.Drawing.Font("Vermin Vibes", 14.0!)
        Me.lblisLightEnabled.ForeColor = System.Drawing.Color.White
        Me.lblisLightEnabled.Glow = 9
        Me.lblisLightEnabled.GlowColor = System.Drawing.Color.RoyalBlue
        Me.lblisLightEnabled.Location = New System.Drawing.Point(490, 499)
        Me.lblisLightEnabled.Name = "lblisLightEnabled"
        Me.lblisLightEnabled.ShadowColor = System.Drawing.Color.Black
        Me.lblisLightEnabled.ShadowOffset = New System.Drawing.Point(6, 6)
        Me.lblisLightEnabled.ShadowState = True
        Me.lblisLightEnabled.Size = New System.Drawing.Size(148, 30)
        Me.lblisLightEnabled.TabIndex = 73
        Me.lblisLightEnabled.Text = "Enable Light"
        Me.lblisLightEnabled.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblDeviceDetails
        '
        Me.lblDeviceDetails.BackColor = System.Drawing.Color.Transparent
        Me.lblDeviceDetails.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblDeviceDetails.Font = New System.Drawing.Font("Vermin Vibes", 14.0!)
        Me.lblDeviceDetails.ForeColor = System.Drawing.Color.White
        Me.lblDeviceDetails.GlowColor = System.Drawing.Color.Olive
        Me.lblDeviceDetails.Location = New System.Drawing.Point(20, 10)
        Me.lblDeviceDetails.Name = "lblDeviceDetails"
        Me.lblDeviceDetails.ShadowColor = System.Drawing.Color.Black
        Me.lblDeviceDetails.ShadowOffset = New System.Drawing.Point(6, 6)
        Me.lblDeviceDetails.ShadowState = True
        Me.lblDeviceDetails.Size = New System.Drawing.Size(145, 30)
        Me.lblDeviceDetails.TabIndex = 68
        Me.lblDeviceDetails.Text = "Device details"
        Me.lblDeviceDetails.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblLogitechTitle
        '
        Me.lblLogitechTitle.BackColor = System.Drawing.Color.Transparent
        Me.lblLogitechTitle.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblLogitechTitle.Font = New System.Drawing.Font("Vermin Vibes", 14.0!)
        Me.lblLogitechTitle.ForeColor = System.Drawing.Color.White
        Me.lblLogitechTitle.GlowColor = System.Drawing.Color.Olive
        Me.lblLogitechTitle.Location = New System.Drawing.Point(20, 429)
        Me.lblLogitechTitle.Name = "lblLogitechTitle"
        Me.lblLogitechTitle.ShadowColor = System.Drawing.Color.Black
        Me.lblLogitechTitle.ShadowOffset = New System.Drawing.Point(6, 6)
        Me.lblLogitechTitle.ShadowState = True
        Me.lblLogitechTitle.Size = New System.Drawing.Size(132, 30)
        Me.lblLogitechTitle.TabIndex = 69
        Me.lblLogitechTitle.Text = "Logitech info"
        Me.lblLogitechTitle.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Buttons_value
        '
        Me.Buttons_value.BackColor = System.Drawing.Color.Transparent
        Me.Buttons_value.Cursor = System.Windows.Forms.Cursors.Default
        Me.Buttons_value.Font = New System.Drawing.Font("Vermin Vibes", 12.0!)
        Me.Buttons_value.ForeColor = System.Drawing.Color.White
        Me.Buttons_value.Glow = 9
        Me.Buttons_value.GlowColor = System.Drawing.Color.DarkRed
        Me.Buttons_value.Location = New System.Drawing.Point(173, 288)
        Me.Buttons_value.Name = "Buttons_value"
        Me.Buttons_value.ShadowColor = System.Drawing.Color.Black
        Me.Buttons_value.ShadowOffset = New System.Drawing.Point(6, 6)
        Me.Buttons_value.ShadowState = True
        Me.Buttons_value.Size = New System.Drawing.Size(59, 30)
        Me.Buttons_value.TabIndex = 58
        Me.Buttons_value.Text = "false"
        Me.Buttons_value.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl_buttons
        '
        Me.lbl_buttons.BackColor = System.Drawing.Color.Transparent
        Me.lbl_buttons.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl_buttons.Font = New System.Drawing.Font("Vermin Vibes", 12.0!)
        Me.lbl_buttons.ForeColor = System.Drawing.Color.White
        Me.lbl_buttons.Glow = 9
        Me.lbl_buttons.GlowColor = System.Drawing.Color.RoyalBlue
        Me.lbl_buttons.Location = New System.Drawing.Point(21, 288)
        Me.lbl_buttons.Name = "lbl_buttons"
        Me.lbl_buttons.ShadowColor = System.Drawing.Color.Black
        Me.lbl_buttons.ShadowOffset = New System.Drawing.Point(6, 6)
        Me.lbl_buttons.ShadowState = True
        Me.lbl_buttons.Size = New System.Drawing.Size(83, 30)
        Me.lbl_buttons.TabIndex = 58
        Me.lbl_buttons.Text = "Buttons"
        Me.lbl_buttons.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'logitech_type_value
        '
        Me.logitech_type_value.BackColor = System.Drawing.Color.Transparent
        Me.logitech_type_value.Cursor = System.Windows.Forms.Cursors.Default
        Me.logitech_type_value.Font = New System.Drawing.Font("Vermin Vibes", 12.0!)
        Me.logitech_type_value.ForeColor = System.Drawing.Color.White
        Me.logitech_type_value.Glow = 9
        Me.logitech_type_value.GlowColor = System.Drawing.Color.DarkRed
        Me.logitech_type_value.Location = New System.Drawing.Point(173, 463)
        Me.logitech_type_value.Name = "logitech_type_value"
        Me.logitech_type_value.ShadowColor = System.Drawing.Color.Black
        Me.logitech_type_value.ShadowOffset = New System.Drawing.Point(6, 6)
        Me.logitech_type_value.ShadowState = True
        Me.logitech_type_value.Size = New System.Drawing.Size(260, 30)
        Me.logitech_type_value.TabIndex = 58
        Me.logitech_type_value.Text = "LOGI_DEVICETYPE_PERKEY_RGB"
        Me.logitech_type_value.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblLCDEnabled
        '
        Me.lblLCDEnabled.BackColor = System.Drawing.Color.Transparent
        Me.lblLCDEnabled.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblLCDEnabled.Font = New System.Drawing.Font("Vermin Vibes", 12.0!)
        Me.lblLCDEnabled.ForeColor = System.Drawing.Color.White
        Me.lblLCDEnabled.Glow = 9
        Me.lblLCDEnabled.GlowColor = System.Drawing.Color.RoyalBlue
        Me.lblLCDEnabled.Location = New System.Drawing.Point(21, 500)
        Me.lblLCDEnabled.Name = "lblLCDEnabled"
        Me.lblLCDEnabled.ShadowColor = System.Drawing.Color.Black
        Me.lblLCDEnabled.ShadowOffset = New System.Drawing.Point(6, 6)
        Me.lblLCDEnabled.ShadowState = True
        Me.lblLCDEnabled.Size = New System.Drawing.Size(114, 30)
        Me.lblLCDEnabled.TabIndex = 58
        Me.lblLCDEnabled.Text = "Enable LCD"
        Me.lblLCDEnabled.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl_LogitechType
        '
        Me.lbl_LogitechType.BackColor = System.Drawing.Color.Transparent
        Me.lbl_LogitechType.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl_LogitechType.Font = New System.Drawing.Font("Vermin Vibes", 12.0!)
        Me.lbl_LogitechType.ForeColor = System.Drawing.Color.White
        Me.lbl_LogitechType.Glow = 9
        Me.lbl_LogitechType.GlowColor = System.Drawing.Color.RoyalBlue
        Me.lbl_LogitechType.Location = New System.Drawing.Point(21, 463)
        Me.lbl_LogitechType.Name = "lbl_LogitechType"
        Me.lbl_LogitechType.ShadowColor = System.Drawing.Color.Black
        Me.lbl_LogitechType.ShadowOffset = New System.Drawing.Point(6, 6)
        Me.lbl_LogitechType.ShadowState = True
        Me.lbl_LogitechType.Size = New System.Drawing.Size(114, 30)
        Me.lbl_LogitechType.TabIndex = 58
        Me.lbl_LogitechType.Text = "Logitech Type"
        Me.lbl_LogitechType.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Type_value
        '
        Me.Type_value.BackColor = System.Drawing.Color.Transparent
        Me.Type_value.Cursor = System.Windows.Forms.Cursors.Default
        Me.Type_value.Font = New System.Drawing.Font("Vermin Vibes", 12.0!)
        Me.Type_value.ForeColor = System.Drawing.Color.White
        Me.Type_value.Glow = 9
        Me.Type_value.GlowColor = System.Drawing.Color.DarkRed
        Me.Type_value.Location = New System.Drawing.Point(173, 250)
        Me.Type_value.Name = "Type_value"
        Me.Type_value.ShadowColor = System.Drawing.Color.Black
        Me.Type_value.ShadowOffset = New System.Drawing.Point(6, 6)
        Me.Type_value.ShadowState = True
        Me.Type_value.Size = New System.Drawing.Size(74, 30)
        Me.Type_value.TabIndex = 58
        Me.Type_value.Text = "Type"
        Me.Type_value.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl_type
        '
        Me.lbl_type.BackColor = System.Drawing.Color.Transparent
        Me.lbl_type.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl_type.Font = New System.Drawing.Font("Vermin Vibes", 12.0!)
        Me.lbl_type.ForeColor = System.Drawing.Color.White
        Me.lbl_type.Glow = 9
        Me.lbl_type.GlowColor = System.Drawing.Color.RoyalBlue
        Me.lbl_type.Location = New System.Drawing.Point(21, 250)
        Me.lbl_type.Name = "lbl_type"
        Me.lbl_type.ShadowColor = System.Drawing.Color.Black
        Me.lbl_type.ShadowOffset = New System.Drawing.Point(6, 6)
        Me.lbl_type.ShadowState = True
        Me.lbl_type.Size = New System.Drawing.Size(83, 30)
        Me.lbl_type.TabIndex = 58
        Me.lbl_type.Text = "Type"
        Me.lbl_type.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LCDEnabled_value
        '
        Me.LCDEnabled_value.BackColor = System.Drawing.Color.Transparent
        Me.LCDEnabled_value.Cursor = System.Windows.Forms.Cursors.Hand
        Me.LCDEnabled_value.Font = New System.Drawing.Font("Vermin Vibes", 12.0!)
        Me.LCDEnabled_value.ForeColor = System.Drawing.Color.White
        Me.LCDEnabled_value.Glow = 9
        Me.LCDEnabled_value.GlowColor = System.Drawing.Color.DarkRed
        Me.LCDEnabled_value.Location = New System.Drawing.Point(173, 500)
        Me.LCDEnabled_value.Name = "LCDEnabled_value"
        Me.LCDEnabled_value.ShadowColor = System.Drawing.Color.Black
        Me.LCDEnabled_value.ShadowOffset = New System.Drawing.Point(6, 6)
        Me.LCDEnabled_value.ShadowState = True
        Me.LCDEnabled_value.Size = New System.Drawing.Size(59, 30)
        Me.LCDEnabled_value.TabIndex = 58
        Me.LCDEnabled_value.Text = "false"
        Me.LCDEnabled_value.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'isLCD_value
        '
        Me.isLCD_value.BackColor = System.Drawing.Color.Transparent
        Me.isLCD_value.Cursor = System.Windows.Forms.Cursors.Default
        Me.isLCD_value.Font = New System.Drawing.Font("Vermin Vibes", 12.0!)
        Me.isLCD_value.ForeColor = System.Drawing.Color.White
        Me.isLCD_value.Glow = 9
        Me.isLCD_value.GlowColor = System.Drawing.Color.DarkRed
        Me.isLCD_value.Location = New System.Drawing.Point(173, 364)
        Me.isLCD_value.Name = "isLCD_value"
        Me.isLCD_value.ShadowColor = System.Drawing.Color.Black
        Me.isLCD_value.ShadowOffset = New System.Drawing.Point(6, 6)
        Me.isLCD_value.ShadowState = True
        Me.isLCD_value.Size = New System.Drawing.Size(59, 30)
        Me.isLCD_value.TabIndex = 58
        Me.isLCD_value.Text = "false"
        Me.isLCD_value.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl_supportlcd
        '
        Me.lbl_supportlcd.BackColor = System.Drawing.Color.Transparent
        Me.lbl_supportlcd.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl_supportlcd.Font = New System.Drawing.Font("Vermin Vibes", 12.0!)
        Me.lbl_supportlcd.ForeColor = System.Drawing.Color.White
        Me.lbl_supportlcd.Glow = 9
        Me.lbl_supportlcd.GlowColor = System.Drawing.Color.RoyalBlue
        Me.lbl_supportlcd.Location = New System.Drawing.Point(21, 364)
        Me.lbl_supportlcd.Name = "lbl_supportlcd"
        Me.lbl_supportlcd.ShadowColor = System.Drawing.Color.Black
        Me.lbl_supportlcd.ShadowOffset = New System.Drawing.Point(6, 6)
        Me.lbl_supportlcd.ShadowState = True
        Me.lbl_supportlcd.Size = New System.Drawing.Size(112, 30)
        Me.lbl_supportlcd.TabIndex = 58
        Me.lbl_supportlcd.Text = "Support LCD"
        Me.lbl_supportlcd.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Keys_value
        '
        Me.Keys_value.BackColor = System.Drawing.Color.Transparent
        Me.Keys_value.Cursor = System.Windows.Forms.Cursors.Default
        Me.Keys_value.Font = New System.Drawing.Font("Vermin Vibes", 12.0!)
        Me.Keys_value.ForeColor = System.Drawing.Color.White
        Me.Keys_value.Glow = 9
        Me.Keys_value.GlowColor = System.Drawing.Color.DarkRed
        Me.Keys_value.Location = New System.Drawing.Point(173, 212)
        Me.Keys_value.Name = "Keys_value"
        Me.Keys_value.ShadowColor = System.Drawing.Color.Black
        Me.Keys_value.ShadowOffset = New System.Drawing.Point(6, 6)
        Me.Keys_value.ShadowState = True
        Me.Keys_value.Size = New System.Drawing.Size(74, 30)
        Me.Keys_value.TabIndex = 58
        Me.Keys_value.Text = "Keys"
        Me.Keys_value.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl_keys
        '
        Me.lbl_keys.BackColor = System.Drawing.Color.Transparent
        Me.lbl_keys.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl_keys.Font = New System.Drawing.Font("Vermin Vibes", 12.0!)
        Me.lbl_keys.ForeColor = System.Drawing.Color.White
        Me.lbl_keys.Glow = 9
        Me.lbl_keys.GlowColor = System.Drawing.Color.RoyalBlue
        Me.lbl_keys.Location = New System.Drawing.Point(21, 212)
        Me.lbl_keys.Name = "lbl_keys"
        Me.lbl_keys.ShadowColor = System.Drawing.Color.Black
        Me.lbl_keys.ShadowOffset = New System.Drawing.Point(6, 6)
        Me.lbl_keys.ShadowState = True
        Me.lbl_keys.Size = New System.Drawing.Size(83, 30)
        Me.lbl_keys.TabIndex = 58
        Me.lbl_keys.Text = "Keys"
        Me.lbl_keys.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'issupportLight_value
        '
        Me.issupportLight_value.BackColor = System.Drawing.Color.Transparent
        Me.issupportLight_value.Cursor = System.Windows.Forms.Cursors.Default
        Me.issupportLight_value.Font = New System.Drawing.Font("Vermin Vibes", 12.0!)
        Me.issupportLight_value.ForeColor = System.Drawing.Color.White
        Me.issupportLight_value.Glow = 9
        Me.issupportLight_value.GlowColor = System.Drawing.Color.DarkRed
        Me.issupportLight_value.Location = New System.Drawing.Point(173, 326)
        Me.issupportLight_value.Name = "issupportLight_value"
        Me.issupportLight_value.ShadowColor = System.Drawing.Color.Black
        Me.issupportLight_value.ShadowOffset = New System.Drawing.Point(6, 6)
        Me.issupportLight_value.ShadowState = True
        Me.issupportLight_value.Size = New System.Drawing.Size(59, 30)
        Me.issupportLight_value.TabIndex = 58
        Me.issupportLight_value.Text = "false"
        Me.issupportLight_value.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl_supportLighting
        '
        Me.lbl_supportLighting.BackColor = System.Drawing.Color.Transparent
        Me.lbl_supportLighting.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl_supportLighting.Font = New System.Drawing.Font("Vermin Vibes", 12.0!)
        Me.lbl_supportLighting.ForeColor = System.Drawing.Color.White
        Me.lbl_supportLighting.Glow = 9
        Me.lbl_supportLighting.GlowColor = System.Drawing.Color.RoyalBlue
        Me.lbl_supportLighting.Location = New System.Drawing.Point(21, 326)
        Me.lbl_supportLighting.Name = "lbl_supportLighting"
        Me.lbl_supportLighting.ShadowColor = System.Drawing.Color.Black
        Me.lbl_supportLighting.ShadowOffset = New System.Drawing.Point(6, 6)
        Me.lbl_supportLighting.ShadowState = True
        Me.lbl_supportLighting.Size = New System.Drawing.Size(136, 30)
        Me.lbl_supportLighting.TabIndex = 58
        Me.lbl_supportLighting.Text = "Support Lighting"
        Me.lbl_supportLighting.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Layout_value
        '
        Me.Layout_value.BackColor = System.Drawing.Color.Transparent
        Me.Layout_value.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Layout_value.Font = New System.Drawing.Font("Vermin Vibes", 12.0!)
        Me.Layout_value.ForeColor = System.Drawing.Color.White
        Me.Layout_value.Glow = 9
        Me.Layout_value.GlowColor = System.Drawing.Color.DarkRed
        Me.Layout_value.Location = New System.Drawing.Point(173, 174)
        Me.Layout_value.Name = "Layout_value"
        Me.Layout_value.ShadowColor = System.Drawing.Color.Black
        Me.Layout_value.ShadowOffset = New System.Drawing.Point(6, 6)
        Me.Layout_value.ShadowState = True
        Me.Layout_value.Size = New System.Drawing.Size(74, 30)
        Me.Layout_value.TabIndex = 58
        Me.Layout_value.Text = "Layout"
        Me.Layout_value.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl_layout
        '
        Me.lbl_layout.BackColor = System.Drawing.Color.Transparent
        Me.lbl_layout.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl_layout.Font = New System.Drawing.Font("Vermin Vibes", 12.0!)
        Me.lbl_layout.ForeColor = System.Drawing.Color.White
        Me.lbl_layout.Glow = 9
        Me.lbl_layout.GlowColor = System.Drawing.Color.RoyalBlue
        Me.lbl_layout.Location = New System.Drawing.Point(21, 174)
        Me.lbl_layout.Name = "lbl_layout"
        Me.lbl_layout.ShadowColor = System.Drawing.Color.Black
        Me.lbl_layout.ShadowOffset = New System.Drawing.Point(6, 6)
        Me.lbl_layout.ShadowState = True
        Me.lbl_layout.Size = New System.Drawing.Size(83, 30)
        Me.lbl_layout.TabIndex = 58
        Me.lbl_layout.Text = "Layout"
        Me.lbl_layout.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Manufacturer_value
        '
        Me.Manufacturer_value.BackColor = System.Drawing.Color.Transparent
        Me.Manufacturer_value.Cursor = System.Windows.Forms.Cursors.Default
        Me.Manufacturer_value.Font = New System.Drawing.Font("Vermin Vibes", 12.0!)
        Me.Manufacturer_value.ForeColor = System.Drawing.Color.White
        Me.Manufacturer_value.Glow = 9
        Me.Manufacturer_value.GlowColor = System.Drawing.Color.DarkRed
        Me.Manufacturer_value.Location = New System.Drawing.Point(173, 136)
        Me.Manufacturer_value.Name = "Manufacturer_value"
        Me.Manufacturer_value.ShadowColor = System.Drawing.Color.Black
        Me.Manufacturer_value.ShadowOffset = New System.Drawing.Point(6, 6)
        Me.Manufacturer_value.ShadowState = True
        Me.Manufacturer_value.Size = New System.Drawing.Size(144, 30)
        Me.Manufacturer_value.TabIndex = 58
        Me.Manufacturer_value.Text = "Manufacturer"
        Me.Manufacturer_value.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl_manufacturer
        '
        Me.lbl_manufacturer.BackColor = System.Drawing.Color.Transparent
        Me.lbl_manufacturer.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl_manufacturer.Font = New System.Drawing.Font("Vermin Vibes", 12.0!)
        Me.lbl_manufacturer.ForeColor = System.Drawing.Color.White
        Me.lbl_manufacturer.Glow = 9
        Me.lbl_manufacturer.GlowColor = System.Drawing.Color.RoyalBlue
        Me.lbl_manufacturer.Location = New System.Drawing.Point(21, 136)
        Me.lbl_manufacturer.Name = "lbl_manufacturer"
        Me.lbl_manufacturer.ShadowColor = System.Drawing.Color.Black
        Me.lbl_manufacturer.ShadowOffset = New System.Drawing.Point(6, 6)
        Me.lbl_manufacturer.ShadowState = True
        Me.lbl_manufacturer.Size = New System.Drawing.Size(129, 30)
        Me.lbl_manufacturer.TabIndex = 58
        Me.lbl_manufacturer.Text = "Manufacturer"
        Me.lbl_manufacturer.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Model_value
        '
        Me.Model_value.BackColor = System.Drawing.Color.Transparent
        Me.Model_value.Cursor = System.Windows.Forms.Cursors.Default
        Me.Model_value.Font = New System.Drawing.Font("Vermin Vibes", 12.0!)
        Me.Model_value.ForeColor = System.Drawing.Color.White
        Me.Model_value.Glow = 9
        Me.Model_value.GlowColor = System.Drawing.Color.DarkRed
        Me.Model_value.Location = New System.Drawing.Point(173, 98)
        Me.Model_value.Name = "Model_value"
        Me.Model_value.ShadowColor = System.Drawing.Color.Black
        Me.Model_value.ShadowOffset = New System.Drawing.Point(6, 6)
        Me.Model_value.ShadowState = True
        Me.Model_value.Size = New System.Drawing.Size(118, 30)
        Me.Model_value.TabIndex = 58
        Me.Model_value.Text = "Model"
        Me.Model_value.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl_Model
        '
        Me.lbl_Model.BackColor = System.Drawing.Color.Transparent
        Me.lbl_Model.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl_Model.Font = New System.Drawing.Font("Vermin Vibes", 12.0!)
        Me.lbl_Model.ForeColor = System.Drawing.Color.White
        Me.lbl_Model.Glow = 9
        Me.lbl_Model.GlowColor = System.Drawing.Color.RoyalBlue
        Me.lbl_Model.Location = New System.Drawing.Point(21, 98)
        Me.lbl_Model.Name = "lbl_Model"
        Me.lbl_Model.ShadowColor = System.Drawing.Color.Black
        Me.lbl_Model.ShadowOffset = New System.Drawing.Point(6, 6)
        Me.lbl_Model.ShadowState = True
        Me.lbl_Model.Size = New System.Drawing.Size(83, 30)
        Me.lbl_Model.TabIndex = 58
        Me.lbl_Model.Text = "Model"
        Me.lbl_Model.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Name_value
        '
        Me.Name_value.BackColor = System.Drawing.Color.Transparent
        Me.Name_value.Cursor = System.Windows.Forms.Cursors.Default
        Me.Name_value.Font = New System.Drawing.Font("Vermin Vibes", 16.0!)
        Me.Name_value.ForeColor = System.Drawing.Color.White
        Me.Name_value.Glow = 9
        Me.Name_value.GlowColor = System.Drawing.Color.DarkRed
        Me.Name_value.Location = New System.Drawing.Point(173, 37)
        Me.Name_value.Name = "Name_value"
        Me.Name_value.ShadowColor = System.Drawing.Color.Black
        Me.Name_value.ShadowOffset = New System.Drawing.Point(6, 6)
        Me.Name_value.ShadowState = True
        Me.Name_value.Size = New System.Drawing.Size(260, 58)
        Me.Name_value.TabIndex = 58
        Me.Name_value.Text = "Name"
        Me.Name_value.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl_name
        '
        Me.lbl_name.BackColor = System.Drawing.Color.Transparent
        Me.lbl_name.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl_name.Font = New System.Drawing.Font("Vermin Vibes", 12.0!)
        Me.lbl_name.ForeColor = System.Drawing.Color.White
        Me.lbl_name.Glow = 9
        Me.lbl_name.GlowColor = System.Drawing.Color.RoyalBlue
        Me.lbl_name.Location = New System.Drawing.Point(21, 51)
        Me.lbl_name.Name = "lbl_name"
        Me.lbl_name.ShadowColor = System.Drawing.Color.Black
        Me.lbl_name.ShadowOffset = New System.Drawing.Point(6, 6)
        Me.lbl_name.ShadowState = True
        Me.lbl_name.Size = New System.Drawing.Size(83, 30)
        Me.lbl_name.TabIndex = 58
        Me.lbl_name.Text = "Name"
        Me.lbl_name.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'RightArrow
        '
        Me.RightArrow.ArrowSound = False
        Me.RightArrow.BackColor = System.Drawing.Color.Transparent
        Me.RightArrow.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.RightArrow.Cursor = System.Windows.Forms.Cursors.Hand
        Me.RightArrow.Location = New System.Drawing.Point(858, 156)
        Me.RightArrow.Name = "RightArrow"
        Me.RightArrow.Opacity = 1.0!
        Me.RightArrow.Orientation = Mse_LocalDB.mse_Orientation.Right
        Me.RightArrow.Size = New System.Drawing.Size(62, 62)
        Me.RightArrow.TabIndex = 1
        '
        'LeftArrow
        '
        Me.LeftArrow.ArrowSound = False
        Me.LeftArrow.BackColor = System.Drawing.Color.Transparent
        Me.LeftArrow.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LeftArrow.Cursor = System.Windows.Forms.Cursors.Hand
        Me.LeftArrow.Location = New System.Drawing.Point(346, 156)
        Me.LeftArrow.Name = "LeftArrow"
        Me.LeftArrow.Opacity = 1.0!
        Me.LeftArrow.Orientation = Mse_LocalDB.mse_Orientation.Left
        Me.LeftArrow.Size = New System.Drawing.Size(62, 62)
        Me.LeftArrow.TabIndex = 0
        '
        'mse_main_devices
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.ControlDarkDark
        Me.Controls.Add(Me.lblLightSettings)
        Me.Controls.Add(Me.isSelected_value)
        Me.Controls.Add(Me.button_save)
        Me.Controls.Add(Me.isLightEnabled_value)
        Me.Controls.Add(Me.lblisSelected)
        Me.Controls.Add(Me.lblisLightEnabled)
        Me.Controls.Add(Me.lblDeviceDetails)
        Me.Controls.Add(Me.lblLogitechTitle)
        Me.Controls.Add(Me.Buttons_value)
        Me.Controls.Add(Me.lbl_buttons)
        Me.Controls.Add(Me.logitech_type_value)
        Me.Controls.Add(Me.lblLCDEnabled)
        Me.Controls.Add(Me.lbl_LogitechType)
        Me.Controls.Add(Me.Type_value)
        Me.Controls.Add(Me.lbl_type)
        Me.Controls.Add(Me.LCDEnabled_value)
        Me.Controls.Add(Me.isLCD_value)
        Me.Controls.Add(Me.lbl_supportlcd)
        Me.Controls.Add(Me.Keys_value)
        Me.Controls.Add(Me.lbl_keys)
        Me.Controls.Add(Me.issupportLight_value)
        Me.Controls.Add(Me.lbl_supportLighting)
        Me.Controls.Add(Me.Layout_value)
        Me.Controls.Add(Me.lbl_layout)
        Me.Controls.Add(Me.Manufacturer_value)
        Me.Controls.Add(Me.lbl_manufacturer)
        Me.Controls.Add(Me.Model_value)
        Me.Controls.Add(Me.lbl_Model)
        Me.Controls.Add(Me.Name_value)
        Me.Controls.Add(Me.lbl_name)
        Me.Controls.Add(Me.RightArrow)
        Me.Controls.Add(Me.LeftArrow)
        Me.Controls.Add(Me.mse_device_Container)
        Me.DoubleBuffered = True
        Me.Name = "mse_main_devices"
        Me.Size = New System.Drawing.Size(950, 540)
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents LeftArrow As mse_control_arrow
    Friend WithEvents RightArrow As mse_control_arrow
    Friend WithEvents lbl_name As DORMELIO.mseLabel
    Friend WithEvents lbl_Model As DORMELIO.mseLabel
    Friend WithEvents lbl_manufacturer As DORMELIO.mseLabel
    Friend WithEvents lbl_layout As DORMELIO.mseLabel
    Friend WithEvents lbl_keys As DORMELIO.mseLabel
    Friend WithEvents lbl_type As DORMELIO.mseLabel
    Friend WithEvents lbl_buttons As DORMELIO.mseLabel
    Friend WithEvents lbl_supportLighting As DORMELIO.mseLabel
    Friend WithEvents lbl_supportlcd As DORMELIO.mseLabel
    Friend WithEvents lbl_LogitechType As DORMELIO.mseLabel
    Friend WithEvents Name_value As DORMELIO.mseLabel
    Friend WithEvents Model_value As DORMELIO.mseLabel
    Friend WithEvents Manufacturer_value As DORMELIO.mseLabel
    Friend WithEvents Layout_value As DORMELIO.mseLabel
    Friend WithEvents issupportLight_value As DORMELIO.mseLabel
    Friend WithEvents Keys_value As DORMELIO.mseLabel
    Friend WithEvents isLCD_value As DORMELIO.mseLabel
    Friend WithEvents Type_value As DORMELIO.mseLabel
    Friend WithEvents logitech_type_value As DORMELIO.mseLabel
    Friend WithEvents Buttons_value As DORMELIO.mseLabel
    Friend WithEvents mse_device_Container As Panel
    Friend WithEvents TimerAnimationDevice As Timer
    Friend WithEvents lblDeviceDetails As DORMELIO.mseLabel
    Friend WithEvents lblLogitechTitle As DORMELIO.mseLabel
    Friend WithEvents lblLightSettings As DORMELIO.mseLabel
    Friend WithEvents isSelected_value As DORMELIO.mseLabel
    Friend WithEvents isLightEnabled_value As DORMELIO.mseLabel
    Friend WithEvents lblisSelected As DORMELIO.mseLabel
    Friend WithEvents lblisLightEnabled As DORMELIO.mseLabel
    Friend WithEvents button_save As DORMELIO.mseLabel
    Friend WithEvents lblLCDEnabled As DORMELIO.mseLabel
    Friend WithEvents LCDEnabled_value As DORMELIO.mseLabel

End Class
