Imports System.Runtime.InteropServices
Imports Corale.Colore
Imports Mse.Net.XInputWrapper
Imports Mse_LocalDB
Imports Corale.Colore.Core
Imports System.Threading

Partial Public Class mse_main_Live_BF1
    Inherits Form

#Region "Private Property(s)"


    ''' <summary>
    ''' Pause in milliseconds after every Razer key or LED is set. The Razer pass sleeps once per
    ''' lit key, so the total delay grows with the number of enabled colours; for example, 25 lit
    ''' keys at 20 ms block for about half a second.
    ''' </summary>
    Private speedRazerAnimation As Integer
    
    ''' <summary>
    ''' Vendor that drives the keyboard. InitLightForMouseLogitech flashes the mouse only when this
    ''' is not Logitech.
    ''' </summary>
    Private _modeKeyboard As ModeDevice
    ''' <summary>
    ''' Vendor that drives the pad. It is compared against Razer once the keyboard or mouse pass
    ''' decides which method lights the pad.
    ''' </summary>
    Private _modePad As ModeDevice

    ''' <summary>
    ''' Duration passed to LogiLedFlashLighting for the mouse flash.
    ''' </summary>
    Private _duration_flash_effects As Integer
    ''' <summary>
    ''' Interval passed to LogiLedFlashLighting next to the duration.
    ''' </summary>
    Private _interval_flash_effects As Integer

#End Region

#Region "Public other(s) object(s)"
#End Region

    ''' <summary>
    ''' Paints the whole Razer keyboard from the user's settings in a fixed order: logo, class
    ''' profiles, selected class, loadouts, key bindings, user macros, single macros, then the
    ''' remaining bindings. Each key is set over the previous state, so a key shared by two settings
    ''' ends in the colour of the one drawn last. Nothing happens unless Colore reports Chroma
    ''' initialised. Any exception ends the pass silently, which leaves later keys unlit and skips
    ''' the mouse and pad steps.
    ''' </summary>
    Private Sub InitLightForRazer_Chroma()
        Try
            If Chroma.Instance.Initialized _
            Then
                Dim resultcolor As UInt32
                Dim skin As New mse_SkinProvider
                Dim helper As New mse_core_razer
                Dim color As Drawing.Color
                Dim keyboarmodel As Razer.Keyboard.Key
                Dim CurrentKeyboard As IKeyboard = Chroma.Instance.Keyboard
                ' Wipes whatever was on the keyboard before drawing, so keys whose on flag is off
                ' stay dark instead of keeping old colours.
                CurrentKeyboard.Clear()
                keyboarmodel = Razer.Keyboard.Key.Logo
                ' Base colour comes from mse_light_color shifted by 180 in hue, with saturation
                ' and value both fixed at 1.
                color = skin.ColorFromHSV(mse_light_color + 180, 1, 1)
                ' Packs the channels into one 0xRRGGBB integer for Color.FromRgb. For example,
                ' R=255, G=128, B=0 gives 16711680 + 32768 + 0 = 16744448, which is &HFF8000.
                resultcolor = color.R * &H10000 + color.G * &H100 + color.B
                ' The True flag has Colore clear the custom grid before setting the logo, so the
                ' board starts blank. Every later call passes False to keep the keys already lit.
                CurrentKeyboard.SetKey(keyboarmodel, Corale.Colore.Core.Color.FromRgb(resultcolor), True)
                ' Sleeping after each key makes the keys light up one by one as an animation.
                Threading.Thread.Sleep(speedRazerAnimation)


                ' Profiles are drawn in collection order; if two share a Class_Key, the later one
                ' wins.
                For Each profiles As MseService.mseBF1ProfileDto In _mseBF1Profiles
                    If profiles.Class_Color_ON = True _
                    Then
                        ' getRazerKey maps the stored key to a Razer key. A key it cannot map
                        ' throws and ends the pass here.
                        keyboarmodel = helper.getRazerKey(profiles.Class_Key)
                        color = skin.ColorFromHSV(profiles.Class_Color + 180, 1, 1)
                        resultcolor = color.R * &H10000 + color.G * &H100 + color.B
                        CurrentKeyboard.SetKey(keyboarmodel, Corale.Colore.Core.Color.FromRgb(resultcolor), False)
                        Threading.Thread.Sleep(speedRazerAnimation)
                    End If
                Next


                ' Drawn after every profile so the selected class keeps its own colour even though
                ' it also appears in the profile loop.
                If _selectedprofile.Class_Color_ON = True _
                Then
                    keyboarmodel = helper.getRazerKey(_selectedprofile.Class_Key)
                    ' The offset is 360 here instead of the 180 used for most keys, so
                    ' ColorFromHSV receives a different hue for the same stored colour than the
                    ' profile loop passed.
                    color = skin.ColorFromHSV(_selectedprofile.Class_Color + 360, 1, 1)
                    resultcolor = color.R * &H10000 + color.G * &H100 + color.B
                    CurrentKeyboard.SetKey(keyboarmodel, Corale.Colore.Core.Color.FromRgb(resultcolor), False)
                    Threading.Thread.Sleep(speedRazerAnimation)
                End If

                ' Loadout keys come after the class keys, so a loadout on the same key as a class
                ' replaces the class colour.
                For Each loadout As MseService.mseBF1MacroDto In _loadoutmacros
                    If loadout.Loadout_Primary_Color_ON = True _
                    Then
                        keyboarmodel = helper.getRazerKey(loadout.Loadout_Key)
                        color = skin.ColorFromHSV(loadout.Loadout_Primary_Color + 180, 1, 1)
                        resultcolor = color.R * &H10000 + color.G * &H100 + color.B
                        CurrentKeyboard.SetKey(keyboarmodel, Corale.Colore.Core.Color.FromRgb(resultcolor), False)
                        Threading.Thread.Sleep(speedRazerAnimation)
                    End If
                Next

                ' Key bindings begin here. Each block repeats the same steps: check the on flag,
                ' map the key, offset the hue, pack the colour, set the key without clearing, then
                ' sleep.
                If _mseBF1KeyBinding.Foward_Color_ON = True _
                Then
                    keyboarmodel = helper.getRazerKey(_mseBF1KeyBinding.Foward_Key)
                    color = skin.ColorFromHSV(_mseBF1KeyBinding.Foward_Color + 180, 1, 1)
                    resultcolor = color.R * &H10000 + color.G * &H100 + color.B
                    CurrentKeyboard.SetKey(keyboarmodel, Corale.Colore.Core.Color.FromRgb(resultcolor), False)
                    Threading.Thread.Sleep(speedRazerAnimation)
                End If

                If _mseBF1KeyBinding.Backward_Color_ON = True _
                Then
                    keyboarmodel = helper.getRazerKey(_mseBF1KeyBinding.Backward_Key)
                    color = skin.ColorFromHSV(_mseBF1KeyBinding.Backward_Color + 180, 1, 1)
                    resultcolor = color.R * &H10000 + color.G * &H100 + color.B
                    CurrentKeyboard.SetKey(keyboarmodel, Corale.Colore.Core.Color.FromRgb(resultcolor), False)
                    Threading.Thread.Sleep(speedRazerAnimation)
                End If


                If _mseBF1KeyBinding.StrafeLeft_Color_ON = True _
                Then
                    keyboarmodel = helper.getRazerKey(_mseBF1KeyBinding.StrafeLeft_Key)
                    color = skin.ColorFromHSV(_mseBF1KeyBinding.StrafeLeft_Color + 180, 1, 1)
                    resultcolor = color.R * &H10000 + color.G * &H100 + color.B
                    CurrentKeyboard.SetKey(keyboarmodel, Corale.Colore.Core.Color.FromRgb(resultcolor), False)
                    Threading.Thread.Sleep(speedRazerAnimation)
                End If


                If _mseBF1KeyBinding.StrafeRight_Color_ON = True _
                Then
                    keyboarmodel = helper.getRazerKey(_mseBF1KeyBinding.StrafeRight_Key)
                    color = skin.ColorFromHSV(_mseBF1KeyBinding.StrafeRight_Color + 180, 1, 1)
                    resultcolor = color.R * &H10000 + color.G * &H100 + color.B
                    CurrentKeyboard.SetKey(keyboarmodel, Corale.Colore.Core.Color.FromRgb(resultcolor), False)
                    Threading.Thread.Sleep(speedRazerAnimation)
                End If


                If _mseBF1KeyBinding.Primary_Color_ON = True _
                Then
                    keyboarmodel = helper.getRazerKey(_mseBF1KeyBinding.Primary_Key)
                    ' The primary weapon key also uses the 360 offset, like the selected class, so
                    ' it gets a different hue from a stored colour than the neighbouring bindings
                    ' do.
                    color = skin.ColorFromHSV(_mseBF1KeyBinding.Primary_Color + 360, 1, 1)
                    resultcolor = color.R * &H10000 + color.G * &H100 + color.B
                    CurrentKeyboard.SetKey(keyboarmodel, Corale.Colore.Core.Color.FromRgb(resultcolor), False)
                    Threading.Thread.Sleep(speedRazerAnimation)
                End If


                If _mseBF1KeyBinding.Secondary_Color_ON = True _
                Then
                    keyboarmodel = helper.getRazerKey(_mseBF1KeyBinding.Secondary_Key)
                    color = skin.ColorFromHSV(_mseBF1KeyBinding.Secondary_Color + 180, 1, 1)
                    resultcolor = color.R * &H10000 + color.G * &H100 + color.B
                    CurrentKeyboard.SetKey(keyboarmodel, Corale.Colore.Core.Color.FromRgb(resultcolor), False)
                    Threading.Thread.Sleep(speedRazerAnimation)
                End If

                If _mseBF1KeyBinding.GadgetOne_Color_ON = True _
                Then
                    keyboarmodel = helper.getRazerKey(_mseBF1KeyBinding.GadgetOne_Key)
                    color = skin.ColorFromHSV(_mseBF1KeyBinding.GadgetOne_Color + 180, 1, 1)
                    resultcolor = color.R * &H10000 + color.G * &H100 + color.B
                    CurrentKeyboard.SetKey(keyboarmodel, Corale.Colore.Core.Color.FromRgb(resultcolor), False)
                    Threading.Thread.Sleep(speedRazerAnimation)
                End If


                If _mseBF1KeyBinding.GadgetTwo_Color_ON = True _
                Then
                    keyboarmodel = helper.getRazerKey(_mseBF1KeyBinding.GadgetTwo_Key)
                    color = skin.ColorFromHSV(_mseBF1KeyBinding.GadgetTwo_Color + 180, 1, 1)
                    resultcolor = color.R * &H10000 + color.G * &H100 + color.B
                    CurrentKeyboard.SetKey(keyboarmodel, Corale.Colore.Core.Color.FromRgb(resultcolor), False)
                    Threading.Thread.Sleep(speedRazerAnimation)
                End If


                If _mseBF1KeyBinding.Grenade_Color_ON = True _
                Then
                    keyboarmodel = helper.getRazerKey(_mseBF1KeyBinding.Grenade_Key)
                    color = skin.ColorFromHSV(_mseBF1KeyBinding.Grenade_Color + 180, 1, 1)
                    resultcolor = color.R * &H10000 + color.G * &H100 + color.B
                    CurrentKeyboard.SetKey(keyboarmodel, Corale.Colore.Core.Color.FromRgb(resultcolor), False)
                    Threading.Thread.Sleep(speedRazerAnimation)
                End If


                If _mseBF1KeyBinding.Knife_Color_ON = True _
                Then
                    keyboarmodel = helper.getRazerKey(_mseBF1KeyBinding.Knife_Key)
                    color = skin.ColorFromHSV(_mseBF1KeyBinding.Knife_Color + 180, 1, 1)
                    resultcolor = color.R * &H10000 + color.G * &H100 + color.B
                    CurrentKeyboard.SetKey(keyboarmodel, Corale.Colore.Core.Color.FromRgb(resultcolor), False)
                    Threading.Thread.Sleep(speedRazerAnimation)
                End If


                ' User-option macros come after the bindings and override any binding on the same
                ' key.
                If _mseBF1UserOptions.Macro_Aim_Color_ON = True _
                Then
                    keyboarmodel = helper.getRazerKey(_mseBF1UserOptions.Macro_Aim_Key)
                    color = skin.ColorFromHSV(_mseBF1UserOptions.Macro_Aim_Color + 180, 1, 1)
                    resultcolor = color.R * &H10000 + color.G * &H100 + color.B
                    CurrentKeyboard.SetKey(keyboarmodel, Corale.Colore.Core.Color.FromRgb(resultcolor), False)
                    Threading.Thread.Sleep(speedRazerAnimation)
                End If


                If _mseBF1UserOptions.Macro_Autoburst1_Color_ON = True _
                Then
                    keyboarmodel = helper.getRazerKey(_mseBF1UserOptions.Macro_Autoburst1_Key)
                    color = skin.ColorFromHSV(_mseBF1UserOptions.Macro_Autoburst1_Color + 180, 1, 1)
                    resultcolor = color.R * &H10000 + color.G * &H100 + color.B
                    CurrentKeyboard.SetKey(keyboarmodel, Corale.Colore.Core.Color.FromRgb(resultcolor), False)
                    Threading.Thread.Sleep(speedRazerAnimation)
                End If


                If _mseBF1UserOptions.Macro_Autoburst2_Color_ON = True _
                Then
                    keyboarmodel = helper.getRazerKey(_mseBF1UserOptions.Macro_Autoburst2_Key)
                    color = skin.ColorFromHSV(_mseBF1UserOptions.Macro_Autoburst2_Color + 180, 1, 1)
                    resultcolor = color.R * &H10000 + color.G * &H100 + color.B
                    CurrentKeyboard.SetKey(keyboarmodel, Corale.Colore.Core.Color.FromRgb(resultcolor), False)
                    Threading.Thread.Sleep(speedRazerAnimation)
                End If


                If _mseBF1UserOptions.Macro_Expert_Color_ON = True _
                Then
                    keyboarmodel = helper.getRazerKey(_mseBF1UserOptions.Macro_Expert_Key)
                    color = skin.ColorFromHSV(_mseBF1UserOptions.Macro_Expert_Color + 180, 1, 1)
                    resultcolor = color.R * &H10000 + color.G * &H100 + color.B
                    CurrentKeyboard.SetKey(keyboarmodel, Corale.Colore.Core.Color.FromRgb(resultcolor), False)
                    Threading.Thread.Sleep(speedRazerAnimation)
                End If


                If _mseBF1UserOptions.Macro_Normal_Color_ON = True _
                Then
                    keyboarmodel = helper.getRazerKey(_mseBF1UserOptions.Macro_Normal_Key)
                    color = skin.ColorFromHSV(_mseBF1UserOptions.Macro_Normal_Color + 180, 1, 1)
                    resultcolor = color.R * &H10000 + color.G * &H100 + color.B
                    CurrentKeyboard.SetKey(keyboarmodel, Corale.Colore.Core.Color.FromRgb(resultcolor), False)
                    Threading.Thread.Sleep(speedRazerAnimation)
                End If


                If _mseBF1UserOptions.Macro_NormalBurst_Color_ON = True _
                Then
                    keyboarmodel = helper.getRazerKey(_mseBF1UserOptions.Macro_NormalBurst_Key)
                    color = skin.ColorFromHSV(_mseBF1UserOptions.Macro_NormalBurst_Color + 180, 1, 1)
                    resultcolor = color.R * &H10000 + color.G * &H100 + color.B
                    CurrentKeyboard.SetKey(keyboarmodel, Corale.Colore.Core.Color.FromRgb(resultcolor), False)
                    Threading.Thread.Sleep(speedRazerAnimation)
                End If


                If _mseBF1UserOptions.Macro_OneKeyStart_Color_ON = True _
                Then
                    keyboarmodel = helper.getRazerKey(_mseBF1UserOptions.Macro_OneKeyStart_Key)
                    color = skin.ColorFromHSV(_mseBF1UserOptions.Macro_OneKeyStart_Color + 180, 1, 1)
                    resultcolor = color.R * &H10000 + color.G * &H100 + color.B
                    CurrentKeyboard.SetKey(keyboarmodel, Corale.Colore.Core.Color.FromRgb(resultcolor), False)
                    Threading.Thread.Sleep(speedRazerAnimation)
                End If

                ' The fire button is lit on the keyboard from the user options, in the same way as
                ' the macro keys.
                If _mseBF1UserOptions.Keyboard_FireButton_Color_ON = True _
                Then
                    keyboarmodel = helper.getRazerKey(_mseBF1UserOptions.Keyboard_FireButton_Key)
                    color = skin.ColorFromHSV(_mseBF1UserOptions.Keyboard_FireButton_Color + 180, 1, 1)
                    resultcolor = color.R * &H10000 + color.G * &H100 + color.B
                    CurrentKeyboard.SetKey(keyboarmodel, Corale.Colore.Core.Color.FromRgb(resultcolor), False)
                    Threading.Thread.Sleep(speedRazerAnimation)
                End If


                ' Each single-key macro comes from its own object, so all three must be set before
                ' the pass runs.
                If _mseBF1AutoSpotMacro.Autospot_Color_ON = True _
                Then
                    keyboarmodel = helper.getRazerKey(_mseBF1AutoSpotMacro.AutoSpot_Key)
                    color = skin.ColorFromHSV(_mseBF1AutoSpotMacro.Autospot_Color + 180, 1, 1)
                    resultcolor = color.R * &H10000 + color.G * &H100 + color.B
                    CurrentKeyboard.SetKey(keyboarmodel, Corale.Colore.Core.Color.FromRgb(resultcolor), False)
                    Threading.Thread.Sleep(speedRazerAnimation)
                End If


                If _mseBF1ReviveMacro.Revive_Color_ON = True _
                Then
                    keyboarmodel = helper.getRazerKey(_mseBF1ReviveMacro.Revive_Key)
                    color = skin.ColorFromHSV(_mseBF1ReviveMacro.Revive_Color + 180, 1, 1)
                    resultcolor = color.R * &H10000 + color.G * &H100 + color.B
                    CurrentKeyboard.SetKey(keyboarmodel, Corale.Colore.Core.Color.FromRgb(resultcolor), False)
                    Threading.Thread.Sleep(speedRazerAnimation)
                End If


                If _mseBF1TurnMacro.Turn_Color_ON = True _
                Then
                    keyboarmodel = helper.getRazerKey(_mseBF1TurnMacro.Turn_Key)
                    color = skin.ColorFromHSV(_mseBF1TurnMacro.Turn_Color + 180, 1, 1)
                    resultcolor = color.R * &H10000 + color.G * &H100 + color.B
                    CurrentKeyboard.SetKey(keyboarmodel, Corale.Colore.Core.Color.FromRgb(resultcolor), False)
                    Threading.Thread.Sleep(speedRazerAnimation)
                End If


                ' The second grenade and knife keys have their own flags, keys and colours,
                ' separate from the first ones drawn above.
                If _mseBF1KeyBinding.Grenade2_Color_ON = True _
                Then
                    keyboarmodel = helper.getRazerKey(_mseBF1KeyBinding.Grenade_Key2)
                    color = skin.ColorFromHSV(_mseBF1KeyBinding.Grenade_Color2 + 180, 1, 1)
                    resultcolor = color.R * &H10000 + color.G * &H100 + color.B
                    CurrentKeyboard.SetKey(keyboarmodel, Corale.Colore.Core.Color.FromRgb(resultcolor), False)
                    Threading.Thread.Sleep(speedRazerAnimation)
                End If


                If _mseBF1KeyBinding.Knife2_Color_ON = True _
                Then
                    keyboarmodel = helper.getRazerKey(_mseBF1KeyBinding.Knife_Key2)
                    color = skin.ColorFromHSV(_mseBF1KeyBinding.Knife_Color2 + 180, 1, 1)
                    resultcolor = color.R * &H10000 + color.G * &H100 + color.B
                    CurrentKeyboard.SetKey(keyboarmodel, Corale.Colore.Core.Color.FromRgb(resultcolor), False)
                    Threading.Thread.Sleep(speedRazerAnimation)
                End If


                If _mseBF1KeyBinding.Crouch_Color_ON = True _
                Then
                    keyboarmodel = helper.getRazerKey(_mseBF1KeyBinding.Crouch_Key)
                    color = skin.ColorFromHSV(_mseBF1KeyBinding.Crouch_Color + 180, 1, 1)
                    resultcolor = color.R * &H10000 + color.G * &H100 + color.B
                    CurrentKeyboard.SetKey(keyboarmodel, Corale.Colore.Core.Color.FromRgb(resultcolor), False)
                    Threading.Thread.Sleep(speedRazerAnimation)
                End If


                If _mseBF1KeyBinding.Prone_Color_ON = True _
                Then
                    keyboarmodel = helper.getRazerKey(_mseBF1KeyBinding.Prone_Key)
                    color = skin.ColorFromHSV(_mseBF1KeyBinding.Prone_Color + 180, 1, 1)
                    resultcolor = color.R * &H10000 + color.G * &H100 + color.B
                    CurrentKeyboard.SetKey(keyboarmodel, Corale.Colore.Core.Color.FromRgb(resultcolor), False)
                    Threading.Thread.Sleep(speedRazerAnimation)
                End If


                If _mseBF1KeyBinding.Reload_Color_ON = True _
                Then
                    keyboarmodel = helper.getRazerKey(_mseBF1KeyBinding.Reload_Key)
                    color = skin.ColorFromHSV(_mseBF1KeyBinding.Reload_Color + 180, 1, 1)
                    resultcolor = color.R * &H10000 + color.G * &H100 + color.B
                    CurrentKeyboard.SetKey(keyboarmodel, Corale.Colore.Core.Color.FromRgb(resultcolor), False)
                    Threading.Thread.Sleep(speedRazerAnimation)
                End If


                If _mseBF1KeyBinding.FireMode_Color_ON = True _
                Then
                    keyboarmodel = helper.getRazerKey(_mseBF1KeyBinding.FireMode_Key)
                    color = skin.ColorFromHSV(_mseBF1KeyBinding.FireMode_Color + 180, 1, 1)
                    resultcolor = color.R * &H10000 + color.G * &H100 + color.B
                    CurrentKeyboard.SetKey(keyboarmodel, Corale.Colore.Core.Color.FromRgb(resultcolor), False)
                    Threading.Thread.Sleep(speedRazerAnimation)
                End If

                If _mseBF1KeyBinding.GasMask_Color_ON = True _
                Then
                    keyboarmodel = helper.getRazerKey(_mseBF1KeyBinding.GasMask_Key)
                    color = skin.ColorFromHSV(_mseBF1KeyBinding.GasMask_Color + 180, 1, 1)
                    resultcolor = color.R * &H10000 + color.G * &H100 + color.B
                    CurrentKeyboard.SetKey(keyboarmodel, Corale.Colore.Core.Color.FromRgb(resultcolor), False)
                    Threading.Thread.Sleep(speedRazerAnimation)
                End If


                If _mseBF1KeyBinding.EAction_Color_ON = True _
                Then
                    keyboarmodel = helper.getRazerKey(_mseBF1KeyBinding.EAction_Key)
                    color = skin.ColorFromHSV(_mseBF1KeyBinding.EAction_Color + 180, 1, 1)
                    resultcolor = color.R * &H10000 + color.G * &H100 + color.B
                    CurrentKeyboard.SetKey(keyboarmodel, Corale.Colore.Core.Color.FromRgb(resultcolor), False)
                    Threading.Thread.Sleep(speedRazerAnimation)
                End If


                If _mseBF1KeyBinding.Scoreboard_Color_ON = True _
                Then
                    keyboarmodel = helper.getRazerKey(_mseBF1KeyBinding.ScoreBoard_Key)
                    color = skin.ColorFromHSV(_mseBF1KeyBinding.ScoreBoard_Color + 180, 1, 1)
                    resultcolor = color.R * &H10000 + color.G * &H100 + color.B
                    CurrentKeyboard.SetKey(keyboarmodel, Corale.Colore.Core.Color.FromRgb(resultcolor), False)
                    Threading.Thread.Sleep(speedRazerAnimation)
                End If


                If _mseBF1KeyBinding.Menu_Color_ON = True _
                Then
                    keyboarmodel = helper.getRazerKey(_mseBF1KeyBinding.Menu_Key)
                    color = skin.ColorFromHSV(_mseBF1KeyBinding.Menu_Color + 180, 1, 1)
                    resultcolor = color.R * &H10000 + color.G * &H100 + color.B
                    CurrentKeyboard.SetKey(keyboarmodel, Corale.Colore.Core.Color.FromRgb(resultcolor), False)
                    Threading.Thread.Sleep(speedRazerAnimation)
                End If


                If _mseBF1KeyBinding.MapZoom_Color_ON = True _
                Then
                    keyboarmodel = helper.getRazerKey(_mseBF1KeyBinding.MapZoom_Key)
                    color = skin.ColorFromHSV(_mseBF1KeyBinding.MapZoom_Color + 180, 1, 1)
                    resultcolor = color.R * &H10000 + color.G * &H100 + color.B
                    CurrentKeyboard.SetKey(keyboarmodel, Corale.Colore.Core.Color.FromRgb(resultcolor), False)
                    Threading.Thread.Sleep(speedRazerAnimation)
                End If


                If _mseBF1KeyBinding.FullMap_Color_ON = True _
                Then
                    keyboarmodel = helper.getRazerKey(_mseBF1KeyBinding.FullMap_Key)
                    color = skin.ColorFromHSV(_mseBF1KeyBinding.FullMap_Color + 180, 1, 1)
                    resultcolor = color.R * &H10000 + color.G * &H100 + color.B
                    CurrentKeyboard.SetKey(keyboarmodel, Corale.Colore.Core.Color.FromRgb(resultcolor), False)
                    Threading.Thread.Sleep(speedRazerAnimation)
                End If


                If _mseBF1KeyBinding.SteadyScope_Color_ON = True _
                Then
                    keyboarmodel = helper.getRazerKey(_mseBF1KeyBinding.SteadyScope_Key)
                    color = skin.ColorFromHSV(_mseBF1KeyBinding.SteadyScope_Color + 180, 1, 1)
                    resultcolor = color.R * &H10000 + color.G * &H100 + color.B
                    CurrentKeyboard.SetKey(keyboarmodel, Corale.Colore.Core.Color.FromRgb(resultcolor), False)
                    Threading.Thread.Sleep(speedRazerAnimation)
                End If

                If _mseBF1KeyBinding.Jump_Color_ON = True _
                Then
                    keyboarmodel = helper.getRazerKey(_mseBF1KeyBinding.Jump_Key)
                    color = skin.ColorFromHSV(_mseBF1KeyBinding.Jump_Color + 180, 1, 1)
                    resultcolor = color.R * &H10000 + color.G * &H100 + color.B
                    CurrentKeyboard.SetKey(keyboarmodel, Corale.Colore.Core.Color.FromRgb(resultcolor), False)
                    Threading.Thread.Sleep(speedRazerAnimation)
                End If

                ' Debug keys are drawn last, so they override any earlier setting that shares
                ' their key.
                If _mseBF1KeyBinding.Debug_Color_ON = True _
                Then
                    keyboarmodel = helper.getRazerKey(_mseBF1KeyBinding.Debug_Key)
                    color = skin.ColorFromHSV(_mseBF1KeyBinding.Debug_Color + 180, 1, 1)
                    resultcolor = color.R * &H10000 + color.G * &H100 + color.B
                    CurrentKeyboard.SetKey(keyboarmodel, Corale.Colore.Core.Color.FromRgb(resultcolor), False)
                    Threading.Thread.Sleep(speedRazerAnimation)
                End If

                If _mseBF1KeyBinding.Debug_Modifier_Color_ON = True _
                Then
                    keyboarmodel = helper.getRazerKey(_mseBF1KeyBinding.Debug_Modifier_Key)
                    color = skin.ColorFromHSV(_mseBF1KeyBinding.Debug_Modifier_Color + 180, 1, 1)
                    resultcolor = color.R * &H10000 + color.G * &H100 + color.B
                    CurrentKeyboard.SetKey(keyboarmodel, Corale.Colore.Core.Color.FromRgb(resultcolor), False)
                    Threading.Thread.Sleep(speedRazerAnimation)
                End If


                If _mseBF1KeyBinding.Debug_Close_Color_ON = True _
                Then
                    keyboarmodel = helper.getRazerKey(_mseBF1KeyBinding.Debug_Close_Key)
                    color = skin.ColorFromHSV(_mseBF1KeyBinding.Debug_Close_Color + 180, 1, 1)
                    resultcolor = color.R * &H10000 + color.G * &H100 + color.B
                    CurrentKeyboard.SetKey(keyboarmodel, Corale.Colore.Core.Color.FromRgb(resultcolor), False)
                    Threading.Thread.Sleep(speedRazerAnimation)
                End If

                ' Only drops the local reference; the keyboard keeps showing the colours just set.
                CurrentKeyboard = Nothing

                ' A Razer mouse takes over the pad step itself, so in that case the keyboard pass
                ' only calls the mouse method.
                If _modeMouse = ModeDevice.Razer _
                Then
                    InitLightForMouseRazer()
                End If

                ' Lights the pad directly only when the mouse step above did not. With both
                ' devices on Razer, the mouse method lights the pad, so the pad is lit once either
                ' way. And evaluates both comparisons, which has no side effects here.
                If _modePad = ModeDevice.Razer And _modeMouse <> ModeDevice.Razer _
                Then
                    LightRazerPadDisableLoadoutKey()
                End If

                ' Reached only when every step above finished without an exception.
                skin.Dispose()
                skin = Nothing
                helper.Dispose()
                helper = Nothing
            End If
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Lights the Razer mouse's top LED with the same base colour as the keyboard logo, then lights
    ''' the pad if it is Razer too. Like the keyboard pass, it does nothing unless Chroma is
    ''' initialised and ends silently on any exception.
    ''' </summary>
    Private Sub InitLightForMouseRazer()
        Try
            If Chroma.Instance.Initialized _
            Then
                Dim helper As New mse_core_razer
                Dim resultcolor As UInt32
                Dim skin As New mse_SkinProvider
                Dim color As Drawing.Color
                Dim mouse As Razer.Mouse.Led

                Dim CurrentMouse As IMouse = Chroma.Instance.Mouse
                ' Clearing first means no earlier LED colour stays on.
                CurrentMouse.Clear()
                mouse = Razer.Mouse.Led.Top
                color = skin.ColorFromHSV(mse_light_color + 180, 1, 1)
                resultcolor = color.R * &H10000 + color.G * &H100 + color.B
                ' True clears the mouse's custom LEDs before the top one is set, leaving only this
                ' LED lit.
                CurrentMouse.SetLed(mouse, Corale.Colore.Core.Color.FromRgb(resultcolor), True)
                Threading.Thread.Sleep(speedRazerAnimation)

                CurrentMouse = Nothing

                ' When the mouse is Razer this is the only place the pad is lit, because the
                ' keyboard pass skips the pad in that case.
                If _modePad = ModeDevice.Razer _
                Then
                    LightRazerPadDisableLoadoutKey()
                End If

                skin.Dispose()
                skin = Nothing
                helper.Dispose()
                helper = Nothing
            End If
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Flashes the Logitech mouse in the base colour, but only when the keyboard is not Logitech;
    ''' with a Logitech keyboard the method changes nothing. Exceptions end it silently.
    ''' </summary>
    Private Sub InitLightForMouseLogitech()
        Try
            Dim helper As New mse_core_helper
            Dim skin As New mse_SkinProvider
            Dim color As System.Drawing.Color


            If _modeKeyboard <> ModeDevice.Logitech _
            Then
                color = skin.ColorFromHSV((mse_light_color + 180), 1, 1)
                ' In the Logitech LED SDK, later calls apply to whatever target is current, so the
                ' target is set before the flash.
                mse_core_Logitech.LogiLedSetTargetDevice(3)
                ' Logitech calls take 0 to 100 percent per channel, so each byte is scaled by 100
                ' and then integer-divided by 255. For example, 128 becomes 12800 \ 255 = 50 and
                ' 255 becomes 100. Byte times Integer is computed as Integer, so the product does
                ' not overflow a byte. Multiplying before dividing keeps the result from
                ' collapsing to 0 or 1.
                mse_core_Logitech.LogiLedFlashLighting(color.R * 100 \ 255, color.G * 100 \ 255, color.B * 100 \ 255, _duration_flash_effects, _interval_flash_effects)
                Threading.Thread.Sleep(speedLogitechAnimation)
            End If

            skin.Dispose()
            skin = Nothing
            helper.Dispose()
            helper = Nothing

        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Lights the selected class on Logitech hardware. When Logitech_DeviceType is 4 and the mouse
    ''' is Logitech, the whole device is first painted in the selected loadout's primary colour and
    ''' InitLightForLogitech_RGBxKey runs, then the class key is set on its own. For any other
    ''' device type, the whole device takes the class colour. Nothing changes when the class colour
    ''' is off, and exceptions end the method silently.
    ''' </summary>
    Private Sub LightThreadEnableClassKey()
        Try
            Dim helper As New mse_core_helper
            Dim skin As New mse_SkinProvider
            Dim color As System.Drawing.Color
            Dim secondColor As System.Drawing.Color
            Dim x As keyboardNames

            If _selectedprofile.Class_Color_ON = True _
            Then
                ' getLogitechKey maps the stored key to the Logitech key name used for per-key
                ' lighting.
                x = helper.getLogitechKey(_selectedprofile.Class_Key)
                ' Uses the same 360 offset as the Razer pass for the selected class, so both
                ' vendors are handed the same hue for it.
                color = skin.ColorFromHSV(_selectedprofile.Class_Color + 360, 1, 1)
                ' Computed before the device-type check, so _selectedLoadout is read even on paths
                ' that never use secondColor.
                secondColor = skin.ColorFromHSV(_selectedLoadout.Loadout_Primary_Color + 180, 1, 1)
                If _findkeyb.Logitech_DeviceType = 4 _
                Then
                    ' The loadout colour wash and the per-key refresh happen only when the mouse
                    ' is also Logitech; otherwise only the class key changes.
                    If (_modeMouse = ModeDevice.Logitech) Then
                        ' SetLighting colours every light on the current target at once, so this
                        ' lays down the background before single keys are drawn.
                        mse_core_Logitech.LogiLedSetLighting(secondColor.R * 100 \ 255, secondColor.G * 100 \ 255, secondColor.B * 100 \ 255)
                        Threading.Thread.Sleep(speedLogitechAnimation)
                        InitLightForLogitech_RGBxKey()
                    End If
                    ' Runs after every other call in this branch, so the class key ends in the
                    ' class colour whatever the earlier calls set.
                    mse_core_Logitech.LogiLedSetLightingForKeyWithKeyName(x, color.R * 100 \ 255, color.G * 100 \ 255, color.B * 100 \ 255)
                Else
                    ' Without per-key lighting, the whole device takes the class colour instead.
                    mse_core_Logitech.LogiLedSetLighting(color.R * 100 \ 255, color.G * 100 \ 255, color.B * 100 \ 255)
                End If
            End If

            skin.Dispose()
            skin = Nothing
            helper.Dispose()
            helper = Nothing

        Catch ex As Exception

        End Try
    End Sub

End Class
