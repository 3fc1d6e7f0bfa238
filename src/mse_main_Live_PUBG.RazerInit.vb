Imports System.Threading
Imports Corale.Colore.Core
Imports Corale.Colore.Razer.Keyboard
Imports Corale.Colore.Razer.Keyboard.Effects.Utils
Imports Corale.Colore.Razer.Mouse
Imports Mse_LocalDB.MseDto
Imports Mse_LocalDB.mse_SkinProvider
Imports DORMELIO.MseService
Imports Color = Corale.Colore.Core.Color

Partial Public Class mse_main_Live_PUBG
    Inherits System.Windows.Forms.Form


#Region "Variable"

#Region "Forms"

#Region "PUBG"

#End Region

#End Region

#Region "Global Variable"
    ''' <summary>
    ''' LightLogitechDisableLoadoutKey repaints this loadout's key in its non-highlight colour, so
    ''' it must hold the loadout being switched away from when that method runs.
    ''' </summary>
    Private _oldLoadout As msePUBGMacroDto

#End Region

#Region "Light Effect"
    Private speedRazerAnimation As Integer
    ''' <summary>
    ''' These three modes decide which vendor drives each device type; the Razer keyboard method
    ''' uses _modeMouse and _modePad to decide whether to continue on to the mouse and pad.
    ''' </summary>
    Private _modeKeyboard As ModeDevice
    Private _modePad As ModeDevice
    ''' <summary>
    ''' Passed as the duration and interval arguments of LogiLedFlashLighting when the Logitech
    ''' mouse flash runs.
    ''' </summary>
    Private _duration_flash_effects As Integer
    Private _interval_flash_effects As Integer

#End Region
#End Region

#Region "Light Effects"

#Region "Razer"

