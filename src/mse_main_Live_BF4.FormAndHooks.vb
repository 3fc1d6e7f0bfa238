Imports System.Threading
Imports Mse.Net.XInputWrapper
Imports Mse_LocalDB
Imports DORMELIO.Core

''' <summary>
''' The start of the live window and its running state: the user's BF4 data from the service, the
''' devices and their lights, the global mouse and keyboard hooks and the Xbox controller, and the
''' macro threads they start and stop through the shared macro engine.
''' </summary>
Partial Public Class mse_main_Live_BF4
    Inherits System.Windows.Forms.Form
    Implements mse_interface_common_form

#Region "Declarations"

    Friend WithEvents _localMouseHook As MouseHook
    Friend WithEvents _localKeyboardHook As GlobalMouseKeyboardLibrary.GlobalKeyboardHook

    Private _mse_iniSettings_FileName As String = "Mse_Settings.ini"

    ''' <summary>
    ''' The macro work (recoil, reload, spot, revive, turn, quick-scope) done for the active loadout
    ''' and the weapon in hand.
    ''' </summary>
    Private _macros As New mse_core_LiveMacros
    Private _keysDown As New HashSet(Of Keys)

    ''' <summary>
    ''' Which macro control the tuning button opens; it follows the mode keys.
    ''' </summary>
    Public _modeMacro As modeMacro
    Public _mseBF4Macros As MseService.ArrayOfMseBF4MacroDto
    Public _mseBF4Weapons As MseService.ArrayOfMseBF4WeaponDto
    Public _mseSupportedKeyboards As MseService.ArrayOfMseSupportedKeyboardDto
    Public _mseSupportedMice As MseService.ArrayOfMseSupportedMouseDto
    Public _mseSupportedPads As MseService.ArrayOfMseSupportedPadDto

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

    Private _mse_skin_keyboard As Image
    Private _mse_skin_mouse As Image
    Private _mse_skin_pad As Image
    Private _selectedImageClass As Image
    Private _mse_control_weapon_image As Image
    Private rect_class As New Rectangle(238, 152, 32, 32)

    ''' <summary>
    ''' The slots 3 to 6 have no weapon of their own; these names stand for them.
    ''' </summary>
    Private ReadOnly _slotNames() As String = {"Gadget One", "Gadget Two", "Grenade", "Knife"}

#End Region

#Region "Start"

    Public Sub New(ByVal _clientUser As MseService.mseUserDto)
        InitializeComponent()
        clientUser = _clientUser
    End Sub

    ''' <summary>
    ''' Takes the skin from the user's settings, loads the BF4 data and the supported devices from
    ''' the service, shows the favourite loadout (or the first class's first one), lights the
    ''' devices and the LCD, and starts the hooks, the controller and the timer.
    ''' </summary>
    Private Sub mse_main_Live_BF4_Load(sender As Object, e As EventArgs) Handles Me.Load
        Try
            mse_core_LiveWindow.TakeUserSettings(Me, _macros, Mse_control_CloseButton1, Mse_control_MinimizeButton1, Mse_control_SoundButton1)
            speedRazerAnimation = _macros.KeyDelay
            speedLogitechAnimation = _macros.KeyDelay
            For Each _button In {Mse_control_CloseButton1, Mse_control_MinimizeButton1, CObj(Mse_control_SoundButton1)}
                _button.PlayAnimation(AnimationMode.showTohide, 30)
            Next

            ' Every thread field starts as one thread that is never run, so the pieces can ask
            ' IsAlive and Interrupt before the first light or macro thread exists.
            Dim _idle As New Thread(AddressOf MousethreadEscapeUP)
            tRazer = _idle : tLogitech = _idle : tLogitechLCD = _idle : tMouseUpEscape = _idle
            autoSpotThread = _idle : reviveThread = _idle : turnThread = _idle : autoReloadThread = _idle : kickbackThread = _idle

            LoadClientValues()
            LoadMacros()
            mse_core_LiveWindow.SetDevices(_clientuser, _mseSupportedKeyboards, _mseSupportedMice, _mseSupportedPads, _findkeyb, _modeKeyboard, _modeMouse, _modePad,
                                           mse_core_logitech_LCD, _localActiveLCD, _localLCDTYPE, _mse_skin_keyboard, _mse_skin_mouse, _mse_skin_pad)
            rect_keyb = New Rectangle(38, 138, 50, 40)
            mse_core_LiveWindow.SetSkinImages(Me, mse_BackGround.BackGround_Main, arrows:=False)
            ApplyColor(mse_light_color)

            Dim _favorite As MseService.mseBF4MacroDto = (From m In _mseBF4Macros Where m.Id = _mseBF4UserOptions.Loadout_FavoriteMacro_Id).FirstOrDefault
            ActiveSkiPosition = 1
            If _favorite Is Nothing Then
                SelectProfile(_mseBF4Profiles(0), Nothing)
            Else
                SelectProfile((From p In _mseBF4Profiles Where p.Id = _favorite.IdProfile).First, _favorite)
            End If

            _local_mse_Keyboard = New mse_Keyboard_Live_BF4
            _localMouseHook = New MouseHook
            _localKeyboardHook = New GlobalMouseKeyboardLibrary.GlobalKeyboardHook
            If _clientuser.mseUserDevices(0).Controller_isEnabled Then
                _selectedController = New XboxController
                XboxController.StartPolling()
            End If

            InitKeyboardColors()
            If _localActiveLCD Then
                Lcd_DisableLoadoutKey()
            End If
            Timer1.Start()
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' One client for all the user's BF4 data and the supported devices; a failed call leaves the
    ''' fields after it as they were.
    ''' </summary>
    Private Sub LoadClientValues()
        Dim client As MseService.WebServiceSoapClient = Nothing
        Try
            client = New MseService.WebServiceSoapClient
            _mseBF4Classes = client.getmseBF4Class(_clientuser)
            _mseBF4Weapons = client.getmseBF4Weapon(_clientuser)
            _mseBF4Profiles = client.getmseBF4Profile(_clientuser)
            _mseBF4KeyBinding = client.getmseBF4KeyBinding(_clientuser)
            _mseBF4UserOptions = client.getmseBF4UserOption(_clientuser)
            _mseBF4AutoSpotMacro = client.getmseBF4AutoSpotMacro(_clientuser)
            _mseBF4ReviveMacro = client.getmseBF4ReviveMacro(_clientuser)
            _mseBF4TurnMacro = client.getmseBF4TurnMacro(_clientuser)
            _mseSupportedKeyboards = client.getMseSupportedKeyboards(_clientuser)
            _mseSupportedMice = client.getMseSupportedMice(_clientuser)
            _mseSupportedPads = client.getMseSupportedPads(_clientuser)
            client.Close()
            SetMacroSettings()
        Catch ex As Exception
            If client IsNot Nothing Then client.Abort()
        End Try
    End Sub

    ''' <summary>
    ''' Also run after a tuning dialog closes: the loadouts again from the service, with the active
    ''' class's list and the active loadout taken from the new copies.
    ''' </summary>
    Public Sub LoadMacros()
        Dim client As MseService.WebServiceSoapClient = Nothing
        Try
            client = New MseService.WebServiceSoapClient
            _mseBF4Macros = client.getmseBF4Macro(_clientuser)
            client.Close()
            If _selectedprofile IsNot Nothing Then
                _loadoutmacros = (From m In _mseBF4Macros Where m.IdProfile = _selectedprofile.Id).ToList
                _selectedLoadout = (From m In _loadoutmacros Where m.Id = _selectedLoadout.Id).First
                DisplayPrimaryWeapon()
            End If
        Catch ex As Exception
            If client IsNot Nothing Then client.Abort()
        End Try
    End Sub

    ''' <summary>
    ''' The DTOs the macro threads read their keys and settings from.
    ''' </summary>
    Private Sub SetMacroSettings()
        _macros.KeyBinding = _mseBF4KeyBinding
        _macros.UserOptions = _mseBF4UserOptions
        _macros.AutoSpot = _mseBF4AutoSpotMacro
        _macros.Revive = _mseBF4ReviveMacro
        _macros.Turn = _mseBF4TurnMacro
    End Sub

#End Region

#Region "Class, loadout and weapon"

    ''' <summary>
    ''' Makes a profile's class the active one, with its loadouts and the given loadout (the first
    ''' one when Nothing), and shows them.
    ''' </summary>
    Private Sub SelectProfile(ByVal _profile As MseService.mseBF4ProfileDto, ByVal _loadout As MseService.mseBF4MacroDto)
        _selectedprofile = _profile
        _selectedclass = (From c In _mseBF4Classes Where c.Id = _profile.Class_Id).First
        _loadoutmacros = (From m In _mseBF4Macros Where m.IdProfile = _profile.Id).ToList
        _selectedLoadout = If(_loadout, _loadoutmacros.First)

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
    Private Sub ChangeClass(ByVal _profile As MseService.mseBF4ProfileDto)
        If Active Then DisableMacroKey()
        _oldProfile = _selectedprofile
        SelectProfile(_profile, Nothing)
        mse_core_LiveMacros.WaitLights(tRazer, tLogitech)
        DisableClassKey(_oldProfile)
        enableClassKey(_selectedprofile)
        If _modeKeyboard = ModeDevice.Logitech Then LightThreadEnableClassKey()
    End Sub

    ''' <summary>
    ''' A loadout key: the macro starts with that loadout; while it runs, the key of another loadout
    ''' moves it there and the key of the running one stops it.
    ''' </summary>
    Private Sub ChangeLoadout(ByVal _loadout As MseService.mseBF4MacroDto)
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
                _local_mse_Keyboard.SetLoadoutKey(_selectedLoadout.Loadout_Key)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Shows what the active slot holds: for slots 1 and 2 the loadout's primary weapon or the
    ''' class's secondary one, with its rate, magazine and fire mode; for slots 3 to 6 the gadget,
    ''' grenade or knife. The macro threads take the loadout, slot and weapon from here.
    ''' </summary>
    Private Sub DisplayPrimaryWeapon()
        Try
            Dim Provider As New mse_SkinProvider
            lbl_Key_name.Text = _macros.SlotKey(ActiveSkiPosition).ToString
            If ActiveSkiPosition <= 2 Then
                If ActiveSkiPosition = 1 Then
                    _selectedweapon = (From w In _mseBF4Weapons Where w.Id = _selectedLoadout.Primary_Id).First
                    lbl_MagSize_value.Text = _selectedLoadout.Primary_MagSize
                    lbl_smoothlevel.Text = "s" & _selectedLoadout.Primary_Autoburst1_SmoothLevel
                Else
                    _selectedweapon = (From w In _mseBF4Weapons Where w.IdClass = _selectedclass.Id And Not w.isPrimary).First
                    lbl_MagSize_value.Text = _selectedLoadout.Secondary_MagSize
                    lbl_smoothlevel.Text = "s" & _selectedLoadout.Secondary_Autoburst1_SmoothLevel
                End If
                lbl_weapon_name.Text = _selectedweapon.Weapon_Name
                lbl_rpm_value.Text = _selectedweapon.FireRate
                MseLabel1.Text = _selectedweapon.FireMode
                _mse_control_weapon_image = Provider.GetLoadoutImage(_selectedweapon.mse_image, New Size(120, 29))
            Else
                lbl_weapon_name.Text = _slotNames(ActiveSkiPosition - 3)
                _mse_control_weapon_image = Nothing
            End If
            Provider.Dispose()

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
    ''' Lights the slot keys for the active slot. As for the loadout keys, one Razer thread serves
    ''' keyboard, mouse and pad (the keyboard's reaches the mouse and pad, the mouse's the pad), and
    ''' the Logitech mouse is lit on its own only beside a keyboard of another make.
    ''' </summary>
    Private Sub CheckLedSkiPosition()
        Try
            mse_core_LiveWindow.StartLights(_modeKeyboard, _modeMouse, _modePad, tRazer, tLogitech, AddressOf LightRazerKeyboardLedPosition, AddressOf LightLogitechKeyboardLedSkiPosition,
                                            AddressOf LightRazerMouseLedPosition, If(_selectedLoadout.Loadout_Primary_Color_ON, New ThreadStart(AddressOf LightLogitechMouseLedPosition), Nothing),
                                            AddressOf LightRazerPadLedPosition)
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' The LEDs in the light colour (commonColor) when their macro or setting is on, in its opposite
    ''' (invertedColor) when it is off, and the slot LEDs for the active slot.
    ''' </summary>
    Private Sub InitColorsLed()
        Try
            Dim Provider As New mse_SkinProvider
            commonColor = Provider.ColorFromHSV(mse_light_color + 180, 1, 1)
            invertedColor = Provider.ColorFromHSV(mse_light_color, 1, 1)
            Provider.Dispose()

            Dim _aimMode As Boolean = If(ActiveSkiPosition = 2, _selectedLoadout.Secondary_AimMode_isEnabled, _selectedLoadout.Primary_AimMode_isEnabled)
            Dim _leds() As mseLabel = {turnmacro_led, revive_led, autospot_led, sniperassault_led, primary_led, aimmode_led, ski_led, smwi_led}
            Dim _states() As Boolean = {_mseBF4TurnMacro.Turn_isEnabled, _mseBF4ReviveMacro.Revive_isEnabled, _mseBF4AutoSpotMacro.Autospot_isEnabled,
                                        _mseBF4UserOptions.SniperAssult_isEnabled, _mseBF4UserOptions.Macro_OneKeyStart_Enabled, _aimMode,
                                        _selectedprofile.Class_SKI, _selectedprofile.Class_SMWI}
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
    ''' revive and turn keys do their work.
    ''' </summary>
    Private Sub _localKeyboardHook_KeyDown(sender As Object, e As KeyEventArgs) Handles _localKeyboardHook.KeyDown
        Try
            ' A key held down repeats its KeyDown; only the first one counts.
            If Not _keysDown.Add(e.KeyCode) Then Exit Sub
            Dim _profile As MseService.mseBF4ProfileDto = mse_core_LiveMacros.FindByKey(_mseBF4Profiles, "Class_Key", e.KeyCode)
            Dim _loadout As MseService.mseBF4MacroDto = mse_core_LiveMacros.FindByKey(_loadoutmacros, "Loadout_Key", e.KeyCode)
            If _profile IsNot Nothing Then
                If _profile IsNot _selectedprofile Then ChangeClass(_profile)
            ElseIf _loadout IsNot Nothing Then
                ChangeLoadout(_loadout)
            ElseIf mse_core_LiveMacros.Trigger(_mseBF4UserOptions, "Macro_OneKeyStart", e.KeyCode) Then
                If Active Then
                    DisableMacroKey()
                Else
                    EnableMacroKey()
                End If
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
                ElseIf mse_core_LiveMacros.Trigger(_mseBF4UserOptions, "Keyboard_FireButton", e.KeyCode) Then
                    Mouse.ButtonDown(mse_core_LiveMacros.FireButton, Mouse.OriginEvents.device)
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
            _keysDown.Remove(e.KeyCode)
            If Not Active Then Exit Sub
            If _macros.AimKey(e.KeyCode, False) Then
                AimChanged()
            ElseIf mse_core_LiveMacros.Trigger(_mseBF4UserOptions, "Keyboard_FireButton", e.KeyCode) Then
                Mouse.ButtonUp(mse_core_LiveMacros.FireButton, Mouse.OriginEvents.device)
                FireButton(False)
            End If
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' The fire button (the left one, the right one for the left-handed) fires, the other one aims.
    ''' </summary>
    Private Sub _localMouseHook_MouseDown(ByVal button As Mouse.MouseKeys) Handles _localMouseHook.MouseDown
        Try
            If button = mse_core_LiveMacros.FireButton Then
                FireButton(True)
            Else
                isRightMousePressed = True
                _macros.Aiming = True
                AimChanged()
            End If
        Catch ex As Exception
        End Try
    End Sub

    Private Sub _localMouseHook_MouseUp(ByVal button As Mouse.MouseKeys) Handles _localMouseHook.MouseUp
        Try
            If button = mse_core_LiveMacros.FireButton Then
                FireButton(False)
            Else
                isRightMousePressed = False
                _macros.Aiming = False
                AimChanged()
            End If
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' The fire button (the mouse's, or the user's keyboard fire key) went down or up. Down, with a
    ''' weapon in hand: the recoil thread, and the spot thread when spotting follows the firing. Up:
    ''' both stop, and the reload follows when the shots fired call for it.
    ''' </summary>
    Private Sub FireButton(ByVal _down As Boolean)
        isLeftMousePressed = _down
        If Active And ActiveSkiPosition <= 2 Then _macros.Fire(_down, kickbackThread, autoSpotThread, autoReloadThread)
    End Sub

    ''' <summary>
    ''' Aiming started or ended: the aim LED, the spot thread when spotting follows the aim, and the
    ''' quick-scope shot of the sniper assault.
    ''' </summary>
    Private Sub AimChanged()
        aimmode_led.Font = New Font(aimmode_led.Font.Name, If(_macros.Aiming, 14, 12))
        If Active Then _macros.Aim(autoSpotThread, turnThread)
    End Sub

    ''' <summary>
    ''' Lets the buttons go that the player holds, when the wheel cut a revive short.
    ''' </summary>
    Private Sub MousethreadEscapeUP()
        Try
            If isLeftMousePressed Then Mouse.ButtonUp(mse_core_LiveMacros.FireButton, Mouse.OriginEvents.device)
            If isRightMousePressed Then Mouse.ButtonUp(mse_core_LiveMacros.AimButton, Mouse.OriginEvents.device)
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Releases the global hooks: their events no longer reach this window.
    ''' </summary>
    Private Sub unistallHook()
        Try
            _localMouseHook = Nothing
            _localKeyboardHook = Nothing
            Timer1.Stop()
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' While the recoil compensation runs the Rec LED is lit and the lights flash at the weapon's
    ''' rate ("shoot the thrill", when the user has it on).
    ''' </summary>
    Private Sub Timer1_Tick(sender As Object, e As EventArgs) Handles Timer1.Tick
        Try
            rec_led.GlowColor = If(kickbackThread.IsAlive, commonColor, invertedColor)
            If kickbackThread.IsAlive Then
                SetColorsEffect()
            End If
        Catch ex As Exception
        End Try
    End Sub

#End Region

End Class
