Imports System.Threading
Imports Mse_LocalDB
Imports DORMELIO.MseService
Imports Corale.Colore.Core

Partial Public Class mse_main_Live_BF4
    Inherits System.Windows.Forms.Form
    Implements mse_interface_common_form

    ''' <summary>
    ''' One worker thread per lighting channel. Each request interrupts the running worker on its
    ''' channel and replaces it with a new thread. The fields must already hold a Thread object,
    ''' because IsAlive on Nothing throws and the surrounding Catch then drops the whole request.
    ''' </summary>
    Private tLogitech As Threading.Thread
    Private tRazer As Threading.Thread

    ''' <summary>
    ''' Razer keyboard worker for leaving a loadout, run on tRazer, and the head of a chain. It
    ''' recolors the old loadout's key, then lights the mouse, and lights the pad directly only if
    ''' the mouse step has not already reached it.
    ''' </summary>
    Private Sub LightRazerDisableLoadoutKey()
        Try
            If Chroma.Instance.Initialized Then
                Dim _mse_razer = New mse_core_razer

                Dim f As System.Drawing.Color
                Dim _color As UInteger
                Dim _Mse_Skin As New mse_SkinProvider
                Dim _razerkey As Corale.Colore.Razer.Keyboard.Key

                Dim keyboard = Chroma.Instance.Keyboard
                ' The key is only looked up and recolored when the old loadout had its primary
                ' color switched on. Otherwise the keyboard is left as it was.
                If _oldLoadout.Loadout_Primary_Color_ON Then
                    _razerkey = _mse_razer.getRazerKey(_oldLoadout.Loadout_Key)
                    ' Disable paths add 180 to the stored hue and enable paths add 360. So the
                    ' same loadout hue gives ColorFromHSV a different input for each state.
                    f = _Mse_Skin.ColorFromHSV(_oldLoadout.Loadout_Primary_Color + 180, 1, 1)
                    ' Packs the three bytes as 0xRRGGBB for FromRgb. For R=255, G=128, B=0 that is
                    ' 255*65536 + 128*256 + 0 = 16744448, hex FF8000.
                    _color = CUInt(f.R * 65536 + f.G * 256 + f.B)
                    keyboard.SetKey(_razerkey, Corale.Colore.Core.Color.FromRgb(_color))
                End If
                keyboard = Nothing

                _Mse_Skin.Dispose()
                _Mse_Skin = Nothing

                _mse_razer.Dispose()
                _mse_razer = Nothing
            End If

            ' These device calls run even when Chroma is not initialized, since they sit outside
            ' the Initialized block. Each callee checks Initialized itself.
            If _modeMouse = ModeDevice.Razer Then
                LightRazerMouseDisableLoadoutKey()
            End If
            ' LightRazerMouseDisableLoadoutKey already continues to the pad when the pad is Razer.
            ' So the pad is lit directly here only when the mouse is not Razer, and either way it
            ' is set exactly once per call.
            If _modePad = ModeDevice.Razer And Not _modeMouse = ModeDevice.Razer Then
                LightRazerPadDisableLoadoutKey()
            End If
        Catch ex As Exception

        End Try


    End Sub
    ''' <summary>
    ''' Lights the Razer mouse sides for the selected loadout, then hands on to the pad. The primary
    ''' color sweeps the left strip from LeftSide1 to LeftSide7 and the secondary color sweeps the
    ''' right strip, with a sleep after each LED. Any exception, including
    ''' ThreadInterruptedException raised during a sleep, lands in the empty Catch. That stops the
    ''' sweep where it is and leaves the LEDs set so far lit.
    ''' </summary>
    Private Sub LightRazerMouseEnableLoadoutKey()
        Try
            If Chroma.Instance.Initialized Then
                Dim _mse_razer = New mse_core_razer

                Dim f As System.Drawing.Color
                Dim _color As UInteger
                Dim _Mse_Skin As New mse_SkinProvider

                Dim mouse = Chroma.Instance.Mouse
                Try
                If _selectedLoadout.Loadout_Primary_Color_ON Then
                    ' Here the primary color gets the 360 offset and the secondary the 180 offset.
                    ' The disable method below uses the opposite pairing for the two sides.
                    f = _Mse_Skin.ColorFromHSV(_selectedLoadout.Loadout_Primary_Color + 360, 1, 1)
                    _color = CUInt(f.R * 65536 + f.G * 256 + f.B)
                    mouse.SetLed(Corale.Colore.Razer.Mouse.Led.LeftSide1, Corale.Colore.Core.Color.FromRgb(_color))
                    ' Each sleep is where an Interrupt from a newer request takes effect. A
                    ' superseded sweep therefore stops between LEDs rather than finishing.
                    Thread.Sleep(speedRazerAnimation)
                    mouse.SetLed(Corale.Colore.Razer.Mouse.Led.LeftSide2, Corale.Colore.Core.Color.FromRgb(_color))
                    Thread.Sleep(speedRazerAnimation)
                    mouse.SetLed(Corale.Colore.Razer.Mouse.Led.LeftSide3, Corale.Colore.Core.Color.FromRgb(_color))
                    Thread.Sleep(speedRazerAnimation)
                    mouse.SetLed(Corale.Colore.Razer.Mouse.Led.LeftSide4, Corale.Colore.Core.Color.FromRgb(_color))
                    Thread.Sleep(speedRazerAnimation)
                    mouse.SetLed(Corale.Colore.Razer.Mouse.Led.LeftSide5, Corale.Colore.Core.Color.FromRgb(_color))
                    Thread.Sleep(speedRazerAnimation)
                    mouse.SetLed(Corale.Colore.Razer.Mouse.Led.LeftSide6, Corale.Colore.Core.Color.FromRgb(_color))
                    Thread.Sleep(speedRazerAnimation)
                    mouse.SetLed(Corale.Colore.Razer.Mouse.Led.LeftSide7, Corale.Colore.Core.Color.FromRgb(_color))
                    Thread.Sleep(speedRazerAnimation)
                End If

                ' The right strip is only written when the loadout's secondary color is on.
                ' Otherwise it keeps whatever was last set on it.
                If _selectedLoadout.Loadout_Secondary_Color_ON Then
                    f = _Mse_Skin.ColorFromHSV(_selectedLoadout.Loadout_Secondary_Color + 180, 1, 1)
                    _color = CUInt(f.R * 65536 + f.G * 256 + f.B)
                    mouse.SetLed(Corale.Colore.Razer.Mouse.Led.RightSide1, Corale.Colore.Core.Color.FromRgb(_color))
                    Thread.Sleep(speedRazerAnimation)
                    mouse.SetLed(Corale.Colore.Razer.Mouse.Led.RightSide2, Corale.Colore.Core.Color.FromRgb(_color))
                    Thread.Sleep(speedRazerAnimation)
                    mouse.SetLed(Corale.Colore.Razer.Mouse.Led.RightSide3, Corale.Colore.Core.Color.FromRgb(_color))
                    Thread.Sleep(speedRazerAnimation)
                    mouse.SetLed(Corale.Colore.Razer.Mouse.Led.RightSide4, Corale.Colore.Core.Color.FromRgb(_color))
                    Thread.Sleep(speedRazerAnimation)
                    mouse.SetLed(Corale.Colore.Razer.Mouse.Led.RightSide5, Corale.Colore.Core.Color.FromRgb(_color))
                    Thread.Sleep(speedRazerAnimation)
                    mouse.SetLed(Corale.Colore.Razer.Mouse.Led.RightSide6, Corale.Colore.Core.Color.FromRgb(_color))
                    Thread.Sleep(speedRazerAnimation)
                    mouse.SetLed(Corale.Colore.Razer.Mouse.Led.RightSide7, Corale.Colore.Core.Color.FromRgb(_color))
                    Thread.Sleep(speedRazerAnimation)
                End If
                mouse = Nothing
                Finally
                    _Mse_Skin.Dispose()
                    _Mse_Skin = Nothing

                    _mse_razer.Dispose()
                    _mse_razer = Nothing
                End Try
            End If

            ' The pad step always follows the mouse sweep on the same thread. So the pad changes
            ' only after all fourteen LED delays have passed, and only if none of them was
            ' interrupted.
            If _modePad = ModeDevice.Razer Then
                LightRazerPadEnableLoadoutKey()
            End If
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Mirror of the mouse enable method, used when leaving a loadout. It runs either on its own
    ''' worker or as a step of the keyboard disable chain, and it too ends by setting the pad when
    ''' the pad is Razer.
    ''' </summary>
    Private Sub LightRazerMouseDisableLoadoutKey()
        Try
            If Chroma.Instance.Initialized Then
                Dim _mse_razer = New mse_core_razer

                Dim f As System.Drawing.Color
                Dim _color As UInteger
                Dim _Mse_Skin As New mse_SkinProvider

                Dim mouse = Chroma.Instance.Mouse
                If _selectedLoadout.Loadout_Primary_Color_ON Then
                    ' Primary uses 180 and secondary uses 360 here, the reverse of the enable
                    ' method. So each side's enable and disable inputs to ColorFromHSV differ by
                    ' 180.
                    f = _Mse_Skin.ColorFromHSV(_selectedLoadout.Loadout_Primary_Color + 180, 1, 1)
                    _color = CUInt(f.R * 65536 + f.G * 256 + f.B)
                    mouse.SetLed(Corale.Colore.Razer.Mouse.Led.LeftSide1, Corale.Colore.Core.Color.FromRgb(_color))
                    Thread.Sleep(speedRazerAnimation)
                    mouse.SetLed(Corale.Colore.Razer.Mouse.Led.LeftSide2, Corale.Colore.Core.Color.FromRgb(_color))
                    Thread.Sleep(speedRazerAnimation)
                    mouse.SetLed(Corale.Colore.Razer.Mouse.Led.LeftSide3, Corale.Colore.Core.Color.FromRgb(_color))
                    Thread.Sleep(speedRazerAnimation)
                    mouse.SetLed(Corale.Colore.Razer.Mouse.Led.LeftSide4, Corale.Colore.Core.Color.FromRgb(_color))
                    Thread.Sleep(speedRazerAnimation)
                    mouse.SetLed(Corale.Colore.Razer.Mouse.Led.LeftSide5, Corale.Colore.Core.Color.FromRgb(_color))
                    Thread.Sleep(speedRazerAnimation)
                    mouse.SetLed(Corale.Colore.Razer.Mouse.Led.LeftSide6, Corale.Colore.Core.Color.FromRgb(_color))
                    Thread.Sleep(speedRazerAnimation)
                    mouse.SetLed(Corale.Colore.Razer.Mouse.Led.LeftSide7, Corale.Colore.Core.Color.FromRgb(_color))
                    Thread.Sleep(speedRazerAnimation)
                End If

                If _selectedLoadout.Loadout_Secondary_Color_ON Then
                    f = _Mse_Skin.ColorFromHSV(_selectedLoadout.Loadout_Secondary_Color + 360, 1, 1)
                    _color = CUInt(f.R * 65536 + f.G * 256 + f.B)
                    mouse.SetLed(Corale.Colore.Razer.Mouse.Led.RightSide1, Corale.Colore.Core.Color.FromRgb(_color))
                    Thread.Sleep(speedRazerAnimation)
                    mouse.SetLed(Corale.Colore.Razer.Mouse.Led.RightSide2, Corale.Colore.Core.Color.FromRgb(_color))
                    Thread.Sleep(speedRazerAnimation)
                    mouse.SetLed(Corale.Colore.Razer.Mouse.Led.RightSide3, Corale.Colore.Core.Color.FromRgb(_color))
                    Thread.Sleep(speedRazerAnimation)
                    mouse.SetLed(Corale.Colore.Razer.Mouse.Led.RightSide4, Corale.Colore.Core.Color.FromRgb(_color))
                    Thread.Sleep(speedRazerAnimation)
                    mouse.SetLed(Corale.Colore.Razer.Mouse.Led.RightSide5, Corale.Colore.Core.Color.FromRgb(_color))
                    Thread.Sleep(speedRazerAnimation)
                    mouse.SetLed(Corale.Colore.Razer.Mouse.Led.RightSide6, Corale.Colore.Core.Color.FromRgb(_color))
                    Thread.Sleep(speedRazerAnimation)
                    mouse.SetLed(Corale.Colore.Razer.Mouse.Led.RightSide7, Corale.Colore.Core.Color.FromRgb(_color))
                    Thread.Sleep(speedRazerAnimation)
                End If
                mouse = Nothing

                _Mse_Skin.Dispose()
                _Mse_Skin = Nothing

                _mse_razer.Dispose()
                _mse_razer = Nothing
            End If

            ' With this chaining, a Razer mouse and a Razer pad are updated one after the other on
            ' a single thread, rather than on competing workers that would interrupt each other.
            If _modePad = ModeDevice.Razer Then
                LightRazerPadDisableLoadoutKey()
            End If
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Fills the whole Razer mousepad with the selected loadout's primary hue plus 360, then sleeps
    ''' once. Unlike the mouse, it does not check Loadout_Primary_Color_ON.
    ''' </summary>
    Private Sub LightRazerPadEnableLoadoutKey()
        Try
            If Chroma.Instance.Initialized Then
                Dim _mse_razer = New mse_core_razer

                Dim f As System.Drawing.Color
                Dim _color As Corale.Colore.Core.Color
                Dim _Mse_Skin As New mse_SkinProvider

                Dim mousepad = Chroma.Instance.Mousepad
                f = _Mse_Skin.ColorFromHSV(_selectedLoadout.Loadout_Primary_Color + 360, 1, 1)
                _color = CUInt(f.R * 65536 + f.G * 256 + f.B)
                mousepad.SetAll(Corale.Colore.Core.Color.FromRgb(_color))
                Thread.Sleep(speedRazerAnimation)

                mousepad = Nothing

                _Mse_Skin.Dispose()
                _Mse_Skin = Nothing

                _mse_razer.Dispose()
                _mse_razer = Nothing
            End If
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Same as the pad enable method but with the 180 offset. It colors from _selectedLoadout, not
    ''' from _oldLoadout as the keyboard disable step does.
    ''' </summary>
    Private Sub LightRazerPadDisableLoadoutKey()
        Try
            If Chroma.Instance.Initialized Then
                Dim _mse_razer = New mse_core_razer

                Dim f As System.Drawing.Color
                Dim _color As Corale.Colore.Core.Color
                Dim _mse_Skin As New mse_SkinProvider

                Dim mousepad = Chroma.Instance.Mousepad
                f = _mse_Skin.ColorFromHSV(_selectedLoadout.Loadout_Primary_Color + 180, 1, 1)
                _color = CUInt(f.R * 65536 + f.G * 256 + f.B)
                mousepad.SetAll(Corale.Colore.Core.Color.FromRgb(_color))
                Thread.Sleep(speedRazerAnimation)

                mousepad = Nothing
                _mse_Skin.Dispose()
                _mse_Skin = Nothing

                _mse_razer.Dispose()
                _mse_razer = Nothing
            End If
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Sets the Logitech target device and then a single color from the loadout primary hue plus
    ''' 360. It does not check Loadout_Primary_Color_ON.
    ''' </summary>
    Private Sub LightLogitechMouseEnableLoadoutKey()
        Try
            Dim _helper As New mse_core_helper
            Dim _Mse_Skin As New mse_SkinProvider

            Dim f As System.Drawing.Color = _Mse_Skin.ColorFromHSV(_selectedLoadout.Loadout_Primary_Color + 360, 1, 1)

            ' The argument 3 is passed as given, and the target set here applies to the
            ' LogiLedSetLighting call that follows.
            LogiLedSetTargetDevice(3)
            ' The SDK call takes percentages, so each 0 to 255 byte is scaled with integer
            ' division. For example, 128 becomes 12800 \ 255 = 50, 255 becomes 100, and 1 becomes
            ' 0.
            LogiLedSetLighting(f.R * 100 \ 255, f.G * 100 \ 255, f.B * 100 \ 255)
            Thread.Sleep(speedLogitechAnimation)

            _Mse_Skin.Dispose()
            _Mse_Skin = Nothing

            _helper.Dispose()
            _helper = Nothing
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Logitech mouse worker for leaving a loadout. It lights the mouse from the selected profile's
    ''' class hue plus 180 rather than from a loadout hue.
    ''' </summary>
    Private Sub LightLogitechMouseDisableLoadoutKey()
        Try
            ' Repeats the caller's test on the worker thread, so a stale request does nothing if
            ' the modes or the loadout changed between start and run. VB's And evaluates both
            ' sides, so a missing _selectedLoadout throws here and is swallowed.
            If Not _modeKeyboard = ModeDevice.Logitech And _selectedLoadout.Loadout_Primary_Color_ON Then
                Dim _helper As New mse_core_helper
                Dim _Mse_Skin As New mse_SkinProvider

                ' Reads _selectedprofile, so that field must be set before this worker runs.
                Dim f As System.Drawing.Color = _Mse_Skin.ColorFromHSV(_selectedprofile.Class_Color + 180, 1, 1)

                LogiLedSetTargetDevice(3)
                LogiLedSetLighting(f.R * 100 \ 255, f.G * 100 \ 255, f.B * 100 \ 255)
                Thread.Sleep(speedLogitechAnimation)

                _Mse_Skin.Dispose()
                _Mse_Skin = Nothing

                _helper.Dispose()
                _helper = Nothing
            End If
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Lights the class colors on all configured devices in the order keyboard, mouse, pad. It runs
    ''' synchronously on the calling thread, so every Razer sleep blocks that thread. One exception
    ''' in any section skips all later sections.
    ''' </summary>
    Private Sub enableClassKey(ByVal _profile As MseService.mseBF4ProfileDto)
        Try
            'Keyboard
            If _modeKeyboard = ModeDevice.Razer Then
                If Chroma.Instance.Initialized Then
                    Dim _mse_razer = New mse_core_razer

                    Dim f As System.Drawing.Color
                    Dim _color As UInteger
                    Dim _Mse_Skin As New mse_SkinProvider
                    Dim _razerkey As Corale.Colore.Razer.Keyboard.Key

                    Dim keyboard = Chroma.Instance.Keyboard
                    If _profile.Class_Color_ON Then
                        ' The keyboard section reads the _profile argument, while the mouse
                        ' section below reads the _selectedprofile field. Both must be set for
                        ' every device to follow the class.
                        _razerkey = _mse_razer.getRazerKey(_profile.Class_Key)
                        f = _Mse_Skin.ColorFromHSV(_profile.Class_Color + 360, 1, 1)
                        _color = CUInt(f.R * 65536 + f.G * 256 + f.B)
                        keyboard.SetKey(_razerkey, Corale.Colore.Core.Color.FromRgb(_color))
                    End If
                    keyboard = Nothing

                    _Mse_Skin.Dispose()
                    _Mse_Skin = Nothing

                    _mse_razer.Dispose()
                    _mse_razer = Nothing
                End If
            ElseIf _modeKeyboard = ModeDevice.Logitech Then
                'Nothing
            End If

            ' Mouse section: it puts the class hue on the scroll wheel first, then runs the same
            ' loadout sweeps as LightRazerMouseEnableLoadoutKey. So the wheel changes before the
            ' side strips.
            If _modeMouse = ModeDevice.Razer Then
                If Chroma.Instance.Initialized Then
                    Dim _mse_razer = New mse_core_razer

                    Dim f As System.Drawing.Color
                    Dim _color As UInteger
                    Dim _Mse_Skin As New mse_SkinProvider
                    Dim _razerkey As Corale.Colore.Razer.Mouse.Led

                    Dim mouse = Chroma.Instance.Mouse
                    If _selectedprofile.Class_Color_ON Then
                        _razerkey = Corale.Colore.Razer.Mouse.Led.ScrollWheel
                        ' The wheel uses the class hue with the 180 offset, while the keyboard
                        ' class key above uses the 360 offset.
                        f = _Mse_Skin.ColorFromHSV(_selectedprofile.Class_Color + 180, 1, 1)
                        _color = CUInt(f.R * 65536 + f.G * 256 + f.B)
                        mouse.SetLed(_razerkey, Corale.Colore.Core.Color.FromRgb(_color))
                        Thread.Sleep(speedRazerAnimation)
                    End If

                    ' From here the steps match LightRazerMouseEnableLoadoutKey, including its
                    ' offsets, so a class change also repaints both loadout sides.
                    If _selectedLoadout.Loadout_Primary_Color_ON Then
                        f = _Mse_Skin.ColorFromHSV(_selectedLoadout.Loadout_Primary_Color + 360, 1, 1)
                        _color = CUInt(f.R * 65536 + f.G * 256 + f.B)
                        mouse.SetLed(Corale.Colore.Razer.Mouse.Led.LeftSide1, Corale.Colore.Core.Color.FromRgb(_color))
                        Thread.Sleep(speedRazerAnimation)
                        mouse.SetLed(Corale.Colore.Razer.Mouse.Led.LeftSide2, Corale.Colore.Core.Color.FromRgb(_color))
                        Thread.Sleep(speedRazerAnimation)
                        mouse.SetLed(Corale.Colore.Razer.Mouse.Led.LeftSide3, Corale.Colore.Core.Color.FromRgb(_color))
                        Thread.Sleep(speedRazerAnimation)
                        mouse.SetLed(Corale.Colore.Razer.Mouse.Led.LeftSide4, Corale.Colore.Core.Color.FromRgb(_color))
                        Thread.Sleep(speedRazerAnimation)
                        mouse.SetLed(Corale.Colore.Razer.Mouse.Led.LeftSide5, Corale.Colore.Core.Color.FromRgb(_color))
                        Thread.Sleep(speedRazerAnimation)
                        mouse.SetLed(Corale.Colore.Razer.Mouse.Led.LeftSide6, Corale.Colore.Core.Color.FromRgb(_color))
                        Thread.Sleep(speedRazerAnimation)
                        mouse.SetLed(Corale.Colore.Razer.Mouse.Led.LeftSide7, Corale.Colore.Core.Color.FromRgb(_color))
                        Thread.Sleep(speedRazerAnimation)
                    End If

                    If _selectedLoadout.Loadout_Secondary_Color_ON Then
                        f = _Mse_Skin.ColorFromHSV(_selectedLoadout.Loadout_Secondary_Color + 180, 1, 1)
                        _color = CUInt(f.R * 65536 + f.G * 256 + f.B)
                        mouse.SetLed(Corale.Colore.Razer.Mouse.Led.RightSide1, Corale.Colore.Core.Color.FromRgb(_color))
                        Thread.Sleep(speedRazerAnimation)
                        mouse.SetLed(Corale.Colore.Razer.Mouse.Led.RightSide2, Corale.Colore.Core.Color.FromRgb(_color))
                        Thread.Sleep(speedRazerAnimation)
                        mouse.SetLed(Corale.Colore.Razer.Mouse.Led.RightSide3, Corale.Colore.Core.Color.FromRgb(_color))
                        Thread.Sleep(speedRazerAnimation)
                        mouse.SetLed(Corale.Colore.Razer.Mouse.Led.RightSide4, Corale.Colore.Core.Color.FromRgb(_color))
                        Thread.Sleep(speedRazerAnimation)
                        mouse.SetLed(Corale.Colore.Razer.Mouse.Led.RightSide5, Corale.Colore.Core.Color.FromRgb(_color))
                        Thread.Sleep(speedRazerAnimation)
                        mouse.SetLed(Corale.Colore.Razer.Mouse.Led.RightSide6, Corale.Colore.Core.Color.FromRgb(_color))
                        Thread.Sleep(speedRazerAnimation)
                        mouse.SetLed(Corale.Colore.Razer.Mouse.Led.RightSide7, Corale.Colore.Core.Color.FromRgb(_color))
                        Thread.Sleep(speedRazerAnimation)
                    End If
                    mouse = Nothing

                    _Mse_Skin.Dispose()
                    _Mse_Skin = Nothing

                    _mse_razer.Dispose()
                    _mse_razer = Nothing
                End If
            ElseIf _modeMouse = ModeDevice.Logitech Then
                Dim _helper As New mse_core_helper
                Dim _Mse_Skin As New mse_SkinProvider

                ' The Logitech mouse is only colored here when the class color is on and the
                ' keyboard is not Logitech.
                If _selectedprofile.Class_Color_ON And Not _modeKeyboard = ModeDevice.Logitech Then
                    Dim f As System.Drawing.Color = _Mse_Skin.ColorFromHSV(_selectedprofile.Class_Color + 180, 1, 1)

                    LogiLedSetTargetDevice(3)
                    LogiLedSetLighting(f.R * 100 \ 255, f.G * 100 \ 255, f.B * 100 \ 255)
                    Thread.Sleep(speedLogitechAnimation)
                End If

                _Mse_Skin.Dispose()
                _Mse_Skin = Nothing

                _helper.Dispose()
                _helper = Nothing
            End If

            'Pad
            If _modePad = ModeDevice.Razer Then
                ' The pad section colors from the loadout primary hue, not the class hue, and it
                ' does not check Loadout_Primary_Color_ON.
                If Chroma.Instance.Initialized Then
                    Dim _mse_razer = New mse_core_razer

                    Dim f As System.Drawing.Color
                    Dim _color As UInteger
                    Dim _Mse_Skin As New mse_SkinProvider

                    Dim mousepad = Chroma.Instance.Mousepad
                    f = _Mse_Skin.ColorFromHSV(_selectedLoadout.Loadout_Primary_Color + 360, 1, 1)
                    _color = CUInt(f.R * 65536 + f.G * 256 + f.B)
                    mousepad.SetAll(Corale.Colore.Core.Color.FromRgb(_color))
                    Thread.Sleep(speedRazerAnimation)
                    mousepad = Nothing

                    _Mse_Skin.Dispose()
                    _Mse_Skin = Nothing

                    _mse_razer.Dispose()
                    _mse_razer = Nothing
                End If
            End If
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Starts the class disable worker for the keyboard's vendor only. Mouse and pad get no
    ''' separate worker from this method.
    ''' </summary>
    Private Sub DisableClassKey(ByVal _profile As MseService.mseBF4ProfileDto)
        Try
            'Keyboard
            If _modeKeyboard = ModeDevice.Razer Then
                ' Interrupt only signals the old worker and does not wait for it to finish. So the
                ' old and new workers can both write to the device until the old one reaches a
                ' sleep or ends.
                If tRazer.IsAlive Then
                    tRazer.Interrupt()
                    tRazer = New Thread(AddressOf LightRazerDisableClassKey)
                    tRazer.Start()
                Else
                    tRazer = New Thread(AddressOf LightRazerDisableClassKey)
                    tRazer.Start()
                End If
            ElseIf _modeKeyboard = ModeDevice.Logitech Then
                ' The Logitech keyboard class disable runs on tLogitech, the same field the
                ' Logitech mouse disable worker uses. So starting one interrupts the other.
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

        End Try
    End Sub

    ''' <summary>
    ''' Dispatches the loadout enable lighting to the per-vendor workers. All Razer devices share
    ''' tRazer, so the keyboard, mouse and pad branches are arranged so that at most one Razer
    ''' worker starts per call.
    ''' </summary>
    Private Sub EnableLoadoutKey()
        Try
            'Keyboard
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
                ' On a Logitech keyboard, the key's worker starts on tLogitech, and the LCD worker
                ' only when _localActiveLCD is true.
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

            'Mouse
            If _modeMouse = ModeDevice.Razer Then
                ' Skipped for a Razer keyboard, because starting here would interrupt and replace
                ' the keyboard worker just started on tRazer.
                If Not _modeKeyboard = ModeDevice.Razer Then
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

            'Pad
            If _modePad = ModeDevice.Razer Then
                ' The mouse worker already continues to the pad. So the pad gets its own worker
                ' only when neither the keyboard nor the mouse is Razer.
                If Not _modeKeyboard = ModeDevice.Razer And Not _modeMouse = ModeDevice.Razer Then
                    If Not _modeKeyboard = ModeDevice.Razer Then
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

        End Try
    End Sub
    ''' <summary>
    ''' Dispatches the loadout disable lighting. The Razer keyboard worker chains to the mouse and
    ''' pad itself, which is why the mouse and pad branches below stand back when the keyboard is
    ''' Razer.
    ''' </summary>
    Private Sub DisableLoadoutKey()
        Try
            'Keyboard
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
                ' The Logitech keyboard lighting and the LCD run on separate thread fields, so
                ' both workers can be active at once.
                If tLogitech.IsAlive Then
                    tLogitech.Interrupt()
                    tLogitech = New Thread(AddressOf LightLogitechDisableLoadoutKey)
                    tLogitech.Start()
                Else
                    tLogitech = New Thread(AddressOf LightLogitechDisableLoadoutKey)
                    tLogitech.Start()
                End If

                ' The LCD worker is started independently of the keyboard lighting worker, so
                ' disabling a loadout on a Logitech keyboard can start two threads.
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

            'Mouse
            If _modeMouse = ModeDevice.Razer Then
                ' Same exclusion as when enabling: the Razer keyboard worker already reaches the
                ' mouse through its chain.
                If Not _modeKeyboard = ModeDevice.Razer Then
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
                ' This worker shares tLogitech with the keyboard worker, so it only starts when
                ' the keyboard is not Logitech. Otherwise it would interrupt the keyboard worker
                ' started above.
                If Not _modeKeyboard = ModeDevice.Logitech And _selectedLoadout.Loadout_Primary_Color_ON Then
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

            'Pad
            If _modePad = ModeDevice.Razer Then
                ' The pad gets its own worker only when neither the keyboard nor the mouse is
                ' Razer, because each of those workers reaches the pad itself.
                If Not _modeKeyboard = ModeDevice.Razer And Not _modeMouse = ModeDevice.Razer Then
                    If Not _modeKeyboard = ModeDevice.Razer Then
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

        End Try
    End Sub

End Class
