Imports System.Threading
Imports System.Drawing.Drawing2D
Imports System.Runtime.InteropServices
Imports Mse.Net.XInputWrapper

Imports DORMELIO.MseService
Imports Mse_LocalDB
Imports Corale.Colore
Imports Corale.Colore.Core
Imports Corale.Colore.Razer
Imports Corale.Colore.Razer.Keyboard
Imports Corale.Colore.Razer.Mouse
Imports Corale.Colore.Razer.Headset
Imports Corale.Colore.Razer.Keypad
Imports Corale.Colore.Razer.Mousepad

Partial Public Class mse_main_Live_CSGO
    Inherits System.Windows.Forms.Form
    Implements mse_interface_common_form
#Region "private declaration"
    ''' <summary>
    ''' Same idea for Razer, paid once per lit key in InitLightForRazer_Chroma, so a full keyboard
    ''' sweep blocks for this value times the number of enabled keys plus the logo.
    ''' </summary>
    Private speedRazerAnimation As Integer

#Region "declaration for keyboard and mouse LIVE"
    ''' <summary>
    ''' Each mode records which brand drives that device; the methods compare it with
    ''' ModeDevice.Razer or ModeDevice.Logitech to choose a lighting path and to decide whether
    ''' another method already lights that device.
    ''' </summary>
    Private _modeKeyboard As ModeDevice
    Private _modePad As ModeDevice
#End Region 'declaration for keyboard and mouse LIVE

#Region "variables for flash effect"
    ''' <summary>
    ''' Passed to LogiLedFlashLighting as the flash duration and interval, both in milliseconds.
    ''' </summary>
    Private _duration_flash_effects As Integer
    Private _interval_flash_effects As Integer
#End Region 'variables for flash effect

#Region "variable for selected profile and buttons"


    ''' <summary>
    ''' The loadout that was active before the latest change; LightLogitechDisableLoadoutKey returns
    ''' its key to the ordinary colour.
    ''' </summary>
    Private _oldLoadout As mseCSGOMacroDto
#End Region 'variable for selected profile and buttons

#End Region 'private declaration

