Imports Corale.Colore.Core
Imports Corale.Colore.Razer.Mousepad
Imports DORMELIO.MseService
Imports DORMELIO.MseActiveEmu40
Imports DORMELIO.mse_core_main
Imports DORMELIO.mse_language

Partial Public Class mse_main_Live_BF3
    Inherits System.Windows.Forms.Form

#Region "Light for Logitech/Razer"

    ' Logitech variable

    ' Razer variable

    ' LCD variable logitech
    Dim tLogitechLCD As Threading.Thread

#End Region


#Region "Light for Logitech/Razer - Loadout key"

    ' Function to enabled the Loadout Key Light
    Private Sub LightLogitechEnableLoadoutKey()
        ' Lights the key of the selected loadout, and the Logitech mouse when one is in use, in
        ' the lit colour. The empty Catch swallows every exception, so a failure in any call ends
        ' the method silently and also skips the Dispose calls below.
        Try
            Dim mse_core_helper As New mse_core_helper
            Dim mse_skin As New Mse_LocalDB.mse_SkinProvider

            ' Light enabling the loadout key
            If _selectedLoadout.Loadout_Primary_Color_ON Then

                ' getLogitechKey turns the stored Loadout_Key binding into the keyboardNames value
                ' that the per-key call expects.
                Dim keyName As keyboardNames = mse_core_helper.getLogitechKey(_selectedLoadout.Loadout_Key)
                ' Throughout this file a stored hue gets +360 added for the lit state and +180 for
                ' the dimmed state, and the sum goes to ColorFromHSV with both other arguments
                ' fixed at 1.
                Dim keyColor As Drawing.Color = mse_skin.ColorFromHSV(_selectedLoadout.Loadout_Primary_Color + 360, 1, 1)

                ' Only the combined keyboard-and-mouse device type gets a per-key colour. Every
                ' other device type gets just a whole-mouse colour.
                If _findkeyb.Logitech_DeviceType = mseDeviceImageType.gKeyboard_rgbmouse_rgb Then
                    If _modeMouse = ModeDevice.Logitech Then
                        ' The target device is switched before each lighting call, so each call
                        ' acts on the device chosen just before it.
                        mse_core_Logitech.LogiLedSetTargetDevice(LogiDevice.Mouse)
                        ' Colour channels of 0–255 are scaled to the 0–100 range of these calls by
                        ' integer division, so R=255 gives 100, R=128 gives 12800\255=50 and R=2
                        ' gives 0.
                        mse_core_Logitech.LogiLedSetLighting(keyColor.R * 100 \ 255, keyColor.G * 100 \ 255, keyColor.B * 100 \ 255)
                    End If
                    ' The keyboard key is written last, after the mouse, on the combined device.
                    mse_core_Logitech.LogiLedSetTargetDevice(LogiDevice.Keyboard)
                    mse_core_Logitech.LogiLedSetLightingForKeyWithKeyName(keyName, keyColor.R * 100 \ 255, keyColor.G * 100 \ 255, keyColor.B * 100 \ 255)
                Else
                    ' On devices without per-key lighting, the loadout colour goes to the mouse as
                    ' a single colour.
                    mse_core_Logitech.LogiLedSetTargetDevice(LogiDevice.Mouse)
                    mse_core_Logitech.LogiLedSetLighting(keyColor.R * 100 \ 255, keyColor.G * 100 \ 255, keyColor.B * 100 \ 255)
                End If
            End If

            ' Disposal runs only when no call above has thrown, because it sits inside the same
            ' Try.
            mse_skin.Dispose()
            mse_skin = Nothing
            mse_core_helper.Dispose()
            mse_core_helper = Nothing
        Catch ex As Exception
        End Try
    End Sub

    ' Function to disabled the Loadout Key Light
    Private Sub LightLogitechDisableLoadoutKey()
        ' Mirrors LightLogitechEnableLoadoutKey for the previous loadout held in _oldLoadout,
        ' using the dimmed +180 offset instead of +360.
        Try
            Dim mse_core_helper As New mse_core_helper
            Dim mse_skin As New Mse_LocalDB.mse_SkinProvider

            If _oldLoadout.Loadout_Primary_Color_ON Then

                Dim keyName As keyboardNames = mse_core_helper.getLogitechKey(_oldLoadout.Loadout_Key)
                ' For example, a stored hue of 30 becomes 210 here, against 390 when the same
                ' loadout is lit.
                Dim keyColor As Drawing.Color = mse_skin.ColorFromHSV(_oldLoadout.Loadout_Primary_Color + 180, 1, 1)

                If _findkeyb.Logitech_DeviceType = mseDeviceImageType.gKeyboard_rgbmouse_rgb Then

                    If _modeMouse = ModeDevice.Logitech Then
                        mse_core_Logitech.LogiLedSetTargetDevice(LogiDevice.Mouse)
                        mse_core_Logitech.LogiLedSetLighting(keyColor.R * 100 \ 255, keyColor.G * 100 \ 255, keyColor.B * 100 \ 255)
                        ' Blocks the calling thread for speedLogitechAnimation milliseconds, so
                        ' the mouse shows the dimmed colour at least that long before
                        ' InitLightForLogitech_RGBxKey runs.
                        Threading.Thread.Sleep(speedLogitechAnimation)
                        InitLightForLogitech_RGBxKey()
                    End If
                    ' The target is set again to Keyboard, because the
                    ' InitLightForLogitech_RGBxKey call and the mouse calls above may leave a
                    ' different target.
                    mse_core_Logitech.LogiLedSetTargetDevice(LogiDevice.Keyboard)
                    mse_core_Logitech.LogiLedSetLightingForKeyWithKeyName(keyName, keyColor.R * 100 \ 255, keyColor.G * 100 \ 255, keyColor.B * 100 \ 255)
                Else
                    mse_core_Logitech.LogiLedSetTargetDevice(LogiDevice.Mouse)
                    mse_core_Logitech.LogiLedSetLighting(keyColor.R * 100 \ 255, keyColor.G * 100 \ 255, keyColor.B * 100 \ 255)
                End If
            End If

            mse_skin.Dispose()
            mse_skin = Nothing
            mse_core_helper.Dispose()
            mse_core_helper = Nothing
        Catch ex As Exception
        End Try
    End Sub

