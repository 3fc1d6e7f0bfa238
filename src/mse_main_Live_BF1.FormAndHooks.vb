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
            mse_core_LiveWindow.TakeUserSettings(Me, _macros, Mse_control_CloseButton1, Mse_control_MinimizeButton1, Mse_control_SoundButton1)
            speedRazerAnimation = _macros.KeyDelay
            speedLogitechAnimation = _macros.KeyDelay

            LoadClasses()
            LoadWeapons()
            LoadProfiles()
            LoadKeybinding()
            LoadUserOptions()
            LoadSubMacros()
            LoadMacros()
            LoadSupportedDevices()

            mse_core_LiveWindow.SetDevices(_clientuser, _mseSupportedKeyboards, _mseSupportedMice, _mseSupportedPads, _findkeyb, _modeKeyboard, _modeMouse, _modePad,
                                           mse_core_logitech_LCD, _localActiveLCD, _localLCDTYPE, _mse_skin_keyboard, _mse_skin_mouse, _mse_skin_pad)
            rect_keyb = New Rectangle(38, 138, 40, 40)
            mse_core_LiveWindow.SetSkinImages(Me, Mse_LocalDB.mse_BackGround.MainBackGround)
            ActiveSkiPosition = 1
            OldSkiPosition = 1
            SelectClass(_mseBF1Profiles(0))
            lbl_macro_status.Text = "disabled"
            lbl_modemacro.Text = _modeMacro.ToString()

            _localMouseHook = New Core.MouseHook
            _localKeyboardHook = New GlobalMouseKeyboardLibrary.GlobalKeyboardHook
            If _clientuser.mseUserDevices(0).Controller_isEnabled Then
                _selectedController = New Mse.Net.XInputWrapper.XboxController
                Mse.Net.XInputWrapper.XboxController.StartPolling()
            End If

            InitKeyboardColors()
            If _localActiveLCD Then Lcd_DisableLoadoutKey()
            Timer1.Start()
        Catch ex As Exception
        End Try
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
        mse_core_LiveMacros.WaitLights(tRazer, tLogitech)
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
            mse_core_LiveWindow.ShowSlot(ActiveSkiPosition, commonColor, invertedColor, ski_1_led, ski_2_led, ski_3_led, ski_4_led, ski_5_led, ski_6_led)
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
            mse_core_LiveWindow.StartLights(_modeKeyboard, _modeMouse, _modePad, tRazer, tLogitech, AddressOf LightRazerKeyboardLedPosition, AddressOf LightLogitechKeyboardLedSkiPosition,
                                            AddressOf LightRazerMouseLedPosition, If(_selectedLoadout.Loadout_Primary_Color_ON, New Threading.ThreadStart(AddressOf LightLogitechMouseLedPosition), Nothing),
                                            AddressOf LightRazerPadLedPosition)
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
                MouseButton(Core.Mouse.MouseKeys.Left, True)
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
            ElseIf _selectedprofile.Class_SKI AndAlso _macros.SlotOf(key) > 0 Then
                OldSkiPosition = ActiveSkiPosition
                ActiveSkiPosition = _macros.SlotOf(key)
                CheckActivePosition()
            Else
                _macros.SubMacroKey(key, reviveThread, turnThread, Nothing)
            End If
        Catch ex As Exception
        End Try
    End Sub

    Private Sub _localKeyboardHook_KeyUp(ByVal sender As Object, ByVal e As KeyEventArgs) Handles _localKeyboardHook.KeyUp
        Try
            _keysDown.Remove(e.KeyCode)
            If mse_core_LiveMacros.Trigger(_mseBF1UserOptions, "Keyboard_FireButton", e.KeyCode) Then
                Core.Mouse.ButtonUp(Core.Mouse.MouseKeys.Left, Core.Mouse.OriginEvents.device)
                MouseButton(Core.Mouse.MouseKeys.Left, False)
            ElseIf Active AndAlso _macros.AimKey(e.KeyCode, False) Then
                AimChanged()
            End If
        Catch ex As Exception
        End Try
    End Sub

    Private Sub _localMouseHook_MouseDown(ByVal button As Core.Mouse.MouseKeys) Handles _localMouseHook.MouseDown
        MouseButton(button, True)
    End Sub

    Private Sub _localMouseHook_MouseUp(ByVal button As Core.Mouse.MouseKeys) Handles _localMouseHook.MouseUp
        MouseButton(button, False)
    End Sub

    ''' <summary>
    ''' The fire button (the left one, the right one for the left-handed) runs the recoil
    ''' compensation and, unless it runs on zoom, the auto-spot, the lights returning to the slot's
    ''' when it ends; the other button aims, with the auto-spot on zoom and the quick-scope.
    ''' </summary>
    Private Sub MouseButton(ByVal button As Core.Mouse.MouseKeys, ByVal _down As Boolean)
        Try
            If (button = Core.Mouse.MouseKeys.Left) <> Core.Mouse.IsLeftHanded Then
                isLeftMousePressed = _down
                If Not Active Then Exit Sub
                _macros.Fire(_down, kickbackThread, autoSpotThread, autoReloadThread)
                If Not _down AndAlso _mseBF1UserOptions.LighEffect_ShootTheThrill_Enabled Then CheckLedSkiPosition()
            Else
                isRightMousePressed = _down
                _macros.Aiming = _down
                AimChanged()
            End If
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>Aiming starts the auto-spot that runs on zoom and the sniper-assault quick-scope; ending it stops them.</summary>
    Private Sub AimChanged()
        If Active Then _macros.Aim(autoSpotThread, turnThread)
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
