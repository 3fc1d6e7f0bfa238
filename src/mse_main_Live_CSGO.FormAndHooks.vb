Imports System.Threading
Imports Mse.Net.XInputWrapper
Imports Mse_LocalDB
Imports DORMELIO.Core

''' <summary>
''' The start of the CSGO live window and its running state: the user's CSGO data from the service,
''' the devices and their lights, the global mouse and keyboard hooks and the Xbox controller, and
''' the macro threads (kickback, auto-reload, turn, bunny-hop) they start and stop through the
''' shared macro engine.
''' </summary>
Partial Public Class mse_main_Live_CSGO
    Inherits System.Windows.Forms.Form
    Implements mse_interface_common_form

#Region "Declarations"

    Friend WithEvents _localMouseHook As MouseHook
    Friend WithEvents _localKeyboardHook As GlobalMouseKeyboardLibrary.GlobalKeyboardHook

    Private _mse_iniSettings_FileName As String = "Mse_Settings.ini"

    ''' <summary>The macro work done for the active loadout and the weapon in hand.</summary>
    Private _macros As New mse_core_LiveMacros

    ''' <summary>Which macro control the tuning button opens; it follows the mode keys.</summary>
    Public _modeMacro As modeMacro
    Public _mseCSGOMacros As MseService.ArrayOfMseCSGOMacroDto
    Public _mseCSGOWeapons As MseService.ArrayOfMseCSGOWeaponDto
    Public _mseSupportedKeyboards As MseService.ArrayOfMseSupportedKeyboardDto
    Public _mseSupportedMice As MseService.ArrayOfMseSupportedMouseDto
    Public _mseSupportedPads As MseService.ArrayOfMseSupportedPadDto
    Public _mseSupportedControllers As MseService.ArrayOfMseSupportedControllerDto

    ''' <summary>The fire and aim buttons (the mouse's, or the keyboard fire key) as the player holds them.</summary>
    Private isLeftMousePressed, isRightMousePressed As Boolean

    ''' <summary>The skin in the layers OnPaint draws; ApplyColor rebuilds the lights and the neon.</summary>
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
    Private _mse_skin_tuning As Image
    Private _mse_skin_debug As Image
    Private _mse_skin_keyboard, _mse_skin_keyboard_shadow As Image
    Private _mse_skin_mouse, _mse_skin_mouse_shadow As Image
    Private _mse_skin_pad, _mse_skin_pad_shadow As Image

    ''' <summary>The class picture, scaled into rect_class, and the weapon in hand with its fire mode.</summary>
    Private rect_class As New Rectangle(238, 152, 32, 32)
    Private _selectedImageClass As Image
    Private _mse_control_weapon_image, _mse_control_weapon_imageBW As Image
    Private _mse_image_firemode_single, _mse_image_firemode_burst, _mse_image_firemode_auto As Image
    Private _singlePoint As New Point(236, 202)
    Private _burstPoint As New Point(252, 202)
    Private _autoPoint As New Point(268, 202)

#End Region

#Region "Start"

    Public Sub New(ByVal _clientUser As MseService.mseUserDto)
        InitializeComponent()
        clientUser = _clientUser
    End Sub

    ''' <summary>
    ''' Takes the skin from the user's settings, loads the CSGO data and the supported devices from
    ''' the service, shows the first class with its first loadout, lights the devices and the LCD,
    ''' and starts the hooks, the controller and the timer.
    ''' </summary>
    Private Sub mse_main_Live_CSGO_Load(sender As Object, e As EventArgs) Handles Me.Load
        Try
            mse_core_LiveWindow.TakeUserSettings(Me, _macros, Mse_control_CloseButton1, Mse_control_MinimizeButton1, Mse_control_SoundButton1)
            speedRazerAnimation = _macros.KeyDelay
            speedLogitechAnimation = _macros.KeyDelay

            ' The pieces ask IsAlive and Interrupt on every thread field before the first light or
            ' macro thread exists, so each starts as a thread that never runs.
            Dim _idle As New Thread(AddressOf DisplayPrimaryWeapon)
            tRazer = _idle : tLogitech = _idle : tLogitechLCD = _idle
            BunnyHopThread = _idle : turnThread = _idle : autoReloadThread = _idle : kickbackThread = _idle

            LoadClasses()
            LoadWeapons()
            LoadProfiles()
            LoadMacros()
            LoadKeybinding()
            LoadUserOptions()
            LoadSubMacros()
            LoadSupportedDevices()
            _macros.KeyBinding = _mseCSGOKeyBinding
            _macros.UserOptions = _mseCSGOUserOptions
            _macros.BunnyHop = _mseCSGOBunnyHop
            _macros.Turn = _mseCSGOTurnMacro

            mse_core_LiveWindow.SetDevices(_clientuser, _mseSupportedKeyboards, _mseSupportedMice, _mseSupportedPads, _findkeyb, _modeKeyboard, _modeMouse, _modePad,
                                           mse_core_logitech_LCD, _localActiveLCD, _localLCDTYPE, _mse_skin_keyboard, _mse_skin_mouse, _mse_skin_pad)
            If _mse_skin_keyboard IsNot Nothing Then rect_keyb = New Rectangle(New Point(38, 138), _mse_skin_keyboard.Size)
            mse_core_LiveWindow.SetSkinImages(Me, mse_BackGround.BackGround_CSGO)
            Dim Provider As New mse_SkinProvider
            _mse_skin_tuning = Provider.GetBackGround(mse_BackGround.MacroControl)
            _mse_skin_debug = Provider.GetBackGround(mse_BackGround.debug)
            Provider.Dispose()
            ApplyColor(mse_light_color)
            ActiveSkiPosition = 1
            SelectProfile(_mseCSGOProfiles(0))

            _local_mse_Keyboard = New mse_Keyboard_Live_CSGO
            _localMouseHook = New MouseHook
            _localKeyboardHook = New GlobalMouseKeyboardLibrary.GlobalKeyboardHook
            If _clientuser.mseUserDevices(0).Controller_isEnabled Then
                _selectedController = New XboxController
                XboxController.StartPolling()
            End If

            InitKeyboardColors()
            If _localActiveLCD Then Lcd_DisableLoadoutKey()
            Timer1.Start()
        Catch ex As Exception
        End Try
    End Sub

