<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class mse_main_devices_pad
    Inherits System.Windows.Forms.UserControl

    'UserControl remplace la méthode Dispose pour nettoyer la liste des composants.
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

    'Requise par le Concepteur Windows Form
    Private components As System.ComponentModel.IContainer

    'REMARQUE : la procédure suivante est requise par le Concepteur Windows Form
    'Elle peut être modifiée à l'aide du Concepteur Windows Form.  
    'Ne la modifiez pas à l'aide de l'éditeur de code.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.mse_device_Container = New System.Windows.Forms.Panel()
        Me.TimerAnimationDevice = New System.Windows.Forms.Timer(Me.components)
        Me.lblDeviceDetails = New DORMELIO.mseLabel()
        Me.issupportLight_value = New DORMELIO.mseLabel()
        Me.lbl_supportLighting = New DORMELIO.mseLabel()
        Me.Manufacturer_value = New DORMELIO.mseLabel()
        Me.lbl_manufacturer = New DORMELIO.mseLabel()
        Me.Model_value = New DORMELIO.mseLabel()
        Me.lbl_Model = New DORMELIO.mseLabel()
        Me.Name_value = New DORMELIO.mseLabel()
        Me.lbl_name = New DORMELIO.mseLabel()
        Me.RightArrow = New DORMELIO.mse_control_arrow()
        Me.LeftArrow = New DORMELIO.mse_control_arrow()
        Me.lblLightSettings = New DORMELIO.mseLabel()
        Me.isSelected_value = New DORMELIO.mseLabel()
        Me.isLightEnabled_value = New DORMELIO.mseLabel()
        Me.lblisSelected = New DORMELIO.mseLabel()
        Me.lblisLightEnabled = New DORMELIO.mseLabel()
        Me.button_save = New DORMELIO.mseLabel()
        Me.SuspendLayout()
        '
        'mse_device_Container
        '
        Me.mse_device_Container.Location = New System.Drawing.Point(433, 37)
        Me.mse_device_Container.Name = "mse_device_Container"
        Me.mse_device_Container.Size = New System.Drawing.Size(400, 300)
        Me.mse_device_Container.TabIndex = 60
        '
        'TimerAnimationDevice
        '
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
        'issupportLight_value
        '
        Me.issupportLight_value.BackColor = System.Drawing.Color.Transparent
        Me.issupportLight_value.Cursor = System.Windows.Forms.Cursors.Default
        Me.issupportLight_value.Font = New System.Drawing.Font("Vermin Vibes", 12.0!)
        Me.issupportLight_value.ForeColor = System.Drawing.Color.White
        Me.issupportLight_value.Glow = 9
        Me.issupportLight_value.GlowColor = System.Drawing.Color.DarkRed
        Me.issupportLight_value.Location = New System.Drawing.Point(173, 174)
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
        Me.lbl_supportLighting.Location = New System.Drawing.Point(21, 174)
        Me.lbl_supportLighting.Name = "lbl_supportLighting"
        Me.lbl_supportLighting.ShadowColor = System.Drawing.Color.Black
        Me.lbl_supportLighting.ShadowOffset = New System.Drawing.Point(6, 6)
        Me.lbl_supportLighting.ShadowState = True
        Me.lbl_supportLighting.Size = New System.Drawing.Size(136, 30)
        Me.lbl_supportLighting.TabIndex = 58
        Me.lbl_supportLighting.Text = "Support Lighting"
        Me.lbl_supportLighting.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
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
        Me.Model_value.Size = New System.Drawing.Size(107, 30)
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
        Me.RightArrow.Orientation = Mse_LocalDB.mse_Orientation.RightArrow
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
        Me.LeftArrow.Orientation = Mse_LocalDB.mse_Orientation.LeftArrow
        Me.LeftArrow.Size = New System.Drawing.Size(62, 62)
        Me.LeftArrow.TabIndex = 0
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
        'mse_main_devices_pad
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
        Me.Controls.Add(Me.issupportLight_value)
        Me.Controls.Add(Me.lbl_supportLighting)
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
        Me.Name = "mse_main_devices_pad"
        Me.Size = New System.Drawing.Size(950, 540)
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents LeftArrow As mse_control_arrow
    Friend WithEvents RightArrow As mse_control_arrow
    Friend WithEvents lbl_name As mseLabel
    Friend WithEvents lbl_Model As mseLabel
    Friend WithEvents lbl_manufacturer As mseLabel
    Friend WithEvents lbl_supportLighting As mseLabel
    Friend WithEvents Name_value As mseLabel
    Friend WithEvents Model_value As mseLabel
    Friend WithEvents Manufacturer_value As mseLabel
    Friend WithEvents issupportLight_value As mseLabel
    Friend WithEvents mse_device_Container As Panel
    Friend WithEvents TimerAnimationDevice As Timer
    Friend WithEvents lblDeviceDetails As mseLabel
    Friend WithEvents lblLightSettings As mseLabel
    Friend WithEvents isSelected_value As mseLabel
    Friend WithEvents isLightEnabled_value As mseLabel
    Friend WithEvents lblisSelected As mseLabel
    Friend WithEvents lblisLightEnabled As mseLabel
    Friend WithEvents button_save As mseLabel
End Class