#Region "Chroma"

    ''' <summary>
    ''' Paints the full Razer keyboard layout key by key: the logo, every class key, the selected
    ''' class key again in a different hue, each loadout key, then each key binding and user option
    ''' whose _Color_ON flag is set, and finally hands off to the mouse or pad. Every key follows
    ''' the same steps: map the stored key with getRazerKey, turn the stored hue into an RGB colour,
    ''' pack it into one integer, set it, then pause so keys appear one after another.
    ''' </summary>
    Private Sub InitLightForRazer_Chroma()

        ' Any exception, such as a Nothing profile or DTO, ends the whole pass silently and leaves
        ' whatever keys were already lit; the mouse and pad steps are then skipped too.
        Try
            ' Nothing is drawn, and the mouse and pad are not reached, unless the Colore Chroma
            ' instance reports itself initialized.
            If (Corale.Colore.Core.Chroma.Instance.Initialized) Then
                Dim mse_core_razer_class As New mse_core_razer
                Dim tmp As UInteger
                Dim _skin As New mse_SkinProvider
                Dim theKey As Corale.Colore.Razer.Keyboard.Key
                Dim Keyboard As IKeyboard = Corale.Colore.Core.Chroma.Instance.Keyboard
                Dim c As System.Drawing.Color

                'First: Profile (class)
                Keyboard.Clear()

                ' The keyboard is cleared first, so keys whose flag is off stay dark rather than
                ' keeping earlier colours; the logo uses the shared mse_light_color rather than
                ' any per-key setting.
                theKey = Corale.Colore.Razer.Keyboard.Key.Logo
                ' Every normal key passes its stored hue plus 180 to ColorFromHSV at full
                ' saturation and value; only the selected class key and the Primary key binding
                ' pass plus 360, which is what sets them apart.
                c = _skin.ColorFromHSV(mse_light_color + 180, 1, 1)
                ' Packs the three bytes with red highest: R=255, G=128, B=0 gives 255*65536 +
                ' 128*256 + 0 = 16744448, which is &HFF8000. The byte fields widen to Integer
                ' before multiplying, so the sum cannot overflow.
                tmp = CUInt(c.R * 65536 + c.G * 256 + c.B)
                ' This is the only SetKey call that passes True for Colore's clear argument; every
                ' later call passes False so each key adds to what is already shown.
                Keyboard.SetKey(theKey, Color.FromRgb(tmp), True)
                Thread.Sleep(speedRazerAnimation)

                ' Class keys of all profiles are drawn in their normal hue first; if two profiles
                ' share a key, the later one in the collection wins.
                For Each myProfile As msePUBGProfileDto In _msePUBGProfiles

                    If myProfile.Class_Color_ON Then

                        theKey = mse_core_razer_class.getRazerKey(myProfile.Class_Key)
                        c = _skin.ColorFromHSV(myProfile.Class_Color + 180, 1, 1)
                        tmp = CUInt(c.R * 65536 + c.G * 256 + c.B)
                        Keyboard.SetKey(theKey, Color.FromRgb(tmp), False)
                        Thread.Sleep(speedRazerAnimation)

                    End If

                Next


                ' The selected profile's class key is drawn after the loop on purpose; if it came
                ' first, the loop would paint over it again with the plus-180 hue.
                If _selectedprofile.Class_Color_ON Then

                    theKey = mse_core_razer_class.getRazerKey(_selectedprofile.Class_Key)
                    c = _skin.ColorFromHSV(_selectedprofile.Class_Color + 360, 1, 1)
                    tmp = CUInt(c.R * 65536 + c.G * 256 + c.B)
                    Keyboard.SetKey(theKey, Color.FromRgb(tmp), False)
                    Thread.Sleep(speedRazerAnimation)

                End If

                'Second: Loadout
                For Each myLoadout As msePUBGMacroDto In _loadoutmacros

                    ' Loadout keys are drawn after the class keys, so a loadout key bound to the
                    ' same key as a class overwrites the class colour.
                    If myLoadout.Loadout_Primary_Color_ON Then


                        theKey = mse_core_razer_class.getRazerKey(myLoadout.Loadout_Key)
                        c = _skin.ColorFromHSV(myLoadout.Loadout_Primary_Color + 180, 1, 1)
                        tmp = CUInt(c.R * 65536 + c.G * 256 + c.B)
                        Keyboard.SetKey(theKey, Color.FromRgb(tmp), False)
                        Thread.Sleep(speedRazerAnimation)
                    End If

                Next

                'Third: Keybinding
                If _msePUBGKeyBinding.Foward_Color_ON Then

                    ' Key bindings follow the same pattern, and because they come later, any
                    ' binding that shares a key with a class or loadout key takes that key's final
                    ' colour.
                    theKey = mse_core_razer_class.getRazerKey(_msePUBGKeyBinding.Foward_Key)
                    c = _skin.ColorFromHSV(_msePUBGKeyBinding.Foward_Color + 180, 1, 1)
                    tmp = CUInt(c.R * 65536 + c.G * 256 + c.B)
                    Keyboard.SetKey(theKey, Color.FromRgb(tmp), False)
                    Thread.Sleep(speedRazerAnimation)

                End If

                If _msePUBGKeyBinding.Backward_Color_ON Then

                    theKey = mse_core_razer_class.getRazerKey(_msePUBGKeyBinding.Backward_Key)
                    c = _skin.ColorFromHSV(_msePUBGKeyBinding.Backward_Color + 180, 1, 1)
                    tmp = CUInt(c.R * 65536 + c.G * 256 + c.B)
                    Keyboard.SetKey(theKey, Color.FromRgb(tmp), False)
                    Thread.Sleep(speedRazerAnimation)

                End If

                If _msePUBGKeyBinding.StrafeLeft_Color_ON Then

                    theKey = mse_core_razer_class.getRazerKey(_msePUBGKeyBinding.StrafeLeft_Key)
                    c = _skin.ColorFromHSV(_msePUBGKeyBinding.StrafeLeft_Color + 180, 1, 1)
                    tmp = CUInt(c.R * 65536 + c.G * 256 + c.B)
                    Keyboard.SetKey(theKey, Color.FromRgb(tmp), False)
                    Thread.Sleep(speedRazerAnimation)

                End If


                If _msePUBGKeyBinding.StrafeRight_Color_ON Then

                    theKey = mse_core_razer_class.getRazerKey(_msePUBGKeyBinding.StrafeRight_Key)
                    c = _skin.ColorFromHSV(_msePUBGKeyBinding.StrafeRight_Color + 180, 1, 1)
                    tmp = CUInt(c.R * 65536 + c.G * 256 + c.B)
                    Keyboard.SetKey(theKey, Color.FromRgb(tmp), False)
                    Thread.Sleep(speedRazerAnimation)

                End If

                If _msePUBGKeyBinding.Primary_Color_ON Then

                    theKey = mse_core_razer_class.getRazerKey(_msePUBGKeyBinding.Primary_Key)
                    ' Primary uses plus 360 like the selected class key, unlike the other
                    ' weapon-slot bindings below.
                    c = _skin.ColorFromHSV(_msePUBGKeyBinding.Primary_Color + 360, 1, 1)
                    tmp = CUInt(c.R * 65536 + c.G * 256 + c.B)
                    Keyboard.SetKey(theKey, Color.FromRgb(tmp), False)
                    Thread.Sleep(speedRazerAnimation)

                End If

                If _msePUBGKeyBinding.Secondary_Color_ON Then

                    theKey = mse_core_razer_class.getRazerKey(_msePUBGKeyBinding.Secondary_Key)
                    c = _skin.ColorFromHSV(_msePUBGKeyBinding.Secondary_Color + 180, 1, 1)
                    tmp = CUInt(c.R * 65536 + c.G * 256 + c.B)
                    Keyboard.SetKey(theKey, Color.FromRgb(tmp), False)
                    Thread.Sleep(speedRazerAnimation)

                End If

                If _msePUBGKeyBinding.SideArm_Color_ON Then

                    theKey = mse_core_razer_class.getRazerKey(_msePUBGKeyBinding.SideArm_Key)
                    c = _skin.ColorFromHSV(_msePUBGKeyBinding.SideArm_Color + 180, 1, 1)
                    tmp = CUInt(c.R * 65536 + c.G * 256 + c.B)
                    Keyboard.SetKey(theKey, Color.FromRgb(tmp), False)
                    Thread.Sleep(speedRazerAnimation)

                End If

                If _msePUBGKeyBinding.Knife_Color_ON Then

                    theKey = mse_core_razer_class.getRazerKey(_msePUBGKeyBinding.Knife_Key)
                    c = _skin.ColorFromHSV(_msePUBGKeyBinding.Knife_Color + 180, 1, 1)
                    tmp = CUInt(c.R * 65536 + c.G * 256 + c.B)
                    Keyboard.SetKey(theKey, Color.FromRgb(tmp), False)
                    Thread.Sleep(speedRazerAnimation)

                End If

                If _msePUBGKeyBinding.Grenade_Color_ON Then

                    theKey = mse_core_razer_class.getRazerKey(_msePUBGKeyBinding.Grenade_Key)
                    c = _skin.ColorFromHSV(_msePUBGKeyBinding.Grenade_Color + 180, 1, 1)
                    tmp = CUInt(c.R * 65536 + c.G * 256 + c.B)
                    Keyboard.SetKey(theKey, Color.FromRgb(tmp), False)
                    Thread.Sleep(speedRazerAnimation)

                End If


                'UserOptions
                If _msePUBGUserOptions.Macro_Aim_Color_ON Then

                    ' User-option macro keys come next, each gated by its own _Color_ON flag and
                    ' read from _msePUBGUserOptions.
                    theKey = mse_core_razer_class.getRazerKey(_msePUBGUserOptions.Macro_Aim_Key)
                    c = _skin.ColorFromHSV(_msePUBGUserOptions.Macro_Aim_Color + 180, 1, 1)
                    tmp = CUInt(c.R * 65536 + c.G * 256 + c.B)
                    Keyboard.SetKey(theKey, Color.FromRgb(tmp), False)
                    Thread.Sleep(speedRazerAnimation)

                End If

                If _msePUBGUserOptions.Macro_Autoburst1_Color_ON Then

                    theKey = mse_core_razer_class.getRazerKey(_msePUBGUserOptions.Macro_Autoburst1_Key)
                    c = _skin.ColorFromHSV(_msePUBGUserOptions.Macro_Autoburst1_Color + 180, 1, 1)
                    tmp = CUInt(c.R * 65536 + c.G * 256 + c.B)
                    Keyboard.SetKey(theKey, Color.FromRgb(tmp), False)
                    Thread.Sleep(speedRazerAnimation)

                End If

                If _msePUBGUserOptions.Macro_Autoburst2_Color_ON Then

                    theKey = mse_core_razer_class.getRazerKey(_msePUBGUserOptions.Macro_Autoburst2_Key)
                    c = _skin.ColorFromHSV(_msePUBGUserOptions.Macro_Autoburst2_Color + 180, 1, 1)
                    tmp = CUInt(c.R * 65536 + c.G * 256 + c.B)
                    Keyboard.SetKey(theKey, Color.FromRgb(tmp), False)
                    Thread.Sleep(speedRazerAnimation)

                End If

                If _msePUBGUserOptions.Macro_Expert_Color_ON Then

                    theKey = mse_core_razer_class.getRazerKey(_msePUBGUserOptions.Macro_Expert_Key)
                    c = _skin.ColorFromHSV(_msePUBGUserOptions.Macro_Expert_Color + 180, 1, 1)
                    tmp = CUInt(c.R * 65536 + c.G * 256 + c.B)
                    Keyboard.SetKey(theKey, Color.FromRgb(tmp), False)
                    Thread.Sleep(speedRazerAnimation)

                End If


                If _msePUBGUserOptions.Macro_Normal_Color_ON Then

                    theKey = mse_core_razer_class.getRazerKey(_msePUBGUserOptions.Macro_Normal_Key)
                    c = _skin.ColorFromHSV(_msePUBGUserOptions.Macro_Normal_Color + 180, 1, 1)
                    tmp = CUInt(c.R * 65536 + c.G * 256 + c.B)
                    Keyboard.SetKey(theKey, Color.FromRgb(tmp), False)
                    Thread.Sleep(speedRazerAnimation)

                End If

                If _msePUBGUserOptions.Macro_NormalBurst_Color_ON Then

                    theKey = mse_core_razer_class.getRazerKey(_msePUBGUserOptions.Macro_NormalBurst_Key)
                    c = _skin.ColorFromHSV(_msePUBGUserOptions.Macro_NormalBurst_Color + 180, 1, 1)
                    tmp = CUInt(c.R * 65536 + c.G * 256 + c.B)
                    Keyboard.SetKey(theKey, Color.FromRgb(tmp), False)
                    Thread.Sleep(speedRazerAnimation)

                End If

                If _msePUBGUserOptions.Macro_OneKeyStart_Color_ON Then

                    theKey = mse_core_razer_class.getRazerKey(_msePUBGUserOptions.Macro_OneKeyStart_Key)
                    c = _skin.ColorFromHSV(_msePUBGUserOptions.Macro_OneKeyStart_Color + 180, 1, 1)
                    tmp = CUInt(c.R * 65536 + c.G * 256 + c.B)
                    Keyboard.SetKey(theKey, Color.FromRgb(tmp), False)
                    Thread.Sleep(speedRazerAnimation)

                End If

                If _msePUBGUserOptions.Keyboard_FireButton_Color_ON Then

                    theKey = mse_core_razer_class.getRazerKey(_msePUBGUserOptions.Keyboard_FireButton_Key)
                    c = _skin.ColorFromHSV(_msePUBGUserOptions.Keyboard_FireButton_Color + 180, 1, 1)
                    tmp = CUInt(c.R * 65536 + c.G * 256 + c.B)
                    Keyboard.SetKey(theKey, Color.FromRgb(tmp), False)
                    Thread.Sleep(speedRazerAnimation)

                End If

                'Bunny Hop
                If _msePUBGBunnyHop.BunnyHop_Color_ON Then

                    ' Bunny hop and turn macro keys come from their own DTOs but follow the same
                    ' gate-map-colour-set-sleep steps.
                    theKey = mse_core_razer_class.getRazerKey(_msePUBGBunnyHop.BunnyHop_Key)
                    c = _skin.ColorFromHSV(_msePUBGBunnyHop.BunnyHop_Color + 180, 1, 1)
                    tmp = CUInt(c.R * 65536 + c.G * 256 + c.B)
                    Keyboard.SetKey(theKey, Color.FromRgb(tmp), False)
                    Thread.Sleep(speedRazerAnimation)

                End If

                'Turn Macro
                If _msePUBGTurnMacro.Turn_Color_ON Then

                    theKey = mse_core_razer_class.getRazerKey(_msePUBGTurnMacro.Turn_Key)
                    c = _skin.ColorFromHSV(_msePUBGTurnMacro.Turn_Color + 180, 1, 1)
                    tmp = CUInt(c.R * 65536 + c.G * 256 + c.B)
                    Keyboard.SetKey(theKey, Color.FromRgb(tmp), False)
                    Thread.Sleep(speedRazerAnimation)


                End If

                ' The remaining movement and action bindings are drawn last, so they override any
                ' earlier key in this pass that maps to the same Razer key.
                If _msePUBGKeyBinding.Crouch_Color_ON Then

                    theKey = mse_core_razer_class.getRazerKey(_msePUBGKeyBinding.Crouch_Key)
                    c = _skin.ColorFromHSV(_msePUBGKeyBinding.Crouch_Color + 180, 1, 1)
                    tmp = CUInt(c.R * 65536 + c.G * 256 + c.B)
                    Keyboard.SetKey(theKey, Color.FromRgb(tmp), False)
                    Thread.Sleep(speedRazerAnimation)

                End If

                If _msePUBGKeyBinding.Prone_Color_ON Then

                    theKey = mse_core_razer_class.getRazerKey(_msePUBGKeyBinding.Prone_Key)
                    c = _skin.ColorFromHSV(_msePUBGKeyBinding.Prone_Color + 180, 1, 1)
                    tmp = CUInt(c.R * 65536 + c.G * 256 + c.B)
                    Keyboard.SetKey(theKey, Color.FromRgb(tmp), False)
                    Thread.Sleep(speedRazerAnimation)

                End If

                If _msePUBGKeyBinding.Reload_Color_ON Then

                    theKey = mse_core_razer_class.getRazerKey(_msePUBGKeyBinding.Reload_Key)
                    c = _skin.ColorFromHSV(_msePUBGKeyBinding.Reload_Color + 180, 1, 1)
                    tmp = CUInt(c.R * 65536 + c.G * 256 + c.B)
                    Keyboard.SetKey(theKey, Color.FromRgb(tmp), False)
                    Thread.Sleep(speedRazerAnimation)

                End If


                If _msePUBGKeyBinding.EAction_Color_ON Then

                    theKey = mse_core_razer_class.getRazerKey(_msePUBGKeyBinding.EAction_Key)
                    c = _skin.ColorFromHSV(_msePUBGKeyBinding.EAction_Color + 180, 1, 1)
                    tmp = CUInt(c.R * 65536 + c.G * 256 + c.B)
                    Keyboard.SetKey(theKey, Color.FromRgb(tmp), False)
                    Thread.Sleep(speedRazerAnimation)

                End If

                If _msePUBGKeyBinding.Scoreboard_Color_ON Then

                    theKey = mse_core_razer_class.getRazerKey(_msePUBGKeyBinding.ScoreBoard_Key)
                    c = _skin.ColorFromHSV(_msePUBGKeyBinding.ScoreBoard_Color + 180, 1, 1)
                    tmp = CUInt(c.R * 65536 + c.G * 256 + c.B)
                    Keyboard.SetKey(theKey, Color.FromRgb(tmp), False)
                    Thread.Sleep(speedRazerAnimation)

                End If

                If _msePUBGKeyBinding.Menu_Color_ON Then

                    theKey = mse_core_razer_class.getRazerKey(_msePUBGKeyBinding.Menu_Key)
                    c = _skin.ColorFromHSV(_msePUBGKeyBinding.Menu_Color + 180, 1, 1)
                    tmp = CUInt(c.R * 65536 + c.G * 256 + c.B)
                    Keyboard.SetKey(theKey, Color.FromRgb(tmp), False)
                    Thread.Sleep(speedRazerAnimation)

                End If

                If _msePUBGKeyBinding.FireMode_Color_ON Then

                    theKey = mse_core_razer_class.getRazerKey(_msePUBGKeyBinding.FireMode_Key)
                    c = _skin.ColorFromHSV(_msePUBGKeyBinding.FireMode_Color + 180, 1, 1)
                    tmp = CUInt(c.R * 65536 + c.G * 256 + c.B)
                    Keyboard.SetKey(theKey, Color.FromRgb(tmp), False)
                    Thread.Sleep(speedRazerAnimation)

                End If

                If _msePUBGKeyBinding.Walk_Color_ON Then

                    theKey = mse_core_razer_class.getRazerKey(_msePUBGKeyBinding.Walk_Key)
                    c = _skin.ColorFromHSV(_msePUBGKeyBinding.Walk_Color + 180, 1, 1)
                    tmp = CUInt(c.R * 65536 + c.G * 256 + c.B)
                    Keyboard.SetKey(theKey, Color.FromRgb(tmp), False)
                    Thread.Sleep(speedRazerAnimation)


                End If

                If _msePUBGKeyBinding.Jump_Color_ON Then

                    theKey = mse_core_razer_class.getRazerKey(_msePUBGKeyBinding.Jump_Key)
                    c = _skin.ColorFromHSV(_msePUBGKeyBinding.Jump_Color + 180, 1, 1)
                    tmp = CUInt(c.R * 65536 + c.G * 256 + c.B)
                    Keyboard.SetKey(theKey, Color.FromRgb(tmp), False)
                    Thread.Sleep(speedRazerAnimation)

                End If

                If _msePUBGKeyBinding.Debug_Color_ON Then

                    theKey = mse_core_razer_class.getRazerKey(_msePUBGKeyBinding.Debug_Key)
                    c = _skin.ColorFromHSV(_msePUBGKeyBinding.Debug_Color + 180, 1, 1)
                    tmp = CUInt(c.R * 65536 + c.G * 256 + c.B)
                    Keyboard.SetKey(theKey, Color.FromRgb(tmp), False)
                    Thread.Sleep(speedRazerAnimation)

                End If

                If _msePUBGKeyBinding.Debug_Modifier_Color_ON Then

                    theKey = mse_core_razer_class.getRazerKey(_msePUBGKeyBinding.Debug_Modifier_Key)
                    c = _skin.ColorFromHSV(_msePUBGKeyBinding.Debug_Modifier_Color + 180, 1, 1)
                    tmp = CUInt(c.R * 65536 + c.G * 256 + c.B)
                    Keyboard.SetKey(theKey, Color.FromRgb(tmp), False)
                    Thread.Sleep(speedRazerAnimation)

                End If

                If _msePUBGKeyBinding.Debug_Close_Color_ON Then

                    theKey = mse_core_razer_class.getRazerKey(_msePUBGKeyBinding.Debug_Close_Key)
                    c = _skin.ColorFromHSV(_msePUBGKeyBinding.Debug_Close_Color + 180, 1, 1)
                    tmp = CUInt(c.R * 65536 + c.G * 256 + c.B)
                    Keyboard.SetKey(theKey, Color.FromRgb(tmp), False)
                    Thread.Sleep(speedRazerAnimation)

                End If
                ' Only the local reference is dropped here; the Chroma instance still owns the
                ' keyboard.
                Keyboard = Nothing

                'Mouse
                If _modeMouse = ModeDevice.Razer Then
                    ' When the mouse is Razer, pad handling happens inside InitLightForMouseRazer,
                    ' which is why the pad branch below also requires the mouse not to be Razer;
                    ' this stops LightRazerPadDisableLoadoutKey from running twice.
                    InitLightForMouseRazer()
                End If
                'Pad

                If _modePad = ModeDevice.Razer And Not _modeMouse = ModeDevice.Razer Then
                    LightRazerPadDisableLoadoutKey()
                End If


                ' These helpers are created fresh for each call and disposed only on the success
                ' path; if an exception is thrown earlier, they are left for the garbage
                ' collector.
                _skin.Dispose()
                _skin = Nothing

                mse_core_razer_class.Dispose()
                mse_core_razer_class = Nothing

            End If
        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' Lights only the Razer mouse logo LED, using the same shared hue the keyboard logo uses, then
    ''' continues to the pad when the pad is also Razer.
    ''' </summary>
    Private Sub InitLightForMouseRazer()
        Try
            If (Corale.Colore.Core.Chroma.Instance.Initialized) Then
                Dim mse_core_razer_class As New mse_core_razer
                Dim tmp As UInteger
                Dim _skin As New mse_SkinProvider
                Dim theKey As Corale.Colore.Razer.Mouse.Led
                Dim Mouse As IMouse = Corale.Colore.Core.Chroma.Instance.Mouse
                Dim c As System.Drawing.Color

                ' Clearing first means only the logo LED stays lit after this call.
                Mouse.Clear()

                theKey = Corale.Colore.Razer.Mouse.Led.Logo
                c = _skin.ColorFromHSV(mse_light_color + 180, 1, 1)
                tmp = CUInt(c.R * 65536 + c.G * 256 + c.B)
                ' True is passed for Colore's clear argument here, matching the keyboard logo
                ' call.
                Mouse.SetLed(theKey, Color.FromRgb(tmp), True)
                Thread.Sleep(speedRazerAnimation)

                Mouse = Nothing
                ' The pad step depends only on _modePad here, since reaching this method already
                ' implies the mouse is Razer when it is called from the keyboard pass.
                If _modePad = ModeDevice.Razer Then
                    LightRazerPadDisableLoadoutKey()
                End If

                _skin.Dispose()
                _skin = Nothing

                mse_core_razer_class.Dispose()
                mse_core_razer_class = Nothing

            End If
        Catch ex As Exception

        End Try
    End Sub


#End Region

#End Region

#Region "Logitech"

    ''' <summary>
    ''' Flashes every Logitech RGB device in the shared light colour, but only when the keyboard is
    ''' not Logitech; a Logitech keyboard is lit through the per-key methods instead.
    ''' </summary>
    Private Sub InitLightForMouseLogitech()
        Try

            Dim helper As New mse_core_helper
            Dim _skin As New mse_SkinProvider

            If Not _modeKeyboard = ModeDevice.Logitech Then
                Dim theColor As System.Drawing.Color
                theColor = _skin.ColorFromHSV(mse_light_color + 180, 1, 1)
                ' The target device is set before lighting, so the flash reaches all RGB devices
                ' rather than whatever target a previous call left selected.
                mse_core_Logitech.LogiLedSetTargetDevice(mse_core_Logitech.TargetDevice.PER_DEVICE_TARGET_ALL_RGB)
                ' The Logitech SDK takes percentages, so each byte is scaled with integer
                ' division: 128*100\255 = 12800\255 = 50, 255 gives 100, and 0 gives 0.
                mse_core_Logitech.LogiLedFlashLighting(theColor.R * 100 \ 255, theColor.G * 100 \ 255, theColor.B * 100 \ 255, _duration_flash_effects, _interval_flash_effects)
                Thread.Sleep(speedLogitechAnimation)
            End If

            _skin.Dispose()
            _skin = Nothing

            helper.Dispose()
            helper = Nothing

        Catch ex As Exception

        End Try


    End Sub

    ''' <summary>
    ''' Highlights the selected class on Logitech hardware; it does nothing unless the selected
    ''' profile's Class_Color_ON is set. Unlike the loadout methods, it sets no target device
    ''' itself, so it relies on the target left by earlier calls.
    ''' </summary>
    Private Sub LightThreadEnableClassKey()
        Try
            Dim helper As New mse_core_helper
            Dim _skin As New mse_SkinProvider


            If _selectedprofile.Class_Color_ON Then
                Dim targetKey As keyboardNames = helper.getLogitechKey(_selectedprofile.Class_Key)
                Dim theColor As System.Drawing.Color = _skin.ColorFromHSV(_selectedprofile.Class_Color + 360, 1, 1)
                ' The selected loadout's normal hue is read here on every path, so
                ' _selectedLoadout must be non-Nothing even when only the whole-device branch
                ' runs.
                Dim loadoutColor As System.Drawing.Color = _skin.ColorFromHSV(_selectedLoadout.Loadout_Primary_Color + 180, 1, 1)


                ' A device type of 4 takes the per-key path; any other value falls through to one
                ' colour for the whole device.
                If _findkeyb.Logitech_DeviceType = 4 Then

                    If _modeMouse = ModeDevice.Logitech Then
                        ' With a Logitech mouse, the current lighting target is first filled with
                        ' the loadout colour, then InitLightForLogitech_RGBxKey runs, and only
                        ' after that is the class key set, so the class highlight is drawn last
                        ' and stays visible.
                        mse_core_Logitech.LogiLedSetLighting(loadoutColor.R * 100 \ 255, loadoutColor.G * 100 \ 255, loadoutColor.B * 100 \ 255)
                        Thread.Sleep(speedLogitechAnimation)
                        InitLightForLogitech_RGBxKey()

                    End If

                    ' The class key uses the plus-360 hue, the same highlight rule the Razer pass
                    ' uses for the selected class key.
                    mse_core_Logitech.LogiLedSetLightingForKeyWithKeyName(targetKey, theColor.R * 100 \ 255, theColor.G * 100 \ 255, theColor.B * 100 \ 255)

                Else

                    ' On the non-per-key path the whole device takes the class highlight colour,
                    ' and the loadout colour read above goes unused.
                    mse_core_Logitech.LogiLedSetLighting(theColor.R * 100 \ 255, theColor.G * 100 \ 255, theColor.B * 100 \ 255)

                End If

            End If

            _skin.Dispose()
            _skin = Nothing

            helper.Dispose()
            helper = Nothing

        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' Highlights the selected loadout on Logitech hardware with its plus-360 hue, leaving other
    ''' keys as they are; it does nothing when Loadout_Primary_Color_ON is off.
    ''' </summary>
    Private Sub LightLogitechEnableLoadoutKey()
        Try
            Dim helper As New mse_core_helper
            Dim _skin As New mse_SkinProvider


            ' The guard checks the new loadout's own flag, so switching to a loadout with its
            ' colour off leaves no highlight at all.
            If _selectedLoadout.Loadout_Primary_Color_ON Then
                Dim targetKey As keyboardNames = helper.getLogitechKey(_selectedLoadout.Loadout_Key)
                Dim theColor As System.Drawing.Color = _skin.ColorFromHSV(_selectedLoadout.Loadout_Primary_Color + 360, 1, 1)

                ' Per-key keyboards first tint every RGB device when the mouse is Logitech, then
                ' switch to the per-key target for the single loadout key.
                If _findkeyb.Logitech_DeviceType = 4 Then

                    If _modeMouse = ModeDevice.Logitech Then
                        ' Unlike the disable path, this branch does not redraw the per-key layout
                        ' after the all-device colour, so the keyboard may keep that colour until
                        ' something redraws it.
                        mse_core_Logitech.LogiLedSetTargetDevice(mse_core_Logitech.TargetDevice.PER_DEVICE_TARGET_ALL_RGB)
                        mse_core_Logitech.LogiLedSetLighting(theColor.R * 100 \ 255, theColor.G * 100 \ 255, theColor.B * 100 \ 255)

                    End If
                    ' The target has to be switched to per-key before the keyed call, because the
                    ' previous call may have left ALL_RGB selected.
                    mse_core_Logitech.LogiLedSetTargetDevice(mse_core_Logitech.TargetDevice.PER_DEVICE_TARGET_PERKEY_RGB)
                    mse_core_Logitech.LogiLedSetLightingForKeyWithKeyName(targetKey, theColor.R * 100 \ 255, theColor.G * 100 \ 255, theColor.B * 100 \ 255)

                Else

                    ' Without per-key support, the highlight becomes one colour across all RGB
                    ' devices.
                    mse_core_Logitech.LogiLedSetTargetDevice(mse_core_Logitech.TargetDevice.PER_DEVICE_TARGET_ALL_RGB)
                    mse_core_Logitech.LogiLedSetLighting(theColor.R * 100 \ 255, theColor.G * 100 \ 255, theColor.B * 100 \ 255)

                End If

            End If

            _skin.Dispose()
            _skin = Nothing

            helper.Dispose()
            helper = Nothing

        Catch ex As Exception

        End Try

    End Sub
    ''' <summary>
    ''' Restores the previously active loadout's key to its normal plus-180 hue, the counterpart of
    ''' LightLogitechEnableLoadoutKey; it is meant to run before the enable call on a loadout change
    ''' so the old highlight is removed first.
    ''' </summary>
    Private Sub LightLogitechDisableLoadoutKey()
        Try
            Dim helper As New mse_core_helper
            Dim _skin As New mse_SkinProvider


            ' If the old loadout's colour flag is off, nothing is restored, and any highlight left
            ' on its key stays.
            If _oldLoadout.Loadout_Primary_Color_ON Then

                Dim targetKey As keyboardNames = helper.getLogitechKey(_oldLoadout.Loadout_Key)
                ' Plus 180 matches the hue the Razer keyboard pass uses for every non-selected
                ' loadout key, so the restored key matches the initial layout.
                Dim theColor As System.Drawing.Color = _skin.ColorFromHSV(_oldLoadout.Loadout_Primary_Color + 180, 1, 1)

                If _findkeyb.Logitech_DeviceType = 4 Then

                    If _modeMouse = ModeDevice.Logitech Then
                        ' The all-device colour is followed by a pause and a redraw through
                        ' InitLightForLogitech_RGBxKey before the single key is set, so the
                        ' per-key layout is rebuilt after the ALL_RGB call.
                        mse_core_Logitech.LogiLedSetTargetDevice(mse_core_Logitech.TargetDevice.PER_DEVICE_TARGET_ALL_RGB)
                        mse_core_Logitech.LogiLedSetLighting(theColor.R * 100 \ 255, theColor.G * 100 \ 255, theColor.B * 100 \ 255)
                        Thread.Sleep(speedLogitechAnimation)
                        InitLightForLogitech_RGBxKey()

                    End If
                    ' Selecting the per-key target again is needed because
                    ' InitLightForLogitech_RGBxKey or the call above may have left a different
                    ' target active.
                    mse_core_Logitech.LogiLedSetTargetDevice(mse_core_Logitech.TargetDevice.PER_DEVICE_TARGET_PERKEY_RGB)
                    mse_core_Logitech.LogiLedSetLightingForKeyWithKeyName(targetKey, theColor.R * 100 \ 255, theColor.G * 100 \ 255, theColor.B * 100 \ 255)

                Else

                    mse_core_Logitech.LogiLedSetTargetDevice(mse_core_Logitech.TargetDevice.PER_DEVICE_TARGET_ALL_RGB)
                    mse_core_Logitech.LogiLedSetLighting(theColor.R * 100 \ 255, theColor.G * 100 \ 255, theColor.B * 100 \ 255)

                End If

            End If

            _skin.Dispose()
            _skin = Nothing

            helper.Dispose()
            helper = Nothing

        Catch ex As Exception

        End Try

    End Sub

#End Region

#End Region

End Class