#End Region


#Region "Light for Logitech"

    ' Logitech Keyboard
    Private Sub LightLogitechKeyboardLedSkiPosition()

        ' Works in two phases. First it dims the key of the slot in OldSkiPosition, on the
        ' combined device only. Then it lights the key of the slot in ActiveSkiPosition and gives
        ' the mouse a colour taken from the loadout or from mse_light_color. Slots 1 to 6 are
        ' primary, secondary, gadget one, gadget two, grenade and knife.
        Try
            Dim mse_core_helper As New mse_core_helper
            Dim mse_skin As New Mse_LocalDB.mse_SkinProvider

            ' Defined the main variable
            Dim main_color As Drawing.Color
            ' second_color is the colour for the mouse. main_color is the colour for the keyboard
            ' key.
            Dim second_color As Drawing.Color
            ' Both phases reuse keyName and main_color. When a branch does not match, or its
            ' colour flag is off, the variables keep whatever they held before, and the values are
            ' still sent.
            Dim keyName As keyboardNames

            ' Disabled the old settings
            If _findkeyb.Logitech_DeviceType = mseDeviceImageType.gKeyboard_rgbmouse_rgb Then
                ' The dimming step runs only for the combined device type, because only that type
                ' lights individual keys.
                If OldSkiPosition = 1 Then
                    If _mseBF3KeyBinding.Primary_Color_ON Then
                        keyName = mse_core_helper.getLogitechKey(_mseBF3KeyBinding.Primary_Key)
                        main_color = mse_skin.ColorFromHSV(_mseBF3KeyBinding.Primary_Color + 180, 1, 1)
                    End If
                ElseIf OldSkiPosition = 2 Then
                    If _mseBF3KeyBinding.Secondary_Color_ON Then
                        keyName = mse_core_helper.getLogitechKey(_mseBF3KeyBinding.Secondary_Key)
                        main_color = mse_skin.ColorFromHSV(_mseBF3KeyBinding.Secondary_Color + 180, 1, 1)
                    End If
                ElseIf OldSkiPosition = 3 Then
                    If _mseBF3KeyBinding.GadgetOne_Color_ON Then
                        keyName = mse_core_helper.getLogitechKey(_mseBF3KeyBinding.GadgetOne_Key)
                        main_color = mse_skin.ColorFromHSV(_mseBF3KeyBinding.GadgetOne_Color + 180, 1, 1)
                    End If
                ElseIf OldSkiPosition = 4 Then
                    If _mseBF3KeyBinding.GadgetTwo_Color_ON Then
                        keyName = mse_core_helper.getLogitechKey(_mseBF3KeyBinding.GadgetTwo_Key)
                        main_color = mse_skin.ColorFromHSV(_mseBF3KeyBinding.GadgetTwo_Color + 180, 1, 1)
                    End If
                ElseIf OldSkiPosition = 5 Then
                    If _mseBF3KeyBinding.Grenade_Color_ON Then
                        keyName = mse_core_helper.getLogitechKey(_mseBF3KeyBinding.Grenade_Key)
                        main_color = mse_skin.ColorFromHSV(_mseBF3KeyBinding.Grenade_Color + 180, 1, 1)
                    End If
                ElseIf OldSkiPosition = 6 Then
                    If _mseBF3KeyBinding.Knife_Color_ON Then
                        keyName = mse_core_helper.getLogitechKey(_mseBF3KeyBinding.Knife_Key)
                        main_color = mse_skin.ColorFromHSV(_mseBF3KeyBinding.Knife_Color + 180, 1, 1)
                    End If
                End If
                ' This call runs for every OldSkiPosition value, including values outside 1 to 6.
                mse_core_Logitech.LogiLedSetTargetDevice(LogiDevice.Keyboard)
                mse_core_Logitech.LogiLedSetLightingForKeyWithKeyName(keyName, main_color.R * 100 \ 255, main_color.G * 100 \ 255, main_color.B * 100 \ 255)

            End If

            ' Choose the color
            If ActiveSkiPosition = 1 Then
                ' For slot 1, the key shows the binding's own primary hue. The mouse shows the
                ' loadout's primary hue, lit when Active is set and dimmed when it is not.
                If _mseBF3KeyBinding.Primary_Color_ON Then
                    keyName = mse_core_helper.getLogitechKey(_mseBF3KeyBinding.Primary_Key)
                    main_color = mse_skin.ColorFromHSV(_mseBF3KeyBinding.Primary_Color + 360, 1, 1)
                End If
                ' Active only decides between +360 and +180 for the loadout hue. The key
                ' colour is always lit in this phase.
                If Active Then
                    second_color = mse_skin.ColorFromHSV(_selectedLoadout.Loadout_Primary_Color + 360, 1, 1)
                Else
                    second_color = mse_skin.ColorFromHSV(_selectedLoadout.Loadout_Primary_Color + 180, 1, 1)
                End If
            ElseIf ActiveSkiPosition = 2 Then
                ' Slot 2 follows the same pattern as slot 1, using the secondary key and the
                ' loadout's secondary hue for the mouse.
                If _mseBF3KeyBinding.Secondary_Color_ON Then
                    keyName = mse_core_helper.getLogitechKey(_mseBF3KeyBinding.Secondary_Key)
                    main_color = mse_skin.ColorFromHSV(_mseBF3KeyBinding.Secondary_Color + 360, 1, 1)
                End If
                If Active Then
                    second_color = mse_skin.ColorFromHSV(_selectedLoadout.Loadout_Secondary_Color + 360, 1, 1)
                Else
                    second_color = mse_skin.ColorFromHSV(_selectedLoadout.Loadout_Secondary_Color + 180, 1, 1)
                End If
            ElseIf ActiveSkiPosition = 3 Then
                If _mseBF3KeyBinding.GadgetOne_Color_ON Then
                    keyName = mse_core_helper.getLogitechKey(_mseBF3KeyBinding.GadgetOne_Key)
                    main_color = mse_skin.ColorFromHSV(_mseBF3KeyBinding.GadgetOne_Color + 360, 1, 1)
                End If
                ' Gadget, grenade and knife slots have no loadout hue, so the mouse takes
                ' mse_light_color dimmed, whatever Active says.
                second_color = mse_skin.ColorFromHSV(mse_light_color + 180, 1, 1)
            ElseIf ActiveSkiPosition = 4 Then
                If _mseBF3KeyBinding.GadgetTwo_Color_ON Then
                    keyName = mse_core_helper.getLogitechKey(_mseBF3KeyBinding.GadgetTwo_Key)
                    main_color = mse_skin.ColorFromHSV(_mseBF3KeyBinding.GadgetTwo_Color + 360, 1, 1)
                End If
                second_color = mse_skin.ColorFromHSV(mse_light_color + 180, 1, 1)
            ElseIf ActiveSkiPosition = 5 Then
                If _mseBF3KeyBinding.Grenade_Color_ON Then
                    keyName = mse_core_helper.getLogitechKey(_mseBF3KeyBinding.Grenade_Key)
                    main_color = mse_skin.ColorFromHSV(_mseBF3KeyBinding.Grenade_Color + 360, 1, 1)
                End If
                second_color = mse_skin.ColorFromHSV(mse_light_color + 180, 1, 1)
            ElseIf ActiveSkiPosition = 6 Then
                If _mseBF3KeyBinding.Knife_Color_ON Then
                    keyName = mse_core_helper.getLogitechKey(_mseBF3KeyBinding.Knife_Key)
                    main_color = mse_skin.ColorFromHSV(_mseBF3KeyBinding.Knife_Color + 360, 1, 1)
                End If
                second_color = mse_skin.ColorFromHSV(mse_light_color + 180, 1, 1)
            End If
            ' On the combined device, the mouse colour goes first, followed by a pause of
            ' speedLogitechAnimation milliseconds and then the key. On other devices, only the
            ' mouse is lit, after the optional LCD refresh.
            If _findkeyb.Logitech_DeviceType = mseDeviceImageType.gKeyboard_rgbmouse_rgb Then
                If _modeMouse = ModeDevice.Logitech Then
                    mse_core_Logitech.LogiLedSetTargetDevice(LogiDevice.Mouse)
                    mse_core_Logitech.LogiLedSetLighting(second_color.R * 100 \ 255, second_color.G * 100 \ 255, second_color.B * 100 \ 255)
                    ' The pause also delays the key update, so the key changes after the mouse
                    ' rather than at the same moment.
                    Threading.Thread.Sleep(speedLogitechAnimation)
                End If
                mse_core_Logitech.LogiLedSetTargetDevice(LogiDevice.Keyboard)
                mse_core_Logitech.LogiLedSetLightingForKeyWithKeyName(keyName, main_color.R * 100 \ 255, main_color.G * 100 \ 255, main_color.B * 100 \ 255)
            Else
                ' The LCD is refreshed only when both _localActiveLCD and Active are true.
                If _localActiveLCD And Active Then
                    ' A thread that is still running is interrupted and then replaced without
                    ' waiting. In .NET, Interrupt only takes effect once that thread blocks,
                    ' sleeps or waits, so the old run may overlap the new one for a time.
                    If tLogitechLCD.IsAlive Then
                        tLogitechLCD.Interrupt()
                        ' Each refresh gets a fresh Thread object, because a .NET Thread cannot be
                        ' started twice.
                        tLogitechLCD = New Threading.Thread(AddressOf Lcd_UpdateEnabledLoadout)
                        tLogitechLCD.Start()
                    Else
                        tLogitechLCD = New Threading.Thread(AddressOf Lcd_UpdateEnabledLoadout)
                        tLogitechLCD.Start()
                    End If
                End If
                ' In this branch the main_color worked out above is never sent. The mouse gets
                ' second_color only.
                mse_core_Logitech.LogiLedSetTargetDevice(LogiDevice.Mouse)
                mse_core_Logitech.LogiLedSetLighting(second_color.R * 100 \ 255, second_color.G * 100 \ 255, second_color.B * 100 \ 255)
            End If
            mse_skin.Dispose()
            mse_skin = Nothing
            mse_core_helper.Dispose()
            mse_core_helper = Nothing
        Catch ex As Exception
        End Try
    End Sub

    ' Logitech Mouse - only for V2 mouse
    Private Sub LightLogitechMouseLedPosition()
        ' Sets the mouse alone to a dimmed colour for the active slot, whatever Active says. Slot
        ' 1 uses the loadout's primary hue, slot 2 its secondary hue, and every other value uses
        ' mse_light_color. It does not check any colour flag.
        Try
            Dim mse_core_helper As New mse_core_helper
            Dim mse_skin As New Mse_LocalDB.mse_SkinProvider
            Dim second_color As Drawing.Color

            ' Choose the color
            If ActiveSkiPosition = 1 Then
                second_color = mse_skin.ColorFromHSV(_selectedLoadout.Loadout_Primary_Color + 180, 1, 1)
            ElseIf ActiveSkiPosition = 2 Then
                second_color = mse_skin.ColorFromHSV(_selectedLoadout.Loadout_Secondary_Color + 180, 1, 1)
            Else
                ' This Else also catches ActiveSkiPosition values outside 1 to 6, such as 0.
                second_color = mse_skin.ColorFromHSV(mse_light_color + 180, 1, 1)
            End If

            mse_core_Logitech.LogiLedSetTargetDevice(LogiDevice.Mouse)
            mse_core_Logitech.LogiLedSetLighting(second_color.R * 100 \ 255, second_color.G * 100 \ 255, second_color.B * 100 \ 255)
            ' The pause comes after the colour is set, so callers that run next see at least
            ' speedLogitechAnimation milliseconds of this colour.
            Threading.Thread.Sleep(speedLogitechAnimation)

            mse_skin.Dispose()
            mse_skin = Nothing
            mse_core_helper.Dispose()
            mse_core_helper = Nothing
        Catch ex As Exception
        End Try
    End Sub