#End Region

#Region "Class, loadout and weapon"

    ''' <summary>
    ''' Makes a profile's class the active one, with its loadouts and the first of them, and shows
    ''' them.
    ''' </summary>
    Private Sub SelectProfile(ByVal _profile As MseService.mseCSGOProfileDto)
        _selectedprofile = _profile
        _selectedclass = _mseCSGOClasses.First(Function(c) c.Id = _profile.Class_Id)
        _loadoutmacros = _mseCSGOMacros.Where(Function(m) m.IdProfile = _profile.Id).ToList
        _selectedLoadout = _loadoutmacros.First

        lbl_Class_name.Text = _selectedclass.Class_Name
        lbl_Key_class.Text = CType(_profile.Class_Key, Keys).ToString
        Dim Provider As New mse_SkinProvider
        _selectedImageClass = Provider.GetClassImage(_selectedclass.mse_image, rect_class.Size)
        Provider.Dispose()
        InitColorsLed()
    End Sub

    ''' <summary>
    ''' A class key: the macro stops, the old class key goes back to its colour and the new one
    ''' lights, with the new class's first loadout.
    ''' </summary>
    Private Sub ChangeClass(ByVal _profile As MseService.mseCSGOProfileDto)
        If Active Then DisableMacroKey()
        _oldProfile = _selectedprofile
        SelectProfile(_profile)
        mse_core_LiveMacros.WaitLights(tRazer, tLogitech)
        DisableClassKey(_oldProfile)
        enableClassKey(_selectedprofile)
        If _modeKeyboard = ModeDevice.Logitech Then LightThreadEnableClassKey()
    End Sub

    ''' <summary>
    ''' A loadout key: the macro starts with that loadout; while it runs, the key of another loadout
    ''' moves it there and the key of the running one stops it.
    ''' </summary>
    Private Sub ChangeLoadout(ByVal _loadout As MseService.mseCSGOMacroDto)
        If Not Active Then
            _selectedLoadout = _loadout
            EnableMacroKey()
        ElseIf _loadout Is _selectedLoadout Then
            DisableMacroKey()
        Else
            _oldLoadout = _selectedLoadout
            _selectedLoadout = _loadout
            DisableLoadoutKey()
            EnableLoadoutKey()
            DisplayPrimaryWeapon()
            If _local_mse_Keyboard.Visible Then
                _local_mse_Keyboard._selectedLoadout = _selectedLoadout
                _local_mse_Keyboard.SetLoadoutKey(CType(_selectedLoadout.Loadout_Key, Keys))
            End If
        End If
    End Sub

    ''' <summary>
    ''' Shows what the active slot holds: for slots 1 and 2 the loadout's primary weapon or the
    ''' class's secondary one with its rate, magazine and fire mode; slots 3 and 4 the gadgets, 5 a
    ''' grenade and 6 a knife. The macro threads take the loadout, slot and weapon from here.
    ''' </summary>
    Private Sub DisplayPrimaryWeapon()
        Try
            _mse_image_firemode_single = Nothing
            _mse_image_firemode_burst = Nothing
            _mse_image_firemode_auto = Nothing
            If ActiveSkiPosition <= 2 Then
                Dim Provider As New mse_SkinProvider
                If ActiveSkiPosition = 1 Then
                    _selectedweapon = _mseCSGOWeapons.FirstOrDefault(Function(w) w.Id = _selectedLoadout.Primary_Id)
                    lbl_MagSize_value.Text = _selectedLoadout.Primary_MagSize
                    lbl_smoothlevel.Text = "s" & _selectedLoadout.Primary_Autoburst1_SmoothLevel
                Else
                    _selectedweapon = _mseCSGOWeapons.FirstOrDefault(Function(w) w.IdClass = _selectedclass.Id And Not w.isPrimary)
                    lbl_MagSize_value.Text = _selectedLoadout.Secondary_MagSize
                    lbl_smoothlevel.Text = "s" & _selectedLoadout.Secondary_Autoburst1_SmoothLevel
                End If
                lbl_weapon_name.Text = _selectedweapon.Weapon_Name
                lbl_Key_name.Text = _macros.SlotKey(ActiveSkiPosition).ToString
                lbl_rpm_value.Text = _selectedweapon.FireRate
                MseLabel1.Text = _selectedweapon.FireMode
                _mse_control_weapon_image = Provider.GetLoadoutImage(_selectedweapon.mse_image, New Size(120, 29))
                Dim _firemode As Image = Provider.GetBackGround(mse_BackGround.BackSelection)
                Select Case _selectedweapon.FireMode
                    Case "single" : _mse_image_firemode_single = _firemode
                    Case "burst" : _mse_image_firemode_burst = _firemode
                    Case Else : _mse_image_firemode_auto = _firemode
                End Select
                Provider.Dispose()
            ElseIf ActiveSkiPosition = 5 Then
                DisplayGrenades()
            ElseIf ActiveSkiPosition = 6 Then
                DisplayKnives()
            Else
                lbl_weapon_name.Text = If(ActiveSkiPosition = 3, "Gadget One", "Gadget Two")
                lbl_Key_name.Text = _macros.SlotKey(ActiveSkiPosition).ToString
                _mse_control_weapon_image = Nothing
            End If

            _macros.Macro = _selectedLoadout
            _macros.Slot = If(ActiveSkiPosition = 2, "Secondary_", "Primary_")
            _macros.Weapon = _selectedweapon
            _timingBullet = _macros.ShotTime
            Timer1.Interval = _timingBullet
            Invalidate()
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' After the slot changed (wheel, slot key): the slot LEDs, the weapon shown and the lights of
    ''' the slot keys. Away from the two weapons, the recoil and reload threads stop.
    ''' </summary>
    Private Sub CheckActivePosition()
        Try
            mse_core_LiveWindow.ShowSlot(ActiveSkiPosition, commonColor, invertedColor, ski_1_led, ski_2_led, ski_3_led, ski_4_led, ski_5_led, ski_6_led)
            If ActiveSkiPosition > 2 Then
                kickbackThread.Interrupt()
                autoReloadThread.Interrupt()
            End If
            DisplayPrimaryWeapon()
            CheckLedSkiPosition()
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' The LEDs in the light colour (commonColor) when their macro or setting is on, in its opposite
    ''' (invertedColor) when it is off; the macro mode; then the slot LEDs.
    ''' </summary>
    Private Sub InitColorsLed()
        Try
            Dim Provider As New mse_SkinProvider
            commonColor = Provider.ColorFromHSV(mse_light_color + 180, 1, 1)
            invertedColor = Provider.ColorFromHSV(mse_light_color, 1, 1)
            Provider.Dispose()

            Dim _aimMode As Boolean = If(ActiveSkiPosition = 2, _selectedLoadout.Secondary_AimMode_isEnabled, _selectedLoadout.Primary_AimMode_isEnabled)
            Dim _leds() As mseLabel = {turnmacro_led, bunnyhop_led, sniperassault_led, primary_led, aimmode_led, ski_led, smwi_led}
            Dim _states() As Boolean = {_mseCSGOTurnMacro.Turn_isEnabled, _mseCSGOBunnyHop.BunnyHop_isEnabled, _mseCSGOUserOptions.SniperAssult_isEnabled,
                                        _mseCSGOUserOptions.Macro_OneKeyStart_Enabled, _aimMode, _selectedprofile.Class_SKI, _selectedprofile.Class_SMWI}
            For i = 0 To _leds.Length - 1
                _leds(i).GlowColor = If(_states(i), commonColor, invertedColor)
            Next
            lbl_modemacro.Text = _modeMacro.ToString
            CheckActivePosition()
        Catch ex As Exception
        End Try
    End Sub

#End Region

#Region "Input"

    ''' <summary>
    ''' Keys pressed anywhere: a class key changes the class, a loadout key starts, moves or stops
    ''' the macro, the one-key start turns it on and off; while it runs, the mode, aim, slot, fire,
    ''' turn and bunny-hop keys do their work.
    ''' </summary>
    Private Sub _localKeyboardHook_KeyDown(sender As Object, e As KeyEventArgs) Handles _localKeyboardHook.KeyDown
        Try
            Dim _profile As MseService.mseCSGOProfileDto = mse_core_LiveMacros.FindByKey(_mseCSGOProfiles, "Class_Key", e.KeyCode)
            Dim _loadout As MseService.mseCSGOMacroDto = mse_core_LiveMacros.FindByKey(_loadoutmacros, "Loadout_Key", e.KeyCode)
            If _profile IsNot Nothing Then
                If _profile IsNot _selectedprofile Then ChangeClass(_profile)
            ElseIf _loadout IsNot Nothing Then
                ChangeLoadout(_loadout)
            ElseIf mse_core_LiveMacros.Trigger(_mseCSGOUserOptions, "Macro_OneKeyStart", e.KeyCode) Then
                If Active Then DisableMacroKey() Else EnableMacroKey()
            ElseIf Active Then
                If _macros.SwitchMode(e.KeyCode) Then
                    _modeMacro = _macros.Mode
                    lbl_modemacro.Text = _modeMacro.ToString
                ElseIf _macros.AimKey(e.KeyCode, True) Then
                    AimChanged()
                ElseIf _selectedprofile.Class_SKI And _macros.SlotOf(e.KeyCode) > 0 Then
                    OldSkiPosition = ActiveSkiPosition
                    ActiveSkiPosition = _macros.SlotOf(e.KeyCode)
                    CheckActivePosition()
                ElseIf mse_core_LiveMacros.Trigger(_mseCSGOUserOptions, "Keyboard_FireButton", e.KeyCode) Then
                    FireButton(True)
                Else
                    _macros.SubMacroKey(e.KeyCode, Nothing, turnThread, BunnyHopThread)
                End If
            End If
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>The aim key, the keyboard fire key and the bunny-hop key let go.</summary>
    Private Sub _localKeyboardHook_KeyUp(sender As Object, e As KeyEventArgs) Handles _localKeyboardHook.KeyUp
        Try
            If Not Active Then Exit Sub
            If _macros.AimKey(e.KeyCode, False) Then
                AimChanged()
            ElseIf mse_core_LiveMacros.Trigger(_mseCSGOUserOptions, "Keyboard_FireButton", e.KeyCode) Then
                FireButton(False)
            ElseIf mse_core_LiveMacros.Trigger(_mseCSGOBunnyHop, "BunnyHop", e.KeyCode) Then
                BunnyHopThread.Interrupt()
            End If
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>The mouse's fire and aim buttons (swapped for a left-handed player).</summary>
    Private Sub _localMouseHook_MouseButton(ByVal button As Mouse.MouseKeys, ByVal _down As Boolean)
        If (button = Mouse.MouseKeys.Left) <> Mouse.IsLeftHanded Then FireButton(_down) Else AimButton(_down)
    End Sub

    Private Sub _localMouseHook_MouseDown(button As Mouse.MouseKeys) Handles _localMouseHook.MouseDown
        _localMouseHook_MouseButton(button, True)
    End Sub

    Private Sub _localMouseHook_MouseUp(button As Mouse.MouseKeys) Handles _localMouseHook.MouseUp
        _localMouseHook_MouseButton(button, False)
    End Sub

    ''' <summary>
    ''' The fire button went down or up. Down, with a weapon in hand and the macro on: the recoil
    ''' thread. Up: it stops, and the reload follows when the shots fired call for it.
    ''' </summary>
    Public Sub FireButton(ByVal _down As Boolean)
        Try
            isLeftMousePressed = _down
            If Active And ActiveSkiPosition <= 2 Then _macros.Fire(_down, kickbackThread, Nothing, autoReloadThread)
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>The aim button went down or up.</summary>
    Public Sub AimButton(ByVal _down As Boolean)
        Try
            isRightMousePressed = _down
            _macros.Aiming = _down
            AimChanged()
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>Aiming started or ended: the aim LED, and the quick-scope shot of the sniper assault.</summary>
    Private Sub AimChanged()
        aimmode_led.Font = New Font(aimmode_led.Font.Name, If(_macros.Aiming, 14.0F, 12.0F))
        If Active Then _macros.Aim(Nothing, turnThread)
    End Sub

    ''' <summary>Releases the global hooks: their events no longer reach this window.</summary>
    Private Sub unistallHook()
        Try
            _localMouseHook = Nothing
            _localKeyboardHook = Nothing
            Timer1.Stop()
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' While the fire button is held with the macro on, the lights flash at the weapon's rate
    ''' ("shoot the thrill", when the user has it on).
    ''' </summary>
    Private Sub Timer1_Tick(sender As Object, e As EventArgs) Handles Timer1.Tick
        Try
            If Active And isLeftMousePressed Then SetColorsEffect2()
        Catch ex As Exception
        End Try
    End Sub

#End Region

End Class