#Region "Private led and functions"
    ''' <summary>
    ''' Paints the Razer keyboard from the profile, loadout and binding DTOs, then hands off to the
    ''' mouse and pad. Every enabled entry follows one pattern: map the stored key through
    ''' getRazerKey, turn the stored colour value into an HSV colour, pack it, write it, then sleep.
    ''' Keys are written in a fixed order, so when two functions share a physical key the later
    ''' block wins; a key bound to both Forward and Jump ends in the Jump colour.
    ''' </summary>
    Private Sub InitLightForRazer_Chroma()
        Try

            ' When the Chroma SDK is not initialized the whole body is skipped, so this method
            ' lights no keyboard, mouse or pad.
            If Corale.Colore.Core.Chroma.Instance.Initialized Then
                Dim MyRazerKey As New mse_core_razer
                Dim helper As New Mse_LocalDB.mse_SkinProvider
                Dim rgb As UInt32
                Dim myRazerColor As Corale.Colore.Core.Color
                Dim razerColor As System.Drawing.Color
                Dim keyb As Corale.Colore.Core.IKeyboard

                keyb = Corale.Colore.Core.Chroma.Instance.Keyboard
                ' Clearing first keeps keys whose function is switched off dark instead of holding
                ' colours from an earlier pass.
                keyb.Clear()

                Dim myKey As Corale.Colore.Razer.Keyboard.Key
                myKey = Corale.Colore.Razer.Keyboard.Key.Logo
                ' The logo always gets the base light colour with the same +180 offset as ordinary
                ' keys; its SetKey passes True as the clear flag, while every later write passes
                ' False so it adds to what is already lit.
                razerColor = helper.ColorFromHSV(mse_light_color + 180, 1, 1)
                ' Packs the channels as 0xRRGGBB for Color.FromRgb; for R=255, G=128, B=0 the sum
                ' is 16711680 + 32768 + 0 = 16744448, which is &HFF8000.
                rgb = razerColor.R * &H10000 + razerColor.G * &H100 + razerColor.B
                myRazerColor = Corale.Colore.Core.Color.FromRgb(rgb)
                keyb.SetKey(myKey, myRazerColor, True)
                ' Each write is followed by this pause, so keys light one after another; with
                ' speedRazerAnimation at 20 and 25 enabled keys the calling thread is blocked for
                ' about half a second.
                Thread.Sleep(speedRazerAnimation)

                'class key
                For Each profile In _mseCSGOProfiles
                    ' Each profile with its class colour on gets its class key in the ordinary
                    ' +180 colour; an empty profile collection just skips the loop.
                    If profile.Class_Color_ON Then
                        myKey = MyRazerKey.getRazerKey(profile.Class_Key)
                        razerColor = helper.ColorFromHSV(profile.Class_Color + 180, 1, 1)
                        rgb = razerColor.R * &H10000 + razerColor.G * &H100 + razerColor.B
                        myRazerColor = Corale.Colore.Core.Color.FromRgb(rgb)
                        keyb.SetKey(myKey, myRazerColor, False)
                        Thread.Sleep(speedRazerAnimation)
                    End If
                Next
                ' Must stay after the loop: the selected profile's class key was already written
                ' there in its ordinary colour and is overwritten here with the highlight. Its
                ' stored colour goes in with +360 instead of +180, so a stored 30 reaches
                ' ColorFromHSV as 390 here and as 210 in the loop. If _selectedprofile is Nothing,
                ' the exception ends the method with only the keys so far lit.
                If _selectedprofile.Class_Color_ON Then
                    myKey = MyRazerKey.getRazerKey(_selectedprofile.Class_Key)
                    razerColor = helper.ColorFromHSV(_selectedprofile.Class_Color + 360, 1, 1)
                    rgb = razerColor.R * &H10000 + razerColor.G * &H100 + razerColor.B
                    myRazerColor = Corale.Colore.Core.Color.FromRgb(rgb)
                    keyb.SetKey(myKey, myRazerColor, False)
                    Thread.Sleep(speedRazerAnimation)
                End If

                'loadout
                For Each loadout In _loadoutmacros
                    ' All loadout keys get their ordinary colour; unlike the class key, no loadout
                    ' is highlighted on the Razer keyboard by this method.
                    If loadout.Loadout_Primary_Color_ON Then
                        myKey = MyRazerKey.getRazerKey(loadout.Loadout_Key)
                        razerColor = helper.ColorFromHSV(loadout.Loadout_Primary_Color + 180, 1, 1)
                        rgb = razerColor.R * &H10000 + razerColor.G * &H100 + razerColor.B
                        myRazerColor = Corale.Colore.Core.Color.FromRgb(rgb)
                        keyb.SetKey(myKey, myRazerColor, False)
                        Thread.Sleep(speedRazerAnimation)
                    End If
                Next

                'forward key
                If _mseCSGOKeyBinding.Foward_Color_ON Then
                    ' From here on, each function in _mseCSGOKeyBinding, _mseCSGOUserOptions,
                    ' _mseCSGOBunnyHop and _mseCSGOTurnMacro is lit only when its Color_ON flag is
                    ' set; a function with the flag off leaves its key as the Clear call left it,
                    ' unless another function sharing that key lights it.
                    myKey = MyRazerKey.getRazerKey(_mseCSGOKeyBinding.Foward_Key)
                    razerColor = helper.ColorFromHSV(_mseCSGOKeyBinding.Foward_Color + 180, 1, 1)
                    rgb = razerColor.R * &H10000 + razerColor.G * &H100 + razerColor.B
                    myRazerColor = Corale.Colore.Core.Color.FromRgb(rgb)
                    keyb.SetKey(myKey, myRazerColor, False)
                    Thread.Sleep(speedRazerAnimation)
                End If
                'backward key
                If _mseCSGOKeyBinding.Backward_Color_ON Then
                    myKey = MyRazerKey.getRazerKey(_mseCSGOKeyBinding.Backward_Key)
                    razerColor = helper.ColorFromHSV(_mseCSGOKeyBinding.Backward_Color + 180, 1, 1)
                    rgb = razerColor.R * &H10000 + razerColor.G * &H100 + razerColor.B
                    myRazerColor = Corale.Colore.Core.Color.FromRgb(rgb)
                    keyb.SetKey(myKey, myRazerColor, False)
                    Thread.Sleep(speedRazerAnimation)
                End If
                'strafe left key
                If _mseCSGOKeyBinding.StrafeLeft_Color_ON Then
                    myKey = MyRazerKey.getRazerKey(_mseCSGOKeyBinding.StrafeLeft_Key)
                    razerColor = helper.ColorFromHSV(_mseCSGOKeyBinding.StrafeLeft_Color + 180, 1, 1)
                    rgb = razerColor.R * &H10000 + razerColor.G * &H100 + razerColor.B
                    myRazerColor = Corale.Colore.Core.Color.FromRgb(rgb)
                    keyb.SetKey(myKey, myRazerColor, False)
                    Thread.Sleep(speedRazerAnimation)
                End If
                'strafe right key
                If _mseCSGOKeyBinding.StrafeRight_Color_ON Then
                    myKey = MyRazerKey.getRazerKey(_mseCSGOKeyBinding.StrafeRight_Key)
                    razerColor = helper.ColorFromHSV(_mseCSGOKeyBinding.StrafeRight_Color + 180, 1, 1)
                    rgb = razerColor.R * &H10000 + razerColor.G * &H100 + razerColor.B
                    myRazerColor = Corale.Colore.Core.Color.FromRgb(rgb)
                    keyb.SetKey(myKey, myRazerColor, False)
                    Thread.Sleep(speedRazerAnimation)
                End If
                'primary key
                If _mseCSGOKeyBinding.Primary_Color_ON Then
                    ' The primary weapon key is the only binding that adds 360 rather than 180,
                    ' the same offset used for the selected class key.
                    myKey = MyRazerKey.getRazerKey(_mseCSGOKeyBinding.Primary_Key)
                    razerColor = helper.ColorFromHSV(_mseCSGOKeyBinding.Primary_Color + 360, 1, 1)
                    rgb = razerColor.R * &H10000 + razerColor.G * &H100 + razerColor.B
                    myRazerColor = Corale.Colore.Core.Color.FromRgb(rgb)
                    keyb.SetKey(myKey, myRazerColor, False)
                    Thread.Sleep(speedRazerAnimation)
                End If
                'secondary key
                If _mseCSGOKeyBinding.Secondary_Color_ON Then
                    myKey = MyRazerKey.getRazerKey(_mseCSGOKeyBinding.Secondary_Key)
                    razerColor = helper.ColorFromHSV(_mseCSGOKeyBinding.Secondary_Color + 180, 1, 1)
                    rgb = razerColor.R * &H10000 + razerColor.G * &H100 + razerColor.B
                    myRazerColor = Corale.Colore.Core.Color.FromRgb(rgb)
                    keyb.SetKey(myKey, myRazerColor, False)
                    Thread.Sleep(speedRazerAnimation)
                End If
                'Gadget One key
                If _mseCSGOKeyBinding.GadgetOne_Color_ON Then
                    myKey = MyRazerKey.getRazerKey(_mseCSGOKeyBinding.GadgetOne_Key)
                    razerColor = helper.ColorFromHSV(_mseCSGOKeyBinding.GadgetOne_Color + 180, 1, 1)
                    rgb = razerColor.R * &H10000 + razerColor.G * &H100 + razerColor.B
                    myRazerColor = Corale.Colore.Core.Color.FromRgb(rgb)
                    keyb.SetKey(myKey, myRazerColor, False)
                    Thread.Sleep(speedRazerAnimation)
                End If
                'Gadget Two key
                If _mseCSGOKeyBinding.GadgetTwo_Color_ON Then
                    myKey = MyRazerKey.getRazerKey(_mseCSGOKeyBinding.GadgetTwo_Key)
                    razerColor = helper.ColorFromHSV(_mseCSGOKeyBinding.GadgetTwo_Color + 180, 1, 1)
                    rgb = razerColor.R * &H10000 + razerColor.G * &H100 + razerColor.B
                    myRazerColor = Corale.Colore.Core.Color.FromRgb(rgb)
                    keyb.SetKey(myKey, myRazerColor, False)
                    Thread.Sleep(speedRazerAnimation)
                End If
                'Grenade key
                If _mseCSGOKeyBinding.Grenade_Color_ON Then
                    myKey = MyRazerKey.getRazerKey(_mseCSGOKeyBinding.Grenade_Key)
                    razerColor = helper.ColorFromHSV(_mseCSGOKeyBinding.Grenade_Color + 180, 1, 1)
                    rgb = razerColor.R * &H10000 + razerColor.G * &H100 + razerColor.B
                    myRazerColor = Corale.Colore.Core.Color.FromRgb(rgb)
                    keyb.SetKey(myKey, myRazerColor, False)
                    Thread.Sleep(speedRazerAnimation)
                End If
                'Knife key
                If _mseCSGOKeyBinding.Knife_Color_ON Then
                    myKey = MyRazerKey.getRazerKey(_mseCSGOKeyBinding.Knife_Key)
                    razerColor = helper.ColorFromHSV(_mseCSGOKeyBinding.Knife_Color + 180, 1, 1)
                    rgb = razerColor.R * &H10000 + razerColor.G * &H100 + razerColor.B
                    myRazerColor = Corale.Colore.Core.Color.FromRgb(rgb)
                    keyb.SetKey(myKey, myRazerColor, False)
                    Thread.Sleep(speedRazerAnimation)
                End If
                'macro aim key 
                If _mseCSGOUserOptions.Macro_Aim_Color_ON Then
                    ' The macro keys come from the user options DTO, not the key binding one, so
                    ' every DTO field read in this method must be loaded before it runs; a Nothing
                    ' in any of them stops the sweep at that block.
                    myKey = MyRazerKey.getRazerKey(_mseCSGOUserOptions.Macro_Aim_Key)
                    razerColor = helper.ColorFromHSV(_mseCSGOUserOptions.Macro_Aim_Color + 180, 1, 1)
                    rgb = razerColor.R * &H10000 + razerColor.G * &H100 + razerColor.B
                    myRazerColor = Corale.Colore.Core.Color.FromRgb(rgb)
                    keyb.SetKey(myKey, myRazerColor, False)
                    Thread.Sleep(speedRazerAnimation)
                End If
                'macro autoburst1 key 
                If _mseCSGOUserOptions.Macro_Autoburst1_Color_ON Then
                    myKey = MyRazerKey.getRazerKey(_mseCSGOUserOptions.Macro_Autoburst1_Key)
                    razerColor = helper.ColorFromHSV(_mseCSGOUserOptions.Macro_Autoburst1_Color + 180, 1, 1)
                    rgb = razerColor.R * &H10000 + razerColor.G * &H100 + razerColor.B
                    myRazerColor = Corale.Colore.Core.Color.FromRgb(rgb)
                    keyb.SetKey(myKey, myRazerColor, False)
                    Thread.Sleep(speedRazerAnimation)
                End If
                'macro autoburst2 key 
                If _mseCSGOUserOptions.Macro_Autoburst2_Color_ON Then
                    myKey = MyRazerKey.getRazerKey(_mseCSGOUserOptions.Macro_Autoburst2_Key)
                    razerColor = helper.ColorFromHSV(_mseCSGOUserOptions.Macro_Autoburst2_Color + 180, 1, 1)
                    rgb = razerColor.R * &H10000 + razerColor.G * &H100 + razerColor.B
                    myRazerColor = Corale.Colore.Core.Color.FromRgb(rgb)
                    keyb.SetKey(myKey, myRazerColor, False)
                    Thread.Sleep(speedRazerAnimation)
                End If
                'macro Expert key 
                If _mseCSGOUserOptions.Macro_Expert_Color_ON Then
                    myKey = MyRazerKey.getRazerKey(_mseCSGOUserOptions.Macro_Expert_Key)
                    razerColor = helper.ColorFromHSV(_mseCSGOUserOptions.Macro_Expert_Color + 180, 1, 1)
                    rgb = razerColor.R * &H10000 + razerColor.G * &H100 + razerColor.B
                    myRazerColor = Corale.Colore.Core.Color.FromRgb(rgb)
                    keyb.SetKey(myKey, myRazerColor, False)
                    Thread.Sleep(speedRazerAnimation)
                End If
                'macro Normal key 
                If _mseCSGOUserOptions.Macro_Normal_Color_ON Then
                    myKey = MyRazerKey.getRazerKey(_mseCSGOUserOptions.Macro_Normal_Key)
                    razerColor = helper.ColorFromHSV(_mseCSGOUserOptions.Macro_Normal_Color + 180, 1, 1)
                    rgb = razerColor.R * &H10000 + razerColor.G * &H100 + razerColor.B
                    myRazerColor = Corale.Colore.Core.Color.FromRgb(rgb)
                    keyb.SetKey(myKey, myRazerColor, False)
                    Thread.Sleep(speedRazerAnimation)
                End If
                'macro NormalBurst key 
                If _mseCSGOUserOptions.Macro_NormalBurst_Color_ON Then
                    myKey = MyRazerKey.getRazerKey(_mseCSGOUserOptions.Macro_NormalBurst_Key)
                    razerColor = helper.ColorFromHSV(_mseCSGOUserOptions.Macro_NormalBurst_Color + 180, 1, 1)
                    rgb = razerColor.R * &H10000 + razerColor.G * &H100 + razerColor.B
                    myRazerColor = Corale.Colore.Core.Color.FromRgb(rgb)
                    keyb.SetKey(myKey, myRazerColor, False)
                    Thread.Sleep(speedRazerAnimation)
                End If
                'macro Onekeystart key 
                If _mseCSGOUserOptions.Macro_OneKeyStart_Color_ON Then
                    myKey = MyRazerKey.getRazerKey(_mseCSGOUserOptions.Macro_OneKeyStart_Key)
                    razerColor = helper.ColorFromHSV(_mseCSGOUserOptions.Macro_OneKeyStart_Color + 180, 1, 1)
                    rgb = razerColor.R * &H10000 + razerColor.G * &H100 + razerColor.B
                    myRazerColor = Corale.Colore.Core.Color.FromRgb(rgb)
                    keyb.SetKey(myKey, myRazerColor, False)
                    Thread.Sleep(speedRazerAnimation)
                End If
                'keyboard fire button
                If _mseCSGOUserOptions.Keyboard_FireButton_Color_ON Then
                    myKey = MyRazerKey.getRazerKey(_mseCSGOUserOptions.Keyboard_FireButton_Key)
                    razerColor = helper.ColorFromHSV(_mseCSGOUserOptions.Keyboard_FireButton_Color + 180, 1, 1)
                    rgb = razerColor.R * &H10000 + razerColor.G * &H100 + razerColor.B
                    myRazerColor = Corale.Colore.Core.Color.FromRgb(rgb)
                    keyb.SetKey(myKey, myRazerColor, False)
                    Thread.Sleep(speedRazerAnimation)
                End If
                'bunny hop key
                If _mseCSGOBunnyHop.BunnyHop_Color_ON Then
                    ' Bunny hop and the turn macro each live in their own DTO with a single key,
                    ' colour and flag.
                    myKey = MyRazerKey.getRazerKey(_mseCSGOBunnyHop.BunnyHop_Key)
                    razerColor = helper.ColorFromHSV(_mseCSGOBunnyHop.BunnyHop_Color + 180, 1, 1)
                    rgb = razerColor.R * &H10000 + razerColor.G * &H100 + razerColor.B
                    myRazerColor = Corale.Colore.Core.Color.FromRgb(rgb)
                    keyb.SetKey(myKey, myRazerColor, False)
                    Thread.Sleep(speedRazerAnimation)
                End If
                'turn macro key
                If _mseCSGOTurnMacro.Turn_Color_ON Then
                    myKey = MyRazerKey.getRazerKey(_mseCSGOTurnMacro.Turn_Key)
                    razerColor = helper.ColorFromHSV(_mseCSGOTurnMacro.Turn_Color + 180, 1, 1)
                    rgb = razerColor.R * &H10000 + razerColor.G * &H100 + razerColor.B
                    myRazerColor = Corale.Colore.Core.Color.FromRgb(rgb)
                    keyb.SetKey(myKey, myRazerColor, False)
                    Thread.Sleep(speedRazerAnimation)
                End If
                'crouch key
                If _mseCSGOKeyBinding.Crouch_Color_ON Then
                    myKey = MyRazerKey.getRazerKey(_mseCSGOKeyBinding.Crouch_Key)
                    razerColor = helper.ColorFromHSV(_mseCSGOKeyBinding.Crouch_Color + 180, 1, 1)
                    rgb = razerColor.R * &H10000 + razerColor.G * &H100 + razerColor.B
                    myRazerColor = Corale.Colore.Core.Color.FromRgb(rgb)
                    keyb.SetKey(myKey, myRazerColor, False)
                    Thread.Sleep(speedRazerAnimation)
                End If
                'reload key
                If _mseCSGOKeyBinding.Reload_Color_ON Then
                    myKey = MyRazerKey.getRazerKey(_mseCSGOKeyBinding.Reload_Key)
                    razerColor = helper.ColorFromHSV(_mseCSGOKeyBinding.Reload_Color + 180, 1, 1)
                    rgb = razerColor.R * &H10000 + razerColor.G * &H100 + razerColor.B
                    myRazerColor = Corale.Colore.Core.Color.FromRgb(rgb)
                    keyb.SetKey(myKey, myRazerColor, False)
                    Thread.Sleep(speedRazerAnimation)
                End If
                'eaction key
                If _mseCSGOKeyBinding.EAction_Color_ON Then
                    myKey = MyRazerKey.getRazerKey(_mseCSGOKeyBinding.EAction_Key)
                    razerColor = helper.ColorFromHSV(_mseCSGOKeyBinding.EAction_Color + 180, 1, 1)
                    rgb = razerColor.R * &H10000 + razerColor.G * &H100 + razerColor.B
                    myRazerColor = Corale.Colore.Core.Color.FromRgb(rgb)
                    keyb.SetKey(myKey, myRazerColor, False)
                    Thread.Sleep(speedRazerAnimation)
                End If
                'Scoreboard key
                If _mseCSGOKeyBinding.Scoreboard_Color_ON Then
                    ' Visual Basic names are case-insensitive, so ScoreBoard_Key here and the
                    ' Scoreboard_Color_ON flag above are read from the same DTO members whatever
                    ' their casing.
                    myKey = MyRazerKey.getRazerKey(_mseCSGOKeyBinding.ScoreBoard_Key)
                    razerColor = helper.ColorFromHSV(_mseCSGOKeyBinding.ScoreBoard_Color + 180, 1, 1)
                    rgb = razerColor.R * &H10000 + razerColor.G * &H100 + razerColor.B
                    myRazerColor = Corale.Colore.Core.Color.FromRgb(rgb)
                    keyb.SetKey(myKey, myRazerColor, False)
                    Thread.Sleep(speedRazerAnimation)
                End If
                'Menu key
                If _mseCSGOKeyBinding.Menu_Color_ON Then
                    myKey = MyRazerKey.getRazerKey(_mseCSGOKeyBinding.Menu_Key)
                    razerColor = helper.ColorFromHSV(_mseCSGOKeyBinding.Menu_Color + 180, 1, 1)
                    rgb = razerColor.R * &H10000 + razerColor.G * &H100 + razerColor.B
                    myRazerColor = Corale.Colore.Core.Color.FromRgb(rgb)
                    keyb.SetKey(myKey, myRazerColor, False)
                    Thread.Sleep(speedRazerAnimation)
                End If
                'Switch key
                If _mseCSGOKeyBinding.Switch_Color_ON Then
                    myKey = MyRazerKey.getRazerKey(_mseCSGOKeyBinding.Switch_Key)
                    razerColor = helper.ColorFromHSV(_mseCSGOKeyBinding.Switch_Color + 180, 1, 1)
                    rgb = razerColor.R * &H10000 + razerColor.G * &H100 + razerColor.B
                    myRazerColor = Corale.Colore.Core.Color.FromRgb(rgb)
                    keyb.SetKey(myKey, myRazerColor, False)
                    Thread.Sleep(speedRazerAnimation)
                End If
                'walk key
                If _mseCSGOKeyBinding.Walk_Color_ON Then
                    myKey = MyRazerKey.getRazerKey(_mseCSGOKeyBinding.Walk_Key)
                    razerColor = helper.ColorFromHSV(_mseCSGOKeyBinding.Walk_Color + 180, 1, 1)
                    rgb = razerColor.R * &H10000 + razerColor.G * &H100 + razerColor.B
                    myRazerColor = Corale.Colore.Core.Color.FromRgb(rgb)
                    keyb.SetKey(myKey, myRazerColor, False)
                    Thread.Sleep(speedRazerAnimation)
                End If
                'Jump key
                If _mseCSGOKeyBinding.Jump_Color_ON Then
                    myKey = MyRazerKey.getRazerKey(_mseCSGOKeyBinding.Jump_Key)
                    razerColor = helper.ColorFromHSV(_mseCSGOKeyBinding.Jump_Color + 180, 1, 1)
                    rgb = razerColor.R * &H10000 + razerColor.G * &H100 + razerColor.B
                    myRazerColor = Corale.Colore.Core.Color.FromRgb(rgb)
                    keyb.SetKey(myKey, myRazerColor, False)
                    Thread.Sleep(speedRazerAnimation)
                End If
                'Debug key
                If _mseCSGOKeyBinding.Debug_Color_ON Then
                    ' The three debug bindings are lit like the rest; the modifier and close keys
                    ' each carry their own colour and flag rather than sharing the debug key's.
                    myKey = MyRazerKey.getRazerKey(_mseCSGOKeyBinding.Debug_Key)
                    razerColor = helper.ColorFromHSV(_mseCSGOKeyBinding.Debug_Color + 180, 1, 1)
                    rgb = razerColor.R * &H10000 + razerColor.G * &H100 + razerColor.B
                    myRazerColor = Corale.Colore.Core.Color.FromRgb(rgb)
                    keyb.SetKey(myKey, myRazerColor, False)
                    Thread.Sleep(speedRazerAnimation)
                End If
                'Debug_Modifier key
                If _mseCSGOKeyBinding.Debug_Modifier_Color_ON Then
                    myKey = MyRazerKey.getRazerKey(_mseCSGOKeyBinding.Debug_Modifier_Key)
                    razerColor = helper.ColorFromHSV(_mseCSGOKeyBinding.Debug_Modifier_Color + 180, 1, 1)
                    rgb = razerColor.R * &H10000 + razerColor.G * &H100 + razerColor.B
                    myRazerColor = Corale.Colore.Core.Color.FromRgb(rgb)
                    keyb.SetKey(myKey, myRazerColor, False)
                    Thread.Sleep(speedRazerAnimation)
                End If
                'Debug close key
                If _mseCSGOKeyBinding.Debug_Close_Color_ON Then
                    myKey = MyRazerKey.getRazerKey(_mseCSGOKeyBinding.Debug_Close_Key)
                    razerColor = helper.ColorFromHSV(_mseCSGOKeyBinding.Debug_Close_Color + 180, 1, 1)
                    rgb = razerColor.R * &H10000 + razerColor.G * &H100 + razerColor.B
                    myRazerColor = Corale.Colore.Core.Color.FromRgb(rgb)
                    keyb.SetKey(myKey, myRazerColor, False)
                    Thread.Sleep(speedRazerAnimation)
                End If
                ' Only the local reference is dropped; the mouse step fetches its own device
                ' object from Chroma.Instance.
                keyb = Nothing
                'manage mouse
                If _modeMouse = ModeDevice.Razer Then
                    ' Runs only after the whole keyboard sweep, so the mouse logo lights once
                    ' every key above has been written.
                    InitLightForMouseRazer()
                End If
                'manage pad
                If _modePad = ModeDevice.Razer And Not _modeMouse = ModeDevice.Razer Then
                    ' The pad is lit exactly once: with a Razer mouse, InitLightForMouseRazer
                    ' lights the pad itself, and this branch handles a Razer pad only when the
                    ' mouse is not Razer.
                    LightRazerPadDisableLoadoutKey()
                End If

                ' Reached only when no step above threw; an exception goes straight to the empty
                ' Catch and skips these lines.
                helper.Dispose()
                helper = Nothing
                MyRazerKey.Dispose()
                MyRazerKey = Nothing
            End If
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Clears the Razer mouse and lights only its logo in the base colour, then lights the Razer
    ''' pad when the pad is Razer too. InitLightForRazer_Chroma calls it when the mouse is Razer and
    ''' leaves the pad to it in that case.
    ''' </summary>
    Private Sub InitLightForMouseRazer()
        Try
            If Corale.Colore.Core.Chroma.Instance.Initialized Then
                Dim MyRazerKey As New mse_core_razer
                Dim helper As New Mse_LocalDB.mse_SkinProvider
                Dim mouse As Corale.Colore.Core.IMouse
                Dim razerColor As System.Drawing.Color
                Dim myRazerColor As Corale.Colore.Core.Color
                Dim rgb As UInt32
                mouse = Corale.Colore.Core.Chroma.Instance.Mouse
                mouse.Clear()

                Dim myLed As Corale.Colore.Razer.Mouse.Led
                myLed = Corale.Colore.Razer.Mouse.Led.Logo
                ' Same +180 offset and 0xRRGGBB packing as the keyboard logo, so mouse and
                ' keyboard logos show the same colour for one mse_light_color value; True is again
                ' the clear flag.
                razerColor = helper.ColorFromHSV(mse_light_color + 180, 1, 1)
                rgb = razerColor.R * &H10000 + razerColor.G * &H100 + razerColor.B
                myRazerColor = Corale.Colore.Core.Color.FromRgb(rgb)
                mouse.SetLed(myLed, myRazerColor, True)
                Thread.Sleep(speedRazerAnimation)

                mouse = Nothing

                'manage pad
                If _modePad = ModeDevice.Razer Then
                    ' Checks only the pad's mode; the caller's mouse check is what keeps the pad
                    ' from being lit twice.
                    LightRazerPadDisableLoadoutKey()
                End If
                helper.Dispose()
                helper = Nothing
                MyRazerKey.Dispose()
                MyRazerKey = Nothing
            End If
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Flashes the Logitech devices reached by target value 3 in the base light colour, using the
    ''' stored flash duration and interval, and only when the keyboard is not Logitech.
    ''' </summary>
    Private Sub InitLightForMouseLogitech()
        Try
            Dim helper As New mse_core_helper
            Dim skinprovider As New Mse_LocalDB.mse_SkinProvider
            'manage mouse
            If Not _modeKeyboard = ModeDevice.Logitech Then
                ' With a Logitech keyboard nothing happens here; mouse lighting then comes from
                ' the _modeMouse checks inside the Logitech keyboard methods below.
                Dim rgb As System.Drawing.Color
                rgb = skinprovider.ColorFromHSV(mse_light_color + 180, 1, 1)
                ' The Logitech SDK keeps the target device set here for every later call until
                ' another LogiLedSetTargetDevice, so order matters for the methods that set none.
                Call mse_core_Logitech.LogiLedSetTargetDevice(3)
                ' The Logitech SDK takes 0 to 100 percentages, so each 0 to 255 channel is scaled
                ' with integer division: 255 gives 100, 128 gives 12800 \ 255 = 50, and anything
                ' below 3 gives 0.
                Call mse_core_Logitech.LogiLedFlashLighting(rgb.R * 100 \ 255, rgb.G * 100 \ 255, rgb.B * 100 \ 255, _duration_flash_effects, _interval_flash_effects)
                Thread.Sleep(speedLogitechAnimation)
            End If
            skinprovider.Dispose()
            skinprovider = Nothing
            helper.Dispose()
            helper = Nothing
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Highlights the selected profile's class key on Logitech hardware and does nothing when its
    ''' class colour is off. With device type 4 only that key is written by name; with any other
    ''' type the whole target is filled with the highlight colour rather than one key.
    ''' </summary>
    Private Sub LightThreadEnableClassKey()
        Try
            Dim helper As New mse_core_helper
            Dim skinprovider As New Mse_LocalDB.mse_SkinProvider
            Dim findkey As keyboardNames
            'select profile
            If _selectedprofile.Class_Color_ON Then
                ' No LogiLedSetTargetDevice call is made in this method, so every write goes to
                ' whatever target the last Logitech call left set, for example 4 after either
                ' loadout method's named-key branch.
                findkey = helper.getLogitechKey(_selectedprofile.Class_Key)
                Dim rgb, rgbLoadout As System.Drawing.Color
                rgb = skinprovider.ColorFromHSV(_selectedprofile.Class_Color + 360, 1, 1)
                ' The selected loadout's ordinary colour is computed before the device check, so
                ' _selectedLoadout must be set whenever the class colour is on, even on keyboards
                ' that never use it.
                rgbLoadout = skinprovider.ColorFromHSV(_selectedLoadout.Loadout_Primary_Color + 180, 1, 1)
                If _findkeyb.Logitech_DeviceType = 4 Then
                    ' With a Logitech mouse the whole target is first filled with the current
                    ' loadout's ordinary colour, then InitLightForLogitech_RGBxKey runs; the class
                    ' key is written after both, so it ends in the highlight colour whatever those
                    ' calls leave on it.
                    If _modeMouse = ModeDevice.Logitech Then
                        Call mse_core_Logitech.LogiLedSetLighting(rgbLoadout.R * 100 \ 255, rgbLoadout.G * 100 \ 255, rgbLoadout.B * 100 \ 255)
                        Thread.Sleep(speedLogitechAnimation)
                        InitLightForLogitech_RGBxKey()
                    End If
                    Call mse_core_Logitech.LogiLedSetLightingForKeyWithKeyName(findkey, rgb.R * 100 \ 255, rgb.G * 100 \ 255, rgb.B * 100 \ 255)
                Else
                    ' Whole-device path: the class highlight colour replaces the colour of
                    ' everything the current target reaches.
                    Call mse_core_Logitech.LogiLedSetLighting(rgb.R * 100 \ 255, rgb.G * 100 \ 255, rgb.B * 100 \ 255)
                End If
            End If
            skinprovider.Dispose()
            skinprovider = Nothing
            helper.Dispose()
            helper = Nothing
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Highlights the selected loadout's key with the +360 offset and does nothing when its primary
    ''' colour is off. Unlike the class method it sets the target before each write, 3 for
    ''' whole-device fills and 4 for the named key, so its result does not rest on an earlier call's
    ''' target.
    ''' </summary>
    Private Sub LightLogitechEnableLoadoutKey()
        Try
            Dim helper As New mse_core_helper
            Dim skinprovider As New Mse_LocalDB.mse_SkinProvider
            Dim findkey As keyboardNames
            'select Loadout

            If _selectedLoadout.Loadout_Primary_Color_ON Then
                findkey = helper.getLogitechKey(_selectedLoadout.Loadout_Key)
                Dim rgb As System.Drawing.Color
                ' A stored value of 45 is passed here as 405, while LightLogitechDisableLoadoutKey
                ' passes 225 for the same loadout; that offset is what tells the highlighted key
                ' apart from its resting colour.
                rgb = skinprovider.ColorFromHSV(_selectedLoadout.Loadout_Primary_Color + 360, 1, 1)

                If _findkeyb.Logitech_DeviceType = 4 Then
                    ' With a Logitech mouse and a per-key keyboard the target-3 fill carries the
                    ' highlight colour, and target 4 is set afterwards so the named-key call
                    ' follows it.
                    If _modeMouse = ModeDevice.Logitech Then
                        Call mse_core_Logitech.LogiLedSetTargetDevice(3)
                        Call mse_core_Logitech.LogiLedSetLighting(rgb.R * 100 \ 255, rgb.G * 100 \ 255, rgb.B * 100 \ 255)
                    End If

                    Call mse_core_Logitech.LogiLedSetTargetDevice(4)
                    Call mse_core_Logitech.LogiLedSetLightingForKeyWithKeyName(findkey, rgb.R * 100 \ 255, rgb.G * 100 \ 255, rgb.B * 100 \ 255)
                Else
                    ' On other keyboard types there is no named-key step: everything reached by
                    ' target 3 takes the highlight.
                    Call mse_core_Logitech.LogiLedSetTargetDevice(3)
                    Call mse_core_Logitech.LogiLedSetLighting(rgb.R * 100 \ 255, rgb.G * 100 \ 255, rgb.B * 100 \ 255)
                End If

            End If

            skinprovider.Dispose()
            skinprovider = Nothing
            helper.Dispose()
            helper = Nothing
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Returns the previous loadout's key to its ordinary +180 colour through the same device
    ''' branches as LightLogitechEnableLoadoutKey. Running it for _oldLoadout before enabling
    ''' _selectedLoadout leaves only the new key highlighted; if both loadouts use the same key,
    ''' whichever call runs last decides its colour. _oldLoadout must be set, or the exception ends
    ''' the method with nothing changed.
    ''' </summary>
    Private Sub LightLogitechDisableLoadoutKey()
        Try
            Dim helper As New mse_core_helper
            Dim skinprovider As New Mse_LocalDB.mse_SkinProvider
            Dim findkey As keyboardNames
            'select Loadout

            If _oldLoadout.Loadout_Primary_Color_ON Then
                findkey = helper.getLogitechKey(_oldLoadout.Loadout_Key)
                Dim rgb As System.Drawing.Color
                rgb = skinprovider.ColorFromHSV(_oldLoadout.Loadout_Primary_Color + 180, 1, 1)

                If _findkeyb.Logitech_DeviceType = 4 Then
                    ' Differs from the enable method: after the whole-target fill it pauses and
                    ' calls InitLightForLogitech_RGBxKey before the named key is written, so the
                    ' reset key is written last.
                    If _modeMouse = ModeDevice.Logitech Then
                        Call mse_core_Logitech.LogiLedSetTargetDevice(3)
                        Call mse_core_Logitech.LogiLedSetLighting(rgb.R * 100 \ 255, rgb.G * 100 \ 255, rgb.B * 100 \ 255)
                        Thread.Sleep(speedLogitechAnimation)
                        InitLightForLogitech_RGBxKey()
                    End If
                    ' Target 4 is set again because the fill above left target 3 in place, and the
                    ' named-key call follows whichever target was set last.
                    Call mse_core_Logitech.LogiLedSetTargetDevice(4)
                    Call mse_core_Logitech.LogiLedSetLightingForKeyWithKeyName(findkey, rgb.R * 100 \ 255, rgb.G * 100 \ 255, rgb.B * 100 \ 255)
                Else
                    Call mse_core_Logitech.LogiLedSetTargetDevice(3)
                    ' As in the enable method, other keyboard types get the ordinary colour across
                    ' the whole target instead of on one key.
                    Call mse_core_Logitech.LogiLedSetLighting(rgb.R * 100 \ 255, rgb.G * 100 \ 255, rgb.B * 100 \ 255)
                End If

            End If

            skinprovider.Dispose()
            skinprovider = Nothing
            helper.Dispose()
            helper = Nothing
        Catch ex As Exception

        End Try
    End Sub

#End Region 'Private function


End Class