#End Region


#Region "Light for Razer"

    ' Razer Keyboard
    Private Sub LightRazerKeyboardLedPosition()
        ' Razer version of the two-phase slot update. Each branch writes its own key at once, so a
        ' slot that does not match or has its flag off sends nothing. The calls for the mouse and
        ' the pad sit outside the Initialized check and run even when Chroma is not ready.
        Try
            If Chroma.Instance.Initialized Then
                Dim mse_core_razer As New mse_core_razer
                Dim mse_skin As New Mse_LocalDB.mse_SkinProvider

                ' Defined the main variable
                Dim main_color As Drawing.Color
                ' RGB holds the colour packed into one value, with red in the high byte, as
                ' FromRgb receives it.
                Dim RGB As UInteger
                Dim keyName As Corale.Colore.Razer.Keyboard.Key

                ' Set the keyboard
                Dim p = Chroma.Instance.Keyboard

                ' Disabled the old settings
                If OldSkiPosition = 1 Then
                    If _mseBF3KeyBinding.Primary_Color_ON Then
                        keyName = mse_core_razer.getRazerKey(_mseBF3KeyBinding.Primary_Key)
                        main_color = mse_skin.ColorFromHSV(_mseBF3KeyBinding.Primary_Color + 180, 1, 1)
                        ' For example, R=255, G=128, B=0 gives 255*65536 + 128*256 + 0 = 16744448,
                        ' which is 0xFF8000.
                        RGB = CUInt(main_color.R * 65536 + main_color.G * 256 + main_color.B)
                        p.SetKey(keyName, Corale.Colore.Core.Color.FromRgb(RGB), False)
                    End If
                ElseIf OldSkiPosition = 2 Then
                    If _mseBF3KeyBinding.Secondary_Color_ON Then
                        keyName = mse_core_razer.getRazerKey(_mseBF3KeyBinding.Secondary_Key)
                        main_color = mse_skin.ColorFromHSV(_mseBF3KeyBinding.Secondary_Color + 180, 1, 1)
                        RGB = CUInt(main_color.R * 65536 + main_color.G * 256 + main_color.B)
                        p.SetKey(keyName, Corale.Colore.Core.Color.FromRgb(RGB), False)
                    End If
                ElseIf OldSkiPosition = 3 Then
                    If _mseBF3KeyBinding.GadgetOne_Color_ON Then
                        keyName = mse_core_razer.getRazerKey(_mseBF3KeyBinding.GadgetOne_Key)
                        main_color = mse_skin.ColorFromHSV(_mseBF3KeyBinding.GadgetOne_Color + 180, 1, 1)
                        RGB = CUInt(main_color.R * 65536 + main_color.G * 256 + main_color.B)
                        p.SetKey(keyName, Corale.Colore.Core.Color.FromRgb(RGB), False)
                    End If
                ElseIf OldSkiPosition = 4 Then
                    If _mseBF3KeyBinding.GadgetTwo_Color_ON Then
                        keyName = mse_core_razer.getRazerKey(_mseBF3KeyBinding.GadgetTwo_Key)
                        main_color = mse_skin.ColorFromHSV(_mseBF3KeyBinding.GadgetTwo_Color + 180, 1, 1)
                        RGB = CUInt(main_color.R * 65536 + main_color.G * 256 + main_color.B)
                        p.SetKey(keyName, Corale.Colore.Core.Color.FromRgb(RGB), False)
                    End If
                ElseIf OldSkiPosition = 5 Then
                    If _mseBF3KeyBinding.Grenade_Color_ON Then
                        keyName = mse_core_razer.getRazerKey(_mseBF3KeyBinding.Grenade_Key)
                        main_color = mse_skin.ColorFromHSV(_mseBF3KeyBinding.Grenade_Color + 180, 1, 1)
                        RGB = CUInt(main_color.R * 65536 + main_color.G * 256 + main_color.B)
                        p.SetKey(keyName, Corale.Colore.Core.Color.FromRgb(RGB), False)
                    End If
                ElseIf OldSkiPosition = 6 Then
                    If _mseBF3KeyBinding.Knife_Color_ON Then
                        keyName = mse_core_razer.getRazerKey(_mseBF3KeyBinding.Knife_Key)
                        main_color = mse_skin.ColorFromHSV(_mseBF3KeyBinding.Knife_Color + 180, 1, 1)
                        RGB = CUInt(main_color.R * 65536 + main_color.G * 256 + main_color.B)
                        p.SetKey(keyName, Corale.Colore.Core.Color.FromRgb(RGB), False)
                    End If
                End If

                ' Choose the color
                If ActiveSkiPosition = 1 Then
                    ' Lighting starts only after the dimming step, so when OldSkiPosition equals
                    ' ActiveSkiPosition the lit colour is the one that stays.
                    If _mseBF3KeyBinding.Primary_Color_ON Then
                        keyName = mse_core_razer.getRazerKey(_mseBF3KeyBinding.Primary_Key)
                        main_color = mse_skin.ColorFromHSV(_mseBF3KeyBinding.Primary_Color + 360, 1, 1)
                        RGB = CUInt(main_color.R * 65536 + main_color.G * 256 + main_color.B)
                        p.SetKey(keyName, Corale.Colore.Core.Color.FromRgb(RGB), False)
                    End If
                ElseIf ActiveSkiPosition = 2 Then
                    If _mseBF3KeyBinding.Secondary_Color_ON Then
                        keyName = mse_core_razer.getRazerKey(_mseBF3KeyBinding.Secondary_Key)
                        main_color = mse_skin.ColorFromHSV(_mseBF3KeyBinding.Secondary_Color + 360, 1, 1)
                        RGB = CUInt(main_color.R * 65536 + main_color.G * 256 + main_color.B)
                        p.SetKey(keyName, Corale.Colore.Core.Color.FromRgb(RGB), False)
                    End If
                ElseIf ActiveSkiPosition = 3 Then
                    If _mseBF3KeyBinding.GadgetOne_Color_ON Then
                        keyName = mse_core_razer.getRazerKey(_mseBF3KeyBinding.GadgetOne_Key)
                        main_color = mse_skin.ColorFromHSV(_mseBF3KeyBinding.GadgetOne_Color + 360, 1, 1)
                        RGB = CUInt(main_color.R * 65536 + main_color.G * 256 + main_color.B)
                        p.SetKey(keyName, Corale.Colore.Core.Color.FromRgb(RGB), False)
                    End If
                ElseIf ActiveSkiPosition = 4 Then
                    If _mseBF3KeyBinding.GadgetTwo_Color_ON Then
                        keyName = mse_core_razer.getRazerKey(_mseBF3KeyBinding.GadgetTwo_Key)
                        main_color = mse_skin.ColorFromHSV(_mseBF3KeyBinding.GadgetTwo_Color + 360, 1, 1)
                        RGB = CUInt(main_color.R * 65536 + main_color.G * 256 + main_color.B)
                        p.SetKey(keyName, Corale.Colore.Core.Color.FromRgb(RGB), False)
                    End If
                ElseIf ActiveSkiPosition = 5 Then
                    If _mseBF3KeyBinding.Grenade_Color_ON Then
                        keyName = mse_core_razer.getRazerKey(_mseBF3KeyBinding.Grenade_Key)
                        main_color = mse_skin.ColorFromHSV(_mseBF3KeyBinding.Grenade_Color + 360, 1, 1)
                        RGB = CUInt(main_color.R * 65536 + main_color.G * 256 + main_color.B)
                        p.SetKey(keyName, Corale.Colore.Core.Color.FromRgb(RGB), False)
                    End If
                ElseIf ActiveSkiPosition = 6 Then
                    If _mseBF3KeyBinding.Knife_Color_ON Then
                        keyName = mse_core_razer.getRazerKey(_mseBF3KeyBinding.Knife_Key)
                        main_color = mse_skin.ColorFromHSV(_mseBF3KeyBinding.Knife_Color + 360, 1, 1)
                        RGB = CUInt(main_color.R * 65536 + main_color.G * 256 + main_color.B)
                        p.SetKey(keyName, Corale.Colore.Core.Color.FromRgb(RGB), False)
                    End If
                End If

                ' Clear object
                p = Nothing
            End If

            ' Choose the second device
            If _modeMouse = ModeDevice.Razer Then
                ' Each of these methods checks Chroma.Instance.Initialized itself before touching
                ' its device.
                LightRazerMouseLedPosition()
            End If
            ' The pad is driven from here even though LightRazerMouseLedPosition also calls
            ' LightRazerPadLedPosition when _modePad is Razer.
            If _modePad = ModeDevice.Razer Then
                LightRazerPadLedPosition()
            End If
        Catch ex As Exception
        End Try
    End Sub

    ' Razer Mouse
    Private Sub LightRazerMouseLedPosition()
        ' Lights the Razer mouse strips in two groups. Strips 1–7 take the primary colour and
        ' strips 8–14 take the secondary colour. Each strip is set in turn with a pause of
        ' speedRazerAnimation milliseconds after it, so the colour sweeps along the strip.
        Try
            'Ok we're using Colore
            If Chroma.Instance.Initialized Then
                Dim mse_core_razer As New mse_core_razer
                Dim RGB As UInteger
                Dim mse_skin As New Mse_LocalDB.mse_SkinProvider

                ' Init the main color
                Dim main_color As Drawing.Color
                Dim second_color As Drawing.Color

                ' For the selected loadout
                Dim check_color As Integer
                Dim check_sub_color As Integer
                ' Initialize
                check_color = 180
                ' These are the defaults when Active is false. The hue of the active slot is
                ' dimmed (+180) and the hue of the other slot is lit (+360).
                check_sub_color = 360

                ' Reinitialize
                If Active Then
                    ' When Active is true the offsets swap, so the active slot's hue is lit and
                    ' the other one is dimmed.
                    check_color = 360
                    check_sub_color = 180
                End If

                ' Set the mouse
                Dim p = Chroma.Instance.Mouse

                ' For example, with ActiveSkiPosition=1 and Active=True, strips 1–7 use
                ' Loadout_Primary_Color+360 and strips 8–14 use Loadout_Secondary_Color+180.
                If ActiveSkiPosition = 1 Then
                    main_color = mse_skin.ColorFromHSV(_selectedLoadout.Loadout_Primary_Color + check_color, 1, 1)
                    second_color = mse_skin.ColorFromHSV(_selectedLoadout.Loadout_Secondary_Color + check_sub_color, 1, 1)
                ElseIf ActiveSkiPosition = 2 Then
                    main_color = mse_skin.ColorFromHSV(_selectedLoadout.Loadout_Primary_Color + check_sub_color, 1, 1)
                    second_color = mse_skin.ColorFromHSV(_selectedLoadout.Loadout_Secondary_Color + check_color, 1, 1)
                Else
                    ' Slots other than 1 and 2 set both groups to the same dimmed mse_light_color.
                    main_color = mse_skin.ColorFromHSV(mse_light_color + 180, 1, 1)
                    second_color = mse_skin.ColorFromHSV(mse_light_color + 180, 1, 1)
                End If

                ' Primary Color
                If _selectedLoadout.Loadout_Primary_Color_ON Then
                    RGB = CUInt(main_color.R * 65536 + main_color.G * 256 + main_color.B)
                    p.SetLed(Corale.Colore.Razer.Mouse.Led.Strip1, Corale.Colore.Core.Color.FromRgb(RGB), False)
                    ' With both groups on, the method makes 14 pauses. At speedRazerAnimation=25
                    ' that blocks the caller for 14×25=350 ms.
                    Threading.Thread.Sleep(speedRazerAnimation)
                    p.SetLed(Corale.Colore.Razer.Mouse.Led.Strip2, Corale.Colore.Core.Color.FromRgb(RGB), False)
                    Threading.Thread.Sleep(speedRazerAnimation)
                    p.SetLed(Corale.Colore.Razer.Mouse.Led.Strip3, Corale.Colore.Core.Color.FromRgb(RGB), False)
                    Threading.Thread.Sleep(speedRazerAnimation)
                    p.SetLed(Corale.Colore.Razer.Mouse.Led.Strip4, Corale.Colore.Core.Color.FromRgb(RGB), False)
                    Threading.Thread.Sleep(speedRazerAnimation)
                    p.SetLed(Corale.Colore.Razer.Mouse.Led.Strip5, Corale.Colore.Core.Color.FromRgb(RGB), False)
                    Threading.Thread.Sleep(speedRazerAnimation)
                    p.SetLed(Corale.Colore.Razer.Mouse.Led.Strip6, Corale.Colore.Core.Color.FromRgb(RGB), False)
                    Threading.Thread.Sleep(speedRazerAnimation)
                    p.SetLed(Corale.Colore.Razer.Mouse.Led.Strip7, Corale.Colore.Core.Color.FromRgb(RGB), False)
                    Threading.Thread.Sleep(speedRazerAnimation)
                End If

                ' Second Color
                If _selectedLoadout.Loadout_Secondary_Color_ON Then
                    ' Strips 8–14 are written only when Loadout_Secondary_Color_ON is set,
                    ' independently of the primary flag.
                    RGB = CUInt(second_color.R * 65536 + second_color.G * 256 + second_color.B)
                    p.SetLed(Corale.Colore.Razer.Mouse.Led.Strip8, Corale.Colore.Core.Color.FromRgb(RGB), False)
                    Threading.Thread.Sleep(speedRazerAnimation)
                    p.SetLed(Corale.Colore.Razer.Mouse.Led.Strip9, Corale.Colore.Core.Color.FromRgb(RGB), False)
                    Threading.Thread.Sleep(speedRazerAnimation)
                    p.SetLed(Corale.Colore.Razer.Mouse.Led.Strip10, Corale.Colore.Core.Color.FromRgb(RGB), False)
                    Threading.Thread.Sleep(speedRazerAnimation)
                    p.SetLed(Corale.Colore.Razer.Mouse.Led.Strip11, Corale.Colore.Core.Color.FromRgb(RGB), False)
                    Threading.Thread.Sleep(speedRazerAnimation)
                    p.SetLed(Corale.Colore.Razer.Mouse.Led.Strip12, Corale.Colore.Core.Color.FromRgb(RGB), False)
                    Threading.Thread.Sleep(speedRazerAnimation)
                    p.SetLed(Corale.Colore.Razer.Mouse.Led.Strip13, Corale.Colore.Core.Color.FromRgb(RGB), False)
                    Threading.Thread.Sleep(speedRazerAnimation)
                    p.SetLed(Corale.Colore.Razer.Mouse.Led.Strip14, Corale.Colore.Core.Color.FromRgb(RGB), False)
                    Threading.Thread.Sleep(speedRazerAnimation)
                End If

                ' Clear object
                p = Nothing
                mse_skin.Dispose()
                mse_skin = Nothing
                mse_core_razer.Dispose()
                mse_core_razer = Nothing
            End If

            ' Choose the second device
            If _modePad = ModeDevice.Razer Then
                ' The pad update runs after the mouse sweep has finished, so it starts late by the
                ' full sweep time.
                LightRazerPadLedPosition()
            End If
        Catch ex As Exception
        End Try
    End Sub

    ' Razer MousePad
    Private Sub LightRazerPadLedPosition()
        ' Sets the whole Razer mousepad to one colour for the active slot and then pauses for
        ' speedRazerAnimation milliseconds. Unlike the mouse, it does not check any loadout colour
        ' flag.
        Try
            'Ok we're using Colore
            If Chroma.Instance.Initialized Then
                Dim mse_core_razer As New mse_core_razer
                Dim RGB As Corale.Colore.Core.Color
                Dim colorNew As UInteger
                Dim mse_skin As New Mse_LocalDB.mse_SkinProvider

                ' Init the main color
                Dim main_color As Drawing.Color

                ' For the selected loadout
                Dim check_color As Integer
                ' Initialize
                check_color = 180

                ' Reinitialize
                If Active Then
                    ' Active selects the lit +360 offset. Otherwise the slot hue is dimmed with
                    ' +180.
                    check_color = 360
                End If

                ' Set the pad
                Dim p = Chroma.Instance.Mousepad

                If ActiveSkiPosition = 1 Then
                    main_color = mse_skin.ColorFromHSV(_selectedLoadout.Loadout_Primary_Color + check_color, 1, 1)
                ElseIf ActiveSkiPosition = 2 Then
                    main_color = mse_skin.ColorFromHSV(_selectedLoadout.Loadout_Secondary_Color + check_color, 1, 1)
                Else
                    ' Every slot except 1 and 2 gets mse_light_color dimmed, whatever Active says.
                    main_color = mse_skin.ColorFromHSV(mse_light_color + 180, 1, 1)
                End If
                ' The packing is the same as for the keyboard and mouse: R*65536 + G*256 + B.
                colorNew = CUInt(main_color.R * 65536 + main_color.G * 256 + main_color.B)
                ' The packed value passes through the Colore Color variable and is turned back
                ' into a UInteger with CUInt before FromRgb.
                RGB = colorNew
                ' The cast to IDevice gives access to SetAll, which paints the entire pad in a
                ' single call.
                DirectCast(p, Corale.Colore.Core.IDevice).SetAll(Corale.Colore.Core.Color.FromRgb(CUInt(RGB)))
                Threading.Thread.Sleep(speedRazerAnimation)

                ' Clear object
                p = Nothing
                mse_skin.Dispose()
                mse_skin = Nothing
                mse_core_razer.Dispose()
                mse_core_razer = Nothing
            End If
        Catch ex As Exception
        End Try
    End Sub

