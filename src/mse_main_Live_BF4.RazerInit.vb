Imports System.Threading
Imports Corale.Colore.Core
Imports Corale.Colore.Razer.Keyboard

Partial Public Class mse_main_Live_BF4
    Inherits System.Windows.Forms.Form
    Implements mse_interface_common_form

#Region "Light"
    ''' <summary>
    ''' Pause in milliseconds after every Razer SetKey or SetLed, run on the calling thread. A pass
    ''' lighting n keys blocks for about n times this value, e.g. 30 lit keys at 20 ms hold the
    ''' caller for roughly 600 ms.
    ''' </summary>
    Private speedRazerAnimation As Integer
    ''' <summary>
    ''' Redraws the whole Razer keyboard one key at a time: logo, class keys, the selected class,
    ''' loadouts, key bindings, macro options, the autospot/revive/turn macros, then the second
    ''' grenade/knife, stance, map and debug keys. Because each SetKey after the logo adds to the
    ''' same frame, a key bound to several actions ends up with the colour of the last one in this
    ''' order. Afterwards it hands off to the Razer mouse or pad routine.
    ''' </summary>
    Private Sub InitLightForRazer_Chroma()
        ' Any exception, for example from a Nothing DTO, is caught and dropped, so the pass simply
        ' stops with the keys set so far.
        Try
            ' When the Chroma SDK is not initialized nothing runs at all: the keyboard is not
            ' cleared and the mouse and pad routines are not reached.
            If Chroma.Instance.Initialized Then

                Dim cls_razer As New mse_core_razer
                Dim _provider As New Mse_LocalDB.mse_SkinProvider
                Dim _keyb As Corale.Colore.Core.IKeyboard = Chroma.Instance.Keyboard

                Dim _keyrazer As Key
                Dim _rgb As UInteger
                Dim _color As System.Drawing.Color

                ' Removes whatever the previous pass drew, so keys whose flags are now off go dark
                ' instead of keeping old colours.
                _keyb.Clear()
                'Logo
                _keyrazer = Key.Logo
                ' The stored colour value plus 180 is passed as the hue, with saturation and value
                ' both 1 for a fully saturated, full-brightness colour. Every binding below uses
                ' the same offset except the selected class and Primary, which add 360.
                _color = _provider.ColorFromHSV(CDbl(mse_light_color + 180), 1, 1)
                ' Packs the three bytes into one 0xRRGGBB integer for Color.FromRgb. For example
                ' R=255, G=128, B=0 gives 255*65536 + 128*256 + 0 = 16744448, i.e. 0xFF8000.
                _rgb = (CUInt(_color.R) * 65536) + (CUInt(_color.G) * 256) + CUInt(_color.B)
                ' The True clear argument makes Colore reset the other keys before setting the
                ' logo. Every later call passes False, so those calls add to this frame rather
                ' than wiping it.
                _keyb.SetKey(_keyrazer, Corale.Colore.Core.Color.FromRgb(_rgb), True)
                Thread.Sleep(speedRazerAnimation)
                ' Lights every profile's class key whose colour is enabled, pausing after each to
                ' produce the key-by-key animation.
                For Each _p In _mseBF4Profiles
                    If _p.Class_Color_ON = True Then
                        _keyrazer = CType(cls_razer.getRazerKey(_p.Class_Key), Key)
                        _color = _provider.ColorFromHSV(CDbl(_p.Class_Color + 180), 1, 1)
                        _rgb = (CUInt(_color.R) * 65536) + (CUInt(_color.G) * 256) + CUInt(_color.B)
                        _keyb.SetKey(_keyrazer, Corale.Colore.Core.Color.FromRgb(_rgb), False)
                        Thread.Sleep(speedRazerAnimation)
                    End If
                Next

                ' Written after the profiles loop so the selected profile's class key keeps this
                ' colour, built with a hue offset of 360, over the one the loop gave it.
                If _selectedprofile.Class_Color_ON = True Then
                    _keyrazer = CType(cls_razer.getRazerKey(_selectedprofile.Class_Key), Key)
                    _color = _provider.ColorFromHSV(CDbl(_selectedprofile.Class_Color + 360), 1, 1)
                    _rgb = (CUInt(_color.R) * 65536) + (CUInt(_color.G) * 256) + CUInt(_color.B)
                    _keyb.SetKey(_keyrazer, Corale.Colore.Core.Color.FromRgb(_rgb), False)
                    Thread.Sleep(speedRazerAnimation)
                End If

                ' Loadout keys come after the class keys, so a loadout sharing a key with a class
                ' takes precedence.
                For Each _loadout In _loadoutmacros
                    If _loadout.Loadout_Primary_Color_ON = True Then
                        _keyrazer = CType(cls_razer.getRazerKey(_loadout.Loadout_Key), Key)
                        _color = _provider.ColorFromHSV(CDbl(_loadout.Loadout_Primary_Color + 180), 1, 1)
                        _rgb = (CUInt(_color.R) * 65536) + (CUInt(_color.G) * 256) + CUInt(_color.B)
                        _keyb.SetKey(_keyrazer, Corale.Colore.Core.Color.FromRgb(_rgb), False)
                        Thread.Sleep(speedRazerAnimation)
                    End If
                Next
                ''Key Binding
                ''Foward
                If _mseBF4KeyBinding.Foward_Color_ON = True Then
                    ' Key-binding section. Each enabled binding overwrites whatever an earlier
                    ' step put on the same key; e.g. if Foward and Jump share a key, Jump's colour
                    ' shows because it is set later.
                    _keyrazer = CType(cls_razer.getRazerKey(_mseBF4KeyBinding.Foward_Key), Key)
                    _color = _provider.ColorFromHSV(CDbl(_mseBF4KeyBinding.Foward_Color + 180), 1, 1)
                    _rgb = (CUInt(_color.R) * 65536) + (CUInt(_color.G) * 256) + CUInt(_color.B)
                    _keyb.SetKey(_keyrazer, Corale.Colore.Core.Color.FromRgb(_rgb), False)
                    Thread.Sleep(speedRazerAnimation)
                End If
                ''Backward
                If _mseBF4KeyBinding.Backward_Color_ON = True Then
                    _keyrazer = CType(cls_razer.getRazerKey(_mseBF4KeyBinding.Backward_Key), Key)
                    _color = _provider.ColorFromHSV(CDbl(_mseBF4KeyBinding.Backward_Color + 180), 1, 1)
                    _rgb = (CUInt(_color.R) * 65536) + (CUInt(_color.G) * 256) + CUInt(_color.B)
                    _keyb.SetKey(_keyrazer, Corale.Colore.Core.Color.FromRgb(_rgb), False)
                    Thread.Sleep(speedRazerAnimation)
                End If
                ''Strafe left
                If _mseBF4KeyBinding.StrafeLeft_Color_ON = True Then
                    _keyrazer = CType(cls_razer.getRazerKey(_mseBF4KeyBinding.StrafeLeft_Key), Key)
                    _color = _provider.ColorFromHSV(CDbl(_mseBF4KeyBinding.StrafeLeft_Color + 180), 1, 1)
                    _rgb = (CUInt(_color.R) * 65536) + (CUInt(_color.G) * 256) + CUInt(_color.B)
                    _keyb.SetKey(_keyrazer, Corale.Colore.Core.Color.FromRgb(_rgb), False)
                    Thread.Sleep(speedRazerAnimation)
                End If
                ''Strafe Right
                If _mseBF4KeyBinding.StrafeRight_Color_ON = True Then
                    _keyrazer = CType(cls_razer.getRazerKey(_mseBF4KeyBinding.StrafeRight_Key), Key)
                    _color = _provider.ColorFromHSV(CDbl(_mseBF4KeyBinding.StrafeRight_Color + 180), 1, 1)
                    _rgb = (CUInt(_color.R) * 65536) + (CUInt(_color.G) * 256) + CUInt(_color.B)
                    _keyb.SetKey(_keyrazer, Corale.Colore.Core.Color.FromRgb(_rgb), False)
                    Thread.Sleep(speedRazerAnimation)
                End If
                ''Primary
                If _mseBF4KeyBinding.Primary_Color_ON = True Then
                    ' Primary uses the 360 offset like the selected class, while the neighbouring
                    ' weapon and gadget bindings use 180.
                    _keyrazer = CType(cls_razer.getRazerKey(_mseBF4KeyBinding.Primary_Key), Key)
                    _color = _provider.ColorFromHSV(CDbl(_mseBF4KeyBinding.Primary_Color + 360), 1, 1)
                    _rgb = (CUInt(_color.R) * 65536) + (CUInt(_color.G) * 256) + CUInt(_color.B)
                    _keyb.SetKey(_keyrazer, Corale.Colore.Core.Color.FromRgb(_rgb), False)
                    Thread.Sleep(speedRazerAnimation)
                End If

                If _mseBF4KeyBinding.Secondary_Color_ON = True Then
                    _keyrazer = CType(cls_razer.getRazerKey(_mseBF4KeyBinding.Secondary_Key), Key)
                    _color = _provider.ColorFromHSV(CDbl(_mseBF4KeyBinding.Secondary_Color + 180), 1, 1)
                    _rgb = (CUInt(_color.R) * 65536) + (CUInt(_color.G) * 256) + CUInt(_color.B)
                    _keyb.SetKey(_keyrazer, Corale.Colore.Core.Color.FromRgb(_rgb), False)
                    Thread.Sleep(speedRazerAnimation)
                End If
                ''Gadget1
                If _mseBF4KeyBinding.GadgetOne_Color_ON = True Then
                    _keyrazer = CType(cls_razer.getRazerKey(_mseBF4KeyBinding.GadgetOne_Key), Key)
                    _color = _provider.ColorFromHSV(CDbl(_mseBF4KeyBinding.GadgetOne_Color + 180), 1, 1)
                    _rgb = (CUInt(_color.R) * 65536) + (CUInt(_color.G) * 256) + CUInt(_color.B)
                    _keyb.SetKey(_keyrazer, Corale.Colore.Core.Color.FromRgb(_rgb), False)
                    Thread.Sleep(speedRazerAnimation)
                End If
                ''Gadget2
                If _mseBF4KeyBinding.GadgetTwo_Color_ON = True Then
                    _keyrazer = CType(cls_razer.getRazerKey(_mseBF4KeyBinding.GadgetTwo_Key), Key)
                    _color = _provider.ColorFromHSV(CDbl(_mseBF4KeyBinding.GadgetTwo_Color + 180), 1, 1)
                    _rgb = (CUInt(_color.R) * 65536) + (CUInt(_color.G) * 256) + CUInt(_color.B)
                    _keyb.SetKey(_keyrazer, Corale.Colore.Core.Color.FromRgb(_rgb), False)
                    Thread.Sleep(speedRazerAnimation)
                End If
                ''Grenade
                If _mseBF4KeyBinding.Grenade_Color_ON = True Then
                    _keyrazer = CType(cls_razer.getRazerKey(_mseBF4KeyBinding.Grenade_Key), Key)
                    _color = _provider.ColorFromHSV(CDbl(_mseBF4KeyBinding.Grenade_Color + 180), 1, 1)
                    _rgb = (CUInt(_color.R) * 65536) + (CUInt(_color.G) * 256) + CUInt(_color.B)
                    _keyb.SetKey(_keyrazer, Corale.Colore.Core.Color.FromRgb(_rgb), False)
                    Thread.Sleep(speedRazerAnimation)
                End If
                ''Knife
                If _mseBF4KeyBinding.Knife_Color_ON = True Then
                    _keyrazer = CType(cls_razer.getRazerKey(_mseBF4KeyBinding.Knife_Key), Key)
                    _color = _provider.ColorFromHSV(CDbl(_mseBF4KeyBinding.Knife_Color + 180), 1, 1)
                    _rgb = (CUInt(_color.R) * 65536) + (CUInt(_color.G) * 256) + CUInt(_color.B)
                    _keyb.SetKey(_keyrazer, Corale.Colore.Core.Color.FromRgb(_rgb), False)
                    Thread.Sleep(speedRazerAnimation)
                End If
                ''UserOptions
                If _mseBF4UserOptions.Macro_Aim_Color_ON = True Then
                    _keyrazer = CType(cls_razer.getRazerKey(_mseBF4UserOptions.Macro_Aim_Key), Key)
                    _color = _provider.ColorFromHSV(CDbl(_mseBF4UserOptions.Macro_Aim_Color + 180), 1, 1)
                    _rgb = (CUInt(_color.R) * 65536) + (CUInt(_color.G) * 256) + CUInt(_color.B)
                    _keyb.SetKey(_keyrazer, Corale.Colore.Core.Color.FromRgb(_rgb), False)
                    Thread.Sleep(speedRazerAnimation)
                End If

                If _mseBF4UserOptions.Macro_Autoburst1_Color_ON = True Then
                    _keyrazer = CType(cls_razer.getRazerKey(_mseBF4UserOptions.Macro_Autoburst1_Key), Key)
                    _color = _provider.ColorFromHSV(CDbl(_mseBF4UserOptions.Macro_Autoburst1_Color + 180), 1, 1)
                    _rgb = (CUInt(_color.R) * 65536) + (CUInt(_color.G) * 256) + CUInt(_color.B)
                    _keyb.SetKey(_keyrazer, Corale.Colore.Core.Color.FromRgb(_rgb), False)
                    Thread.Sleep(speedRazerAnimation)
                End If

                If _mseBF4UserOptions.Macro_Autoburst2_Color_ON = True Then
                    _keyrazer = CType(cls_razer.getRazerKey(_mseBF4UserOptions.Macro_Autoburst2_Key), Key)
                    _color = _provider.ColorFromHSV(CDbl(_mseBF4UserOptions.Macro_Autoburst2_Color + 180), 1, 1)
                    _rgb = (CUInt(_color.R) * 65536) + (CUInt(_color.G) * 256) + CUInt(_color.B)
                    _keyb.SetKey(_keyrazer, Corale.Colore.Core.Color.FromRgb(_rgb), False)
                    Thread.Sleep(speedRazerAnimation)
                End If

                If _mseBF4UserOptions.Macro_Expert_Color_ON = True Then
                    _keyrazer = CType(cls_razer.getRazerKey(_mseBF4UserOptions.Macro_Expert_Key), Key)
                    _color = _provider.ColorFromHSV(CDbl(_mseBF4UserOptions.Macro_Expert_Color + 180), 1, 1)
                    _rgb = (CUInt(_color.R) * 65536) + (CUInt(_color.G) * 256) + CUInt(_color.B)
                    _keyb.SetKey(_keyrazer, Corale.Colore.Core.Color.FromRgb(_rgb), False)
                    Thread.Sleep(speedRazerAnimation)
                End If
                ''Normal
                If _mseBF4UserOptions.Macro_Normal_Color_ON = True Then
                    _keyrazer = CType(cls_razer.getRazerKey(_mseBF4UserOptions.Macro_Normal_Key), Key)
                    _color = _provider.ColorFromHSV(CDbl(_mseBF4UserOptions.Macro_Normal_Color + 180), 1, 1)
                    _rgb = (CUInt(_color.R) * 65536) + (CUInt(_color.G) * 256) + CUInt(_color.B)
                    _keyb.SetKey(_keyrazer, Corale.Colore.Core.Color.FromRgb(_rgb), False)
                    Thread.Sleep(speedRazerAnimation)
                End If
                ''Normal Burst
                If _mseBF4UserOptions.Macro_NormalBurst_Color_ON = True Then
                    _keyrazer = CType(cls_razer.getRazerKey(_mseBF4UserOptions.Macro_NormalBurst_Key), Key)
                    _color = _provider.ColorFromHSV(CDbl(_mseBF4UserOptions.Macro_NormalBurst_Color + 180), 1, 1)
                    _rgb = (CUInt(_color.R) * 65536) + (CUInt(_color.G) * 256) + CUInt(_color.B)
                    _keyb.SetKey(_keyrazer, Corale.Colore.Core.Color.FromRgb(_rgb), False)
                    Thread.Sleep(speedRazerAnimation)
                End If

                If _mseBF4UserOptions.Macro_OneKeyStart_Color_ON = True Then
                    _keyrazer = CType(cls_razer.getRazerKey(_mseBF4UserOptions.Macro_OneKeyStart_Key), Key)
                    _color = _provider.ColorFromHSV(CDbl(_mseBF4UserOptions.Macro_OneKeyStart_Color + 180), 1, 1)
                    _rgb = (CUInt(_color.R) * 65536) + (CUInt(_color.G) * 256) + CUInt(_color.B)
                    _keyb.SetKey(_keyrazer, Corale.Colore.Core.Color.FromRgb(_rgb), False)
                    Thread.Sleep(speedRazerAnimation)
                End If

                If _mseBF4UserOptions.Keyboard_FireButton_Color_ON = True Then
                    _keyrazer = CType(cls_razer.getRazerKey(_mseBF4UserOptions.Keyboard_FireButton_Key), Key)
                    _color = _provider.ColorFromHSV(CDbl(_mseBF4UserOptions.Keyboard_FireButton_Color + 180), 1, 1)
                    _rgb = (CUInt(_color.R) * 65536) + (CUInt(_color.G) * 256) + CUInt(_color.B)
                    _keyb.SetKey(_keyrazer, Corale.Colore.Core.Color.FromRgb(_rgb), False)
                    Thread.Sleep(speedRazerAnimation)
                End If
                ''AutoSpot
                If _mseBF4AutoSpotMacro.Autospot_Color_ON = True Then
                    _keyrazer = CType(cls_razer.getRazerKey(_mseBF4AutoSpotMacro.AutoSpot_Key), Key)
                    _color = _provider.ColorFromHSV(CDbl(_mseBF4AutoSpotMacro.Autospot_Color + 180), 1, 1)
                    _rgb = (CUInt(_color.R) * 65536) + (CUInt(_color.G) * 256) + CUInt(_color.B)
                    _keyb.SetKey(_keyrazer, Corale.Colore.Core.Color.FromRgb(_rgb), False)
                    Thread.Sleep(speedRazerAnimation)
                End If
                ''Revive
                If _mseBF4ReviveMacro.Revive_Color_ON = True Then
                    _keyrazer = CType(cls_razer.getRazerKey(_mseBF4ReviveMacro.Revive_Key), Key)
                    _color = _provider.ColorFromHSV(CDbl(_mseBF4ReviveMacro.Revive_Color + 180), 1, 1)
                    _rgb = (CUInt(_color.R) * 65536) + (CUInt(_color.G) * 256) + CUInt(_color.B)
                    _keyb.SetKey(_keyrazer, Corale.Colore.Core.Color.FromRgb(_rgb), False)
                    Thread.Sleep(speedRazerAnimation)
                End If
                ''Turn
                If _mseBF4TurnMacro.Turn_Color_ON = True Then
                    _keyrazer = CType(cls_razer.getRazerKey(_mseBF4TurnMacro.Turn_Key), Key)
                    _color = _provider.ColorFromHSV(CDbl(_mseBF4TurnMacro.Turn_Color + 180), 1, 1)
                    _rgb = (CUInt(_color.R) * 65536) + (CUInt(_color.G) * 256) + CUInt(_color.B)
                    _keyb.SetKey(_keyrazer, Corale.Colore.Core.Color.FromRgb(_rgb), False)
                    Thread.Sleep(speedRazerAnimation)
                End If
                ''Secondary gadget 1 Grenade
                If _mseBF4KeyBinding.Grenade2_Color_ON = True Then
                    _keyrazer = CType(cls_razer.getRazerKey(_mseBF4KeyBinding.Grenade_Key2), Key)
                    _color = _provider.ColorFromHSV(CDbl(_mseBF4KeyBinding.Grenade_Color2 + 180), 1, 1)
                    _rgb = (CUInt(_color.R) * 65536) + (CUInt(_color.G) * 256) + CUInt(_color.B)
                    _keyb.SetKey(_keyrazer, Corale.Colore.Core.Color.FromRgb(_rgb), False)
                    Thread.Sleep(speedRazerAnimation)
                End If
                ''Secondary gadget 2 Knife
                If _mseBF4KeyBinding.Knife2_Color_ON = True Then
                    _keyrazer = CType(cls_razer.getRazerKey(_mseBF4KeyBinding.Knife_Key2), Key)
                    _color = _provider.ColorFromHSV(CDbl(_mseBF4KeyBinding.Knife_Color2 + 180), 1, 1)
                    _rgb = (CUInt(_color.R) * 65536) + (CUInt(_color.G) * 256) + CUInt(_color.B)
                    _keyb.SetKey(_keyrazer, Corale.Colore.Core.Color.FromRgb(_rgb), False)
                    Thread.Sleep(speedRazerAnimation)
                End If
                ''Crouch
                If _mseBF4KeyBinding.Crouch_Color_ON = True Then
                    _keyrazer = CType(cls_razer.getRazerKey(_mseBF4KeyBinding.Crouch_Key), Key)
                    _color = _provider.ColorFromHSV(CDbl(_mseBF4KeyBinding.Crouch_Color + 180), 1, 1)
                    _rgb = (CUInt(_color.R) * 65536) + (CUInt(_color.G) * 256) + CUInt(_color.B)
                    _keyb.SetKey(_keyrazer, Corale.Colore.Core.Color.FromRgb(_rgb), False)
                    Thread.Sleep(speedRazerAnimation)
                End If
                ''Prone
                If _mseBF4KeyBinding.Prone_Color_ON = True Then
                    _keyrazer = CType(cls_razer.getRazerKey(_mseBF4KeyBinding.Prone_Key), Key)
                    _color = _provider.ColorFromHSV(CDbl(_mseBF4KeyBinding.Prone_Color + 180), 1, 1)
                    _rgb = (CUInt(_color.R) * 65536) + (CUInt(_color.G) * 256) + CUInt(_color.B)
                    _keyb.SetKey(_keyrazer, Corale.Colore.Core.Color.FromRgb(_rgb), False)
                    Thread.Sleep(speedRazerAnimation)
                End If
                ''Reload
                If _mseBF4KeyBinding.Reload_Color_ON = True Then
                    _keyrazer = CType(cls_razer.getRazerKey(_mseBF4KeyBinding.Reload_Key), Key)
                    _color = _provider.ColorFromHSV(CDbl(_mseBF4KeyBinding.Reload_Color + 180), 1, 1)
                    _rgb = (CUInt(_color.R) * 65536) + (CUInt(_color.G) * 256) + CUInt(_color.B)
                    _keyb.SetKey(_keyrazer, Corale.Colore.Core.Color.FromRgb(_rgb), False)
                    Thread.Sleep(speedRazerAnimation)
                End If
                ''FireMode
                If _mseBF4KeyBinding.FireMode_Color_ON = True Then
                    _keyrazer = CType(cls_razer.getRazerKey(_mseBF4KeyBinding.FireMode_Key), Key)
                    _color = _provider.ColorFromHSV(CDbl(_mseBF4KeyBinding.FireMode_Color + 180), 1, 1)
                    _rgb = (CUInt(_color.R) * 65536) + (CUInt(_color.G) * 256) + CUInt(_color.B)
                    _keyb.SetKey(_keyrazer, Corale.Colore.Core.Color.FromRgb(_rgb), False)
                    Thread.Sleep(speedRazerAnimation)
                End If
                ''GasMask
                If _mseBF4KeyBinding.GasMask_Color_ON = True Then
                    _keyrazer = CType(cls_razer.getRazerKey(_mseBF4KeyBinding.GasMask_Key), Key)
                    _color = _provider.ColorFromHSV(CDbl(_mseBF4KeyBinding.GasMask_Color + 180), 1, 1)
                    _rgb = (CUInt(_color.R) * 65536) + (CUInt(_color.G) * 256) + CUInt(_color.B)
                    _keyb.SetKey(_keyrazer, Corale.Colore.Core.Color.FromRgb(_rgb), False)
                    Thread.Sleep(speedRazerAnimation)
                End If
                ''EAction
                If _mseBF4KeyBinding.EAction_Color_ON = True Then
                    _keyrazer = CType(cls_razer.getRazerKey(_mseBF4KeyBinding.EAction_Key), Key)
                    _color = _provider.ColorFromHSV(CDbl(_mseBF4KeyBinding.EAction_Color + 180), 1, 1)
                    _rgb = (CUInt(_color.R) * 65536) + (CUInt(_color.G) * 256) + CUInt(_color.B)
                    _keyb.SetKey(_keyrazer, Corale.Colore.Core.Color.FromRgb(_rgb), False)
                    Thread.Sleep(speedRazerAnimation)
                End If
                ''Score Board
                If _mseBF4KeyBinding.Scoreboard_Color_ON = True Then
                    _keyrazer = CType(cls_razer.getRazerKey(_mseBF4KeyBinding.ScoreBoard_Key), Key)
                    _color = _provider.ColorFromHSV(CDbl(_mseBF4KeyBinding.ScoreBoard_Color + 180), 1, 1)
                    _rgb = (CUInt(_color.R) * 65536) + (CUInt(_color.G) * 256) + CUInt(_color.B)
                    _keyb.SetKey(_keyrazer, Corale.Colore.Core.Color.FromRgb(_rgb), False)
                    Thread.Sleep(speedRazerAnimation)
                End If
                ''Menu
                If _mseBF4KeyBinding.Menu_Color_ON = True Then
                    _keyrazer = CType(cls_razer.getRazerKey(_mseBF4KeyBinding.Menu_Key), Key)
                    _color = _provider.ColorFromHSV(CDbl(_mseBF4KeyBinding.Menu_Color + 180), 1, 1)
                    _rgb = (CUInt(_color.R) * 65536) + (CUInt(_color.G) * 256) + CUInt(_color.B)
                    _keyb.SetKey(_keyrazer, Corale.Colore.Core.Color.FromRgb(_rgb), False)
                    Thread.Sleep(speedRazerAnimation)
                End If
                ''Map Zoom
                If _mseBF4KeyBinding.MapZoom_Color_ON = True Then
                    _keyrazer = CType(cls_razer.getRazerKey(_mseBF4KeyBinding.MapZoom_Key), Key)
                    _color = _provider.ColorFromHSV(CDbl(_mseBF4KeyBinding.MapZoom_Color + 180), 1, 1)
                    _rgb = (CUInt(_color.R) * 65536) + (CUInt(_color.G) * 256) + CUInt(_color.B)
                    _keyb.SetKey(_keyrazer, Corale.Colore.Core.Color.FromRgb(_rgb), False)
                    Thread.Sleep(speedRazerAnimation)
                End If
                ''Full Map
                If _mseBF4KeyBinding.FullMap_Color_ON = True Then
                    _keyrazer = CType(cls_razer.getRazerKey(_mseBF4KeyBinding.FullMap_Key), Key)
                    _color = _provider.ColorFromHSV(CDbl(_mseBF4KeyBinding.FullMap_Color + 180), 1, 1)
                    _rgb = (CUInt(_color.R) * 65536) + (CUInt(_color.G) * 256) + CUInt(_color.B)
                    _keyb.SetKey(_keyrazer, Corale.Colore.Core.Color.FromRgb(_rgb), False)
                    Thread.Sleep(speedRazerAnimation)
                End If
                ''Steady Scope
                If _mseBF4KeyBinding.SteadyScope_Color_ON = True Then
                    _keyrazer = CType(cls_razer.getRazerKey(_mseBF4KeyBinding.SteadyScope_Key), Key)
                    _color = _provider.ColorFromHSV(CDbl(_mseBF4KeyBinding.SteadyScope_Color + 180), 1, 1)
                    _rgb = (CUInt(_color.R) * 65536) + (CUInt(_color.G) * 256) + CUInt(_color.B)
                    _keyb.SetKey(_keyrazer, Corale.Colore.Core.Color.FromRgb(_rgb), False)
                    Thread.Sleep(speedRazerAnimation)
                End If
                ''Jump
                If _mseBF4KeyBinding.Jump_Color_ON = True Then
                    _keyrazer = CType(cls_razer.getRazerKey(_mseBF4KeyBinding.Jump_Key), Key)
                    _color = _provider.ColorFromHSV(CDbl(_mseBF4KeyBinding.Jump_Color + 180), 1, 1)
                    _rgb = (CUInt(_color.R) * 65536) + (CUInt(_color.G) * 256) + CUInt(_color.B)
                    _keyb.SetKey(_keyrazer, Corale.Colore.Core.Color.FromRgb(_rgb), False)
                    Thread.Sleep(speedRazerAnimation)
                End If
                ''Debug
                If _mseBF4KeyBinding.Debug_Color_ON = True Then
                    _keyrazer = CType(cls_razer.getRazerKey(_mseBF4KeyBinding.Debug_Key), Key)
                    _color = _provider.ColorFromHSV(CDbl(_mseBF4KeyBinding.Debug_Color + 180), 1, 1)
                    _rgb = (CUInt(_color.R) * 65536) + (CUInt(_color.G) * 256) + CUInt(_color.B)
                    _keyb.SetKey(_keyrazer, Corale.Colore.Core.Color.FromRgb(_rgb), False)
                    Thread.Sleep(speedRazerAnimation)
                End If
                ''Debug Modifier
                If _mseBF4KeyBinding.Debug_Modifier_Color_ON = True Then
                    _keyrazer = CType(cls_razer.getRazerKey(_mseBF4KeyBinding.Debug_Modifier_Key), Key)
                    _color = _provider.ColorFromHSV(CDbl(_mseBF4KeyBinding.Debug_Modifier_Color + 180), 1, 1)
                    _rgb = (CUInt(_color.R) * 65536) + (CUInt(_color.G) * 256) + CUInt(_color.B)
                    _keyb.SetKey(_keyrazer, Corale.Colore.Core.Color.FromRgb(_rgb), False)
                    Thread.Sleep(speedRazerAnimation)
                End If
                ''Debug Close
                If _mseBF4KeyBinding.Debug_Close_Color_ON = True Then
                    _keyrazer = CType(cls_razer.getRazerKey(_mseBF4KeyBinding.Debug_Close_Key), Key)
                    _color = _provider.ColorFromHSV(CDbl(_mseBF4KeyBinding.Debug_Close_Color + 180), 1, 1)
                    _rgb = (CUInt(_color.R) * 65536) + (CUInt(_color.G) * 256) + CUInt(_color.B)
                    _keyb.SetKey(_keyrazer, Corale.Colore.Core.Color.FromRgb(_rgb), False)
                    Thread.Sleep(speedRazerAnimation)
                End If

                ' Only drops this local reference; the provider and cls_razer are still disposed
                ' below.
                _keyb = Nothing

                ' When the mouse is Razer, its routine also handles a Razer pad. The second test
                ' sends the pad here only when the mouse is not Razer, so
                ' LightRazerPadDisableLoadoutKey runs once per pass whenever the pad is Razer.
                If _modeMouse = ModeDevice.Razer Then
                    InitLightForMouseRazer()
                End If
                If _modePad = ModeDevice.Razer And Not _modeMouse = ModeDevice.Razer Then
                    LightRazerPadDisableLoadoutKey()
                End If

                ' Helpers are disposed only after the mouse and pad calls, which create their own
                ' instances.
                _provider.Dispose()
                _provider = Nothing
                cls_razer.Dispose()
                cls_razer = Nothing
            End If
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Lights the Razer mouse logo LED with the global light colour, using the same hue offset and
    ''' RGB packing as the keyboard pass, then runs the Razer pad routine if the pad is Razer. Like
    ''' the keyboard pass, it does nothing when Chroma is not initialized and swallows any
    ''' exception.
    ''' </summary>
    Private Sub InitLightForMouseRazer()
        Try
            If Chroma.Instance.Initialized Then
                Dim cls_razer As New mse_core_razer
                Dim _provider As New Mse_LocalDB.mse_SkinProvider
                Dim _mouse As Corale.Colore.Core.IMouse = Chroma.Instance.Mouse

                ' Clears every LED on the mouse before the logo is set, so only the logo stays
                ' lit.
                _mouse.Clear()
                Dim _rgb As UInteger
                Dim _color As System.Drawing.Color
                Dim _ledpointrazer As Corale.Colore.Razer.Mouse.Led

                _ledpointrazer = Corale.Colore.Razer.Mouse.Led.Logo
                _color = _provider.ColorFromHSV(CDbl(mse_light_color + 180), 1, 1)
                _rgb = (CUInt(_color.R) * 65536) + (CUInt(_color.G) * 256) + CUInt(_color.B)
                ' The True clear argument again resets the other mouse LEDs, leaving the logo as
                ' the only coloured LED.
                _mouse.SetLed(_ledpointrazer, Corale.Colore.Core.Color.FromRgb(_rgb), True)
                Thread.Sleep(speedRazerAnimation)

                _mouse = Nothing

                ' Reached both directly and from InitLightForRazer_Chroma when the mouse is Razer,
                ' which is how the pad gets lit once in that case.
                If _modePad = ModeDevice.Razer Then
                    LightRazerPadDisableLoadoutKey()
                End If
                _provider.Dispose()
                _provider = Nothing
                cls_razer.Dispose()
                cls_razer = Nothing
            End If
        Catch ex As Exception
        End Try
    End Sub


    ''' <summary>
    ''' Flashes the Logitech mouse in the global light colour, but only when the keyboard is not
    ''' Logitech. Any exception is caught and dropped.
    ''' </summary>
    Private Sub InitLightForMouseLogitech()
        Try
            Dim cls_helper As New mse_core_helper
            Dim _provider As New Mse_LocalDB.mse_SkinProvider
            ' With a Logitech keyboard this flash is skipped, and only the helpers are created and
            ' disposed.
            If Not _modeKeyboard = ModeDevice.Logitech Then
                Dim _color As System.Drawing.Color = _provider.ColorFromHSV(CDbl(mse_light_color + 180), 1, 1)

                ' The target device value is passed as-is to the Logitech SDK before the flash
                ' call, so the flash applies to that target.
                mse_core_Logitech.LogiLedSetTargetDevice(3)
                ' The Logitech SDK takes 0–100 percentages, so each byte is scaled with integer
                ' division; e.g. 128*100\255 = 50 and 255*100\255 = 100. The Byte is widened to
                ' Integer by the multiplication, so nothing overflows.
                mse_core_Logitech.LogiLedFlashLighting(_color.R * 100 \ 255, _color.G * 100 \ 255, _color.B * 100 \ 255, _duration_flash_effects, _interval_flash_effects)
                Thread.Sleep(speedLogitechAnimation)
            End If
            _provider.Dispose()
            _provider = Nothing
            cls_helper.Dispose()
            cls_helper = Nothing
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Duration and interval handed to LogiLedFlashLighting for the mouse flash; the Logitech SDK
    ''' reads both in milliseconds.
    ''' </summary>
    Private _duration_flash_effects As Integer
    Private _interval_flash_effects As Integer
    ''' <summary>
    ''' Applies the selected class colour on Logitech hardware, and nothing at all when the selected
    ''' profile's class colour is off. For a device whose Logitech_DeviceType is 4, it lights the
    ''' class key with a per-key call, after first painting the device in the loadout colour and
    ''' running InitLightForLogitech_RGBxKey when the mouse is also Logitech. For any other type,
    ''' the whole device takes the class colour.
    ''' </summary>
    Private Sub LightThreadEnableClassKey()
        Try

            Dim cls_helper As New mse_core_helper
            Dim _provider As New Mse_LocalDB.mse_SkinProvider
            If _selectedprofile.Class_Color_ON = True Then
                Dim _class_key As keyboardNames = cls_helper.getLogitechKey(_selectedprofile.Class_Key)
                ' Class colour uses the 360 hue offset, matching how the Razer pass colours the
                ' selected class key, so both vendors show the same hue for it.
                Dim _color As System.Drawing.Color = _provider.ColorFromHSV(CDbl(_selectedprofile.Class_Color + 360), 1, 1)
                ' Computed whenever the class colour is on, even on the branch that does not use
                ' it, so _selectedLoadout must be assigned there too.
                Dim _color_Burst As System.Drawing.Color = _provider.ColorFromHSV(CDbl(_selectedLoadout.Loadout_Primary_Color + 180), 1, 1)
                ' _findkeyb must be set before this runs; a Nothing value throws here and the
                ' catch ends the method with no lighting change.
                If _findkeyb.Logitech_DeviceType = 4 Then
                    If _modeMouse = ModeDevice.Logitech Then
                        ' Sets every LED to the loadout colour first, as a base for the per-key
                        ' steps that follow.
                        mse_core_Logitech.LogiLedSetLighting(_color_Burst.R * 100 \ 255, _color_Burst.G * 100 \ 255, _color_Burst.B * 100 \ 255)
                        Thread.Sleep(speedLogitechAnimation)
                        ' Runs before the class key is set, so the class key's per-key colour
                        ' below is the last write and is not overwritten by this call.
                        InitLightForLogitech_RGBxKey()
                    End If
                    ' Uses the same 0–100 scaling as the mouse flash; e.g. a class colour of (255,
                    ' 0, 64) becomes (100, 0, 25).
                    mse_core_Logitech.LogiLedSetLightingForKeyWithKeyName(_class_key, _color.R * 100 \ 255, _color.G * 100 \ 255, _color.B * 100 \ 255)
                Else
                    ' Other device types get a single whole-device colour: the class colour, not
                    ' the loadout colour.
                    mse_core_Logitech.LogiLedSetLighting(_color.R * 100 \ 255, _color.G * 100 \ 255, _color.B * 100 \ 255)
                End If
            End If

            _provider.Dispose()
            _provider = Nothing

            cls_helper.Dispose()
            cls_helper = Nothing

        Catch ex As Exception
        End Try
    End Sub

#End Region


#Region "code create max"
    ''' <summary>
    ''' Which vendor drives the keyboard, mouse and pad. These decide which lighting path runs: the
    ''' Razer keyboard pass chains to the mouse and pad routines, and the Logitech mouse flash is
    ''' skipped when the keyboard is Logitech.
    ''' </summary>
    Private _modeKeyboard As ModeDevice
    Private _modePad As ModeDevice

#End Region

End Class
