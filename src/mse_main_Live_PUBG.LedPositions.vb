Imports System.ServiceModel
Imports Microsoft.VisualBasic.CompilerServices
Imports Mse.Net.XInputWrapper.XInput
Imports System.Threading
Imports Microsoft.Win32
Imports System.Security.Cryptography
Imports System.Timers
Partial Public Class mse_main_Live_PUBG
    Inherits Form

    ''' <summary>
    ''' Thread running Lcd_UpdateEnabledLoadout; the Logitech key routine replaces it with a fresh
    ''' thread each time the LCD needs updating, interrupting the previous one first if it is still
    ''' alive.
    ''' </summary>
    Dim tLogitechLCD As Thread
    ''' <summary>
    ''' Slot selected before the current one, using the same 1 to 5 numbering; its key is repainted
    ''' with the +180 offset before the new key is lit.
    ''' </summary>
    Dim OldSkiPosition As Integer
    ''' <summary>
    ''' Together with Active, gates the restart of the LCD thread on the non-per-key Logitech path.
    ''' </summary>
    Public _localActiveLCD As Boolean
    ''' <summary>
    ''' Profile and loadout being left; the disable routines repaint their keys with the +180
    ''' offset.
    ''' </summary>
    Private _oldProfile As MseService.msePUBGProfileDto

    ''' <summary>
    ''' Repaints the Logitech key of the slot in OldSkiPosition, lights the key of ActiveSkiPosition
    ''' and sets the mouse to a loadout colour. With a per-key keyboard, both keys and, if the mouse
    ''' mode is Logitech, the mouse are written. Otherwise only the mouse is set and the LCD thread
    ''' may be restarted.
    ''' </summary>
    Private Sub LightLogitechKeyboardLedSkiPosition()
        ' Any exception is swallowed by the empty Catch, so a failing SDK call leaves the LEDs
        ' partly updated and the method still returns normally.
        Try

            Dim core As New mse_core_helper
            Dim mseSkinProvider As New Mse_LocalDB.mse_SkinProvider

            Dim color As Drawing.Color
            Dim OldColor As Drawing.Color
            Dim keyboardName As keyboardNames

            ' Only per-key keyboards get the released key repainted; other devices go straight to
            ' the selected-slot step.
            If _findkeyb.Logitech_DeviceType = vendorDevice.Keyboard_Software Then
                If OldSkiPosition = 1 Then
                    If _msePUBGKeyBinding.Primary_Color_ON = True Then
                        keyboardName = core.getLogitechKey(_msePUBGKeyBinding.Primary_Key)
                        ' The +180 offset marks a released key: a stored colour of 30 gives 210
                        ' here, while the same slot gets 390 below when it is selected.
                        color = mseSkinProvider.ColorFromHSV(CDbl(_msePUBGKeyBinding.Primary_Color + 180), 1, 1)
                    End If
                ElseIf OldSkiPosition = 2 Then
                    If _msePUBGKeyBinding.Secondary_Color_ON = True Then
                        keyboardName = core.getLogitechKey(_msePUBGKeyBinding.Secondary_Key)
                        color = mseSkinProvider.ColorFromHSV(CDbl(_msePUBGKeyBinding.Secondary_Color + 180), 1, 1)
                    End If
                ElseIf OldSkiPosition = 3 Then
                    If _msePUBGKeyBinding.SideArm_Color_ON = True Then
                        keyboardName = core.getLogitechKey(_msePUBGKeyBinding.SideArm_Key)
                        color = mseSkinProvider.ColorFromHSV(CDbl(_msePUBGKeyBinding.SideArm_Color + 180), 1, 1)
                    End If
                ElseIf OldSkiPosition = 4 Then
                    If _msePUBGKeyBinding.Knife_Color_ON = True Then
                        keyboardName = core.getLogitechKey(_msePUBGKeyBinding.Knife_Key)
                        color = mseSkinProvider.ColorFromHSV(CDbl(_msePUBGKeyBinding.Knife_Color + 180), 1, 1)
                    End If
                ElseIf OldSkiPosition = 5 Then
                    If _msePUBGKeyBinding.Grenade_Color_ON = True Then
                        keyboardName = core.getLogitechKey(_msePUBGKeyBinding.Grenade_Key)
                        color = mseSkinProvider.ColorFromHSV(CDbl(_msePUBGKeyBinding.Grenade_Color + 180), 1, 1)
                    End If
                End If

                ' The SDK keeps one current target device, so the target is set right before each
                ' lighting call. The mouse step later changes it, and the next key write has to
                ' set it back.
                mse_core_Logitech.LogiLedSetTargetDevice(vendorDevice.Keyboard_Software)
                ' If OldSkiPosition is outside 1 to 5 or the slot's _ON flag is False,
                ' keyboardName and color keep their defaults (the enum's zero value and R, G, B
                ' all 0), and those defaults are what get written.
                mse_core_Logitech.LogiLedSetLightingForKeyWithKeyName(keyboardName, color.R * 100 \ 255, color.G * 100 \ 255, color.B * 100 \ 255)

            End If


            ' Computes both the selected key's colour (offset +360) and OldColor for the mouse.
            ' The key itself is written only later, after the optional mouse update.
            If ActiveSkiPosition = 1 Then
                If _msePUBGKeyBinding.Primary_Color_ON = True Then
                    keyboardName = core.getLogitechKey(_msePUBGKeyBinding.Primary_Key)
                    color = mseSkinProvider.ColorFromHSV(CDbl(_msePUBGKeyBinding.Primary_Color + 360), 1, 1)
                End If
                ' Mouse colour: when Active, this slot's loadout colour plus 360; otherwise
                ' Loadout_Primary_Color plus 180, the same fallback used for slots 2 and 3.
                If Active = True Then
                    OldColor = mseSkinProvider.ColorFromHSV(CDbl(_selectedLoadout.Loadout_Primary_Color + 360), 1, 1)
                Else
                    OldColor = mseSkinProvider.ColorFromHSV(CDbl(_selectedLoadout.Loadout_Primary_Color + 180), 1, 1)
                End If
            ElseIf ActiveSkiPosition = 2 Then
                If _msePUBGKeyBinding.Secondary_Color_ON = True Then
                    keyboardName = core.getLogitechKey(_msePUBGKeyBinding.Secondary_Key)
                    color = mseSkinProvider.ColorFromHSV(CDbl(_msePUBGKeyBinding.Secondary_Color + 360), 1, 1)
                End If
                If Active = True Then
                    OldColor = mseSkinProvider.ColorFromHSV(CDbl(_selectedLoadout.Loadout_Secondary_Color + 360), 1, 1)
                Else
                    OldColor = mseSkinProvider.ColorFromHSV(CDbl(_selectedLoadout.Loadout_Primary_Color + 180), 1, 1)
                End If
            ElseIf ActiveSkiPosition = 3 Then
                If _msePUBGKeyBinding.SideArm_Color_ON = True Then
                    keyboardName = core.getLogitechKey(_msePUBGKeyBinding.SideArm_Key)
                    color = mseSkinProvider.ColorFromHSV(CDbl(_msePUBGKeyBinding.SideArm_Color + 360), 1, 1)
                End If
                If Active = True Then
                    OldColor = mseSkinProvider.ColorFromHSV(CDbl(_selectedLoadout.Loadout_SideArm_Color + 360), 1, 1)
                Else
                    OldColor = mseSkinProvider.ColorFromHSV(CDbl(_selectedLoadout.Loadout_Primary_Color + 180), 1, 1)
                End If
            ElseIf ActiveSkiPosition = 4 Then
                If _msePUBGKeyBinding.Knife_Color_ON = True Then
                    keyboardName = core.getLogitechKey(_msePUBGKeyBinding.Knife_Key)
                    color = mseSkinProvider.ColorFromHSV(CDbl(_msePUBGKeyBinding.Knife_Color + 360), 1, 1)
                End If
                ' Knife and grenade have no loadout colour, so the mouse gets mse_light_color
                ' plus 180 whatever Active is.
                OldColor = mseSkinProvider.ColorFromHSV(CDbl(mse_light_color + 180), 1, 1)
            ElseIf ActiveSkiPosition = 5 Then
                If _msePUBGKeyBinding.Grenade_Color_ON = True Then
                    keyboardName = core.getLogitechKey(_msePUBGKeyBinding.Grenade_Key)
                    color = mseSkinProvider.ColorFromHSV(CDbl(_msePUBGKeyBinding.Grenade_Color + 360), 1, 1)
                End If
                OldColor = mseSkinProvider.ColorFromHSV(CDbl(mse_light_color + 180), 1, 1)
            End If
            ' On a per-key keyboard the mouse is written first, then the selected key. Otherwise
            ' there is no per-key target, so only the mouse colour is applied and the selected
            ' key's colour is computed but not written.
            If _findkeyb.Logitech_DeviceType = vendorDevice.Keyboard_Software Then
                If _modeMouse = ModeDevice.Logitech Then
                    mse_core_Logitech.LogiLedSetTargetDevice(vendorDevice.Mouse)
                    mse_core_Logitech.LogiLedSetLighting(OldColor.R * 100 \ 255, OldColor.G * 100 \ 255, OldColor.B * 100 \ 255)
                    ' Holds the calling thread for speedLogitechAnimation ms between the mouse and
                    ' keyboard writes; the whole routine runs on the caller's thread.
                    Thread.Sleep(speedLogitechAnimation)
                End If
                mse_core_Logitech.LogiLedSetTargetDevice(vendorDevice.Keyboard_Software)
                mse_core_Logitech.LogiLedSetLightingForKeyWithKeyName(keyboardName, color.R * 100 \ 255, color.G * 100 \ 255, color.B * 100 \ 255)
            Else
                ' VB's And evaluates both sides; the LCD thread is started only when the local LCD
                ' flag and Active are both True.
                If _localActiveLCD = True And Active = True Then
                    If tLogitechLCD.IsAlive Then
                        ' Interrupt raises ThreadInterruptedException in the old thread only once
                        ' it blocks in a sleep, wait or join. The new thread starts without
                        ' joining the old one.
                        tLogitechLCD.Interrupt()
                        tLogitechLCD = New Thread(AddressOf Lcd_UpdateEnabledLoadout)
                        tLogitechLCD.Start()
                    Else
                        tLogitechLCD = New Thread(AddressOf Lcd_UpdateEnabledLoadout)
                        tLogitechLCD.Start()
                    End If
                End If
                mse_core_Logitech.LogiLedSetTargetDevice(vendorDevice.Mouse)
                mse_core_Logitech.LogiLedSetLighting(OldColor.R * 100 \ 255, OldColor.G * 100 \ 255, OldColor.B * 100 \ 255)
            End If
            ' The helper objects are created on every call and disposed at the end of each run
            ' that gets this far.
            mseSkinProvider.Dispose()
            mseSkinProvider = Nothing

            core.Dispose()
            core = Nothing

        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Sets the whole Logitech mouse to the selected slot's loadout colour plus 180. Positions
    ''' other than 1 to 3 (knife, grenade or any other value) use mse_light_color plus 180. Unlike
    ''' the keyboard routine, this one does not consult Active.
    ''' </summary>
    Private Sub LightLogitechMouseLedPosition()

        Try

            Dim core As New mse_core_helper
            Dim mseSkinProvider As New Mse_LocalDB.mse_SkinProvider

            Dim color As Drawing.Color

            If ActiveSkiPosition = 1 Then
                color = mseSkinProvider.ColorFromHSV(CDbl(_selectedLoadout.Loadout_Primary_Color + 180), 1, 1)
            ElseIf ActiveSkiPosition = 2 Then
                color = mseSkinProvider.ColorFromHSV(CDbl(_selectedLoadout.Loadout_Secondary_Color + 180), 1, 1)
            ElseIf ActiveSkiPosition = 3 Then
                color = mseSkinProvider.ColorFromHSV(CDbl(_selectedLoadout.Loadout_SideArm_Color + 180), 1, 1)
            Else
                color = mseSkinProvider.ColorFromHSV(CDbl(mse_light_color + 180), 1, 1)
            End If
            mse_core_Logitech.LogiLedSetTargetDevice(vendorDevice.Mouse)
            ' Same 0 to 100 percentage scaling as the keyboard: a colour of (255, 64, 0) is sent
            ' as 100, 25, 0.
            mse_core_Logitech.LogiLedSetLighting(color.R * 100 \ 255, color.G * 100 \ 255, color.B * 100 \ 255)
            ' The sleep comes after the write, so this routine holds its caller for
            ' speedLogitechAnimation ms on every call.
            Thread.Sleep(speedLogitechAnimation)
            mseSkinProvider.Dispose()
            mseSkinProvider = Nothing

            core.Dispose()
            core = Nothing

        Catch ex As Exception
        End Try

    End Sub
    ''' <summary>
    ''' Razer counterpart of the Logitech key routine: it repaints the previous slot's key with
    ''' +180, lights the selected one with +360, then hands over to the mouse and pad routines when
    ''' their modes are Razer. The keyboard part is skipped when Chroma is not initialised, but the
    ''' mouse and pad calls still happen.
    ''' </summary>
    Private Sub LightRazerKeyboardLedPosition()
        Try
            ' Chroma.Instance.Initialized guards the Colore keyboard calls here; the mouse and pad
            ' routines each check it again themselves.
            If Corale.Colore.Core.Chroma.Instance.Initialized Then
                Dim core As New mse_core_razer
                Dim newColorint As UInteger
                Dim mseSkinProvider As New Mse_LocalDB.mse_SkinProvider
                Dim color As Drawing.Color
                Dim key As Corale.Colore.Razer.Keyboard.Key
                Dim keyboard As Corale.Colore.Core.IKeyboard = Corale.Colore.Core.Chroma.Instance.Keyboard
                ' Unlike the Logitech routine, each key is written inside its own branch, so an
                ' out-of-range position or a False _ON flag writes nothing.
                If OldSkiPosition = 1 Then
                    If _msePUBGKeyBinding.Primary_Color_ON = True Then
                        key = core.getRazerKey(_msePUBGKeyBinding.Primary_Key)
                        color = mseSkinProvider.ColorFromHSV(CDbl(_msePUBGKeyBinding.Primary_Color + 180), 1, 1)
                        ' Packs the colour as 0xRRGGBB for Color.FromRgb: (255, 128, 0) gives
                        ' 255·65536 + 128·256 + 0 = 16744448, which is 0xFF8000. A Byte times an
                        ' Integer is an Integer in VB, so the products do not overflow a byte
                        ' before the sum is stored in the UInteger.
                        newColorint = color.R * 256 * 256 + color.G * 256 + color.B
                        keyboard.SetKey(key, Corale.Colore.Core.Color.FromRgb(newColorint))
                    End If
                ElseIf OldSkiPosition = 2 Then
                    If _msePUBGKeyBinding.Secondary_Color_ON = True Then
                        key = core.getRazerKey(_msePUBGKeyBinding.Secondary_Key)
                        color = mseSkinProvider.ColorFromHSV(CDbl(_msePUBGKeyBinding.Secondary_Color + 180), 1, 1)
                        newColorint = color.R * 256 * 256 + color.G * 256 + color.B
                        keyboard.SetKey(key, Corale.Colore.Core.Color.FromRgb(newColorint))
                    End If
                ElseIf OldSkiPosition = 3 Then
                    If _msePUBGKeyBinding.SideArm_Color_ON = True Then
                        key = core.getRazerKey(_msePUBGKeyBinding.SideArm_Key)
                        color = mseSkinProvider.ColorFromHSV(CDbl(_msePUBGKeyBinding.SideArm_Color + 180), 1, 1)
                        newColorint = color.R * 256 * 256 + color.G * 256 + color.B
                        keyboard.SetKey(key, Corale.Colore.Core.Color.FromRgb(newColorint))
                    End If
                ElseIf OldSkiPosition = 4 Then
                    If _msePUBGKeyBinding.Knife_Color_ON = True Then
                        key = core.getRazerKey(_msePUBGKeyBinding.Knife_Key)
                        color = mseSkinProvider.ColorFromHSV(CDbl(_msePUBGKeyBinding.Knife_Color + 180), 1, 1)
                        newColorint = color.R * 256 * 256 + color.G * 256 + color.B
                        keyboard.SetKey(key, Corale.Colore.Core.Color.FromRgb(newColorint))
                    End If
                ElseIf OldSkiPosition = 5 Then
                    If _msePUBGKeyBinding.Grenade_Color_ON = True Then
                        key = core.getRazerKey(_msePUBGKeyBinding.Grenade_Key)
                        color = mseSkinProvider.ColorFromHSV(CDbl(_msePUBGKeyBinding.Grenade_Color + 180), 1, 1)
                        newColorint = color.R * 256 * 256 + color.G * 256 + color.B
                        keyboard.SetKey(key, Corale.Colore.Core.Color.FromRgb(newColorint))
                    End If
                End If
                ' Runs after the released key is written, so if both positions are the same slot,
                ' the +360 colour is what remains.
                If ActiveSkiPosition = 1 Then
                    If _msePUBGKeyBinding.Primary_Color_ON = True Then
                        key = core.getRazerKey(_msePUBGKeyBinding.Primary_Key)
                        color = mseSkinProvider.ColorFromHSV(CDbl(_msePUBGKeyBinding.Primary_Color + 360), 1, 1)
                        newColorint = color.R * 256 * 256 + color.G * 256 + color.B
                        keyboard.SetKey(key, Corale.Colore.Core.Color.FromRgb(newColorint))
                    End If
                ElseIf ActiveSkiPosition = 2 Then
                    If _msePUBGKeyBinding.Secondary_Color_ON = True Then
                        key = core.getRazerKey(_msePUBGKeyBinding.Secondary_Key)
                        color = mseSkinProvider.ColorFromHSV(CDbl(_msePUBGKeyBinding.Secondary_Color + 360), 1, 1)
                        newColorint = color.R * 256 * 256 + color.G * 256 + color.B
                        keyboard.SetKey(key, Corale.Colore.Core.Color.FromRgb(newColorint))
                    End If
                ElseIf ActiveSkiPosition = 3 Then
                    If _msePUBGKeyBinding.SideArm_Color_ON = True Then
                        key = core.getRazerKey(_msePUBGKeyBinding.SideArm_Key)
                        color = mseSkinProvider.ColorFromHSV(CDbl(_msePUBGKeyBinding.SideArm_Color + 360), 1, 1)
                        newColorint = color.R * 256 * 256 + color.G * 256 + color.B
                        keyboard.SetKey(key, Corale.Colore.Core.Color.FromRgb(newColorint))
                    End If
                ElseIf ActiveSkiPosition = 4 Then
                    If _msePUBGKeyBinding.Knife_Color_ON = True Then
                        key = core.getRazerKey(_msePUBGKeyBinding.Knife_Key)
                        color = mseSkinProvider.ColorFromHSV(CDbl(_msePUBGKeyBinding.Knife_Color + 360), 1, 1)
                        newColorint = color.R * 256 * 256 + color.G * 256 + color.B
                        keyboard.SetKey(key, Corale.Colore.Core.Color.FromRgb(newColorint))
                    End If
                ElseIf ActiveSkiPosition = 5 Then
                    If _msePUBGKeyBinding.Grenade_Color_ON = True Then
                        key = core.getRazerKey(_msePUBGKeyBinding.Grenade_Key)
                        color = mseSkinProvider.ColorFromHSV(CDbl(_msePUBGKeyBinding.Grenade_Color + 360), 1, 1)
                        newColorint = color.R * 256 * 256 + color.G * 256 + color.B
                        keyboard.SetKey(key, Corale.Colore.Core.Color.FromRgb(newColorint))
                    End If
                End If

                ' Only drops the local reference; the device object still belongs to
                ' Chroma.Instance.
                keyboard = Nothing
            End If
            ' These run even when Chroma is not initialised, because they sit outside the
            ' Initialized check.
            If _modeMouse = ModeDevice.Razer Then
                LightRazerMouseLedPosition()
            End If
            If _modePad = ModeDevice.Razer Then
                LightRazerPadLedPosition()
            End If
        Catch ex As Exception
        End Try

    End Sub
    ''' <summary>
    ''' Animates the Razer mouse side strips. The left seven LEDs get leftColor when
    ''' Loadout_Primary_Color_ON is True, and the right seven get rightColor when
    ''' Loadout_Secondary_Color_ON is True, one LED at a time with a speedRazerAnimation pause after
    ''' each. It then chains to the pad routine if the pad mode is Razer.
    ''' </summary>
    Private Sub LightRazerMouseLedPosition()

        Try

            If Corale.Colore.Core.Chroma.Instance.Initialized Then

                Dim core As New mse_core_razer
                Dim newColorint As UInteger
                Dim mseSkinProvider As New Mse_LocalDB.mse_SkinProvider
                Dim color As Drawing.Color


                ' By default the old offset is 180 and the active offset 360; Active swaps them.
                Dim OldSkiPositionValue As Integer = 180
                Dim ActiveSkiPositionValue As Integer = 360

                If Active = True Then
                    OldSkiPositionValue = 360
                    ActiveSkiPositionValue = 180
                End If

                Dim mouse As Corale.Colore.Core.IMouse = Corale.Colore.Core.Chroma.Instance.Mouse

                Dim leftColor As Drawing.Color
                Dim rightColor As Drawing.Color
                If ActiveSkiPosition = 1 Then
                    ' Example with Active False, a stored primary of 30 and a secondary of 200:
                    ' position 1 gives leftColor from 210 and rightColor from 560, and position 2 gives
                    ' leftColor from 390 and rightColor from 380.
                    leftColor = mseSkinProvider.ColorFromHSV(CDbl(_selectedLoadout.Loadout_Primary_Color + OldSkiPositionValue), 1, 1)
                    rightColor = mseSkinProvider.ColorFromHSV(CDbl(_selectedLoadout.Loadout_Secondary_Color + ActiveSkiPositionValue), 1, 1)
                ElseIf ActiveSkiPosition = 2 Then
                    leftColor = mseSkinProvider.ColorFromHSV(CDbl(_selectedLoadout.Loadout_Primary_Color + ActiveSkiPositionValue), 1, 1)
                    rightColor = mseSkinProvider.ColorFromHSV(CDbl(_selectedLoadout.Loadout_Secondary_Color + OldSkiPositionValue), 1, 1)
                ElseIf ActiveSkiPosition = 3 Then
                    leftColor = mseSkinProvider.ColorFromHSV(CDbl(_selectedLoadout.Loadout_SideArm_Color + ActiveSkiPositionValue), 1, 1)
                    rightColor = mseSkinProvider.ColorFromHSV(CDbl(_selectedLoadout.Loadout_SideArm_Color + OldSkiPositionValue), 1, 1)
                Else
                    ' Knife, grenade and any other position paint both strips with mse_light_color
                    ' plus 180.
                    leftColor = mseSkinProvider.ColorFromHSV(CDbl(mse_light_color + 180), 1, 1)
                    rightColor = mseSkinProvider.ColorFromHSV(CDbl(mse_light_color + 180), 1, 1)
                End If
                ' Each strip is gated by a different loadout flag; a False flag leaves that strip
                ' as it was and skips its seven pauses.
                If _selectedLoadout.Loadout_Primary_Color_ON = True Then
                    color = leftColor
                    newColorint = color.R * 256 * 256 + color.G * 256 + color.B
                    mouse.SetLed(Corale.Colore.Razer.Mouse.Led.LeftSide1, Corale.Colore.Core.Color.FromRgb(newColorint))
                    ' Every LED write is followed by a pause, so a full run blocks the caller for
                    ' 14 × speedRazerAnimation ms (280 ms at 20 ms), plus the pad routine's pause.
                    Thread.Sleep(speedRazerAnimation)
                    mouse.SetLed(Corale.Colore.Razer.Mouse.Led.LeftSide2, Corale.Colore.Core.Color.FromRgb(newColorint))
                    Thread.Sleep(speedRazerAnimation)
                    mouse.SetLed(Corale.Colore.Razer.Mouse.Led.LeftSide3, Corale.Colore.Core.Color.FromRgb(newColorint))
                    Thread.Sleep(speedRazerAnimation)
                    mouse.SetLed(Corale.Colore.Razer.Mouse.Led.LeftSide4, Corale.Colore.Core.Color.FromRgb(newColorint))
                    Thread.Sleep(speedRazerAnimation)
                    mouse.SetLed(Corale.Colore.Razer.Mouse.Led.LeftSide5, Corale.Colore.Core.Color.FromRgb(newColorint))
                    Thread.Sleep(speedRazerAnimation)
                    mouse.SetLed(Corale.Colore.Razer.Mouse.Led.LeftSide6, Corale.Colore.Core.Color.FromRgb(newColorint))
                    Thread.Sleep(speedRazerAnimation)
                    mouse.SetLed(Corale.Colore.Razer.Mouse.Led.LeftSide7, Corale.Colore.Core.Color.FromRgb(newColorint))
                    Thread.Sleep(speedRazerAnimation)
                End If
                If _selectedLoadout.Loadout_Secondary_Color_ON = True Then
                    color = rightColor
                    newColorint = color.R * 256 * 256 + color.G * 256 + color.B
                    mouse.SetLed(Corale.Colore.Razer.Mouse.Led.RightSide1, Corale.Colore.Core.Color.FromRgb(newColorint))
                    Thread.Sleep(speedRazerAnimation)
                    mouse.SetLed(Corale.Colore.Razer.Mouse.Led.RightSide2, Corale.Colore.Core.Color.FromRgb(newColorint))
                    Thread.Sleep(speedRazerAnimation)
                    mouse.SetLed(Corale.Colore.Razer.Mouse.Led.RightSide3, Corale.Colore.Core.Color.FromRgb(newColorint))
                    Thread.Sleep(speedRazerAnimation)
                    mouse.SetLed(Corale.Colore.Razer.Mouse.Led.RightSide4, Corale.Colore.Core.Color.FromRgb(newColorint))
                    Thread.Sleep(speedRazerAnimation)
                    mouse.SetLed(Corale.Colore.Razer.Mouse.Led.RightSide5, Corale.Colore.Core.Color.FromRgb(newColorint))
                    Thread.Sleep(speedRazerAnimation)
                    mouse.SetLed(Corale.Colore.Razer.Mouse.Led.RightSide6, Corale.Colore.Core.Color.FromRgb(newColorint))
                    Thread.Sleep(speedRazerAnimation)
                    mouse.SetLed(Corale.Colore.Razer.Mouse.Led.RightSide7, Corale.Colore.Core.Color.FromRgb(newColorint))
                    Thread.Sleep(speedRazerAnimation)
                End If
                mouse = Nothing

                mseSkinProvider.Dispose()
                mseSkinProvider = Nothing

                core.Dispose()
                core = Nothing
            End If
            ' Reached even when Chroma is not initialised, since it sits outside the check above.
            If _modePad = ModeDevice.Razer Then
                LightRazerPadLedPosition()
            End If
        Catch ex As Exception
        End Try

    End Sub
    ''' <summary>
    ''' Fills the whole Razer mousepad with one colour taken from the selected slot's loadout
    ''' colour, then pauses once for speedRazerAnimation ms.
    ''' </summary>
    Private Sub LightRazerPadLedPosition()
        Try
            If Corale.Colore.Core.Chroma.Instance.Initialized Then
                Dim core As New mse_core_razer
                Dim newColorint As Corale.Colore.Core.Color
                Dim mseSkinProvider As New Mse_LocalDB.mse_SkinProvider
                Dim color As Drawing.Color
                ' One offset for all slots: 180 by default and 360 when Active. Positions outside
                ' 1 to 3 always use mse_light_color plus 180.
                Dim SkiPositionValue As Integer = 180
                If Active = True Then
                    SkiPositionValue = 360
                End If
                Dim mousepad As Corale.Colore.Core.IMousepad = Corale.Colore.Core.Chroma.Instance.Mousepad
                If ActiveSkiPosition = 1 Then
                    color = mseSkinProvider.ColorFromHSV(CDbl(_selectedLoadout.Loadout_Primary_Color + SkiPositionValue), 1, 1)
                ElseIf ActiveSkiPosition = 2 Then
                    color = mseSkinProvider.ColorFromHSV(CDbl(_selectedLoadout.Loadout_Secondary_Color + SkiPositionValue), 1, 1)
                ElseIf ActiveSkiPosition = 3 Then
                    color = mseSkinProvider.ColorFromHSV(CDbl(_selectedLoadout.Loadout_SideArm_Color + SkiPositionValue), 1, 1)
                Else
                    color = mseSkinProvider.ColorFromHSV(CDbl(mse_light_color + 180), 1, 1)
                End If
                newColorint = color.R * 256 * 256 + color.G * 256 + color.B
                ' Uses the same 0xRRGGBB packing as the keyboard routine; SetAll applies it to
                ' every pad LED at once.
                mousepad.SetAll(Corale.Colore.Core.Color.FromRgb(newColorint))
                Thread.Sleep(speedRazerAnimation)

                mousepad = Nothing

                mseSkinProvider.Dispose()
                mseSkinProvider = Nothing

                core.Dispose()
                core = Nothing
            End If
        Catch ex As Exception
        End Try

    End Sub

    ''' <summary>
    ''' Repaints the class key of the profile being left with its colour plus 180 on a Logitech
    ''' device. It acts only when _oldProfile.Class_Color_ON is True and the keyboard mode is
    ''' Logitech. Both operands of And are evaluated, so _oldProfile must be set, or the empty Catch
    ''' ends the call.
    ''' </summary>
    Private Sub LightLogitechDisableClassKey()
        Try

            Dim core As New mse_core_helper
            Dim mseSkinProvider As New Mse_LocalDB.mse_SkinProvider

            If _oldProfile.Class_Color_ON = True And _modeKeyboard = ModeDevice.Logitech Then
                Dim color As Drawing.Color
                Dim keyboardName As keyboardNames
                keyboardName = core.getLogitechKey(_oldProfile.Class_Key)
                color = mseSkinProvider.ColorFromHSV(CDbl(_oldProfile.Class_Color + 180), 1, 1)
                ' Per-key devices get just the class key; otherwise the whole mouse takes the
                ' colour, the same fallback the slot routine uses.
                If _findkeyb.Logitech_DeviceType = vendorDevice.Keyboard_Software Then
                    mse_core_Logitech.LogiLedSetTargetDevice(vendorDevice.Keyboard_Software)
                    mse_core_Logitech.LogiLedSetLightingForKeyWithKeyName(keyboardName, color.R * 100 \ 255, color.G * 100 \ 255, color.B * 100 \ 255)
                Else
                    mse_core_Logitech.LogiLedSetTargetDevice(vendorDevice.Mouse)
                    mse_core_Logitech.LogiLedSetLighting(color.R * 100 \ 255, color.G * 100 \ 255, color.B * 100 \ 255)
                End If

            End If

            mseSkinProvider.Dispose()
            mseSkinProvider = Nothing


            core.Dispose()
            core = Nothing

        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Razer counterpart: repaints _oldProfile's class key with its colour plus 180 when
    ''' Class_Color_ON is True. Unlike the Logitech version, it does not look at _modeKeyboard.
    ''' </summary>
    Private Sub LightRazerDisableClassKey()
        Try
            If Corale.Colore.Core.Chroma.Instance.Initialized Then
                Dim core As New mse_core_razer
                Dim newColorint As UInteger
                Dim mseSkinProvider As New Mse_LocalDB.mse_SkinProvider
                Dim color As Drawing.Color
                Dim key As Corale.Colore.Razer.Keyboard.Key
                Dim keyboard As Corale.Colore.Core.IKeyboard = Corale.Colore.Core.Chroma.Instance.Keyboard
                If _oldProfile.Class_Color_ON = True Then
                    key = core.getRazerKey(_oldProfile.Class_Key)
                    color = mseSkinProvider.ColorFromHSV(CDbl(_oldProfile.Class_Color + 180), 1, 1)
                    newColorint = color.R * 256 * 256 + color.G * 256 + color.B
                    keyboard.SetKey(key, Corale.Colore.Core.Color.FromRgb(newColorint))
                End If
                keyboard = Nothing

                mseSkinProvider.Dispose()
                mseSkinProvider = Nothing

                core.Dispose()
                core = Nothing
            End If
        Catch ex As Exception
        End Try
    End Sub


    ''' <summary>
    ''' Lights the selected loadout's key on the Razer keyboard with Loadout_Primary_Color plus 360,
    ''' gated by Loadout_Primary_Color_ON, then updates the mouse or the pad.
    ''' </summary>
    Private Sub LightRazerEnableLoadoutKey()
        Try
            If Corale.Colore.Core.Chroma.Instance.Initialized Then
                Dim core As New mse_core_razer
                Dim newColorint As UInteger
                Dim mseSkinProvider As New Mse_LocalDB.mse_SkinProvider
                Dim color As Drawing.Color
                Dim key As Corale.Colore.Razer.Keyboard.Key
                Dim keyboard As Corale.Colore.Core.IKeyboard = Corale.Colore.Core.Chroma.Instance.Keyboard
                If _selectedLoadout.Loadout_Primary_Color_ON = True Then
                    key = core.getRazerKey(_selectedLoadout.Loadout_Key)
                    color = mseSkinProvider.ColorFromHSV(CDbl(_selectedLoadout.Loadout_Primary_Color + 360), 1, 1)
                    newColorint = color.R * 256 * 256 + color.G * 256 + color.B
                    keyboard.SetKey(key, Corale.Colore.Core.Color.FromRgb(newColorint))
                End If
                keyboard = Nothing

                mseSkinProvider.Dispose()
                mseSkinProvider = Nothing

                core.Dispose()
                core = Nothing
            End If
            ' The pad routine is reached from here only when the mouse mode is not Razer; with a
            ' Razer mouse, only LightRazerMouseEnableLoadoutKey is called.
            If _modeMouse = ModeDevice.Razer Then
                LightRazerMouseEnableLoadoutKey()
            End If
            If _modePad = ModeDevice.Razer Then
                If _modeMouse <> ModeDevice.Razer Then
                    LightRazerPadEnableLoadoutKey()
                End If
            End If
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Reverse of the enable step: paints _oldLoadout's key with its primary colour plus 180, so a
    ''' stored 30 becomes 210 instead of the 390 used when enabled. The mouse and pad follow the
    ''' same either-or rule as the enable routine.
    ''' </summary>
    Private Sub LightRazerDisableLoadoutKey()
        Try
            If Corale.Colore.Core.Chroma.Instance.Initialized Then
                Dim core As New mse_core_razer
                Dim newColorint As UInteger
                Dim mseSkinProvider As New Mse_LocalDB.mse_SkinProvider
                Dim color As Drawing.Color
                Dim key As Corale.Colore.Razer.Keyboard.Key
                Dim keyboard As Corale.Colore.Core.IKeyboard = Corale.Colore.Core.Chroma.Instance.Keyboard

                If _oldLoadout.Loadout_Primary_Color_ON = True Then
                    key = core.getRazerKey(_oldLoadout.Loadout_Key)
                    color = mseSkinProvider.ColorFromHSV(CDbl(_oldLoadout.Loadout_Primary_Color + 180), 1, 1)
                    newColorint = color.R * 256 * 256 + color.G * 256 + color.B
                    keyboard.SetKey(key, Corale.Colore.Core.Color.FromRgb(newColorint))
                End If

                keyboard = Nothing

                mseSkinProvider.Dispose()
                mseSkinProvider = Nothing

                core.Dispose()
                core = Nothing
            End If
            ' As in the enable routine, a Razer mouse takes priority and the pad disable runs only
            ' when the mouse mode is something else.
            If _modeMouse = ModeDevice.Razer Then
                LightRazerMouseDisableLoadoutKey()
            End If
            If _modePad = ModeDevice.Razer Then
                If _modeMouse <> ModeDevice.Razer Then
                    LightRazerPadDisableLoadoutKey()
                End If
            End If
        Catch ex As Exception
        End Try
    End Sub

End Class
