Imports System.Runtime.InteropServices
Imports DORMELIO.MseService
Imports System.ServiceModel
Imports System.Security.Cryptography


Imports Corale.Colore.Razer
Imports Microsoft.Win32
Imports Corale.Colore.Core

Partial Public Class mse_main_Live_BF3
    Inherits System.Windows.Forms.Form
    Implements mse_interface_common_form

    ''' <summary>
    ''' Base hue for the fixed first Razer key, the Razer mouse LED and the Logitech flash. Like
    ''' every stored colour here, it is shifted by 180 and passed to ColorFromHSV as the hue, with
    ''' saturation and value fixed at 1.
    ''' </summary>
    Public Property mse_light_color() As Integer Implements mse_interface_common_form.mse_light_color

    ''' <summary>
    ''' Delay in milliseconds after each Razer key or LED write, so the keys light up one after
    ''' another. With 30 enabled keys and a value of 50, the keyboard pass blocks the calling thread
    ''' for about 1.5 seconds.
    ''' </summary>
    Private speedRazerAnimation As Integer
   
    ''' <summary>
    ''' Vendor chosen for each device kind. The methods below compare these with ModeDevice.Razer or
    ''' ModeDevice.Logitech to decide which routines run and which routine also handles the pad.
    ''' </summary>
    Private _modeKeyboard As ModeDevice
    Private _modePad As ModeDevice

    ''' <summary>
    ''' Passed as the duration and interval arguments of LogiLedFlashLighting, both in milliseconds
    ''' under the Logitech LED SDK.
    ''' </summary>
    Private _duration_flash_effects As Integer
    Private _interval_flash_effects As Integer
  
    ''' <summary>
    ''' Paints the Razer keyboard key by key from the active profile data, then hands on to the
    ''' Razer mouse or pad routine. Keys are written in a fixed order, and a later write to the same
    ''' key replaces an earlier one, so when two actions share a key the one further down wins. Any
    ''' exception ends the pass and is discarded, and keys already written stay as they are.
    ''' </summary>
    Private Sub InitLightForRazer_Chroma()

        Try

            ' When the Chroma SDK is not initialized nothing happens at all, including the mouse
            ' and pad steps.
            If Chroma.Instance.Initialized Then

                Dim mse_razer_core As New mse_core_razer
                Dim mse_skin_provider As New Mse_LocalDB.mse_SkinProvider

                Dim devicekb = Chroma.Instance.Keyboard
                ' Clearing first makes keys not named in the profile stay dark instead of keeping
                ' colours from an earlier pass.
                devicekb.Clear()
                Dim keyrazer As Corale.Colore.Razer.Keyboard.Key
                Dim colorrvb As System.Drawing.Color
                Dim uintcolor As UInteger

                ' Fixed first key, lit in the base colour mse_light_color. The value is a member
                ' of the Colore Key enum, assigned as a number.
                keyrazer = 20
                colorrvb = mse_skin_provider.ColorFromHSV(mse_light_color + 180, 1, 1)
                ' Packs the three bytes into the 0xRRGGBB layout handed to Color.FromRgb. For
                ' R=255, G=128, B=0 that is 16711680 + 32768 + 0 = 16744448, which is 0xFF8000.
                uintcolor = ((colorrvb.R * 65536 + colorrvb.G * 256 + colorrvb.B))
                ' True as the last argument tells Colore to clear the other keys on this first
                ' write. All later writes pass False, so keys already lit keep their colours.
                devicekb.SetKey(keyrazer, Color.FromRgb(uintcolor), True)
                ' Every write is followed by this same pause, which gives the key-by-key reveal.
                System.Threading.Thread.Sleep(speedRazerAnimation)

                ' Lights the class key of every profile with hue offset 180, so all class keys
                ' show before the selected one is singled out.
                For Each row In _mseBF3Profiles
                    If (row.Class_Color_ON = True) Then
                        keyrazer = mse_razer_core.getRazerKey(row.Class_Key)
                        ' Hue is Class_Color plus 180. Saturation and value of 1 give a fully
                        ' saturated, full-brightness colour in the usual HSV model.
                        colorrvb = mse_skin_provider.ColorFromHSV(row.Class_Color + 180, 1, 1)
                        uintcolor = ((colorrvb.R * 65536 + colorrvb.G * 256 + colorrvb.B))
                        devicekb.SetKey(keyrazer, Color.FromRgb(uintcolor), False)
                        System.Threading.Thread.Sleep(speedRazerAnimation)
                    End If


                Next

                ' Repaints the selected profile's class key after the loop, using offset 360
                ' instead of 180. This overrides the colour the loop just gave the same key.
                If (_selectedprofile.Class_Color_ON = True) Then
                    keyrazer = mse_razer_core.getRazerKey(_selectedprofile.Class_Key)
                    colorrvb = mse_skin_provider.ColorFromHSV(_selectedprofile.Class_Color + 360, 1, 1)
                    uintcolor = ((colorrvb.R * 65536 + colorrvb.G * 256 + colorrvb.B))
                    devicekb.SetKey(keyrazer, Color.FromRgb(uintcolor), False)
                    System.Threading.Thread.Sleep(speedRazerAnimation)
                End If


                ' Lights one key per loadout macro. If two loadouts share a key, the colour of the
                ' later list entry stays.
                For Each row In _loadoutmacros
                    If (row.Loadout_Primary_Color_ON = True) Then
                        keyrazer = mse_razer_core.getRazerKey(row.Loadout_Key)
                        colorrvb = mse_skin_provider.ColorFromHSV(row.Loadout_Primary_Color + 180, 1, 1)
                        uintcolor = ((colorrvb.R * 65536 + colorrvb.G * 256 + colorrvb.B))
                        devicekb.SetKey(keyrazer, Color.FromRgb(uintcolor), False)
                        System.Threading.Thread.Sleep(speedRazerAnimation)
                    End If
                Next
                ' From here on, each enabled action of the key bindings, user options and macros
                ' is painted the same way: look up the Razer key, convert the hue, pack the
                ' colour, write without clearing, then sleep.
                If _mseBF3KeyBinding.Foward_Color_ON Then
                    keyrazer = mse_razer_core.getRazerKey(_mseBF3KeyBinding.Foward_Key)
                    colorrvb = mse_skin_provider.ColorFromHSV(_mseBF3KeyBinding.Foward_Color + 180, 1, 1)
                    uintcolor = ((colorrvb.R * 65536 + colorrvb.G * 256 + colorrvb.B))
                    devicekb.SetKey(keyrazer, Color.FromRgb(uintcolor), False)
                    System.Threading.Thread.Sleep(speedRazerAnimation)
                End If

                If _mseBF3KeyBinding.Backward_Color_ON Then
                    keyrazer = mse_razer_core.getRazerKey(_mseBF3KeyBinding.Backward_Key)
                    colorrvb = mse_skin_provider.ColorFromHSV(_mseBF3KeyBinding.Backward_Color + 180, 1, 1)
                    uintcolor = ((colorrvb.R * 65536 + colorrvb.G * 256 + colorrvb.B))
                    devicekb.SetKey(keyrazer, Color.FromRgb(uintcolor), False)
                    System.Threading.Thread.Sleep(speedRazerAnimation)
                End If

                If _mseBF3KeyBinding.StrafeLeft_Color_ON Then
                    keyrazer = mse_razer_core.getRazerKey(_mseBF3KeyBinding.StrafeLeft_Key)
                    colorrvb = mse_skin_provider.ColorFromHSV(_mseBF3KeyBinding.StrafeLeft_Color + 180, 1, 1)
                    uintcolor = ((colorrvb.R * 65536 + colorrvb.G * 256 + colorrvb.B))
                    devicekb.SetKey(keyrazer, Color.FromRgb(uintcolor), False)
                    System.Threading.Thread.Sleep(speedRazerAnimation)
                End If

                If _mseBF3KeyBinding.StrafeRight_Color_ON Then
                    keyrazer = mse_razer_core.getRazerKey(_mseBF3KeyBinding.StrafeRight_Key)
                    colorrvb = mse_skin_provider.ColorFromHSV(_mseBF3KeyBinding.StrafeRight_Color + 180, 1, 1)
                    uintcolor = ((colorrvb.R * 65536 + colorrvb.G * 256 + colorrvb.B))
                    devicekb.SetKey(keyrazer, Color.FromRgb(uintcolor), False)
                    System.Threading.Thread.Sleep(speedRazerAnimation)
                End If

                ' The primary weapon uses offset 360, like the selected class key, while every
                ' other action uses 180.
                If _mseBF3KeyBinding.Primary_Color_ON Then
                    keyrazer = mse_razer_core.getRazerKey(_mseBF3KeyBinding.Primary_Key)
                    colorrvb = mse_skin_provider.ColorFromHSV(_mseBF3KeyBinding.Primary_Color + 360, 1, 1)
                    uintcolor = ((colorrvb.R * 65536 + colorrvb.G * 256 + colorrvb.B))
                    devicekb.SetKey(keyrazer, Color.FromRgb(uintcolor), False)
                    System.Threading.Thread.Sleep(speedRazerAnimation)
                End If

                If _mseBF3KeyBinding.Secondary_Color_ON Then
                    keyrazer = mse_razer_core.getRazerKey(_mseBF3KeyBinding.Secondary_Key)
                    colorrvb = mse_skin_provider.ColorFromHSV(_mseBF3KeyBinding.Secondary_Color + 180, 1, 1)
                    uintcolor = ((colorrvb.R * 65536 + colorrvb.G * 256 + colorrvb.B))
                    devicekb.SetKey(keyrazer, Color.FromRgb(uintcolor), False)
                    System.Threading.Thread.Sleep(speedRazerAnimation)
                End If

                If _mseBF3KeyBinding.GadgetOne_Color_ON Then
                    keyrazer = mse_razer_core.getRazerKey(_mseBF3KeyBinding.GadgetOne_Key)
                    colorrvb = mse_skin_provider.ColorFromHSV(_mseBF3KeyBinding.GadgetOne_Color + 180, 1, 1)
                    uintcolor = ((colorrvb.R * 65536 + colorrvb.G * 256 + colorrvb.B))
                    devicekb.SetKey(keyrazer, Color.FromRgb(uintcolor), False)
                    System.Threading.Thread.Sleep(speedRazerAnimation)
                End If

                If _mseBF3KeyBinding.GadgetTwo_Color_ON Then
                    keyrazer = mse_razer_core.getRazerKey(_mseBF3KeyBinding.GadgetTwo_Key)
                    colorrvb = mse_skin_provider.ColorFromHSV(_mseBF3KeyBinding.GadgetTwo_Color + 180, 1, 1)
                    uintcolor = ((colorrvb.R * 65536 + colorrvb.G * 256 + colorrvb.B))
                    devicekb.SetKey(keyrazer, Color.FromRgb(uintcolor), False)
                    System.Threading.Thread.Sleep(speedRazerAnimation)
                End If

                If _mseBF3KeyBinding.Grenade_Color_ON Then
                    keyrazer = mse_razer_core.getRazerKey(_mseBF3KeyBinding.Grenade_Key)
                    colorrvb = mse_skin_provider.ColorFromHSV(_mseBF3KeyBinding.Grenade_Color + 180, 1, 1)
                    uintcolor = ((colorrvb.R * 65536 + colorrvb.G * 256 + colorrvb.B))
                    devicekb.SetKey(keyrazer, Color.FromRgb(uintcolor), False)
                    System.Threading.Thread.Sleep(speedRazerAnimation)
                End If

                If _mseBF3KeyBinding.Knife_Color_ON Then
                    keyrazer = mse_razer_core.getRazerKey(_mseBF3KeyBinding.Knife_Key)
                    colorrvb = mse_skin_provider.ColorFromHSV(_mseBF3KeyBinding.Knife_Color + 180, 1, 1)
                    uintcolor = ((colorrvb.R * 65536 + colorrvb.G * 256 + colorrvb.B))
                    devicekb.SetKey(keyrazer, Color.FromRgb(uintcolor), False)
                    System.Threading.Thread.Sleep(speedRazerAnimation)
                End If

                ' User-option macros come after the movement and weapon keys, so a macro bound to
                ' the same key overrides them.
                If _mseBF3UserOptions.Macro_Aim_Color_ON Then
                    keyrazer = mse_razer_core.getRazerKey(_mseBF3UserOptions.Macro_Aim_Key)
                    colorrvb = mse_skin_provider.ColorFromHSV(_mseBF3UserOptions.Macro_Aim_Color + 180, 1, 1)
                    uintcolor = ((colorrvb.R * 65536 + colorrvb.G * 256 + colorrvb.B))
                    devicekb.SetKey(keyrazer, Color.FromRgb(uintcolor), False)
                    System.Threading.Thread.Sleep(speedRazerAnimation)
                End If

                If _mseBF3UserOptions.Macro_Autoburst1_Color_ON Then
                    keyrazer = mse_razer_core.getRazerKey(_mseBF3UserOptions.Macro_Autoburst1_Key)
                    colorrvb = mse_skin_provider.ColorFromHSV(_mseBF3UserOptions.Macro_Autoburst1_Color + 180, 1, 1)
                    uintcolor = ((colorrvb.R * 65536 + colorrvb.G * 256 + colorrvb.B))
                    devicekb.SetKey(keyrazer, Color.FromRgb(uintcolor), False)
                    System.Threading.Thread.Sleep(speedRazerAnimation)
                End If

                If _mseBF3UserOptions.Macro_Autoburst2_Color_ON Then
                    keyrazer = mse_razer_core.getRazerKey(_mseBF3UserOptions.Macro_Autoburst2_Key)
                    colorrvb = mse_skin_provider.ColorFromHSV(_mseBF3UserOptions.Macro_Autoburst2_Color + 180, 1, 1)
                    uintcolor = ((colorrvb.R * 65536 + colorrvb.G * 256 + colorrvb.B))
                    devicekb.SetKey(keyrazer, Color.FromRgb(uintcolor), False)
                    System.Threading.Thread.Sleep(speedRazerAnimation)
                End If

                If _mseBF3UserOptions.Macro_Expert_Color_ON Then
                    keyrazer = mse_razer_core.getRazerKey(_mseBF3UserOptions.Macro_Expert_Key)
                    colorrvb = mse_skin_provider.ColorFromHSV(_mseBF3UserOptions.Macro_Expert_Color + 180, 1, 1)
                    uintcolor = ((colorrvb.R * 65536 + colorrvb.G * 256 + colorrvb.B))
                    devicekb.SetKey(keyrazer, Color.FromRgb(uintcolor), False)
                    System.Threading.Thread.Sleep(speedRazerAnimation)
                End If

                If _mseBF3UserOptions.Macro_Normal_Color_ON Then
                    keyrazer = mse_razer_core.getRazerKey(_mseBF3UserOptions.Macro_Normal_Key)
                    colorrvb = mse_skin_provider.ColorFromHSV(_mseBF3UserOptions.Macro_Normal_Color + 180, 1, 1)
                    uintcolor = ((colorrvb.R * 65536 + colorrvb.G * 256 + colorrvb.B))
                    devicekb.SetKey(keyrazer, Color.FromRgb(uintcolor), False)
                    System.Threading.Thread.Sleep(speedRazerAnimation)
                End If

                If _mseBF3UserOptions.Macro_NormalBurst_Color_ON Then
                    keyrazer = mse_razer_core.getRazerKey(_mseBF3UserOptions.Macro_NormalBurst_Key)
                    colorrvb = mse_skin_provider.ColorFromHSV(_mseBF3UserOptions.Macro_NormalBurst_Color + 180, 1, 1)
                    uintcolor = ((colorrvb.R * 65536 + colorrvb.G * 256 + colorrvb.B))
                    devicekb.SetKey(keyrazer, Color.FromRgb(uintcolor), False)
                    System.Threading.Thread.Sleep(speedRazerAnimation)
                End If

                If _mseBF3UserOptions.Macro_OneKeyStart_Color_ON Then
                    keyrazer = mse_razer_core.getRazerKey(_mseBF3UserOptions.Macro_OneKeyStart_Key)
                    colorrvb = mse_skin_provider.ColorFromHSV(_mseBF3UserOptions.Macro_OneKeyStart_Color + 180, 1, 1)
                    uintcolor = ((colorrvb.R * 65536 + colorrvb.G * 256 + colorrvb.B))
                    devicekb.SetKey(keyrazer, Color.FromRgb(uintcolor), False)
                    System.Threading.Thread.Sleep(speedRazerAnimation)
                End If

                If _mseBF3UserOptions.Keyboard_FireButton_Color_ON Then
                    keyrazer = mse_razer_core.getRazerKey(_mseBF3UserOptions.Keyboard_FireButton_Key)
                    colorrvb = mse_skin_provider.ColorFromHSV(_mseBF3UserOptions.Keyboard_FireButton_Color + 180, 1, 1)
                    uintcolor = ((colorrvb.R * 65536 + colorrvb.G * 256 + colorrvb.B))
                    devicekb.SetKey(keyrazer, Color.FromRgb(uintcolor), False)
                    System.Threading.Thread.Sleep(speedRazerAnimation)
                End If

                ' The auto-spot, revive and turn macros come from their own objects. Each one must
                ' be non-null, or the pass stops here.
                If _mseBF3AutoSpotMacro.Autospot_Color_ON Then
                    keyrazer = mse_razer_core.getRazerKey(_mseBF3AutoSpotMacro.AutoSpot_Key)
                    colorrvb = mse_skin_provider.ColorFromHSV(_mseBF3AutoSpotMacro.Autospot_Color + 180, 1, 1)
                    uintcolor = ((colorrvb.R * 65536 + colorrvb.G * 256 + colorrvb.B))
                    devicekb.SetKey(keyrazer, Color.FromRgb(uintcolor), False)
                    System.Threading.Thread.Sleep(speedRazerAnimation)
                End If

                If _mseBF3ReviveMacro.Revive_Color_ON Then
                    keyrazer = mse_razer_core.getRazerKey(_mseBF3ReviveMacro.Revive_Key)
                    colorrvb = mse_skin_provider.ColorFromHSV(_mseBF3ReviveMacro.Revive_Color + 180, 1, 1)
                    uintcolor = ((colorrvb.R * 65536 + colorrvb.G * 256 + colorrvb.B))
                    devicekb.SetKey(keyrazer, Color.FromRgb(uintcolor), False)
                    System.Threading.Thread.Sleep(speedRazerAnimation)
                End If

                If _mseBF3TurnMacro.Turn_Color_ON Then
                    keyrazer = mse_razer_core.getRazerKey(_mseBF3TurnMacro.Turn_Key)
                    colorrvb = mse_skin_provider.ColorFromHSV(_mseBF3TurnMacro.Turn_Color + 180, 1, 1)
                    uintcolor = ((colorrvb.R * 65536 + colorrvb.G * 256 + colorrvb.B))
                    devicekb.SetKey(keyrazer, Color.FromRgb(uintcolor), False)
                    System.Threading.Thread.Sleep(speedRazerAnimation)
                End If

                ' The second grenade and knife bindings use the separate Grenade_Key2 and
                ' Knife_Key2 fields, each with its own flag.
                If _mseBF3KeyBinding.Grenade2_Color_ON Then
                    keyrazer = mse_razer_core.getRazerKey(_mseBF3KeyBinding.Grenade_Key2)
                    colorrvb = mse_skin_provider.ColorFromHSV(_mseBF3KeyBinding.Grenade_Color2 + 180, 1, 1)
                    uintcolor = ((colorrvb.R * 65536 + colorrvb.G * 256 + colorrvb.B))
                    devicekb.SetKey(keyrazer, Color.FromRgb(uintcolor), False)
                    System.Threading.Thread.Sleep(speedRazerAnimation)
                End If

                If _mseBF3KeyBinding.Knife2_Color_ON Then
                    keyrazer = mse_razer_core.getRazerKey(_mseBF3KeyBinding.Knife_Key2)
                    colorrvb = mse_skin_provider.ColorFromHSV(_mseBF3KeyBinding.Knife_Color2 + 180, 1, 1)
                    uintcolor = ((colorrvb.R * 65536 + colorrvb.G * 256 + colorrvb.B))
                    devicekb.SetKey(keyrazer, Color.FromRgb(uintcolor), False)
                    System.Threading.Thread.Sleep(speedRazerAnimation)
                End If

                If _mseBF3KeyBinding.Crouch_Color_ON Then
                    keyrazer = mse_razer_core.getRazerKey(_mseBF3KeyBinding.Crouch_Key)
                    colorrvb = mse_skin_provider.ColorFromHSV(_mseBF3KeyBinding.Crouch_Color + 180, 1, 1)
                    uintcolor = ((colorrvb.R * 65536 + colorrvb.G * 256 + colorrvb.B))
                    devicekb.SetKey(keyrazer, Color.FromRgb(uintcolor), False)
                    System.Threading.Thread.Sleep(speedRazerAnimation)
                End If

                If _mseBF3KeyBinding.Prone_Color_ON Then
                    keyrazer = mse_razer_core.getRazerKey(_mseBF3KeyBinding.Prone_Key)
                    colorrvb = mse_skin_provider.ColorFromHSV(_mseBF3KeyBinding.Prone_Color + 180, 1, 1)
                    uintcolor = ((colorrvb.R * 65536 + colorrvb.G * 256 + colorrvb.B))
                    devicekb.SetKey(keyrazer, Color.FromRgb(uintcolor), False)
                    System.Threading.Thread.Sleep(speedRazerAnimation)
                End If


                If _mseBF3KeyBinding.Reload_Color_ON Then
                    keyrazer = mse_razer_core.getRazerKey(_mseBF3KeyBinding.Reload_Key)
                    colorrvb = mse_skin_provider.ColorFromHSV(_mseBF3KeyBinding.Reload_Color + 180, 1, 1)
                    uintcolor = ((colorrvb.R * 65536 + colorrvb.G * 256 + colorrvb.B))
                    devicekb.SetKey(keyrazer, Color.FromRgb(uintcolor), False)
                    System.Threading.Thread.Sleep(speedRazerAnimation)
                End If


                If _mseBF3KeyBinding.FireMode_Color_ON Then
                    keyrazer = mse_razer_core.getRazerKey(_mseBF3KeyBinding.FireMode_Key)
                    colorrvb = mse_skin_provider.ColorFromHSV(_mseBF3KeyBinding.FireMode_Color + 180, 1, 1)
                    uintcolor = ((colorrvb.R * 65536 + colorrvb.G * 256 + colorrvb.B))
                    devicekb.SetKey(keyrazer, Color.FromRgb(uintcolor), False)
                    System.Threading.Thread.Sleep(speedRazerAnimation)
                End If


                If _mseBF3KeyBinding.GasMask_Color_ON Then
                    keyrazer = mse_razer_core.getRazerKey(_mseBF3KeyBinding.GasMask_Key)
                    colorrvb = mse_skin_provider.ColorFromHSV(_mseBF3KeyBinding.GasMask_Color + 180, 1, 1)
                    uintcolor = ((colorrvb.R * 65536 + colorrvb.G * 256 + colorrvb.B))
                    devicekb.SetKey(keyrazer, Color.FromRgb(uintcolor), False)
                    System.Threading.Thread.Sleep(speedRazerAnimation)
                End If

                If _mseBF3KeyBinding.EAction_Color_ON Then
                    keyrazer = mse_razer_core.getRazerKey(_mseBF3KeyBinding.EAction_Key)
                    colorrvb = mse_skin_provider.ColorFromHSV(_mseBF3KeyBinding.EAction_Color + 180, 1, 1)
                    uintcolor = ((colorrvb.R * 65536 + colorrvb.G * 256 + colorrvb.B))
                    devicekb.SetKey(keyrazer, Color.FromRgb(uintcolor), False)
                    System.Threading.Thread.Sleep(speedRazerAnimation)
                End If

                If _mseBF3KeyBinding.Scoreboard_Color_ON Then
                    keyrazer = mse_razer_core.getRazerKey(_mseBF3KeyBinding.ScoreBoard_Key)
                    colorrvb = mse_skin_provider.ColorFromHSV(_mseBF3KeyBinding.ScoreBoard_Color + 180, 1, 1)
                    uintcolor = ((colorrvb.R * 65536 + colorrvb.G * 256 + colorrvb.B))
                    devicekb.SetKey(keyrazer, Color.FromRgb(uintcolor), False)
                    System.Threading.Thread.Sleep(speedRazerAnimation)
                End If


                If _mseBF3KeyBinding.Menu_Color_ON Then
                    keyrazer = mse_razer_core.getRazerKey(_mseBF3KeyBinding.Menu_Key)
                    colorrvb = mse_skin_provider.ColorFromHSV(_mseBF3KeyBinding.Menu_Color + 180, 1, 1)
                    uintcolor = ((colorrvb.R * 65536 + colorrvb.G * 256 + colorrvb.B))
                    devicekb.SetKey(keyrazer, Color.FromRgb(uintcolor), False)
                    System.Threading.Thread.Sleep(speedRazerAnimation)
                End If

                If _mseBF3KeyBinding.MapZoom_Color_ON Then
                    keyrazer = mse_razer_core.getRazerKey(_mseBF3KeyBinding.MapZoom_Key)
                    colorrvb = mse_skin_provider.ColorFromHSV(_mseBF3KeyBinding.MapZoom_Color + 180, 1, 1)
                    uintcolor = ((colorrvb.R * 65536 + colorrvb.G * 256 + colorrvb.B))
                    devicekb.SetKey(keyrazer, Color.FromRgb(uintcolor), False)
                    System.Threading.Thread.Sleep(speedRazerAnimation)
                End If

                If _mseBF3KeyBinding.FullMap_Color_ON Then
                    keyrazer = mse_razer_core.getRazerKey(_mseBF3KeyBinding.FullMap_Key)
                    colorrvb = mse_skin_provider.ColorFromHSV(_mseBF3KeyBinding.FullMap_Color + 180, 1, 1)
                    uintcolor = ((colorrvb.R * 65536 + colorrvb.G * 256 + colorrvb.B))
                    devicekb.SetKey(keyrazer, Color.FromRgb(uintcolor), False)
                    System.Threading.Thread.Sleep(speedRazerAnimation)
                End If

                If _mseBF3KeyBinding.SteadyScope_Color_ON Then
                    keyrazer = mse_razer_core.getRazerKey(_mseBF3KeyBinding.SteadyScope_Key)
                    colorrvb = mse_skin_provider.ColorFromHSV(_mseBF3KeyBinding.SteadyScope_Color + 180, 1, 1)
                    uintcolor = ((colorrvb.R * 65536 + colorrvb.G * 256 + colorrvb.B))
                    devicekb.SetKey(keyrazer, Color.FromRgb(uintcolor), False)
                    System.Threading.Thread.Sleep(speedRazerAnimation)
                End If

                If _mseBF3KeyBinding.Jump_Color_ON Then
                    keyrazer = mse_razer_core.getRazerKey(_mseBF3KeyBinding.Jump_Key)
                    colorrvb = mse_skin_provider.ColorFromHSV(_mseBF3KeyBinding.Jump_Color + 180, 1, 1)
                    uintcolor = ((colorrvb.R * 65536 + colorrvb.G * 256 + colorrvb.B))
                    devicekb.SetKey(keyrazer, Color.FromRgb(uintcolor), False)
                    System.Threading.Thread.Sleep(speedRazerAnimation)
                End If

                ' The three debug bindings are painted last among the keyboard keys, so they win
                ' any key they share.
                If _mseBF3KeyBinding.Debug_Color_ON Then
                    keyrazer = mse_razer_core.getRazerKey(_mseBF3KeyBinding.Debug_Key)
                    colorrvb = mse_skin_provider.ColorFromHSV(_mseBF3KeyBinding.Debug_Color + 180, 1, 1)
                    uintcolor = ((colorrvb.R * 65536 + colorrvb.G * 256 + colorrvb.B))
                    devicekb.SetKey(keyrazer, Color.FromRgb(uintcolor), False)
                    System.Threading.Thread.Sleep(speedRazerAnimation)
                End If

                If _mseBF3KeyBinding.Debug_Modifier_Color_ON Then
                    keyrazer = mse_razer_core.getRazerKey(_mseBF3KeyBinding.Debug_Modifier_Key)
                    colorrvb = mse_skin_provider.ColorFromHSV(_mseBF3KeyBinding.Debug_Modifier_Color + 180, 1, 1)
                    uintcolor = ((colorrvb.R * 65536 + colorrvb.G * 256 + colorrvb.B))
                    devicekb.SetKey(keyrazer, Color.FromRgb(uintcolor), False)
                    System.Threading.Thread.Sleep(speedRazerAnimation)
                End If

                If _mseBF3KeyBinding.Debug_Close_Color_ON Then
                    keyrazer = mse_razer_core.getRazerKey(_mseBF3KeyBinding.Debug_Close_Key)
                    colorrvb = mse_skin_provider.ColorFromHSV(_mseBF3KeyBinding.Debug_Close_Color + 180, 1, 1)
                    uintcolor = ((colorrvb.R * 65536 + colorrvb.G * 256 + colorrvb.B))
                    devicekb.SetKey(keyrazer, Color.FromRgb(uintcolor), False)
                    System.Threading.Thread.Sleep(speedRazerAnimation)
                End If


                ' Drops the keyboard reference before the mouse and pad steps.
                devicekb = Nothing

                ' A Razer mouse is lit only after the keyboard pass, so its delay adds to the
                ' keyboard's delay.
                If _modeMouse = ModeDevice.Razer Then
                    InitLightForMouseRazer()
                End If

                ' When the mouse is Razer, InitLightForMouseRazer already calls the pad routine
                ' for a Razer pad. This branch therefore covers only a Razer pad without a Razer
                ' mouse, which keeps the pad from being set twice.
                If _modePad = ModeDevice.Razer And _modeMouse <> ModeDevice.Razer Then
                    LightRazerPadDisableLoadoutKey()
                End If

                ' Both helper objects are disposed once the keyboard pass and the mouse or pad
                ' hand-off are complete.
                mse_skin_provider.Dispose()
                mse_skin_provider = Nothing
                mse_razer_core.Dispose()
                mse_razer_core = Nothing

            End If

        Catch ex As Exception

        End Try


    End Sub


    ''' <summary>
    ''' Sets one Razer mouse LED to the base colour, then runs the pad routine when the pad is
    ''' Razer. When called from InitLightForRazer_Chroma it follows the keyboard pass, so its pause
    ''' adds to the keyboard's. It does nothing when Chroma is not initialized, and any exception is
    ''' discarded.
    ''' </summary>
    Private Sub InitLightForMouseRazer()
        Try

            If Chroma.Instance.Initialized Then
                Dim mse_razer_core As New mse_core_razer
                Dim mse_skin_provider As New Mse_LocalDB.mse_SkinProvider
                Dim colorrvb As System.Drawing.Color
                Dim uintcolor As UInteger
                Dim mouse As Corale.Colore.Core.IMouse
                mouse = Chroma.Instance.Mouse
                ' Clearing first turns off any LED other than the one set below.
                mouse.Clear()
                Dim led_razer As Corale.Colore.Razer.Mouse.Led
                ' Fixed value of the Colore Mouse.Led enum, lit in mse_light_color. Passing True
                ' clears the other LEDs as this one is set.
                led_razer = 2
                colorrvb = mse_skin_provider.ColorFromHSV(mse_light_color + 180, 1, 1)
                uintcolor = ((colorrvb.R * 65536 + colorrvb.G * 256 + colorrvb.B))
                mouse.SetLed(led_razer, Color.FromRgb(uintcolor), True)
                System.Threading.Thread.Sleep(speedRazerAnimation)

                mouse = Nothing

                ' In a setup with a Razer mouse, this is where the pad routine runs. The matching
                ' check in InitLightForRazer_Chroma skips the pad in that case.
                If _modePad = ModeDevice.Razer Then
                    LightRazerPadDisableLoadoutKey()

                End If

                mse_skin_provider.Dispose()
                mse_skin_provider = Nothing

                mse_razer_core.Dispose()
                mse_razer_core = Nothing


            End If


        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Flashes Logitech devices in the base colour when the keyboard is not a Logitech one. With a
    ''' Logitech keyboard nothing is sent, and the helper objects are only created and disposed. Any
    ''' exception is discarded.
    ''' </summary>
    Private Sub InitLightForMouseLogitech()
        Try


            ' The helper is created and disposed here, while the SDK calls go through the shared
            ' mse_core_Logitech members.
            Dim mse_logitech_core As New mse_core_helper
            Dim mse_skin_provider As New Mse_LocalDB.mse_SkinProvider
            Dim colorrvb As System.Drawing.Color


            If Not _modeKeyboard = ModeDevice.Logitech Then
                colorrvb = mse_skin_provider.ColorFromHSV(mse_light_color + 180, 1, 1)
                ' Targets monochrome, RGB and per-key RGB devices together, so the flash reaches
                ' every Logitech device class rather than just one.
                mse_core_Logitech.LogiLedSetTargetDevice(mse_core_Logitech.LOGI_DEVICETYPE_MONOCHROME_ORD Or mse_core_Logitech.LOGI_DEVICETYPE_RGB_ORD Or mse_core_Logitech.LOGI_DEVICETYPE_PERKEY_RGB_ORD)
                ' The Logitech SDK takes colour as percentages from 0 to 100, so each byte is
                ' scaled with integer division: 255 gives 100, 128 gives 12800 \ 255 = 50, and 0
                ' gives 0. The flash runs for _duration_flash_effects milliseconds and toggles
                ' every _interval_flash_effects milliseconds.
                mse_core_Logitech.LogiLedFlashLighting(colorrvb.R * 100 \ 255, colorrvb.G * 100 \ 255, colorrvb.B * 100 \ 255, _duration_flash_effects, _interval_flash_effects)
                System.Threading.Thread.Sleep(speedLogitechAnimation)
            End If


            mse_skin_provider.Dispose()
            mse_skin_provider = Nothing

            mse_logitech_core.Dispose()
            mse_logitech_core = Nothing


        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Lights the Logitech class key of the selected profile. On a per-key keyboard with a Logitech
    ''' mouse, it first paints everything in the loadout colour. Nothing is sent when the class
    ''' colour is off. It reads _selectedprofile, _selectedLoadout and _findkeyb, and any exception,
    ''' whether from a null one of these or from the SDK, is discarded.
    ''' </summary>
    Private Sub LightThreadEnableClassKey()
        Try
            Dim mse_logitech_core As New mse_core_helper
            Dim mse_skin_provider As New Mse_LocalDB.mse_SkinProvider


            ' Everything below, including the loadout fill for the mouse case, is skipped when the
            ' class colour is off.
            If _selectedprofile.Class_Color_ON = True Then
                Dim keylogitech As keyboardNames
                ' Converts the stored class key into the Logitech keyboardNames value used by the
                ' per-key call below.
                keylogitech = mse_logitech_core.getLogitechKey(_selectedprofile.Class_Key)

                Dim colorrvb_class As System.Drawing.Color
                ' Uses the same 360 offset as the Razer path for the selected class key, so both
                ' vendors derive the class colour from the same hue.
                colorrvb_class = mse_skin_provider.ColorFromHSV(_selectedprofile.Class_Color + 360, 1, 1)
                Dim colorrvb_loadout As System.Drawing.Color
                ' The loadout colour uses offset 180, the same offset as the loadout keys on the
                ' Razer path.
                colorrvb_loadout = mse_skin_provider.ColorFromHSV(_selectedLoadout.Loadout_Primary_Color + 180, 1, 1)

                ' Per-key keyboards can show the class colour on a single key. Other device types
                ' only get a whole-device colour.
                If _findkeyb.Logitech_DeviceType = LogitechDeviceType.PerKey Then
                    ' the color of pad and all keyboard except class key must be set after keybd then the class key

                    If _modeMouse = ModeDevice.Logitech Then

                        ' This whole-device write in the loadout colour comes before the class key
                        ' is written. With a red loadout and a blue class, everything ends red
                        ' except the class key, which ends blue.
                        mse_core_Logitech.LogiLedSetLighting(colorrvb_loadout.R * 100 \ 255, colorrvb_loadout.G * 100 \ 255, colorrvb_loadout.B * 100 \ 255)
                        System.Threading.Thread.Sleep(speedLogitechAnimation)
                        InitLightForLogitech_RGBxKey()
                    End If

                    ' Written last so the class key keeps its colour over the whole-device write
                    ' and the InitLightForLogitech_RGBxKey writes. This step runs for any per-key
                    ' keyboard, with or without a Logitech mouse.
                    mse_core_Logitech.LogiLedSetLightingForKeyWithKeyName(keylogitech, colorrvb_class.R * 100 \ 255, colorrvb_class.G * 100 \ 255, colorrvb_class.B * 100 \ 255)

                Else

                    ' Without per-key control, the whole device takes the class colour, scaled to
                    ' percent as in the flash call, and the loadout colour is not used.
                    mse_core_Logitech.LogiLedSetLighting(colorrvb_class.R * 100 \ 255, colorrvb_class.G * 100 \ 255, colorrvb_class.B * 100 \ 255)


                End If


            End If


            ' Both helpers are local to this call and are disposed only after the last lighting
            ' call.
            mse_skin_provider.Dispose()
            mse_skin_provider = Nothing

            mse_logitech_core.Dispose()
            mse_logitech_core = Nothing

        Catch ex As Exception

        End Try
    End Sub
End Class
