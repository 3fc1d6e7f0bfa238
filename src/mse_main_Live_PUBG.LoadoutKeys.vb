Imports Corale.Colore
Imports Mse_LocalDB
Imports DORMELIO.MseService
Imports Color = Corale.Colore.Core.Color

Partial Public Class mse_main_Live_PUBG
    Inherits Form
    Implements mse_interface_common_form
    ''' <summary>
    ''' Worker for Logitech lighting, shared by keyboard and mouse routines, so starting one
    ''' replaces the other; it must hold a Thread before the first dispatcher call, because IsAlive
    ''' on Nothing throws and the Catch then drops the whole update.
    ''' </summary>
    Private tLogitech As Threading.Thread
    ''' <summary>
    ''' One worker for every Razer device: keyboard, mouse and mousepad routines all run on this
    ''' field, which is why the dispatchers start the mouse or pad routine only when no earlier
    ''' Razer device in the same call already claimed it.
    ''' </summary>
    Private tRazer As Threading.Thread
    ''' <summary>
    ''' Sweeps the loadout colours across the Razer mouse LEDs one at a time, then hands off to the
    ''' pad routine on the same thread when the pad is also Razer. If the thread is interrupted
    ''' during a Sleep, the ThreadInterruptedException lands in the Catch below, so both the rest of
    ''' the sweep and the pad step are skipped.
    ''' </summary>
    Private Sub LightRazerMouseEnableLoadoutKey()
        Try
            If Corale.Colore.Core.Chroma.Instance.Initialized Then
                Dim h As New mse_core_razer
                Dim rgb16 As UInt32
                Dim sp As New mse_SkinProvider
                Dim skincolor As System.Drawing.Color
                ' Two blocks of seven LEDs: primary covers indices 4 to 10 and secondary 11 to 17,
                ' reached by adding 0 to 6 to these bases.
                Dim mMacro_loadout_Primary_Color As Razer.Mouse.Led = 4
                Dim mMacro_loadout_Secondary_Color As Razer.Mouse.Led = 11
                With Corale.Colore.Core.Chroma.Instance.Mouse
                    If _selectedLoadout.Loadout_Primary_Color_ON Then
                        ' The enable path adds 360 to the primary value and 180 to the secondary;
                        ' the disable routine swaps these offsets, so the two calls give each
                        ' group a different colour.
                        skincolor = sp.ColorFromHSV(_selectedLoadout.Loadout_Primary_Color + 360, 1.0, 1.0)
                        ' Packs the colour as 0xRRGGBB for Color.FromRgb, red in the high byte;
                        ' for R=255, G=128, B=0 this gives 255*65536 + 128*256 + 0 = 16744448, or
                        ' 0xFF8000. The Byte fields widen to Integer before multiplying, so the
                        ' largest sum, 16777215, cannot overflow.
                        rgb16 = (skincolor.R * 65536) + (skincolor.G * 256) + skincolor.B
                        .SetLed(mMacro_loadout_Primary_Color + 0, Color.FromRgb(rgb16), False)
                        ' Pausing after every LED, including the last, makes the colour walk along
                        ' the mouse and also spaces the secondary group after the primary one.
                        Threading.Thread.Sleep(speedRazerAnimation)
                        .SetLed(mMacro_loadout_Primary_Color + 1, Color.FromRgb(rgb16), False)
                        Threading.Thread.Sleep(speedRazerAnimation)
                        .SetLed(mMacro_loadout_Primary_Color + 2, Color.FromRgb(rgb16), False)
                        Threading.Thread.Sleep(speedRazerAnimation)
                        .SetLed(mMacro_loadout_Primary_Color + 3, Color.FromRgb(rgb16), False)
                        Threading.Thread.Sleep(speedRazerAnimation)
                        .SetLed(mMacro_loadout_Primary_Color + 4, Color.FromRgb(rgb16), False)
                        Threading.Thread.Sleep(speedRazerAnimation)
                        .SetLed(mMacro_loadout_Primary_Color + 5, Color.FromRgb(rgb16), False)
                        Threading.Thread.Sleep(speedRazerAnimation)
                        .SetLed(mMacro_loadout_Primary_Color + 6, Color.FromRgb(rgb16), False)
                        Threading.Thread.Sleep(speedRazerAnimation)
                    End If
                    ' Each group is guarded by its own flag, so a loadout with only the secondary
                    ' colour on leaves LEDs 4 to 10 as they were.
                    If _selectedLoadout.Loadout_Secondary_Color_ON Then
                        skincolor = sp.ColorFromHSV(_selectedLoadout.Loadout_Secondary_Color + 180, 1.0, 1.0)
                        rgb16 = (skincolor.R * 65536) + (skincolor.G * 256) + skincolor.B

                        .SetLed(mMacro_loadout_Secondary_Color + 0, Color.FromRgb(rgb16), False)
                        Threading.Thread.Sleep(speedRazerAnimation)
                        .SetLed(mMacro_loadout_Secondary_Color + 1, Color.FromRgb(rgb16), False)
                        Threading.Thread.Sleep(speedRazerAnimation)
                        .SetLed(mMacro_loadout_Secondary_Color + 2, Color.FromRgb(rgb16), False)
                        Threading.Thread.Sleep(speedRazerAnimation)
                        .SetLed(mMacro_loadout_Secondary_Color + 3, Color.FromRgb(rgb16), False)
                        Threading.Thread.Sleep(speedRazerAnimation)
                        .SetLed(mMacro_loadout_Secondary_Color + 4, Color.FromRgb(rgb16), False)
                        Threading.Thread.Sleep(speedRazerAnimation)
                        .SetLed(mMacro_loadout_Secondary_Color + 5, Color.FromRgb(rgb16), False)
                        Threading.Thread.Sleep(speedRazerAnimation)
                        .SetLed(mMacro_loadout_Secondary_Color + 6, Color.FromRgb(rgb16), False)
                        Threading.Thread.Sleep(speedRazerAnimation)
                    End If
                End With
                sp.Dispose()
                sp = Nothing
                h.Dispose()
                h = Nothing
            End If
            ' The pad runs after the mouse on this same thread rather than on its own, because
            ' EnableLoadoutKey starts a separate pad thread only when the mouse is not Razer; a
            ' Chroma SDK that is not initialized skips the mouse but still reaches this call.
            If _modePad = ModeDevice.Razer Then
                LightRazerPadEnableLoadoutKey()
            End If
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Mirror of LightRazerMouseEnableLoadoutKey with the hue offsets swapped, then the pad's
    ''' disable routine when the pad is Razer; interruption ends it the same way.
    ''' </summary>
    Private Sub LightRazerMouseDisableLoadoutKey()
        Try
            If Corale.Colore.Core.Chroma.Instance.Initialized Then
                Dim h As New mse_core_razer
                Dim rgb16 As UInt32
                Dim sp As New mse_SkinProvider
                Dim skincolor As System.Drawing.Color
                Dim mMacro_loadout_Primary_Color As Razer.Mouse.Led = 4
                Dim mMacro_loadout_Secondary_Color As Razer.Mouse.Led = 11
                With Corale.Colore.Core.Chroma.Instance.Mouse
                    If _selectedLoadout.Loadout_Primary_Color_ON Then
                        ' 180 here against 360 when enabling; the secondary group below takes 360
                        ' against 180.
                        skincolor = sp.ColorFromHSV(_selectedLoadout.Loadout_Primary_Color + 180, 1.0, 1.0)
                        rgb16 = (skincolor.R * 65536) + (skincolor.G * 256) + skincolor.B
                        .SetLed(mMacro_loadout_Primary_Color + 0, Color.FromRgb(rgb16), False)
                        Threading.Thread.Sleep(speedRazerAnimation)
                        .SetLed(mMacro_loadout_Primary_Color + 1, Color.FromRgb(rgb16), False)
                        Threading.Thread.Sleep(speedRazerAnimation)
                        .SetLed(mMacro_loadout_Primary_Color + 2, Color.FromRgb(rgb16), False)
                        Threading.Thread.Sleep(speedRazerAnimation)
                        .SetLed(mMacro_loadout_Primary_Color + 3, Color.FromRgb(rgb16), False)
                        Threading.Thread.Sleep(speedRazerAnimation)
                        .SetLed(mMacro_loadout_Primary_Color + 4, Color.FromRgb(rgb16), False)
                        Threading.Thread.Sleep(speedRazerAnimation)
                        .SetLed(mMacro_loadout_Primary_Color + 5, Color.FromRgb(rgb16), False)
                        Threading.Thread.Sleep(speedRazerAnimation)
                        .SetLed(mMacro_loadout_Primary_Color + 6, Color.FromRgb(rgb16), False)
                        Threading.Thread.Sleep(speedRazerAnimation)
                    End If
                    If _selectedLoadout.Loadout_Secondary_Color_ON Then
                        skincolor = sp.ColorFromHSV(_selectedLoadout.Loadout_Secondary_Color + 360, 1.0, 1.0)
                        rgb16 = (skincolor.R * 65536) + (skincolor.G * 256) + skincolor.B

                        .SetLed(mMacro_loadout_Secondary_Color + 0, Color.FromRgb(rgb16), False)
                        Threading.Thread.Sleep(speedRazerAnimation)
                        .SetLed(mMacro_loadout_Secondary_Color + 1, Color.FromRgb(rgb16), False)
                        Threading.Thread.Sleep(speedRazerAnimation)
                        .SetLed(mMacro_loadout_Secondary_Color + 2, Color.FromRgb(rgb16), False)
                        Threading.Thread.Sleep(speedRazerAnimation)
                        .SetLed(mMacro_loadout_Secondary_Color + 3, Color.FromRgb(rgb16), False)
                        Threading.Thread.Sleep(speedRazerAnimation)
                        .SetLed(mMacro_loadout_Secondary_Color + 4, Color.FromRgb(rgb16), False)
                        Threading.Thread.Sleep(speedRazerAnimation)
                        .SetLed(mMacro_loadout_Secondary_Color + 5, Color.FromRgb(rgb16), False)
                        Threading.Thread.Sleep(speedRazerAnimation)
                        .SetLed(mMacro_loadout_Secondary_Color + 6, Color.FromRgb(rgb16), False)
                        Threading.Thread.Sleep(speedRazerAnimation)
                    End If
                End With
                sp.Dispose()
                sp = Nothing
                h.Dispose()
                h = Nothing
            End If
            If _modePad = ModeDevice.Razer Then
                LightRazerPadDisableLoadoutKey()
            End If
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Sets the whole Razer mousepad to one colour with a single SetAll, then one Sleep; it reads
    ''' only the primary colour value and does not check Loadout_Primary_Color_ON, so the pad
    ''' changes even when the mouse primary group is off.
    ''' </summary>
    Private Sub LightRazerPadEnableLoadoutKey()
        Try
            If Corale.Colore.Core.Chroma.Instance.Initialized Then

                Dim h As New mse_core_razer
                Dim rgb16 As Corale.Colore.Core.Color
                Dim sp As New mse_SkinProvider
                Dim skincolor As System.Drawing.Color
                With Corale.Colore.Core.Chroma.Instance.Mousepad
                    ' The same +360 offset as the mouse primary enable sweep, so pad and mouse
                    ' primary LEDs get the same input.
                    skincolor = sp.ColorFromHSV(_selectedLoadout.Loadout_Primary_Color + 360, 1.0, 1.0)
                    rgb16 = (skincolor.R * 65536) + (skincolor.G * 256) + skincolor.B
                    .SetAll(Color.FromRgb(rgb16))
                    Threading.Thread.Sleep(speedRazerAnimation)
                End With
                sp.Dispose()
                sp = Nothing
                h.Dispose()
                h = Nothing
            End If
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Disable counterpart of LightRazerPadEnableLoadoutKey: the whole pad takes the primary value
    ''' with 180 added, matching the mouse primary disable sweep.
    ''' </summary>
    Private Sub LightRazerPadDisableLoadoutKey()
        Try
            If Corale.Colore.Core.Chroma.Instance.Initialized Then

                Dim h As New mse_core_razer
                Dim rgb16 As Corale.Colore.Core.Color
                Dim sp As New mse_SkinProvider
                Dim skincolor As System.Drawing.Color
                With Corale.Colore.Core.Chroma.Instance.Mousepad
                    skincolor = sp.ColorFromHSV(_selectedLoadout.Loadout_Primary_Color + 180, 1.0, 1.0)
                    rgb16 = (skincolor.R * 65536) + (skincolor.G * 256) + skincolor.B
                    .SetAll(Color.FromRgb(rgb16))
                    Threading.Thread.Sleep(speedRazerAnimation)
                End With
                sp.Dispose()
                sp = Nothing
                h.Dispose()
                h = Nothing
            End If
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Lights the Logitech mouse in the loadout primary colour in one call with no per-LED sweep;
    ''' unlike the disable routine it checks neither the primary flag nor the keyboard mode.
    ''' </summary>
    Private Sub LightLogitechMouseEnableLoadoutKey()
        Try
            Dim h As New mse_core_helper
            Dim sp As New mse_SkinProvider
            Dim skincolor As System.Drawing.Color
            ' Uses the same +360 offset as the Razer enable path, so both vendors start from the
            ' same input for a given loadout.
            skincolor = sp.ColorFromHSV(_selectedLoadout.Loadout_Primary_Color + 360, 1.0, 1.0)
            mse_core_Logitech.LogiLedSetTargetDevice(3)
            ' The Logitech call takes percentages, so each 0 to 255 channel is scaled to 0 to 100
            ' with integer division, which truncates: R=200 gives 20000 \ 255 = 78, and 255 gives
            ' exactly 100.
            mse_core_Logitech.LogiLedSetLighting((skincolor.R * 100) \ 255, (skincolor.G * 100) \ 255, (skincolor.B * 100) \ 255)
            ' The target device is set in the line before this lighting call, so the lighting
            ' applies to that device.
            Threading.Thread.Sleep(speedLogitechAnimation)
            sp.Dispose()
            sp = Nothing

            h.Dispose()
            h = Nothing
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Puts the Logitech mouse back to the profile class colour, not a loadout colour; it repeats
    ''' the guard used by DisableLoadoutKey, so it does nothing when the keyboard is Logitech or the
    ''' primary colour is off.
    ''' </summary>
    Private Sub LightLogitechMouseDisableLoadoutKey()
        Try
            ' Not binds to the comparison before And, and VB's And evaluates both sides, so
            ' _selectedLoadout is read even when the keyboard is Logitech; a Nothing loadout
            ' throws and the Catch ends the routine.
            If Not _modeKeyboard = ModeDevice.Logitech And _selectedLoadout.Loadout_Primary_Color_ON Then


                Dim h As New mse_core_helper
                Dim sp As New mse_SkinProvider
                Dim skincolor As System.Drawing.Color
                ' Class_Color is read from the _selectedprofile field with the +180 offset that
                ' enableClassKey also uses for the mouse.
                skincolor = sp.ColorFromHSV(_selectedprofile.Class_Color + 180, 1.0, 1.0)
                mse_core_Logitech.LogiLedSetTargetDevice(3)
                mse_core_Logitech.LogiLedSetLighting((skincolor.R * 100) \ 255, (skincolor.G * 100) \ 255, (skincolor.B * 100) \ 255)
                Threading.Thread.Sleep(speedLogitechAnimation)
                sp.Dispose()
                sp = Nothing

                h.Dispose()
                h = Nothing
            End If
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Runs on the caller's thread, not on tRazer or tLogitech, so every Sleep here blocks the
    ''' caller; it does not interrupt a running worker, so both can write to the same device at
    ''' once. The keyboard part uses the _profile argument, while the mouse part reads
    ''' _selectedprofile.
    ''' </summary>
    Private Sub enableClassKey(_profile As msePUBGProfileDto)
        Try
            If _modeKeyboard = ModeDevice.Razer Then
                If Corale.Colore.Core.Chroma.Instance.Initialized Then

                    Dim h As New mse_core_razer
                    Dim rgb16 As UInt32
                    Dim sp As New mse_SkinProvider
                    Dim skincolor As System.Drawing.Color
                    Dim RazerKey As Razer.Keyboard.Key
                    With Corale.Colore.Core.Chroma.Instance.Keyboard
                        If _profile.Class_Color_ON Then
                            ' Maps the profile's Class_Key to a Razer key through mse_core_razer,
                            ' and only that one key is coloured; the rest of the keyboard is left
                            ' as it was.
                            RazerKey = h.getRazerKey(_profile.Class_Key)
                            ' The class key uses the +360 offset, while the mouse class LED below
                            ' uses +180 on the _selectedprofile value.
                            skincolor = sp.ColorFromHSV(_profile.Class_Color + 360, 1.0, 1.0)
                            rgb16 = (skincolor.R * 65536) + (skincolor.G * 256) + skincolor.B
                            .SetKey(RazerKey, Color.FromRgb(rgb16), False)
                        End If
                    End With
                    sp.Dispose()
                    sp = Nothing
                    h.Dispose()
                    h = Nothing
                End If
            ElseIf _modeKeyboard = ModeDevice.Logitech Then
            End If
            ' Lights the class LED first and then both loadout sweeps, so the mouse shows the
            ' whole profile state in one pass; with all three groups on, this takes fifteen
            ' Sleeps.
            If _modeMouse = ModeDevice.Razer Then
                If Corale.Colore.Core.Chroma.Instance.Initialized Then

                    Dim h As New mse_core_razer
                    Dim rgb16 As UInt32
                    Dim sp As New mse_SkinProvider
                    Dim skincolor As System.Drawing.Color
                    ' Index 1 is a single class LED, kept apart from the loadout blocks that start
                    ' at 4 and 11.
                    Dim mMacro_Class_Color As Razer.Mouse.Led = 1
                    Dim mMacro_loadout_Primary_Color As Razer.Mouse.Led = 4
                    Dim mMacro_loadout_Secondary_Color As Razer.Mouse.Led = 11
                    With Corale.Colore.Core.Chroma.Instance.Mouse
                        'Scroll Color
                        If _selectedprofile.Class_Color_ON Then
                            ' Reads _selectedprofile rather than the _profile argument, so this
                            ' LED follows the field even when the two differ.
                            skincolor = sp.ColorFromHSV(_selectedprofile.Class_Color + 180, 1.0, 1.0)
                            rgb16 = (skincolor.R * 65536) + (skincolor.G * 256) + skincolor.B
                            .SetLed(mMacro_Class_Color, Color.FromRgb(rgb16), False)
                            Threading.Thread.Sleep(speedRazerAnimation)
                        End If

                        ' Same primary and secondary sweeps, with the same offsets, as
                        ' LightRazerMouseEnableLoadoutKey.
                        If _selectedLoadout.Loadout_Primary_Color_ON Then
                            skincolor = sp.ColorFromHSV(_selectedLoadout.Loadout_Primary_Color + 360, 1.0, 1.0)
                            rgb16 = (skincolor.R * 65536) + (skincolor.G * 256) + skincolor.B
                            .SetLed(mMacro_loadout_Primary_Color + 0, Color.FromRgb(rgb16), False)
                            Threading.Thread.Sleep(speedRazerAnimation)
                            .SetLed(mMacro_loadout_Primary_Color + 1, Color.FromRgb(rgb16), False)
                            Threading.Thread.Sleep(speedRazerAnimation)
                            .SetLed(mMacro_loadout_Primary_Color + 2, Color.FromRgb(rgb16), False)
                            Threading.Thread.Sleep(speedRazerAnimation)
                            .SetLed(mMacro_loadout_Primary_Color + 3, Color.FromRgb(rgb16), False)
                            Threading.Thread.Sleep(speedRazerAnimation)
                            .SetLed(mMacro_loadout_Primary_Color + 4, Color.FromRgb(rgb16), False)
                            Threading.Thread.Sleep(speedRazerAnimation)
                            .SetLed(mMacro_loadout_Primary_Color + 5, Color.FromRgb(rgb16), False)
                            Threading.Thread.Sleep(speedRazerAnimation)
                            .SetLed(mMacro_loadout_Primary_Color + 6, Color.FromRgb(rgb16), False)
                            Threading.Thread.Sleep(speedRazerAnimation)
                        End If
                        If _selectedLoadout.Loadout_Secondary_Color_ON Then
                            skincolor = sp.ColorFromHSV(_selectedLoadout.Loadout_Secondary_Color + 180, 1.0, 1.0)
                            rgb16 = (skincolor.R * 65536) + (skincolor.G * 256) + skincolor.B

                            .SetLed(mMacro_loadout_Secondary_Color + 0, Color.FromRgb(rgb16), False)
                            Threading.Thread.Sleep(speedRazerAnimation)
                            .SetLed(mMacro_loadout_Secondary_Color + 1, Color.FromRgb(rgb16), False)
                            Threading.Thread.Sleep(speedRazerAnimation)
                            .SetLed(mMacro_loadout_Secondary_Color + 2, Color.FromRgb(rgb16), False)
                            Threading.Thread.Sleep(speedRazerAnimation)
                            .SetLed(mMacro_loadout_Secondary_Color + 3, Color.FromRgb(rgb16), False)
                            Threading.Thread.Sleep(speedRazerAnimation)
                            .SetLed(mMacro_loadout_Secondary_Color + 4, Color.FromRgb(rgb16), False)
                            Threading.Thread.Sleep(speedRazerAnimation)
                            .SetLed(mMacro_loadout_Secondary_Color + 5, Color.FromRgb(rgb16), False)
                            Threading.Thread.Sleep(speedRazerAnimation)
                            .SetLed(mMacro_loadout_Secondary_Color + 6, Color.FromRgb(rgb16), False)
                            Threading.Thread.Sleep(speedRazerAnimation)
                        End If

                    End With
                    sp.Dispose()
                    sp = Nothing
                    h.Dispose()
                    h = Nothing
                End If
            ElseIf _modeMouse = ModeDevice.Logitech Then
                ' A Logitech mouse gets only the class colour in one call, and only when the
                ' keyboard is not Logitech.
                Dim h As New mse_core_helper
                Dim sp As New mse_SkinProvider
                Dim skincolor As System.Drawing.Color
                ' Not binds to the comparison, and And evaluates both sides.
                If _selectedprofile.Class_Color_ON And Not _modeKeyboard = ModeDevice.Logitech Then
                    skincolor = sp.ColorFromHSV(_selectedprofile.Class_Color + 180, 1.0, 1.0)
                    mse_core_Logitech.LogiLedSetTargetDevice(3)
                    mse_core_Logitech.LogiLedSetLighting((skincolor.R * 100) \ 255, (skincolor.G * 100) \ 255, (skincolor.B * 100) \ 255)
                    Threading.Thread.Sleep(speedLogitechAnimation)
                End If
                sp.Dispose()
                sp = Nothing
                h.Dispose()
                h = Nothing

            End If
            ' The pad is lit whenever it is Razer, even when the mouse already covered it
            ' elsewhere; it uses the loadout primary value with +360, like
            ' LightRazerPadEnableLoadoutKey, not the class colour.
            If _modePad = ModeDevice.Razer Then
                If Corale.Colore.Core.Chroma.Instance.Initialized Then

                    Dim h As New mse_core_razer
                    Dim rgb16 As UInt32
                    Dim sp As New mse_SkinProvider
                    Dim skincolor As System.Drawing.Color
                    With Corale.Colore.Core.Chroma.Instance.Mousepad
                        skincolor = sp.ColorFromHSV(_selectedLoadout.Loadout_Primary_Color + 360, 1.0, 1.0)
                        rgb16 = (skincolor.R * 65536) + (skincolor.G * 256) + skincolor.B
                        .SetAll(Color.FromRgb(rgb16))
                        Threading.Thread.Sleep(speedRazerAnimation)
                    End With
                    sp.Dispose()
                    sp = Nothing
                    h.Dispose()
                    h = Nothing
                End If
            End If
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Dispatches only the keyboard routine for the current mode; mouse and pad are left as they
    ''' are. The _profile argument is not passed on.
    ''' </summary>
    Private Sub DisableClassKey(_profile As msePUBGProfileDto)
        Try
            If _modeKeyboard = ModeDevice.Razer Then
                ' Interrupt does not wait for the old thread to end: the old thread stops at its
                ' next Sleep via the caught ThreadInterruptedException, so its last LED write may
                ' land just after the new thread starts. Both branches end with a fresh thread in
                ' tRazer.
                If tRazer.IsAlive Then
                    tRazer.Interrupt()
                    tRazer = New Threading.Thread(AddressOf LightRazerDisableClassKey)
                    tRazer.Start()
                Else
                    tRazer = New Threading.Thread(AddressOf LightRazerDisableClassKey)
                    tRazer.Start()
                End If
            ElseIf _modeKeyboard = ModeDevice.Logitech Then
                If tLogitech.IsAlive Then
                    tLogitech.Interrupt()
                    tLogitech = New Threading.Thread(AddressOf LightLogitechDisableClassKey)
                    tLogitech.Start()
                Else
                    tLogitech = New Threading.Thread(AddressOf LightLogitechDisableClassKey)
                    tLogitech.Start()
                End If
            End If

        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Starts at most one Razer thread: the keyboard routine if the keyboard is Razer, otherwise
    ''' the mouse routine (which does the pad itself), otherwise the pad routine alone. A later
    ''' start on tRazer would interrupt the earlier one.
    ''' </summary>
    Private Sub EnableLoadoutKey()
        Try
            'keyboard
            If _modeKeyboard = ModeDevice.Razer Then
                If tRazer.IsAlive Then
                    tRazer.Interrupt()
                    tRazer = New Threading.Thread(AddressOf LightRazerEnableLoadoutKey)
                    tRazer.Start()
                Else
                    tRazer = New Threading.Thread(AddressOf LightRazerEnableLoadoutKey)
                    tRazer.Start()
                End If
            ElseIf _modeKeyboard = ModeDevice.Logitech Then
                ' For a Logitech keyboard the key's LED routine restarts on tLogitech, and the LCD
                ' is refreshed when it is active.
                tLogitech = mse_core_LiveMacros.Restart(tLogitech, AddressOf LightLogitechEnableLoadoutKey)
                If _localActiveLCD Then
                    If tLogitechLCD.IsAlive Then
                        tLogitechLCD.Interrupt()
                        tLogitechLCD = New Threading.Thread(AddressOf Lcd_EnableLoadoutKey)
                        tLogitechLCD.Start()
                    Else
                        tLogitechLCD = New Threading.Thread(AddressOf Lcd_EnableLoadoutKey)
                        tLogitechLCD.Start()
                    End If
                End If
            End If
            'Mouse
            If _modeMouse = ModeDevice.Razer Then
                ' Skipped when the keyboard is Razer, since the keyboard routine already holds
                ' tRazer and starting this one would interrupt it.
                If Not _modeKeyboard = ModeDevice.Razer Then
                    If tRazer.IsAlive Then
                        tRazer.Interrupt()
                        tRazer = New Threading.Thread(AddressOf LightRazerMouseEnableLoadoutKey)
                        tRazer.Start()
                    Else
                        tRazer = New Threading.Thread(AddressOf LightRazerMouseEnableLoadoutKey)
                        tRazer.Start()
                    End If
                End If
            ElseIf _modeMouse = ModeDevice.Logitech Then
                If Not _modeKeyboard = ModeDevice.Logitech Then tLogitech = mse_core_LiveMacros.Restart(tLogitech, AddressOf LightLogitechMouseEnableLoadoutKey)
            End If
            'pad
            If _modePad = ModeDevice.Razer Then
                ' The pad runs on its own thread only when neither keyboard nor mouse is Razer;
                ' when the mouse is Razer, the mouse routine calls the pad routine itself.
                If Not _modeKeyboard = ModeDevice.Razer And Not _modeMouse = ModeDevice.Razer Then
                    If Not _modeKeyboard = ModeDevice.Razer Then
                        If tRazer.IsAlive Then
                            tRazer.Interrupt()
                            tRazer = New Threading.Thread(AddressOf LightRazerPadEnableLoadoutKey)
                            tRazer.Start()
                        Else
                            tRazer = New Threading.Thread(AddressOf LightRazerPadEnableLoadoutKey)
                            tRazer.Start()
                        End If
                    End If
                End If
            End If
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Same dispatch rules as EnableLoadoutKey with the disable routines. For a Logitech keyboard
    ''' it also restarts tLogitech, and a Logitech mouse gets its own thread when the keyboard is
    ''' not Logitech.
    ''' </summary>
    Private Sub DisableLoadoutKey()
        Try
            'Keyboard
            If _modeKeyboard = ModeDevice.Razer Then
                If tRazer.IsAlive Then
                    tRazer.Interrupt()
                    tRazer = New Threading.Thread(AddressOf LightRazerDisableLoadoutKey)
                    tRazer.Start()
                Else
                    tRazer = New Threading.Thread(AddressOf LightRazerDisableLoadoutKey)
                    tRazer.Start()
                End If
            ElseIf _modeKeyboard = ModeDevice.Logitech Then
                ' The LED routine restarts first and the LCD routine after it, each on its own
                ' field, so neither interrupts the other.
                If tLogitech.IsAlive Then
                    tLogitech.Interrupt()
                    tLogitech = New Threading.Thread(AddressOf LightLogitechDisableLoadoutKey)
                    tLogitech.Start()
                Else
                    tLogitech = New Threading.Thread(AddressOf LightLogitechDisableLoadoutKey)
                    tLogitech.Start()
                End If
                If _localActiveLCD Then
                    If tLogitechLCD.IsAlive Then
                        tLogitechLCD.Interrupt()
                        tLogitechLCD = New Threading.Thread(AddressOf Lcd_DisableLoadoutKey)
                        tLogitechLCD.Start()
                    Else
                        tLogitechLCD = New Threading.Thread(AddressOf Lcd_DisableLoadoutKey)
                        tLogitechLCD.Start()
                    End If
                End If
            End If
            'Mouse
            If _modeMouse = ModeDevice.Razer Then
                If Not _modeKeyboard = ModeDevice.Razer Then
                    If tRazer.IsAlive Then
                        tRazer.Interrupt()
                        tRazer = New Threading.Thread(AddressOf LightRazerMouseDisableLoadoutKey)
                        tRazer.Start()
                    Else
                        tRazer = New Threading.Thread(AddressOf LightRazerMouseDisableLoadoutKey)
                        tRazer.Start()
                    End If
                End If
            ElseIf _modeMouse = ModeDevice.Logitech Then
                ' A Logitech mouse is reset only when the keyboard is not Logitech (the keyboard
                ' thread already holds tLogitech) and the loadout primary colour is on; otherwise
                ' the mouse keeps its current colour.
                If Not _modeKeyboard = ModeDevice.Logitech And _selectedLoadout.Loadout_Primary_Color_ON Then
                    If tLogitech.IsAlive Then
                        tLogitech.Interrupt()
                        tLogitech = New Threading.Thread(AddressOf LightLogitechMouseDisableLoadoutKey)
                        tLogitech.Start()
                    Else
                        tLogitech = New Threading.Thread(AddressOf LightLogitechMouseDisableLoadoutKey)
                        tLogitech.Start()
                    End If
                End If
            End If
            'pad
            If _modePad = ModeDevice.Razer Then
                ' Same one-thread rule as in EnableLoadoutKey: the pad gets tRazer only when no
                ' Razer keyboard or mouse thread was started above.
                If Not _modeKeyboard = ModeDevice.Razer And Not _modeMouse = ModeDevice.Razer Then
                    If Not _modeKeyboard = ModeDevice.Razer Then
                        If tRazer.IsAlive Then
                            tRazer.Interrupt()
                            tRazer = New Threading.Thread(AddressOf LightRazerPadDisableLoadoutKey)
                            tRazer.Start()
                        Else
                            tRazer = New Threading.Thread(AddressOf LightRazerPadDisableLoadoutKey)
                            tRazer.Start()
                        End If
                    End If
                End If
            End If
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Same dispatch order and sharing rules as DisableLoadoutKey, with the position routines:
    ''' keyboard first, then mouse only if it does not share the keyboard's worker, then pad only if
    ''' no Razer thread has been started.
    ''' </summary>
    Private Sub CheckLedSkiPosition()
        Try
            If _modeKeyboard = ModeDevice.Razer Then
                If tRazer.IsAlive Then
                    tRazer.Interrupt()
                    tRazer = New Threading.Thread(AddressOf LightRazerKeyboardLedPosition)
                    tRazer.Start()
                Else
                    tRazer = New Threading.Thread(AddressOf LightRazerKeyboardLedPosition)
                    tRazer.Start()
                End If
            ElseIf _modeKeyboard = ModeDevice.Logitech Then
                If tLogitech.IsAlive Then
                    tLogitech.Interrupt()
                    tLogitech = New Threading.Thread(AddressOf LightLogitechKeyboardLedSkiPosition)
                    tLogitech.Start()
                Else
                    tLogitech = New Threading.Thread(AddressOf LightLogitechKeyboardLedSkiPosition)
                    tLogitech.Start()
                End If
            End If
            ' The Razer mouse routine runs only when the keyboard is not Razer, so the two never
            ' interrupt each other on tRazer.
            If _modeMouse = ModeDevice.Razer Then
                If Not _modeKeyboard = ModeDevice.Razer Then
                    If tRazer.IsAlive Then
                        tRazer.Interrupt()
                        tRazer = New Threading.Thread(AddressOf LightRazerMouseLedPosition)
                        tRazer.Start()
                    Else
                        tRazer = New Threading.Thread(AddressOf LightRazerMouseLedPosition)
                        tRazer.Start()
                    End If
                End If
            ElseIf _modeMouse = ModeDevice.Logitech Then
                ' Besides not sharing tLogitech with a Logitech keyboard, the Logitech mouse
                ' routine runs only when the loadout primary colour is on; with it off, the mouse
                ' is not updated.
                If Not _modeKeyboard = ModeDevice.Logitech And _selectedLoadout.Loadout_Primary_Color_ON Then
                    If tLogitech.IsAlive Then
                        tLogitech.Interrupt()
                        tLogitech = New Threading.Thread(AddressOf LightLogitechMouseLedPosition)
                        tLogitech.Start()
                    Else
                        tLogitech = New Threading.Thread(AddressOf LightLogitechMouseLedPosition)
                        tLogitech.Start()
                    End If
                End If
            End If
            ' Reached only when no Razer thread was started above for keyboard or mouse.
            If _modePad = ModeDevice.Razer Then
                If Not _modeKeyboard = ModeDevice.Razer And Not _modeMouse = ModeDevice.Razer Then
                    If Not _modeKeyboard = ModeDevice.Razer Then
                        If tRazer.IsAlive Then
                            tRazer.Interrupt()
                            tRazer = New Threading.Thread(AddressOf LightRazerPadLedPosition)
                            tRazer.Start()
                        Else
                            tRazer = New Threading.Thread(AddressOf LightRazerPadLedPosition)
                            tRazer.Start()
                        End If
                    End If
                End If
            End If
        Catch ex As Exception
        End Try
    End Sub

End Class
