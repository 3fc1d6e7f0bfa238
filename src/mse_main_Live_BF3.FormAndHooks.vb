''' <summary>
''' The start of the live window and what it runs: the user's BF3 data and devices, the class,
''' loadout and weapon shown, the global keyboard and mouse hooks and the controller, and the macro
''' threads they start and stop through the shared macro engine.
''' </summary>
Partial Public Class mse_main_Live_BF3
    Inherits System.Windows.Forms.Form
    Implements mse_interface_common_form

    Friend WithEvents _localMouseHook As Core.MouseHook
    Friend WithEvents _localKeyboardHook As GlobalMouseKeyboardLibrary.GlobalKeyboardHook

    ''' <summary>
    ''' The macro work (recoil, reload, spot, revive, turn, quick-scope) for the active loadout and
    ''' the slot in hand.
    ''' </summary>
    Private _macros As New mse_core_LiveMacros

    Private ReadOnly _slotNames() As String = {"Gadget One", "Gadget Two", "Grenade", "Knife"}

#Region "Start"

    Public Sub New(ByVal user As MseService.mseUserDto)
        InitializeComponent()
        Me._clientuser = user
        Me.clientUser = user
    End Sub

    ''' <summary>
    ''' Takes the skin and delays from the user's settings, loads the BF3 data and the supported
    ''' devices, shows the favourite loadout (or the first class's first one), starts the hooks and
    ''' the controller, lights the devices and the LCD and starts the Rec LED's timer.
    ''' </summary>
    Private Sub mse_main_Live_BF3_Load(sender As Object, e As EventArgs) Handles Me.Load
        Try
            mse_core_LiveWindow.TakeUserSettings(Me, _macros, Mse_control_SoundButton1)
            speedRazerAnimation = _macros.KeyDelay
            speedLogitechAnimation = _macros.KeyDelay

            ' Until a light or macro runs, each thread field holds one thread never started, so
            ' the pieces can ask IsAlive and Interrupt.
            Dim _idle As New Threading.Thread(AddressOf MousethreadEscapeUP)
            tRazer = _idle : tLogitech = _idle : tLogitechLCD = _idle : tMouseUpEscape = _idle
            autoSpotThread = _idle : reviveThread = _idle : turnThread = _idle : autoReloadThread = _idle : kickbackThread = _idle

            LoadClasses()
            LoadWeapons()
            LoadProfiles()
            LoadMacros()
            LoadKeybinding()
            LoadUserOptions()
            LoadSubMacros()
            LoadSupportedDevices()
            mse_core_LiveWindow.SetDevices(_clientuser, _mseSupportedKeyboards, _mseSupportedMice, _mseSupportedPads, _findkeyb, _modeKeyboard, _modeMouse, _modePad,
                                           mse_core_logitech_LCD, _localActiveLCD, _localLCDTYPE, _mse_skin_keyboard, _mse_skin_mouse, _mse_skin_pad)
            mse_core_LiveWindow.SetSkinImages(Me, mse_BackGround.BackGround_Main)
            Dim _logos As New mse_SkinProvider
            _mse_skin_tuning = _logos.GetLogo(mse_Logo.MSE)
            _mse_skin_debug = _logos.GetLogo(mse_Logo.mse_Logo_40)
            _logos.Dispose()
            rect_class = New Rectangle(232, 154, 40, 32)
            ApplyColor(mse_light_color)

            ActiveSkiPosition = 1
            Dim _favorite As MseService.mseBF3MacroDto = _mseBF3Macros.FirstOrDefault(Function(m) m.Id = _mseBF3UserOptions.Loadout_FavoriteMacro_Id)
            If _favorite Is Nothing Then
                SelectProfile(_mseBF3Profiles(0), Nothing)
            Else
                SelectProfile(_mseBF3Profiles.First(Function(p) p.Id = _favorite.IdProfile), _favorite)
            End If

            _localMouseHook = New Core.MouseHook
            _localKeyboardHook = New GlobalMouseKeyboardLibrary.GlobalKeyboardHook
            If _clientuser.mseUserDevices(0).Controller_isEnabled Then
                _selectedController = New Mse.Net.XInputWrapper.XboxController
                Mse.Net.XInputWrapper.XboxController.StartPolling()
            End If

            lbl_macro_status.Text = "disabled"
            lbl_macro_status.GlowColor = Color.DarkRed
            InitKeyboardColors()
            If _localActiveLCD Then
                Lcd_DisableLoadoutKey()
            End If
            Timer1.Start()
        Catch ex As Exception

        End Try
    End Sub

#End Region

#Region "Class, loadout and slot"

    ''' <summary>
    ''' Makes a profile's class the active one, with its loadouts and the given loadout (the first
    ''' one when Nothing), and shows them.
    ''' </summary>
    Private Sub SelectProfile(ByVal _profile As MseService.mseBF3ProfileDto, ByVal _loadout As MseService.mseBF3MacroDto)
        _selectedprofile = _profile
        _selectedclass = _mseBF3Classes.First(Function(c) c.Id = _profile.Class_Id)
        _loadoutmacros = _mseBF3Macros.Where(Function(m) m.IdProfile = _profile.Id).ToList
        _selectedLoadout = If(_loadout, _loadoutmacros.First)
        lbl_Class_name.Text = _selectedclass.Class_Name
        lbl_Key_class.Text = CType(_profile.Class_Key, Keys).ToString
        Dim _provider As New mse_SkinProvider
        _selectedImageClass = _provider.GetClassImage(_selectedclass.mse_image, rect_class.Size)
        _provider.Dispose()
        InitColorsLed()
    End Sub

    ''' <summary>
    ''' A class key: the macro stops, the old class key dims and the new one lights (on a Logitech
    ''' keyboard once the old one is done), with the new class's first loadout.
    ''' </summary>
    Private Sub ChangeClass(ByVal _profile As MseService.mseBF3ProfileDto)
        If Active Then DisableMacroKey()
        _oldProfile = _selectedprofile
        SelectProfile(_profile, Nothing)
        WaitLights()
        DisableClassKey(_oldProfile)
        enableClassKey(_selectedprofile)
        If _modeKeyboard = ModeDevice.Logitech Then
            WaitLights()
            tLogitech = mse_core_LiveMacros.Restart(tLogitech, AddressOf LightThreadEnableClassKey)
        End If
    End Sub

    ''' <summary>
    ''' A loadout key of the active class: it starts the macro with that loadout; while the macro
    ''' runs, another loadout's key moves it there and the running loadout's key stops it.
    ''' </summary>
    Private Sub ChangeLoadout(ByVal _loadout As MseService.mseBF3MacroDto)
        If Not Active Then
            _selectedLoadout = _loadout
            EnableMacroKey()
        ElseIf _loadout Is _selectedLoadout Then
            DisableMacroKey()
        Else
            _oldLoadout = _selectedLoadout
            _selectedLoadout = _loadout
            DisableLoadoutKey()
            WaitLights()
            EnableLoadoutKey()
            DisplayPrimaryWeapon()
            ShowLoadoutKey()
        End If
    End Sub

    ''' <summary>
    ''' Waits for the light threads, so that the next one does not cut them short.
    ''' </summary>
    Private Sub WaitLights()
        mse_core_LiveMacros.WaitLights(tRazer, tLogitech)
    End Sub

    Private Sub ShowLoadoutKey()
        If _local_mse_Keyboard IsNot Nothing AndAlso _local_mse_Keyboard.Visible Then
            _local_mse_Keyboard._selectedLoadout = _selectedLoadout
            _local_mse_Keyboard.SetLoadoutKey(CType(_selectedLoadout.Loadout_Key, Keys))
        End If
    End Sub

    ''' <summary>
    ''' Shows what the active slot holds: in slots 1 and 2 the loadout's weapon, with the slot's
    ''' magazine, smoothing and the rate the macros fire at; in slots 3 to 6 the gadget, grenade or
    ''' knife. The macro threads take the loadout, slot and weapon from here.
    ''' </summary>
    Private Sub DisplayPrimaryWeapon()
        Try
            _selectedweapon = _mseBF3Weapons.FirstOrDefault(Function(w) w.Id = _selectedLoadout.Primary_Id)
            _macros.Macro = _selectedLoadout
            _macros.Slot = If(ActiveSkiPosition = 2, "Secondary_", "Primary_")
            _macros.Weapon = _selectedweapon
            _timingBullet = _macros.ShotTime
            lbl_Key_name.Text = _macros.SlotKey(ActiveSkiPosition).ToString
            lbl_modemacro.Text = _modeMacro.ToString
            If ActiveSkiPosition > 2 Then
                lbl_weapon_name.Text = _slotNames(ActiveSkiPosition - 3)
                _mse_control_weapon_image = Nothing
                If ActiveSkiPosition = 6 Then DisplayKnives()
            Else
                lbl_weapon_name.Text = _selectedweapon.Weapon_Name
                lbl_MagSize_value.Text = mse_core_LiveMacros.Setting(_selectedLoadout, _macros.Slot & "MagSize")
                lbl_smoothlevel.Text = "s" & mse_core_LiveMacros.Setting(_selectedLoadout, _macros.Slot & "Autoburst1_SmoothLevel")
                lbl_rpm_value.Text = 60000 \ _timingBullet
                Dim _provider As New mse_SkinProvider
                _mse_control_weapon_image = _provider.GetLoadoutImage(_selectedweapon.mse_image, New Size(120, 29))
                _provider.Dispose()
            End If
            Me.Invalidate()
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' After the slot changed (wheel, slot key, macro start): the slot LEDs, the weapon shown, the
    ''' lights of the slot keys. Away from the weapons, the recoil and reload threads stop.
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
    ''' Lights the slot keys for the active slot (a Logitech mouse only for a loadout with its
    ''' colour on).
    ''' </summary>
    Private Sub CheckLedSkiPosition()
        StartLights(AddressOf LightRazerKeyboardLedPosition, AddressOf LightLogitechKeyboardLedSkiPosition, AddressOf LightRazerMouseLedPosition,
                    If(_selectedLoadout.Loadout_Primary_Color_ON, New Threading.ThreadStart(AddressOf LightLogitechMouseLedPosition), Nothing), AddressOf LightRazerPadLedPosition)
    End Sub

    ''' <summary>
    ''' The LEDs in the light colour when their macro or setting is on, in its opposite when off;
    ''' the macro threads take the settings as they now stand.
    ''' </summary>
    Private Sub InitColorsLed()
        Try
            Dim _provider As New mse_SkinProvider
            commonColor = _provider.ColorFromHSV(mse_light_color + 180, 1, 1)
            invertedColor = _provider.ColorFromHSV(mse_light_color, 1, 1)
            _provider.Dispose()

            _macros.KeyBinding = _mseBF3KeyBinding
            _macros.UserOptions = _mseBF3UserOptions
            _macros.AutoSpot = _mseBF3AutoSpotMacro
            _macros.Revive = _mseBF3ReviveMacro
            _macros.Turn = _mseBF3TurnMacro

            Dim _on As New Dictionary(Of mseLabel, Boolean) From {
                {turnmacro_led, _mseBF3TurnMacro.Turn_isEnabled}, {revive_led, _mseBF3ReviveMacro.Revive_isEnabled},
                {autospot_led, _mseBF3AutoSpotMacro.Autospot_isEnabled}, {sniperassault_led, _mseBF3UserOptions.SniperAssult_isEnabled},
                {primary_led, _mseBF3UserOptions.Macro_GetPrimary}, {aimmode_led, mse_core_LiveMacros.Setting(_selectedLoadout, _macros.Slot & "AimMode_isEnabled")},
                {ski_led, _selectedprofile.Class_SKI}, {smwi_led, _selectedprofile.Class_SMWI}, {expert_led, False}}
            For Each _led In _on
                _led.Key.GlowColor = If(_led.Value, commonColor, invertedColor)
            Next
            CheckActivePosition()
        Catch ex As Exception

        End Try
    End Sub

#End Region

#Region "Macro on and off"

    ''' <summary>
    ''' The macro starts on the selected loadout: the loadout colours, its key lit, slot 1, the
    ''' primary (or secondary) weapon taken in the game when the user wants it.
    ''' </summary>
    Private Sub EnableMacroKey()
        Try
            StopMacros()
            Core.Keyboard._originEvents = Core.Keyboard.OriginEvents.device
            Core.Mouse._originEvents = Core.Mouse.OriginEvents.device
            ApplyColor(_selectedLoadout.Loadout_Primary_Color)
            lbl_macro_status.Text = "enabled"
            lbl_macro_status.GlowColor = Color.RoyalBlue
            Active = True
            EnableLoadoutKey()
            WaitLights()
            OldSkiPosition = ActiveSkiPosition
            ActiveSkiPosition = If(_mseBF3UserOptions.Macro_GetSecondary And Not _mseBF3UserOptions.Macro_GetPrimary, 2, 1)
            CheckActivePosition()
            If clientUser.mseUserSettings(0).Sound_Macro Then AudioProvider.Sound.PlayResource("LiveStartLOW", False)
            If _mseBF3UserOptions.Macro_GetPrimary Or _mseBF3UserOptions.Macro_GetSecondary Then
                Core.Keyboard.KeyPress(_macros.SlotKey(ActiveSkiPosition), 100, Core.Keyboard.OriginEvents.device)
            End If
            ShowLoadoutKey()
        Catch ex As Exception

        End Try
    End Sub

    Private Sub DisableMacroKey()
        Try
            StopMacros()
            ApplyColor(_selectedprofile.Class_Color)
            lbl_macro_status.Text = "disabled"
            lbl_macro_status.GlowColor = Color.DarkRed
            Active = False
            If clientUser.mseUserSettings(0).Sound_Macro Then AudioProvider.Sound.PlayResource("LiveShutdownLOW", False)
            _oldLoadout = _selectedLoadout
            DisableLoadoutKey()
        Catch ex As Exception

        End Try
    End Sub

    Private Sub StopMacros()
        autoReloadThread.Interrupt()
        kickbackThread.Interrupt()
        reviveThread.Interrupt()
        turnThread.Interrupt()
        autoSpotThread.Interrupt()
    End Sub

#End Region

#Region "Input"

    ''' <summary>
    ''' Keys pressed anywhere: a class key changes the class, a loadout key starts, moves or stops
    ''' the macro, the one-key start turns it on (in the mode the user chose for it) and off; while
    ''' it runs, the mode, aim, slot, fire, revive and turn keys do their work.
    ''' </summary>
    Private Sub _localKeyboardHook_KeyDown(sender As Object, e As KeyEventArgs) Handles _localKeyboardHook.KeyDown
        Try
            Dim _profile As MseService.mseBF3ProfileDto = mse_core_LiveMacros.FindByKey(_mseBF3Profiles, "Class_Key", e.KeyCode)
            Dim _loadout As MseService.mseBF3MacroDto = mse_core_LiveMacros.FindByKey(_loadoutmacros, "Loadout_Key", e.KeyCode)
            If _profile IsNot Nothing Then
                If _profile IsNot _selectedprofile Then ChangeClass(_profile)
            ElseIf _loadout IsNot Nothing Then
                ChangeLoadout(_loadout)
            ElseIf mse_core_LiveMacros.Trigger(_mseBF3UserOptions, "Macro_OneKeyStart", e.KeyCode) Then
                If Active Then
                    DisableMacroKey()
                Else
                    If _mseBF3UserOptions.Macro_OneKeyNormal Then
                        SetMode(modeMacro.normal)
                    ElseIf _mseBF3UserOptions.Macro_OneKeyAutoburst Then
                        SetMode(modeMacro.autoburst1)
                    End If
                    EnableMacroKey()
                End If
            ElseIf Active Then
                If _macros.SwitchMode(e.KeyCode) Then
                    SetMode(_macros.Mode)
                ElseIf _macros.AimKey(e.KeyCode, True) Then
                    AimChanged()
                ElseIf _selectedprofile.Class_SKI And _macros.SlotOf(e.KeyCode) > 0 Then
                    OldSkiPosition = ActiveSkiPosition
                    ActiveSkiPosition = _macros.SlotOf(e.KeyCode)
                    CheckActivePosition()
                ElseIf mse_core_LiveMacros.Trigger(_mseBF3UserOptions, "Keyboard_FireButton", e.KeyCode) Then
                    FireButton(True)
                Else
                    _macros.SubMacroKey(e.KeyCode, reviveThread, turnThread, Nothing)
                End If
            End If
        Catch ex As Exception

        End Try
    End Sub

    Private Sub _localKeyboardHook_KeyUp(sender As Object, e As KeyEventArgs) Handles _localKeyboardHook.KeyUp
        Try
            If Not Active Then Exit Sub
            If _macros.AimKey(e.KeyCode, False) Then
                AimChanged()
            ElseIf mse_core_LiveMacros.Trigger(_mseBF3UserOptions, "Keyboard_FireButton", e.KeyCode) Then
                FireButton(False)
            End If
        Catch ex As Exception

        End Try
    End Sub

    Private Sub SetMode(ByVal _mode As modeMacro)
        _modeMacro = _mode
        _macros.Mode = _mode
        lbl_modemacro.Text = _mode.ToString
    End Sub

    ''' <summary>
    ''' The fire button (the mouse's, or the user's keyboard fire key) went down or up. Down, with a
    ''' weapon in hand: the recoil thread, and the spot thread when spotting goes with firing. Up:
    ''' both stop, and the reload follows when the shots fired call for it.
    ''' </summary>
    Private Sub FireButton(ByVal _down As Boolean)
        isLeftMousePressed = _down
        If Active And ActiveSkiPosition <= 2 Then _macros.Fire(_down, kickbackThread, autoSpotThread, autoReloadThread)
    End Sub

    ''' <summary>
    ''' Aiming started or ended (the aim button or the aim key): the aim LED, the spot thread when
    ''' spotting goes with aiming, and the quick-scope shot of the sniper assault.
    ''' </summary>
    Private Sub AimChanged()
        isRightMousePressed = _macros.Aiming
        aimmode_led.Font = New Font(aimmode_led.Font.Name, If(_macros.Aiming, 14, 12))
        If Active Then _macros.Aim(autoSpotThread, turnThread)
    End Sub

    ''' <summary>
    ''' The mouse's primary button fires, its secondary one aims (swapped for a left-handed mouse).
    ''' </summary>
    Private Sub _localMouseHook_MouseDown(ByVal button As Core.Mouse.MouseKeys) Handles _localMouseHook.MouseDown
        MouseButton(button, True)
    End Sub

    Private Sub _localMouseHook_MouseUp(ByVal button As Core.Mouse.MouseKeys) Handles _localMouseHook.MouseUp
        MouseButton(button, False)
    End Sub

    Private Sub MouseButton(ByVal button As Core.Mouse.MouseKeys, ByVal _down As Boolean)
        Try
            If (button = Core.Mouse.MouseKeys.Left) <> Core.Mouse.IsLeftHanded Then
                FireButton(_down)
            Else
                _macros.Aiming = _down
                AimChanged()
            End If
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' The Rec LED is lit while the recoil compensation runs.
    ''' </summary>
    Private Sub Timer1_Tick(sender As Object, e As EventArgs) Handles Timer1.Tick
        rec_led.GlowColor = If(kickbackThread.IsAlive, commonColor, invertedColor)
    End Sub

    ''' <summary>
    ''' Lets go the buttons the player holds, when the wheel cut a revive short.
    ''' </summary>
    Private Sub MousethreadEscapeUP()
        Try
            If isLeftMousePressed Then SendButton(mse_core_LiveMacros.FireButton, False)
            If isRightMousePressed Then SendButton(mse_core_LiveMacros.AimButton, False)
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Releases the global hooks and the controller and stops the macros: no input reaches the
    ''' window and none leaves it now.
    ''' </summary>
    Private Sub unistallHook()
        Try
            Timer1.Stop()
            StopMacros()
            _localMouseHook = Nothing
            _localKeyboardHook = Nothing
            _selectedController = Nothing
        Catch ex As Exception

        End Try
    End Sub

    Private Sub mse_main_Live_BF3_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        unistallHook()
    End Sub

#End Region

End Class
