Imports System.Threading
Partial Public Class mse_main_Live_CSGO
    Inherits System.Windows.Forms.Form
    Implements mse_interface_common_form

    'declaration du Thread 
    Dim tLogitechLCD As System.Threading.Thread
    ''' <summary>
    ''' Slot numbers 1 to 6 (primary, secondary, gadget one, gadget two, grenade, knife).
    ''' OldSkiPosition names the key to put back to its resting colour and ActiveSkiPosition names
    ''' the key to highlight. Any other value matches no branch, so no key is chosen for that pass.
    ''' </summary>
    Dim OldSkiPosition As Integer
    ''' <summary>
    ''' Together with Active, gates restarting the LCD thread in
    ''' LightLogitechKeyboardLedSkiPosition.
    ''' </summary>
    Public _localActiveLCD As Boolean
    ''' <summary>
    ''' Only Class_Color_ON, Class_Key and Class_Color are read here, by the two DisableClassKey
    ''' methods, which put the class key back at hue +180.
    ''' </summary>
    Private _oldProfile As DORMELIO.MseService.mseCSGOProfileDto 'Special For Loadout. Load Old Profile for Resert Color when we close lodout.


#Region "---------------KEYSKILL--------------------------"
    ''' <summary>
    ''' Lights the Logitech side for a slot change. When the keyboard reports device type 4, it
    ''' first restores the old slot key at hue +180. It then works out the active slot key colour
    ''' (+360) and a loadout colour for the mouse. Per-key keyboards get the new key, after an
    ''' optional mouse flash; other devices get only the mouse colour and an LCD refresh.
    ''' </summary>
    Private Sub LightLogitechKeyboardLedSkiPosition()
        ' NewColor is reused: it first holds the restore colour for the old key and is then
        ' overwritten with the highlight colour.
        Dim NewColor, mouseColor As Color
        Try
            Dim mseCoreHelper As New mse_core_helper
            Dim mse_Color As New Mse_LocalDB.mse_SkinProvider
            Dim mse_LogitechKey As keyboardNames
            ' Restoring happens before highlighting, so if OldSkiPosition equals ActiveSkiPosition
            ' the same key ends on the highlight colour.
            If _findkeyb.Logitech_DeviceType = 4 Then
                'RESET DES TOUCHES
                If OldSkiPosition = 1 Then 'PRIMARY
                    If _mseCSGOKeyBinding.Primary_Color_ON Then
                        ' getLogitechKey turns the stored binding into the keyboardNames value
                        ' that the per-key call after this branch recolours.
                        mse_LogitechKey = (mseCoreHelper.getLogitechKey(_mseCSGOKeyBinding.Primary_Key))
                        ' The resting colour is the bound hue +180. With hue 30, ColorFromHSV is
                        ' asked for 210, while the highlight pass below asks for 30 + 360 = 390.
                        NewColor = mse_Color.ColorFromHSV(_mseCSGOKeyBinding.Primary_Color + 180, 1, 1)
                    End If
                ElseIf OldSkiPosition = 2 Then 'SECONDARY
                    If _mseCSGOKeyBinding.Secondary_Color_ON Then
                        mse_LogitechKey = (mseCoreHelper.getLogitechKey(_mseCSGOKeyBinding.Secondary_Key))
                        NewColor = mse_Color.ColorFromHSV(_mseCSGOKeyBinding.Secondary_Color + 180, 1, 1)
                    End If
                ElseIf OldSkiPosition = 3 Then 'gadget1
                    If _mseCSGOKeyBinding.GadgetOne_Color_ON Then
                        mse_LogitechKey = (mseCoreHelper.getLogitechKey(_mseCSGOKeyBinding.GadgetOne_Key))
                        NewColor = mse_Color.ColorFromHSV(_mseCSGOKeyBinding.GadgetOne_Color + 180, 1, 1)
                    End If
                ElseIf OldSkiPosition = 4 Then 'gadget2
                    If _mseCSGOKeyBinding.GadgetTwo_Color_ON Then
                        mse_LogitechKey = (mseCoreHelper.getLogitechKey(_mseCSGOKeyBinding.GadgetTwo_Key))
                        NewColor = mse_Color.ColorFromHSV(_mseCSGOKeyBinding.GadgetTwo_Color + 180, 1, 1)
                    End If
                ElseIf OldSkiPosition = 5 Then 'grenade
                    If _mseCSGOKeyBinding.Grenade_Color_ON Then
                        mse_LogitechKey = (mseCoreHelper.getLogitechKey(_mseCSGOKeyBinding.Grenade_Key))
                        NewColor = mse_Color.ColorFromHSV(_mseCSGOKeyBinding.Grenade_Color + 180, 1, 1)
                    End If
                ElseIf OldSkiPosition = 6 Then 'knife
                    If _mseCSGOKeyBinding.Knife_Color_ON Then
                        mse_LogitechKey = (mseCoreHelper.getLogitechKey(_mseCSGOKeyBinding.Knife_Key))
                        NewColor = mse_Color.ColorFromHSV(_mseCSGOKeyBinding.Knife_Color + 180, 1, 1)
                    End If
                End If

                'Switch des device pour lightning target
                Call mse_core_Logitech.LogiLedSetTargetDevice(4)
                ' The Logitech calls here take 0-100 values, so each 0-255 channel is scaled with
                ' integer division. For example, 255 gives 100, 128 gives 12800 \ 255 = 50, and 1
                ' gives 0.
                Call mse_core_Logitech.LogiLedSetLightingForKeyWithKeyName(mse_LogitechKey, (NewColor.R * 100) \ 255, (NewColor.G * 100) \ 255, (NewColor.B * 100) \ 255)
            End If
            'COMMUN
            'SHOW DES KEYS ACTIVES
            If ActiveSkiPosition = 1 Then 'PRIMARY
                If _mseCSGOKeyBinding.Primary_Color_ON Then
                    mse_LogitechKey = (mseCoreHelper.getLogitechKey(_mseCSGOKeyBinding.Primary_Key))
                    ' The highlight uses +360 against the +180 of the restore pass, so the active
                    ' and resting keys get different requested hues from the same stored value.
                    NewColor = mse_Color.ColorFromHSV(_mseCSGOKeyBinding.Primary_Color + 360, 1, 1)
                End If
                ' For primary and secondary, the mouse colour follows Active: the loadout hue
                ' +360 when True, +180 when False.
                If Active Then
                    mouseColor = mse_Color.ColorFromHSV(_selectedLoadout.Loadout_Primary_Color + 360, 1, 1)
                Else
                    mouseColor = mse_Color.ColorFromHSV(_selectedLoadout.Loadout_Primary_Color + 180, 1, 1)
                End If
            ElseIf ActiveSkiPosition = 2 Then 'SECONDARY
                If _mseCSGOKeyBinding.Secondary_Color_ON Then
                    mse_LogitechKey = (mseCoreHelper.getLogitechKey(_mseCSGOKeyBinding.Secondary_Key))
                    NewColor = mse_Color.ColorFromHSV(_mseCSGOKeyBinding.Secondary_Color + 360, 1, 1)
                End If
                If Active Then
                    mouseColor = mse_Color.ColorFromHSV(_selectedLoadout.Loadout_Secondary_Color + 360, 1, 1)
                Else
                    mouseColor = mse_Color.ColorFromHSV(_selectedLoadout.Loadout_Secondary_Color + 180, 1, 1)
                End If
            ElseIf ActiveSkiPosition = 3 Then 'gadget1
                If _mseCSGOKeyBinding.GadgetOne_Color_ON Then
                    mse_LogitechKey = (mseCoreHelper.getLogitechKey(_mseCSGOKeyBinding.GadgetOne_Key))
                    NewColor = mse_Color.ColorFromHSV(_mseCSGOKeyBinding.GadgetOne_Color + 360, 1, 1)
                End If
                ' Gadget, grenade and knife slots have no loadout hue, so the mouse falls back
                ' to mse_light_color +180 whatever Active holds.
                mouseColor = mse_Color.ColorFromHSV(mse_light_color + 180, 1, 1)
            ElseIf ActiveSkiPosition = 4 Then 'gadget2
                If _mseCSGOKeyBinding.GadgetTwo_Color_ON Then
                    mse_LogitechKey = (mseCoreHelper.getLogitechKey(_mseCSGOKeyBinding.GadgetTwo_Key))
                    NewColor = mse_Color.ColorFromHSV(_mseCSGOKeyBinding.GadgetTwo_Color + 360, 1, 1)
                End If
                mouseColor = mse_Color.ColorFromHSV(mse_light_color + 180, 1, 1)
            ElseIf ActiveSkiPosition = 5 Then 'grenade
                If _mseCSGOKeyBinding.Grenade_Color_ON Then
                    mse_LogitechKey = (mseCoreHelper.getLogitechKey(_mseCSGOKeyBinding.Grenade_Key))
                    NewColor = mse_Color.ColorFromHSV(_mseCSGOKeyBinding.Grenade_Color + 360, 1, 1)
                End If
                mouseColor = mse_Color.ColorFromHSV(mse_light_color + 180, 1, 1)
            ElseIf ActiveSkiPosition = 6 Then 'knife
                If _mseCSGOKeyBinding.Knife_Color_ON Then
                    mse_LogitechKey = (mseCoreHelper.getLogitechKey(_mseCSGOKeyBinding.Knife_Key))
                    NewColor = mse_Color.ColorFromHSV(_mseCSGOKeyBinding.Knife_Color + 360, 1, 1)
                End If
                mouseColor = mse_Color.ColorFromHSV(mse_light_color + 180, 1, 1)
            End If
            'EXECUTION
            'SWITCH TARGET KEYBOARD
            If _findkeyb.Logitech_DeviceType = 4 Then
                ' When the mouse is also Logitech, the whole-device colour is sent first and the
                ' thread sleeps speedLogitechAnimation before the key is set.
                If _modeMouse = ModeDevice.Logitech Then
                    Call mse_core_Logitech.LogiLedSetTargetDevice(3)
                    Call mse_core_Logitech.LogiLedSetLighting((mouseColor.R * 100) \ 255, (mouseColor.G * 100) \ 255, (mouseColor.B * 100) \ 255)
                    System.Threading.Thread.Sleep(Me.speedLogitechAnimation)
                End If
                ' The target has to go back to 4 because the mouse branch switched it to 3.
                ' Without this, the per-key call would follow the target left by the mouse call.
                Call mse_core_Logitech.LogiLedSetTargetDevice(4)
                Call mse_core_Logitech.LogiLedSetLightingForKeyWithKeyName(mse_LogitechKey, (NewColor.R * 100) \ 255, (NewColor.G * 100) \ 255, (NewColor.B * 100) \ 255)
            Else
                'SWITCH TARGET MOUSE AND LCD
                'KEY OLD
                'UPDATE LOADOUT
                If Me._localActiveLCD And Active = True Then
                    ' Thread.Interrupt affects the old thread only while it is blocked in Sleep,
                    ' Wait or Join. The field is then replaced, so the old thread can keep running
                    ' alongside the new Lcd_UpdateEnabledLoadout thread.
                    If tLogitechLCD.IsAlive Then
                        tLogitechLCD.Interrupt()
                        tLogitechLCD = New Thread(AddressOf Lcd_UpdateEnabledLoadout)
                        tLogitechLCD.Start()
                    Else
                        tLogitechLCD = New Thread(AddressOf Lcd_UpdateEnabledLoadout)
                        tLogitechLCD.Start()
                    End If
                End If
                ' On this path only the whole-device colour (mouseColor, the loadout or default hue)
                ' is shown; no key is restored or highlighted.
                Call mse_core_Logitech.LogiLedSetTargetDevice(3)
                Call mse_core_Logitech.LogiLedSetLighting((mouseColor.R * 100) \ 255, (mouseColor.G * 100) \ 255, (mouseColor.B * 100) \ 255)
            End If
            ' Cleanup runs only if nothing above threw. Any exception goes to the empty Catch, so
            ' the caller gets no sign of failure.
            mse_Color.Dispose()
            mse_Color = Nothing
            mseCoreHelper.Dispose()
            mseCoreHelper = Nothing
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Sets the whole Logitech target-3 device to the loadout hue of the active slot, always at
    ''' +180, then sleeps speedLogitechAnimation. Unlike the keyboard method, it does not consult
    ''' Active.
    ''' </summary>
    Private Sub LightLogitechMouseLedPosition()
        Try
            'COMMUN
            Dim mseCoreHelper As New mse_core_helper
            Dim mse_Color As New Mse_LocalDB.mse_SkinProvider
            Dim DesiredColor As Color
            'SHOW DES KEYS ACTIVES
            If ActiveSkiPosition = 1 Then 'PRIMARY
                DesiredColor = mse_Color.ColorFromHSV(_selectedLoadout.Loadout_Primary_Color + 180, 1, 1)
            ElseIf ActiveSkiPosition = 2 Then 'SECONDARY
                DesiredColor = mse_Color.ColorFromHSV(_selectedLoadout.Loadout_Secondary_Color + 180, 1, 1)
            Else
                DesiredColor = mse_Color.ColorFromHSV(mse_light_color + 180, 1, 1)
            End If
            'SWITCH TARGET MOUSE AND LCD
            'KEY OLD
            Call mse_core_Logitech.LogiLedSetTargetDevice(3)
            ' Same 0-255 to 0-100 scaling as the keyboard path; for example, a channel of 200
            ' gives 20000 \ 255 = 78.
            Call mse_core_Logitech.LogiLedSetLighting((DesiredColor.R * 100) \ 255, (DesiredColor.G * 100) \ 255, (DesiredColor.B * 100) \ 255)
            System.Threading.Thread.Sleep(Me.speedLogitechAnimation)
            mse_Color.Dispose()
            mse_Color = Nothing
            mseCoreHelper.Dispose()
            mseCoreHelper = Nothing
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Razer counterpart of the Logitech keyboard method. When Chroma is initialised, it restores
    ''' the old slot key at +180 and highlights the active one at +360 through SetKey. It then hands
    ''' off to the mouse and pad methods by mode, even when Chroma is not initialised, because each
    ''' of those makes its own check.
    ''' </summary>
    Private Sub LightRazerKeyboardLedPosition()
        Try
            ' Everything keyboard-related is skipped when the Chroma SDK is not initialised, so
            ' the keys keep their current colours.
            If Corale.Colore.Core.Chroma.Instance.Initialized Then
                Dim mse_core_razer_class As New mse_core_razer
                Dim decimal_value As UInteger
                Dim mse_LocalBdd_Color As New Mse_LocalDB.mse_SkinProvider
                Dim NewColor As Color
                Dim mseColoreRazerKey As Corale.Colore.Razer.Keyboard.Key
                Dim _keyboard As Corale.Colore.Core.IKeyboard = Corale.Colore.Core.Chroma.Instance.Keyboard
                'RESET DES TOUCHES
                If OldSkiPosition = 1 Then 'PRIMARY
                    If _mseCSGOKeyBinding.Primary_Color_ON Then
                        mseColoreRazerKey = mse_core_razer_class.getRazerKey(_mseCSGOKeyBinding.Primary_Key)
                        NewColor = mse_LocalBdd_Color.ColorFromHSV(_mseCSGOKeyBinding.Primary_Color + 180, 1, 1)
                        ' Packs the channels as 0xRRGGBB for Color.FromRgb. For example, R 255, G
                        ' 128, B 0 gives 255*65536 + 128*256 + 0 = 16744448, which is &HFF8000.
                        decimal_value = (NewColor.R * &H10000) + (NewColor.G * &H100) + NewColor.B
                        ' The False argument leaves the rest of the keyboard as it is, so only
                        ' this key changes.
                        _keyboard.SetKey(mseColoreRazerKey, Corale.Colore.Core.Color.FromRgb(decimal_value), False)
                    End If
                ElseIf OldSkiPosition = 2 Then 'SECONDARY
                    If _mseCSGOKeyBinding.Secondary_Color_ON Then
                        mseColoreRazerKey = mse_core_razer_class.getRazerKey(_mseCSGOKeyBinding.Secondary_Key)
                        NewColor = mse_LocalBdd_Color.ColorFromHSV(_mseCSGOKeyBinding.Secondary_Color + 180, 1, 1)
                        decimal_value = (NewColor.R * &H10000) + (NewColor.G * &H100) + NewColor.B
                        _keyboard.SetKey(mseColoreRazerKey, Corale.Colore.Core.Color.FromRgb(decimal_value), False)
                    End If
                ElseIf OldSkiPosition = 3 Then 'gadget1
                    If _mseCSGOKeyBinding.GadgetOne_Color_ON Then
                        mseColoreRazerKey = mse_core_razer_class.getRazerKey(_mseCSGOKeyBinding.GadgetOne_Key)
                        NewColor = mse_LocalBdd_Color.ColorFromHSV(_mseCSGOKeyBinding.GadgetOne_Color + 180, 1, 1)
                        decimal_value = (NewColor.R * &H10000) + (NewColor.G * &H100) + NewColor.B
                        _keyboard.SetKey(mseColoreRazerKey, Corale.Colore.Core.Color.FromRgb(decimal_value), False)
                    End If
                ElseIf OldSkiPosition = 4 Then 'gadget2
                    If _mseCSGOKeyBinding.GadgetTwo_Color_ON Then
                        mseColoreRazerKey = mse_core_razer_class.getRazerKey(_mseCSGOKeyBinding.GadgetTwo_Key)
                        NewColor = mse_LocalBdd_Color.ColorFromHSV(_mseCSGOKeyBinding.GadgetTwo_Color + 180, 1, 1)
                        decimal_value = (NewColor.R * &H10000) + (NewColor.G * &H100) + NewColor.B
                        _keyboard.SetKey(mseColoreRazerKey, Corale.Colore.Core.Color.FromRgb(decimal_value), False)
                    End If
                ElseIf OldSkiPosition = 5 Then 'grenade
                    If _mseCSGOKeyBinding.Grenade_Color_ON Then
                        mseColoreRazerKey = mse_core_razer_class.getRazerKey(_mseCSGOKeyBinding.Grenade_Key)
                        NewColor = mse_LocalBdd_Color.ColorFromHSV(_mseCSGOKeyBinding.Grenade_Color + 180, 1, 1)
                        decimal_value = (NewColor.R * &H10000) + (NewColor.G * &H100) + NewColor.B
                        _keyboard.SetKey(mseColoreRazerKey, Corale.Colore.Core.Color.FromRgb(decimal_value), False)
                    End If
                ElseIf OldSkiPosition = 6 Then 'knife
                    If _mseCSGOKeyBinding.Knife_Color_ON Then
                        mseColoreRazerKey = mse_core_razer_class.getRazerKey(_mseCSGOKeyBinding.Knife_Key)
                        NewColor = mse_LocalBdd_Color.ColorFromHSV(_mseCSGOKeyBinding.Knife_Color + 180, 1, 1)
                        decimal_value = (NewColor.R * &H10000) + (NewColor.G * &H100) + NewColor.B
                        _keyboard.SetKey(mseColoreRazerKey, Corale.Colore.Core.Color.FromRgb(decimal_value), False)
                    End If
                End If
                'SHOW DES KEYS ACTIVES
                If ActiveSkiPosition = 1 Then 'PRIMARY
                    If _mseCSGOKeyBinding.Primary_Color_ON Then
                        mseColoreRazerKey = mse_core_razer_class.getRazerKey(_mseCSGOKeyBinding.Primary_Key)
                        NewColor = mse_LocalBdd_Color.ColorFromHSV(_mseCSGOKeyBinding.Primary_Color + 360, 1, 1)
                        decimal_value = (NewColor.R * &H10000) + (NewColor.G * &H100) + NewColor.B
                        _keyboard.SetKey(mseColoreRazerKey, Corale.Colore.Core.Color.FromRgb(decimal_value), False)
                    End If
                ElseIf ActiveSkiPosition = 2 Then 'SECONDARY
                    If _mseCSGOKeyBinding.Secondary_Color_ON Then
                        mseColoreRazerKey = mse_core_razer_class.getRazerKey(_mseCSGOKeyBinding.Secondary_Key)
                        NewColor = mse_LocalBdd_Color.ColorFromHSV(_mseCSGOKeyBinding.Secondary_Color + 360, 1, 1)
                        decimal_value = (NewColor.R * &H10000) + (NewColor.G * &H100) + NewColor.B
                        _keyboard.SetKey(mseColoreRazerKey, Corale.Colore.Core.Color.FromRgb(decimal_value), False)
                    End If
                ElseIf ActiveSkiPosition = 3 Then 'gadget1
                    If _mseCSGOKeyBinding.GadgetOne_Color_ON Then
                        mseColoreRazerKey = mse_core_razer_class.getRazerKey(_mseCSGOKeyBinding.GadgetOne_Key)
                        NewColor = mse_LocalBdd_Color.ColorFromHSV(_mseCSGOKeyBinding.GadgetOne_Color + 360, 1, 1)
                        decimal_value = (NewColor.R * &H10000) + (NewColor.G * &H100) + NewColor.B
                        _keyboard.SetKey(mseColoreRazerKey, Corale.Colore.Core.Color.FromRgb(decimal_value), False)
                    End If
                ElseIf ActiveSkiPosition = 4 Then 'gadget2
                    If _mseCSGOKeyBinding.GadgetTwo_Color_ON Then
                        mseColoreRazerKey = mse_core_razer_class.getRazerKey(_mseCSGOKeyBinding.GadgetTwo_Key)
                        NewColor = mse_LocalBdd_Color.ColorFromHSV(_mseCSGOKeyBinding.GadgetTwo_Color + 360, 1, 1)
                        decimal_value = (NewColor.R * &H10000) + (NewColor.G * &H100) + NewColor.B
                        _keyboard.SetKey(mseColoreRazerKey, Corale.Colore.Core.Color.FromRgb(decimal_value), False)
                    End If
                ElseIf ActiveSkiPosition = 5 Then 'grenade
                    If _mseCSGOKeyBinding.Grenade_Color_ON Then
                        mseColoreRazerKey = mse_core_razer_class.getRazerKey(_mseCSGOKeyBinding.Grenade_Key)
                        NewColor = mse_LocalBdd_Color.ColorFromHSV(_mseCSGOKeyBinding.Grenade_Color + 360, 1, 1)
                        decimal_value = (NewColor.R * &H10000) + (NewColor.G * &H100) + NewColor.B
                        _keyboard.SetKey(mseColoreRazerKey, Corale.Colore.Core.Color.FromRgb(decimal_value), False)
                    End If
                ElseIf ActiveSkiPosition = 6 Then 'knife
                    If _mseCSGOKeyBinding.Knife_Color_ON Then
                        mseColoreRazerKey = mse_core_razer_class.getRazerKey(_mseCSGOKeyBinding.Knife_Key)
                        NewColor = mse_LocalBdd_Color.ColorFromHSV(_mseCSGOKeyBinding.Knife_Color + 360, 1, 1)
                        decimal_value = (NewColor.R * &H10000) + (NewColor.G * &H100) + NewColor.B
                        _keyboard.SetKey(mseColoreRazerKey, Corale.Colore.Core.Color.FromRgb(decimal_value), False)
                    End If
                End If
                ' Only clears the local variable; later calls fetch the keyboard again from
                ' Chroma.Instance.
                _keyboard = Nothing
            End If
            If Me._modeMouse = ModeDevice.Razer Then
                Call LightRazerMouseLedPosition()
            End If
            ' With both mouse and pad on Razer, the pad is lit twice, because
            ' LightRazerMouseLedPosition also calls LightRazerPadLedPosition.
            If Me._modePad = ModeDevice.Razer Then
                Call LightRazerPadLedPosition()
            End If
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Sweeps the Razer mouse side strips one LED at a time, then lights the pad when its mode is
    ''' Razer. The left strip takes the primary loadout hue and the right strip the secondary, each
    ''' only if its _Color_ON flag is set.
    ''' </summary>
    Private Sub LightRazerMouseLedPosition()
        Try
            If Corale.Colore.Core.Chroma.Instance.Initialized Then
                Dim mse_core_razer_class As New mse_core_razer
                Dim decimal_value As UInteger
                Dim mse_LocalBdd_Color As New Mse_LocalDB.mse_SkinProvider
                Dim DesiredColor As Color
                ' shift1 goes to the strip of the active slot and shift2 to the other strip.
                ' Active swaps them from 180/360 to 360/180.
                Dim shift1, shift2 As Integer
                shift1 = 180
                shift2 = 360
                ' Active only swaps the two offsets; it does not change which loadout hue feeds
                ' which strip.
                If Me.Active Then
                    shift1 = 360
                    shift2 = 180
                End If
                Dim _mouse As Corale.Colore.Core.IMouse = Corale.Colore.Core.Chroma.Instance.Mouse

                Dim leftColor, rightColor As Color
                ' Worked case with Active False, primary hue 120 and secondary hue 240. Slot 1
                ' asks for left 120+180=300 and right 240+360=600. Slot 2 asks for left
                ' 120+360=480 and right 240+180=420.
                If Me.ActiveSkiPosition = 1 Then
                    leftColor = mse_LocalBdd_Color.ColorFromHSV(_selectedLoadout.Loadout_Primary_Color + shift1, 1, 1)
                    rightColor = mse_LocalBdd_Color.ColorFromHSV(_selectedLoadout.Loadout_Secondary_Color + shift2, 1, 1)
                ElseIf Me.ActiveSkiPosition = 2 Then
                    leftColor = mse_LocalBdd_Color.ColorFromHSV(_selectedLoadout.Loadout_Primary_Color + shift2, 1, 1)
                    rightColor = mse_LocalBdd_Color.ColorFromHSV(_selectedLoadout.Loadout_Secondary_Color + shift1, 1, 1)
                Else
                    leftColor = mse_LocalBdd_Color.ColorFromHSV(mse_light_color + 180, 1, 1)
                    rightColor = mse_LocalBdd_Color.ColorFromHSV(mse_light_color + 180, 1, 1)
                End If
                If _selectedLoadout.Loadout_Primary_Color_ON Then
                    DesiredColor = leftColor
                    decimal_value = (DesiredColor.R * &H10000) + (DesiredColor.G * &H100) + DesiredColor.B
                    ' Each LED is set and then followed by a sleep, so the colour runs along the
                    ' strip from LED 1 to LED 7 over 7 × speedRazerAnimation.
                    _mouse.SetLed(Corale.Colore.Razer.Mouse.Led.LeftSide1, Corale.Colore.Core.Color.FromRgb(decimal_value), False)
                    System.Threading.Thread.Sleep(Me.speedRazerAnimation)
                    _mouse.SetLed(Corale.Colore.Razer.Mouse.Led.LeftSide2, Corale.Colore.Core.Color.FromRgb(decimal_value), False)
                    System.Threading.Thread.Sleep(Me.speedRazerAnimation)
                    _mouse.SetLed(Corale.Colore.Razer.Mouse.Led.LeftSide3, Corale.Colore.Core.Color.FromRgb(decimal_value), False)
                    System.Threading.Thread.Sleep(Me.speedRazerAnimation)
                    _mouse.SetLed(Corale.Colore.Razer.Mouse.Led.LeftSide4, Corale.Colore.Core.Color.FromRgb(decimal_value), False)
                    System.Threading.Thread.Sleep(Me.speedRazerAnimation)
                    _mouse.SetLed(Corale.Colore.Razer.Mouse.Led.LeftSide5, Corale.Colore.Core.Color.FromRgb(decimal_value), False)
                    System.Threading.Thread.Sleep(Me.speedRazerAnimation)
                    _mouse.SetLed(Corale.Colore.Razer.Mouse.Led.LeftSide6, Corale.Colore.Core.Color.FromRgb(decimal_value), False)
                    System.Threading.Thread.Sleep(Me.speedRazerAnimation)
                    _mouse.SetLed(Corale.Colore.Razer.Mouse.Led.LeftSide7, Corale.Colore.Core.Color.FromRgb(decimal_value), False)
                    System.Threading.Thread.Sleep(Me.speedRazerAnimation)
                End If
                ' The right strip is gated by the secondary flag on its own, so either side can
                ' keep its previous colour.
                If _selectedLoadout.Loadout_Secondary_Color_ON Then
                    DesiredColor = rightColor
                    decimal_value = (DesiredColor.R * &H10000) + (DesiredColor.G * &H100) + DesiredColor.B
                    _mouse.SetLed(Corale.Colore.Razer.Mouse.Led.RightSide1, Corale.Colore.Core.Color.FromRgb(decimal_value), False)
                    System.Threading.Thread.Sleep(Me.speedRazerAnimation)
                    _mouse.SetLed(Corale.Colore.Razer.Mouse.Led.RightSide2, Corale.Colore.Core.Color.FromRgb(decimal_value), False)
                    System.Threading.Thread.Sleep(Me.speedRazerAnimation)
                    _mouse.SetLed(Corale.Colore.Razer.Mouse.Led.RightSide3, Corale.Colore.Core.Color.FromRgb(decimal_value), False)
                    System.Threading.Thread.Sleep(Me.speedRazerAnimation)
                    _mouse.SetLed(Corale.Colore.Razer.Mouse.Led.RightSide4, Corale.Colore.Core.Color.FromRgb(decimal_value), False)
                    System.Threading.Thread.Sleep(Me.speedRazerAnimation)
                    _mouse.SetLed(Corale.Colore.Razer.Mouse.Led.RightSide5, Corale.Colore.Core.Color.FromRgb(decimal_value), False)
                    System.Threading.Thread.Sleep(Me.speedRazerAnimation)
                    _mouse.SetLed(Corale.Colore.Razer.Mouse.Led.RightSide6, Corale.Colore.Core.Color.FromRgb(decimal_value), False)
                    System.Threading.Thread.Sleep(Me.speedRazerAnimation)
                    _mouse.SetLed(Corale.Colore.Razer.Mouse.Led.RightSide7, Corale.Colore.Core.Color.FromRgb(decimal_value), False)
                    System.Threading.Thread.Sleep(Me.speedRazerAnimation)
                End If
                ' Only the local references are cleared or disposed here; the mouse itself keeps
                ' the colours just written.
                _mouse = Nothing
                mse_LocalBdd_Color.Dispose()
                mse_LocalBdd_Color = Nothing
                mse_core_razer_class.Dispose()
                mse_core_razer_class = Nothing
            End If
            ' This check sits outside the Initialized check, so the pad method is still reached;
            ' it makes its own check.
            If Me._modePad = ModeDevice.Razer Then
                LightRazerPadLedPosition()
            End If
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Fills the whole Razer mousepad with one colour from the active slot, then sleeps
    ''' speedRazerAnimation once.
    ''' </summary>
    Private Sub LightRazerPadLedPosition()
        Try
            If Corale.Colore.Core.Chroma.Instance.Initialized Then
                Dim mse_core_razer_class As New mse_core_razer
                Dim decimal_value As Corale.Colore.Core.Color
                ' The active slot's loadout hue gets +180 when Active is False and +360 when True.
                ' Slots other than 1 and 2 always use mse_light_color +180.
                Dim shift1 As Integer = 180
                If Me.Active Then
                    shift1 = 360
                End If
                Dim mse_LocalBdd_Color As New Mse_LocalDB.mse_SkinProvider
                Dim DesiredColor As Color
                Dim _mousepad As Corale.Colore.Core.IMousepad = Corale.Colore.Core.Chroma.Instance.Mousepad
                If Me.ActiveSkiPosition = 1 Then
                    DesiredColor = mse_LocalBdd_Color.ColorFromHSV(_selectedLoadout.Loadout_Primary_Color + shift1, 1, 1)
                ElseIf Me.ActiveSkiPosition = 2 Then
                    DesiredColor = mse_LocalBdd_Color.ColorFromHSV(_selectedLoadout.Loadout_Secondary_Color + shift1, 1, 1)
                Else
                    DesiredColor = mse_LocalBdd_Color.ColorFromHSV(mse_light_color + 180, 1, 1)
                End If
                ' Same 0xRRGGBB packing as the keyboard methods.
                decimal_value = (DesiredColor.R * &H10000) + (DesiredColor.G * &H100) + DesiredColor.B
                ' SetAll replaces every pad LED, so nothing of an earlier pad colour survives.
                _mousepad.SetAll(Corale.Colore.Core.Color.FromRgb(decimal_value))
                System.Threading.Thread.Sleep(Me.speedRazerAnimation)
                _mousepad = Nothing
                mse_LocalBdd_Color.Dispose()
                mse_LocalBdd_Color = Nothing
                mse_core_razer_class.Dispose()
                mse_core_razer_class = Nothing
            End If
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Puts the class key from _oldProfile back to its resting colour (hue +180) on Logitech
    ''' hardware. It acts only when the class flag is on and the keyboard mode is
    ''' ModeDevice.Logitech.
    ''' </summary>
    Private Sub LightLogitechDisableClassKey()
        Try
            Dim mseCoreHelper As New mse_core_helper
            Dim mse_Color As New Mse_LocalDB.mse_SkinProvider
            Dim NewColor As Color
            Dim mse_LogitechKey As keyboardNames
            If _oldProfile.Class_Color_ON And (_modeKeyboard = ModeDevice.Logitech) Then
                mse_LogitechKey = (mseCoreHelper.getLogitechKey(_oldProfile.Class_Key))
                NewColor = mse_Color.ColorFromHSV(_oldProfile.Class_Color + 180, 1, 1)
                ' Device type 4 gets the per-key call. Any other device type gets the colour on
                ' the whole target-3 device instead.
                If _findkeyb.Logitech_DeviceType = 4 Then
                    Call mse_core_Logitech.LogiLedSetTargetDevice(4)
                    Call mse_core_Logitech.LogiLedSetLightingForKeyWithKeyName(mse_LogitechKey, (NewColor.R * 100) \ 255, (NewColor.G * 100) \ 255, (NewColor.B * 100) \ 255)
                Else
                    Call mse_core_Logitech.LogiLedSetTargetDevice(3)
                    Call mse_core_Logitech.LogiLedSetLighting((NewColor.R * 100) \ 255, (NewColor.G * 100) \ 255, (NewColor.B * 100) \ 255)
                End If
            End If
            mse_Color.Dispose()
            mse_Color = Nothing
            mseCoreHelper.Dispose()
            mseCoreHelper = Nothing
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Razer twin of LightLogitechDisableClassKey. It restores _oldProfile's class key to hue +180,
    ''' with no keyboard-mode check beyond the Chroma Initialized check.
    ''' </summary>
    Private Sub LightRazerDisableClassKey()
        Try
            If Corale.Colore.Core.Chroma.Instance.Initialized Then
                Dim mse_core_razer_class As New mse_core_razer
                Dim decimal_value As UInteger
                Dim mse_LocalBdd_Color As New Mse_LocalDB.mse_SkinProvider
                Dim NewColor As Color
                Dim mseColoreRazerKey As Corale.Colore.Razer.Keyboard.Key
                Dim _keyboard As Corale.Colore.Core.IKeyboard = Corale.Colore.Core.Chroma.Instance.Keyboard
                'RESET DES TOUCHES
                If _oldProfile.Class_Color_ON Then
                    mseColoreRazerKey = mse_core_razer_class.getRazerKey(_oldProfile.Class_Key)
                    NewColor = mse_LocalBdd_Color.ColorFromHSV(_oldProfile.Class_Color + 180, 1, 1)
                    decimal_value = (NewColor.R * &H10000) + (NewColor.G * &H100) + NewColor.B
                    _keyboard.SetKey(mseColoreRazerKey, Corale.Colore.Core.Color.FromRgb(decimal_value), False)
                End If
                _keyboard = Nothing
                mse_LocalBdd_Color.Dispose()
                mse_LocalBdd_Color = Nothing
                mse_core_razer_class.Dispose()
                mse_core_razer_class = Nothing
            End If
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Highlights the selected loadout's key with its primary hue +360 when
    ''' Loadout_Primary_Color_ON is set. It then calls the Razer mouse and pad enable methods
    ''' according to their modes.
    ''' </summary>
    Private Sub LightRazerEnableLoadoutKey()
        Try
            If Corale.Colore.Core.Chroma.Instance.Initialized Then
                Dim mse_core_razer_class As New mse_core_razer
                Dim decimal_value As UInteger
                Dim mse_LocalBdd_Color As New Mse_LocalDB.mse_SkinProvider
                Dim NewColor As Color
                Dim mseColoreRazerKey As Corale.Colore.Razer.Keyboard.Key
                Dim _keyboard As Corale.Colore.Core.IKeyboard = Corale.Colore.Core.Chroma.Instance.Keyboard
                'RESET DES TOUCHES
                If Me._selectedLoadout.Loadout_Primary_Color_ON Then
                    mseColoreRazerKey = mse_core_razer_class.getRazerKey(_selectedLoadout.Loadout_Key)
                    ' This uses +360 against the +180 in LightRazerDisableLoadoutKey, so enabling
                    ' and disabling the same loadout request hues 180 apart.
                    NewColor = mse_LocalBdd_Color.ColorFromHSV(_selectedLoadout.Loadout_Primary_Color + 360, 1, 1)
                    decimal_value = (NewColor.R * &H10000) + (NewColor.G * &H100) + NewColor.B
                    _keyboard.SetKey(mseColoreRazerKey, Corale.Colore.Core.Color.FromRgb(decimal_value), False)
                End If
                _keyboard = Nothing
                mse_LocalBdd_Color.Dispose()
                mse_LocalBdd_Color = Nothing
                mse_core_razer_class.Dispose()
                mse_core_razer_class = Nothing
            End If
            If Me._modeMouse = ModeDevice.Razer Then
                Call LightRazerMouseEnableLoadoutKey()
            End If
            ' The pad is called directly only when the mouse is not on Razer. With both on Razer,
            ' only LightRazerMouseEnableLoadoutKey runs from here.
            If Me._modePad = ModeDevice.Razer And (Not Me._modeMouse = ModeDevice.Razer) Then
                Call LightRazerPadEnableLoadoutKey()
            End If
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Reverse of LightRazerEnableLoadoutKey: puts the key of _oldLoadout back at its primary hue
    ''' +180. It is gated by that loadout's own flag, not the selected loadout's flag.
    ''' </summary>
    Private Sub LightRazerDisableLoadoutKey()
        Try
            If Corale.Colore.Core.Chroma.Instance.Initialized Then
                Dim mse_core_razer_class As New mse_core_razer
                Dim decimal_value As UInteger
                Dim mse_LocalBdd_Color As New Mse_LocalDB.mse_SkinProvider
                Dim NewColor As Color
                Dim mseColoreRazerKey As Corale.Colore.Razer.Keyboard.Key
                Dim _keyboard As Corale.Colore.Core.IKeyboard = Corale.Colore.Core.Chroma.Instance.Keyboard
                'RESET DES TOUCHES
                If _oldLoadout.Loadout_Primary_Color_ON Then
                    mseColoreRazerKey = mse_core_razer_class.getRazerKey(_oldLoadout.Loadout_Key)
                    NewColor = mse_LocalBdd_Color.ColorFromHSV(_oldLoadout.Loadout_Primary_Color + 180, 1, 1)
                    decimal_value = (NewColor.R * &H10000) + (NewColor.G * &H100) + NewColor.B
                    _keyboard.SetKey(mseColoreRazerKey, Corale.Colore.Core.Color.FromRgb(decimal_value), False)
                End If
                _keyboard = Nothing
                mse_LocalBdd_Color.Dispose()
                mse_LocalBdd_Color = Nothing
                mse_core_razer_class.Dispose()
                mse_core_razer_class = Nothing
            End If
            If Me._modeMouse = ModeDevice.Razer Then
                Call LightRazerMouseDisableLoadoutKey()
            End If
            ' Same rule as the enable path: the pad is handled here only when the mouse is not a
            ' Razer device.
            If Me._modePad = ModeDevice.Razer And (Not Me._modeMouse = ModeDevice.Razer) Then
                Call LightRazerPadDisableLoadoutKey()
            End If
        Catch ex As Exception

        End Try
    End Sub

#End Region
End Class
