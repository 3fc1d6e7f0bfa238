Imports Corale.Colore
Imports Corale.Colore.Core
Imports Corale.Colore.Razer
Imports System.Threading
Imports Mse_LocalDB
Imports Color = System.Drawing.Color

Partial Public Class mse_main_Live_BF4
    Inherits Form


#Region "Rainbow"


    ''' <summary>
    ''' Worker thread running Lcd_UpdateEnabledLoadout; it is replaced each time the Logitech
    ''' non-per-key branch refreshes the LCD, and it must already be assigned before that branch
    ''' reads IsAlive.
    ''' </summary>
    Dim tLogitechLCD As Thread


#End Region

    ''' <summary>
    ''' Slot lit before the current one, using the same 1 to 6 numbering; its key is repainted with
    ''' the hue plus 180 before the active key is drawn.
    ''' </summary>
    Private OldSkiPosition As Integer
    ''' <summary>
    ''' Gates the LCD refresh thread together with Active; no LCD work starts when either is False.
    ''' </summary>
    Public _localActiveLCD As Boolean
    ''' <summary>
    ''' Profile whose class key is dimmed by the disable-class routines; it must be assigned before
    ''' they run, since its fields are read unguarded.
    ''' </summary>
    Private _oldProfile As MseService.mseBF4ProfileDto
    ''' <summary>
    ''' Loadout whose key is dimmed by LightLogitechDisableLoadoutKey; like _oldProfile it must be
    ''' set before that call.
    ''' </summary>
    Private _oldLoadout As MseService.mseBF4MacroDto


