Imports Mse_LocalDB

''' <summary>
''' The start of the PUBG live window and its running state: the user's PUBG data from the service,
''' the devices and their lights, the global mouse and keyboard hooks and the Xbox controller, the
''' macro threads they start and stop through the shared macro engine, and the LEDs that open the
''' option dialogs.
''' </summary>
Partial Public Class mse_main_Live_PUBG
    Inherits System.Windows.Forms.Form

#Region "Declarations"
    ''' <summary>The global hooks: the wheel and mouse buttons, and the keys pressed in any window.</summary>
    Friend WithEvents _localMouseHook As Core.MouseHook
    Friend WithEvents _localKeyboardHook As GlobalMouseKeyboardLibrary.GlobalKeyboardHook

    ''' <summary>The macro work for the active loadout and the slot in hand; PUBG's slots 1-5 are these keys.</summary>
    Private ReadOnly _macros As New mse_core_LiveMacros With {.SlotKeys = {"Primary_Key", "Secondary_Key", "SideArm_Key", "Knife_Key", "Grenade_Key"}}
    ''' <summary>The keys held down, so that a key's auto-repeat acts once.</summary>
    Private ReadOnly _keysDown As New HashSet(Of Keys)
    Private Const CS_DROPSHADOW As Integer = &H20000
    Private _mse_iniSettings_FileName As String = "Mse_Settings.ini"

    ''' <summary>Milliseconds between two shots of the weapon in hand; the light effect flashes at it.</summary>
    Private _timingBullet As Integer = 100
    Private isLeftMousePressed As Boolean
    Private isRightMousePressed As Boolean
    Private kickbackThread As Threading.Thread
    Private autoReloadThread As Threading.Thread
    Private BunnyHopThread As Threading.Thread
    Private turnThread As Threading.Thread
    ''' <summary>When the wheel last moved a slot.</summary>
    Private NowWhell As Date = Now
    ''' <summary>The LED colour of what is on (the light colour's opposite) and of what is off.</summary>
    Private commonColor As Color = Color.RoyalBlue
    Private invertedColor As Color = Color.Black
    Private drag As Boolean
    Private mousex As Integer
    Private mousey As Integer
    ''' <summary>True while the pointer is over the keyboard picture (rect_keyb), which opens the key window.</summary>
    Private KeybIN As Boolean
    Private rect_keyb As New Rectangle(38, 138, 40, 40)

    ''' <summary>
    ''' Decides which macro control btnTuning_Click builds (normal, bursted, autoburst 1 or 2); it
    ''' is also the mode the kickback macro runs in, switched by the mode keys.
    ''' </summary>
    Public _modeMacro As modeMacro
    Public _msePUBGClasses As MseService.ArrayOfMsePUBGClassDto
    Public _msePUBGWeapons As MseService.ArrayOfMsePUBGWeaponDto
    Public _msePUBGMacros As MseService.ArrayOfMsePUBGMacroDto
    Public _mseSupportedKeyboards As MseService.ArrayOfMseSupportedKeyboardDto
    Public _mseSupportedMice As MseService.ArrayOfMseSupportedMouseDto
    Public _mseSupportedPads As MseService.ArrayOfMseSupportedPadDto
    Public _mseSupportedControllers As MseService.ArrayOfMseSupportedControllerDto

    ''' <summary>The window's skin, drawn by OnPaint; ApplyColor rebuilds the lights and the neon.</summary>
    Public _mse_skin_main_BackGround As Image
    Public _mse_skin_main_BackGround_Lights As Image
    Public _mse_skin_main_MetalT As Image
    Public _mse_skin_main_MetalL As Image
    Public _mse_skin_main_MetalR As Image
    Public _mse_skin_main_MetalShadowT As Image
    Public _mse_skin_main_MetalShadowL As Image
    Public _mse_skin_main_MetalShadowR As Image
    Public _mse_skin_main_LightT As Image
    Public _mse_skin_main_LightL As Image
    Public _mse_skin_main_LightR As Image
    Public _mse_skin_main_neonT As Image
    Public _mse_skin_main_neonL As Image
    Public _mse_skin_main_neonR As Image
    ''' <summary>Panels of the tuning button and the debug area; no skin provides them, so they stay empty.</summary>
    Private _mse_skin_tuning As Image
    Private _mse_skin_debug As Image
    ''' <summary>The pictures of the user's keyboard, mouse and pad, where the service names one.</summary>
    Private _mse_skin_keyboard As Image
    Private _mse_skin_keyboard_shadow As Image
    Private _mse_skin_mouse As Image
    Private _mse_skin_mouse_shadow As Image
    Private _mse_skin_pad As Image
    Private _mse_skin_pad_shadow As Image

    ''' <summary>The corners of the skin and their shadows, handed to the key window and the dialogs.</summary>
    Public _mse_skin_main_LTCorner As Image
    Public _mse_skin_main_RTCorner As Image
    Public _mse_skin_main_LBCorner As Image
    Public _mse_skin_main_RBCorner As Image
    Public _mse_skin_main_LTSCorner As Image
    Public _mse_skin_main_RTSCorner As Image
    Public _mse_skin_main_LBSCorner As Image
    Public _mse_skin_main_RBSCorner As Image
    Public _mse_TopLeft_Corner As Image
    Public _mse_TopRight_Corner As Image
    Public _mse_BottomLeft_Corner As Image
    Public _mse_BottomRight_Corner As Image
    Public _mse_common_arrowTop As Image
    Public _mse_common_arrowBottom As Image
    Public _mse_common_arrowLeft As Image
    Public _mse_common_arrowRight As Image
    Public _mse_common_arrowShadowTop As Image
    Public _mse_common_arrowShadowBottom As Image
    Public _mse_common_arrowShadowLeft As Image
    Public _mse_common_arrowShadowRight As Image
    Public _mse_common_arrowLightTop As Image
    Public _mse_common_arrowLightBottom As Image
    Public _mse_common_arrowLightLeft As Image
    Public _mse_common_arrowLightRight As Image

    ''' <summary>The class picture, scaled into rect_class, and the picture of what is in hand.</summary>
    Private rect_class As New Rectangle(32, 140, 64, 64)
    Private _selectedImageClass As Image
    Private _mse_control_weapon_image As Image
    Private _mse_control_weapon_imageBW As Image
    ''' <summary>Fire-mode pictures; PUBG's weapons name no fire mode, so none is drawn.</summary>
    Private _mse_image_firemode_single As Image
    Private _mse_image_firemode_burst As Image
    Private _mse_image_firemode_auto As Image
    Private _singlePoint As New Point(236, 202)
    Private _burstPoint As New Point(252, 202)
    Private _autoPoint As New Point(268, 202)

    Private _clientuser As MseService.mseUserDto
    Private _msegame As MseService.mseGameDto
    Private _mse_skin_type As mse_Type_Skin
    Private _mse_skin_subscription As mse_Skin_Subscription
    Private _mse_skin_Custom As Point
    Private _mse_light_color As Integer
    Private _mse_light_intensity As Integer
#End Region

#Region "Start"
    Public Sub New(ByVal _clientUser As MseService.mseUserDto)
        InitializeComponent()
        clientUser = _clientUser
        ' Every thread field starts as a thread that never runs, so the pieces can ask IsAlive and
        ' Interrupt before the first light or macro thread exists.
        Dim idle As New Threading.Thread(New Threading.ThreadStart(Sub() Return))
        tRazer = idle : tLogitech = idle : tLogitechLCD = idle
        kickbackThread = idle : autoReloadThread = idle : BunnyHopThread = idle : turnThread = idle
        _local_mse_Keyboard = New mse_Keyboard_Live_PUBG
    End Sub

    ''' <summary>
    ''' Takes the skin from the user's settings, loads the PUBG data and the supported devices from
    ''' the service, shows the first class with its first loadout, lights the devices and the LCD,
    ''' and starts the hooks, the controller and the timer. The macros start disabled.
    ''' </summary>
    Private Sub mse_main_Live_PUBG_Load(sender As Object, e As EventArgs) Handles Me.Load
        Try
            mse_core_LiveWindow.TakeUserSettings(Me, _macros, Mse_control_CloseButton1, Mse_control_MinimizeButton1, Mse_control_SoundButton1)
            speedRazerAnimation = _macros.KeyDelay
            speedLogitechAnimation = _macros.KeyDelay

            LoadClasses()
            LoadWeapons()
            LoadProfiles()
            LoadMacros()
            LoadKeybinding()
            LoadUserOptions()
            LoadSubMacros()
            LoadSupportedDevices()
            _macros.KeyBinding = _msePUBGKeyBinding
            _macros.UserOptions = _msePUBGUserOptions
            _macros.Turn = _msePUBGTurnMacro
            _macros.BunnyHop = _msePUBGBunnyHop

            mse_core_LiveWindow.SetDevices(_clientuser, _mseSupportedKeyboards, _mseSupportedMice, _mseSupportedPads, _findkeyb, _modeKeyboard, _modeMouse, _modePad,
                                           mse_core_logitech_LCD, _localActiveLCD, _localLCDTYPE, _mse_skin_keyboard, _mse_skin_mouse, _mse_skin_pad)
            If _mse_skin_keyboard IsNot Nothing Then rect_keyb.Size = _mse_skin_keyboard.Size
            mse_core_LiveWindow.SetSkinImages(Me, mse_BackGround.MainBackGround)
            Dim Provider As New mse_SkinProvider
            _mse_skin_tuning = Provider.GetBackGround(mse_BackGround.MacroControl)
            _mse_skin_debug = Provider.GetBackGround(mse_BackGround.debug)
            Provider.Dispose()
            ActiveSkiPosition = 1
            OldSkiPosition = 1
            SelectClass(_msePUBGProfiles(0))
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

    ''' <summary>
    ''' The lights and neon of the skin in a colour: the class colour, or the loadout's while the
    ''' macros run.
    ''' </summary>
    Private Sub ApplyColor(ByVal _color As Integer) Implements mse_interface_common_form.ApplyColor
        Try
            mse_core_LiveWindow.ApplyColor(Me, _color)
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>Releases the hooks and the controller and stops the timer and the macros.</summary>
    Private Sub unistallHook()
        Timer1.Stop()
        _localMouseHook = Nothing
        _localKeyboardHook = Nothing
        _selectedController = Nothing
        For Each t As Threading.Thread In {kickbackThread, autoReloadThread, BunnyHopThread, turnThread}
            t.Interrupt()
        Next
    End Sub

    Private Sub mse_main_Live_PUBG_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        unistallHook()
    End Sub
#End Region

#Region "Lights and LCD"
    ''' <summary>
    ''' Lights the devices for the class and loadout: at most one Razer worker (keyboard, else
    ''' mouse, else pad; each hands on to the next device) and the Logitech keyboard's.
    ''' </summary>
    Private Sub InitKeyboardColors()
        Try
            mse_core_LiveWindow.StartLights(_modeKeyboard, _modeMouse, _modePad, tRazer, tLogitech, AddressOf InitLightForRazer_Chroma, AddressOf InitLightForLogitech_RGBxKey,
                                            AddressOf InitLightForMouseRazer, Nothing, AddressOf LightRazerPadDisableLoadoutKey)
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>The LCD while the macros run: class, status and the weapon in hand.</summary>
    Private Sub Lcd_EnableLoadoutKey()
        Lcd_UpdateEnabledLoadout()
    End Sub

    ''' <summary>The LCD while the macros are off: the logo for the screen's kind and empty lines.</summary>
    Private Sub Lcd_DisableLoadoutKey()
        Try
            mse_core_LiveWindow.ShowLcdLogo(mse_core_logitech_LCD, _localLCDTYPE)
        Catch ex As Exception
        End Try
    End Sub
#End Region

#Region "Class, loadout and slot"
    ''' <summary>
    ''' Shows a class: its name, key and picture, its loadouts (the first one in use) and its
    ''' colour; the previous class is kept in _oldProfile for the lights.
    ''' </summary>
    Private Sub SelectClass(ByVal _profile As MseService.msePUBGProfileDto)
        _oldProfile = If(_selectedprofile, _profile)
        _selectedprofile = _profile
        _selectedclass = _msePUBGClasses.First(Function(c) c.Id = _profile.Class_Id)
        _loadoutmacros = _msePUBGMacros.Where(Function(m) m.IdProfile = _profile.Id).ToList()
        _selectedLoadout = _loadoutmacros.FirstOrDefault()
        _oldLoadout = _selectedLoadout
        _macros.Macro = _selectedLoadout
        lbl_Class_name.Text = _selectedclass.Class_Name
        lbl_Key_class.Text = CType(_profile.Class_Key, Keys).ToString()
        Dim skin As New mse_SkinProvider
        _selectedImageClass = skin.GetClassImage(_selectedclass.mse_image, rect_class.Size)
        skin.Dispose()
        ApplyColor(_profile.Class_Color)
        InitColorsLed()
    End Sub

    ''' <summary>A class key: the macros stop, the old class key goes dark and the new one lights.</summary>
    Private Sub ChangeClass(ByVal _profile As MseService.msePUBGProfileDto)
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
    Private Sub ChangeLoadout(ByVal _loadout As MseService.msePUBGMacroDto)
        Dim oneKeyStart As Boolean = _msePUBGUserOptions.Macro_OneKeyStart_Enabled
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
            If _local_mse_Keyboard.Visible Then
                _local_mse_Keyboard._selectedLoadout = _selectedLoadout
                _local_mse_Keyboard.SetLoadoutKey(CType(_selectedLoadout.Loadout_Key, Keys))
            End If
        ElseIf Not oneKeyStart Then
            EnableMacroKey()
        End If
    End Sub

    ''' <summary>
    ''' The slot in hand changed (wheel or slot key): the slot LEDs, what is shown in hand and the
    ''' macros' slot follow, and the device lights move to the slot's key. Knife and grenade stop
    ''' the recoil and reload.
    ''' </summary>
    Private Sub CheckActivePosition()
        Try
            mse_core_LiveWindow.ShowSlot(ActiveSkiPosition, commonColor, invertedColor, ski_1_led, ski_2_led, ski_3_led, ski_4_led, ski_5_led, ski_6_led)
            If ActiveSkiPosition <= 3 Then
                DisplayPrimaryWeapon()
            Else
                kickbackThread.Interrupt()
                autoReloadThread.Interrupt()
                If ActiveSkiPosition = 4 Then DisplayKnives() Else DisplayGrenades()
                Invalidate()
            End If
            CheckLedSkiPosition()
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' The loadout's weapon in slots 1-3 (primary, secondary, side arm: the loadout names one
    ''' weapon), its key and magazine; the macros take the slot's settings and the weapon.
    ''' </summary>
    Private Sub DisplayPrimaryWeapon()
        Try
            Dim slot As Integer = Math.Min(Math.Max(ActiveSkiPosition, 1), 3)
            _selectedweapon = _msePUBGWeapons.FirstOrDefault(Function(w) w.Id = _selectedLoadout.Primary_Id)
            _macros.Weapon = _selectedweapon
            _macros.Slot = CType(slot - 1, mse_submain_Configure_PUBG.Type_Macro_Pubg).ToString() & "_"
            _timingBullet = _macros.ShotTime
            lbl_weapon_name.Text = _selectedweapon.Weapon_Name
            lbl_Key_name.Text = _macros.SlotKey(slot).ToString()
            lbl_MagSize_value.Text = _selectedweapon.MagSize.ToString()
            Dim skin As New mse_SkinProvider
            _mse_control_weapon_image = skin.GetLoadoutImage(_selectedweapon.mse_image, New Size(120, 29))
            skin.Dispose()
            Invalidate()
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' The LEDs lit (commonColor) when what they stand for is on, dark otherwise: SKI and SMWI of
    ''' the class, the sub-macros, sniper assault, one-key start and the aim mode of the slot in
    ''' hand; the slot LEDs show the slot.
    ''' </summary>
    Private Sub InitColorsLed()
        Try
            Dim skin As New mse_SkinProvider
            commonColor = skin.ColorFromHSV(mse_light_color + 180, 1, 1)
            skin.Dispose()
            Dim states As New Dictionary(Of mseLabel, Boolean) From {
                {ski_led, _selectedprofile.Class_SKI}, {smwi_led, _selectedprofile.Class_SMWI},
                {bunnyhop_led, _msePUBGBunnyHop.BunnyHop_isEnabled}, {turnmacro_led, _msePUBGTurnMacro.Turn_isEnabled},
                {sniperassault_led, _msePUBGUserOptions.SniperAssult_isEnabled}, {primary_led, _msePUBGUserOptions.Macro_OneKeyStart_Enabled},
                {aimmode_led, mse_core_LiveMacros.Setting(_selectedLoadout, _macros.Slot & "AimMode_isEnabled")}}
            For Each led In states
                led.Key.GlowColor = If(led.Value, commonColor, invertedColor)
            Next
            CheckActivePosition()
        Catch ex As Exception
        End Try
    End Sub
#End Region

#Region "Input"
    ''' <summary>
    ''' A key pressed anywhere: the keyboard fire button, one-key start, a class key or a loadout
    ''' key; while the macros run also a mode key, the aim key, the bunny-hop and turn keys and
    ''' (with SKI) the slot keys.
    ''' </summary>
    Private Sub _localKeyboardHook_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles _localKeyboardHook.KeyDown
        Try
            Dim key As Keys = e.KeyCode
            If Not _keysDown.Add(key) Then Exit Sub
            Dim _profile As MseService.msePUBGProfileDto = mse_core_LiveMacros.FindByKey(_msePUBGProfiles, "Class_Key", key)
            Dim _loadout As MseService.msePUBGMacroDto = mse_core_LiveMacros.FindByKey(_loadoutmacros, "Loadout_Key", key)
            If mse_core_LiveMacros.Trigger(_msePUBGUserOptions, "Keyboard_FireButton", key) Then
                Core.Mouse.ButtonDown(Core.Mouse.MouseKeys.Left, Core.Mouse.OriginEvents.device)
                MouseButton(Core.Mouse.MouseKeys.Left, True)
            ElseIf mse_core_LiveMacros.Trigger(_msePUBGUserOptions, "Macro_OneKeyStart", key) Then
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
                _macros.SubMacroKey(key, Nothing, turnThread, BunnyHopThread)
            End If
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>The fire key and the aim key let go, and the bunny hop ends with its key.</summary>
    Private Sub _localKeyboardHook_KeyUp(ByVal sender As Object, ByVal e As KeyEventArgs) Handles _localKeyboardHook.KeyUp
        Try
            _keysDown.Remove(e.KeyCode)
            If mse_core_LiveMacros.Trigger(_msePUBGUserOptions, "Keyboard_FireButton", e.KeyCode) Then
                Core.Mouse.ButtonUp(Core.Mouse.MouseKeys.Left, Core.Mouse.OriginEvents.device)
                MouseButton(Core.Mouse.MouseKeys.Left, False)
            ElseIf mse_core_LiveMacros.Trigger(_msePUBGBunnyHop, "BunnyHop", e.KeyCode) Then
                BunnyHopThread.Interrupt()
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
    ''' compensation for a weapon in hand, the lights returning to the slot's when it ends; the
    ''' other button aims, with the sniper-assault quick-scope and the aim LED large.
    ''' </summary>
    Private Sub MouseButton(ByVal button As Core.Mouse.MouseKeys, ByVal _down As Boolean)
        Try
            If (button = Core.Mouse.MouseKeys.Left) <> Core.Mouse.IsLeftHanded Then
                isLeftMousePressed = _down
                If Not Active OrElse ActiveSkiPosition > 3 Then Exit Sub
                _macros.Fire(_down, kickbackThread, Nothing, autoReloadThread)
                If Not _down AndAlso _msePUBGUserOptions.LighEffect_ShootTheThrill_Enabled Then CheckLedSkiPosition()
            Else
                isRightMousePressed = _down
                _macros.Aiming = _down
                AimChanged()
            End If
        Catch ex As Exception
        End Try
    End Sub

    Private Sub AimChanged()
        aimmode_led.Font = New Font(aimmode_led.Font.Name, If(_macros.Aiming, 14, 12))
        If Active Then _macros.Aim(Nothing, turnThread)
    End Sub

    ''' <summary>While the compensation runs the Rec LED is lit and the devices flash with the shots.</summary>
    Private Sub Timer1_Tick(sender As Object, e As EventArgs) Handles Timer1.Tick
        Try
            Dim firing As Boolean = kickbackThread.IsAlive
            rec_led.GlowColor = If(firing, commonColor, invertedColor)
            If firing Then SetColorsEffect2()
        Catch ex As Exception
        End Try
    End Sub
#End Region

#Region "LED clicks"
    Private Sub primary_led_Click(sender As Object, e As EventArgs) Handles primary_led.Click
        _local_anchorTuning_Options = New mse_anchorTuning_Options_PUBG
        ShowTuning(_local_anchorTuning_Options, New mse_control_UserOptions_PUBG With {._localUserOptions = _msePUBGUserOptions})
    End Sub

    ''' <summary>The turn macro, with the aim mode and the sniper assault (quick-scope) of the user options.</summary>
    Private Sub turnmacro_led_Click(sender As Object, e As EventArgs) Handles turnmacro_led.Click, sniperassault_led.Click
        _local_anchorTuning_Options = New mse_anchorTuning_Options_PUBG
        ShowTuning(_local_anchorTuning_Options, New mse_control_AutoTurn_PUBG With {._localTurnMacro = _msePUBGTurnMacro, ._localUserOptions = _msePUBGUserOptions})
    End Sub

    Private Sub bunnyhop_led_Click(sender As Object, e As EventArgs) Handles bunnyhop_led.Click
        _local_anchorTuning_Options = New mse_anchorTuning_Options_PUBG
        ShowTuning(_local_anchorTuning_Options, New mse_control_BunnyHop_PUBG With {._localBunnyHopMacro = _msePUBGBunnyHop})
    End Sub

    ''' <summary>The aim-mode settings of the loadout for the weapon slot in hand.</summary>
    Private Sub aimmode_led_Click(sender As Object, e As EventArgs) Handles aimmode_led.Click
        If ActiveSkiPosition > 3 Then Exit Sub
        _local_anchorTuning = New mse_anchorTuning_PUBG
        ShowTuning(_local_anchorTuning, New mse_control_AimMode_macro_PUBG With {._localMacro = _selectedLoadout,
                   ._typeMacro = CType(ActiveSkiPosition - 1, mse_submain_Configure_PUBG.Type_Macro_Pubg)})
    End Sub

    ''' <summary>Opens a dialog beside the window with a settings control; not while the macros run.</summary>
    Private Sub ShowTuning(ByVal _dialog As mse_anchorTuning_PUBG, ByVal _control As Object)
        Try
            If Not Active Then _dialog.ShowBeside(Me, _control)
            _dialog.Dispose()
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>After an options dialog: the LEDs show the settings again and the loadouts come back from the service.</summary>
    Private Sub _local_anchorTuning_Options_FormClosed(sender As Object, e As FormClosedEventArgs) Handles _local_anchorTuning_Options.FormClosed
        Try
            If _clientuser.mseUserDevices(0).Controller_isEnabled Then Mse.Net.XInputWrapper.XboxController.StartPolling()
            InitColorsLed()
            LoadMacros()
        Catch ex As Exception
        End Try
    End Sub
#End Region

End Class
