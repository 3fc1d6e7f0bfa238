Imports System.Drawing.Drawing2D
Imports Mse.Net.XInputWrapper
Imports Corale.Colore
Imports Corale.Colore.Core
Imports DORMELIO.MseService
Imports System.Runtime.Serialization.Formatters.Binary
Imports Corale.Colore.Razer.Keyboard
Imports Mse_LocalDB
Partial Public Class mse_main_Live_BF1
    Inherits System.Windows.Forms.Form


#Region "Dynamique variable"
    ''' <summary>
    ''' Background thread that runs Lcd_UpdateEnabledLoadout. It is replaced, not reused, each time
    ''' the LCD is refreshed, and its IsAlive is read before a new one is started.
    ''' </summary>
    Dim tLogitechLCD As Threading.Thread

#End Region
#Region "variables Generals"
    ''' <summary>
    ''' Previous slot, using the same numbering as ActiveSkiPosition. The keyboard position methods
    ''' repaint its key with the +180 offset before drawing the active key, so it must still hold
    ''' the old slot when they run.
    ''' </summary>
    Dim OldSkiPosition As Integer
    ''' <summary>
    ''' Together with Active, gates the restart of the LCD thread in the non-per-key branch of
    ''' LightLogitechKeyboardLedSkiPosition.
    ''' </summary>
    Public _localActiveLCD As Boolean
    ''' <summary>
    ''' Previous profile and previous loadout. The disable methods repaint their keys with the +180
    ''' offset, so these must be assigned before the new selection replaces the current ones.
    ''' </summary>
    Dim _oldProfile As DORMELIO.MseService.mseBF1ProfileDto
    Dim _oldLoadout As DORMELIO.MseService.mseBF1MacroDto
#End Region
#Region "Api Logitech"
    ''' <summary>
    ''' Lights the current loadout key in the +360 colour, and does nothing when
    ''' Loadout_Primary_Color_ON is False. On per-key devices it first paints the whole Logitech
    ''' mouse if the mouse mode is Logitech, then the single key. On other device types it paints
    ''' the whole device.
    ''' </summary>
    Private Sub LightLogitechEnableLoadoutKey()
        Try

            ' A helper and a skin provider are created on every call and disposed at the end. Any
            ' exception is caught and ignored, so the caller gets no error signal.
            Dim m_helper As New mse_core_helper
            Dim _Skinprovider As New mse_SkinProvider
            If _selectedLoadout.Loadout_Primary_Color_ON = True Then
                Dim keyname As keyboardNames
                keyname = m_helper.getLogitechKey(_selectedLoadout.Loadout_Key)
                Dim c1 As System.Drawing.Color
                ' The +360 hue offset is the one used for active keys throughout this class. The
                ' matching disable and "previous" paths use +180.
                c1 = _Skinprovider.ColorFromHSV(_selectedLoadout.Loadout_Primary_Color + 360, 1, 1)
                If _findkeyb.Logitech_DeviceType = 4 Then
                    If _modeMouse = ModeDevice.Logitech Then
                        mse_core_Logitech.LogiLedSetTargetDevice(3)
                        ' Scales each 0–255 channel to the 0–100 range the Logitech calls take,
                        ' using integer division. For example, R=255 gives 25500\255=100 and R=128
                        ' gives 12800\255=50.
                        mse_core_Logitech.LogiLedSetLighting(c1.R * 100 \ 255, c1.G * 100 \ 255, c1.B * 100 \ 255)
                    End If
                    ' The target is switched back before the per-key call, because the mouse
                    ' branch above leaves target 3 selected.
                    mse_core_Logitech.LogiLedSetTargetDevice(4)
                    mse_core_Logitech.LogiLedSetLightingForKeyWithKeyName(keyname, c1.R * 100 \ 255, c1.G * 100 \ 255, c1.B * 100 \ 255)
                Else
                    mse_core_Logitech.LogiLedSetTargetDevice(3)
                    mse_core_Logitech.LogiLedSetLighting(c1.R * 100 \ 255, c1.G * 100 \ 255, c1.B * 100 \ 255)
                End If
            End If
            _Skinprovider.Dispose()
            _Skinprovider = Nothing
            m_helper.Dispose()
            m_helper = Nothing
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Mirror of LightLogitechEnableLoadoutKey for _oldLoadout. It uses the +180 offset and the
    ''' same device-type branching.
    ''' </summary>
    Private Sub LightLogitechDisableLoadoutKey()
        Try
            Dim m_helper As New mse_core_helper
            Dim _Skinprovider As New mse_SkinProvider
            If _oldLoadout.Loadout_Primary_Color_ON = True Then
                Dim keyname As keyboardNames
                keyname = m_helper.getLogitechKey(_oldLoadout.Loadout_Key)
                Dim c1 As System.Drawing.Color
                c1 = _Skinprovider.ColorFromHSV(_oldLoadout.Loadout_Primary_Color + 180, 1, 1)
                If _findkeyb.Logitech_DeviceType = 4 Then
                    If _modeMouse = ModeDevice.Logitech Then
                        mse_core_Logitech.LogiLedSetTargetDevice(3)
                        mse_core_Logitech.LogiLedSetLighting(c1.R * 100 \ 255, c1.G * 100 \ 255, c1.B * 100 \ 255)
                        ' After the mouse colour is set, it waits speedLogitechAnimation, then
                        ' calls InitLightForLogitech_RGBxKey before the old keyboard key is
                        ' repainted. The key change is therefore delayed by the sleep plus that
                        ' call.
                        Threading.Thread.Sleep(speedLogitechAnimation)
                        InitLightForLogitech_RGBxKey()
                    End If
                    mse_core_Logitech.LogiLedSetTargetDevice(4)
                    mse_core_Logitech.LogiLedSetLightingForKeyWithKeyName(keyname, c1.R * 100 \ 255, c1.G * 100 \ 255, c1.B * 100 \ 255)
                Else
                    mse_core_Logitech.LogiLedSetTargetDevice(3)
                    mse_core_Logitech.LogiLedSetLighting(c1.R * 100 \ 255, c1.G * 100 \ 255, c1.B * 100 \ 255)
                End If

            End If

            _Skinprovider.Dispose()
            _Skinprovider = Nothing
            m_helper.Dispose()
            m_helper = Nothing

        Catch ex As Exception

        End Try

    End Sub
    ''' <summary>
    ''' Moves the Logitech highlight from OldSkiPosition to ActiveSkiPosition. On per-key devices it
    ''' repaints the old slot key at +180. It then works out the active key colour (+360) and a
    ''' second, whole-device colour, and writes them according to the device type.
    ''' </summary>
    Private Sub LightLogitechKeyboardLedSkiPosition()
        Try
            Dim m_helper As New mse_core_helper
            Dim _Skinprovider As New mse_SkinProvider

            Dim color_Active As System.Drawing.Color
            Dim key_Active As keyboardNames
            Dim Color_active2 As System.Drawing.Color

            ' The old-slot repaint happens only on per-key devices. If the old and active slots
            ' are the same, the later active write wins and the key ends up at +360.
            If _findkeyb.Logitech_DeviceType = 4 Then
                If OldSkiPosition = 1 Then
                    If _mseBF1KeyBinding.Primary_Color_ON = True Then
                        key_Active = m_helper.getLogitechKey(_mseBF1KeyBinding.Primary_Key)
                        color_Active = _Skinprovider.ColorFromHSV(_mseBF1KeyBinding.Primary_Color + 180, 1, 1)
                    End If
                ElseIf OldSkiPosition = 2 Then
                    If _mseBF1KeyBinding.Secondary_Color_ON = True Then
                        key_Active = m_helper.getLogitechKey(_mseBF1KeyBinding.Secondary_Key)
                        color_Active = _Skinprovider.ColorFromHSV(_mseBF1KeyBinding.Secondary_Color + 180, 1, 1)
                    End If
                ElseIf OldSkiPosition = 3 Then
                    If _mseBF1KeyBinding.GadgetOne_Color_ON = True Then
                        key_Active = m_helper.getLogitechKey(_mseBF1KeyBinding.GadgetOne_Key)
                        color_Active = _Skinprovider.ColorFromHSV(_mseBF1KeyBinding.GadgetOne_Color + 180, 1, 1)
                    End If
                ElseIf OldSkiPosition = 4 Then
                    If _mseBF1KeyBinding.GadgetTwo_Color_ON = True Then
                        key_Active = m_helper.getLogitechKey(_mseBF1KeyBinding.GadgetTwo_Key)
                        color_Active = _Skinprovider.ColorFromHSV(_mseBF1KeyBinding.GadgetTwo_Color + 180, 1, 1)
                    End If
                ElseIf OldSkiPosition = 5 Then
                    If _mseBF1KeyBinding.Grenade_Color_ON = True Then
                        key_Active = m_helper.getLogitechKey(_mseBF1KeyBinding.Grenade_Key)
                        color_Active = _Skinprovider.ColorFromHSV(_mseBF1KeyBinding.Grenade_Color + 180, 1, 1)
                    End If

                ElseIf OldSkiPosition = 6 Then
                    If _mseBF1KeyBinding.Knife_Color_ON = True Then
                        key_Active = m_helper.getLogitechKey(_mseBF1KeyBinding.Knife_Key)
                        color_Active = _Skinprovider.ColorFromHSV(_mseBF1KeyBinding.Knife_Color + 180, 1, 1)
                    End If
                End If
                ' Writes the old key in its dimmed colour before the active phase below overwrites
                ' key_Active and color_Active.
                mse_core_Logitech.LogiLedSetTargetDevice(4)
                mse_core_Logitech.LogiLedSetLightingForKeyWithKeyName(key_Active, color_Active.R * 100 \ 255, color_Active.G * 100 \ 255, color_Active.B * 100 \ 255)
            End If

            ' Color_active2 is the colour for the whole-device path (mouse, or the non-per-key
            ' device). Slots 1 and 2 take it from the loadout colours, with Active choosing the
            ' offset.
            If ActiveSkiPosition = 1 Then
                If _mseBF1KeyBinding.Primary_Color_ON = True Then
                    key_Active = m_helper.getLogitechKey(_mseBF1KeyBinding.Primary_Key)
                    color_Active = _Skinprovider.ColorFromHSV(_mseBF1KeyBinding.Primary_Color + 360, 1, 1)
                End If
                If Active = True Then
                    Color_active2 = _Skinprovider.ColorFromHSV(_selectedLoadout.Loadout_Primary_Color + 360, 1, 1)
                Else
                    Color_active2 = _Skinprovider.ColorFromHSV(_selectedLoadout.Loadout_Primary_Color + 180, 1, 1)
                End If

            ElseIf ActiveSkiPosition = 2 Then
                If _mseBF1KeyBinding.Secondary_Color_ON = True Then
                    key_Active = m_helper.getLogitechKey(_mseBF1KeyBinding.Secondary_Key)
                    color_Active = _Skinprovider.ColorFromHSV(_mseBF1KeyBinding.Secondary_Color + 360, 1, 1)
                End If
                If Active = True Then
                    Color_active2 = _Skinprovider.ColorFromHSV(_selectedLoadout.Loadout_Secondary_Color + 360, 1, 1)
                Else
                    Color_active2 = _Skinprovider.ColorFromHSV(_selectedLoadout.Loadout_Secondary_Color + 180, 1, 1)
                End If

            ElseIf ActiveSkiPosition = 3 Then
                If _mseBF1KeyBinding.GadgetOne_Color_ON = True Then
                    key_Active = m_helper.getLogitechKey(_mseBF1KeyBinding.GadgetOne_Key)
                    color_Active = _Skinprovider.ColorFromHSV(_mseBF1KeyBinding.GadgetOne_Color + 360, 1, 1)
                End If
                ' Gadget, grenade and knife slots ignore Active and always use mse_light_color
                ' +180 for the whole-device colour.
                Color_active2 = _Skinprovider.ColorFromHSV(mse_light_color + 180, 1, 1)

            ElseIf ActiveSkiPosition = 4 Then
                If _mseBF1KeyBinding.GadgetTwo_Color_ON = True Then
                    key_Active = m_helper.getLogitechKey(_mseBF1KeyBinding.GadgetTwo_Key)
                    color_Active = _Skinprovider.ColorFromHSV(_mseBF1KeyBinding.GadgetTwo_Color + 360, 1, 1)
                End If
                Color_active2 = _Skinprovider.ColorFromHSV(mse_light_color + 180, 1, 1)

            ElseIf ActiveSkiPosition = 5 Then
                If _mseBF1KeyBinding.Grenade_Color_ON = True Then
                    key_Active = m_helper.getLogitechKey(_mseBF1KeyBinding.Grenade_Key)
                    color_Active = _Skinprovider.ColorFromHSV(_mseBF1KeyBinding.Grenade_Color + 360, 1, 1)
                End If
                Color_active2 = _Skinprovider.ColorFromHSV(mse_light_color + 180, 1, 1)

            ElseIf ActiveSkiPosition = 6 Then
                If _mseBF1KeyBinding.Knife_Color_ON = True Then
                    key_Active = m_helper.getLogitechKey(_mseBF1KeyBinding.Knife_Key)
                    color_Active = _Skinprovider.ColorFromHSV(_mseBF1KeyBinding.Knife_Color + 360, 1, 1)
                End If
                Color_active2 = _Skinprovider.ColorFromHSV(mse_light_color + 180, 1, 1)
            End If

            ' The mouse is written first and the thread sleeps, then the keyboard key is written,
            ' so the two changes appear in sequence.
            If _findkeyb.Logitech_DeviceType = 4 Then
                If _modeMouse = ModeDevice.Logitech Then
                    mse_core_Logitech.LogiLedSetTargetDevice(3)
                    mse_core_Logitech.LogiLedSetLighting(Color_active2.R * 100 \ 255, Color_active2.G * 100 \ 255, Color_active2.B * 100 \ 255)
                    Threading.Thread.Sleep(speedLogitechAnimation)
                End If
                mse_core_Logitech.LogiLedSetTargetDevice(4)
                mse_core_Logitech.LogiLedSetLightingForKeyWithKeyName(key_Active, color_Active.R * 100 \ 255, color_Active.G * 100 \ 255, color_Active.B * 100 \ 255)
            Else
                ' The old LCD thread is sent Interrupt and then replaced without waiting for it to
                ' finish. A fresh Lcd_UpdateEnabledLoadout run therefore starts on every slot
                ' change while Active is True.
                If _localActiveLCD = True And Active = True Then
                    If tLogitechLCD.IsAlive Then
                        tLogitechLCD.Interrupt()
                        tLogitechLCD = New Threading.Thread(AddressOf Lcd_UpdateEnabledLoadout)
                        tLogitechLCD.Start()
                    Else
                        tLogitechLCD = New Threading.Thread(AddressOf Lcd_UpdateEnabledLoadout)
                        tLogitechLCD.Start()
                    End If
                End If
                ' On non-per-key devices only Color_active2 is applied. The key and colour
                ' computed for the active slot are not written here.
                mse_core_Logitech.LogiLedSetTargetDevice(3)
                mse_core_Logitech.LogiLedSetLighting(Color_active2.R * 100 \ 255, Color_active2.G * 100 \ 255, Color_active2.B * 100 \ 255)

            End If
            _Skinprovider.Dispose()
            _Skinprovider = Nothing
            m_helper.Dispose()
            m_helper = Nothing
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Paints the whole Logitech mouse for the active slot, always with the +180 offset, then
    ''' sleeps speedLogitechAnimation. For example, slot 2 uses Loadout_Secondary_Color +180, and
    ''' slot 5 uses mse_light_color +180.
    ''' </summary>
    Private Sub LightLogitechMouseLedPosition()
        Try
            Dim m_helper As New mse_core_helper
            Dim _Skinprovider As New mse_SkinProvider

            Dim color_Active As System.Drawing.Color

            If ActiveSkiPosition = 1 Then
                color_Active = _Skinprovider.ColorFromHSV(_selectedLoadout.Loadout_Primary_Color + 180, 1, 1)
            ElseIf ActiveSkiPosition = 2 Then
                color_Active = _Skinprovider.ColorFromHSV(_selectedLoadout.Loadout_Secondary_Color + 180, 1, 1)
            Else

                color_Active = _Skinprovider.ColorFromHSV(mse_light_color + 180, 1, 1)
            End If
            mse_core_Logitech.LogiLedSetTargetDevice(3)
            mse_core_Logitech.LogiLedSetLighting(color_Active.R * 100 \ 255, color_Active.G * 100 \ 255, color_Active.B * 100 \ 255)
            Threading.Thread.Sleep(speedLogitechAnimation)
            _Skinprovider.Dispose()
            _Skinprovider = Nothing
            m_helper.Dispose()
            m_helper = Nothing
        Catch ex As Exception

        End Try

    End Sub
    ''' <summary>
    ''' Repaints the previous profile's class key at +180. It acts only when Class_Color_ON is True
    ''' and the keyboard mode is Logitech.
    ''' </summary>
    Private Sub LightLogitechDisableClassKey()
        Try
            Dim m_helper As New mse_core_helper
            Dim _Skinprovider As New mse_SkinProvider

            If _oldProfile.Class_Color_ON = True And _modeKeyboard = ModeDevice.Logitech Then
                Dim keyname As keyboardNames
                keyname = m_helper.getLogitechKey(_oldProfile.Class_Key)
                Dim c1 As System.Drawing.Color
                c1 = _Skinprovider.ColorFromHSV(_oldProfile.Class_Color + 180, 1, 1)
                If _findkeyb.Logitech_DeviceType = 4 Then
                    mse_core_Logitech.LogiLedSetTargetDevice(4)
                    mse_core_Logitech.LogiLedSetLightingForKeyWithKeyName(keyname, c1.R * 100 \ 255, c1.G * 100 \ 255, c1.B * 100 \ 255)
                Else
                    mse_core_Logitech.LogiLedSetTargetDevice(3)
                    mse_core_Logitech.LogiLedSetLighting(c1.R * 100 \ 255, c1.G * 100 \ 255, c1.B * 100 \ 255)
                End If
            End If
            _Skinprovider.Dispose()
            _Skinprovider = Nothing
            m_helper.Dispose()
            m_helper = Nothing

        Catch ex As Exception

        End Try

    End Sub
#End Region
#Region "API Razer"
    ''' <summary>
    ''' Razer counterpart of the class-key disable. It does nothing unless the Chroma instance is
    ''' initialized, and it repaints _oldProfile's key at +180 when its flag is on.
    ''' </summary>
    Private Sub LightRazerDisableClassKey()
        Try
            If Chroma.Instance.Initialized Then
                Dim m_helper As New mse_core_razer
                Dim _Skinprovider As New mse_SkinProvider
                Dim c2 As UInt32
                Dim _color As System.Drawing.Color
                Dim key As Corale.Colore.Razer.Keyboard.Key
                Dim n_color As Corale.Colore.Core.Color
                Dim keyboardRz = Chroma.Instance.Keyboard
                If _oldProfile.Class_Color_ON = True Then
                    key = m_helper.getRazerKey(_oldProfile.Class_Key)
                    _color = _Skinprovider.ColorFromHSV(_oldProfile.Class_Color + 180, 1, 1)
                    ' Packs the channels as RRGGBB for Core.Color.FromRgb. For example, R=255,
                    ' G=128, B=0 gives 16711680+32768+0 = 16744448, which is 0xFF8000.
                    c2 = CType(_color.R * 65536 + _color.G * 256 + _color.B, UInt32)
                    n_color = Corale.Colore.Core.Color.FromRgb(c2)
                    keyboardRz.SetKey(key, n_color)
                End If
                ' Local references are dropped and the helpers disposed only inside the
                ' initialized branch, because that is the only place they are created.
                keyboardRz = Nothing
                _Skinprovider.Dispose()
                _Skinprovider = Nothing
                m_helper.Dispose()
                m_helper = Nothing
            End If
        Catch ex As Exception

        End Try


    End Sub
    ''' <summary>
    ''' Razer keyboard highlight move. It dims the OldSkiPosition key at +180 and then lights the
    ''' ActiveSkiPosition key at +360, so when both hold the same slot the key ends highlighted.
    ''' Afterwards it chains to the mouse and pad methods.
    ''' </summary>
    Private Sub LightRazerKeyboardLedPosition()
        Try
            If Chroma.Instance.Initialized Then
                Dim m_helper As New mse_core_razer
                Dim _Skinprovider As New mse_SkinProvider
                Dim c2 As UInt32
                Dim _color As System.Drawing.Color
                Dim key_Active As Corale.Colore.Razer.Keyboard.Key
                Dim n_color As Corale.Colore.Core.Color
                Dim keyboardRz = Chroma.Instance.Keyboard
                If OldSkiPosition = 1 Then
                    If _mseBF1KeyBinding.Primary_Color_ON = True Then
                        key_Active = m_helper.getRazerKey(_mseBF1KeyBinding.Primary_Key)
                        _color = _Skinprovider.ColorFromHSV(_mseBF1KeyBinding.Primary_Color + 180, 1, 1)
                        c2 = CType(_color.R * 65536 + _color.G * 256 + _color.B, UInt32)
                        n_color = Corale.Colore.Core.Color.FromRgb(c2)
                        keyboardRz.SetKey(key_Active, n_color)
                    End If
                ElseIf OldSkiPosition = 2 Then
                    If _mseBF1KeyBinding.Secondary_Color_ON = True Then
                        key_Active = m_helper.getRazerKey(_mseBF1KeyBinding.Secondary_Key)
                        _color = _Skinprovider.ColorFromHSV(_mseBF1KeyBinding.Secondary_Color + 180, 1, 1)
                        c2 = CType(_color.R * 65536 + _color.G * 256 + _color.B, UInt32)
                        n_color = Corale.Colore.Core.Color.FromRgb(c2)
                        keyboardRz.SetKey(key_Active, n_color)
                    End If
                ElseIf OldSkiPosition = 3 Then
                    If _mseBF1KeyBinding.GadgetOne_Color_ON = True Then
                        key_Active = m_helper.getRazerKey(_mseBF1KeyBinding.GadgetOne_Key)
                        _color = _Skinprovider.ColorFromHSV(_mseBF1KeyBinding.GadgetOne_Color + 180, 1, 1)
                        c2 = CType(_color.R * 65536 + _color.G * 256 + _color.B, UInt32)
                        n_color = Corale.Colore.Core.Color.FromRgb(c2)
                        keyboardRz.SetKey(key_Active, n_color)
                    End If
                ElseIf OldSkiPosition = 4 Then
                    If _mseBF1KeyBinding.GadgetTwo_Color_ON = True Then
                        key_Active = m_helper.getRazerKey(_mseBF1KeyBinding.GadgetTwo_Key)
                        _color = _Skinprovider.ColorFromHSV(_mseBF1KeyBinding.GadgetTwo_Color + 180, 1, 1)
                        c2 = CType(_color.R * 65536 + _color.G * 256 + _color.B, UInt32)
                        n_color = Corale.Colore.Core.Color.FromRgb(c2)
                        keyboardRz.SetKey(key_Active, n_color)
                    End If
                ElseIf OldSkiPosition = 5 Then
                    If _mseBF1KeyBinding.Grenade_Color_ON = True Then
                        key_Active = m_helper.getRazerKey(_mseBF1KeyBinding.Grenade_Key)
                        _color = _Skinprovider.ColorFromHSV(_mseBF1KeyBinding.Grenade_Color + 180, 1, 1)
                        c2 = CType(_color.R * 65536 + _color.G * 256 + _color.B, UInt32)
                        n_color = Corale.Colore.Core.Color.FromRgb(c2)
                        keyboardRz.SetKey(key_Active, n_color)
                    End If
                ElseIf OldSkiPosition = 6 Then
                    If _mseBF1KeyBinding.Knife_Color_ON = True Then
                        key_Active = m_helper.getRazerKey(_mseBF1KeyBinding.Knife_Key)
                        _color = _Skinprovider.ColorFromHSV(_mseBF1KeyBinding.Knife_Color + 180, 1, 1)
                        c2 = CType(_color.R * 65536 + _color.G * 256 + _color.B, UInt32)
                        n_color = Corale.Colore.Core.Color.FromRgb(c2)
                        keyboardRz.SetKey(key_Active, n_color)
                    End If
                End If
                ' The active slot is drawn after the old slot so that a repeated slot ends in the
                ' active colour. A slot whose Color_ON flag is False is left unchanged.
                If ActiveSkiPosition = 1 Then
                    If _mseBF1KeyBinding.Primary_Color_ON = True Then
                        key_Active = m_helper.getRazerKey(_mseBF1KeyBinding.Primary_Key)
                        _color = _Skinprovider.ColorFromHSV(_mseBF1KeyBinding.Primary_Color + 360, 1, 1)
                        c2 = CType(_color.R * 65536 + _color.G * 256 + _color.B, UInt32)
                        n_color = Corale.Colore.Core.Color.FromRgb(c2)
                        keyboardRz.SetKey(key_Active, n_color)
                    End If
                ElseIf ActiveSkiPosition = 2 Then
                    If _mseBF1KeyBinding.Secondary_Color_ON = True Then
                        key_Active = m_helper.getRazerKey(_mseBF1KeyBinding.Secondary_Key)
                        _color = _Skinprovider.ColorFromHSV(_mseBF1KeyBinding.Secondary_Color + 360, 1, 1)
                        c2 = CType(_color.R * 65536 + _color.G * 256 + _color.B, UInt32)
                        n_color = Corale.Colore.Core.Color.FromRgb(c2)
                        keyboardRz.SetKey(key_Active, n_color)
                    End If
                ElseIf ActiveSkiPosition = 3 Then
                    If _mseBF1KeyBinding.GadgetOne_Color_ON = True Then
                        key_Active = m_helper.getRazerKey(_mseBF1KeyBinding.GadgetOne_Key)
                        _color = _Skinprovider.ColorFromHSV(_mseBF1KeyBinding.GadgetOne_Color + 360, 1, 1)
                        c2 = CType(_color.R * 65536 + _color.G * 256 + _color.B, UInt32)
                        n_color = Corale.Colore.Core.Color.FromRgb(c2)
                        keyboardRz.SetKey(key_Active, n_color)
                    End If
                ElseIf ActiveSkiPosition = 4 Then
                    If _mseBF1KeyBinding.GadgetTwo_Color_ON = True Then
                        key_Active = m_helper.getRazerKey(_mseBF1KeyBinding.GadgetTwo_Key)
                        _color = _Skinprovider.ColorFromHSV(_mseBF1KeyBinding.GadgetTwo_Color + 360, 1, 1)
                        c2 = CType(_color.R * 65536 + _color.G * 256 + _color.B, UInt32)
                        n_color = Corale.Colore.Core.Color.FromRgb(c2)
                        keyboardRz.SetKey(key_Active, n_color)
                    End If
                ElseIf ActiveSkiPosition = 5 Then
                    If _mseBF1KeyBinding.Grenade_Color_ON = True Then
                        key_Active = m_helper.getRazerKey(_mseBF1KeyBinding.Grenade_Key)
                        _color = _Skinprovider.ColorFromHSV(_mseBF1KeyBinding.Grenade_Color + 360, 1, 1)
                        c2 = CType(_color.R * 65536 + _color.G * 256 + _color.B, UInt32)
                        n_color = Corale.Colore.Core.Color.FromRgb(c2)
                        keyboardRz.SetKey(key_Active, n_color)
                    End If
                ElseIf ActiveSkiPosition = 6 Then
                    If _mseBF1KeyBinding.Knife_Color_ON = True Then
                        key_Active = m_helper.getRazerKey(_mseBF1KeyBinding.Knife_Key)
                        _color = _Skinprovider.ColorFromHSV(_mseBF1KeyBinding.Knife_Color + 360, 1, 1)
                        c2 = CType(_color.R * 65536 + _color.G * 256 + _color.B, UInt32)
                        n_color = Corale.Colore.Core.Color.FromRgb(c2)
                        keyboardRz.SetKey(key_Active, n_color)
                    End If
                End If
                keyboardRz = Nothing
            End If
            ' These chained calls run even when Chroma is not initialized, because each callee
            ' checks that again itself. LightRazerMouseLedPosition also calls the pad method, so
            ' with both devices in Razer mode the pad is painted twice.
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
    ''' Sweeps the Razer mouse's left strip with the primary loadout colour and its right strip with
    ''' the secondary colour, one LED at a time. Afterwards it paints the pad if the pad mode is
    ''' Razer.
    ''' </summary>
    Private Sub LightRazerMouseLedPosition()

        Try
            If Chroma.Instance.Initialized Then

                Dim m_helper As New mse_core_razer
                Dim _Skinprovider As New mse_SkinProvider
                Dim c2 As UInt32
                Dim _color As System.Drawing.Color
                ' The d1/d2 pair swaps with Active, so the strip for the selected weapon gets one
                ' offset and the other strip gets the other. For example, with Active True and
                ' slot 1, primary uses +360 and secondary uses +180. With Active False the offsets
                ' are reversed.
                Dim _lightCrossOne_d1 As Integer = 180
                Dim _lightCrossOne_d2 As Integer = 360
                If Active = True Then
                    _lightCrossOne_d1 = 360
                    _lightCrossOne_d2 = 180
                End If
                Dim n_color As Corale.Colore.Core.Color
                Dim n_color2 As Corale.Colore.Core.Color

                Dim mouseRz = Chroma.Instance.Mouse
                Dim color_Active As System.Drawing.Color
                Dim color_Active2 As System.Drawing.Color

                ' For example, with Active True, slot 2, primary 120 and secondary 240: the left
                ' strip gets ColorFromHSV(120+180) and the right strip gets ColorFromHSV(240+360).
                ' Slots 3 to 6 give both strips mse_light_color +180.
                If ActiveSkiPosition = 1 Then
                    color_Active = _Skinprovider.ColorFromHSV(_selectedLoadout.Loadout_Primary_Color + _lightCrossOne_d1, 1, 1)
                    color_Active2 = _Skinprovider.ColorFromHSV(_selectedLoadout.Loadout_Secondary_Color + _lightCrossOne_d2, 1, 1)
                ElseIf ActiveSkiPosition = 2 Then
                    color_Active = _Skinprovider.ColorFromHSV(_selectedLoadout.Loadout_Primary_Color + _lightCrossOne_d2, 1, 1)
                    color_Active2 = _Skinprovider.ColorFromHSV(_selectedLoadout.Loadout_Secondary_Color + _lightCrossOne_d1, 1, 1)
                Else
                    color_Active = _
                       _Skinprovider.ColorFromHSV(mse_light_color + 180, 1, 1)
                    color_Active2 = _
                       _Skinprovider.ColorFromHSV(mse_light_color + 180, 1, 1)
                End If

                ' Each strip is written only when its own loadout flag is on. The sleep after
                ' every LED makes the colour appear to travel down the strip, and it blocks this
                ' thread for 7 × speedRazerAnimation per strip.
                If _selectedLoadout.Loadout_Primary_Color_ON = True Then
                    _color = color_Active
                    c2 = CType(_color.R * 65536 + _color.G * 256 + _color.B, UInt32)
                    n_color = Corale.Colore.Core.Color.FromRgb(c2)
                    mouseRz.SetLed(Corale.Colore.Razer.Mouse.Led.Left1, n_color)
                    Threading.Thread.Sleep(speedRazerAnimation)
                    mouseRz.SetLed(Corale.Colore.Razer.Mouse.Led.Left2, n_color)
                    Threading.Thread.Sleep(speedRazerAnimation)
                    mouseRz.SetLed(Corale.Colore.Razer.Mouse.Led.Left3, n_color)
                    Threading.Thread.Sleep(speedRazerAnimation)
                    mouseRz.SetLed(Corale.Colore.Razer.Mouse.Led.Left4, n_color)
                    Threading.Thread.Sleep(speedRazerAnimation)
                    mouseRz.SetLed(Corale.Colore.Razer.Mouse.Led.Left5, n_color)
                    Threading.Thread.Sleep(speedRazerAnimation)
                    mouseRz.SetLed(Corale.Colore.Razer.Mouse.Led.Left6, n_color)
                    Threading.Thread.Sleep(speedRazerAnimation)
                    mouseRz.SetLed(Corale.Colore.Razer.Mouse.Led.Left7, n_color)
                    Threading.Thread.Sleep(speedRazerAnimation)

                End If

                If _selectedLoadout.Loadout_Secondary_Color_ON = True Then
                    _color = color_Active2
                    c2 = CType(_color.R * 65536 + _color.G * 256 + _color.B, UInt32)
                    n_color2 = Corale.Colore.Core.Color.FromRgb(c2)
                    mouseRz.SetLed(Corale.Colore.Razer.Mouse.Led.Right1, n_color2)
                    Threading.Thread.Sleep(speedRazerAnimation)
                    mouseRz.SetLed(Corale.Colore.Razer.Mouse.Led.Right2, n_color2)
                    Threading.Thread.Sleep(speedRazerAnimation)
                    mouseRz.SetLed(Corale.Colore.Razer.Mouse.Led.Right3, n_color2)
                    Threading.Thread.Sleep(speedRazerAnimation)
                    mouseRz.SetLed(Corale.Colore.Razer.Mouse.Led.Right4, n_color2)
                    Threading.Thread.Sleep(speedRazerAnimation)
                    mouseRz.SetLed(Corale.Colore.Razer.Mouse.Led.Right5, n_color2)
                    Threading.Thread.Sleep(speedRazerAnimation)
                    mouseRz.SetLed(Corale.Colore.Razer.Mouse.Led.Right6, n_color2)
                    Threading.Thread.Sleep(speedRazerAnimation)
                    mouseRz.SetLed(Corale.Colore.Razer.Mouse.Led.Right7, n_color2)
                    Threading.Thread.Sleep(speedRazerAnimation)
                End If
                mouseRz = Nothing
                _Skinprovider.Dispose()
                _Skinprovider = Nothing
                m_helper.Dispose()
                m_helper = Nothing
            End If
            ' This pad call runs whether or not Chroma is initialized; LightRazerPadLedPosition
            ' checks that itself.
            If _modePad = ModeDevice.Razer Then
                LightRazerPadLedPosition()
            End If
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Fills the whole Razer mousepad with one colour for the active slot, then sleeps
    ''' speedRazerAnimation once.
    ''' </summary>
    Private Sub LightRazerPadLedPosition()
        Try
            If Chroma.Instance.Initialized Then

                Dim m_helper As New mse_core_razer
                Dim _Skinprovider As New mse_SkinProvider
                Dim n_color As Corale.Colore.Core.Color
                Dim _color As System.Drawing.Color
                Dim _lightCrossOne_d1 As Integer = 180

                ' Unlike the mouse, the pad has a single offset: +360 when Active is True,
                ' otherwise +180. It applies to whichever loadout colour the slot selects.
                If Active = True Then
                    _lightCrossOne_d1 = 360
                End If
                Dim PAdRz = Chroma.Instance.Mousepad
                Dim color_Active As System.Drawing.Color

                If ActiveSkiPosition = 1 Then
                    color_Active = _Skinprovider.ColorFromHSV(_selectedLoadout.Loadout_Primary_Color + _lightCrossOne_d1, 1, 1)
                ElseIf ActiveSkiPosition = 2 Then
                    color_Active = _Skinprovider.ColorFromHSV(_selectedLoadout.Loadout_Secondary_Color + _lightCrossOne_d1, 1, 1)
                Else

                    ' Slots other than 1 and 2 ignore Active and use mse_light_color +180,
                    ' matching the mouse fallback.
                    color_Active = _Skinprovider.ColorFromHSV(mse_light_color + 180, 1, 1)
                End If

                _color = color_Active
                Dim c2 As UInt32 = CType(_color.R * 65536 + _color.G * 256 + _color.B, UInt32)
                n_color = Corale.Colore.Core.Color.FromRgb(c2)
                ' SetAll paints every pad LED the same colour, so no sweep takes place here.
                PAdRz.SetAll(n_color)
                Threading.Thread.Sleep(speedRazerAnimation)

                PAdRz = Nothing
                _Skinprovider.Dispose()
                _Skinprovider = Nothing
                m_helper.Dispose()
                m_helper = Nothing
            End If
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Razer counterpart of LightLogitechEnableLoadoutKey. It lights _selectedLoadout's key at +360
    ''' when Loadout_Primary_Color_ON is True and then chains to the mouse or pad enable method.
    ''' </summary>
    Private Sub LightRazerEnableLoadoutKey()
        Try
            If Chroma.Instance.Initialized Then
                Dim m_helper As New mse_core_razer
                Dim _Skinprovider As New mse_SkinProvider
                Dim c2 As UInt32
                Dim _color As System.Drawing.Color
                Dim key As Corale.Colore.Razer.Keyboard.Key
                Dim n_color As Corale.Colore.Core.Color
                Dim keyboardRz = Chroma.Instance.Keyboard
                If _selectedLoadout.Loadout_Primary_Color_ON = True Then
                    key = m_helper.getRazerKey(_selectedLoadout.Loadout_Key)
                    _color = _Skinprovider.ColorFromHSV(_selectedLoadout.Loadout_Primary_Color + 360, 1, 1)
                    c2 = CType(_color.R * 65536 + _color.G * 256 + _color.B, UInt32)
                    n_color = Corale.Colore.Core.Color.FromRgb(c2)
                    keyboardRz.SetKey(key, n_color)
                End If
                keyboardRz = Nothing
                _Skinprovider.Dispose()
                _Skinprovider = Nothing
                m_helper.Dispose()
                m_helper = Nothing
            End If
            ' The mouse enable runs whenever the mouse mode is Razer, even if Chroma is not
            ' initialized.
            If _modeMouse = ModeDevice.Razer Then
                LightRazerMouseEnableLoadoutKey()
            End If
            ' The pad enable runs only when the mouse is not Razer, so at most one of these two
            ' chained calls is made per invocation.
            If _modePad = ModeDevice.Razer And Not _modeMouse = ModeDevice.Razer Then
                LightRazerPadEnableLoadoutKey()
            End If
        Catch ex As Exception

        End Try

    End Sub
#End Region

End Class
