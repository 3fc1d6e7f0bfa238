<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class mse_main_devices_controller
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
        Me.mse_device_Container = New System.Windows.Forms.Panel()
        Me.TimerAnimationDevice = New System.Windows.Forms.Timer(Me.components)
        Me.lblDeviceDetails = New DORMELIO.mseLabel()
        Me.Buttons_value = New DORMELIO.mseLabel()
        Me.lbl_buttons = New DORMELIO.mseLabel()
        Me.Layout_value = New DORMELIO.mseLabel()
        Me.lbl_layout = New DORMELIO.mseLabel()
        Me.Manufacturer_value = New DORMELIO.mseLabel()
        Me.lbl_manufacturer = New DORMELIO.mseLabel()
        Me.Model_value = New DORMELIO.mseLabel()
        Me.lbl_Model = New DORMELIO.mseLabel()
        Me.Name_value = New DORMELIO.mseLabel()
        Me.lbl_name = New DORMELIO.mseLabel()
        Me.RightArrow = New DORMELIO.mse_control_arrow()
        Me.LeftArrow = New DORMELIO.mse_control_arrow()
        Me.isSelected_value = New DORMELIO.mseLabel()
        Me.iscontrollerEnabled_value = New DORMELIO.mseLabel()
        Me.lblisSelected = New DORMELIO.mseLabel()
        Me.lblisEnabled = New DORMELIO.mseLabel()
        Me.button_save = New DORMELIO.mseLabel()
        Me.lblMseIntegration = New DORMELIO.mseLabel()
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
        'Layout_value
        '
        Me.Layout_value.BackColor = System.Drawing.Color.Transparent
        Me.Layout_value.Cursor = System.Windows.Forms.Cursors.Default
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
        Me.Model_value.Size = New System.Drawing.Size(74, 30)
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
        Me.RightArrow.Orientation = Mse_LocalDB.mse_Orientation.toRight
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
        Me.LeftArrow.Orientation = Mse_LocalDB.mse_Orientation.toLeft
        Me.LeftArrow.Size = New System.Drawing.Size(62, 62)
        Me.LeftArrow.TabIndex = 0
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
        'iscontrollerEnabled_value
        '
        Me.iscontrollerEnabled_value.BackColor = System.Drawing.Color.Transparent
        Me.iscontrollerEnabled_value.Cursor = System.Windows.Forms.Cursors.Hand
        Me.iscontrollerEnabled_value.Font = New System.Drawing.Font("Vermin Vibes", 12.0!)
        Me.iscontrollerEnabled_value.ForeColor = System.Drawing.Color.White
        Me.iscontrollerEnabled_value.Glow = 9
        Me.iscontrollerEnabled_value.GlowColor = System.Drawing.Color.DarkRed
        Me.iscontrollerEnabled_value.Location = New System.Drawing.Point(645, 499)
        Me.iscontrollerEnabled_value.Name = "iscontrollerEnabled_value"
        Me.iscontrollerEnabled_value.ShadowColor = System.Drawing.Color.Black
        Me.iscontrollerEnabled_value.ShadowOffset = New System.Drawing.Point(6, 6)
        Me.iscontrollerEnabled_value.ShadowState = True
        Me.iscontrollerEnabled_value.Size = New System.Drawing.Size(148, 30)
        Me.iscontrollerEnabled_value.TabIndex = 71
        Me.iscontrollerEnabled_value.Text = "false"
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
        'lblisEnabled
        '
        Me.lblisEnabled.BackColor = System.Drawing.Color.Transparent
        Me.lblisEnabled.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblisEnabled.Font = New System.Drawing.Font("Vermin Vibes", 14.0!)
        Me.lblisEnabled.ForeColor = System.Drawing.Color.White
        Me.lblisEnabled.Glow = 9
        Me.lblisEnabled.GlowColor = System.Drawing.Color.RoyalBlue
        Me.lblisEnabled.Location = New System.Drawing.Point(490, 499)
        Me.lblisEnabled.Name = "lblisEnabled"
        Me.lblisEnabled.ShadowColor = System.Drawing.Color.Black
        Me.lblisEnabled.ShadowOffset = New System.Drawing.Point(6, 6)
        Me.lblisEnabled.ShadowState = True
        Me.lblisEnabled.Size = New System.Drawing.Size(148, 30)
        Me.lblisEnabled.TabIndex = 73
        Me.lblisEnabled.Text = "Enable"
        Me.lblisEnabled.TextAlign = System.Drawing.ContentAlignment.MiddleRight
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
        'lblMseIntegration
        '
        Me.lblMseIntegration.BackColor = System.Drawing.Color.Transparent
        Me.lblMseIntegration.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblMseIntegration.Font = New System.Drawing.Font("Vermin Vibes", 14.0!)
        Me.lblMseIntegration.ForeColor = System.Drawing.Color.White
        Me.lblMseIntegration.GlowColor = System.Drawing.Color.Olive
        Me.lblMseIntegration.Location = New System.Drawing.Point(490, 466)
        Me.lblMseIntegration.Name = "lblMseIntegration"
        Me.lblMseIntegration.ShadowColor = System.Drawing.Color.Black
        Me.lblMseIntegration.ShadowOffset = New System.Drawing.Point(6, 6)
        Me.lblMseIntegration.ShadowState = True
        Me.lblMseIntegration.Size = New System.Drawing.Size(146, 30)
        Me.lblMseIntegration.TabIndex = 74
        Me.lblMseIntegration.Text = "Mse Integration"
        Me.lblMseIntegration.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'mse_main_devices_controller
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.ControlDarkDark
        Me.Controls.Add(Me.lblMseIntegration)
        Me.Controls.Add(Me.isSelected_value)
        Me.Controls.Add(Me.button_save)
        Me.Controls.Add(Me.iscontrollerEnabled_value)
        Me.Controls.Add(Me.lblisSelected)
        Me.Controls.Add(Me.lblisEnabled)
        Me.Controls.Add(Me.lblDeviceDetails)
        Me.Controls.Add(Me.Buttons_value)
        Me.Controls.Add(Me.lbl_buttons)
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
        Me.Name = "mse_main_devices_controller"
        Me.Size = New System.Drawing.Size(950, 540)
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents LeftArrow As mse_control_arrow
    Friend WithEvents RightArrow As mse_control_arrow
    Friend WithEvents lbl_name As mseLabel
    Friend WithEvents lbl_Model As mseLabel
    Friend WithEvents lbl_manufacturer As mseLabel
    Friend WithEvents lbl_layout As mseLabel
    Friend WithEvents lbl_buttons As mseLabel
    Friend WithEvents Name_value As mseLabel
    Friend WithEvents Model_value As mseLabel
    Friend WithEvents Manufacturer_value As mseLabel
    Friend WithEvents Layout_value As mseLabel
    Friend WithEvents Buttons_value As mseLabel
    Friend WithEvents mse_device_Container As Panel
    Friend WithEvents TimerAnimationDevice As Timer
    Friend WithEvents lblDeviceDetails As mseLabel
    Friend WithEvents isSelected_value As mseLabel
    Friend WithEvents iscontrollerEnabled_value As mseLabel
    Friend WithEvents lblisSelected As mseLabel
    Friend WithEvents lblisEnabled As mseLabel
    Friend WithEvents button_save As mseLabel
    Friend WithEvents lblMseIntegration As mseLabel
End Class
