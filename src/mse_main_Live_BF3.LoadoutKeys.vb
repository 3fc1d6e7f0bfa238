Imports System.ServiceModel
Imports DORMELIO.MseService
Imports Corale.Colore.Core
Imports Corale.Colore.Razer
Imports Corale.Colore.Razer.Mouse
Imports Mse
Imports Mse_LocalDB
Imports System.Threading

Partial Public Class mse_main_Live_BF3
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The single worker slot for Logitech keyboard and mouse lighting. Each new request interrupts
    ''' whatever thread is held here and replaces it. Only one Logitech animation is tracked at a
    ''' time.
    ''' </summary>
    Private tLogitech As Thread

    ''' <summary>
    ''' Shared by the Razer keyboard, mouse and pad workers. It must already hold a Thread before
    ''' any dispatcher runs, because the IsAlive check on Nothing throws, and the empty Catch then
    ''' skips every device below it.
    ''' </summary>
    Private tRazer As Thread

    ''' <summary>
    ''' Runs on tRazer. It relights the loadout key held in _oldLoadout with its primary hue offset
    ''' by 180, then chains to the mouse and pad disable steps. Those steps read _selectedLoadout
    ''' instead.
    ''' </summary>
    Private Sub LightRazerDisableLoadoutKey()
        Try
            ' When Chroma is not initialised, only the keyboard part is skipped. The mouse and pad
            ' calls below still run, and each one checks Initialized again itself.
            If Chroma.Instance.Initialized Then
                Dim _razer = New mse_core_razer()
                Dim _skinProvider = New mse_SkinProvider()
                Dim _color As System.Drawing.Color
                Dim _newColor As UInt32

                Dim _key As Corale.Colore.Razer.Keyboard.Key

                With Chroma.Instance.Keyboard
                    If _oldLoadout.Loadout_Primary_Color_ON Then
                        ' getRazerKey turns the stored key into a Colore keyboard key, so
                        ' Loadout_Key must be a value that mse_core_razer can map.
                        _key = _razer.getRazerKey(_oldLoadout.Loadout_Key)
                        _color = _skinProvider.ColorFromHSV(_oldLoadout.Loadout_Primary_Color + 180, 1, 1)
                        ' Packs the colour as 0xRRGGBB for Color.FromRgb. For example, R=255,
                        ' G=128, B=0 gives 16711680 + 32768 + 0 = 16744448, which is 0xFF8000. The
                        ' Byte fields are widened before multiplying, so nothing overflows.
                        _newColor = _color.R * 65536 + _color.G * 256 + _color.B
                        ' Passing False for clear leaves every other key's colour as it is, so
                        ' only this key changes.
                        .SetKey(_key, Color.FromRgb(_newColor), False)
                    End If
                End With

                ' The provider and the razer helper are created for each call and disposed here.
                ' Each worker therefore owns its own instances, and no thread shares them.
                _skinProvider.Dispose()
                _skinProvider = Nothing
                _razer.Dispose()
                _razer = Nothing
            End If
            ' A Razer mouse gets its disable sweep on this same worker thread, straight after the
            ' keyboard key.
            If _modeMouse = ModeDevice.Razer Then
                LightRazerMouseDisableLoadoutKey()

            End If

            ' When the mouse is Razer, its disable method already chains to the pad. This check
            ' keeps the pad from being recoloured twice in one run.
            If _modePad = ModeDevice.Razer And _modeMouse <> ModeDevice.Razer Then
                LightRazerPadDisableLoadoutKey()
            End If
        Catch ex As Exception
        Finally
        End Try
    End Sub

    ''' <summary>
    ''' Sweeps the mouse strips on tRazer: strips 1 to 7 in the primary loadout colour, then 8 to 14
    ''' in the secondary, pausing after each one. Then it hands over to the pad. Each half runs only
    ''' if its _ON flag is set.
    ''' </summary>
    Private Sub LightRazerMouseEnableLoadoutKey()
        Try
            If Chroma.Instance.Initialized Then
                Dim _razer = New mse_core_razer()
                Dim _skinProvider = New mse_SkinProvider()
                Dim _color As System.Drawing.Color
                Dim _newColor As UInt32
                With Chroma.Instance.Mouse
                    If _selectedLoadout.Loadout_Primary_Color_ON Then
                        ' Primary hue plus 360 is used for the enabled state. The matching disable
                        ' method uses plus 180 here instead.
                        _color = _skinProvider.ColorFromHSV(_selectedLoadout.Loadout_Primary_Color + 360, 1, 1)
                        _newColor = _color.R * 65536 + _color.G * 256 + _color.B
                        ' The strips are written one at a time in ascending order, so the Sleep
                        ' between calls shows up as a travelling light.
                        .SetLed(Led.Strip1, Color.FromRgb(_newColor), False)
                        Thread.Sleep(speedRazerAnimation)
                        .SetLed(Led.Strip2, Color.FromRgb(_newColor), False)
                        Thread.Sleep(speedRazerAnimation)
                        .SetLed(Led.Strip3, Color.FromRgb(_newColor), False)
                        Thread.Sleep(speedRazerAnimation)
                        .SetLed(Led.Strip4, Color.FromRgb(_newColor), False)
                        Thread.Sleep(speedRazerAnimation)
                        .SetLed(Led.Strip5, Color.FromRgb(_newColor), False)
                        Thread.Sleep(speedRazerAnimation)
                        .SetLed(Led.Strip6, Color.FromRgb(_newColor), False)
                        Thread.Sleep(speedRazerAnimation)
                        .SetLed(Led.Strip7, Color.FromRgb(_newColor), False)
                        Thread.Sleep(speedRazerAnimation)
                    End If

                    ' The secondary colour uses the opposite offsets to the primary: plus 180 when
                    ' enabling and plus 360 when disabling.
                    If _selectedLoadout.Loadout_Secondary_Color_ON Then
                        _color = _skinProvider.ColorFromHSV(_selectedLoadout.Loadout_Secondary_Color + 180, 1, 1)
                        _newColor = _color.R * 65536 + _color.G * 256 + _color.B
                        .SetLed(Led.Strip8, Color.FromRgb(_newColor), False)
                        Thread.Sleep(speedRazerAnimation)
                        .SetLed(Led.Strip9, Color.FromRgb(_newColor), False)
                        Thread.Sleep(speedRazerAnimation)
                        .SetLed(Led.Strip10, Color.FromRgb(_newColor), False)
                        Thread.Sleep(speedRazerAnimation)
                        .SetLed(Led.Strip11, Color.FromRgb(_newColor), False)
                        Thread.Sleep(speedRazerAnimation)
                        .SetLed(Led.Strip12, Color.FromRgb(_newColor), False)
                        Thread.Sleep(speedRazerAnimation)
                        .SetLed(Led.Strip13, Color.FromRgb(_newColor), False)
                        Thread.Sleep(speedRazerAnimation)
                        .SetLed(Led.Strip14, Color.FromRgb(_newColor), False)
                        Thread.Sleep(speedRazerAnimation)

                    End If

                End With
                _skinProvider.Dispose()
                _skinProvider = Nothing

                _razer.Dispose()
                _razer = Nothing
            End If
            ' This chain runs even when Chroma is not initialised, because the pad method does its
            ' own Initialized check.
            If _modePad = ModeDevice.Razer Then
                LightRazerPadEnableLoadoutKey()

            End If
        Catch ex As Exception
        Finally
        End Try
    End Sub


    ''' <summary>
    ''' Mirror of the mouse enable sweep with the offsets swapped: primary plus 180 and secondary
    ''' plus 360. It walks the same strips in the same order and then chains to the pad disable.
    ''' </summary>
    Private Sub LightRazerMouseDisableLoadoutKey()
        Try
            If Chroma.Instance.Initialized Then
                Dim _razer = New mse_core_razer()
                Dim _skinProvider = New mse_SkinProvider()
                Dim _color As System.Drawing.Color
                Dim _newColor As UInt32
                With Chroma.Instance.Mouse
                    If _selectedLoadout.Loadout_Primary_Color_ON Then
                        _color = _skinProvider.ColorFromHSV(_selectedLoadout.Loadout_Primary_Color + 180, 1, 1)
                        _newColor = _color.R * 65536 + _color.G * 256 + _color.B
                        .SetLed(Led.Strip1, Color.FromRgb(_newColor), False)
                        Thread.Sleep(speedRazerAnimation)
                        .SetLed(Led.Strip2, Color.FromRgb(_newColor), False)
                        Thread.Sleep(speedRazerAnimation)
                        .SetLed(Led.Strip3, Color.FromRgb(_newColor), False)
                        Thread.Sleep(speedRazerAnimation)
                        .SetLed(Led.Strip4, Color.FromRgb(_newColor), False)
                        Thread.Sleep(speedRazerAnimation)
                        .SetLed(Led.Strip5, Color.FromRgb(_newColor), False)
                        Thread.Sleep(speedRazerAnimation)
                        .SetLed(Led.Strip6, Color.FromRgb(_newColor), False)
                        Thread.Sleep(speedRazerAnimation)
                        .SetLed(Led.Strip7, Color.FromRgb(_newColor), False)
                        Thread.Sleep(speedRazerAnimation)
                    End If

                    If _selectedLoadout.Loadout_Secondary_Color_ON Then
                        _color = _skinProvider.ColorFromHSV(_selectedLoadout.Loadout_Secondary_Color + 360, 1, 1)
                        _newColor = _color.R * 65536 + _color.G * 256 + _color.B
                        .SetLed(Led.Strip8, Color.FromRgb(_newColor), False)
                        Thread.Sleep(speedRazerAnimation)
                        .SetLed(Led.Strip9, Color.FromRgb(_newColor), False)
                        Thread.Sleep(speedRazerAnimation)
                        .SetLed(Led.Strip10, Color.FromRgb(_newColor), False)
                        Thread.Sleep(speedRazerAnimation)
                        .SetLed(Led.Strip11, Color.FromRgb(_newColor), False)
                        Thread.Sleep(speedRazerAnimation)
                        .SetLed(Led.Strip12, Color.FromRgb(_newColor), False)
                        Thread.Sleep(speedRazerAnimation)
                        .SetLed(Led.Strip13, Color.FromRgb(_newColor), False)
                        Thread.Sleep(speedRazerAnimation)
                        .SetLed(Led.Strip14, Color.FromRgb(_newColor), False)
                        Thread.Sleep(speedRazerAnimation)

                    End If

                End With
                _skinProvider.Dispose()
                _skinProvider = Nothing

                _razer.Dispose()
                _razer = Nothing
            End If
            ' This is the pad call that LightRazerDisableLoadoutKey relies on when the mouse is
            ' also Razer.
            If _modePad = ModeDevice.Razer Then
                LightRazerPadDisableLoadoutKey()

            End If
        Catch ex As Exception
        Finally
        End Try
    End Sub

    ''' <summary>
    ''' Fills the whole mouse pad with the primary loadout hue plus 360. Unlike the mouse, it does
    ''' not check Loadout_Primary_Color_ON, so the pad is coloured even when the flag is off.
    ''' </summary>
    Private Sub LightRazerPadEnableLoadoutKey()
        Try
            If Chroma.Instance.Initialized Then
                Dim _razer = New mse_core_razer()
                Dim _skinProvider = New mse_SkinProvider()
                Dim _color As System.Drawing.Color
                Dim _newColor As Corale.Colore.Core.Color

                With Chroma.Instance.Mousepad
                    _color = _skinProvider.ColorFromHSV(_selectedLoadout.Loadout_Primary_Color + 360, 1, 1)
                    ' The packed 0xRRGGBB value is stored in a Colore Color and then turned back
                    ' into UInt32 for FromRgb. The number handed to FromRgb is the same packed
                    ' value as in the mouse methods.
                    _newColor = CUInt(_color.R * 65536 + _color.G * 256 + _color.B)
                    .SetAll(Corale.Colore.Core.Color.FromRgb(CUInt(_newColor)))
                    ' A single SetAll is followed by one pause, so the pad changes all at once
                    ' rather than sweeping.
                    Thread.Sleep(speedRazerAnimation)
                End With
                _skinProvider.Dispose()
                _skinProvider = Nothing

                _razer.Dispose()
                _razer = Nothing
            End If

        Catch ex As Exception
        Finally
        End Try
    End Sub

    ''' <summary>
    ''' Same as the pad enable, but with the primary hue plus 180, and again with no _ON check.
    ''' </summary>
    Private Sub LightRazerPadDisableLoadoutKey()
        Try
            If Chroma.Instance.Initialized Then
                Dim _razer = New mse_core_razer()
                Dim _skinProvider = New mse_SkinProvider()
                Dim _color As System.Drawing.Color
                Dim _newColor As Corale.Colore.Core.Color

                With Chroma.Instance.Mousepad
                    _color = _skinProvider.ColorFromHSV(_selectedLoadout.Loadout_Primary_Color + 180, 1, 1)
                    _newColor = CUInt(_color.R * 65536 + _color.G * 256 + _color.B)
                    .SetAll(Corale.Colore.Core.Color.FromRgb(CUInt(_newColor)))
                    Thread.Sleep(speedRazerAnimation)
                End With
                _skinProvider.Dispose()
                _skinProvider = Nothing

                _razer.Dispose()
                _razer = Nothing
            End If

        Catch ex As Exception
        Finally
        End Try
    End Sub

    ''' <summary>
    ''' Sets the Logitech target device and whole-device lighting to the primary loadout hue plus
    ''' 360. It has no mode or _ON check of its own.
    ''' </summary>
    Private Sub LightLogitechMouseEnableLoadoutKey()
        Try
            Dim _helper = New mse_core_helper()
            Dim _skinProvider = New mse_SkinProvider()
            Dim _color As System.Drawing.Color

            _color = _skinProvider.ColorFromHSV(_selectedLoadout.Loadout_Primary_Color + 360, 1, 1)
            ' The target device value is passed to the wrapper unchanged. The lighting call after
            ' it applies to whichever target is set here.
            mse_core_Logitech.LogiLedSetTargetDevice(3)
            ' Scales each 0–255 channel to the 0–100 range with integer division. For example, 128
            ' × 100 \ 255 = 12800 \ 255 = 50, and 255 gives exactly 100.
            mse_core_Logitech.LogiLedSetLighting(_color.R * 100 \ 255, _color.G * 100 \ 255, _color.B * 100 \ 255)
            Thread.Sleep(speedLogitechAnimation)

            _skinProvider.Dispose()
            _skinProvider = Nothing
            _helper.Dispose()
            _helper = Nothing
        Catch ex As Exception
        Finally
        End Try
    End Sub

    ''' <summary>
    ''' Runs on tLogitech. It does nothing when the keyboard is Logitech or the primary loadout flag
    ''' is off. DisableLoadoutKey checks the same condition before starting it.
    ''' </summary>
    Private Sub LightLogitechMouseDisableLoadoutKey()
        Try
            If _modeKeyboard <> ModeDevice.Logitech And _
                _selectedLoadout.Loadout_Primary_Color_ON Then
                Dim _helper = New mse_core_helper()
                Dim _skinProvider = New mse_SkinProvider()
                Dim _color As System.Drawing.Color

                ' The disabled mouse shows the profile's class hue plus 180, not a loadout colour.
                _color = _skinProvider.ColorFromHSV(_selectedprofile.Class_Color + 180, 1, 1)
                mse_core_Logitech.LogiLedSetTargetDevice(3)
                mse_core_Logitech.LogiLedSetLighting(_color.R * 100 \ 255, _color.G * 100 \ 255, _color.B * 100 \ 255)
                Thread.Sleep(speedLogitechAnimation)

                _skinProvider.Dispose()
                _skinProvider = Nothing
                _helper.Dispose()
                _helper = Nothing
            End If

        Catch ex As Exception
        Finally
        End Try
    End Sub

    ''' <summary>
    ''' Colours the class key, the mouse scroll wheel and the loadout strips, and the pad. It runs
    ''' its Sleep pauses on the calling thread rather than on one of the worker slots.
    ''' </summary>
    Private Sub enableClassKey(_profile As mseBF3ProfileDto)
        Try
            If _modeKeyboard = ModeDevice.Razer Then
                If Chroma.Instance.Initialized Then
                    Dim _razer = New mse_core_razer()
                    Dim _skinProvider = New mse_SkinProvider()
                    Dim _color As System.Drawing.Color
                    Dim _newColor As UInt32
                    Dim _key As Corale.Colore.Razer.Keyboard.Key
                    With Chroma.Instance.Keyboard
                        ' Only the keyboard part uses the _profile argument. Every later section
                        ' reads _selectedprofile or _selectedLoadout.
                        If _profile.Class_Color_ON Then
                            _key = _razer.getRazerKey(_profile.Class_Key)
                            _color = _skinProvider.ColorFromHSV(_profile.Class_Color + 360, 1, 1)
                            _newColor = _color.R * 65536 + _color.G * 256 + _color.B
                            .SetKey(_key, Color.FromRgb(_newColor), False)
                        End If
                    End With
                    _skinProvider.Dispose()
                    _skinProvider = Nothing
                    _razer.Dispose()
                    _razer = Nothing
                End If
            ElseIf _modeKeyboard = ModeDevice.Logitech Then

            End If


            If _modeMouse = ModeDevice.Razer Then
                If Chroma.Instance.Initialized Then
                    Dim _razer = New mse_core_razer()
                    Dim _skinProvider = New mse_SkinProvider()
                    Dim _color As System.Drawing.Color
                    Dim _newColor As UInt32

                    With Chroma.Instance.Mouse

                        If _selectedprofile.Class_Color_ON Then
                            ' The scroll wheel LED carries the class colour, at hue plus 180. The
                            ' strips below carry the loadout colours.
                            Dim key = Led.ScrollWheel
                            _color = _skinProvider.ColorFromHSV(_selectedprofile.Class_Color + 180, 1, 1)
                            _newColor = _color.R * 65536 + _color.G * 256 + _color.B
                            .SetLed(key, Color.FromRgb(_newColor), False)
                            Thread.Sleep(speedRazerAnimation)
                        End If

                        ' Same strip sweep and offsets as LightRazerMouseEnableLoadoutKey, but
                        ' without the chained pad call. The pad is handled by the separate check
                        ' further down.
                        If _selectedLoadout.Loadout_Primary_Color_ON Then
                            _color = _skinProvider.ColorFromHSV(_selectedLoadout.Loadout_Primary_Color + 360, 1, 1)
                            _newColor = _color.R * 65536 + _color.G * 256 + _color.B
                            .SetLed(Led.Strip1, Color.FromRgb(_newColor), False)
                            Thread.Sleep(speedRazerAnimation)
                            .SetLed(Led.Strip2, Color.FromRgb(_newColor), False)
                            Thread.Sleep(speedRazerAnimation)
                            .SetLed(Led.Strip3, Color.FromRgb(_newColor), False)
                            Thread.Sleep(speedRazerAnimation)
                            .SetLed(Led.Strip4, Color.FromRgb(_newColor), False)
                            Thread.Sleep(speedRazerAnimation)
                            .SetLed(Led.Strip5, Color.FromRgb(_newColor), False)
                            Thread.Sleep(speedRazerAnimation)
                            .SetLed(Led.Strip6, Color.FromRgb(_newColor), False)
                            Thread.Sleep(speedRazerAnimation)
                            .SetLed(Led.Strip7, Color.FromRgb(_newColor), False)
                            Thread.Sleep(speedRazerAnimation)
                        End If

                        If _selectedLoadout.Loadout_Secondary_Color_ON Then
                            _color = _skinProvider.ColorFromHSV(_selectedLoadout.Loadout_Secondary_Color + 180, 1, 1)
                            _newColor = _color.R * 65536 + _color.G * 256 + _color.B
                            .SetLed(Led.Strip8, Color.FromRgb(_newColor), False)
                            Thread.Sleep(speedRazerAnimation)
                            .SetLed(Led.Strip9, Color.FromRgb(_newColor), False)
                            Thread.Sleep(speedRazerAnimation)
                            .SetLed(Led.Strip10, Color.FromRgb(_newColor), False)
                            Thread.Sleep(speedRazerAnimation)
                            .SetLed(Led.Strip11, Color.FromRgb(_newColor), False)
                            Thread.Sleep(speedRazerAnimation)
                            .SetLed(Led.Strip12, Color.FromRgb(_newColor), False)
                            Thread.Sleep(speedRazerAnimation)
                            .SetLed(Led.Strip13, Color.FromRgb(_newColor), False)
                            Thread.Sleep(speedRazerAnimation)
                            .SetLed(Led.Strip14, Color.FromRgb(_newColor), False)
                            Thread.Sleep(speedRazerAnimation)

                        End If

                    End With
                    _skinProvider.Dispose()
                    _skinProvider = Nothing

                    _razer.Dispose()
                    _razer = Nothing
                End If

            ElseIf _modeMouse = ModeDevice.Logitech Then
                Dim _helper = New mse_core_helper()
                Dim _skinProvider = New mse_SkinProvider()
                Dim _color As System.Drawing.Color
                ' A Logitech mouse gets the class colour only when the keyboard is not Logitech,
                ' which is the same rule LightLogitechMouseDisableLoadoutKey follows.
                If _selectedprofile.Class_Color_ON And _modeKeyboard <> ModeDevice.Logitech Then
                    _color = _skinProvider.ColorFromHSV(_selectedprofile.Class_Color + 180, 1, 1)
                    mse_core_Logitech.LogiLedSetTargetDevice(3)
                    mse_core_Logitech.LogiLedSetLighting(_color.R * 100 \ 255, _color.G * 100 \ 255, _color.B * 100 \ 255)
                    Thread.Sleep(speedLogitechAnimation)
                End If

                _skinProvider.Dispose()
                _skinProvider = Nothing
                _helper.Dispose()
                _helper = Nothing

            End If
            ' The pad is coloured here whatever the mouse mode is, using the primary loadout hue
            ' plus 360, with no _ON check.
            If _modePad = ModeDevice.Razer Then
                If Chroma.Instance.Initialized Then
                    Dim _razer = New mse_core_razer()
                    Dim _skinProvider = New mse_SkinProvider()
                    Dim _color As System.Drawing.Color
                    Dim _newColor As UInt32

                    With Chroma.Instance.Mousepad
                        _color = _skinProvider.ColorFromHSV(_selectedLoadout.Loadout_Primary_Color + 360, 1, 1)
                        _newColor = _color.R * 65536 + _color.G * 256 + _color.B
                        .SetAll(Corale.Colore.Core.Color.FromRgb(_newColor))
                        Thread.Sleep(speedRazerAnimation)
                    End With

                    _skinProvider.Dispose()
                    _skinProvider = Nothing

                    _razer.Dispose()
                    _razer = Nothing
                End If
            End If

        Catch ex As Exception
        Finally
        End Try
    End Sub

    ''' <summary>
    ''' Starts the class-key disable worker for the keyboard's vendor. The _profile argument is not
    ''' passed on, so the worker reads the form fields.
    ''' </summary>
    Private Sub DisableClassKey(_profile As mseBF3ProfileDto)
        Try
            If _modeKeyboard = ModeDevice.Razer Then
                ' Interrupt does not wait. The old worker stops at its next Sleep, where the
                ' ThreadInterruptedException lands in its empty Catch, while the new thread is
                ' already starting. Both branches end up starting the same method.
                If tRazer.IsAlive Then
                    tRazer.Interrupt()
                    tRazer = New Thread(AddressOf LightRazerDisableClassKey)
                    tRazer.Start()
                Else
                    tRazer = New Thread(AddressOf LightRazerDisableClassKey)
                    tRazer.Start()
                End If
            ElseIf _modeKeyboard = ModeDevice.Logitech Then
                ' Same replace-and-start pattern on the Logitech slot.
                If tLogitech.IsAlive Then
                    tLogitech.Interrupt()
                    tLogitech = New Thread(AddressOf LightLogitechDisableClassKey)
                    tLogitech.Start()
                Else
                    tLogitech = New Thread(AddressOf LightLogitechDisableClassKey)
                    tLogitech.Start()
                End If
            End If


        Catch ex As Exception
        Finally
        End Try
    End Sub

    ''' <summary>
    ''' Dispatches enable lighting for the current loadout. Each device only gets its own Razer
    ''' thread when no earlier device in the order keyboard, mouse, pad has already claimed tRazer.
    ''' </summary>
    Private Sub EnableLoadoutKey()
        Try
            If _modeKeyboard = ModeDevice.Razer Then
                If tRazer.IsAlive Then
                    tRazer.Interrupt()
                    tRazer = New Thread(AddressOf LightRazerEnableLoadoutKey)
                    tRazer.Start()
                Else
                    tRazer = New Thread(AddressOf LightRazerEnableLoadoutKey)
                    tRazer.Start()
                End If
            ElseIf _modeKeyboard = ModeDevice.Logitech Then
                ' The Logitech keyboard path starts the lighting thread, and the display thread
                ' when _localActiveLCD is true.
                tLogitech = mse_core_LiveMacros.Restart(tLogitech, AddressOf LightLogitechEnableLoadoutKey)
                If _localActiveLCD Then
                    If tLogitechLCD.IsAlive Then
                        tLogitechLCD.Interrupt()
                        tLogitechLCD = New Thread(AddressOf Lcd_EnableLoadoutKey)
                        tLogitechLCD.Start()
                    Else
                        tLogitechLCD = New Thread(AddressOf Lcd_EnableLoadoutKey)
                        tLogitechLCD.Start()
                    End If
                End If
            End If

            ' The mouse gets its own worker only when the keyboard is not Razer. Starting it
            ' otherwise would interrupt the keyboard worker that was just placed in the same
            ' tRazer slot.
            If _modeMouse = ModeDevice.Razer Then
                If _modeKeyboard = ModeDevice.Razer Then
                Else
                    If tRazer.IsAlive Then
                        tRazer.Interrupt()
                        tRazer = New Thread(AddressOf LightRazerMouseEnableLoadoutKey)
                        tRazer.Start()
                    Else
                        tRazer = New Thread(AddressOf LightRazerMouseEnableLoadoutKey)
                        tRazer.Start()
                    End If

                End If
            ElseIf _modeMouse = ModeDevice.Logitech Then
                If Not _modeKeyboard = ModeDevice.Logitech Then tLogitech = mse_core_LiveMacros.Restart(tLogitech, AddressOf LightLogitechMouseEnableLoadoutKey)
            End If

            ' The pad is started directly only when neither the keyboard nor the mouse is Razer.
            ' When the mouse is Razer, LightRazerMouseEnableLoadoutKey already chains to the pad.
            If _modePad = ModeDevice.Razer Then
                If _modeKeyboard <> ModeDevice.Razer And _modeMouse <> ModeDevice.Razer Then
                    If _modeKeyboard = ModeDevice.Razer Then
                    Else
                        If tRazer.IsAlive Then
                            tRazer.Interrupt()
                            tRazer = New Thread(AddressOf LightRazerPadEnableLoadoutKey)
                            tRazer.Start()
                        Else
                            tRazer = New Thread(AddressOf LightRazerPadEnableLoadoutKey)
                            tRazer.Start()
                        End If
                    End If
                End If
            End If

        Catch ex As Exception
        Finally
        End Try
    End Sub

    ''' <summary>
    ''' Dispatches disable lighting per device type, using the same slot-sharing order as
    ''' EnableLoadoutKey. The Razer keyboard worker chains on to the mouse and pad itself.
    ''' </summary>
    Private Sub DisableLoadoutKey()
        Try
            If _modeKeyboard = ModeDevice.Razer Then
                If tRazer.IsAlive Then
                    tRazer.Interrupt()
                    tRazer = New Thread(AddressOf LightRazerDisableLoadoutKey)
                    tRazer.Start()
                Else
                    tRazer = New Thread(AddressOf LightRazerDisableLoadoutKey)
                    tRazer.Start()
                End If
            ElseIf _modeKeyboard = ModeDevice.Logitech Then
                ' The Logitech keyboard gets both a lighting worker and, when the display is
                ' active, a separate display worker.
                If tLogitech.IsAlive Then
                    tLogitech.Interrupt()
                    tLogitech = New Thread(AddressOf LightLogitechDisableLoadoutKey)
                    tLogitech.Start()
                Else
                    tLogitech = New Thread(AddressOf LightLogitechDisableLoadoutKey)
                    tLogitech.Start()
                End If
                If _localActiveLCD Then
                    If tLogitechLCD.IsAlive Then
                        tLogitechLCD.Interrupt()
                        tLogitechLCD = New Thread(AddressOf Lcd_DisableLoadoutKey)
                        tLogitechLCD.Start()
                    Else
                        tLogitechLCD = New Thread(AddressOf Lcd_DisableLoadoutKey)
                        tLogitechLCD.Start()
                    End If
                End If
            End If


            ' A Razer mouse is skipped here when the keyboard is Razer, because
            ' LightRazerDisableLoadoutKey already runs the mouse disable on tRazer.
            If _modeMouse = ModeDevice.Razer Then
                If _modeKeyboard = ModeDevice.Razer Then
                Else
                    If tRazer.IsAlive Then
                        tRazer.Interrupt()
                        tRazer = New Thread(AddressOf LightRazerMouseDisableLoadoutKey)
                        tRazer.Start()
                    Else
                        tRazer = New Thread(AddressOf LightRazerMouseDisableLoadoutKey)
                        tRazer.Start()
                    End If
                End If
            ElseIf _modeMouse = ModeDevice.Logitech Then
                ' This repeats the guard inside LightLogitechMouseDisableLoadoutKey. Because of
                ' it, tLogitech is only claimed for the mouse when no Logitech keyboard worker is
                ' using that slot.
                If _modeKeyboard <> ModeDevice.Logitech And _
                 _selectedLoadout.Loadout_Primary_Color_ON Then
                    If tLogitech.IsAlive Then
                        tLogitech.Interrupt()
                        tLogitech = New Thread(AddressOf LightLogitechMouseDisableLoadoutKey)
                        tLogitech.Start()
                    Else
                        tLogitech = New Thread(AddressOf LightLogitechMouseDisableLoadoutKey)
                        tLogitech.Start()
                    End If
                End If

            End If

            ' Reached only when neither the keyboard nor the mouse is Razer. Otherwise one of
            ' those workers has already chained to LightRazerPadDisableLoadoutKey.
            If _modePad = ModeDevice.Razer Then
                If _modeKeyboard <> ModeDevice.Razer And _modeMouse <> ModeDevice.Razer Then
                    If _modeKeyboard = ModeDevice.Razer Then
                    Else
                        If tRazer.IsAlive Then
                            tRazer.Interrupt()
                            tRazer = New Thread(AddressOf LightRazerPadDisableLoadoutKey)
                            tRazer.Start()
                        Else
                            tRazer = New Thread(AddressOf LightRazerPadDisableLoadoutKey)
                            tRazer.Start()
                        End If
                    End If
                End If
            End If


        Catch ex As Exception
        Finally
        End Try
    End Sub

End Class
