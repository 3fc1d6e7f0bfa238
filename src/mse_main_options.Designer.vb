<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class mse_main_options
    Inherits System.Windows.Forms.UserControl

    'UserControl esegue l'override del metodo Dispose per pulire l'elenco dei componenti.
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

    'Richiesto da Progettazione Windows Form
    Private components As System.ComponentModel.IContainer

    'NOTA: la procedura che segue è richiesta da Progettazione Windows Form
    'Può essere modificata in Progettazione Windows Form.  
    'Non modificarla nell'editor del codice.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.ControllerDelay_value = New DORMELIO.mse_numeric_Horizontal()
        Me.MouseWheelDelay_value = New DORMELIO.mse_numeric_Horizontal()
        Me.MouseDelay_value = New DORMELIO.mse_numeric_Horizontal()
        Me.KeyboardDelay_value = New DORMELIO.mse_numeric_Horizontal()
        Me.Mse_txtCustomUsername = New DORMELIO.mse_textbox()
        Me.Mse_txtPassword = New DORMELIO.mse_textbox()
        Me.button_save = New DORMELIO.mseLabel()
        Me.lblSoundsTitle = New DORMELIO.mseLabel()
        Me.lblCommons = New DORMELIO.mseLabel()
        Me.lblLoginTitle = New DORMELIO.mseLabel()
        Me.Keyb_Antighost_value = New DORMELIO.mseLabel()
        Me.Remember_me_value = New DORMELIO.mseLabel()
        Me.MacroFX_value = New DORMELIO.mseLabel()
        Me.SoundMacro_value = New DORMELIO.mseLabel()
        Me.SoundInterface_value = New DORMELIO.mseLabel()
        Me.lblMacroFX = New DORMELIO.mseLabel()
        Me.lblSoundMacro = New DORMELIO.mseLabel()
        Me.lbl_SoundInterface = New DORMELIO.mseLabel()
        Me.MseLabel1 = New DORMELIO.mseLabel()
        Me.lbl_ControllerTime = New DORMELIO.mseLabel()
        Me.lbl_MouseTime = New DORMELIO.mseLabel()
        Me.lbl_Keyb_Antighost = New DORMELIO.mseLabel()
        Me.lbl_KeyboardTime = New DORMELIO.mseLabel()
        Me.UserInfo_value = New DORMELIO.mseLabel()
        Me.Language_value = New DORMELIO.mseLabel()
        Me.lbl_Password = New DORMELIO.mseLabel()
        Me.lbl_CustomUserName = New DORMELIO.mseLabel()
        Me.lbl_UserInfo = New DORMELIO.mseLabel()
        Me.lbl_Language = New DORMELIO.mseLabel()
        Me.lbl_RememberMe = New DORMELIO.mseLabel()
        Me.SuspendLayout()
        '
        'ControllerDelay_value
        '
        Me.ControllerDelay_value.BackColor = System.Drawing.Color.Transparent
        Me.ControllerDelay_value.Location = New System.Drawing.Point(700, 437)
        Me.ControllerDelay_value.maxSize = 100
        Me.ControllerDelay_value.minSize = 0
        Me.ControllerDelay_value.Name = "ControllerDelay_value"
        Me.ControllerDelay_value.numericValue = 100
        Me.ControllerDelay_value.Padding = New System.Windows.Forms.Padding(5)
        Me.ControllerDelay_value.Size = New System.Drawing.Size(115, 40)
        Me.ControllerDelay_value.TabIndex = 95
        '
        'MouseWheelDelay_value
        '
        Me.MouseWheelDelay_value.BackColor = System.Drawing.Color.Transparent
        Me.MouseWheelDelay_value.Location = New System.Drawing.Point(700, 367)
        Me.MouseWheelDelay_value.maxSize = 100
        Me.MouseWheelDelay_value.minSize = 0
        Me.MouseWheelDelay_value.Name = "MouseWheelDelay_value"
        Me.MouseWheelDelay_value.numericValue = 60
        Me.MouseWheelDelay_value.Padding = New System.Windows.Forms.Padding(5)
        Me.MouseWheelDelay_value.Size = New System.Drawing.Size(115, 40)
        Me.MouseWheelDelay_value.TabIndex = 95
        '
        'MouseDelay_value
        '
        Me.MouseDelay_value.BackColor = System.Drawing.Color.Transparent
        Me.MouseDelay_value.Location = New System.Drawing.Point(700, 297)
        Me.MouseDelay_value.maxSize = 100
        Me.MouseDelay_value.minSize = 0
        Me.MouseDelay_value.Name = "MouseDelay_value"
        Me.MouseDelay_value.numericValue = 0
        Me.MouseDelay_value.Padding = New System.Windows.Forms.Padding(5)
        Me.MouseDelay_value.Size = New System.Drawing.Size(115, 40)
        Me.MouseDelay_value.TabIndex = 95
        '
        'KeyboardDelay_value
        '
        Me.KeyboardDelay_value.BackColor = System.Drawing.Color.Transparent
        Me.KeyboardDelay_value.Location = New System.Drawing.Point(700, 227)
        Me.KeyboardDelay_value.maxSize = 100
        Me.KeyboardDelay_value.minSize = 0
        Me.KeyboardDelay_value.Name = "KeyboardDelay_value"
        Me.KeyboardDelay_value.numericValue = 100
        Me.KeyboardDelay_value.Padding = New System.Windows.Forms.Padding(5)
        Me.KeyboardDelay_value.Size = New System.Drawing.Size(115, 40)
        Me.KeyboardDelay_value.TabIndex = 95
        '
        'Mse_txtCustomUsername
        '
        Me.Mse_txtCustomUsername.BackColor = System.Drawing.Color.Transparent
        Me.Mse_txtCustomUsername.buttonText = "Change"
        Me.Mse_txtCustomUsername.Location = New System.Drawing.Point(227, 223)
        Me.Mse_txtCustomUsername.Name = "Mse_txtCustomUsername"
        Me.Mse_txtCustomUsername.Size = New System.Drawing.Size(215, 50)
        Me.Mse_txtCustomUsername.Status = DORMELIO.modeAnimation.hide
        Me.Mse_txtCustomUsername.TabIndex = 94
        '
        'Mse_txtPassword
        '
        Me.Mse_txtPassword.BackColor = System.Drawing.Color.Transparent
        Me.Mse_txtPassword.buttonText = "Change"
        Me.Mse_txtPassword.Location = New System.Drawing.Point(227, 109)
        Me.Mse_txtPassword.Name = "Mse_txtPassword"
        Me.Mse_txtPassword.Size = New System.Drawing.Size(215, 50)
        Me.Mse_txtPassword.Status = DORMELIO.modeAnimation.hide
        Me.Mse_txtPassword.TabIndex = 94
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
        Me.button_save.TabIndex = 91
        Me.button_save.Text = "save"
        Me.button_save.Visible = False
        '
        'lblSoundsTitle
        '
        Me.lblSoundsTitle.BackColor = System.Drawing.Color.Transparent
        Me.lblSoundsTitle.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblSoundsTitle.Font = New System.Drawing.Font("Vermin Vibes", 14.0!)
        Me.lblSoundsTitle.ForeColor = System.Drawing.Color.White
        Me.lblSoundsTitle.GlowColor = System.Drawing.Color.Olive
        Me.lblSoundsTitle.Location = New System.Drawing.Point(26, 312)
        Me.lblSoundsTitle.Name = "lblSoundsTitle"
        Me.lblSoundsTitle.ShadowColor = System.Drawing.Color.Black
        Me.lblSoundsTitle.ShadowOffset = New System.Drawing.Point(6, 6)
        Me.lblSoundsTitle.ShadowState = True
        Me.lblSoundsTitle.Size = New System.Drawing.Size(145, 30)
        Me.lblSoundsTitle.TabIndex = 90
        Me.lblSoundsTitle.Text = "Sounds"
        Me.lblSoundsTitle.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblCommons
        '
        Me.lblCommons.BackColor = System.Drawing.Color.Transparent
        Me.lblCommons.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblCommons.Font = New System.Drawing.Font("Vermin Vibes", 14.0!)
        Me.lblCommons.ForeColor = System.Drawing.Color.White
        Me.lblCommons.GlowColor = System.Drawing.Color.Olive
        Me.lblCommons.Location = New System.Drawing.Point(475, 49)
        Me.lblCommons.Name = "lblCommons"
        Me.lblCommons.ShadowColor = System.Drawing.Color.Black
        Me.lblCommons.ShadowOffset = New System.Drawing.Point(6, 6)
        Me.lblCommons.ShadowState = True
        Me.lblCommons.Size = New System.Drawing.Size(145, 30)
        Me.lblCommons.TabIndex = 90
        Me.lblCommons.Text = "Commons"
        Me.lblCommons.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblLoginTitle
        '
        Me.lblLoginTitle.BackColor = System.Drawing.Color.Transparent
        Me.lblLoginTitle.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblLoginTitle.Font = New System.Drawing.Font("Vermin Vibes", 14.0!)
        Me.lblLoginTitle.ForeColor = System.Drawing.Color.White
        Me.lblLoginTitle.GlowColor = System.Drawing.Color.Olive
        Me.lblLoginTitle.Location = New System.Drawing.Point(26, 17)
        Me.lblLoginTitle.Name = "lblLoginTitle"
        Me.lblLoginTitle.ShadowColor = System.Drawing.Color.Black
        Me.lblLoginTitle.ShadowOffset = New System.Drawing.Point(6, 6)
        Me.lblLoginTitle.ShadowState = True
        Me.lblLoginTitle.Size = New System.Drawing.Size(145, 30)
        Me.lblLoginTitle.TabIndex = 90
        Me.lblLoginTitle.Text = "Login"
        Me.lblLoginTitle.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Keyb_Antighost_value
        '
        Me.Keyb_Antighost_value.BackColor = System.Drawing.Color.Transparent
        Me.Keyb_Antighost_value.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Keyb_Antighost_value.Font = New System.Drawing.Font("Vermin Vibes", 14.0!)
        Me.Keyb_Antighost_value.ForeColor = System.Drawing.Color.White
        Me.Keyb_Antighost_value.Glow = 9
        Me.Keyb_Antighost_value.GlowColor = System.Drawing.Color.DarkGreen
        Me.Keyb_Antighost_value.Location = New System.Drawing.Point(700, 161)
        Me.Keyb_Antighost_value.Name = "Keyb_Antighost_value"
        Me.Keyb_Antighost_value.ShadowColor = System.Drawing.Color.Black
        Me.Keyb_Antighost_value.ShadowOffset = New System.Drawing.Point(6, 6)
        Me.Keyb_Antighost_value.ShadowState = True
        Me.Keyb_Antighost_value.Size = New System.Drawing.Size(109, 30)
        Me.Keyb_Antighost_value.TabIndex = 88
        Me.Keyb_Antighost_value.Text = "true"
        '
        'Remember_me_value
        '
        Me.Remember_me_value.BackColor = System.Drawing.Color.Transparent
        Me.Remember_me_value.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Remember_me_value.Font = New System.Drawing.Font("Vermin Vibes", 14.0!)
        Me.Remember_me_value.ForeColor = System.Drawing.Color.White
        Me.Remember_me_value.Glow = 9
        Me.Remember_me_value.GlowColor = System.Drawing.Color.DarkRed
        Me.Remember_me_value.Location = New System.Drawing.Point(227, 52)
        Me.Remember_me_value.Name = "Remember_me_value"
        Me.Remember_me_value.ShadowColor = System.Drawing.Color.Black
        Me.Remember_me_value.ShadowOffset = New System.Drawing.Point(6, 6)
        Me.Remember_me_value.ShadowState = True
        Me.Remember_me_value.Size = New System.Drawing.Size(67, 30)
        Me.Remember_me_value.TabIndex = 88
        Me.Remember_me_value.Text = "false"
        Me.Remember_me_value.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'MacroFX_value
        '
        Me.MacroFX_value.BackColor = System.Drawing.Color.Transparent
        Me.MacroFX_value.Cursor = System.Windows.Forms.Cursors.Hand
        Me.MacroFX_value.Font = New System.Drawing.Font("Vermin Vibes", 14.0!)
        Me.MacroFX_value.ForeColor = System.Drawing.Color.White
        Me.MacroFX_value.Glow = 9
        Me.MacroFX_value.GlowColor = System.Drawing.Color.DarkRed
        Me.MacroFX_value.Location = New System.Drawing.Point(233, 456)
        Me.MacroFX_value.Name = "MacroFX_value"
        Me.MacroFX_value.ShadowColor = System.Drawing.Color.Black
        Me.MacroFX_value.ShadowOffset = New System.Drawing.Point(6, 6)
        Me.MacroFX_value.ShadowState = True
        Me.MacroFX_value.Size = New System.Drawing.Size(139, 30)
        Me.MacroFX_value.TabIndex = 84
        Me.MacroFX_value.Text = "default"
        Me.MacroFX_value.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'SoundMacro_value
        '
        Me.SoundMacro_value.BackColor = System.Drawing.Color.Transparent
        Me.SoundMacro_value.Cursor = System.Windows.Forms.Cursors.Hand
        Me.SoundMacro_value.Font = New System.Drawing.Font("Vermin Vibes", 14.0!)
        Me.SoundMacro_value.ForeColor = System.Drawing.Color.White
        Me.SoundMacro_value.Glow = 9
        Me.SoundMacro_value.GlowColor = System.Drawing.Color.DarkRed
        Me.SoundMacro_value.Location = New System.Drawing.Point(233, 404)
        Me.SoundMacro_value.Name = "SoundMacro_value"
        Me.SoundMacro_value.ShadowColor = System.Drawing.Color.Black
        Me.SoundMacro_value.ShadowOffset = New System.Drawing.Point(6, 6)
        Me.SoundMacro_value.ShadowState = True
        Me.SoundMacro_value.Size = New System.Drawing.Size(67, 30)
        Me.SoundMacro_value.TabIndex = 84
        Me.SoundMacro_value.Text = "false"
        Me.SoundMacro_value.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'SoundInterface_value
        '
        Me.SoundInterface_value.BackColor = System.Drawing.Color.Transparent
        Me.SoundInterface_value.Cursor = System.Windows.Forms.Cursors.Hand
        Me.SoundInterface_value.Font = New System.Drawing.Font("Vermin Vibes", 14.0!)
        Me.SoundInterface_value.ForeColor = System.Drawing.Color.White
        Me.SoundInterface_value.Glow = 9
        Me.SoundInterface_value.GlowColor = System.Drawing.Color.DarkRed
        Me.SoundInterface_value.Location = New System.Drawing.Point(233, 352)
        Me.SoundInterface_value.Name = "SoundInterface_value"
        Me.SoundInterface_value.ShadowColor = System.Drawing.Color.Black
        Me.SoundInterface_value.ShadowOffset = New System.Drawing.Point(6, 6)
        Me.SoundInterface_value.ShadowState = True
        Me.SoundInterface_value.Size = New System.Drawing.Size(67, 30)
        Me.SoundInterface_value.TabIndex = 84
        Me.SoundInterface_value.Text = "false"
        Me.SoundInterface_value.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblMacroFX
        '
        Me.lblMacroFX.BackColor = System.Drawing.Color.Transparent
        Me.lblMacroFX.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblMacroFX.Font = New System.Drawing.Font("Vermin Vibes", 14.0!)
        Me.lblMacroFX.ForeColor = System.Drawing.Color.White
        Me.lblMacroFX.Glow = 9
        Me.lblMacroFX.GlowColor = System.Drawing.Color.RoyalBlue
        Me.lblMacroFX.Location = New System.Drawing.Point(27, 456)
        Me.lblMacroFX.Name = "lblMacroFX"
        Me.lblMacroFX.ShadowColor = System.Drawing.Color.Black
        Me.lblMacroFX.ShadowOffset = New System.Drawing.Point(6, 6)
        Me.lblMacroFX.ShadowState = True
        Me.lblMacroFX.Size = New System.Drawing.Size(144, 30)
        Me.lblMacroFX.TabIndex = 83
        Me.lblMacroFX.Text = "Macro Fx"
        Me.lblMacroFX.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblSoundMacro
        '
        Me.lblSoundMacro.BackColor = System.Drawing.Color.Transparent
        Me.lblSoundMacro.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblSoundMacro.Font = New System.Drawing.Font("Vermin Vibes", 14.0!)
        Me.lblSoundMacro.ForeColor = System.Drawing.Color.White
        Me.lblSoundMacro.Glow = 9
        Me.lblSoundMacro.GlowColor = System.Drawing.Color.RoyalBlue
        Me.lblSoundMacro.Location = New System.Drawing.Point(27, 404)
        Me.lblSoundMacro.Name = "lblSoundMacro"
        Me.lblSoundMacro.ShadowColor = System.Drawing.Color.Black
        Me.lblSoundMacro.ShadowOffset = New System.Drawing.Point(6, 6)
        Me.lblSoundMacro.ShadowState = True
        Me.lblSoundMacro.Size = New System.Drawing.Size(144, 30)
        Me.lblSoundMacro.TabIndex = 83
        Me.lblSoundMacro.Text = "Sound Macro"
        Me.lblSoundMacro.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl_SoundInterface
        '
        Me.lbl_SoundInterface.BackColor = System.Drawing.Color.Transparent
        Me.lbl_SoundInterface.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl_SoundInterface.Font = New System.Drawing.Font("Vermin Vibes", 14.0!)
        Me.lbl_SoundInterface.ForeColor = System.Drawing.Color.White
        Me.lbl_SoundInterface.Glow = 9
        Me.lbl_SoundInterface.GlowColor = System.Drawing.Color.RoyalBlue
        Me.lbl_SoundInterface.Location = New System.Drawing.Point(27, 352)
        Me.lbl_SoundInterface.Name = "lbl_SoundInterface"
        Me.lbl_SoundInterface.ShadowColor = System.Drawing.Color.Black
        Me.lbl_SoundInterface.ShadowOffset = New System.Drawing.Point(6, 6)
        Me.lbl_SoundInterface.ShadowState = True
        Me.lbl_SoundInterface.Size = New System.Drawing.Size(161, 30)
        Me.lbl_SoundInterface.TabIndex = 83
        Me.lbl_SoundInterface.Text = "Sound Interface"
        Me.lbl_SoundInterface.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'MseLabel1
        '
        Me.MseLabel1.BackColor = System.Drawing.Color.Transparent
        Me.MseLabel1.Cursor = System.Windows.Forms.Cursors.Default
        Me.MseLabel1.Font = New System.Drawing.Font("Vermin Vibes", 14.0!)
        Me.MseLabel1.ForeColor = System.Drawing.Color.White
        Me.MseLabel1.Glow = 9
        Me.MseLabel1.GlowColor = System.Drawing.Color.RoyalBlue
        Me.MseLabel1.Location = New System.Drawing.Point(475, 442)
        Me.MseLabel1.Name = "MseLabel1"
        Me.MseLabel1.ShadowColor = System.Drawing.Color.Black
        Me.MseLabel1.ShadowOffset = New System.Drawing.Point(6, 6)
        Me.MseLabel1.ShadowState = True
        Me.MseLabel1.Size = New System.Drawing.Size(183, 30)
        Me.MseLabel1.TabIndex = 75
        Me.MseLabel1.Text = "Controller Delay"
        Me.MseLabel1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl_ControllerTime
        '
        Me.lbl_ControllerTime.BackColor = System.Drawing.Color.Transparent
        Me.lbl_ControllerTime.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl_ControllerTime.Font = New System.Drawing.Font("Vermin Vibes", 14.0!)
        Me.lbl_ControllerTime.ForeColor = System.Drawing.Color.White
        Me.lbl_ControllerTime.Glow = 9
        Me.lbl_ControllerTime.GlowColor = System.Drawing.Color.RoyalBlue
        Me.lbl_ControllerTime.Location = New System.Drawing.Point(475, 372)
        Me.lbl_ControllerTime.Name = "lbl_ControllerTime"
        Me.lbl_ControllerTime.ShadowColor = System.Drawing.Color.Black
        Me.lbl_ControllerTime.ShadowOffset = New System.Drawing.Point(6, 6)
        Me.lbl_ControllerTime.ShadowState = True
        Me.lbl_ControllerTime.Size = New System.Drawing.Size(179, 30)
        Me.lbl_ControllerTime.TabIndex = 75
        Me.lbl_ControllerTime.Text = "Mouse Wheel"
        Me.lbl_ControllerTime.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl_MouseTime
        '
        Me.lbl_MouseTime.BackColor = System.Drawing.Color.Transparent
        Me.lbl_MouseTime.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl_MouseTime.Font = New System.Drawing.Font("Vermin Vibes", 14.0!)
        Me.lbl_MouseTime.ForeColor = System.Drawing.Color.White
        Me.lbl_MouseTime.Glow = 9
        Me.lbl_MouseTime.GlowColor = System.Drawing.Color.RoyalBlue
        Me.lbl_MouseTime.Location = New System.Drawing.Point(475, 302)
        Me.lbl_MouseTime.Name = "lbl_MouseTime"
        Me.lbl_MouseTime.ShadowColor = System.Drawing.Color.Black
        Me.lbl_MouseTime.ShadowOffset = New System.Drawing.Point(6, 6)
        Me.lbl_MouseTime.ShadowState = True
        Me.lbl_MouseTime.Size = New System.Drawing.Size(161, 30)
        Me.lbl_MouseTime.TabIndex = 75
        Me.lbl_MouseTime.Text = "Mouse Delay"
        Me.lbl_MouseTime.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl_Keyb_Antighost
        '
        Me.lbl_Keyb_Antighost.BackColor = System.Drawing.Color.Transparent
        Me.lbl_Keyb_Antighost.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl_Keyb_Antighost.Font = New System.Drawing.Font("Vermin Vibes", 14.0!)
        Me.lbl_Keyb_Antighost.ForeColor = System.Drawing.Color.White
        Me.lbl_Keyb_Antighost.Glow = 9
        Me.lbl_Keyb_Antighost.GlowColor = System.Drawing.Color.RoyalBlue
        Me.lbl_Keyb_Antighost.Location = New System.Drawing.Point(475, 162)
        Me.lbl_Keyb_Antighost.Name = "lbl_Keyb_Antighost"
        Me.lbl_Keyb_Antighost.ShadowColor = System.Drawing.Color.Black
        Me.lbl_Keyb_Antighost.ShadowOffset = New System.Drawing.Point(6, 6)
        Me.lbl_Keyb_Antighost.ShadowState = True
        Me.lbl_Keyb_Antighost.Size = New System.Drawing.Size(183, 30)
        Me.lbl_Keyb_Antighost.TabIndex = 75
        Me.lbl_Keyb_Antighost.Text = "Keyboard AntiGhost"
        Me.lbl_Keyb_Antighost.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl_KeyboardTime
        '
        Me.lbl_KeyboardTime.BackColor = System.Drawing.Color.Transparent
        Me.lbl_KeyboardTime.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl_KeyboardTime.Font = New System.Drawing.Font("Vermin Vibes", 14.0!)
        Me.lbl_KeyboardTime.ForeColor = System.Drawing.Color.White
        Me.lbl_KeyboardTime.Glow = 9
        Me.lbl_KeyboardTime.GlowColor = System.Drawing.Color.RoyalBlue
        Me.lbl_KeyboardTime.Location = New System.Drawing.Point(475, 232)
        Me.lbl_KeyboardTime.Name = "lbl_KeyboardTime"
        Me.lbl_KeyboardTime.ShadowColor = System.Drawing.Color.Black
        Me.lbl_KeyboardTime.ShadowOffset = New System.Drawing.Point(6, 6)
        Me.lbl_KeyboardTime.ShadowState = True
        Me.lbl_KeyboardTime.Size = New System.Drawing.Size(161, 30)
        Me.lbl_KeyboardTime.TabIndex = 75
        Me.lbl_KeyboardTime.Text = "Keyboard Delay"
        Me.lbl_KeyboardTime.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'UserInfo_value
        '
        Me.UserInfo_value.BackColor = System.Drawing.Color.Transparent
        Me.UserInfo_value.Cursor = System.Windows.Forms.Cursors.Hand
        Me.UserInfo_value.Font = New System.Drawing.Font("Vermin Vibes", 14.0!)
        Me.UserInfo_value.ForeColor = System.Drawing.Color.White
        Me.UserInfo_value.Glow = 9
        Me.UserInfo_value.GlowColor = System.Drawing.Color.DarkRed
        Me.UserInfo_value.Location = New System.Drawing.Point(227, 166)
        Me.UserInfo_value.Name = "UserInfo_value"
        Me.UserInfo_value.ShadowColor = System.Drawing.Color.Black
        Me.UserInfo_value.ShadowOffset = New System.Drawing.Point(6, 6)
        Me.UserInfo_value.ShadowState = True
        Me.UserInfo_value.Size = New System.Drawing.Size(104, 30)
        Me.UserInfo_value.TabIndex = 74
        Me.UserInfo_value.Text = "username"
        Me.UserInfo_value.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Language_value
        '
        Me.Language_value.BackColor = System.Drawing.Color.Transparent
        Me.Language_value.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Language_value.Font = New System.Drawing.Font("Vermin Vibes", 14.0!)
        Me.Language_value.ForeColor = System.Drawing.Color.White
        Me.Language_value.Glow = 9
        Me.Language_value.GlowColor = System.Drawing.Color.DarkRed
        Me.Language_value.Location = New System.Drawing.Point(700, 98)
        Me.Language_value.Name = "Language_value"
        Me.Language_value.ShadowColor = System.Drawing.Color.Black
        Me.Language_value.ShadowOffset = New System.Drawing.Point(6, 6)
        Me.Language_value.ShadowState = True
        Me.Language_value.Size = New System.Drawing.Size(105, 30)
        Me.Language_value.TabIndex = 74
        Me.Language_value.Text = "Default"
        '
        'lbl_Password
        '
        Me.lbl_Password.BackColor = System.Drawing.Color.Transparent
        Me.lbl_Password.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl_Password.Font = New System.Drawing.Font("Vermin Vibes", 14.0!)
        Me.lbl_Password.ForeColor = System.Drawing.Color.White
        Me.lbl_Password.Glow = 9
        Me.lbl_Password.GlowColor = System.Drawing.Color.RoyalBlue
        Me.lbl_Password.Location = New System.Drawing.Point(27, 109)
        Me.lbl_Password.Name = "lbl_Password"
        Me.lbl_Password.ShadowColor = System.Drawing.Color.Black
        Me.lbl_Password.ShadowOffset = New System.Drawing.Point(6, 6)
        Me.lbl_Password.ShadowState = True
        Me.lbl_Password.Size = New System.Drawing.Size(118, 30)
        Me.lbl_Password.TabIndex = 73
        Me.lbl_Password.Text = "Password"
        Me.lbl_Password.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl_CustomUserName
        '
        Me.lbl_CustomUserName.BackColor = System.Drawing.Color.Transparent
        Me.lbl_CustomUserName.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl_CustomUserName.Font = New System.Drawing.Font("Vermin Vibes", 14.0!)
        Me.lbl_CustomUserName.ForeColor = System.Drawing.Color.White
        Me.lbl_CustomUserName.Glow = 9
        Me.lbl_CustomUserName.GlowColor = System.Drawing.Color.RoyalBlue
        Me.lbl_CustomUserName.Location = New System.Drawing.Point(27, 223)
        Me.lbl_CustomUserName.Name = "lbl_CustomUserName"
        Me.lbl_CustomUserName.ShadowColor = System.Drawing.Color.Black
        Me.lbl_CustomUserName.ShadowOffset = New System.Drawing.Point(6, 6)
        Me.lbl_CustomUserName.ShadowState = True
        Me.lbl_CustomUserName.Size = New System.Drawing.Size(169, 30)
        Me.lbl_CustomUserName.TabIndex = 73
        Me.lbl_CustomUserName.Text = "Custom Username"
        Me.lbl_CustomUserName.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl_UserInfo
        '
        Me.lbl_UserInfo.BackColor = System.Drawing.Color.Transparent
        Me.lbl_UserInfo.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl_UserInfo.Font = New System.Drawing.Font("Vermin Vibes", 14.0!)
        Me.lbl_UserInfo.ForeColor = System.Drawing.Color.White
        Me.lbl_UserInfo.Glow = 9
        Me.lbl_UserInfo.GlowColor = System.Drawing.Color.RoyalBlue
        Me.lbl_UserInfo.Location = New System.Drawing.Point(27, 166)
        Me.lbl_UserInfo.Name = "lbl_UserInfo"
        Me.lbl_UserInfo.ShadowColor = System.Drawing.Color.Black
        Me.lbl_UserInfo.ShadowOffset = New System.Drawing.Point(6, 6)
        Me.lbl_UserInfo.ShadowState = True
        Me.lbl_UserInfo.Size = New System.Drawing.Size(118, 30)
        Me.lbl_UserInfo.TabIndex = 73
        Me.lbl_UserInfo.Text = "User info"
        Me.lbl_UserInfo.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl_Language
        '
        Me.lbl_Language.BackColor = System.Drawing.Color.Transparent
        Me.lbl_Language.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl_Language.Font = New System.Drawing.Font("Vermin Vibes", 14.0!)
        Me.lbl_Language.ForeColor = System.Drawing.Color.White
        Me.lbl_Language.Glow = 9
        Me.lbl_Language.GlowColor = System.Drawing.Color.RoyalBlue
        Me.lbl_Language.Location = New System.Drawing.Point(475, 98)
        Me.lbl_Language.Name = "lbl_Language"
        Me.lbl_Language.ShadowColor = System.Drawing.Color.Black
        Me.lbl_Language.ShadowOffset = New System.Drawing.Point(6, 6)
        Me.lbl_Language.ShadowState = True
        Me.lbl_Language.Size = New System.Drawing.Size(115, 30)
        Me.lbl_Language.TabIndex = 73
        Me.lbl_Language.Text = "Language"
        Me.lbl_Language.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl_RememberMe
        '
        Me.lbl_RememberMe.BackColor = System.Drawing.Color.Transparent
        Me.lbl_RememberMe.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl_RememberMe.Font = New System.Drawing.Font("Vermin Vibes", 14.0!)
        Me.lbl_RememberMe.ForeColor = System.Drawing.Color.White
        Me.lbl_RememberMe.Glow = 9
        Me.lbl_RememberMe.GlowColor = System.Drawing.Color.RoyalBlue
        Me.lbl_RememberMe.Location = New System.Drawing.Point(27, 52)
        Me.lbl_RememberMe.Name = "lbl_RememberMe"
        Me.lbl_RememberMe.ShadowColor = System.Drawing.Color.Black
        Me.lbl_RememberMe.ShadowOffset = New System.Drawing.Point(6, 6)
        Me.lbl_RememberMe.ShadowState = True
        Me.lbl_RememberMe.Size = New System.Drawing.Size(161, 30)
        Me.lbl_RememberMe.TabIndex = 81
        Me.lbl_RememberMe.Text = "Rembember Me"
        Me.lbl_RememberMe.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'mse_main_options
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.ControlDarkDark
        Me.Controls.Add(Me.ControllerDelay_value)
        Me.Controls.Add(Me.MouseWheelDelay_value)
        Me.Controls.Add(Me.MouseDelay_value)
        Me.Controls.Add(Me.KeyboardDelay_value)
        Me.Controls.Add(Me.Mse_txtCustomUsername)
        Me.Controls.Add(Me.Mse_txtPassword)
        Me.Controls.Add(Me.button_save)
        Me.Controls.Add(Me.lblSoundsTitle)
        Me.Controls.Add(Me.lblCommons)
        Me.Controls.Add(Me.lblLoginTitle)
        Me.Controls.Add(Me.Keyb_Antighost_value)
        Me.Controls.Add(Me.Remember_me_value)
        Me.Controls.Add(Me.MacroFX_value)
        Me.Controls.Add(Me.SoundMacro_value)
        Me.Controls.Add(Me.SoundInterface_value)
        Me.Controls.Add(Me.lblMacroFX)
        Me.Controls.Add(Me.lblSoundMacro)
        Me.Controls.Add(Me.lbl_SoundInterface)
        Me.Controls.Add(Me.MseLabel1)
        Me.Controls.Add(Me.lbl_ControllerTime)
        Me.Controls.Add(Me.lbl_MouseTime)
        Me.Controls.Add(Me.lbl_Keyb_Antighost)
        Me.Controls.Add(Me.lbl_KeyboardTime)
        Me.Controls.Add(Me.UserInfo_value)
        Me.Controls.Add(Me.Language_value)
        Me.Controls.Add(Me.lbl_Password)
        Me.Controls.Add(Me.lbl_CustomUserName)
        Me.Controls.Add(Me.lbl_UserInfo)
        Me.Controls.Add(Me.lbl_Language)
        Me.Controls.Add(Me.lbl_RememberMe)
        Me.DoubleBuffered = True
        Me.Name = "mse_main_options"
        Me.Size = New System.Drawing.Size(950, 540)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents button_save As DORMELIO.mseLabel
    Friend WithEvents lblLoginTitle As DORMELIO.mseLabel
    Friend WithEvents Remember_me_value As DORMELIO.mseLabel
    Friend WithEvents SoundInterface_value As DORMELIO.mseLabel
    Friend WithEvents lbl_SoundInterface As DORMELIO.mseLabel
    Friend WithEvents lbl_KeyboardTime As DORMELIO.mseLabel
    Friend WithEvents Language_value As DORMELIO.mseLabel
    Friend WithEvents lbl_Language As DORMELIO.mseLabel
    Friend WithEvents lbl_RememberMe As DORMELIO.mseLabel
    Friend WithEvents lblSoundMacro As DORMELIO.mseLabel
    Friend WithEvents SoundMacro_value As DORMELIO.mseLabel
    Friend WithEvents lblSoundsTitle As DORMELIO.mseLabel
    Friend WithEvents lbl_UserInfo As DORMELIO.mseLabel
    Friend WithEvents UserInfo_value As DORMELIO.mseLabel
    Friend WithEvents lbl_Password As DORMELIO.mseLabel
    Friend WithEvents lbl_MouseTime As DORMELIO.mseLabel
    Friend WithEvents lblMacroFX As DORMELIO.mseLabel
    Friend WithEvents MacroFX_value As DORMELIO.mseLabel
    Friend WithEvents lbl_CustomUserName As DORMELIO.mseLabel
    Friend WithEvents lblCommons As DORMELIO.mseLabel
    Friend WithEvents Mse_txtPassword As DORMELIO.mse_textbox
    Friend WithEvents Mse_txtCustomUsername As DORMELIO.mse_textbox
    Friend WithEvents lbl_ControllerTime As DORMELIO.mseLabel
    Friend WithEvents KeyboardDelay_value As DORMELIO.mse_numeric_Horizontal
    Friend WithEvents MouseDelay_value As DORMELIO.mse_numeric_Horizontal
    Friend WithEvents MouseWheelDelay_value As DORMELIO.mse_numeric_Horizontal
    Friend WithEvents MseLabel1 As DORMELIO.mseLabel
    Friend WithEvents ControllerDelay_value As DORMELIO.mse_numeric_Horizontal
    Friend WithEvents lbl_Keyb_Antighost As DORMELIO.mseLabel
    Friend WithEvents Keyb_Antighost_value As DORMELIO.mseLabel

End Class
