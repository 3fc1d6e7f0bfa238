<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class mse_Keyboard
    Inherits System.Windows.Forms.Form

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

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.lbl_key_pressed_text = New DORMELIO.mseLabel()
        Me.lbl_Accept = New DORMELIO.mseLabel()
        Me.lbl_Cancel = New DORMELIO.mseLabel()
        Me.lbl_key_pressed = New DORMELIO.mseLabel()
        Me.Mse_control_CloseButton1 = New DORMELIO.mse_control_CloseButton()
        Me.Mse_control_Keyboard1 = New DORMELIO.mse_control_Keyboard()
        Me.lbl_pressKey = New DORMELIO.mseLabel()
        Me.SuspendLayout()
        '
        'lbl_key_pressed_text
        '
        Me.lbl_key_pressed_text.BackColor = System.Drawing.Color.Transparent
        Me.lbl_key_pressed_text.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lbl_key_pressed_text.Font = New System.Drawing.Font("Vermin Vibes", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_key_pressed_text.ForeColor = System.Drawing.Color.White
        Me.lbl_key_pressed_text.Glow = 9
        Me.lbl_key_pressed_text.GlowColor = System.Drawing.Color.RoyalBlue
        Me.lbl_key_pressed_text.Location = New System.Drawing.Point(107, 300)
        Me.lbl_key_pressed_text.Name = "lbl_key_pressed_text"
        Me.lbl_key_pressed_text.ShadowColor = System.Drawing.Color.Black
        Me.lbl_key_pressed_text.ShadowOffset = New System.Drawing.Point(6, 6)
        Me.lbl_key_pressed_text.ShadowState = True
        Me.lbl_key_pressed_text.Size = New System.Drawing.Size(111, 32)
        Me.lbl_key_pressed_text.TabIndex = 54
        Me.lbl_key_pressed_text.Text = "Key Pressed"
        '
        'lbl_Accept
        '
        Me.lbl_Accept.BackColor = System.Drawing.Color.Transparent
        Me.lbl_Accept.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lbl_Accept.Font = New System.Drawing.Font("Vermin Vibes", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_Accept.ForeColor = System.Drawing.Color.White
        Me.lbl_Accept.Glow = 9
        Me.lbl_Accept.GlowColor = System.Drawing.Color.DarkGreen
        Me.lbl_Accept.Location = New System.Drawing.Point(404, 300)
        Me.lbl_Accept.Name = "lbl_Accept"
        Me.lbl_Accept.ShadowColor = System.Drawing.Color.Black
        Me.lbl_Accept.ShadowOffset = New System.Drawing.Point(6, 6)
        Me.lbl_Accept.ShadowState = True
        Me.lbl_Accept.Size = New System.Drawing.Size(69, 32)
        Me.lbl_Accept.TabIndex = 54
        Me.lbl_Accept.Text = "Accept"
        Me.lbl_Accept.Visible = False
        '
        'lbl_Cancel
        '
        Me.lbl_Cancel.BackColor = System.Drawing.Color.Transparent
        Me.lbl_Cancel.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lbl_Cancel.Font = New System.Drawing.Font("Vermin Vibes", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_Cancel.ForeColor = System.Drawing.Color.White
        Me.lbl_Cancel.Glow = 9
        Me.lbl_Cancel.GlowColor = System.Drawing.Color.Red
        Me.lbl_Cancel.Location = New System.Drawing.Point(479, 300)
        Me.lbl_Cancel.Name = "lbl_Cancel"
        Me.lbl_Cancel.ShadowColor = System.Drawing.Color.Black
        Me.lbl_Cancel.ShadowOffset = New System.Drawing.Point(6, 6)
        Me.lbl_Cancel.ShadowState = True
        Me.lbl_Cancel.Size = New System.Drawing.Size(74, 32)
        Me.lbl_Cancel.TabIndex = 54
        Me.lbl_Cancel.Text = "Cancel"
        '
        'lbl_key_pressed
        '
        Me.lbl_key_pressed.BackColor = System.Drawing.Color.Transparent
        Me.lbl_key_pressed.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lbl_key_pressed.Font = New System.Drawing.Font("Vermin Vibes", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_key_pressed.ForeColor = System.Drawing.Color.White
        Me.lbl_key_pressed.Glow = 9
        Me.lbl_key_pressed.GlowColor = System.Drawing.Color.Olive
        Me.lbl_key_pressed.Location = New System.Drawing.Point(224, 300)
        Me.lbl_key_pressed.Name = "lbl_key_pressed"
        Me.lbl_key_pressed.ShadowColor = System.Drawing.Color.Black
        Me.lbl_key_pressed.ShadowOffset = New System.Drawing.Point(6, 6)
        Me.lbl_key_pressed.ShadowState = True
        Me.lbl_key_pressed.Size = New System.Drawing.Size(174, 51)
        Me.lbl_key_pressed.TabIndex = 54
        Me.lbl_key_pressed.TextAlign = System.Drawing.ContentAlignment.TopLeft
        '
        'Mse_control_CloseButton1
        '
        Me.Mse_control_CloseButton1.BackColor = System.Drawing.Color.Transparent
        Me.Mse_control_CloseButton1.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Mse_control_CloseButton1.Location = New System.Drawing.Point(631, 3)
        Me.Mse_control_CloseButton1.mse_light_color = 0
        Me.Mse_control_CloseButton1.mse_light_intensity = -1
        Me.Mse_control_CloseButton1.mse_skin_Custom = New System.Drawing.Point(0, 0)
        Me.Mse_control_CloseButton1.mse_skin_subscription = Mse_LocalDB.mse_Skin_Subscription.FullAccess
        Me.Mse_control_CloseButton1.mse_skin_type = Mse_LocalDB.mse_Type_Skin.Random
        Me.Mse_control_CloseButton1.Name = "Mse_control_CloseButton1"
        Me.Mse_control_CloseButton1.Opacity = 0.5!
        Me.Mse_control_CloseButton1.PressedButton = True
        Me.Mse_control_CloseButton1.ShadowEnabled = True
        Me.Mse_control_CloseButton1.ShadowIntensity = 3
        Me.Mse_control_CloseButton1.Size = New System.Drawing.Size(28, 28)
        Me.Mse_control_CloseButton1.TabIndex = 1
        '
        'Mse_control_Keyboard1
        '
        Me.Mse_control_Keyboard1.BackColor = System.Drawing.Color.Transparent
        Me.Mse_control_Keyboard1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Mse_control_Keyboard1.gameid = 0
        Me.Mse_control_Keyboard1.HighLightedKey = Nothing
        Me.Mse_control_Keyboard1.LayoutKeyboard = DORMELIO.Keyboard_Layout.UK
        Me.Mse_control_Keyboard1.Location = New System.Drawing.Point(30, 33)
        Me.Mse_control_Keyboard1.Manufacturer = "Generic"
        Me.Mse_control_Keyboard1.mseKeyboards = Nothing
        Me.Mse_control_Keyboard1.Name = "Mse_control_Keyboard1"
        Me.Mse_control_Keyboard1.Size = New System.Drawing.Size(600, 269)
        Me.Mse_control_Keyboard1.skinLightColor = 0
        Me.Mse_control_Keyboard1.TabIndex = 0
        '
        'lbl_pressKey
        '
        Me.lbl_pressKey.BackColor = System.Drawing.Color.Transparent
        Me.lbl_pressKey.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lbl_pressKey.Font = New System.Drawing.Font("Vermin Vibes", 10.0!)
        Me.lbl_pressKey.ForeColor = System.Drawing.Color.White
        Me.lbl_pressKey.GlowColor = System.Drawing.Color.DarkKhaki
        Me.lbl_pressKey.Location = New System.Drawing.Point(205, 3)
        Me.lbl_pressKey.Name = "lbl_pressKey"
        Me.lbl_pressKey.ShadowColor = System.Drawing.Color.Black
        Me.lbl_pressKey.ShadowOffset = New System.Drawing.Point(6, 6)
        Me.lbl_pressKey.ShadowState = True
        Me.lbl_pressKey.Size = New System.Drawing.Size(251, 20)
        Me.lbl_pressKey.TabIndex = 54
        Me.lbl_pressKey.Text = "Press a Key - Hold Esc to disable"
        Me.lbl_pressKey.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'mse_Keyboard
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.ControlDarkDark
        Me.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.ClientSize = New System.Drawing.Size(660, 360)
        Me.Controls.Add(Me.lbl_key_pressed_text)
        Me.Controls.Add(Me.lbl_Accept)
        Me.Controls.Add(Me.lbl_Cancel)
        Me.Controls.Add(Me.lbl_key_pressed)
        Me.Controls.Add(Me.Mse_control_CloseButton1)
        Me.Controls.Add(Me.Mse_control_Keyboard1)
        Me.Controls.Add(Me.lbl_pressKey)
        Me.Cursor = System.Windows.Forms.Cursors.NoMove2D
        Me.DoubleBuffered = True
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "mse_Keyboard"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.Text = "mse_Main_1024"
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents Mse_control_Keyboard1 As mse_control_Keyboard
    Friend WithEvents Mse_control_CloseButton1 As mse_control_CloseButton
    Friend WithEvents lbl_pressKey As mseLabel
    Friend WithEvents lbl_Cancel As mseLabel
    Friend WithEvents lbl_Accept As mseLabel
    Friend WithEvents lbl_key_pressed_text As mseLabel
    Friend WithEvents lbl_key_pressed As mseLabel
End Class