#End Region


#Region "Light for Logitech/Razer - Av. Class"

    ' Function to disabled the Loadout Key Light
    Private Sub LightLogitechDisableClassKey()
        ' Dims the class key of the previous profile held in _oldProfile, using the +180 offset.
        ' Exceptions are swallowed in the same way as in the other methods.
        Try
            Dim mse_core_helper As New mse_core_helper
            Dim mse_skin As New Mse_LocalDB.mse_SkinProvider

            If _oldProfile.Class_Color_ON And _modeKeyboard = ModeDevice.Logitech Then
                Dim keyName As keyboardNames = mse_core_helper.getLogitechKey(_oldProfile.Class_Key)
                Dim keyColor As Drawing.Color = mse_skin.ColorFromHSV(_oldProfile.Class_Color + 180, 1, 1)

                If _findkeyb.Logitech_DeviceType = mseDeviceImageType.gKeyboard_rgbmouse_rgb Then
                    mse_core_Logitech.LogiLedSetTargetDevice(LogiDevice.Keyboard)
                    ' On the combined device only the class key changes. Other device types send
                    ' the colour to the whole mouse instead.
                    mse_core_Logitech.LogiLedSetLightingForKeyWithKeyName(keyName, keyColor.R * 100 \ 255, keyColor.G * 100 \ 255, keyColor.B * 100 \ 255)
                Else
                    mse_core_Logitech.LogiLedSetTargetDevice(LogiDevice.Mouse)
                    mse_core_Logitech.LogiLedSetLighting(keyColor.R * 100 \ 255, keyColor.G * 100 \ 255, keyColor.B * 100 \ 255)
                End If
            End If

            mse_skin.Dispose()
            mse_skin = Nothing
            mse_core_helper.Dispose()
            mse_core_helper = Nothing
        Catch ex As Exception
        End Try
    End Sub

    ' Function to disabled the Loadout Key Light
    Private Sub LightRazerDisableClassKey()
        ' Razer counterpart of LightLogitechDisableClassKey. It dims _oldProfile's class key when
        ' Chroma is initialized and Class_Color_ON is set, and it does not check _modeKeyboard.
        Try
            If Chroma.Instance.Initialized Then
                Dim mse_core_razer As New mse_core_razer
                Dim RGB As UInteger
                Dim mse_skin As New Mse_LocalDB.mse_SkinProvider

                ' Set the keyboard
                Dim p = Chroma.Instance.Keyboard

                ' Primary Color
                If _oldProfile.Class_Color_ON Then
                    Dim keyName As Corale.Colore.Razer.Keyboard.Key = mse_core_razer.getRazerKey(_oldProfile.Class_Key)
                    Dim key_color As Drawing.Color = mse_skin.ColorFromHSV(_oldProfile.Class_Color + 180, 1, 1)
                    ' The colour is packed the same way as elsewhere, with red × 65536 + green ×
                    ' 256 + blue.
                    RGB = CUInt(key_color.R * 65536 + key_color.G * 256 + key_color.B)
                    p.SetKey(keyName, Corale.Colore.Core.Color.FromRgb(RGB), False)
                End If

                ' Clear object
                p = Nothing
                mse_skin.Dispose()
                mse_skin = Nothing
                mse_core_razer.Dispose()
                mse_core_razer = Nothing
            End If
        Catch ex As Exception
        End Try
    End Sub

