Option Strict Off

''' <summary>
''' What the five live windows do alike but for their game: the user's skin and devices, the skin's
''' frame, lights and LCD logo, the lights of the slot keys, and the face (labels, LEDs, window
''' buttons) of the designers. The window's skin images are its public fields of the names the
''' windows share (_mse_skin_main_MetalT, _mse_common_arrowTop, ...), set by name.
''' </summary>
Public NotInheritable Class mse_core_LiveWindow

    Private Shared ReadOnly Sides As New Dictionary(Of String, mse_Orientation) From {{"T", mse_Orientation.Top}, {"L", mse_Orientation.Left}, {"R", mse_Orientation.Right}}

    Private Shared Sub SetImage(window As Object, name As String, image As Image)
        window.GetType().GetField(name).SetValue(window, image)
    End Sub

    ''' <summary>
    ''' The user's settings at the start: the skin (preset or custom tile, light colour and
    ''' intensity) on the window and its window buttons, the sound button as the macro sounds are,
    ''' the key delay of the macros, and the display settings of the live window (on top, and with
    ''' a manual position the corner or centre of the chosen screen).
    ''' </summary>
    Public Shared Sub TakeUserSettings(window As mse_interface_common_form, macros As mse_core_LiveMacros, ParamArray buttons() As Object)
        With window.clientUser.mseUserSettings(0)
            window.mse_skin_type = .Skin_Type
            window.mse_skin_subscription = .Skin_Subscription
            Dim xy() As String = .Skin_Custom.Split(","c)
            window.mse_skin_Custom = New Point(CInt(xy(0)), CInt(xy(1)))
            window.mse_light_color = .Skin_LightColor
            window.mse_light_intensity = .Skin_LightIntensity
            macros.KeyDelay = .Common_Keyb_Delay
            For Each button In buttons
                button.mse_skin_type = window.mse_skin_type
                button.mse_skin_subscription = window.mse_skin_subscription
                button.mse_skin_Custom = window.mse_skin_Custom
                button.mse_light_color = window.mse_light_color
                If TypeOf button Is mse_control_SoundButton Then button.PressedButton = .Sound_Macro
            Next
            Dim live As Form = window
            live.TopMost = .Display_Live_AlwaysonTop
            If .Display_Live_Position = position_option.manual Then
                Dim area As Rectangle = mse_main_options_display.ScreenArea(.Display_Live_Screen)
                Select Case .Display_Live_StartPosition
                    Case mse_screen_position.topleft
                        live.Location = area.Location
                    Case mse_screen_position.topright
                        live.Location = New Point(area.Right - live.Width, area.Top)
                    Case mse_screen_position.bottomleft
                        live.Location = New Point(area.Left, area.Bottom - live.Height)
                    Case mse_screen_position.bottomright
                        live.Location = New Point(area.Right - live.Width, area.Bottom - live.Height)
                    Case mse_screen_position.center
                        live.Location = New Point(area.Left + (area.Width - live.Width) \ 2, area.Top + (area.Height - live.Height) \ 2)
                End Select
            End If
        End With
    End Sub

    ''' <summary>
    ''' The kit that lights a device: Razer or Logitech by its maker's name, when its lights are on;
    ''' any other device gets a value that is neither, so no light work starts for it.
    ''' </summary>
    Private Shared Function DeviceMode(manufacturer As String, lightEnabled As Boolean) As ModeDevice
        Dim mode As ModeDevice
        If lightEnabled AndAlso [Enum].TryParse(manufacturer, True, mode) Then Return mode
        Return CType(-1, ModeDevice)
    End Function

    ''' <summary>
    ''' The user's keyboard, mouse and pad (the first device entry) in the supported lists: the kit
    ''' each is lit by, the keyboard's LCD when it has one and it is on (in colour on a per-key
    ''' keyboard), their pictures, and the mouse buttons as the user holds the mouse.
    ''' </summary>
    Public Shared Sub SetDevices(user As MseService.mseUserDto, keyboards As MseService.ArrayOfMseSupportedKeyboardDto, mice As MseService.ArrayOfMseSupportedMouseDto,
                                 pads As MseService.ArrayOfMseSupportedPadDto, ByRef keyboard As MseService.mseSupportedKeyboardDto, ByRef modeKeyboard As ModeDevice,
                                 ByRef modeMouse As ModeDevice, ByRef modePad As ModeDevice, ByRef lcd As LogiLcd, ByRef lcdOn As Boolean, ByRef lcdType As LCD_TYPE,
                                 ByRef keyboardImage As Image, ByRef mouseImage As Image, ByRef padImage As Image)
        Dim devices As MseService.mseUserDeviceDto = user.mseUserDevices(0)
        keyboard = keyboards.FirstOrDefault(Function(k) k.Id = devices.IdSupportedKeyboard)
        Dim mouse = mice.FirstOrDefault(Function(m) m.Id = devices.IdSupportedMouse)
        Dim pad = pads.FirstOrDefault(Function(p) p.Id = devices.IdSupportedPad)
        modeKeyboard = DeviceMode(keyboard?.Keyboard_Manufacturer, devices.Keyboard_LightEnabled)
        modeMouse = DeviceMode(mouse?.Mouse_Manufacturer, devices.Mouse_LightEnabled)
        modePad = DeviceMode(pad?.Pad_Manufacturer, devices.Pad_LightEnabled)
        lcd = New LogiLcd
        lcdOn = keyboard IsNot Nothing AndAlso keyboard.isLCD AndAlso devices.Keyboard_LCDEnabled
        If lcdOn AndAlso keyboard.Logitech_DeviceType = LogitechDeviceType.PerKey Then lcdType = LCD_TYPE.COLOR
        Core.Mouse.IsLeftHanded = devices.Mouse_isLeftHandled
        Dim skin As New mse_SkinProvider
        If keyboard IsNot Nothing Then keyboardImage = skin.GetDevice(keyboard.mse_image)
        If mouse IsNot Nothing Then mouseImage = skin.GetDevice(mouse.mse_image)
        If pad IsNot Nothing Then padImage = skin.GetDevice(pad.mse_image)
        skin.Dispose()
    End Sub

    ''' <summary>
    ''' The frame of the user's skin: the game's background, the metal and its shadow, the corners
    ''' and their shadows (the key window and the dialogs take the corners over) and, for a window
    ''' whose dialogs have them, the arrows.
    ''' </summary>
    Public Shared Sub SetSkinImages(window As mse_interface_common_form, background As mse_BackGround, Optional arrows As Boolean = True)
        Dim skin As mse_SkinProvider = SkinOf(window)
        SetImage(window, "_mse_skin_main_BackGround", skin.GetBackGround(background))
        For Each side In Sides
            SetImage(window, "_mse_skin_main_Metal" & side.Key, skin.GetSkinMetal(side.Value))
            SetImage(window, "_mse_skin_main_MetalShadow" & side.Key, skin.GetMetalShadow(side.Value))
        Next
        For Each corner In {(Name:="TopLeft", Corner:=mse_CornerOrientation.TopLeft, Part:="LT", Shadow:=mse_Orientation.Top_Left_CornerShadow),
                            (Name:="TopRight", Corner:=mse_CornerOrientation.TopRight, Part:="RT", Shadow:=mse_Orientation.Top_Right_CornerShadow),
                            (Name:="BottomLeft", Corner:=mse_CornerOrientation.BottomLeft, Part:="LB", Shadow:=mse_Orientation.Bottom_Left_CornerShadow),
                            (Name:="BottomRight", Corner:=mse_CornerOrientation.BottomRight, Part:="RB", Shadow:=mse_Orientation.Bottom_Right_CornerShadow)}
            Dim image As Image = skin.GetSkinCorner(corner.Corner)
            SetImage(window, "_mse_skin_main_" & corner.Part & "Corner", image)
            SetImage(window, "_mse_" & corner.Name & "_Corner", image)
            SetImage(window, "_mse_skin_main_" & corner.Part & "SCorner", skin.GetCornerShadow(corner.Shadow))
        Next
        skin.Dispose()
        If arrows Then SetArrows(window, window)
    End Sub

    ''' <summary>The provider of the window's skin: its custom tile or its preset.</summary>
    Private Shared Function SkinOf(window As mse_interface_common_form) As mse_SkinProvider
        Return If(window.mse_skin_type = mse_Type_Skin.custom, New mse_SkinProvider(window.mse_skin_Custom), New mse_SkinProvider(window.mse_skin_subscription))
    End Function

    ''' <summary>
    ''' The arrows of the window's skin and light colour on target (the window, or a dialog whose
    ''' numeric controls read them from their form).
    ''' </summary>
    Public Shared Sub SetArrows(target As Object, window As mse_interface_common_form)
        Dim skin As mse_SkinProvider = SkinOf(window)
        For Each side In {(Name:="Top", Side:=mse_Orientation.Top), (Name:="Bottom", Side:=mse_Orientation.Bottom),
                          (Name:="Left", Side:=mse_Orientation.Left), (Name:="Right", Side:=mse_Orientation.Right)}
            SetImage(target, "_mse_common_arrow" & side.Name, skin.GetSkinArrow(side.Side))
            SetImage(target, "_mse_common_arrowShadow" & side.Name, skin.GetShadowArrow(side.Side))
            SetImage(target, "_mse_common_arrowLight" & side.Name, skin.GetLightArrow(side.Side, window.mse_light_color))
        Next
        skin.Dispose()
    End Sub

    ''' <summary>The lights and the neon of the skin in one colour, repainted.</summary>
    Public Shared Sub ApplyColor(window As Form, color As Integer)
        Dim skin As New mse_SkinProvider
        SetImage(window, "_mse_skin_main_BackGround_Lights", skin.GetSkin_MainLive_Light(color))
        For Each side In Sides
            SetImage(window, "_mse_skin_main_Light" & side.Key, skin.GetSkin_MainLive_Metal_Light(side.Value, color))
            SetImage(window, "_mse_skin_main_neon" & side.Key, skin.GetSkin_MainLive_Neon(side.Value, color))
        Next
        skin.Dispose()
        window.Invalidate()
    End Sub

    ''' <summary>The LCD while the macro is off: the logo for the screen's kind and empty lines.</summary>
    Public Shared Sub ShowLcdLogo(lcd As LogiLcd, type As LCD_TYPE)
        Dim skin As New mse_SkinProvider
        If type = LCD_TYPE.COLOR Then
            lcd.SetColorBackground(skin.GetLogoLCD(mse_Logo_LCD.COLOR))
            For Each line As COLOR_TEXT_LINE In [Enum].GetValues(GetType(COLOR_TEXT_LINE))
                lcd.SetColorText(line, "", 255, 255, 255)
            Next
        Else
            lcd.SetMonoBackground(skin.GetLogoLCD(mse_Logo_LCD.MONO))
            For Each line As MONO_TEXT_LINE In [Enum].GetValues(GetType(MONO_TEXT_LINE))
                lcd.SetMonoText(line, "")
            Next
        End If
        skin.Dispose()
        lcd.Update()
    End Sub

    ''' <summary>
    ''' Starts the light work of each device on its kit's thread: the keyboard's; the mouse's, and
    ''' the pad's, on the Razer thread when no device before them holds it (the Razer keyboard's
    ''' work goes on to the mouse and the pad, the mouse's to the pad); a Logitech mouse's beside a
    ''' keyboard of another make. Nothing stands for no work.
    ''' </summary>
    Public Shared Sub StartLights(keyboard As ModeDevice, mouse As ModeDevice, pad As ModeDevice, ByRef razer As Threading.Thread, ByRef logitech As Threading.Thread,
                                  razerKeyboard As Threading.ThreadStart, logitechKeyboard As Threading.ThreadStart, razerMouse As Threading.ThreadStart,
                                  logitechMouse As Threading.ThreadStart, razerPad As Threading.ThreadStart)
        If keyboard = ModeDevice.Razer Then
            razer = mse_core_LiveMacros.Restart(razer, razerKeyboard)
        ElseIf keyboard = ModeDevice.Logitech Then
            logitech = mse_core_LiveMacros.Restart(logitech, logitechKeyboard)
        End If
        If mouse = ModeDevice.Razer AndAlso keyboard <> ModeDevice.Razer Then
            razer = mse_core_LiveMacros.Restart(razer, razerMouse)
        ElseIf mouse = ModeDevice.Logitech AndAlso keyboard <> ModeDevice.Logitech AndAlso logitechMouse IsNot Nothing Then
            logitech = mse_core_LiveMacros.Restart(logitech, logitechMouse)
        End If
        If pad = ModeDevice.Razer AndAlso keyboard <> ModeDevice.Razer AndAlso mouse <> ModeDevice.Razer Then
            razer = mse_core_LiveMacros.Restart(razer, razerPad)
        End If
    End Sub

    ''' <summary>The slot LEDs: the active slot's large in the light colour, the others in the off colour.</summary>
    Public Shared Sub ShowSlot(active As Integer, onColor As Color, offColor As Color, ParamArray leds() As mseLabel)
        For i = 1 To leds.Length
            leds(i - 1).GlowColor = If(i = active, onColor, offColor)
            leds(i - 1).Font = New Font(leds(i - 1).Font.Name, If(i = active, 14, 12))
        Next
    End Sub

