Imports Corale.Colore.Core
Imports Corale.Colore.Razer.Keyboard
Imports Corale.Colore.Razer.Mouse
Imports DORMELIO.MseService

Partial Public Class mse_main_Live_BF1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Worker for Logitech lighting jobs. Keyboard and mouse Logitech jobs both use this one
    ''' field, so starting one interrupts and replaces the other if it is still alive.
    ''' </summary>
    Private tLogitech As Threading.Thread
    ''' <summary>
    ''' Single worker shared by every Razer keyboard, mouse and pad job. Each dispatcher starts
    ''' at most one Razer job per call, and the workers chain to the later devices themselves,
    ''' so the Razer writes for one change run in sequence on one thread.
    ''' </summary>
    Private tRazer As Threading.Thread


    ''' <summary>
    ''' Razer keyboard worker for leaving a loadout. It repaints the previous loadout's key,
    ''' then calls the mouse and pad steps on the same thread, so this one job covers all Razer
    ''' devices.
    ''' </summary>
    Private Sub LightRazerDisableLoadoutKey()
        Try

            ' When Chroma is not initialised there is no keyboard write, but the mouse and pad
            ' steps below still run; each of them checks Initialized itself.
            If Chroma.Instance.Initialized Then
                Dim mse_core_razer_class As New mse_core_razer
                Dim _colorDevice As UInt32 'Actually Razer use an UInt32 under the hood for its Color class...
                Dim _skin_provider As New Mse_LocalDB.mse_SkinProvider
                Dim _color As Drawing.Color
                Dim lc_profile_key As Key
                Dim keyboardRz = Chroma.Instance.Keyboard

                ' Only a loadout whose primary colour flag is set gets its key repainted;
                ' otherwise the key keeps its current colour.
                If _oldLoadout.Loadout_Primary_Color_ON Then
                    lc_profile_key = mse_core_razer_class.getRazerKey(_oldLoadout.Loadout_Key)
                    ' Disable states use the stored hue plus 180 and enable states use it plus
                    ' 360. On the HSV hue circle the two states are half a turn apart, both at
                    ' full saturation and value.
                    _color = _skin_provider.ColorFromHSV(_oldLoadout.Loadout_Primary_Color + 180, 1, 1)
                    ' Packs the channels as 0xRRGGBB for Color.FromRgb. For example, R=255,
                    ' G=128, B=0 gives 255*65536 + 128*256 + 0 = 16744448, or &HFF8000. The
                    ' Byte channels are widened to Integer in these products, and the largest
                    ' result, 16777215, fits, so nothing overflows.
                    _colorDevice = CType(_color.R * 65536 + _color.G * &H100 + _color.B, UInt32)
                    keyboardRz.SetKey(lc_profile_key, Color.FromRgb(_colorDevice), False)
                End If

                keyboardRz = Nothing
                _skin_provider.Dispose()
                _skin_provider = Nothing
                mse_core_razer_class.Dispose()
                mse_core_razer_class = Nothing
            End If
            ' When the mouse is Razer, the mouse step also writes the pad. The pad is
            ' therefore called directly below only when the mouse is not Razer, so it is never
            ' written twice in one job.
            If _modeMouse = ModeDevice.Razer Then
                LightRazerMouseDisableLoadoutKey()
            End If
            ' VB reads "Not x = y" as Not (x = y), and And evaluates both sides. So this test
            ' is simply: pad is Razer and mouse is not Razer.
            If _modePad = ModeDevice.Razer And Not _modeMouse = ModeDevice.Razer Then
                LightRazerPadDisableLoadoutKey()
            End If
        Catch ex As Exception

        End Try


    End Sub

    ''' <summary>
    ''' Razer mouse worker for entering a loadout. It sweeps the primary colour across Logo,
    ''' Backlight and Strip1 to Strip5, then the secondary colour across Strip6 to Strip12, one
    ''' LED per delay step. It then chains to the pad when the pad is Razer.
    ''' </summary>
    Private Sub LightRazerMouseEnableLoadoutKey()
        Try


            If Chroma.Instance.Initialized Then
                Dim mse_core_razer_class As New mse_core_razer
                Dim _colorDevice As UInt32 'Actually Razer use an UInt32 under the hood for its Color class...
                Dim _skin_provider As New Mse_LocalDB.mse_SkinProvider
                Dim _color As Drawing.Color
                Dim mouseRazer = Chroma.Instance.Mouse
                Try
                ' Each half of the sweep is skipped when its colour flag is off, and those
                ' LEDs keep whatever colour they had.
                If _selectedLoadout.Loadout_Primary_Color_ON Then

                    _color = _skin_provider.ColorFromHSV(_selectedLoadout.Loadout_Primary_Color + 360, 1, 1)
                    _colorDevice = CType(_color.R * 65536 + _color.G * &H100 + _color.B, UInt32)
                    mouseRazer.SetLed(Led.Logo, Color.FromRgb(_colorDevice), False)
                    ' A dispatcher's Interrupt reaches this worker in one of these Sleep calls
                    ' as ThreadInterruptedException. The empty Catch absorbs it, so a replaced
                    ' job stops mid-sweep with only some LEDs updated and never reaches the
                    ' pad step.
                    Threading.Thread.Sleep(speedRazerAnimation)
                    mouseRazer.SetLed(Led.Backlight, Color.FromRgb(_colorDevice), False)
                    Threading.Thread.Sleep(speedRazerAnimation)
                    mouseRazer.SetLed(Led.Strip1, Color.FromRgb(_colorDevice), False)
                    Threading.Thread.Sleep(speedRazerAnimation)
                    mouseRazer.SetLed(Led.Strip2, Color.FromRgb(_colorDevice), False)
                    Threading.Thread.Sleep(speedRazerAnimation)
                    mouseRazer.SetLed(Led.Strip3, Color.FromRgb(_colorDevice), False)
                    Threading.Thread.Sleep(speedRazerAnimation)
                    mouseRazer.SetLed(Led.Strip4, Color.FromRgb(_colorDevice), False)
                    Threading.Thread.Sleep(speedRazerAnimation)
                    mouseRazer.SetLed(Led.Strip5, Color.FromRgb(_colorDevice), False)
                    Threading.Thread.Sleep(speedRazerAnimation)

                End If
                If _selectedLoadout.Loadout_Secondary_Color_ON Then
                    ' Here the secondary colour uses +180 while the primary uses +360. The
                    ' disable worker swaps these offsets, so each half of the mouse changes
                    ' hue when a loadout is entered and again when it is left.
                    _color = _skin_provider.ColorFromHSV(_selectedLoadout.Loadout_Secondary_Color + 180, 1, 1)
                    _colorDevice = CType(_color.R * 65536 + _color.G * &H100 + _color.B, UInt32)
                    mouseRazer.SetLed(Led.Strip6, Color.FromRgb(_colorDevice), False)
                    Threading.Thread.Sleep(speedRazerAnimation)
                    mouseRazer.SetLed(Led.Strip7, Color.FromRgb(_colorDevice), False)
                    Threading.Thread.Sleep(speedRazerAnimation)
                    mouseRazer.SetLed(Led.Strip8, Color.FromRgb(_colorDevice), False)
                    Threading.Thread.Sleep(speedRazerAnimation)
                    mouseRazer.SetLed(Led.Strip9, Color.FromRgb(_colorDevice), False)
                    Threading.Thread.Sleep(speedRazerAnimation)
                    mouseRazer.SetLed(Led.Strip10, Color.FromRgb(_colorDevice), False)
                    Threading.Thread.Sleep(speedRazerAnimation)
                    mouseRazer.SetLed(Led.Strip11, Color.FromRgb(_colorDevice), False)
                    Threading.Thread.Sleep(speedRazerAnimation)
                    mouseRazer.SetLed(Led.Strip12, Color.FromRgb(_colorDevice), False)
                    Threading.Thread.Sleep(speedRazerAnimation)
                End If
                mouseRazer = Nothing
                Finally
                _skin_provider.Dispose()
                _skin_provider = Nothing
                mse_core_razer_class.Dispose()
                mse_core_razer_class = Nothing
                End Try
            End If
            ' This runs after the sweep whether or not Chroma was initialised; the pad method
            ' makes its own Initialized check.
            If _modePad = ModeDevice.Razer Then
                LightRazerPadEnableLoadoutKey()
            End If
        Catch ex As Exception

        End Try
    End Sub


    ''' <summary>
    ''' Razer mouse worker for leaving a loadout. It uses the same zone order and timing as the
    ''' enable sweep, with the primary and secondary hue offsets exchanged.
    ''' </summary>
    Private Sub LightRazerMouseDisableLoadoutKey()
        Try


            If Chroma.Instance.Initialized Then
                Dim mse_core_razer_class As New mse_core_razer
                Dim _colorDevice As UInt32 'Actually Razer use an UInt32 under the hood for its Color class...
                Dim _skin_provider As New Mse_LocalDB.mse_SkinProvider
                Dim _color As Drawing.Color
                Dim mouseRazer = Chroma.Instance.Mouse
                If _selectedLoadout.Loadout_Primary_Color_ON Then

                    _color = _skin_provider.ColorFromHSV(_selectedLoadout.Loadout_Primary_Color + 180, 1, 1)
                    _colorDevice = CType(_color.R * 65536 + _color.G * &H100 + _color.B, UInt32)
                    mouseRazer.SetLed(Led.Logo, Color.FromRgb(_colorDevice), False)
                    Threading.Thread.Sleep(speedRazerAnimation)
                    mouseRazer.SetLed(Led.Backlight, Color.FromRgb(_colorDevice), False)
                    Threading.Thread.Sleep(speedRazerAnimation)
                    mouseRazer.SetLed(Led.Strip1, Color.FromRgb(_colorDevice), False)
                    Threading.Thread.Sleep(speedRazerAnimation)
                    mouseRazer.SetLed(Led.Strip2, Color.FromRgb(_colorDevice), False)
                    Threading.Thread.Sleep(speedRazerAnimation)
                    mouseRazer.SetLed(Led.Strip3, Color.FromRgb(_colorDevice), False)
                    Threading.Thread.Sleep(speedRazerAnimation)
                    mouseRazer.SetLed(Led.Strip4, Color.FromRgb(_colorDevice), False)
                    Threading.Thread.Sleep(speedRazerAnimation)
                    mouseRazer.SetLed(Led.Strip5, Color.FromRgb(_colorDevice), False)
                    Threading.Thread.Sleep(speedRazerAnimation)
                End If
                If _selectedLoadout.Loadout_Secondary_Color_ON Then
                    _color = _skin_provider.ColorFromHSV(_selectedLoadout.Loadout_Secondary_Color + 360, 1, 1)
                    _colorDevice = CType(_color.R * 65536 + _color.G * &H100 + _color.B, UInt32)
                    mouseRazer.SetLed(Led.Strip6, Color.FromRgb(_colorDevice), False)
                    Threading.Thread.Sleep(speedRazerAnimation)
                    mouseRazer.SetLed(Led.Strip7, Color.FromRgb(_colorDevice), False)
                    Threading.Thread.Sleep(speedRazerAnimation)
                    mouseRazer.SetLed(Led.Strip8, Color.FromRgb(_colorDevice), False)
                    Threading.Thread.Sleep(speedRazerAnimation)
                    mouseRazer.SetLed(Led.Strip9, Color.FromRgb(_colorDevice), False)
                    Threading.Thread.Sleep(speedRazerAnimation)
                    mouseRazer.SetLed(Led.Strip10, Color.FromRgb(_colorDevice), False)
                    Threading.Thread.Sleep(speedRazerAnimation)
                    mouseRazer.SetLed(Led.Strip11, Color.FromRgb(_colorDevice), False)
                    Threading.Thread.Sleep(speedRazerAnimation)
                    mouseRazer.SetLed(Led.Strip12, Color.FromRgb(_colorDevice), False)
                    Threading.Thread.Sleep(speedRazerAnimation)
                End If
                mouseRazer = Nothing
                _skin_provider.Dispose()
                _skin_provider = Nothing
                mse_core_razer_class.Dispose()
                mse_core_razer_class = Nothing
            End If
            ' The pad follows the mouse here. This is why LightRazerDisableLoadoutKey calls
            ' the pad directly only when the mouse is not Razer.
            If _modePad = ModeDevice.Razer Then
                LightRazerPadDisableLoadoutKey()
            End If
        Catch ex As Exception

        End Try


    End Sub

    ''' <summary>
    ''' Razer pad worker for entering a loadout. It fills the whole pad with the primary hue
    ''' plus 360, does not check Loadout_Primary_Color_ON, then waits one delay step.
    ''' </summary>
    Private Sub LightRazerPadEnableLoadoutKey()
        Try

            If Chroma.Instance.Initialized Then
                Dim mse_core_razer_class As New mse_core_razer
                Dim _colorDevice As Corale.Colore.Core.Color 'Actually Razer use an UInt32 under the hood for its Color class...
                Dim _skin_provider As New Mse_LocalDB.mse_SkinProvider
                Dim _color As Drawing.Color
                Dim padRazer = Chroma.Instance.Mousepad
                _color = _skin_provider.ColorFromHSV(_selectedLoadout.Loadout_Primary_Color + 360, 1, 1)
                _colorDevice = CType(_color.R * 65536 + _color.G * &H100 + _color.B, UInt32)
                padRazer.SetAll(Color.FromRgb(CType(_colorDevice, UInteger)))
                ' The pad is already lit before this Sleep, so an Interrupt arriving now only
                ' ends the wait.
                Threading.Thread.Sleep(speedRazerAnimation)

                padRazer = Nothing
                _skin_provider.Dispose()
                _skin_provider = Nothing
                mse_core_razer_class.Dispose()
                mse_core_razer_class = Nothing
            End If
        Catch ex As Exception

        End Try
    End Sub


    ''' <summary>
    ''' Pad worker for leaving a loadout, using the primary hue plus 180. Like the enable
    ''' version, it ignores the colour flag.
    ''' </summary>
    Private Sub LightRazerPadDisableLoadoutKey()
        Try


            If Chroma.Instance.Initialized Then
                Dim mse_core_razer_class As New mse_core_razer
                Dim _colorDevice As Corale.Colore.Core.Color 'Actually Razer use an UInt32 under the hood for its Color class...
                Dim _skin_provider As New Mse_LocalDB.mse_SkinProvider
                Dim _color As Drawing.Color
                Dim padRazer = Chroma.Instance.Mousepad
                _color = _skin_provider.ColorFromHSV(_selectedLoadout.Loadout_Primary_Color + 180, 1, 1)
                _colorDevice = CType(_color.R * 65536 + _color.G * &H100 + _color.B, UInt32)
                padRazer.SetAll(Color.FromRgb(CType(_colorDevice, UInteger)))
                Threading.Thread.Sleep(speedRazerAnimation)

                padRazer = Nothing
                _skin_provider.Dispose()
                _skin_provider = Nothing
                mse_core_razer_class.Dispose()
                mse_core_razer_class = Nothing
            End If
        Catch ex As Exception

        End Try
    End Sub


    ''' <summary>
    ''' Logitech mouse worker for entering a loadout. It lights the target with the primary hue
    ''' plus 360 and does not check Loadout_Primary_Color_ON.
    ''' </summary>
    Private Sub LightLogitechMouseEnableLoadoutKey()
        Try
            Dim core_logi As New mse_core_helper
            Dim _skin_provider As New Mse_LocalDB.mse_SkinProvider
            Dim _color As Drawing.Color = _skin_provider.ColorFromHSV(_selectedLoadout.Loadout_Primary_Color + 360, 1, 1)

            ' Sets the SDK's current target before the lighting call, since LogiLedSetLighting
            ' applies to whichever target is current.
            [mse_core_Logitech].LogiLedSetTargetDevice(3)
            ' The Logitech SDK takes each channel as a percentage from 0 to 100. Multiplying
            ' by 100 and then integer-dividing by 255 maps 255 to 100, 128 to 12800 \ 255 =
            ' 50, and 1 to 0.
            [mse_core_Logitech].LogiLedSetLighting(100 * _color.R \ 255, 100 * _color.G \ 255, 100 * _color.B \ 255)
            Threading.Thread.Sleep(speedLogitechAnimation)
            _skin_provider.Dispose()
            _skin_provider = Nothing
            core_logi.Dispose()
            core_logi = Nothing
        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' Logitech mouse worker for leaving a loadout. It colours the target from the class hue
    ''' plus 180 rather than from any loadout hue.
    ''' </summary>
    Private Sub LightLogitechMouseDisableLoadoutKey()
        Try

            ' Repeats the dispatcher's guard. With a Logitech keyboard this method writes
            ' nothing, and a loadout without a primary colour changes nothing.
            If _modeKeyboard <> ModeDevice.Logitech And _selectedLoadout.Loadout_Primary_Color_ON Then
                Dim core_logi As New mse_core_helper
                Dim _skin_provider As New Mse_LocalDB.mse_SkinProvider
                Dim _color As Drawing.Color = _skin_provider.ColorFromHSV(_selectedprofile.Class_Color + 180, 1, 1)

                [mse_core_Logitech].LogiLedSetTargetDevice(3)
                [mse_core_Logitech].LogiLedSetLighting(100 * _color.R \ 255, 100 * _color.G \ 255, 100 * _color.B \ 255)
                Threading.Thread.Sleep(speedLogitechAnimation)
                _skin_provider.Dispose()
                _skin_provider = Nothing
                core_logi.Dispose()
                core_logi = Nothing
            End If
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Applies the class colour: first the Razer keyboard key, then the Razer or Logitech
    ''' mouse, then the Razer pad. It runs on the calling thread, so every Sleep blocks the
    ''' caller. With a Razer mouse and pad and a delay of 50, that is up to 16 steps, or 800 ms.
    ''' One Try covers all devices, so any exception skips every later device.
    ''' </summary>
    Private Sub enableClassKey(ByVal _profile As mseBF1ProfileDto)
        Try


            If _modeKeyboard = ModeDevice.Razer Then
                If Chroma.Instance.Initialized Then
                    Dim mse_core_razer_class As New mse_core_razer
                    Dim _colorDevice As UInt32 'Actually Razer use an UInt32 under the hood for its Color class...
                    Dim _skin_provider As New Mse_LocalDB.mse_SkinProvider
                    Dim _color As Drawing.Color
                    Dim lc_profile_key As Key
                    Dim keyboardRz = Chroma.Instance.Keyboard

                    ' The keyboard key and hue come from the _profile argument, while the
                    ' mouse steps below read the _selectedprofile and _selectedLoadout fields.
                    If _profile.Class_Color_ON Then
                        ' getRazerKey turns the profile's key setting into a Colore Key. If it
                        ' throws, the mouse and pad steps below are skipped as well.
                        lc_profile_key = mse_core_razer_class.getRazerKey(_profile.Class_Key)
                        _color = _skin_provider.ColorFromHSV(_profile.Class_Color + 360, 1, 1)
                        _colorDevice = CType(_color.R * 65536 + _color.G * &H100 + _color.B, UInt32)
                        keyboardRz.SetKey(lc_profile_key, Color.FromRgb(_colorDevice), False)
                    End If

                    keyboardRz = Nothing
                    _skin_provider.Dispose()
                    _skin_provider = Nothing
                    mse_core_razer_class.Dispose()
                    mse_core_razer_class = Nothing
                End If
            Else
                If _modeKeyboard = ModeDevice.Logitech Then
                End If
            End If
            If _modeMouse = ModeDevice.Razer Then
                If Chroma.Instance.Initialized Then
                    Dim mse_core_razer_class As New mse_core_razer
                    Dim _colorDevice As UInt32 'Actually Razer use an UInt32 under the hood for its Color class...
                    Dim _skin_provider As New Mse_LocalDB.mse_SkinProvider
                    Dim _color As Drawing.Color
                    Dim lc_profile_led As Led
                    Dim mouseRazer = Chroma.Instance.Mouse
                    ' The scroll wheel is the only mouse zone given the class colour. Its hue
                    ' uses +180, while the keyboard class key above uses +360.
                    If _selectedprofile.Class_Color_ON Then
                        lc_profile_led = Led.ScrollWheel
                        _color = _skin_provider.ColorFromHSV(_selectedprofile.Class_Color + 180, 1, 1)
                        _colorDevice = CType(_color.R * 65536 + _color.G * &H100 + _color.B, UInt32)
                        mouseRazer.SetLed(lc_profile_led, Color.FromRgb(_colorDevice), False)
                        Threading.Thread.Sleep(speedRazerAnimation)
                    End If
                    ' These loadout sweeps repeat LightRazerMouseEnableLoadoutKey, so a class
                    ' change also repaints the loadout zones with the enable-state hues.
                    If _selectedLoadout.Loadout_Primary_Color_ON Then
                        _color = _skin_provider.ColorFromHSV(_selectedLoadout.Loadout_Primary_Color + 360, 1, 1)
                        _colorDevice = CType(_color.R * 65536 + _color.G * &H100 + _color.B, UInt32)
                        mouseRazer.SetLed(Led.Logo, Color.FromRgb(_colorDevice), False)
                        Threading.Thread.Sleep(speedRazerAnimation)
                        mouseRazer.SetLed(Led.Backlight, Color.FromRgb(_colorDevice), False)
                        Threading.Thread.Sleep(speedRazerAnimation)
                        mouseRazer.SetLed(Led.Strip1, Color.FromRgb(_colorDevice), False)
                        Threading.Thread.Sleep(speedRazerAnimation)
                        mouseRazer.SetLed(Led.Strip2, Color.FromRgb(_colorDevice), False)
                        Threading.Thread.Sleep(speedRazerAnimation)
                        mouseRazer.SetLed(Led.Strip3, Color.FromRgb(_colorDevice), False)
                        Threading.Thread.Sleep(speedRazerAnimation)
                        mouseRazer.SetLed(Led.Strip4, Color.FromRgb(_colorDevice), False)
                        Threading.Thread.Sleep(speedRazerAnimation)
                        mouseRazer.SetLed(Led.Strip5, Color.FromRgb(_colorDevice), False)
                        Threading.Thread.Sleep(speedRazerAnimation)
                    End If
                    If _selectedLoadout.Loadout_Secondary_Color_ON Then
                        _color = _skin_provider.ColorFromHSV(_selectedLoadout.Loadout_Secondary_Color + 180, 1, 1)
                        _colorDevice = CType(_color.R * 65536 + _color.G * &H100 + _color.B, UInt32)
                        mouseRazer.SetLed(Led.Strip6, Color.FromRgb(_colorDevice), False)
                        Threading.Thread.Sleep(speedRazerAnimation)
                        mouseRazer.SetLed(Led.Strip7, Color.FromRgb(_colorDevice), False)
                        Threading.Thread.Sleep(speedRazerAnimation)
                        mouseRazer.SetLed(Led.Strip8, Color.FromRgb(_colorDevice), False)
                        Threading.Thread.Sleep(speedRazerAnimation)
                        mouseRazer.SetLed(Led.Strip9, Color.FromRgb(_colorDevice), False)
                        Threading.Thread.Sleep(speedRazerAnimation)
                        mouseRazer.SetLed(Led.Strip10, Color.FromRgb(_colorDevice), False)
                        Threading.Thread.Sleep(speedRazerAnimation)
                        mouseRazer.SetLed(Led.Strip11, Color.FromRgb(_colorDevice), False)
                        Threading.Thread.Sleep(speedRazerAnimation)
                        mouseRazer.SetLed(Led.Strip12, Color.FromRgb(_colorDevice), False)
                        Threading.Thread.Sleep(speedRazerAnimation)
                    End If
                    mouseRazer = Nothing
                    _skin_provider.Dispose()
                    _skin_provider = Nothing
                    mse_core_razer_class.Dispose()
                    mse_core_razer_class = Nothing
                End If
            Else
                If _modeMouse = ModeDevice.Logitech Then
                    Dim core_logi As New mse_core_helper
                    Dim _skin_provider As New Mse_LocalDB.mse_SkinProvider
                    ' A Logitech keyboard stops this mouse write, the same guard the
                    ' loadout-disable path uses for the Logitech mouse.
                    If _selectedprofile.Class_Color_ON And _modeKeyboard <> ModeDevice.Logitech Then
                        Dim _color = _skin_provider.ColorFromHSV(_selectedprofile.Class_Color + 180, 1, 1)

                        [mse_core_Logitech].LogiLedSetTargetDevice(3)
                        [mse_core_Logitech].LogiLedSetLighting(100 * _color.R \ 255, 100 * _color.G \ 255, 100 * _color.B \ 255)
                        Threading.Thread.Sleep(speedLogitechAnimation)
                    End If
                    _skin_provider.Dispose()
                    _skin_provider = Nothing
                    core_logi.Dispose()
                    core_logi = Nothing
                End If
            End If

            ' The pad gets the loadout's primary hue here, not the class hue, and the colour
            ' flag is not checked, as in LightRazerPadEnableLoadoutKey.
            If _modePad = ModeDevice.Razer Then
                If Chroma.Instance.Initialized Then
                    Dim mse_core_razer_class As New mse_core_razer
                    Dim _colorDevice As UInt32 'Actually Razer use an UInt32 under the hood for its Color class...
                    Dim _skin_provider As New Mse_LocalDB.mse_SkinProvider
                    Dim _color As Drawing.Color
                    Dim padRazer = Chroma.Instance.Mousepad
                    _color = _skin_provider.ColorFromHSV(_selectedLoadout.Loadout_Primary_Color + 360, 1, 1)
                    _colorDevice = CType(_color.R * 65536 + _color.G * &H100 + _color.B, UInt32)
                    padRazer.SetAll(Color.FromRgb(_colorDevice))
                    Threading.Thread.Sleep(speedRazerAnimation)

                    padRazer = Nothing
                    _skin_provider.Dispose()
                    _skin_provider = Nothing
                    mse_core_razer_class.Dispose()
                    mse_core_razer_class = Nothing
                End If
            End If
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Starts a class-disable worker for the keyboard's vendor only. Unlike enableClassKey, it
    ''' does no lighting on the calling thread and starts no mouse or pad job of its own.
    ''' </summary>
    Private Sub DisableClassKey(ByVal _profile As mseBF1ProfileDto)
        Try

            If _modeKeyboard = ModeDevice.Razer Then
                ' If tRazer is still Nothing, IsAlive throws and the empty Catch means no
                ' worker starts. The field must already hold a Thread before the first call.
                ' The same holds for tLogitech and tLogitechLCD below.
                If tRazer.IsAlive Then
                    ' Interrupt returns at once. The old worker ends at its next Sleep, where
                    ' it receives ThreadInterruptedException, and the new worker is started
                    ' without waiting for it.
                    tRazer.Interrupt()
                    tRazer = New Threading.Thread(AddressOf LightRazerDisableClassKey)
                    tRazer.Start()
                Else
                    tRazer = New Threading.Thread(AddressOf LightRazerDisableClassKey)
                    tRazer.Start()
                End If
            Else
                If _modeKeyboard = ModeDevice.Logitech Then
                    If tLogitech.IsAlive Then
                        tLogitech.Interrupt()
                        tLogitech = New Threading.Thread(AddressOf LightLogitechDisableClassKey)
                        tLogitech.Start()
                    Else
                        tLogitech = New Threading.Thread(AddressOf LightLogitechDisableClassKey)
                        tLogitech.Start()
                    End If
                End If

            End If
        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' Dispatches the loadout-enable lighting to background workers. It picks at most one Razer
    ''' job: keyboard first, else mouse, else pad. The mouse worker chains to the pad itself.
    ''' </summary>
    Private Sub EnableLoadoutKey()
        Try


            If _modeKeyboard = ModeDevice.Razer Then
                If tRazer.IsAlive Then
                    tRazer.Interrupt()
                    tRazer = New Threading.Thread(AddressOf LightRazerEnableLoadoutKey)
                    tRazer.Start()
                Else
                    tRazer = New Threading.Thread(AddressOf LightRazerEnableLoadoutKey)
                    tRazer.Start()
                End If
            Else
                If _modeKeyboard = ModeDevice.Logitech Then
                    ' With a Logitech keyboard, the lighting worker starts on enable, and the LCD
                    ' worker when the LCD is active.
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
            End If

            ' With a Razer keyboard, the job started above already holds tRazer. A mouse job
            ' here would interrupt it, so the mouse job starts only when the keyboard is not
            ' Razer.
            If _modeMouse = ModeDevice.Razer Then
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
            Else
                If _modeMouse = ModeDevice.Logitech Then
                    If Not _modeKeyboard = ModeDevice.Logitech Then tLogitech = mse_core_LiveMacros.Restart(tLogitech, AddressOf LightLogitechMouseEnableLoadoutKey)
                End If
            End If

            ' The pad job runs only when neither keyboard nor mouse is Razer. Otherwise tRazer
            ' already holds a job that this would interrupt, and
            ' LightRazerMouseEnableLoadoutKey lights the pad on its own.
            If _modePad = ModeDevice.Razer Then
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
    ''' Dispatcher for leaving a loadout. It uses the same tRazer ordering as EnableLoadoutKey.
    ''' It also starts a Logitech lighting worker for a Logitech keyboard, plus a separate
    ''' Logitech mouse job when the keyboard is not Logitech.
    ''' </summary>
    Private Sub DisableLoadoutKey()
        Try


            If _modeKeyboard = ModeDevice.Razer Then
                If tRazer.IsAlive Then
                    tRazer.Interrupt()
                    tRazer = New Threading.Thread(AddressOf LightRazerDisableLoadoutKey)
                    tRazer.Start()
                Else
                    tRazer = New Threading.Thread(AddressOf LightRazerDisableLoadoutKey)
                    tRazer.Start()
                End If
            Else
                If _modeKeyboard = ModeDevice.Logitech Then
                    If tLogitech.IsAlive Then


                        tLogitech.Interrupt()
                        tLogitech = New Threading.Thread(AddressOf LightLogitechDisableLoadoutKey)
                        tLogitech.Start()
                    Else
                        tLogitech = New Threading.Thread(AddressOf LightLogitechDisableLoadoutKey)
                        tLogitech.Start()
                    End If

                    ' The LCD worker uses its own thread field, so it runs alongside the
                    ' Logitech lighting worker started just above instead of replacing it.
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
            End If

            ' When the keyboard is Razer, LightRazerDisableLoadoutKey already chains to the
            ' mouse, so a separate mouse job here would only interrupt it.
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
            Else
                If _modeMouse = ModeDevice.Logitech Then
                    ' With a Logitech keyboard this job would interrupt the keyboard's worker
                    ' on tLogitech, and a loadout without a primary colour has nothing to
                    ' show. The worker checks both conditions again.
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
            End If

            ' Reached only when neither keyboard nor mouse is Razer. In every other case, the
            ' keyboard or mouse disable worker already writes the pad through its chain.
            If _modePad = ModeDevice.Razer Then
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


End Class