#End Region


#Region "Light for Logitech/Razer - Loadout key"

    ' Function to enabled the Loadout Key Light
    Private Sub LightRazerEnableLoadoutKey()
        ' Lights the selected loadout's key on the Razer keyboard in its lit primary hue. It then
        ' hands the loadout display on to the Razer mouse or the pad, outside the Initialized
        ' check.
        Try
            If Chroma.Instance.Initialized Then
                Dim mse_core_razer As New mse_core_razer
                Dim key_color As Drawing.Color
                Dim RGB As UInteger
                Dim mse_skin As New Mse_LocalDB.mse_SkinProvider

                ' Set the keyboard
                Dim p = Chroma.Instance.Keyboard

                ' Primary Color
                If _selectedLoadout.Loadout_Primary_Color_ON Then
                    Dim keyName As Corale.Colore.Razer.Keyboard.Key = mse_core_razer.getRazerKey(_selectedLoadout.Loadout_Key)
                    ' The +360 offset gives the lit state, matching LightLogitechEnableLoadoutKey.
                    key_color = mse_skin.ColorFromHSV(_selectedLoadout.Loadout_Primary_Color + 360, 1, 1)
                    RGB = CUInt(key_color.R * 65536 + key_color.G * 256 + key_color.B)
                    p.SetKey(keyName, Corale.Colore.Core.Color.FromRgb(RGB), False)
                End If

                ' Clear object
                p = Nothing
                mse_skin.Dispose()
                mse_skin = Nothing
                mse_core_razer.Dispose()
                mse_core_razer = Nothing
            End If

            ' Choose the second device
            If _modeMouse = ModeDevice.Razer Then
                ' When the mouse is Razer, LightRazerMouseEnableLoadoutKey is the only follow-up
                ' call.
                LightRazerMouseEnableLoadoutKey()
            End If
            ' The pad is handled directly only when the mouse is not Razer. With both set to
            ' Razer, only the mouse method is called from here.
            If _modePad = ModeDevice.Razer And Not _modeMouse = ModeDevice.Razer Then
                LightRazerPadEnableLoadoutKey()
            End If
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' OldSkiPosition is the slot whose key is dimmed before the new slot is lit. Only the two
    ''' keyboard slot methods read it.
    ''' </summary>
    Dim OldSkiPosition As Integer

    ''' <summary>
    ''' When this flag and Active are both true, LightLogitechKeyboardLedSkiPosition restarts the
    ''' LCD thread on devices other than the combined type.
    ''' </summary>
    Public _localActiveLCD As Boolean

    ''' <summary>
    ''' _oldProfile is the profile whose class key is dimmed by the two class-key methods.
    ''' </summary>
    Private _oldProfile As MseService.mseBF3ProfileDto
    ''' <summary>
    ''' _oldLoadout is the loadout whose key LightLogitechDisableLoadoutKey dims.
    ''' </summary>
    Private _oldLoadout As MseService.mseBF3MacroDto

#End Region


End Class