#Region "Enable/disable class key"


    ''' <summary>
    ''' Lights the selected loadout key at full brightness (hue plus 360), and on the per-key path
    ''' also paints the Logitech mouse with the same color first.
    ''' </summary>
    Private Sub LightLogitechEnableLoadoutKey()
        ' Every method here swallows all exceptions with an empty Catch, so a failure skips every
        ' later line, including the Dispose calls, without any report.
        Try
            Dim CoreLogitech As New mse_core_helper()
            Dim Skin As New mse_SkinProvider()
            If _selectedLoadout.Loadout_Primary_Color_ON = True Then
                Dim color As Color
                Dim _keyname As keyboardNames = CoreLogitech.getLogitechKey(_selectedLoadout.Loadout_Key)
                ' The SDK takes each channel as a percentage, so bytes are scaled with integer
                ' division: R = 255 gives 255 * 100 \ 255 = 100, and R = 128 gives 12800 \ 255 =
                ' 50.
                color = Skin.ColorFromHSV(_selectedLoadout.Loadout_Primary_Color + 360, 1.0, 1.0)
                ' LogiLedSetTargetDevice changes which devices later SDK calls reach, so each
                ' branch sets the target again right before its lighting call instead of trusting
                ' an earlier one.
                If _findkeyb.Logitech_DeviceType = 4 Then
                    If _modeMouse = ModeDevice.Logitech Then
                        mse_core_Logitech.LogiLedSetTargetDevice(3)
                        mse_core_Logitech.LogiLedSetLighting(color.R * 100 \ 255, color.G * 100 \ 255, color.B * 100 \ 255)
                    End If

                    ' The mouse is painted before the key, so on the per-key path both show the
                    ' same hue and the key update comes last.
                    mse_core_Logitech.LogiLedSetTargetDevice(4)
                    mse_core_Logitech.LogiLedSetLightingForKeyWithKeyName(_keyname, color.R * 100 \ 255, color.G * 100 \ 255, color.B * 100 \ 255)
                Else
                    mse_core_Logitech.LogiLedSetTargetDevice(3)
                    mse_core_Logitech.LogiLedSetLighting(color.R * 100 \ 255, color.G * 100 \ 255, color.B * 100 \ 255)
                End If
            End If

            ' Helpers are disposed only on the success path; an exception above leaves them for
            ' the garbage collector.
            Skin.Dispose()
            Skin = Nothing
            CoreLogitech.Dispose()
            CoreLogitech = Nothing
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Dims the previous loadout key by adding 180 to its hue instead of 360, leaving the key lit
    ''' in a shifted color rather than off.
    ''' </summary>
    Private Sub LightLogitechDisableLoadoutKey()
        Try
            Dim CoreLogitech As New mse_core_helper()
            Dim Skin As New mse_SkinProvider()
            If _oldLoadout.Loadout_Primary_Color_ON = True Then
                Dim color As Color
                Dim _keyname As keyboardNames = CoreLogitech.getLogitechKey(_oldLoadout.Loadout_Key)
                color = Skin.ColorFromHSV(_oldLoadout.Loadout_Primary_Color + 180, 1.0, 1.0)
                If _findkeyb.Logitech_DeviceType = 4 Then
                    If _modeMouse = ModeDevice.Logitech Then
                        mse_core_Logitech.LogiLedSetTargetDevice(3)
                        mse_core_Logitech.LogiLedSetLighting(color.R * 100 \ 255, color.G * 100 \ 255, color.B * 100 \ 255)

                        ' On the per-key path with a Logitech mouse, the mouse is painted, then
                        ' the thread waits speedLogitechAnimation ms and
                        ' InitLightForLogitech_RGBxKey runs before the key is repainted, so this
                        ' order spaces the mouse and keyboard updates.
                        Thread.Sleep(speedLogitechAnimation)
                        InitLightForLogitech_RGBxKey()
                    End If

                    mse_core_Logitech.LogiLedSetTargetDevice(4)
                    mse_core_Logitech.LogiLedSetLightingForKeyWithKeyName(_keyname, color.R * 100 \ 255, color.G * 100 \ 255, color.B * 100 \ 255)
                Else
                    mse_core_Logitech.LogiLedSetTargetDevice(3)
                    mse_core_Logitech.LogiLedSetLighting(color.R * 100 \ 255, color.G * 100 \ 255, color.B * 100 \ 255)
                End If
            End If
            Skin.Dispose()
            Skin = Nothing
            CoreLogitech.Dispose()
            CoreLogitech = Nothing
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Moves the Logitech highlight from OldSkiPosition to ActiveSkiPosition: the old key gets the
    ''' hue plus 180, the active key the hue plus 360, and the mouse gets a separate color1 from the
    ''' loadout or mse_light_color.
    ''' </summary>
    Private Sub LightLogitechKeyboardLedSkiPosition()
        Try

            Dim CoreLogitech As New mse_core_helper()
            Dim Skin As New mse_SkinProvider()
            Dim color As Color
            Dim color1 As Color
            Dim _keyname As keyboardNames

            ' The old key is repainted only on the per-key path; on other device types nothing is
            ' dimmed here and only the mouse color below changes.
            If _findkeyb.Logitech_DeviceType = 4 Then
                If OldSkiPosition = 1 Then
                    If (_mseBF4KeyBinding.Primary_Color_ON) Then
                        _keyname = CoreLogitech.getLogitechKey(_mseBF4KeyBinding.Primary_Key)
                        color = Skin.ColorFromHSV(_mseBF4KeyBinding.Primary_Color + 180, 1.0, 1.0)
                    End If
                ElseIf OldSkiPosition = 2 Then
                    If (_mseBF4KeyBinding.Secondary_Color_ON) Then
                        _keyname = CoreLogitech.getLogitechKey(_mseBF4KeyBinding.Secondary_Key)
                        color = Skin.ColorFromHSV(_mseBF4KeyBinding.Secondary_Color + 180, 1.0, 1.0)
                    End If
                ElseIf OldSkiPosition = 3 Then
                    If (_mseBF4KeyBinding.GadgetOne_Color_ON) Then
                        _keyname = CoreLogitech.getLogitechKey(_mseBF4KeyBinding.GadgetOne_Key)
                        color = Skin.ColorFromHSV(_mseBF4KeyBinding.GadgetOne_Color + 180, 1.0, 1.0)
                    End If
                ElseIf OldSkiPosition = 4 Then
                    If (_mseBF4KeyBinding.GadgetTwo_Color_ON) Then
                        _keyname = CoreLogitech.getLogitechKey(_mseBF4KeyBinding.GadgetTwo_Key)
                        color = Skin.ColorFromHSV(_mseBF4KeyBinding.GadgetTwo_Color + 180, 1.0, 1.0)
                    End If
                ElseIf OldSkiPosition = 5 Then
                    If (_mseBF4KeyBinding.Grenade_Color_ON) Then
                        _keyname = CoreLogitech.getLogitechKey(_mseBF4KeyBinding.Grenade_Key)
                        color = Skin.ColorFromHSV(_mseBF4KeyBinding.Grenade_Color + 180, 1.0, 1.0)
                    End If
                ElseIf OldSkiPosition = 6 Then
                    If (_mseBF4KeyBinding.Knife_Color_ON) Then
                        _keyname = CoreLogitech.getLogitechKey(_mseBF4KeyBinding.Knife_Key)
                        color = Skin.ColorFromHSV(_mseBF4KeyBinding.Knife_Color + 180, 1.0, 1.0)
                    End If
                End If
                ' One per-key call covers whichever old slot matched, because each branch above
                ' only assigns _keyname and color.
                mse_core_Logitech.LogiLedSetTargetDevice(4)
                mse_core_Logitech.LogiLedSetLightingForKeyWithKeyName(_keyname, color.R * 100 \ 255, color.G * 100 \ 255, color.B * 100 \ 255)
            End If

            ' For slots 1 and 2 the mouse color follows the loadout's primary or secondary hue;
            ' for slots 3 to 6 it is always mse_light_color plus 180, whatever Active is.
            If ActiveSkiPosition = 1 Then
                If (_mseBF4KeyBinding.Primary_Color_ON) Then
                    _keyname = CoreLogitech.getLogitechKey(_mseBF4KeyBinding.Primary_Key)
                    color = Skin.ColorFromHSV(_mseBF4KeyBinding.Primary_Color + 360, 1.0, 1.0)
                End If
                ' With Active True the loadout hue gets plus 360, otherwise plus 180, so the
                ' same slot can show two mouse colors depending on Active.
                If Active = True Then
                    color1 = Skin.ColorFromHSV(_selectedLoadout.Loadout_Primary_Color + 360, 1.0, 1.0)
                Else
                    color1 = Skin.ColorFromHSV(_selectedLoadout.Loadout_Primary_Color + 180, 1.0, 1.0)
                End If
            ElseIf ActiveSkiPosition = 2 Then
                If (_mseBF4KeyBinding.Secondary_Color_ON) Then
                    _keyname = CoreLogitech.getLogitechKey(_mseBF4KeyBinding.Secondary_Key)
                    color = Skin.ColorFromHSV(_mseBF4KeyBinding.Secondary_Color + 360, 1.0, 1.0)
                End If
                If Active = True Then
                    color1 = Skin.ColorFromHSV(_selectedLoadout.Loadout_Secondary_Color + 360, 1.0, 1.0)
                Else
                    color1 = Skin.ColorFromHSV(_selectedLoadout.Loadout_Secondary_Color + 180, 1.0, 1.0)
                End If
            ElseIf ActiveSkiPosition = 3 Then
                If (_mseBF4KeyBinding.GadgetOne_Color_ON) Then
                    _keyname = CoreLogitech.getLogitechKey(_mseBF4KeyBinding.GadgetOne_Key)
                    color = Skin.ColorFromHSV(_mseBF4KeyBinding.GadgetOne_Color + 360, 1.0, 1.0)
                End If
                ' Gadget, grenade and knife slots share one mouse color, so moving among slots
                ' 3 to 6 leaves the mouse unchanged.
                color1 = Skin.ColorFromHSV(mse_light_color + 180, 1.0, 1.0)
            ElseIf ActiveSkiPosition = 4 Then
                If (_mseBF4KeyBinding.GadgetTwo_Color_ON) Then
                    _keyname = CoreLogitech.getLogitechKey(_mseBF4KeyBinding.GadgetTwo_Key)
                    color = Skin.ColorFromHSV(_mseBF4KeyBinding.GadgetTwo_Color + 360, 1.0, 1.0)
                End If
                color1 = Skin.ColorFromHSV(mse_light_color + 180, 1.0, 1.0)
            ElseIf ActiveSkiPosition = 5 Then
                If (_mseBF4KeyBinding.Grenade_Color_ON) Then
                    _keyname = CoreLogitech.getLogitechKey(_mseBF4KeyBinding.Grenade_Key)
                    color = Skin.ColorFromHSV(_mseBF4KeyBinding.Grenade_Color + 360, 1.0, 1.0)
                End If
                color1 = Skin.ColorFromHSV(mse_light_color + 180, 1.0, 1.0)
            ElseIf ActiveSkiPosition = 6 Then
                If (_mseBF4KeyBinding.Knife_Color_ON) Then
                    _keyname = CoreLogitech.getLogitechKey(_mseBF4KeyBinding.Knife_Key)
                    color = Skin.ColorFromHSV(_mseBF4KeyBinding.Knife_Color + 360, 1.0, 1.0)
                End If
                color1 = Skin.ColorFromHSV(mse_light_color + 180, 1.0, 1.0)
            End If

            ' On the per-key path the mouse (if Logitech) takes color1 and the key takes color;
            ' elsewhere only color1 is sent to target 3 and the key color is not used.
            If _findkeyb.Logitech_DeviceType = 4 Then
                If _modeMouse = ModeDevice.Logitech Then
                    mse_core_Logitech.LogiLedSetTargetDevice(3)
                    mse_core_Logitech.LogiLedSetLighting(color1.R * 100 \ 255, color1.G * 100 \ 255, color1.B * 100 \ 255)
                    ' This pause sits between the mouse and keyboard updates, so the key changes
                    ' speedLogitechAnimation ms after the mouse.
                    Thread.Sleep(speedLogitechAnimation)
                End If
                mse_core_Logitech.LogiLedSetTargetDevice(4)
                mse_core_Logitech.LogiLedSetLightingForKeyWithKeyName(_keyname, color.R * 100 \ 255, color.G * 100 \ 255, color.B * 100 \ 255)
            Else
                ' LCD refresh runs on its own thread so the lighting calls below do not wait for
                ' it; it starts only when _localActiveLCD and Active are both True.
                If _localActiveLCD And Active Then
                    ' A running LCD thread is interrupted before a new one starts; Interrupt only
                    ' takes effect when that thread blocks in Sleep, Wait or Join, so two LCD
                    ' threads may briefly overlap.
                    If tLogitechLCD.IsAlive Then
                        tLogitechLCD.Interrupt()
                        tLogitechLCD = New Thread(AddressOf Lcd_UpdateEnabledLoadout)
                        tLogitechLCD.Start()
                    Else
                        tLogitechLCD = New Thread(AddressOf Lcd_UpdateEnabledLoadout)
                        tLogitechLCD.Start()
                    End If
                End If
                ' Target 3 with color1 lights the mouse after the LCD thread has started, not
                ' after it has finished.
                mse_core_Logitech.LogiLedSetTargetDevice(3)
                mse_core_Logitech.LogiLedSetLighting(color1.R * 100 \ 255, color1.G * 100 \ 255, color1.B * 100 \ 255)
            End If
            Skin.Dispose()
            Skin = Nothing
            CoreLogitech.Dispose()
            CoreLogitech = Nothing
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Paints only the Logitech mouse for the active slot, always with the dimmed offset of 180,
    ''' then waits speedLogitechAnimation ms so back-to-back calls are spaced out.
    ''' </summary>
    Private Sub LightLogitechMouseLedPosition()
        Try
            Dim CoreLogitech As New mse_core_helper()
            Dim Skin As New mse_SkinProvider()
            Dim color As Color
            ' Slots 1 and 2 take the loadout primary or secondary hue; any other value, including
            ' out-of-range ones, falls to mse_light_color plus 180.
            If ActiveSkiPosition = 1 Then
                color = Skin.ColorFromHSV(_selectedLoadout.Loadout_Primary_Color + 180, 1.0, 1.0)
            ElseIf ActiveSkiPosition = 2 Then
                color = Skin.ColorFromHSV(_selectedLoadout.Loadout_Secondary_Color + 180, 1.0, 1.0)
            Else
                color = Skin.ColorFromHSV(mse_light_color + 180, 1.0, 1.0)
            End If

            mse_core_Logitech.LogiLedSetTargetDevice(3)
            mse_core_Logitech.LogiLedSetLighting(color.R * 100 \ 255, color.G * 100 \ 255, color.B * 100 \ 255)

            Thread.Sleep(speedLogitechAnimation)

            Skin.Dispose()
            Skin = Nothing
            CoreLogitech.Dispose()
            CoreLogitech = Nothing
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Razer version of the slot move: dims the old key (plus 180) and lights the active key (plus
    ''' 360) on the keyboard, then chains to the mouse and pad routines when those devices are
    ''' Razer.
    ''' </summary>
    Private Sub LightRazerKeyboardLedPosition()
        Try
            ' Keyboard updates are skipped entirely when Chroma is not initialized, but the mouse
            ' and pad calls after End If still run and check initialization themselves.
            If (Chroma.Instance.Initialized) Then

                Dim CoreRazer As New mse_core_razer()
                Dim u As UInteger
                Dim Skin As New mse_SkinProvider()
                Dim Color As Color
                Dim key As Razer.Keyboard.Key
                Dim MyChromaK As IKeyboard = Chroma.Instance.Keyboard
                ' Each SetKey updates one key and leaves the rest of the keyboard's current colors
                ' as they are.
                If OldSkiPosition = 1 Then
                    If (_mseBF4KeyBinding.Primary_Color_ON) Then
                        key = CoreRazer.getRazerKey(_mseBF4KeyBinding.Primary_Key)
                        Color = Skin.ColorFromHSV(_mseBF4KeyBinding.Primary_Color + 180, 1.0, 1.0)
                        ' Packs the color into 0xRRGGBB for Color.FromRgb: R = 255, G = 128, B = 0
                        ' gives 255 * 65536 + 128 * 256 + 0 = 16744448, which is &HFF8000.
                        u = (Color.R * &H10000) + (Color.G * &H100) + (Color.B)
                        MyChromaK.SetKey(key, Corale.Colore.Core.Color.FromRgb(u), False)

                    End If
                ElseIf OldSkiPosition = 2 Then
                    If (_mseBF4KeyBinding.Secondary_Color_ON) Then
                        key = CoreRazer.getRazerKey(_mseBF4KeyBinding.Secondary_Key)
                        Color = Skin.ColorFromHSV(_mseBF4KeyBinding.Secondary_Color + 180, 1.0, 1.0)
                        u = (Color.R * &H10000) + (Color.G * &H100) + (Color.B)
                        MyChromaK.SetKey(key, Corale.Colore.Core.Color.FromRgb(u), False)
                    End If
                ElseIf OldSkiPosition = 3 Then
                    If (_mseBF4KeyBinding.GadgetOne_Color_ON) Then
                        key = CoreRazer.getRazerKey(_mseBF4KeyBinding.GadgetOne_Key)
                        Color = Skin.ColorFromHSV(_mseBF4KeyBinding.GadgetOne_Color + 180, 1.0, 1.0)
                        u = (Color.R * &H10000) + (Color.G * &H100) + (Color.B)
                        MyChromaK.SetKey(key, Corale.Colore.Core.Color.FromRgb(u), False)
                    End If
                ElseIf OldSkiPosition = 4 Then
                    If (_mseBF4KeyBinding.GadgetTwo_Color_ON) Then
                        key = CoreRazer.getRazerKey(_mseBF4KeyBinding.GadgetTwo_Key)
                        Color = Skin.ColorFromHSV(_mseBF4KeyBinding.GadgetTwo_Color + 180, 1.0, 1.0)
                        u = (Color.R * &H10000) + (Color.G * &H100) + (Color.B)
                        MyChromaK.SetKey(key, Corale.Colore.Core.Color.FromRgb(u), False)
                    End If
                ElseIf OldSkiPosition = 5 Then
                    If (_mseBF4KeyBinding.Grenade_Color_ON) Then
                        key = CoreRazer.getRazerKey(_mseBF4KeyBinding.Grenade_Key)
                        Color = Skin.ColorFromHSV(_mseBF4KeyBinding.Grenade_Color + 180, 1.0, 1.0)
                        u = (Color.R * &H10000) + (Color.G * &H100) + (Color.B)
                        MyChromaK.SetKey(key, Corale.Colore.Core.Color.FromRgb(u), False)
                    End If
                ElseIf OldSkiPosition = 6 Then
                    If (_mseBF4KeyBinding.Knife_Color_ON) Then
                        key = CoreRazer.getRazerKey(_mseBF4KeyBinding.Knife_Key)
                        Color = Skin.ColorFromHSV(_mseBF4KeyBinding.Knife_Color + 180, 1.0, 1.0)
                        u = (Color.R * &H10000) + (Color.G * &H100) + (Color.B)
                        MyChromaK.SetKey(key, Corale.Colore.Core.Color.FromRgb(u), False)
                    End If
                End If

                ' The active key is written after the old one, so if both slots map to the same
                ' key the bright hue is what remains.
                If ActiveSkiPosition = 1 Then
                    If (_mseBF4KeyBinding.Primary_Color_ON) Then
                        key = CoreRazer.getRazerKey(_mseBF4KeyBinding.Primary_Key)
                        Color = Skin.ColorFromHSV(_mseBF4KeyBinding.Primary_Color + 360, 1.0, 1.0)
                        u = (Color.R * &H10000) + (Color.G * &H100) + (Color.B)
                        MyChromaK.SetKey(key, Corale.Colore.Core.Color.FromRgb(u), False)
                    End If
                ElseIf ActiveSkiPosition = 2 Then
                    If (_mseBF4KeyBinding.Secondary_Color_ON) Then
                        key = CoreRazer.getRazerKey(_mseBF4KeyBinding.Secondary_Key)
                        Color = Skin.ColorFromHSV(_mseBF4KeyBinding.Secondary_Color + 360, 1.0, 1.0)
                        u = (Color.R * &H10000) + (Color.G * &H100) + (Color.B)
                        MyChromaK.SetKey(key, Corale.Colore.Core.Color.FromRgb(u), False)
                    End If
                ElseIf ActiveSkiPosition = 3 Then
                    If (_mseBF4KeyBinding.GadgetOne_Color_ON) Then
                        key = CoreRazer.getRazerKey(_mseBF4KeyBinding.GadgetOne_Key)
                        Color = Skin.ColorFromHSV(_mseBF4KeyBinding.GadgetOne_Color + 360, 1.0, 1.0)
                        u = (Color.R * &H10000) + (Color.G * &H100) + (Color.B)
                        MyChromaK.SetKey(key, Corale.Colore.Core.Color.FromRgb(u), False)
                    End If
                ElseIf ActiveSkiPosition = 4 Then
                    If (_mseBF4KeyBinding.GadgetTwo_Color_ON) Then
                        key = CoreRazer.getRazerKey(_mseBF4KeyBinding.GadgetTwo_Key)
                        Color = Skin.ColorFromHSV(_mseBF4KeyBinding.GadgetTwo_Color + 360, 1.0, 1.0)
                        u = (Color.R * &H10000) + (Color.G * &H100) + (Color.B)
                        MyChromaK.SetKey(key, Corale.Colore.Core.Color.FromRgb(u), False)
                    End If
                ElseIf ActiveSkiPosition = 5 Then
                    If (_mseBF4KeyBinding.Grenade_Color_ON) Then
                        key = CoreRazer.getRazerKey(_mseBF4KeyBinding.Grenade_Key)
                        Color = Skin.ColorFromHSV(_mseBF4KeyBinding.Grenade_Color + 360, 1.0, 1.0)
                        u = (Color.R * &H10000) + (Color.G * &H100) + (Color.B)
                        MyChromaK.SetKey(key, Corale.Colore.Core.Color.FromRgb(u), False)
                    End If
                ElseIf ActiveSkiPosition = 6 Then
                    If (_mseBF4KeyBinding.Knife_Color_ON) Then
                        key = CoreRazer.getRazerKey(_mseBF4KeyBinding.Knife_Key)
                        Color = Skin.ColorFromHSV(_mseBF4KeyBinding.Knife_Color + 360, 1.0, 1.0)
                        u = (Color.R * &H10000) + (Color.G * &H100) + (Color.B)
                        MyChromaK.SetKey(key, Corale.Colore.Core.Color.FromRgb(u), False)
                    End If
                End If
                MyChromaK = Nothing
            End If
            ' The mouse routine runs synchronously here and includes its own strip-by-strip
            ' sleeps, so this method does not return until that animation finishes.
            If (_modeMouse = ModeDevice.Razer) Then
                LightRazerMouseLedPosition()
            End If
            If (_modePad = ModeDevice.Razer) Then
                LightRazerPadLedPosition()
            End If
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Sweeps the Razer mouse LEDs: strips 1 to 7 take the primary-side color and strips 8 to 14
    ''' the secondary-side color, one strip per speedRazerAnimation delay.
    ''' </summary>
    Private Sub LightRazerMouseLedPosition()
        Try
            If (Chroma.Instance.Initialized) Then

                Dim CoreRazer As New mse_core_razer()
                Dim u As UInteger
                Dim Skin As New mse_SkinProvider()
                Dim Color As Color
                ' a1 and a2 are hue offsets that swap with Active: inactive gives 180 and 360,
                ' active gives 360 and 180, so the bright and dimmed halves trade places.
                Dim a1 As Integer = 180
                Dim a2 As Integer = 360
                If Active = True Then
                    a1 = 360
                    a2 = 180
                End If

                Dim MyChromaM As IMouse = Chroma.Instance.Mouse

                Dim color1 As Color
                Dim color2 As Color

                ' Slot 1 puts a1 on the primary half and slot 2 puts a1 on the secondary half;
                ' with Active True and slot 1, strips 1 to 7 get primary plus 360 and strips 8 to
                ' 14 secondary plus 180.
                If ActiveSkiPosition = 1 Then
                    color1 = Skin.ColorFromHSV(_selectedLoadout.Loadout_Primary_Color + a1, 1.0, 1.0)
                    color2 = Skin.ColorFromHSV(_selectedLoadout.Loadout_Secondary_Color + a2, 1.0, 1.0)
                ElseIf ActiveSkiPosition = 2 Then
                    color1 = Skin.ColorFromHSV(_selectedLoadout.Loadout_Primary_Color + a2, 1.0, 1.0)
                    color2 = Skin.ColorFromHSV(_selectedLoadout.Loadout_Secondary_Color + a1, 1.0, 1.0)
                Else
                    color1 = Skin.ColorFromHSV(mse_light_color + 180, 1.0, 1.0)
                    color2 = Skin.ColorFromHSV(mse_light_color + 180, 1.0, 1.0)
                End If

                ' Each half is drawn only when its loadout color flag is on; a half whose flag is
                ' off keeps whatever it showed before.
                If (_selectedLoadout.Loadout_Primary_Color_ON) Then
                    Color = color1
                    u = (Color.R * &H10000) + (Color.G * &H100) + (Color.B)
                    MyChromaM.SetLed(Razer.Mouse.Led.Strip1, Corale.Colore.Core.Color.FromRgb(u), False)
                    ' Sleeping after each strip makes the color run along the strips; seven strips
                    ' cost 7 times speedRazerAnimation ms per half.
                    Thread.Sleep(speedRazerAnimation)
                    MyChromaM.SetLed(Razer.Mouse.Led.Strip2, Corale.Colore.Core.Color.FromRgb(u), False)
                    Thread.Sleep(speedRazerAnimation)
                    MyChromaM.SetLed(Razer.Mouse.Led.Strip3, Corale.Colore.Core.Color.FromRgb(u), False)
                    Thread.Sleep(speedRazerAnimation)
                    MyChromaM.SetLed(Razer.Mouse.Led.Strip4, Corale.Colore.Core.Color.FromRgb(u), False)
                    Thread.Sleep(speedRazerAnimation)
                    MyChromaM.SetLed(Razer.Mouse.Led.Strip5, Corale.Colore.Core.Color.FromRgb(u), False)
                    Thread.Sleep(speedRazerAnimation)
                    MyChromaM.SetLed(Razer.Mouse.Led.Strip6, Corale.Colore.Core.Color.FromRgb(u), False)
                    Thread.Sleep(speedRazerAnimation)
                    MyChromaM.SetLed(Razer.Mouse.Led.Strip7, Corale.Colore.Core.Color.FromRgb(u), False)
                    Thread.Sleep(speedRazerAnimation)
                End If

                ' The secondary half starts only after the primary half, so with both flags on the
                ' full sweep takes 14 delays.
                If (_selectedLoadout.Loadout_Secondary_Color_ON) Then
                    Color = color2
                    u = (Color.R * &H10000) + (Color.G * &H100) + (Color.B)
                    MyChromaM.SetLed(Razer.Mouse.Led.Strip8, Corale.Colore.Core.Color.FromRgb(u), False)
                    Thread.Sleep(speedRazerAnimation)
                    MyChromaM.SetLed(Razer.Mouse.Led.Strip9, Corale.Colore.Core.Color.FromRgb(u), False)
                    Thread.Sleep(speedRazerAnimation)
                    MyChromaM.SetLed(Razer.Mouse.Led.Strip10, Corale.Colore.Core.Color.FromRgb(u), False)
                    Thread.Sleep(speedRazerAnimation)
                    MyChromaM.SetLed(Razer.Mouse.Led.Strip11, Corale.Colore.Core.Color.FromRgb(u), False)
                    Thread.Sleep(speedRazerAnimation)
                    MyChromaM.SetLed(Razer.Mouse.Led.Strip12, Corale.Colore.Core.Color.FromRgb(u), False)
                    Thread.Sleep(speedRazerAnimation)
                    MyChromaM.SetLed(Razer.Mouse.Led.Strip13, Corale.Colore.Core.Color.FromRgb(u), False)
                    Thread.Sleep(speedRazerAnimation)
                    MyChromaM.SetLed(Razer.Mouse.Led.Strip14, Corale.Colore.Core.Color.FromRgb(u), False)
                    Thread.Sleep(speedRazerAnimation)
                End If

                MyChromaM = Nothing
                Skin.Dispose()
                Skin = Nothing
                CoreRazer.Dispose()
                CoreRazer = Nothing
            End If
            ' After the mouse, the pad is refreshed when it is also Razer, so the pad update
            ' follows the mouse animation.
            If (_modePad = ModeDevice.Razer) Then
                LightRazerPadLedPosition()
            End If
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Fills the whole Razer mousepad with one color: the loadout primary or secondary hue for
    ''' slots 1 and 2 (plus 360 if Active, else plus 180), otherwise mse_light_color plus 180.
    ''' </summary>
    Private Sub LightRazerPadLedPosition()
        Try
            If (Chroma.Instance.Initialized) Then

                Dim CoreRazer As New mse_core_razer()
                Dim i_Color As Corale.Colore.Core.Color
                Dim Skin As New mse_SkinProvider()
                Dim MyColor As Color
                ' Only one offset is needed here because the pad shows a single color instead of
                ' two halves.
                Dim a1 As Integer = 180
                If Active = True Then
                    a1 = 360
                End If
                Dim MyChromaP As IMousepad = Chroma.Instance.Mousepad

                If ActiveSkiPosition = 1 Then
                    MyColor = Skin.ColorFromHSV(_selectedLoadout.Loadout_Primary_Color + a1, 1.0, 1.0)
                ElseIf ActiveSkiPosition = 2 Then
                    MyColor = Skin.ColorFromHSV(_selectedLoadout.Loadout_Secondary_Color + a1, 1.0, 1.0)
                Else
                    MyColor = Skin.ColorFromHSV(mse_light_color + 180, 1.0, 1.0)
                End If

                ' Same 0xRRGGBB packing as the keyboard, stored as a Colore color and converted
                ' back to UInteger for FromRgb below.
                i_Color = CUInt((MyColor.R * &H10000) + (MyColor.G * &H100) + (MyColor.B))

                ' SetAll overwrites every pad LED at once, so no earlier pad color survives this
                ' call.
                MyChromaP.SetAll(Corale.Colore.Core.Color.FromRgb(CType(i_Color, UInteger)))

                ' The trailing pause spaces this update from the next lighting call made by the
                ' same caller.
                Thread.Sleep(speedRazerAnimation)

                MyChromaP = Nothing
                Skin.Dispose()
                Skin = Nothing
                CoreRazer.Dispose()
                CoreRazer = Nothing
            End If
        Catch ex As Exception
        End Try
    End Sub