#Region "Window buttons"

    ''' <summary>
    ''' The pointer over (or off) a label that takes clicks: the hover sound with the macro sounds
    ''' on, and the glow black until the pointer leaves (the colour waits in Tag).
    ''' </summary>
    Public Shared Sub Hover(label As mseLabel, user As MseService.mseUserDto, over As Boolean)
        If over Then
            If user.mseUserSettings(0).Sound_Macro Then Mse_LocalDB.AudioProvider.Sound.PlayResource("hover", False)
            label.Tag = label.GlowColor
            label.GlowColor = Color.Black
        Else
            label.GlowColor = CType(label.Tag, Color)
            label.Tag = Nothing
        End If
    End Sub

    ''' <summary>Minimises the window, with the shutdown sound when the macro sounds are on.</summary>
    Public Shared Sub Minimize(window As Form, user As MseService.mseUserDto)
        window.WindowState = FormWindowState.Minimized
        If user.mseUserSettings(0).Sound_Macro Then Mse_LocalDB.AudioProvider.Sound.PlayResource("LiveShutdownLOW", False)
    End Sub

    ''' <summary>The close button: the user is logged out and the window closes, even when the service fails.</summary>
    Public Shared Sub Logout(window As Form, user As MseService.mseUserDto)
        Dim client As MseService.WebServiceSoapClient = Nothing
        Try
            client = New MseService.WebServiceSoapClient
            client.Logout(user)
            client.Close()
        Catch ex As Exception
            If client IsNot Nothing Then client.Abort()
        Finally
            window.Close()
        End Try
    End Sub

    ''' <summary>
    ''' The game label: the window hides, the controller stops polling, the main window opens on the
    ''' game's configure pages and the window closes.
    ''' </summary>
    Public Shared Sub BackToConfigure(window As Form)
        Dim live As mse_interface_common_form = window
        window.Visible = False
        If live.clientUser.mseUserDevices(0).Controller_isEnabled Then Mse.Net.XInputWrapper.XboxController.StopPolling()
        Dim frm As New mse_Main_1024(live.clientUser)
        frm._configure = True
        frm._configuregame = live.mseGame
        frm.Show()
        window.Close()
    End Sub

