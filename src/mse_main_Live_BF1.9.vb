''' <summary>
''' The start of the live window and its running state: the user's BF1 data from the service, the
''' devices and their lights, the global mouse and keyboard hooks and the Xbox controller, and the
''' macro threads they start and stop through the shared macro engine.
''' </summary>
Partial Public Class mse_main_Live_BF1
    Inherits System.Windows.Forms.Form

    ''' <summary>The global hooks: the wheel and mouse buttons, and the keys pressed in any window.</summary>
    Friend WithEvents _localMouseHook As Core.MouseHook
    Friend WithEvents _localKeyboardHook As GlobalMouseKeyboardLibrary.GlobalKeyboardHook

    ''' <summary>The macro work for the active loadout and the weapon in hand.</summary>
    Private ReadOnly _macros As New mse_core_LiveMacros
    ''' <summary>The keys held down, so that a key's auto-repeat acts once.</summary>
    Private ReadOnly _keysDown As New HashSet(Of Keys)
    Private _mse_iniSettings_FileName As String = "Mse_Settings.ini"

    ''' <summary>A device without a lighting kit, or with its lights off: no Razer or Logitech work runs for it.</summary>
    Private Const NoLights As ModeDevice = CType(-1, ModeDevice)

#Region "Start"
    Public Sub New(ByVal _clientUser As MseService.mseUserDto)
        InitializeComponent()
        clientUser = _clientUser
        ' Every thread field starts as a thread that never runs, so the pieces can ask IsAlive and
        ' Interrupt before the first light or macro thread exists.
        Dim idle As New Threading.Thread(AddressOf MousethreadEscapeUP)
        tRazer = idle : tLogitech = idle : tLogitechLCD = idle : tMouseUpEscape = idle
        autoSpotThread = idle : reviveThread = idle : turnThread = idle : autoReloadThread = idle : kickbackThread = idle
        _local_mse_Keyboard = New mse_Keyboard_Live_BF1
    End Sub

    ''' <summary>
    ''' Takes the skin from the user's settings, loads the BF1 data and the supported devices from
    ''' the service, shows the first class with its first loadout, lights the devices and the LCD,
    ''' and starts the hooks, the controller and the timer. The macros start disabled.
    ''' </summary>
    Private Sub mse_main_Live_BF1_Load(sender As Object, e As EventArgs) Handles Me.Load
        Try
            Dim xy() As String
            With clientUser.mseUserSettings(0)
                mse_skin_type = .Skin_Type
                mse_skin_subscription = .Skin_Subscription
                xy = .Skin_Custom.Split(","c)
                mse_skin_Custom = New Point(CInt(xy(0)), CInt(xy(1)))
                mse_light_color = .Skin_LightColor
                speedRazerAnimation = .Common_Keyb_Delay
                speedLogitechAnimation = .Common_Keyb_Delay
                _macros.KeyDelay = .Common_Keyb_Delay
                Mse_control_SoundButton1.PressedButton = .Sound_Macro
            End With
            For Each button As Object In New Control() {Mse_control_CloseButton1, Mse_control_MinimizeButton1, Mse_control_SoundButton1}
                button.mse_skin_type = mse_skin_type
                button.mse_skin_subscription = mse_skin_subscription
                button.mse_skin_Custom = mse_skin_Custom
                button.mse_light_color = mse_light_color
            Next

            LoadClasses()
            LoadWeapons()
            LoadProfiles()
            LoadKeybinding()
            LoadUserOptions()
            LoadSubMacros()
            LoadMacros()
            LoadSupportedDevices()

            SetDevices()
            SetSkinImages()
            ActiveSkiPosition = 1
            OldSkiPosition = 1
            SelectClass(_mseBF1Profiles(0))
            lbl_macro_status.Text = "disabled"
            lbl_modemacro.Text = _modeMacro.ToString()

            _localMouseHook = New Core.MouseHook
            _localKeyboardHook = New GlobalMouseKeyboardLibrary.GlobalKeyboardHook
            If _clientuser.mseUserDevices(0).Controller_isEnabled Then _selectedController = New Mse.Net.XInputWrapper.XboxController

            InitKeyboardColors()
            If _localActiveLCD Then Lcd_DisableLoadoutKey()
            Timer1.Start()
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' The user's keyboard, mouse and pad (the first device entry) against the supported lists: a
    ''' Razer or Logitech one with its lights on is lit through its kit; the mouse buttons are as the
    ''' user holds the mouse. A keyboard with a screen, with the screen on, gets the LCD (colour on a
    ''' per-key keyboard, else mono); a click on the keyboard's picture opens the key window.
    ''' </summary>
    Private Sub SetDevices()
        Dim devices As MseService.mseUserDeviceDto = _clientuser.mseUserDevices(0)
        _findkeyb = _mseSupportedKeyboards.FirstOrDefault(Function(k) k.Id = devices.IdSupportedKeyboard)
        Dim mouse = _mseSupportedMice.FirstOrDefault(Function(m) m.Id = devices.IdSupportedMouse)
        Dim pad = _mseSupportedPads.FirstOrDefault(Function(p) p.Id = devices.IdSupportedPad)
        _modeKeyboard = DeviceMode(devices.Keyboard_LightEnabled, _findkeyb?.Keyboard_Manufacturer)
        _modeMouse = DeviceMode(devices.Mouse_LightEnabled, mouse?.Mouse_Manufacturer)
        _modePad = DeviceMode(devices.Pad_LightEnabled, pad?.Pad_Manufacturer)
        Core.Mouse.IsLeftHanded = devices.Mouse_isLeftHandled
        If devices.Keyboard_LCDEnabled AndAlso _findkeyb IsNot Nothing AndAlso _findkeyb.isLCD Then
            mse_core_logitech_LCD = New LogiLcd
            If _findkeyb.Logitech_DeviceType = 4 Then _localLCDTYPE = LCD_TYPE.COLOR
            _localActiveLCD = True
        End If
        rect_keyb = New Rectangle(38, 138, 40, 40)
        Dim skin As New Mse_LocalDB.mse_SkinProvider
        If _findkeyb IsNot Nothing Then _mse_skin_keyboard = skin.GetDevice(_findkeyb.mse_image)
        If mouse IsNot Nothing Then _mse_skin_mouse = skin.GetDevice(mouse.mse_image)
        If pad IsNot Nothing Then _mse_skin_pad = skin.GetDevice(pad.mse_image)
        skin.Dispose()
    End Sub

    Private Shared Function DeviceMode(ByVal _lightEnabled As Boolean, ByVal _manufacturer As String) As ModeDevice
        If _lightEnabled AndAlso _manufacturer = "Razer" Then Return ModeDevice.Razer
        If _lightEnabled AndAlso _manufacturer = "Logitech" Then Return ModeDevice.Logitech
        Return NoLights
    End Function

    ''' <summary>
    ''' The frame of the user's skin: background, metal and its shadows, corners (also for the
    ''' dialogs and the key window) and arrows; the lights follow the class colour (ApplyColor).
    ''' </summary>
    Private Sub SetSkinImages()
        Dim skin As Mse_LocalDB.mse_SkinProvider
        If mse_skin_type = Mse_LocalDB.mse_Type_Skin.custom Then
            skin = New Mse_LocalDB.mse_SkinProvider(mse_skin_Custom)
        Else
            skin = New Mse_LocalDB.mse_SkinProvider(mse_skin_subscription)
        End If
        With skin
            _mse_skin_main_BackGround = .GetBackGround(Mse_LocalDB.mse_BackGround.MainBackGround)
            _mse_skin_main_MetalT = .GetSkinMetal(Mse_LocalDB.mse_Orientation.Top)
            _mse_skin_main_MetalL = .GetSkinMetal(Mse_LocalDB.mse_Orientation.Left)
            _mse_skin_main_MetalR = .GetSkinMetal(Mse_LocalDB.mse_Orientation.Right)
            _mse_skin_main_MetalShadowT = .GetMetalShadow(Mse_LocalDB.mse_Orientation.Top)
            _mse_skin_main_MetalShadowL = .GetMetalShadow(Mse_LocalDB.mse_Orientation.Left)
            _mse_skin_main_MetalShadowR = .GetMetalShadow(Mse_LocalDB.mse_Orientation.Right)
            _mse_skin_main_LTCorner = .GetSkinCorner(Mse_LocalDB.mse_CornerOrientation.TopLeft)
            _mse_skin_main_RTCorner = .GetSkinCorner(Mse_LocalDB.mse_CornerOrientation.TopRight)
            _mse_skin_main_LBCorner = .GetSkinCorner(Mse_LocalDB.mse_CornerOrientation.BottomLeft)
            _mse_skin_main_RBCorner = .GetSkinCorner(Mse_LocalDB.mse_CornerOrientation.BottomRight)
            _mse_skin_main_LTSCorner = .GetCornerShadow(Mse_LocalDB.mse_Orientation.Top_Left_CornerShadow)
            _mse_skin_main_RTSCorner = .GetCornerShadow(Mse_LocalDB.mse_Orientation.Top_Right_CornerShadow)
            _mse_skin_main_LBSCorner = .GetCornerShadow(Mse_LocalDB.mse_Orientation.Bottom_Left_CornerShadow)
            _mse_skin_main_RBSCorner = .GetCornerShadow(Mse_LocalDB.mse_Orientation.Bottom_Right_CornerShadow)
            _mse_common_arrowTop = .GetSkinArrow(Mse_LocalDB.mse_Orientation.Top)
            _mse_common_arrowBottom = .GetSkinArrow(Mse_LocalDB.mse_Orientation.Bottom)
            _mse_common_arrowLeft = .GetSkinArrow(Mse_LocalDB.mse_Orientation.Left)
            _mse_common_arrowRight = .GetSkinArrow(Mse_LocalDB.mse_Orientation.Right)
            _mse_common_arrowShadowTop = .GetShadowArrow(Mse_LocalDB.mse_Orientation.Top)
            _mse_common_arrowShadowBottom = .GetShadowArrow(Mse_LocalDB.mse_Orientation.Bottom)
            _mse_common_arrowShadowLeft = .GetShadowArrow(Mse_LocalDB.mse_Orientation.Left)
            _mse_common_arrowShadowRight = .GetShadowArrow(Mse_LocalDB.mse_Orientation.Right)
            _mse_common_arrowLightTop = .GetLightArrow(Mse_LocalDB.mse_Orientation.Top, mse_light_color)
            _mse_common_arrowLightBottom = .GetLightArrow(Mse_LocalDB.mse_Orientation.Bottom, mse_light_color)
            _mse_common_arrowLightLeft = .GetLightArrow(Mse_LocalDB.mse_Orientation.Left, mse_light_color)
            _mse_common_arrowLightRight = .GetLightArrow(Mse_LocalDB.mse_Orientation.Right, mse_light_color)
            .Dispose()
        End With
        _mse_TopLeft_Corner = _mse_skin_main_LTCorner
        _mse_TopRight_Corner = _mse_skin_main_RTCorner
        _mse_BottomLeft_Corner = _mse_skin_main_LBCorner
        _mse_BottomRight_Corner = _mse_skin_main_RBCorner
    End Sub

    ''' <summary>Releases the hooks and the controller and stops the timer and the macros.</summary>
    Private Sub unistallHook()
        Timer1.Stop()
        _localMouseHook = Nothing
        _localKeyboardHook = Nothing
        _selectedController = Nothing
        For Each t As Threading.Thread In {kickbackThread, autoSpotThread, reviveThread, turnThread, autoReloadThread}
            t.Interrupt()
        Next
    End Sub

    Private Sub mse_main_Live_BF1_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        unistallHook()
    End Sub
#End Region

#Region "Class, loadout and slot"
    ''' <summary>
    ''' Shows a class: its name, key and picture, its loadouts (the first one in use) and its
    ''' colour; the previous class is kept in _oldProfile for the lights.
    ''' </summary>
    Private Sub SelectClass(ByVal _profile As MseService.mseBF1ProfileDto)
        _oldProfile = If(_selectedprofile, _profile)
        _selectedprofile = _profile
        _selectedclass = _mseBF1Classes.First(Function(c) c.Id = _profile.Class_Id)
        _loadoutmacros = _mseBF1Macros.Where(Function(m) m.IdProfile = _profile.Id).ToList()
        _selectedLoadout = _loadoutmacros.FirstOrDefault()
        _oldLoadout = _selectedLoadout
        _macros.Macro = _selectedLoadout
        lbl_Class_name.Text = _selectedclass.Class_Name
        lbl_Key_class.Text = CType(_profile.Class_Key, Keys).ToString()
        Dim skin As New Mse_LocalDB.mse_SkinProvider
        _selectedImageClass = skin.GetClassImage(_selectedclass.mse_image, rect_class.Size)
        skin.Dispose()
        ApplyColor(_profile.Class_Color)
        InitColorsLed()
    End Sub

    ''' <summary>A class key: the macros stop, the old class key goes dark and the new one lights.</summary>
    Private Sub ChangeClass(ByVal _profile As MseService.mseBF1ProfileDto)
        If Active Then DisableMacroKey()
        SelectClass(_profile)
        DisableClassKey(_oldProfile)
        enableClassKey(_selectedprofile)
        If _modeKeyboard = ModeDevice.Logitech Then LightThreadEnableClassKey()
        If _localActiveLCD Then Lcd_DisableLoadoutKey()
    End Sub

    ''' <summary>
    ''' A loadout key of the class: the loadout's key lights instead of the previous one's. Without
    ''' one-key start the loadout key also starts the macros, and stops them when it is the key of
    ''' the loadout running.
    ''' </summary>
    Private Sub ChangeLoadout(ByVal _loadout As MseService.mseBF1MacroDto)
        Dim oneKeyStart As Boolean = _mseBF1UserOptions.Macro_OneKeyStart_Enabled
        If Active AndAlso Not oneKeyStart AndAlso _loadout Is _selectedLoadout Then
            DisableMacroKey()
            Exit Sub
        End If
        _oldLoadout = _selectedLoadout
        _selectedLoadout = _loadout
        _macros.Macro = _loadout
        InitColorsLed()
        If Active Then
            DisableLoadoutKey()
            EnableLoadoutKey()
            InitSkiPosition()
            DisplayPrimaryWeapon()
        ElseIf Not oneKeyStart Then
            EnableMacroKey()
        End If
    End Sub

    ''' <summary>
    ''' The slot in hand changed (wheel or slot key): the slot LEDs, the weapon shown and the
    ''' macros' weapon follow, and the device lights move to the slot's key.
    ''' </summary>
    Private Sub CheckActivePosition()
        Try
            Dim position As Integer = 1
            For Each ski As mseLabel In New mseLabel() {ski_1_led, ski_2_led, ski_3_led, ski_4_led, ski_5_led, ski_6_led}
                ski.GlowColor = If(position = ActiveSkiPosition, commonColor, invertedColor)
                ski.Font = New Font(ski.Font.Name, If(position = ActiveSkiPosition, 14, 12), FontStyle.Regular)
                position += 1
            Next
            If ActiveSkiPosition = 1 Then
                DisplayPrimaryWeapon()
            Else
                Dim names() As String = {"Secondary", "Gadget One", "Gadget Two", "Grenade", "Knife"}
                _selectedweapon = Nothing
                _macros.Weapon = Nothing
                _macros.Slot = "Secondary_"
                lbl_rpm_value.Text = "-"
                lbl_MagSize_value.Text = If(ActiveSkiPosition = 2, _selectedLoadout.Secondary_MagSize.ToString(), "-")
                ShowWeapon(names(ActiveSkiPosition - 2), _macros.SlotKey(ActiveSkiPosition), "mse_bf1_" & names(ActiveSkiPosition - 2).Replace(" ", "").ToLower(), "")
            End If
            CheckLedSkiPosition()
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>The loadout's primary weapon, its key, rate and magazine; the macros take it as the weapon in hand.</summary>
    Private Sub DisplayPrimaryWeapon()
        Try
            _selectedweapon = _mseBF1Weapons.FirstOrDefault(Function(w) w.Id = _selectedLoadout.Primary_Id)
            _macros.Weapon = _selectedweapon
            _macros.Slot = "Primary_"
            _timingBullet = _macros.ShotTime
            lbl_rpm_value.Text = _selectedweapon.FireRate.ToString()
            lbl_MagSize_value.Text = _selectedLoadout.Primary_MagSize.ToString()
            ShowWeapon(_selectedweapon.Weapon_Name, _mseBF1KeyBinding.Primary_Key, _selectedweapon.mse_image, _selectedweapon.FireMode)
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>The name, key and picture of what is in hand, and the picture of its fire mode.</summary>
    Private Sub ShowWeapon(ByVal _name As String, ByVal _key As Keys, ByVal _image As String, ByVal _fireMode As String)
        lbl_weapon_name.Text = _name
        lbl_Key_name.Text = _key.ToString()
        Dim skin As New Mse_LocalDB.mse_SkinProvider
        _mse_control_weapon_image = skin.GetLoadoutImage(_image, New Size(120, 29))
        Dim fireImage = Function(mode As String) If(_fireMode = mode, skin.GetLoadoutImage("mse_firemode_" & mode.ToLower(), New Size(14, 8)), Nothing)
        _mse_image_firemode_single = fireImage("Semi")
        _mse_image_firemode_burst = fireImage("Burst")
        _mse_image_firemode_auto = fireImage("Auto")
        skin.Dispose()
        Invalidate()
    End Sub

    ''' <summary>
    ''' The LEDs in the light colour when what they stand for is on, dark otherwise: SKI and SMWI
    ''' of the class, the sub-macros, sniper assault, one-key start and the aim mode of the weapon
    ''' in hand; the slot LEDs show the slot.
    ''' </summary>
    Private Sub InitColorsLed()
        Try
            Dim skin As New Mse_LocalDB.mse_SkinProvider
            commonColor = skin.ColorFromHSV(mse_light_color + 180, 1, 1)
            invertedColor = Color.Black
            skin.Dispose()
            Dim lit = Function(_on As Boolean) If(_on, commonColor, invertedColor)
            ski_led.GlowColor = lit(_selectedprofile.Class_SKI)
            smwi_led.GlowColor = lit(_selectedprofile.Class_SMWI)
            autospot_led.GlowColor = lit(_mseBF1AutoSpotMacro.Autospot_isEnabled)
            revive_led.GlowColor = lit(_mseBF1ReviveMacro.Revive_isEnabled)
            turnmacro_led.GlowColor = lit(_mseBF1TurnMacro.Turn_isEnabled)
            sniperassault_led.GlowColor = lit(_mseBF1UserOptions.SniperAssult_isEnabled)
            primary_led.GlowColor = lit(_mseBF1UserOptions.Macro_OneKeyStart_Enabled)
            aimmode_led.GlowColor = lit(mse_core_LiveMacros.Setting(_selectedLoadout, _macros.Slot & "AimMode_isEnabled"))
            CheckActivePosition()
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>Moves the device lights to the slot in hand, one Razer worker and one Logitech worker at a time.</summary>
    Private Sub CheckLedSkiPosition()
        Try
            If _modeKeyboard = ModeDevice.Razer Then
                tRazer = mse_core_LiveMacros.Restart(tRazer, AddressOf LightRazerKeyboardLedPosition)
            ElseIf _modeKeyboard = ModeDevice.Logitech Then
                tLogitech = mse_core_LiveMacros.Restart(tLogitech, AddressOf LightLogitechKeyboardLedSkiPosition)
            End If
            If _modeMouse = ModeDevice.Razer AndAlso _modeKeyboard <> ModeDevice.Razer Then
                tRazer = mse_core_LiveMacros.Restart(tRazer, AddressOf LightRazerMouseLedPosition)
            ElseIf _modeMouse = ModeDevice.Logitech AndAlso _modeKeyboard <> ModeDevice.Logitech AndAlso _selectedLoadout.Loadout_Primary_Color_ON Then
                tLogitech = mse_core_LiveMacros.Restart(tLogitech, AddressOf LightLogitechMouseLedPosition)
            End If
            If _modePad = ModeDevice.Razer AndAlso _modeKeyboard <> ModeDevice.Razer AndAlso _modeMouse <> ModeDevice.Razer Then
                tRazer = mse_core_LiveMacros.Restart(tRazer, AddressOf LightRazerPadLedPosition)
            End If
        Catch ex As Exception
        End Try
    End Sub
#End Region

#Region "Input"
    ''' <summary>
    ''' A key pressed anywhere: the keyboard fire button, one-key start, a class key or a loadout
    ''' key; while the macros run also a mode key, the aim key, the revive and turn keys and (with
    ''' SKI) the slot keys.
    ''' </summary>
    Private Sub _localKeyboardHook_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles _localKeyboardHook.KeyDown
        Try
            Dim key As Keys = e.KeyCode
            If Not _keysDown.Add(key) Then Exit Sub
            Dim _profile As MseService.mseBF1ProfileDto = mse_core_LiveMacros.FindByKey(_mseBF1Profiles, "Class_Key", key)
            Dim _loadout As MseService.mseBF1MacroDto = mse_core_LiveMacros.FindByKey(_loadoutmacros, "Loadout_Key", key)
            If mse_core_LiveMacros.Trigger(_mseBF1UserOptions, "Keyboard_FireButton", key) Then
                Core.Mouse.ButtonDown(Core.Mouse.MouseKeys.Left, Core.Mouse.OriginEvents.device)
                _localMouseHook_MouseDown(Core.Mouse.MouseKeys.Left)
            ElseIf mse_core_LiveMacros.Trigger(_mseBF1UserOptions, "Macro_OneKeyStart", key) Then
                If Active Then DisableMacroKey() Else EnableMacroKey()
            ElseIf _profile IsNot Nothing Then
                If _profile IsNot _selectedprofile Then ChangeClass(_profile)
            ElseIf _loadout IsNot Nothing Then
                ChangeLoadout(_loadout)
            ElseIf Not Active Then
                Exit Sub
            ElseIf _macros.SwitchMode(key) Then
                _modeMacro = _macros.Mode
                lbl_modemacro.Text = _modeMacro.ToString()
            ElseIf _macros.AimKey(key, True) Then
                AimChanged()
            ElseIf mse_core_LiveMacros.Trigger(_mseBF1ReviveMacro, "Revive", key) Then
                reviveThread = mse_core_LiveMacros.Restart(reviveThread, AddressOf _macros.ReviveMacro)
            ElseIf mse_core_LiveMacros.Trigger(_mseBF1TurnMacro, "Turn", key) Then
                turnThread = mse_core_LiveMacros.Restart(turnThread, AddressOf _macros.TurnMacro)
            ElseIf _selectedprofile.Class_SKI AndAlso _macros.SlotOf(key) > 0 Then
                OldSkiPosition = ActiveSkiPosition
                ActiveSkiPosition = _macros.SlotOf(key)
                CheckActivePosition()
            End If
        Catch ex As Exception
        End Try
    End Sub

    Private Sub _localKeyboardHook_KeyUp(ByVal sender As Object, ByVal e As KeyEventArgs) Handles _localKeyboardHook.KeyUp
        Try
            _keysDown.Remove(e.KeyCode)
            If mse_core_LiveMacros.Trigger(_mseBF1UserOptions, "Keyboard_FireButton", e.KeyCode) Then
                Core.Mouse.ButtonUp(Core.Mouse.MouseKeys.Left, Core.Mouse.OriginEvents.device)
                _localMouseHook_MouseUp(Core.Mouse.MouseKeys.Left)
            ElseIf Active AndAlso _macros.AimKey(e.KeyCode, False) Then
                AimChanged()
            End If
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' The fire button (the left one, the right one for the left-handed) starts the recoil
    ''' compensation and, unless it runs on zoom, the auto-spot; the other button aims.
    ''' </summary>
    Private Sub _localMouseHook_MouseDown(ByVal button As Core.Mouse.MouseKeys) Handles _localMouseHook.MouseDown
        Try
            If (button = Core.Mouse.MouseKeys.Left) <> Core.Mouse.IsLeftHanded Then
                isLeftMousePressed = True
                If Not Active Then Exit Sub
                autoReloadThread.Interrupt()
                kickbackThread = mse_core_LiveMacros.Restart(kickbackThread, AddressOf _macros.Kickback)
                If _mseBF1AutoSpotMacro.Autospot_isEnabled AndAlso Not _macros.SpotOnZoom Then
                    autoSpotThread = mse_core_LiveMacros.Restart(autoSpotThread, AddressOf _macros.AutoSpotMacro)
                End If
            Else
                isRightMousePressed = True
                _macros.Aiming = True
                AimChanged()
            End If
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Letting the fire button go stops the compensation (the lights return to the slot's) and
    ''' starts the reload when enough shots went out.
    ''' </summary>
    Private Sub _localMouseHook_MouseUp(ByVal button As Core.Mouse.MouseKeys) Handles _localMouseHook.MouseUp
        Try
            If (button = Core.Mouse.MouseKeys.Left) <> Core.Mouse.IsLeftHanded Then
                isLeftMousePressed = False
                kickbackThread.Interrupt()
                If Not _macros.SpotOnZoom Then autoSpotThread.Interrupt()
                If Not Active Then Exit Sub
                If _mseBF1UserOptions.LighEffect_ShootTheThrill_Enabled Then CheckLedSkiPosition()
                If _macros.ReloadDue Then autoReloadThread = mse_core_LiveMacros.Restart(autoReloadThread, AddressOf _macros.AutoReload)
            Else
                isRightMousePressed = False
                _macros.Aiming = False
                AimChanged()
            End If
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>Aiming starts the auto-spot that runs on zoom and the sniper-assault quick-scope; ending it stops them.</summary>
    Private Sub AimChanged()
        If Not Active Then Exit Sub
        Dim spot As Boolean = _mseBF1AutoSpotMacro.Autospot_isEnabled AndAlso _macros.SpotOnZoom
        If _macros.Aiming Then
            If spot Then autoSpotThread = mse_core_LiveMacros.Restart(autoSpotThread, AddressOf _macros.AutoSpotMacro)
            If _mseBF1UserOptions.SniperAssult_isEnabled Then turnThread = mse_core_LiveMacros.Restart(turnThread, AddressOf _macros.QuickScope)
        Else
            If spot Then autoSpotThread.Interrupt()
            If _mseBF1UserOptions.SniperAssult_isEnabled Then turnThread.Interrupt()
        End If
    End Sub

    ''' <summary>
    ''' The wheel cut a revive short while a button was down: after the mouse delay the buttons
    ''' go up, so the next weapon does not fire or aim by itself.
    ''' </summary>
    Private Sub MousethreadEscapeUP()
        Try
            Threading.Thread.Sleep(_clientuser.mseUserSettings(0).Common_Mouse_Delay)
            If isLeftMousePressed Then Core.Mouse.ButtonUp(Core.Mouse.MouseKeys.Left, Core.Mouse.OriginEvents.device)
            If isRightMousePressed Then Core.Mouse.ButtonUp(Core.Mouse.MouseKeys.Right, Core.Mouse.OriginEvents.device)
            isLeftMousePressed = False
            isRightMousePressed = False
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>While the compensation runs the Rec LED is lit and the devices flash with the shots.</summary>
    Private Sub Timer1_Tick(sender As Object, e As EventArgs) Handles Timer1.Tick
        Try
            Dim firing As Boolean = kickbackThread.IsAlive
            rec_led.GlowColor = If(firing, commonColor, invertedColor)
            If firing Then SetColorsEffect()
        Catch ex As Exception
        End Try
    End Sub
#End Region

End Class