#End Region


#Region "Enable/disable class key"


    ''' <summary>
    ''' Dims the previous class key on a Logitech device, using hue plus 180, the same dimming rule
    ''' used for loadout keys.
    ''' </summary>
    Private Sub LightLogitechDisableClassKey()
        Try
            Dim CoreLogitech As New mse_core_helper()
            Dim Skin As New mse_SkinProvider()
            ' Both conditions are evaluated because And does not short-circuit, and the dimming
            ' runs only when the class flag is on and _modeKeyboard is ModeDevice.Logitech.
            If _oldProfile.Class_Color_ON = True And _modeKeyboard = ModeDevice.Logitech Then
                Dim color As Color
                Dim _keyname As keyboardNames = CoreLogitech.getLogitechKey(_oldProfile.Class_Key)
                color = Skin.ColorFromHSV(_oldProfile.Class_Color + 180, 1.0, 1.0)
                ' Unlike the loadout routines, this never touches the mouse on the per-key path;
                ' only the key is repainted there.
                If _findkeyb.Logitech_DeviceType = 4 Then
                    mse_core_Logitech.LogiLedSetTargetDevice(4)
                    mse_core_Logitech.LogiLedSetLightingForKeyWithKeyName(_keyname, color.R * 100 \ 255, color.G * 100 \ 255, color.B * 100 \ 255)
                Else
                    mse_core_Logitech.LogiLedSetTargetDevice(3)
                    mse_core_Logitech.LogiLedSetLighting(color.R * 100 \ 255, color.G * 100 \ 255, color.B * 100 \ 255)
                End If
            End If
            Skin.Dispose()
            Skin = Nothing
            CoreLogitech.Dispose()
            CoreLogitech = Nothing
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Razer counterpart of the class-key dimming: repaints the old class key with its hue plus 180
    ''' and leaves every other key untouched.
    ''' </summary>
    Private Sub LightRazerDisableClassKey()
        Try
            If (Chroma.Instance.Initialized) Then
                Dim CoreRazer As New mse_core_razer()
                Dim u As UInteger
                Dim Skin As New mse_SkinProvider()
                Dim Color As Color
                Dim key As Razer.Keyboard.Key
                Dim MyChromaK As IKeyboard = Chroma.Instance.Keyboard
                ' A class flag that is off leaves the old key as it was; no other color is written
                ' in its place.
                If (_oldProfile.Class_Color_ON) Then
                    key = CoreRazer.getRazerKey(_oldProfile.Class_Key)
                    Color = Skin.ColorFromHSV(_oldProfile.Class_Color + 180, 1.0, 1.0)
                    u = (Color.R * &H10000) + (Color.G * &H100) + (Color.B)
                    MyChromaK.SetKey(key, Corale.Colore.Core.Color.FromRgb(u), False)
                End If
                MyChromaK = Nothing
                Skin.Dispose()
                Skin = Nothing
                CoreRazer.Dispose()
                CoreRazer = Nothing
            End If
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Lights the selected loadout key at full brightness (plus 360) on a Razer keyboard, then
    ''' hands off to the Razer mouse or pad loadout routines.
    ''' </summary>
    Private Sub LightRazerEnableLoadoutKey()
        Try
            If (Chroma.Instance.Initialized) Then

                Dim CoreRazer As New mse_core_razer()
                Dim u As UInteger
                Dim Skin As New mse_SkinProvider()
                Dim Color As Color
                Dim key As Razer.Keyboard.Key
                Dim MyChromaK As IKeyboard = Chroma.Instance.Keyboard

                ' The key is drawn only when the loadout's primary color flag is on; the secondary
                ' flag is not consulted for the keyboard.
                If (_selectedLoadout.Loadout_Primary_Color_ON) Then
                    key = CoreRazer.getRazerKey(_selectedLoadout.Loadout_Key)
                    Color = Skin.ColorFromHSV(_selectedLoadout.Loadout_Primary_Color + 360, 1.0, 1.0)
                    u = (Color.R * &H10000) + (Color.G * &H100) + (Color.B)
                    MyChromaK.SetKey(key, Corale.Colore.Core.Color.FromRgb(u), False)
                End If
                MyChromaK = Nothing
                Skin.Dispose()
                Skin = Nothing
                CoreRazer.Dispose()
                CoreRazer = Nothing
            End If
            ' The mouse routine runs whenever the mouse is Razer, even if Chroma was not
            ' initialized for the keyboard step above.
            If (_modeMouse = ModeDevice.Razer) Then
                LightRazerMouseEnableLoadoutKey()
            End If
            ' The pad routine runs only when the pad is Razer and the mouse is not, so with both
            ' Razer this method reaches just the mouse routine.
            If (_modePad = ModeDevice.Razer And _modeMouse <> ModeDevice.Razer) Then
                LightRazerPadEnableLoadoutKey()
            End If
        Catch ex As Exception
        End Try
    End Sub


#End Region


End Class