#End Region

#Region "Face"

    ''' <summary>A white label with a black shadow, glowing in glowColor, as the live windows' faces have them.</summary>
    Public Shared Function NewLabel(ByVal _name As String, ByVal _text As String, ByVal x As Integer, ByVal y As Integer, ByVal w As Integer, ByVal h As Integer,
                                    ByVal _fontSize As Single, ByVal _glowColor As Color, ByVal _align As ContentAlignment) As mseLabel
        Return New mseLabel With {.Name = _name, .Text = _text, .Location = New Point(x, y), .Size = New Size(w, h),
                                  .Font = New Font("Vermin Vibes", _fontSize), .ForeColor = Color.White, .GlowColor = _glowColor,
                                  .ShadowColor = Color.Black, .ShadowOffset = New Point(4, 4), .TextAlign = _align}
    End Function

    ''' <summary>
    ''' The face of a live window, at the same places for every game: the timer, the logo and the
    ''' window buttons (in the default skin until the window takes the user's), the information labels,
    ''' the tuning button, the LEDs and the slot LEDs. Each goes into the window's member of its name,
    ''' so that the window's Handles apply; one the window does not declare is left out. The game's
    ''' short name heads it; led1 and led2 are the game's own LEDs (beside aim mode, across from the
    ''' turn macro).
    ''' </summary>
    Public Shared Sub BuildFace(window As Form, components As ComponentModel.IContainer, game As String, gameWidth As Integer,
                               led1 As String, letter1 As String, led2 As String, letter2 As String)
        window.SuspendLayout()
        Put(window, "Timer1", New Timer(components) With {.Interval = 50})
        Put(window, "Mse_Main_Logo", New mse_control_Logo With {.clientUserSubscription = 1, .Cursor = Cursors.Hand, .Bounds = New Rectangle(142, 321, 78, 25),
                                                                 .LogoImage = Mse_LocalDB.mse_Logo.Disabled, .Name = "Mse_Main_Logo", .Opacity = 1.0!})
        For Each _button In {(Control:=CObj(New mse_control_CloseButton), Name:="Mse_control_CloseButton1", Bounds:=New Rectangle(250, 33, 30, 30)),
                             (Control:=CObj(New mse_control_MinimizeButton), Name:="Mse_control_MinimizeButton1", Bounds:=New Rectangle(282, 58, 25, 25)),
                             (Control:=CObj(New mse_control_SoundButton), Name:="Mse_control_SoundButton1", Bounds:=New Rectangle(72, 44, 30, 30))}
            With _button.Control
                .Bounds = _button.Bounds
                .Name = _button.Name
                .Cursor = Cursors.Hand
                .mse_light_color = Mse_LocalDB.mse_light_color.Red
                .mse_light_intensity = Mse_LocalDB.mse_light_intensity.Disabled
                .mse_skin_Custom = New Point(0, 0)
                .mse_skin_subscription = Mse_LocalDB.mse_Skin_Subscription.Standard
                .mse_skin_type = Mse_LocalDB.mse_Type_Skin.Classic
                .Opacity = 0.0!
                .PressedButton = True
                .ShadowEnabled = True
                .ShadowIntensity = 3
            End With
            Put(window, _button.Name, _button.Control)
        Next

        Dim left As ContentAlignment = ContentAlignment.MiddleLeft, right As ContentAlignment = ContentAlignment.MiddleRight
        For Each l In {("lbl_smoothlevel", "s10", 209, 132, 25, 10, 8.0!, Color.Black, left), ("lbl_MagSize_value", "25", 107, 202, 25, 10, 8.0!, Color.Black, left),
                       ("lbl_MagSize_text", "Mag Size", 104, 191, 46, 10, 8.0!, Color.Black, left), ("MseLabel1", "mode", 236, 190, 34, 10, 8.0!, Color.Black, left),
                       ("lbl_rpm_value", "900", 212, 143, 46, 10, 8.0!, Color.Black, right), ("lbl_rpm_title", "rpm", 209, 132, 46, 10, 8.0!, Color.Black, right),
                       ("lbl_Key_class", "KeyName", 106, 145, 46, 10, 8.0!, Color.Black, left), ("lbl_Key_name", "KeyName", 186, 212, 73, 10, 8.0!, Color.Black, left),
                       ("lbl_key_title", "Key", 134, 212, 46, 10, 8.0!, Color.Black, right), ("lbl_modemacro", "normal", 129, 104, 105, 10, 6.0!, Color.Black, ContentAlignment.TopLeft),
                       ("lbl_Class_name", "class", 108, 133, 88, 10, 8.0!, Color.Black, left), ("lbl_macro_status", "disabled", 129, 114, 105, 20, 10.0!, Color.DarkRed, ContentAlignment.TopLeft),
                       ("lbl_weapon_name", "weapon name", 106, 227, 151, 36, 10.0!, Color.Firebrick, ContentAlignment.TopCenter),
                       ("lbl_game_short", game, 57 - gameWidth \ 2, 106, gameWidth, 31, 14.0!, Color.RoyalBlue, ContentAlignment.TopCenter)}
            Put(window, l.Item1, NewLabel(l.Item1, l.Item2, l.Item3, l.Item4, l.Item5, l.Item6, l.Item7, l.Item8, l.Item9))
        Next
        ' The LEDs: a letter or a word lit in its glow colour; all but the slot LEDs take clicks.
        For Each l In {("btnTuning", "Tuning", 172, 42, 57, 29, Color.Black), ("aimmode_led", "a", 235, 304, 23, 35, Color.Firebrick), (led1, letter1, 259, 291, 23, 35, Color.Firebrick),
                       ("primary_led", "p", 109, 304, 23, 35, Color.Firebrick), ("sniperassault_led", "s", 80, 291, 23, 35, Color.Firebrick),
                       ("turnmacro_led", "t", 59, 270, 23, 35, Color.Firebrick), (led2, letter2, 280, 270, 23, 35, Color.Firebrick), ("expert_led", "Exp", 280, 222, 46, 29, Color.Black),
                       ("smwi_led", "SMWI", 280, 108, 46, 29, Color.Red), ("ski_led", "SKI", 282, 143, 46, 29, Color.Red), ("rec_led", "Rec", 282, 186, 46, 25, Color.Black),
                       ("ski_1_led", "1", 102, 247, 20, 15, Color.Firebrick), ("ski_2_led", "2", 124, 266, 20, 15, Color.Firebrick), ("ski_3_led", "3", 154, 276, 20, 15, Color.Firebrick),
                       ("ski_4_led", "4", 190, 276, 20, 15, Color.Firebrick), ("ski_5_led", "5", 218, 266, 20, 15, Color.Firebrick), ("ski_6_led", "6", 244, 247, 20, 15, Color.Firebrick)}
            Dim led As mseLabel = NewLabel(l.Item1, l.Item2, l.Item3, l.Item4, l.Item5, l.Item6, 12.0!, l.Item7, If(l.Item1 = "btnTuning", left, ContentAlignment.TopLeft))
            If Not l.Item1 Like "ski_#_led" Then led.Cursor = Cursors.Hand
            Put(window, l.Item1, led)
        Next
        CType(window.Controls("lbl_weapon_name"), mseLabel).Glow = 9
        CType(window.Controls("lbl_weapon_name"), mseLabel).ShadowOffset = New Point(6, 6)
        window.Controls("lbl_game_short").Cursor = Cursors.Hand

        window.AutoScaleDimensions = New SizeF(6.0!, 13.0!)
        window.AutoScaleMode = AutoScaleMode.Font
        window.BackColor = SystemColors.Desktop
        window.BackgroundImageLayout = ImageLayout.None
        window.ClientSize = New Size(360, 360)
        window.FormBorderStyle = FormBorderStyle.None
        window.Name = window.GetType().Name
        window.Text = "Live"
        window.ResumeLayout(False)
    End Sub

    ''' <summary>Puts a part of the face into the window's member of its name, and a control on the window.</summary>
    Private Shared Sub Put(window As Form, name As String, part As Object)
        Dim member As Reflection.PropertyInfo = window.GetType().GetProperty(name, Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Public)
        If member Is Nothing Then Exit Sub
        member.SetValue(window, part, Nothing)
        If TypeOf part Is Control Then window.Controls.Add(part)
    End Sub

#End Region

End Class
