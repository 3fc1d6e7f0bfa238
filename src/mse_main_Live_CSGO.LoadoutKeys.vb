Imports System.ServiceModel
Imports Mse_LocalDB
Imports Mse.Net.XInputWrapper
Imports Corale.Colore.Core
Imports Corale.Colore.Razer.Keyboard

''' <summary>
''' Drives the loadout and class colours onto Razer and Logitech keyboards, mice and mousepads
''' for the current profile and loadout. The dispatcher methods (EnableLoadoutKey,
''' DisableLoadoutKey, DisableClassKey, CheckLedSkiPosition) pick a worker by the per-device
''' ModeDevice fields and start it on the shared tRazer, tLogitech or tLogitechLCD thread. Any
''' worker still alive on that thread is interrupted first. The workers build colours from hue
''' values in _selectedLoadout and _selectedprofile, paint LEDs one at a time and sleep between
''' steps, which gives the animation. The sleeps use speedLogitechAnimation or
''' speedRazerAnimation as milliseconds. enableClassKey does the same painting directly on the
''' calling thread.
''' </summary>
Partial Public Class mse_main_Live_CSGO
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Worker for tRazer that sweeps the primary loadout colour over mouse strips 1 to 7 and the
    ''' secondary colour over strips 8 to 14, sleeping after each strip. It then hands over to the
    ''' pad worker on the same thread when the pad is Razer.
    ''' </summary>
    Private Sub LightRazerMouseEnableLoadoutKey()
        ' The empty Catch also ends the cancellation path. When a dispatcher calls Interrupt, the
        ' next Sleep throws ThreadInterruptedException and the sweep stops partway, with the
        ' strips painted so far left lit. The dispose calls further down are then skipped.
        Try
            ' Mouse painting is skipped when the Chroma SDK is not initialised. The pad call below
            ' sits outside this test and makes its own check.
            If Chroma.Instance.Initialized Then
                Dim mse_core_razer_class As New mse_core_razer
                With mse_core_razer_class
                    Dim razerColor As UInteger
                    Dim _skin As New Mse_LocalDB.mse_SkinProvider
                    Dim oColor As System.Drawing.Color
                    Dim _razerMouse As Corale.Colore.Core.IMouse
                    _razerMouse = Corale.Colore.Core.Chroma.Instance.Mouse
                    ' Each colour group is painted only when its ON flag is set. Otherwise those
                    ' strips keep whatever colour they had.
                    If _selectedLoadout.Loadout_Primary_Color_ON Then
                        ' The primary hue goes in with 360 added and the secondary hue with 180
                        ' added. The disable worker swaps these offsets, so each group gets a
                        ' different hue value in the two states.
                        oColor = _skin.ColorFromHSV(_selectedLoadout.Loadout_Primary_Color + 360, 1, 1)
                        ' Packs the three bytes into one 0xRRGGBB integer for Color.FromRgb. For
                        ' example, R=255, G=128, B=0 gives 16711680 + 32768 + 0 = 16744448, which
                        ' is 0xFF8000. The byte fields are widened to Integer before the multiply,
                        ' so 255 * 65536 cannot overflow.
                        razerColor = oColor.R * 65536 + oColor.G * 256 + oColor.B
                        ' The False clear flag keeps LEDs that are already set, so the strips
                        ' light up one after another instead of the device being reset on each
                        ' call.
                        _razerMouse.SetLed(Corale.Colore.Razer.Mouse.Led.Strip1, Corale.Colore.Core.Color.FromRgb(razerColor), False)
                        System.Threading.Thread.Sleep(Me.speedRazerAnimation)
                        _razerMouse.SetLed(Corale.Colore.Razer.Mouse.Led.Strip2, Corale.Colore.Core.Color.FromRgb(razerColor), False)
                        System.Threading.Thread.Sleep(Me.speedRazerAnimation)
                        _razerMouse.SetLed(Corale.Colore.Razer.Mouse.Led.Strip3, Corale.Colore.Core.Color.FromRgb(razerColor), False)
                        System.Threading.Thread.Sleep(Me.speedRazerAnimation)
                        _razerMouse.SetLed(Corale.Colore.Razer.Mouse.Led.Strip4, Corale.Colore.Core.Color.FromRgb(razerColor), False)
                        System.Threading.Thread.Sleep(Me.speedRazerAnimation)
                        _razerMouse.SetLed(Corale.Colore.Razer.Mouse.Led.Strip5, Corale.Colore.Core.Color.FromRgb(razerColor), False)
                        System.Threading.Thread.Sleep(Me.speedRazerAnimation)
                        _razerMouse.SetLed(Corale.Colore.Razer.Mouse.Led.Strip6, Corale.Colore.Core.Color.FromRgb(razerColor), False)
                        System.Threading.Thread.Sleep(Me.speedRazerAnimation)
                        _razerMouse.SetLed(Corale.Colore.Razer.Mouse.Led.Strip7, Corale.Colore.Core.Color.FromRgb(razerColor), False)
                        System.Threading.Thread.Sleep(Me.speedRazerAnimation)
                    End If

                    ' Same sweep on the second half of the strips. With speedRazerAnimation at 50,
                    ' the two groups together take 700 ms.
                    If _selectedLoadout.Loadout_Secondary_Color_ON Then
                        oColor = _skin.ColorFromHSV(_selectedLoadout.Loadout_Secondary_Color + 180, 1, 1)
                        razerColor = oColor.R * 65536 + oColor.G * 256 + oColor.B
                        _razerMouse.SetLed(Corale.Colore.Razer.Mouse.Led.Strip8, Corale.Colore.Core.Color.FromRgb(razerColor), False)
                        System.Threading.Thread.Sleep(Me.speedRazerAnimation)
                        _razerMouse.SetLed(Corale.Colore.Razer.Mouse.Led.Strip9, Corale.Colore.Core.Color.FromRgb(razerColor), False)
                        System.Threading.Thread.Sleep(Me.speedRazerAnimation)
                        _razerMouse.SetLed(Corale.Colore.Razer.Mouse.Led.Strip10, Corale.Colore.Core.Color.FromRgb(razerColor), False)
                        System.Threading.Thread.Sleep(Me.speedRazerAnimation)
                        _razerMouse.SetLed(Corale.Colore.Razer.Mouse.Led.Strip11, Corale.Colore.Core.Color.FromRgb(razerColor), False)
                        System.Threading.Thread.Sleep(Me.speedRazerAnimation)
                        _razerMouse.SetLed(Corale.Colore.Razer.Mouse.Led.Strip12, Corale.Colore.Core.Color.FromRgb(razerColor), False)
                        System.Threading.Thread.Sleep(Me.speedRazerAnimation)
                        _razerMouse.SetLed(Corale.Colore.Razer.Mouse.Led.Strip13, Corale.Colore.Core.Color.FromRgb(razerColor), False)
                        System.Threading.Thread.Sleep(Me.speedRazerAnimation)
                        _razerMouse.SetLed(Corale.Colore.Razer.Mouse.Led.Strip14, Corale.Colore.Core.Color.FromRgb(razerColor), False)
                        System.Threading.Thread.Sleep(Me.speedRazerAnimation)

                    End If

                    ' Releases the per-call helpers. A new mse_core_razer_class and skin provider
                    ' are built on every run, so nothing carries over between workers.
                    _razerMouse = Nothing
                    _skin.Dispose()
                    _skin = Nothing
                    mse_core_razer_class.Dispose()
                    mse_core_razer_class = Nothing
                End With
            End If

            ' Runs on the same thread after the mouse sweep. EnableLoadoutKey therefore does not
            ' start a separate pad worker when the mouse is Razer, and the pad is painted only
            ' once the mouse animation has finished.
            If _modePad = ModeDevice.Razer Then
                LightRazerPadEnableLoadoutKey()
            End If


        Catch ex As Exception

        End Try
    End Sub


    ''' <summary>
    ''' Mirror of the enable sweep with the hue offsets swapped: primary uses +180 and secondary
    ''' uses +360. It then chains to the pad disable worker when the pad is Razer.
    ''' </summary>
    Private Sub LightRazerMouseDisableLoadoutKey()
        Try
            If Chroma.Instance.Initialized Then
                Dim mse_core_razer_class As New mse_core_razer
                With mse_core_razer_class
                    Dim razerColor As UInteger
                    Dim _skin As New Mse_LocalDB.mse_SkinProvider
                    Dim oColor As System.Drawing.Color
                    Dim _razerMouse As Corale.Colore.Core.IMouse
                    _razerMouse = Corale.Colore.Core.Chroma.Instance.Mouse
                    ' Still gated by the ON flags, so disabling changes only the groups the
                    ' loadout uses.
                    If _selectedLoadout.Loadout_Primary_Color_ON Then
                        oColor = _skin.ColorFromHSV(_selectedLoadout.Loadout_Primary_Color + 180, 1, 1)
                        razerColor = oColor.R * 65536 + oColor.G * 256 + oColor.B
                        _razerMouse.SetLed(Corale.Colore.Razer.Mouse.Led.Strip1, Corale.Colore.Core.Color.FromRgb(razerColor), False)
                        System.Threading.Thread.Sleep(Me.speedRazerAnimation)
                        _razerMouse.SetLed(Corale.Colore.Razer.Mouse.Led.Strip2, Corale.Colore.Core.Color.FromRgb(razerColor), False)
                        System.Threading.Thread.Sleep(Me.speedRazerAnimation)
                        _razerMouse.SetLed(Corale.Colore.Razer.Mouse.Led.Strip3, Corale.Colore.Core.Color.FromRgb(razerColor), False)
                        System.Threading.Thread.Sleep(Me.speedRazerAnimation)
                        _razerMouse.SetLed(Corale.Colore.Razer.Mouse.Led.Strip4, Corale.Colore.Core.Color.FromRgb(razerColor), False)
                        System.Threading.Thread.Sleep(Me.speedRazerAnimation)
                        _razerMouse.SetLed(Corale.Colore.Razer.Mouse.Led.Strip5, Corale.Colore.Core.Color.FromRgb(razerColor), False)
                        System.Threading.Thread.Sleep(Me.speedRazerAnimation)
                        _razerMouse.SetLed(Corale.Colore.Razer.Mouse.Led.Strip6, Corale.Colore.Core.Color.FromRgb(razerColor), False)
                        System.Threading.Thread.Sleep(Me.speedRazerAnimation)
                        _razerMouse.SetLed(Corale.Colore.Razer.Mouse.Led.Strip7, Corale.Colore.Core.Color.FromRgb(razerColor), False)
                        System.Threading.Thread.Sleep(Me.speedRazerAnimation)
                    End If


                    If _selectedLoadout.Loadout_Secondary_Color_ON Then
                        oColor = _skin.ColorFromHSV(_selectedLoadout.Loadout_Secondary_Color + 360, 1, 1)
                        razerColor = oColor.R * 65536 + oColor.G * 256 + oColor.B
                        _razerMouse.SetLed(Corale.Colore.Razer.Mouse.Led.Strip8, Corale.Colore.Core.Color.FromRgb(razerColor), False)
                        System.Threading.Thread.Sleep(Me.speedRazerAnimation)
                        _razerMouse.SetLed(Corale.Colore.Razer.Mouse.Led.Strip9, Corale.Colore.Core.Color.FromRgb(razerColor), False)
                        System.Threading.Thread.Sleep(Me.speedRazerAnimation)
                        _razerMouse.SetLed(Corale.Colore.Razer.Mouse.Led.Strip10, Corale.Colore.Core.Color.FromRgb(razerColor), False)
                        System.Threading.Thread.Sleep(Me.speedRazerAnimation)
                        _razerMouse.SetLed(Corale.Colore.Razer.Mouse.Led.Strip11, Corale.Colore.Core.Color.FromRgb(razerColor), False)
                        System.Threading.Thread.Sleep(Me.speedRazerAnimation)
                        _razerMouse.SetLed(Corale.Colore.Razer.Mouse.Led.Strip12, Corale.Colore.Core.Color.FromRgb(razerColor), False)
                        System.Threading.Thread.Sleep(Me.speedRazerAnimation)
                        _razerMouse.SetLed(Corale.Colore.Razer.Mouse.Led.Strip13, Corale.Colore.Core.Color.FromRgb(razerColor), False)
                        System.Threading.Thread.Sleep(Me.speedRazerAnimation)
                        _razerMouse.SetLed(Corale.Colore.Razer.Mouse.Led.Strip14, Corale.Colore.Core.Color.FromRgb(razerColor), False)
                        System.Threading.Thread.Sleep(Me.speedRazerAnimation)

                    End If

                    _razerMouse = Nothing
                    _skin.Dispose()
                    _skin = Nothing
                    mse_core_razer_class.Dispose()
                    mse_core_razer_class = Nothing
                End With
            End If

            ' As in the enable path, the pad follows on this thread rather than on a separate one.
            If _modePad = ModeDevice.Razer Then
                LightRazerPadDisableLoadoutKey()
            End If
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Fills the whole mousepad with the primary loadout colour in a single SetAll call, then
    ''' sleeps once. Loadout_Primary_Color_ON is not checked here, so the pad is coloured even when
    ''' the primary group is switched off.
    ''' </summary>
    Private Sub LightRazerPadEnableLoadoutKey()
        Try
            If Chroma.Instance.Initialized Then
                Dim mse_core_razer_class As New mse_core_razer
                With mse_core_razer_class
                    Dim razerColor As Corale.Colore.Core.Color
                    Dim _skin As New Mse_LocalDB.mse_SkinProvider
                    Dim oColor As System.Drawing.Color
                    Dim _razerPad As Corale.Colore.Core.IMousepad
                    _razerPad = Corale.Colore.Core.Chroma.Instance.Mousepad
                    ' Uses the same +360 offset as the primary mouse strips in the enable state,
                    ' so the pad matches strips 1 to 7.
                    oColor = _skin.ColorFromHSV(_selectedLoadout.Loadout_Primary_Color + 360, 1, 1)
                    razerColor = oColor.R * 65536 + oColor.G * 256 + oColor.B
                    ' SetAll replaces every pad LED at once, so there is no per-LED sweep here.
                    ' The Sleep that follows is the only point at which an Interrupt can stop this
                    ' worker.
                    _razerPad.SetAll(Corale.Colore.Core.Color.FromRgb(razerColor))
                    System.Threading.Thread.Sleep(Me.speedRazerAnimation)
                    _razerPad = Nothing
                    _skin.Dispose()
                    _skin = Nothing
                    mse_core_razer_class.Dispose()
                    mse_core_razer_class = Nothing
                End With
            End If

        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Disable counterpart of the pad fill. It uses the +180 offset, the same one the primary mouse
    ''' strips use when disabled.
    ''' </summary>
    Private Sub LightRazerPadDisableLoadoutKey()
        Try
            If Chroma.Instance.Initialized Then
                Dim mse_core_razer_class As New mse_core_razer
                With mse_core_razer_class
                    Dim razerColor As Corale.Colore.Core.Color
                    Dim _skin As New Mse_LocalDB.mse_SkinProvider
                    Dim oColor As System.Drawing.Color
                    Dim _razerPad As Corale.Colore.Core.IMousepad
                    _razerPad = Corale.Colore.Core.Chroma.Instance.Mousepad
                    oColor = _skin.ColorFromHSV(_selectedLoadout.Loadout_Primary_Color + 180, 1, 1)
                    razerColor = oColor.R * 65536 + oColor.G * 256 + oColor.B
                    _razerPad.SetAll(Corale.Colore.Core.Color.FromRgb(razerColor))
                    System.Threading.Thread.Sleep(Me.speedRazerAnimation)
                    _razerPad = Nothing
                    _skin.Dispose()
                    _skin = Nothing
                    mse_core_razer_class.Dispose()
                    mse_core_razer_class = Nothing
                End With
            End If

        Catch ex As Exception

        End Try
    End Sub


    ''' <summary>
    ''' Sets the Logitech mouse to the primary loadout colour with one lighting call and then waits
    ''' one animation step.
    ''' </summary>
    Private Sub LightLogitechMouseEnableLoadoutKey()
        Try
            ' In the nested With blocks, a leading dot binds to the innermost object. Inside the
            ' inner block, .ColorFromHSV and the first .Dispose belong to the skin provider, and
            ' the outer .Dispose belongs to the mse_core_helper.
            With New mse_core_helper
                With New Mse_LocalDB.mse_SkinProvider
                    Dim oColor As System.Drawing.Color
                    oColor = .ColorFromHSV(_selectedLoadout.Loadout_Primary_Color + 360, 1, 1)
                    ' Setting the target device comes before the lighting call because the
                    ' Logitech SDK applies LogiLedSetLighting to the devices currently targeted.
                    mse_core_Logitech.LogiLedSetTargetDevice(3)
                    ' The Logitech SDK takes percentages from 0 to 100, so each byte is scaled
                    ' with integer division, which truncates. For example, 255 gives 100, 128
                    ' gives 12800 \ 255 = 50, and 2 gives 0.
                    mse_core_Logitech.LogiLedSetLighting(oColor.R * 100 \ 255, oColor.G * 100 \ 255, oColor.B * 100 \ 255)
                    System.Threading.Thread.Sleep(Me.speedLogitechAnimation)
                    .Dispose()
                End With
                .Dispose()
            End With

        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Paints the Logitech mouse with the class hue plus 180 when a loadout is turned off. The
    ''' class hue, not the loadout hue, decides the colour here.
    ''' </summary>
    Private Sub LightLogitechMouseDisableLoadoutKey()
        Try

            ' Repeats the test DisableLoadoutKey makes before starting this worker, so the method
            ' does nothing when the keyboard is also Logitech or the primary group is off. VB And
            ' evaluates both sides, so a Nothing _selectedLoadout throws and the Catch swallows
            ' it.
            If _modeKeyboard <> ModeDevice.Logitech And _selectedLoadout.Loadout_Primary_Color_ON Then
                With New mse_core_helper
                    With New Mse_LocalDB.mse_SkinProvider
                        Dim oColor As System.Drawing.Color
                        oColor = .ColorFromHSV(_selectedprofile.Class_Color + 180, 1, 1)

                        mse_core_Logitech.LogiLedSetTargetDevice(3)
                        mse_core_Logitech.LogiLedSetLighting(oColor.R * 100 \ 255, oColor.G * 100 \ 255, oColor.B * 100 \ 255)
                        System.Threading.Thread.Sleep(Me.speedLogitechAnimation)
                        .Dispose()
                    End With
                    .Dispose()
                End With
            End If

        Catch ex As Exception

        End Try
    End Sub


    ''' <summary>
    ''' Paints the class colour synchronously on the calling thread, with no worker thread. The
    ''' keyboard key comes first, then the mouse, then the pad. Each device section is chosen by its
    ''' own ModeDevice field. The Sleeps here block whichever thread calls this method.
    ''' </summary>
    Private Sub enableClassKey(_profile As MseService.mseCSGOProfileDto)
        Try
            ' The keyboard section reads the class key and hue from the _profile argument.
            If _modeKeyboard = ModeDevice.Razer Then
                If Chroma.Instance.Initialized Then
                    Dim mse_core_razer_class As New mse_core_razer
                    With mse_core_razer_class
                        Dim _skin As New Mse_LocalDB.mse_SkinProvider
                        Dim oColor As System.Drawing.Color
                        Dim razerColor As UInteger
                        Dim _razerKeyboard As Corale.Colore.Core.IKeyboard
                        _razerKeyboard = Corale.Colore.Core.Chroma.Instance.Keyboard
                        Dim _razerKey As Corale.Colore.Razer.Keyboard.Key
                        If _profile.Class_Color_ON Then
                            ' getRazerKey turns the profile's Class_Key value into the Razer key
                            ' that receives the colour.
                            _razerKey = mse_core_razer_class.getRazerKey(_profile.Class_Key)
                            oColor = _skin.ColorFromHSV(_profile.Class_Color + 360, 1, 1)
                            razerColor = oColor.R * 65536 + oColor.G * 256 + oColor.B
                            ' Only that single key is set, and False keeps the rest of the
                            ' keyboard as it was.
                            _razerKeyboard.SetKey(_razerKey, Corale.Colore.Core.Color.FromRgb(razerColor), False)
                        End If
                        _razerKeyboard = Nothing
                        _skin.Dispose()
                        _skin = Nothing
                        mse_core_razer_class.Dispose()
                        mse_core_razer_class = Nothing
                    End With
                End If
            ElseIf _modeKeyboard = ModeDevice.Logitech Then

            End If

            ' The mouse section lights the scroll wheel with the class colour and then repaints
            ' both strip groups with the same loadout colours as LightRazerMouseEnableLoadoutKey.
            ' It reads the class values from the _selectedprofile field.
            If _modeMouse = ModeDevice.Razer Then
                If Chroma.Instance.Initialized Then
                    Dim mse_core_razer_class As New mse_core_razer
                    With mse_core_razer_class
                        Dim _skin As New Mse_LocalDB.mse_SkinProvider
                        Dim oColor As System.Drawing.Color
                        Dim razerColor As UInteger
                        Dim _razerMouse As Corale.Colore.Core.IMouse
                        _razerMouse = Corale.Colore.Core.Chroma.Instance.Mouse
                        Dim _razerLed As Corale.Colore.Razer.Mouse.Led

                        ' The scroll wheel takes the class hue with the +180 offset. The keyboard
                        ' key above uses +360.
                        If _selectedprofile.Class_Color_ON Then
                            _razerLed = Corale.Colore.Razer.Mouse.Led.ScrollWheel
                            oColor = _skin.ColorFromHSV(_selectedprofile.Class_Color + 180, 1, 1)
                            razerColor = oColor.R * 65536 + oColor.G * 256 + oColor.B
                            _razerMouse.SetLed(_razerLed, Corale.Colore.Core.Color.FromRgb(razerColor), False)
                            System.Threading.Thread.Sleep(Me.speedRazerAnimation)
                        End If

                        ' From here on the strip sweep repeats the enable worker step for step,
                        ' including the ON checks and the 360/180 offsets.
                        If _selectedLoadout.Loadout_Primary_Color_ON Then
                            oColor = _skin.ColorFromHSV(_selectedLoadout.Loadout_Primary_Color + 360, 1, 1)
                            razerColor = oColor.R * 65536 + oColor.G * 256 + oColor.B
                            _razerMouse.SetLed(Corale.Colore.Razer.Mouse.Led.Strip1, Corale.Colore.Core.Color.FromRgb(razerColor), False)
                            System.Threading.Thread.Sleep(Me.speedRazerAnimation)
                            _razerMouse.SetLed(Corale.Colore.Razer.Mouse.Led.Strip2, Corale.Colore.Core.Color.FromRgb(razerColor), False)
                            System.Threading.Thread.Sleep(Me.speedRazerAnimation)
                            _razerMouse.SetLed(Corale.Colore.Razer.Mouse.Led.Strip3, Corale.Colore.Core.Color.FromRgb(razerColor), False)
                            System.Threading.Thread.Sleep(Me.speedRazerAnimation)
                            _razerMouse.SetLed(Corale.Colore.Razer.Mouse.Led.Strip4, Corale.Colore.Core.Color.FromRgb(razerColor), False)
                            System.Threading.Thread.Sleep(Me.speedRazerAnimation)
                            _razerMouse.SetLed(Corale.Colore.Razer.Mouse.Led.Strip5, Corale.Colore.Core.Color.FromRgb(razerColor), False)
                            System.Threading.Thread.Sleep(Me.speedRazerAnimation)
                            _razerMouse.SetLed(Corale.Colore.Razer.Mouse.Led.Strip6, Corale.Colore.Core.Color.FromRgb(razerColor), False)
                            System.Threading.Thread.Sleep(Me.speedRazerAnimation)
                            _razerMouse.SetLed(Corale.Colore.Razer.Mouse.Led.Strip7, Corale.Colore.Core.Color.FromRgb(razerColor), False)
                            System.Threading.Thread.Sleep(Me.speedRazerAnimation)
                        End If

                        If _selectedLoadout.Loadout_Secondary_Color_ON Then
                            oColor = _skin.ColorFromHSV(_selectedLoadout.Loadout_Secondary_Color + 180, 1, 1)
                            razerColor = oColor.R * 65536 + oColor.G * 256 + oColor.B
                            _razerMouse.SetLed(Corale.Colore.Razer.Mouse.Led.Strip8, Corale.Colore.Core.Color.FromRgb(razerColor), False)
                            System.Threading.Thread.Sleep(Me.speedRazerAnimation)
                            _razerMouse.SetLed(Corale.Colore.Razer.Mouse.Led.Strip9, Corale.Colore.Core.Color.FromRgb(razerColor), False)
                            System.Threading.Thread.Sleep(Me.speedRazerAnimation)
                            _razerMouse.SetLed(Corale.Colore.Razer.Mouse.Led.Strip10, Corale.Colore.Core.Color.FromRgb(razerColor), False)
                            System.Threading.Thread.Sleep(Me.speedRazerAnimation)
                            _razerMouse.SetLed(Corale.Colore.Razer.Mouse.Led.Strip11, Corale.Colore.Core.Color.FromRgb(razerColor), False)
                            System.Threading.Thread.Sleep(Me.speedRazerAnimation)
                            _razerMouse.SetLed(Corale.Colore.Razer.Mouse.Led.Strip12, Corale.Colore.Core.Color.FromRgb(razerColor), False)
                            System.Threading.Thread.Sleep(Me.speedRazerAnimation)
                            _razerMouse.SetLed(Corale.Colore.Razer.Mouse.Led.Strip13, Corale.Colore.Core.Color.FromRgb(razerColor), False)
                            System.Threading.Thread.Sleep(Me.speedRazerAnimation)
                            _razerMouse.SetLed(Corale.Colore.Razer.Mouse.Led.Strip14, Corale.Colore.Core.Color.FromRgb(razerColor), False)
                            System.Threading.Thread.Sleep(Me.speedRazerAnimation)

                        End If

                        _razerMouse = Nothing
                        _skin.Dispose()
                        _skin = Nothing
                        mse_core_razer_class.Dispose()
                        mse_core_razer_class = Nothing
                    End With
                End If
            ElseIf _modeMouse = ModeDevice.Logitech Then
                ' Logitech mouse branch. The mouse gets the class colour only when the keyboard is
                ' not Logitech, which leaves Logitech lighting to the keyboard path when both
                ' devices are Logitech.
                With New mse_core_helper
                    With New Mse_LocalDB.mse_SkinProvider
                        ' And evaluates both operands, so _selectedprofile is read even when the
                        ' keyboard is Logitech.
                        If _selectedprofile.Class_Color_ON And _modeKeyboard <> ModeDevice.Logitech Then

                            Dim oColor As System.Drawing.Color
                            oColor = .ColorFromHSV(_selectedprofile.Class_Color + 180, 1, 1)

                            mse_core_Logitech.LogiLedSetTargetDevice(3)
                            mse_core_Logitech.LogiLedSetLighting(oColor.R * 100 \ 255, oColor.G * 100 \ 255, oColor.B * 100 \ 255)
                            System.Threading.Thread.Sleep(Me.speedLogitechAnimation)

                        End If
                        .Dispose()
                    End With
                    .Dispose()
                End With
            End If

            ' The pad is filled with the primary loadout colour whenever the pad is Razer, with no
            ' ON check, just as in LightRazerPadEnableLoadoutKey.
            If _modePad = ModeDevice.Razer Then
                If Chroma.Instance.Initialized Then
                    Dim mse_core_razer_class As New mse_core_razer
                    With mse_core_razer_class
                        Dim razerColor As UInteger
                        Dim _skin As New Mse_LocalDB.mse_SkinProvider
                        Dim oColor As System.Drawing.Color
                        Dim _razerPad As Corale.Colore.Core.IMousepad
                        _razerPad = Corale.Colore.Core.Chroma.Instance.Mousepad
                        oColor = _skin.ColorFromHSV(_selectedLoadout.Loadout_Primary_Color + 360, 1, 1)
                        razerColor = oColor.R * 65536 + oColor.G * 256 + oColor.B
                        _razerPad.SetAll(Corale.Colore.Core.Color.FromRgb(razerColor))
                        System.Threading.Thread.Sleep(Me.speedRazerAnimation)
                        _razerPad = Nothing
                        _skin.Dispose()
                        _skin = Nothing
                        mse_core_razer_class.Dispose()
                        mse_core_razer_class = Nothing
                    End With
                End If
            End If

        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' Starts the class-off worker only for the keyboard brand, on that brand's shared thread.
    ''' Mouse and pad get no class-off worker from this method.
    ''' </summary>
    Private Sub DisableClassKey(_profile As MseService.mseCSGOProfileDto)
        Try
            If _modeKeyboard = ModeDevice.Razer Then
                ' Interrupting makes the old worker stop at its next Sleep. There is no Join, so
                ' the old worker can still issue one more LED call while the new worker starts.
                ' Both branches create the new thread the same way.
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
    ''' Starts the workers for a loadout being switched on. Each Razer device is checked in the
    ''' order keyboard, mouse, pad, and a later device is handled here only when no earlier device
    ''' is Razer. This guarantees at most one tRazer start per call. Each Razer worker either covers
    ''' the devices after it (the mouse worker chains to the pad) or leaves them out.
    ''' </summary>
    Private Sub EnableLoadoutKey()
        Try
            ' With a Razer keyboard, LightRazerEnableLoadoutKey owns tRazer, and the mouse and pad
            ' sections below skip their own starts.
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

            ' The mouse worker runs only when the keyboard did not already take tRazer. Starting
            ' it would otherwise interrupt the keyboard animation just started.
            If _modeMouse = ModeDevice.Razer Then
                If _modeKeyboard <> ModeDevice.Razer Then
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


            ' The pad gets its own worker only when neither keyboard nor mouse is Razer. When the
            ' mouse is Razer, LightRazerMouseEnableLoadoutKey paints the pad at the end of its
            ' run.
            If _modePad = ModeDevice.Razer Then
                If _modeKeyboard <> ModeDevice.Razer And _modeMouse <> ModeDevice.Razer Then
                    If _modeKeyboard <> ModeDevice.Razer Then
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
    ''' Starts the workers for a loadout being switched off. It follows the same device order and
    ''' thread-sharing rules as EnableLoadoutKey, and it also covers Logitech LEDs.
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
            ElseIf _modeKeyboard = ModeDevice.Logitech Then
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

            ' A Razer mouse is started only when the keyboard has not already claimed tRazer.
            If _modeMouse = ModeDevice.Razer Then
                If _modeKeyboard <> ModeDevice.Razer Then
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
                If _modeKeyboard <> ModeDevice.Logitech And _selectedLoadout.Loadout_Primary_Color_ON Then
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

            ' As in EnableLoadoutKey, the pad needs its own worker only when neither keyboard nor
            ' mouse is Razer. Otherwise the mouse disable worker chains into the pad disable at
            ' its end.
            If _modePad = ModeDevice.Razer Then
                If _modeKeyboard <> ModeDevice.Razer And _modeMouse <> ModeDevice.Razer Then
                    If _modeKeyboard <> ModeDevice.Razer Then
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
    ''' Starts the LED-position workers using the same brand and thread rules as the loadout
    ''' dispatchers. The keyboard is handled first. The mouse follows only if its brand's thread was
    ''' not already taken by the keyboard, and the pad only if no Razer keyboard or mouse ran.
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


            ' A Razer mouse position worker runs only when tRazer was not just given to the
            ' keyboard position worker.
            If _modeMouse = ModeDevice.Razer Then
                If _modeKeyboard <> ModeDevice.Razer Then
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
                ' A Logitech mouse position worker runs only when the keyboard is not Logitech and
                ' the primary loadout group is on. These are the same conditions DisableLoadoutKey
                ' uses for its Logitech mouse worker.
                If _modeKeyboard <> ModeDevice.Logitech And _selectedLoadout.Loadout_Primary_Color_ON Then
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

            ' The pad position worker gets tRazer only when neither the keyboard nor the mouse is
            ' Razer.
            If _modePad = ModeDevice.Razer Then
                If _modeKeyboard <> ModeDevice.Razer And _modeMouse <> ModeDevice.Razer Then
                    If _modeKeyboard <> ModeDevice.Razer Then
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
