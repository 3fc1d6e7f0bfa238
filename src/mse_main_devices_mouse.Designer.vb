#Region " Imports "


Imports System.ComponentModel


#End Region

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class mse_main_devices_mouse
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
        Me.components = New System.ComponentModel.Container()
        Me.TimerAnimationDevice = New System.Windows.Forms.Timer(Me.components)
        Me.mse_device_Container = New System.Windows.Forms.Panel()
        Me.button_save = New DORMELIO.mseLabel()
        Me.Buttons_value = New DORMELIO.mseLabel()
        Me.lbl_buttons = New DORMELIO.mseLabel()
        Me.Manufacturer_value = New DORMELIO.mseLabel()
        Me.lbl_manufacturer = New DORMELIO.mseLabel()
        Me.Model_value = New DORMELIO.mseLabel()
        Me.lbl_Model = New DORMELIO.mseLabel()
        Me.Name_value = New DORMELIO.mseLabel()
        Me.lbl_name = New DORMELIO.mseLabel()
        Me.logitech_type_value = New DORMELIO.mseLabel()
        Me.lbl_LogitechType = New DORMELIO.mseLabel()
        Me.lblDeviceDetails = New DORMELIO.mseLabel()
        Me.lblLogitechTitle = New DORMELIO.mseLabel()
        Me.lblLightSettings = New DORMELIO.mseLabel()
        Me.lblCustomizableSettings = New DORMELIO.mseLabel()
        Me.isLight_value = New DORMELIO.mseLabel()
        Me.lbl_supportLighting = New DORMELIO.mseLabel()
        Me.XInverted_value = New DORMELIO.mseLabel()
        Me.lblXInverted = New DORMELIO.mseLabel()
        Me.YInverted_value = New DORMELIO.mseLabel()
        Me.lblYInverted = New DORMELIO.mseLabel()
        Me.isSelected_value = New DORMELIO.mseLabel()
        Me.isLightEnabled_value = New DORMELIO.mseLabel()
        Me.isLeftHandled_value = New DORMELIO.mseLabel()
        Me.lblisSelected = New DORMELIO.mseLabel()
        Me.lblisLightEnabled = New DORMELIO.mseLabel()
        Me.lblisLeftHandled = New DORMELIO.mseLabel()
        Me.HasWheel_value = New DORMELIO.mseLabel()
        Me.lblHasWheel = New DORMELIO.mseLabel()
        Me.RightArrow = New DORMELIO.mse_control_arrow()
        Me.LeftArrow = New DORMELIO.mse_control_arrow()
        Me.SuspendLayout()
        '
        'TimerAnimationDevice
        '
        '
        'mse_device_Container
        '
        Me.mse_device_Container.Location = New System.Drawing.Point(510, 37)
        Me.mse_device_Container.Name = "mse_device_Container"
        Me.mse_device_Container.Size = New System.Drawing.Size(300, 300)
        Me.mse_device_Container.TabIndex = 61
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
        Me.button_save.TabIndex = 76
        Me.button_save.Text = "save"
        Me.button_save.Visible = False
        '
        'Buttons_value
        '
        Me.Buttons_value.BackColor = System.Drawing.Color.Transparent
        Me.Buttons_value.Cursor = System.Windows.Forms.Cursors.Default
        Me.Buttons_value.Font = New System.Drawing.Font("Vermin Vibes", 12.0!)
        Me.Buttons_value.ForeColor = System.Drawing.Color.White
        Me.Buttons_value.Glow = 9
        Me.Buttons_value.GlowColor = System.Drawing.Color.DarkRed
        Me.Buttons_value.Location = New System.Drawing.Point(173, 212)
        Me.Buttons_value.Name = "Buttons_value"
        Me.Buttons_value.ShadowColor = System.Drawing.Color.Black
        Me.Buttons_value.ShadowOffset = New System.Drawing.Point(6, 6)
        Me.Buttons_value.ShadowState = True
        Me.Buttons_value.Size = New System.Drawing.Size(66, 30)
        Me.Buttons_value.TabIndex = 74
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
        Me.lbl_buttons.Location = New System.Drawing.Point(21, 212)
        Me.lbl_buttons.Name = "lbl_buttons"
        Me.lbl_buttons.ShadowColor = System.Drawing.Color.Black
        Me.lbl_buttons.ShadowOffset = New System.Drawing.Point(6, 6)
        Me.lbl_buttons.ShadowState = True
        Me.lbl_buttons.Size = New System.Drawing.Size(80, 30)
        Me.lbl_buttons.TabIndex = 75
        Me.lbl_buttons.Text = "Buttons"
        Me.lbl_buttons.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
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
        Me.Manufacturer_value.TabIndex = 68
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
        Me.lbl_manufacturer.Size = New System.Drawing.Size(128, 30)
        Me.lbl_manufacturer.TabIndex = 69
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
        Me.Model_value.Size = New System.Drawing.Size(66, 30)
        Me.Model_value.TabIndex = 70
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
        Me.lbl_Model.Size = New System.Drawing.Size(80, 30)
        Me.lbl_Model.TabIndex = 71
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
        Me.Name_value.TabIndex = 72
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
        Me.lbl_name.Size = New System.Drawing.Size(80, 30)
        Me.lbl_name.TabIndex = 73
        Me.lbl_name.Text = "Name"
        Me.lbl_name.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'logitech_type_value
        '
        Me.logitech_type_value.BackColor = System.Drawing.Color.Transparent
        Me.logitech_type_value.Cursor = System.Windows.Forms.Cursors.Default
        Me.logitech_type_value.Font = New System.Drawing.Font("Vermin Vibes", 12.0!)
        Me.logitech_type_value.ForeColor = System.Drawing.Color.White
        Me.logitech_type_value.Glow = 9
        Me.logitech_type_value.GlowColor = System.Drawing.Color.DarkRed
        Me.logitech_type_value.Location = New System.Drawing.Point(173, 500)
        Me.logitech_type_value.Name = "logitech_type_value"
        Me.logitech_type_value.ShadowColor = System.Drawing.Color.Black
        Me.logitech_type_value.ShadowOffset = New System.Drawing.Point(6, 6)
        Me.logitech_type_value.ShadowState = True
        Me.logitech_type_value.Size = New System.Drawing.Size(260, 30)
        Me.logitech_type_value.TabIndex = 62
        Me.logitech_type_value.Text = "LOGI_DEVICETYPE_PERKEY_RGB"
        Me.logitech_type_value.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl_LogitechType
        '
        Me.lbl_LogitechType.BackColor = System.Drawing.Color.Transparent
        Me.lbl_LogitechType.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl_LogitechType.Font = New System.Drawing.Font("Vermin Vibes", 12.0!)
        Me.lbl_LogitechType.ForeColor = System.Drawing.Color.White
        Me.lbl_LogitechType.Glow = 9
        Me.lbl_LogitechType.GlowColor = System.Drawing.Color.RoyalBlue
        Me.lbl_LogitechType.Location = New System.Drawing.Point(21, 500)
        Me.lbl_LogitechType.Name = "lbl_LogitechType"
        Me.lbl_LogitechType.ShadowColor = System.Drawing.Color.Black
        Me.lbl_LogitechType.ShadowOffset = New System.Drawing.Point(6, 6)
        Me.lbl_LogitechType.ShadowState = True
        Me.lbl_LogitechType.Size = New System.Drawing.Size(116, 30)
        Me.lbl_LogitechType.TabIndex = 63
        Me.lbl_LogitechType.Text = "Logitech Type"
        Me.lbl_LogitechType.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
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
        Me.lblDeviceDetails.Size = New System.Drawing.Size(148, 30)
        Me.lblDeviceDetails.TabIndex = 65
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
        Me.lblLogitechTitle.Location = New System.Drawing.Point(20, 470)
        Me.lblLogitechTitle.Name = "lblLogitechTitle"
        Me.lblLogitechTitle.ShadowColor = System.Drawing.Color.Black
        Me.lblLogitechTitle.ShadowOffset = New System.Drawing.Point(6, 6)
        Me.lblLogitechTitle.ShadowState = True
        Me.lblLogitechTitle.Size = New System.Drawing.Size(129, 30)
        Me.lblLogitechTitle.TabIndex = 65
        Me.lblLogitechTitle.Text = "Logitech info"
        Me.lblLogitechTitle.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblLightSettings
        '
        Me.lblLightSettings.BackColor = System.Drawing.Color.Transparent
        Me.lblLightSettings.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblLightSettings.Font = New System.Drawing.Font("Vermin Vibes", 14.0!)
        Me.lblLightSettings.ForeColor = System.Drawing.Color.White
        Me.lblLightSettings.GlowColor = System.Drawing.Color.Olive
        Me.lblLightSettings.Location = New System.Drawing.Point(509, 466)
        Me.lblLightSettings.Name = "lblLightSettings"
        Me.lblLightSettings.ShadowColor = System.Drawing.Color.Black
        Me.lblLightSettings.ShadowOffset = New System.Drawing.Point(6, 6)
        Me.lblLightSettings.ShadowState = True
        Me.lblLightSettings.Size = New System.Drawing.Size(146, 30)
        Me.lblLightSettings.TabIndex = 65
        Me.lblLightSettings.Text = "Light settings"
        Me.lblLightSettings.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblCustomizableSettings
        '
        Me.lblCustomizableSettings.BackColor = System.Drawing.Color.Transparent
        Me.lblCustomizableSettings.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblCustomizableSettings.Font = New System.Drawing.Font("Vermin Vibes", 14.0!)
        Me.lblCustomizableSettings.ForeColor = System.Drawing.Color.White
        Me.lblCustomizableSettings.GlowColor = System.Drawing.Color.Olive
        Me.lblCustomizableSettings.Location = New System.Drawing.Point(20, 307)
        Me.lblCustomizableSettings.Name = "lblCustomizableSettings"
        Me.lblCustomizableSettings.ShadowColor = System.Drawing.Color.Black
        Me.lblCustomizableSettings.ShadowOffset = New System.Drawing.Point(6, 6)
        Me.lblCustomizableSettings.ShadowState = True
        Me.lblCustomizableSettings.Size = New System.Drawing.Size(221, 30)
        Me.lblCustomizableSettings.TabIndex = 65
        Me.lblCustomizableSettings.Text = "Customizable settings"
        Me.lblCustomizableSettings.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'isLight_value
        '
        Me.isLight_value.BackColor = System.Drawing.Color.Transparent
        Me.isLight_value.Cursor = System.Windows.Forms.Cursors.Default
        Me.isLight_value.Font = New System.Drawing.Font("Vermin Vibes", 12.0!)
        Me.isLight_value.ForeColor = System.Drawing.Color.White
        Me.isLight_value.Glow = 9
        Me.isLight_value.GlowColor = System.Drawing.Color.DarkRed
        Me.isLight_value.Location = New System.Drawing.Point(173, 250)
        Me.isLight_value.Name = "isLight_value"
        Me.isLight_value.ShadowColor = System.Drawing.Color.Black
        Me.isLight_value.ShadowOffset = New System.Drawing.Point(6, 6)
        Me.isLight_value.ShadowState = True
        Me.isLight_value.Size = New System.Drawing.Size(66, 30)
        Me.isLight_value.TabIndex = 66
        Me.isLight_value.Text = "False"
        Me.isLight_value.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl_supportLighting
        '
        Me.lbl_supportLighting.BackColor = System.Drawing.Color.Transparent
        Me.lbl_supportLighting.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl_supportLighting.Font = New System.Drawing.Font("Vermin Vibes", 12.0!)
        Me.lbl_supportLighting.ForeColor = System.Drawing.Color.White
        Me.lbl_supportLighting.Glow = 9
        Me.lbl_supportLighting.GlowColor = System.Drawing.Color.RoyalBlue
        Me.lbl_supportLighting.Location = New System.Drawing.Point(21, 250)
        Me.lbl_supportLighting.Name = "lbl_supportLighting"
        Me.lbl_supportLighting.ShadowColor = System.Drawing.Color.Black
        Me.lbl_supportLighting.ShadowOffset = New System.Drawing.Point(6, 6)
        Me.lbl_supportLighting.ShadowState = True
        Me.lbl_supportLighting.Size = New System.Drawing.Size(136, 30)
        Me.lbl_supportLighting.TabIndex = 67
        Me.lbl_supportLighting.Text = "Support Lighting"
        Me.lbl_supportLighting.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'XInverted_value
        '
        Me.XInverted_value.BackColor = System.Drawing.Color.Transparent
        Me.XInverted_value.Cursor = System.Windows.Forms.Cursors.Hand
        Me.XInverted_value.Font = New System.Drawing.Font("Vermin Vibes", 12.0!)
        Me.XInverted_value.ForeColor = System.Drawing.Color.White
        Me.XInverted_value.Glow = 9
        Me.XInverted_value.GlowColor = System.Drawing.Color.DarkRed
        Me.XInverted_value.Location = New System.Drawing.Point(170, 420)
        Me.XInverted_value.Name = "XInverted_value"
        Me.XInverted_value.ShadowColor = System.Drawing.Color.Black
        Me.XInverted_value.ShadowOffset = New System.Drawing.Point(6, 6)
        Me.XInverted_value.ShadowState = True
        Me.XInverted_value.Size = New System.Drawing.Size(66, 30)
        Me.XInverted_value.TabIndex = 58
        Me.XInverted_value.Text = "false"
        Me.XInverted_value.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblXInverted
        '
        Me.lblXInverted.BackColor = System.Drawing.Color.Transparent
        Me.lblXInverted.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblXInverted.Font = New System.Drawing.Font("Vermin Vibes", 12.0!)
        Me.lblXInverted.ForeColor = System.Drawing.Color.White
        Me.lblXInverted.Glow = 9
        Me.lblXInverted.GlowColor = System.Drawing.Color.RoyalBlue
        Me.lblXInverted.Location = New System.Drawing.Point(21, 420)
        Me.lblXInverted.Name = "lblXInverted"
        Me.lblXInverted.ShadowColor = System.Drawing.Color.Black
        Me.lblXInverted.ShadowOffset = New System.Drawing.Point(6, 6)
        Me.lblXInverted.ShadowState = True
        Me.lblXInverted.Size = New System.Drawing.Size(97, 30)
        Me.lblXInverted.TabIndex = 58
        Me.lblXInverted.Text = "X inverted"
        Me.lblXInverted.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'YInverted_value
        '
        Me.YInverted_value.BackColor = System.Drawing.Color.Transparent
        Me.YInverted_value.Cursor = System.Windows.Forms.Cursors.Hand
        Me.YInverted_value.Font = New System.Drawing.Font("Vermin Vibes", 12.0!)
        Me.YInverted_value.ForeColor = System.Drawing.Color.White
        Me.YInverted_value.Glow = 9
        Me.YInverted_value.GlowColor = System.Drawing.Color.DarkRed
        Me.YInverted_value.Location = New System.Drawing.Point(173, 382)
        Me.YInverted_value.Name = "YInverted_value"
        Me.YInverted_value.ShadowColor = System.Drawing.Color.Black
        Me.YInverted_value.ShadowOffset = New System.Drawing.Point(6, 6)
        Me.YInverted_value.ShadowState = True
        Me.YInverted_value.Size = New System.Drawing.Size(66, 30)
        Me.YInverted_value.TabIndex = 58
        Me.YInverted_value.Text = "false"
        Me.YInverted_value.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblYInverted
        '
        Me.lblYInverted.BackColor = System.Drawing.Color.Transparent
        Me.lblYInverted.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblYInverted.Font = New System.Drawing.Font("Vermin Vibes", 12.0!)
        Me.lblYInverted.ForeColor = System.Drawing.Color.White
        Me.lblYInverted.Glow = 9
        Me.lblYInverted.GlowColor = System.Drawing.Color.RoyalBlue
        Me.lblYInverted.Location = New System.Drawing.Point(21, 382)
        Me.lblYInverted.Name = "lblYInverted"
        Me.lblYInverted.ShadowColor = System.Drawing.Color.Black
        Me.lblYInverted.ShadowOffset = New System.Drawing.Point(6, 6)
        Me.lblYInverted.ShadowState = True
        Me.lblYInverted.Size = New System.Drawing.Size(97, 30)
        Me.lblYInverted.TabIndex = 58
        Me.lblYInverted.Text = "Y inverted"
        Me.lblYInverted.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'isSelected_value
        '
        Me.isSelected_value.BackColor = System.Drawing.Color.Transparent
        Me.isSelected_value.Cursor = System.Windows.Forms.Cursors.Hand
        Me.isSelected_value.Font = New System.Drawing.Font("Vermin Vibes", 12.0!)
        Me.isSelected_value.ForeColor = System.Drawing.Color.White
        Me.isSelected_value.Glow = 9
        Me.isSelected_value.GlowColor = System.Drawing.Color.DarkRed
        Me.isSelected_value.Location = New System.Drawing.Point(660, 374)
        Me.isSelected_value.MouseOverColor = System.Drawing.Color.DarkGoldenrod
        Me.isSelected_value.MouseOverForeColor = System.Drawing.Color.White
        Me.isSelected_value.Name = "isSelected_value"
        Me.isSelected_value.ShadowColor = System.Drawing.Color.Black
        Me.isSelected_value.ShadowOffset = New System.Drawing.Point(6, 6)
        Me.isSelected_value.ShadowState = True
        Me.isSelected_value.Size = New System.Drawing.Size(149, 30)
        Me.isSelected_value.TabIndex = 58
        Me.isSelected_value.Text = "false"
        '
        'isLightEnabled_value
        '
        Me.isLightEnabled_value.BackColor = System.Drawing.Color.Transparent
        Me.isLightEnabled_value.Cursor = System.Windows.Forms.Cursors.Hand
        Me.isLightEnabled_value.Font = New System.Drawing.Font("Vermin Vibes", 12.0!)
        Me.isLightEnabled_value.ForeColor = System.Drawing.Color.White
        Me.isLightEnabled_value.Glow = 9
        Me.isLightEnabled_value.GlowColor = System.Drawing.Color.DarkRed
        Me.isLightEnabled_value.Location = New System.Drawing.Point(661, 499)
        Me.isLightEnabled_value.Name = "isLightEnabled_value"
        Me.isLightEnabled_value.ShadowColor = System.Drawing.Color.Black
        Me.isLightEnabled_value.ShadowOffset = New System.Drawing.Point(6, 6)
        Me.isLightEnabled_value.ShadowState = True
        Me.isLightEnabled_value.Size = New System.Drawing.Size(148, 30)
        Me.isLightEnabled_value.TabIndex = 58
        Me.isLightEnabled_value.Text = "false"
        '
        'isLeftHandled_value
        '
        Me.isLeftHandled_value.BackColor = System.Drawing.Color.Transparent
        Me.isLeftHandled_value.Cursor = System.Windows.Forms.Cursors.Hand
        Me.isLeftHandled_value.Font = New System.Drawing.Font("Vermin Vibes", 12.0!)
        Me.isLeftHandled_value.ForeColor = System.Drawing.Color.White
        Me.isLeftHandled_value.Glow = 9
        Me.isLeftHandled_value.GlowColor = System.Drawing.Color.DarkRed
        Me.isLeftHandled_value.Location = New System.Drawing.Point(173, 344)
        Me.isLeftHandled_value.Name = "isLeftHandled_value"
        Me.isLeftHandled_value.ShadowColor = System.Drawing.Color.Black
        Me.isLeftHandled_value.ShadowOffset = New System.Drawing.Point(6, 6)
        Me.isLeftHandled_value.ShadowState = True
        Me.isLeftHandled_value.Size = New System.Drawing.Size(66, 30)
        Me.isLeftHandled_value.TabIndex = 58
        Me.isLeftHandled_value.Text = "false"
        Me.isLeftHandled_value.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblisSelected
        '
        Me.lblisSelected.BackColor = System.Drawing.Color.Transparent
        Me.lblisSelected.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblisSelected.Font = New System.Drawing.Font("Vermin Vibes", 14.0!)
        Me.lblisSelected.ForeColor = System.Drawing.Color.White
        Me.lblisSelected.Glow = 9
        Me.lblisSelected.GlowColor = System.Drawing.Color.RoyalBlue
        Me.lblisSelected.Location = New System.Drawing.Point(506, 374)
        Me.lblisSelected.Name = "lblisSelected"
        Me.lblisSelected.ShadowColor = System.Drawing.Color.Black
        Me.lblisSelected.ShadowOffset = New System.Drawing.Point(6, 6)
        Me.lblisSelected.ShadowState = True
        Me.lblisSelected.Size = New System.Drawing.Size(148, 30)
        Me.lblisSelected.TabIndex = 58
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
        Me.lblisLightEnabled.Location = New System.Drawing.Point(506, 499)
        Me.lblisLightEnabled.Name = "lblisLightEnabled"
        Me.lblisLightEnabled.ShadowColor = System.Drawing.Color.Black
        Me.lblisLightEnabled.ShadowOffset = New System.Drawing.Point(6, 6)
        Me.lblisLightEnabled.ShadowState = True
        Me.lblisLightEnabled.Size = New System.Drawing.Size(148, 30)
        Me.lblisLightEnabled.TabIndex = 58
        Me.lblisLightEnabled.Text = "Enable Light"
        Me.lblisLightEnabled.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblisLeftHandled
        '
        Me.lblisLeftHandled.BackColor = System.Drawing.Color.Transparent
        Me.lblisLeftHandled.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblisLeftHandled.Font = New System.Drawing.Font("Vermin Vibes", 12.0!)
        Me.lblisLeftHandled.ForeColor = System.Drawing.Color.White
        Me.lblisLeftHandled.Glow = 9
        Me.lblisLeftHandled.GlowColor = System.Drawing.Color.RoyalBlue
        Me.lblisLeftHandled.Location = New System.Drawing.Point(21, 344)
        Me.lblisLeftHandled.Name = "lblisLeftHandled"
        Me.lblisLeftHandled.ShadowColor = System.Drawing.Color.Black
        Me.lblisLeftHandled.ShadowOffset = New System.Drawing.Point(6, 6)
        Me.lblisLeftHandled.ShadowState = True
        Me.lblisLeftHandled.Size = New System.Drawing.Size(128, 30)
        Me.lblisLeftHandled.TabIndex = 58
        Me.lblisLeftHandled.Text = "is Left Handled"
        Me.lblisLeftHandled.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'HasWheel_value
        '
        Me.HasWheel_value.BackColor = System.Drawing.Color.Transparent
        Me.HasWheel_value.Cursor = System.Windows.Forms.Cursors.Default
        Me.HasWheel_value.Font = New System.Drawing.Font("Vermin Vibes", 12.0!)
        Me.HasWheel_value.ForeColor = System.Drawing.Color.White
        Me.HasWheel_value.Glow = 9
        Me.HasWheel_value.GlowColor = System.Drawing.Color.DarkRed
        Me.HasWheel_value.Location = New System.Drawing.Point(173, 174)
        Me.HasWheel_value.Name = "HasWheel_value"
        Me.HasWheel_value.ShadowColor = System.Drawing.Color.Black
        Me.HasWheel_value.ShadowOffset = New System.Drawing.Point(6, 6)
        Me.HasWheel_value.ShadowState = True
        Me.HasWheel_value.Size = New System.Drawing.Size(66, 30)
        Me.HasWheel_value.TabIndex = 58
        Me.HasWheel_value.Text = "true"
        Me.HasWheel_value.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblHasWheel
        '
        Me.lblHasWheel.BackColor = System.Drawing.Color.Transparent
        Me.lblHasWheel.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblHasWheel.Font = New System.Drawing.Font("Vermin Vibes", 12.0!)
        Me.lblHasWheel.ForeColor = System.Drawing.Color.White
        Me.lblHasWheel.Glow = 9
        Me.lblHasWheel.GlowColor = System.Drawing.Color.RoyalBlue
        Me.lblHasWheel.Location = New System.Drawing.Point(21, 174)
        Me.lblHasWheel.Name = "lblHasWheel"
        Me.lblHasWheel.ShadowColor = System.Drawing.Color.Black
        Me.lblHasWheel.ShadowOffset = New System.Drawing.Point(6, 6)
        Me.lblHasWheel.ShadowState = True
        Me.lblHasWheel.Size = New System.Drawing.Size(80, 30)
        Me.lblHasWheel.TabIndex = 58
        Me.lblHasWheel.Text = "has wheel"
        Me.lblHasWheel.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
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
        Me.RightArrow.Orientation = Mse_LocalDB.mse_Orientation.right
        Me.RightArrow.Size = New System.Drawing.Size(62, 62)
        Me.RightArrow.TabIndex = 1
        '
        'LeftArrow
        '
        Me.LeftArrow.ArrowSound = False
        Me.LeftArrow.BackColor = System.Drawing.Color.Transparent
        Me.LeftArrow.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LeftArrow.Cursor = System.Windows.Forms.Cursors.Hand
        Me.LeftArrow.Location = New System.Drawing.Point(400, 156)
        Me.LeftArrow.Name = "LeftArrow"
        Me.LeftArrow.Opacity = 1.0!
        Me.LeftArrow.Orientation = Mse_LocalDB.mse_Orientation.left
        Me.LeftArrow.Size = New System.Drawing.Size(62, 62)
        Me.LeftArrow.TabIndex = 0
        '
        'mse_main_devices_mouse
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.ControlDarkDark
        Me.Controls.Add(Me.button_save)
        Me.Controls.Add(Me.Buttons_value)
        Me.Controls.Add(Me.lbl_buttons)
        Me.Controls.Add(Me.Manufacturer_value)
        Me.Controls.Add(Me.lbl_manufacturer)
        Me.Controls.Add(Me.Model_value)
        Me.Controls.Add(Me.lbl_Model)
        Me.Controls.Add(Me.Name_value)
        Me.Controls.Add(Me.lbl_name)
        Me.Controls.Add(Me.logitech_type_value)
        Me.Controls.Add(Me.lbl_LogitechType)
        Me.Controls.Add(Me.lblDeviceDetails)
        Me.Controls.Add(Me.lblLogitechTitle)
        Me.Controls.Add(Me.lblLightSettings)
        Me.Controls.Add(Me.lblCustomizableSettings)
        Me.Controls.Add(Me.isLight_value)
        Me.Controls.Add(Me.lbl_supportLighting)
        Me.Controls.Add(Me.mse_device_Container)
        Me.Controls.Add(Me.XInverted_value)
        Me.Controls.Add(Me.lblXInverted)
        Me.Controls.Add(Me.YInverted_value)
        Me.Controls.Add(Me.lblYInverted)
        Me.Controls.Add(Me.isSelected_value)
        Me.Controls.Add(Me.isLightEnabled_value)
        Me.Controls.Add(Me.isLeftHandled_value)
        Me.Controls.Add(Me.lblisSelected)
        Me.Controls.Add(Me.lblisLightEnabled)
        Me.Controls.Add(Me.lblisLeftHandled)
        Me.Controls.Add(Me.HasWheel_value)
        Me.Controls.Add(Me.lblHasWheel)
        Me.Controls.Add(Me.RightArrow)
        Me.Controls.Add(Me.LeftArrow)
        Me.DoubleBuffered = True
        Me.Name = "mse_main_devices_mouse"
        Me.Size = New System.Drawing.Size(950, 540)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents LeftArrow As mse_control_arrow
    Friend WithEvents RightArrow As mse_control_arrow
    Friend WithEvents lblHasWheel As DORMELIO.mseLabel
    Friend WithEvents lblisLeftHandled As DORMELIO.mseLabel
    Friend WithEvents lblYInverted As DORMELIO.mseLabel
    Friend WithEvents lblXInverted As DORMELIO.mseLabel
    Friend WithEvents HasWheel_value As DORMELIO.mseLabel
    Friend WithEvents isLeftHandled_value As DORMELIO.mseLabel
    Friend WithEvents YInverted_value As DORMELIO.mseLabel
    Friend WithEvents XInverted_value As DORMELIO.mseLabel
    Friend WithEvents TimerAnimationDevice As System.Windows.Forms.Timer
    Friend WithEvents mse_device_Container As System.Windows.Forms.Panel
    Friend WithEvents logitech_type_value As DORMELIO.mseLabel
    Friend WithEvents lbl_LogitechType As DORMELIO.mseLabel
    Friend WithEvents isLight_value As DORMELIO.mseLabel
    Friend WithEvents lbl_supportLighting As DORMELIO.mseLabel
    Friend WithEvents Manufacturer_value As DORMELIO.mseLabel
    Friend WithEvents lbl_manufacturer As DORMELIO.mseLabel
    Friend WithEvents Model_value As DORMELIO.mseLabel
    Friend WithEvents lbl_Model As DORMELIO.mseLabel
    Friend WithEvents Name_value As DORMELIO.mseLabel
    Friend WithEvents lbl_name As DORMELIO.mseLabel
    Friend WithEvents lblisLightEnabled As DORMELIO.mseLabel
    Friend WithEvents isLightEnabled_value As DORMELIO.mseLabel
    Friend WithEvents lblCustomizableSettings As DORMELIO.mseLabel
    Friend WithEvents lblDeviceDetails As DORMELIO.mseLabel
    Friend WithEvents lblLightSettings As DORMELIO.mseLabel
    Friend WithEvents lblLogitechTitle As DORMELIO.mseLabel
    Friend WithEvents Buttons_value As DORMELIO.mseLabel
    Friend WithEvents lbl_buttons As DORMELIO.mseLabel
    Friend WithEvents lblisSelected As DORMELIO.mseLabel
    Friend WithEvents isSelected_value As DORMELIO.mseLabel
    Friend WithEvents button_save As DORMELIO.mseLabel
End Class
