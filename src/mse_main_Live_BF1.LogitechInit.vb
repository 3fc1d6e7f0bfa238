Imports System.Threading
Imports System.Xml.Serialization
Imports Corale.Colore.Core
Imports Mse.Net.XInputWrapper
Imports Mse_LocalDB
Imports DORMELIO.MseService
Imports System.Media



Partial Public Class mse_main_Live_BF1
    Inherits Form

    ''' <summary>
    ''' Drives Logitech display hardware from the form's current game state:
    ''' Lcd_UpdateEnabledLoadout writes the class, loadout and macro status to the LCD, and
    ''' InitLightForLogitech_RGBxKey paints the keyboard lighting and then hands off to the mouse
    ''' lighting routine. Both read the same shared fields: the selected profile, class, loadout and
    ''' weapon, the key-binding, option and macro DTOs, and the ActiveSkiPosition and Active flags.
    ''' Those fields must be filled before either method runs, and each method must be called again
    ''' whenever that state changes, because neither keeps anything between calls. Every colour
    ''' comes from a stored hue passed through mse_SkinProvider.ColorFromHSV and then scaled to the
    ''' 0–100 range the Logitech calls take. Any exception in either method is caught and discarded,
    ''' so a failure stops the update part way with no report.
    ''' </summary>
    Dim speedLogitechAnimation As Integer
    ''' <summary>
    ''' When True, the selected loadout's key, or the whole-device colour on other keyboards, gets
    ''' the 360 hue offset instead of 180. In this file nothing else reads it.
    ''' </summary>
    Private Active As Boolean
    ''' <summary>
    ''' Current slot, compared against 1 to 6: 1 and 2 report the macro as enabled for the weapon,
    ''' and 3 to 6 report it as paused for a gadget, grenade or knife slot. The same value decides
    ''' whether the primary or the secondary key gets the highlighted hue.
    ''' </summary>
    Private ActiveSkiPosition As Integer

    ''' <summary>
    ''' Only ModeDevice.Logitech triggers the mouse lighting refresh at the end of the keyboard
    ''' pass. Any other mode leaves the mouse untouched here.
    ''' </summary>
    Dim _modeMouse As ModeDevice
    ''' <summary>
    ''' Iterated as a sequence of mseBF1ProfileDto, so every profile with colour enabled lights its
    ''' own class key. An empty list lights no class keys.
    ''' </summary>
    Public _mseBF1Profiles As MseService.ArrayOfMseBF1ProfileDto
    ''' <summary>
    ''' Source of most single-purpose key colours, such as movement, weapon slots, gadgets, map and
    ''' debug keys. Each entry pairs a *_Color_ON switch with a *_Key and a *_Color hue.
    ''' </summary>
    Public _mseBF1KeyBinding As MseService.mseBF1KeyBindingDto
    ''' <summary>
    ''' Holds the macro-mode keys (aim, autoburst, expert, normal, one-key start) and the virtual
    ''' fire button, each with the same on/key/hue triple.
    ''' </summary>
    Public _mseBF1UserOptions As MseService.mseBF1UserOptionDto
    Public _mseBF1AutoSpotMacro As MseService.mseBF1AutoSpotMacroDto
    Public _mseBF1ReviveMacro As MseService.mseBF1ReviveMacroDto
    Public _mseBF1TurnMacro As MseService.mseBF1TurnMacroDto


    ''' <summary>
    ''' Only its Class_Name is used here, as the second LCD line.
    ''' </summary>
    Public _selectedclass As MseService.mseBF1ClassDto
    ''' <summary>
    ''' Supplies the hue for the two macro lines on a colour LCD, the key and hue for the
    ''' highlighted loadout key, and the single colour used on keyboards without per-key lighting.
    ''' </summary>
    Public _selectedLoadout As MseService.mseBF1MacroDto
    ''' <summary>
    ''' Its Weapon_Name fills the second macro line only when ActiveSkiPosition is 1 or 2.
    ''' </summary>
    Public _selectedweapon As MseService.mseBF1WeaponDto

    ''' <summary>
    ''' Detected keyboard record. Only its Logitech_DeviceType is read, to choose between per-key
    ''' lighting and one colour for the whole device.
    ''' </summary>
    Private _findkeyb As mseSupportedKeyboardDto

    ''' <summary>
    ''' LCD wrapper used by every call in Lcd_UpdateEnabledLoadout. It must exist before that method
    ''' runs, or the first call on it throws and the update is silently dropped.
    ''' </summary>
    Dim mse_core_logitech_LCD As LogiLcd
    ''' <summary>
    ''' COLOR selects the colour-LCD calls with a hue per line. Any other value falls to the
    ''' monochrome calls, which take plain text only.
    ''' </summary>
    Public _localLCDTYPE As LCD_TYPE

#Region "LCD INTERFACE"
    ''' <summary>
    ''' Its Class_Color sets the hue of the two class lines on a colour LCD. Its Class_Color_ON and
    ''' Class_Key decide whether and where the highlighted class key is painted.
    ''' </summary>
    Public _selectedprofile As MseService.mseBF1ProfileDto


    ''' <summary>
    ''' Every loadout of the current class. Each one with colour enabled is lit at the 180 offset
    ''' before the selected loadout's key is repainted.
    ''' </summary>
    Public _loadoutmacros As List(Of MseService.mseBF1MacroDto)

    Private Sub Lcd_UpdateEnabledLoadout()


        Try
            ' Used only for ColorFromHSV. It is not disposed in this method.
            Dim provider As New mse_SkinProvider

            Dim color As Color
            ' A plain black 320x240 frame is the background for both LCD types, so each refresh
            ' replaces whatever image was shown before.
            Dim bmp As New Bitmap(320, 240)
            Using canvas = Graphics.FromImage(bmp)
                canvas.Clear(Color.Black)
            End Using


            ' If ActiveSkiPosition is outside 1–6, no branch below runs and both macro lines are
            ' written with these initial values.
            Dim macro_enabled As String = ""
            Dim macro_secondary As String = ""


            ' Positions 1 and 2 report the macro as enabled and show the weapon name. Positions 3
            ' to 6 report it as paused and show a fixed slot label instead.
            If ActiveSkiPosition = 1 Then
                macro_enabled = "Macro Enabled - Primary"
                macro_secondary = _selectedweapon.Weapon_Name


            ElseIf ActiveSkiPosition = 2 Then
                macro_enabled = "Macro Enabled - Secondary"
                macro_secondary = _selectedweapon.Weapon_Name

            ElseIf ActiveSkiPosition = 3 Then
                macro_enabled = "Macro Paused"
                macro_secondary = "Gadget One"

            ElseIf ActiveSkiPosition = 4 Then
                macro_enabled = "Macro Paused"
                macro_secondary = "Gadget Two"

            ElseIf ActiveSkiPosition = 5 Then
                macro_enabled = "Macro Paused"
                macro_secondary = "Grenade"

            ElseIf ActiveSkiPosition = 6 Then
                macro_enabled = "Macro Paused"
                macro_secondary = "Knife"

            End If


            ' The colour LCD gets a separate hue per line pair. The mono branch below writes the
            ' same four strings without colour.
            If _localLCDTYPE = LCD_TYPE.COLOR Then
                mse_core_logitech_LCD.SetColorBackground(bmp)

                ' The title hue comes from the form's mse_light_color plus 180, so it follows the
                ' general light colour rather than any profile.
                color = provider.ColorFromHSV(Me.mse_light_color + 180, 1.0, 1.0)
                ' Each 0–255 channel is scaled to 0–100 by integer division. For example, R = 255
                ' gives 25500 \ 255 = 100, and R = 128 gives 12800 \ 255 = 50, the remainder being
                ' dropped.
                mse_core_logitech_LCD.SetColorTitle("MSE ProGaming", (CInt(color.R) * 100) \ 255, (CInt(color.G) * 100) \ 255, (CInt(color.B) * 100) \ 255)


                color = provider.ColorFromHSV(_selectedprofile.Class_Color + 180, 1.0, 1.0)
                mse_core_logitech_LCD.SetColorText(COLOR_TEXT_LINE.LINE_0, "Class Active", (CInt(color.R) * 100) \ 255, (CInt(color.G) * 100) \ 255, (CInt(color.B) * 100) \ 255)
                mse_core_logitech_LCD.SetColorText(COLOR_TEXT_LINE.LINE_1, _selectedclass.Class_Name, (CInt(color.R) * 100) \ 255, (CInt(color.G) * 100) \ 255, (CInt(color.B) * 100) \ 255)

                ' Both macro lines use the loadout hue at a fixed +180 here. Unlike the keyboard,
                ' the LCD colour does not change with Active.
                color = provider.ColorFromHSV(_selectedLoadout.Loadout_Primary_Color + 180, 1.0, 1.0)
                mse_core_logitech_LCD.SetColorText(COLOR_TEXT_LINE.LINE_2, macro_enabled, (CInt(color.R) * 100) \ 255, (CInt(color.G) * 100) \ 255, (CInt(color.B) * 100) \ 255)
                mse_core_logitech_LCD.SetColorText(COLOR_TEXT_LINE.LINE_3, macro_secondary, (CInt(color.R) * 100) \ 255, (CInt(color.G) * 100) \ 255, (CInt(color.B) * 100) \ 255)

            Else
                ' The mono path ignores every stored hue and uses only the text.
                mse_core_logitech_LCD.SetMonoBackground(bmp)

                mse_core_logitech_LCD.SetMonoText(MONO_TEXT_LINE.LINE_0, "Class Active")
                mse_core_logitech_LCD.SetMonoText(MONO_TEXT_LINE.LINE_1, _selectedclass.Class_Name)
                mse_core_logitech_LCD.SetMonoText(MONO_TEXT_LINE.LINE_2, macro_enabled)
                mse_core_logitech_LCD.SetMonoText(MONO_TEXT_LINE.LINE_3, macro_secondary)


            End If

            ' Nothing written above is shown until Update sends the page, so this call must stay
            ' after all background and text calls.
            mse_core_logitech_LCD.Update()
            bmp.Dispose()
            provider.Dispose()

        Catch ex As Exception

        End Try


    End Sub


#End Region



#Region "RGB MODE "
    ''' <summary>
    ''' Paints the keyboard in one pass and then refreshes the mouse if needed. On device type 4 it
    ''' colours individual keys in a fixed order; on any other type it sets one colour for the whole
    ''' device. Later writes to the same key overwrite earlier ones, so the order of the blocks
    ''' decides which binding wins when two share a key.
    ''' </summary>
    Private Sub InitLightForLogitech_RGBxKey()

        Try
            Dim helperfunction As New mse_core_helper
            Dim provider As New mse_SkinProvider

            Dim color As Color

            ' Only the value 4 takes the per-key branch. Every other value, including 0, falls to
            ' the whole-device colour in the Else branch.
            If _findkeyb.Logitech_DeviceType = 4 Then


                '''''''''' MODE DI LAVORO KEYBOARD

                Dim KeylightNames As System.Array = System.Enum.GetValues(GetType(keyboardNames))
                ' Each enum value is passed as an Integer key name and set to 0,0,0. Keys with no
                ' enabled binding therefore end dark instead of keeping colours from an earlier
                ' pass.
                Dim keyNameI As Integer
                For Each keyNameI In KeylightNames
                    mse_core_Logitech.LogiLedSetLightingForKeyWithKeyName(keyNameI, 0, 0, 0)
                Next

                ' This target selection comes after the blackout loop and before any key is
                ' coloured, so every coloured key below is sent after it.
                mse_core_Logitech.LogiLedSetTargetDevice(4)


                '' CLASS EACH PROFILE
                For Each prof As mseBF1ProfileDto In _mseBF1Profiles
                    ' Profiles with Class_Color_ON False are skipped, so their class key stays
                    ' black from the blackout.
                    If (prof.Class_Color_ON = True) Then
                        ' getLogitechKey turns the stored key value into a keyboardNames member
                        ' for the per-key call.
                        Dim CLASS_ENABLE As keyboardNames = helperfunction.getLogitechKey(prof.Class_Key)

                        'COLOR SELECTOR
                        color = provider.ColorFromHSV(prof.Class_Color + 180, 1.0, 1.0)
                        mse_core_Logitech.LogiLedSetLightingForKeyWithKeyName(CLASS_ENABLE, (CInt(color.R) * 100) \ 255, (CInt(color.G) * 100) \ 255, (CInt(color.B) * 100) \ 255)
                        ' A pause after every lit key turns the pass into a visible key-by-key
                        ' sweep. It blocks the calling thread each time, so the total time is
                        ' roughly speedLogitechAnimation multiplied by the number of enabled keys.
                        ' With a value of 0 the call only yields the thread.
                        Threading.Thread.Sleep(speedLogitechAnimation)
                    End If

                Next


                '' CLASS SELECTED
                If (_selectedprofile.Class_Color_ON = True) Then
                    ' Runs after the profile loop, so the selected class's key, already lit at
                    ' +180 if its profile is in the list, is overwritten with the +360 variant.
                    ' For example, a stored hue of 30 goes in as 210 in the loop and as 390 here.
                    Dim CLASS_ENABLE As keyboardNames = helperfunction.getLogitechKey(_selectedprofile.Class_Key)
                    color = provider.ColorFromHSV(_selectedprofile.Class_Color + 360, 1.0, 1.0)
                    mse_core_Logitech.LogiLedSetLightingForKeyWithKeyName(CLASS_ENABLE, (CInt(color.R) * 100) \ 255, (CInt(color.G) * 100) \ 255, (CInt(color.B) * 100) \ 255)
                    Threading.Thread.Sleep(speedLogitechAnimation)
                End If

                'LOADOUT EACH CLASS
                For Each macro As mseBF1MacroDto In _loadoutmacros
                    ' Each loadout of the class is first lit at the plain +180 offset. The
                    ' selected loadout is repainted just after.
                    If macro.Loadout_Primary_Color_ON = True Then
                        Dim LOADOUT_ENABLE As keyboardNames = helperfunction.getLogitechKey(macro.Loadout_Key)

                        color = provider.ColorFromHSV(macro.Loadout_Primary_Color + 180, 1.0, 1.0)
                        mse_core_Logitech.LogiLedSetLightingForKeyWithKeyName(LOADOUT_ENABLE, (CInt(color.R) * 100) \ 255, (CInt(color.G) * 100) \ 255, (CInt(color.B) * 100) \ 255)
                        Threading.Thread.Sleep(speedLogitechAnimation)

                    End If

                Next
                'LOADOUT SELECTED PRIMARY
                If _selectedLoadout.Loadout_Primary_Color_ON = True Then
                    Dim LOADOUT_ENABLE As keyboardNames = helperfunction.getLogitechKey(_selectedLoadout.Loadout_Key)
                    ' The offset is 180 unless Active is True, when it is 360. So a stored hue of
                    ' 60 gives 240 while inactive and 420 while active, making the selected
                    ' loadout key change colour with Active.
                    Dim varcolor = 180
                    If Active = True Then
                        varcolor = 360
                    End If

                    ' Overwrites the +180 colour the loop above gave this key, because the
                    ' selected loadout is normally one of _loadoutmacros.
                    color = provider.ColorFromHSV(_selectedLoadout.Loadout_Primary_Color + varcolor, 1.0, 1.0)
                    mse_core_Logitech.LogiLedSetLightingForKeyWithKeyName(LOADOUT_ENABLE, (CInt(color.R) * 100) \ 255, (CInt(color.G) * 100) \ 255, (CInt(color.B) * 100) \ 255)
                    Threading.Thread.Sleep(speedLogitechAnimation)

                End If


                'TILT FORWARD
                If _mseBF1KeyBinding.Foward_Color_ON = True Then
                    ' From here on each block follows one pattern: skip when the *_Color_ON flag
                    ' is False, otherwise resolve the bound key, colour it at hue +180 and pause.
                    ' Adding a binding means adding a block in this shape at the place where its
                    ' overwrite order should fall.
                    Dim FOWARD_ENABLE As keyboardNames = helperfunction.getLogitechKey(_mseBF1KeyBinding.Foward_Key)

                    color = provider.ColorFromHSV(_mseBF1KeyBinding.Foward_Color + 180, 1.0, 1.0)
                    mse_core_Logitech.LogiLedSetLightingForKeyWithKeyName(FOWARD_ENABLE, (CInt(color.R) * 100) \ 255, (CInt(color.G) * 100) \ 255, (CInt(color.B) * 100) \ 255)
                    Threading.Thread.Sleep(speedLogitechAnimation)

                End If


                'TILT BACKWARD
                If _mseBF1KeyBinding.Backward_Color_ON = True Then
                    Dim BACKWARD_ENABLE As keyboardNames = helperfunction.getLogitechKey(_mseBF1KeyBinding.Backward_Key)

                    color = provider.ColorFromHSV(_mseBF1KeyBinding.Backward_Color + 180, 1.0, 1.0)
                    mse_core_Logitech.LogiLedSetLightingForKeyWithKeyName(BACKWARD_ENABLE, (CInt(color.R) * 100) \ 255, (CInt(color.G) * 100) \ 255, (CInt(color.B) * 100) \ 255)
                    Threading.Thread.Sleep(speedLogitechAnimation)

                End If

                'TILT LEFT
                If _mseBF1KeyBinding.StrafeLeft_Color_ON = True Then
                    Dim TILT_LEFT_ENABLE As keyboardNames = helperfunction.getLogitechKey(_mseBF1KeyBinding.StrafeLeft_Key)

                    color = provider.ColorFromHSV(_mseBF1KeyBinding.StrafeLeft_Color + 180, 1.0, 1.0)
                    mse_core_Logitech.LogiLedSetLightingForKeyWithKeyName(TILT_LEFT_ENABLE, (CInt(color.R) * 100) \ 255, (CInt(color.G) * 100) \ 255, (CInt(color.B) * 100) \ 255)
                    Threading.Thread.Sleep(speedLogitechAnimation)

                End If

                'TILT RIGHT
                If _mseBF1KeyBinding.StrafeRight_Color_ON = True Then
                    Dim TILT_RIGHT_ENABLE As keyboardNames = helperfunction.getLogitechKey(_mseBF1KeyBinding.StrafeRight_Key)

                    color = provider.ColorFromHSV(_mseBF1KeyBinding.StrafeRight_Color + 180, 1.0, 1.0)
                    mse_core_Logitech.LogiLedSetLightingForKeyWithKeyName(TILT_RIGHT_ENABLE, (CInt(color.R) * 100) \ 255, (CInt(color.G) * 100) \ 255, (CInt(color.B) * 100) \ 255)
                    Threading.Thread.Sleep(speedLogitechAnimation)

                End If

                '' TASTO PRIMAY SKI
                If _mseBF1KeyBinding.Primary_Color_ON = True Then

                    ' The primary key is the only binding here whose hue depends on state. It gets
                    ' +360 only while ActiveSkiPosition is 1, otherwise +180, so it changes colour
                    ' when the slot changes.
                    Dim PRIMARY_ENABLE As keyboardNames = helperfunction.getLogitechKey(_mseBF1KeyBinding.Primary_Key)

                    If ActiveSkiPosition = 1 Then
                        color = provider.ColorFromHSV(_mseBF1KeyBinding.Primary_Color + 360, 1.0, 1.0)
                    Else
                        color = provider.ColorFromHSV(_mseBF1KeyBinding.Primary_Color + 180, 1.0, 1.0)
                    End If


                    mse_core_Logitech.LogiLedSetLightingForKeyWithKeyName(PRIMARY_ENABLE, (CInt(color.R) * 100) \ 255, (CInt(color.G) * 100) \ 255, (CInt(color.B) * 100) \ 255)
                    Threading.Thread.Sleep(speedLogitechAnimation)

                End If

                ''''' TASTO SECONDARY SKI 
                If _mseBF1KeyBinding.Secondary_Color_ON = True Then

                    Dim SECONDARY_ENABLE As keyboardNames = helperfunction.getLogitechKey(_mseBF1KeyBinding.Secondary_Key)

                    ' Mirrors the primary key: +360 only while ActiveSkiPosition is 2. At most one
                    ' of the two keys is ever on the active offset.
                    If ActiveSkiPosition = 2 Then
                        color = provider.ColorFromHSV(_mseBF1KeyBinding.Secondary_Color + 360, 1.0, 1.0)

                    Else

                        color = provider.ColorFromHSV(_mseBF1KeyBinding.Secondary_Color + 180, 1.0, 1.0)

                    End If

                    mse_core_Logitech.LogiLedSetLightingForKeyWithKeyName(SECONDARY_ENABLE, (CInt(color.R) * 100) \ 255, (CInt(color.G) * 100) \ 255, (CInt(color.B) * 100) \ 255)
                    Threading.Thread.Sleep(speedLogitechAnimation)

                End If

                'GADGET ONE
                If _mseBF1KeyBinding.GadgetOne_Color_ON = True Then
                    Dim GADGETONE_ENABLE As keyboardNames = helperfunction.getLogitechKey(_mseBF1KeyBinding.GadgetOne_Key)

                    color = provider.ColorFromHSV(_mseBF1KeyBinding.GadgetOne_Color + 180, 1.0, 1.0)
                    mse_core_Logitech.LogiLedSetLightingForKeyWithKeyName(GADGETONE_ENABLE, (CInt(color.R) * 100) \ 255, (CInt(color.G) * 100) \ 255, (CInt(color.B) * 100) \ 255)
                    Threading.Thread.Sleep(speedLogitechAnimation)

                End If

                'GADGET TWO
                If _mseBF1KeyBinding.GadgetTwo_Color_ON = True Then
                    Dim GADGETTWO_ENABLE As keyboardNames = helperfunction.getLogitechKey(_mseBF1KeyBinding.GadgetTwo_Key)

                    color = provider.ColorFromHSV(_mseBF1KeyBinding.GadgetTwo_Color + 180, 1.0, 1.0)
                    mse_core_Logitech.LogiLedSetLightingForKeyWithKeyName(GADGETTWO_ENABLE, (CInt(color.R) * 100) \ 255, (CInt(color.G) * 100) \ 255, (CInt(color.B) * 100) \ 255)
                    Threading.Thread.Sleep(speedLogitechAnimation)

                End If

                ''' GRANADE
                If _mseBF1KeyBinding.Grenade_Color_ON = True Then
                    Dim GRENADE_ENABLE As keyboardNames = helperfunction.getLogitechKey(_mseBF1KeyBinding.Grenade_Key)

                    color = provider.ColorFromHSV(_mseBF1KeyBinding.Grenade_Color + 180, 1.0, 1.0)
                    mse_core_Logitech.LogiLedSetLightingForKeyWithKeyName(GRENADE_ENABLE, (CInt(color.R) * 100) \ 255, (CInt(color.G) * 100) \ 255, (CInt(color.B) * 100) \ 255)
                    Threading.Thread.Sleep(speedLogitechAnimation)

                End If


                '''' COLTELLO
                If _mseBF1KeyBinding.Knife_Color_ON = True Then
                    Dim knife_ENABLE As keyboardNames = helperfunction.getLogitechKey(_mseBF1KeyBinding.Knife_Key)

                    color = provider.ColorFromHSV(_mseBF1KeyBinding.Knife_Color + 180, 1.0, 1.0)
                    mse_core_Logitech.LogiLedSetLightingForKeyWithKeyName(knife_ENABLE, (CInt(color.R) * 100) \ 255, (CInt(color.G) * 100) \ 255, (CInt(color.B) * 100) \ 255)
                    Threading.Thread.Sleep(speedLogitechAnimation)

                End If


                ''' MACRO AIM
                If _mseBF1UserOptions.Macro_Aim_Color_ON = True Then
                    ' The user-option keys start here and come after all the weapon-slot keys. If
                    ' one of these shares a key with a binding above, its colour wins.
                    Dim macroaim_ENABLE As keyboardNames = helperfunction.getLogitechKey(_mseBF1UserOptions.Macro_Aim_Key)

                    color = provider.ColorFromHSV(_mseBF1UserOptions.Macro_Aim_Color + 180, 1.0, 1.0)
                    mse_core_Logitech.LogiLedSetLightingForKeyWithKeyName(macroaim_ENABLE, (CInt(color.R) * 100) \ 255, (CInt(color.G) * 100) \ 255, (CInt(color.B) * 100) \ 255)
                    Threading.Thread.Sleep(speedLogitechAnimation)

                End If


                'MACRO AUTOBURST 1
                If _mseBF1UserOptions.Macro_Autoburst1_Color_ON = True Then
                    Dim macroautoburst1_ENABLE As keyboardNames = helperfunction.getLogitechKey(_mseBF1UserOptions.Macro_Autoburst1_Key)

                    color = provider.ColorFromHSV(_mseBF1UserOptions.Macro_Autoburst1_Color + 180, 1.0, 1.0)
                    mse_core_Logitech.LogiLedSetLightingForKeyWithKeyName(macroautoburst1_ENABLE, (CInt(color.R) * 100) \ 255, (CInt(color.G) * 100) \ 255, (CInt(color.B) * 100) \ 255)
                    Threading.Thread.Sleep(speedLogitechAnimation)
                End If

                'MACRO AUTOBURST 2
                If _mseBF1UserOptions.Macro_Autoburst2_Color_ON = True Then
                    Dim macroautoburst2_ENABLE As keyboardNames = helperfunction.getLogitechKey(_mseBF1UserOptions.Macro_Autoburst2_Key)

                    color = provider.ColorFromHSV(_mseBF1UserOptions.Macro_Autoburst2_Color + 180, 1.0, 1.0)
                    mse_core_Logitech.LogiLedSetLightingForKeyWithKeyName(macroautoburst2_ENABLE, (CInt(color.R) * 100) \ 255, (CInt(color.G) * 100) \ 255, (CInt(color.B) * 100) \ 255)
                    Threading.Thread.Sleep(speedLogitechAnimation)
                End If

                ''' MACRO EXPERT
                If _mseBF1UserOptions.Macro_Expert_Color_ON = True Then
                    Dim macroexpert_ENABLE As keyboardNames = helperfunction.getLogitechKey(_mseBF1UserOptions.Macro_Expert_Key)

                    color = provider.ColorFromHSV(_mseBF1UserOptions.Macro_Expert_Color + 180, 1.0, 1.0)
                    mse_core_Logitech.LogiLedSetLightingForKeyWithKeyName(macroexpert_ENABLE, (CInt(color.R) * 100) \ 255, (CInt(color.G) * 100) \ 255, (CInt(color.B) * 100) \ 255)
                    Threading.Thread.Sleep(speedLogitechAnimation)
                End If

                '' MACRO MODE NORMAL

                If _mseBF1UserOptions.Macro_Normal_Color_ON = True Then
                    Dim macronormal_ENABLE As keyboardNames = helperfunction.getLogitechKey(_mseBF1UserOptions.Macro_Normal_Key)

                    color = provider.ColorFromHSV(_mseBF1UserOptions.Macro_Normal_Color + 180, 1.0, 1.0)
                    mse_core_Logitech.LogiLedSetLightingForKeyWithKeyName(macronormal_ENABLE, (CInt(color.R) * 100) \ 255, (CInt(color.G) * 100) \ 255, (CInt(color.B) * 100) \ 255)
                    Threading.Thread.Sleep(speedLogitechAnimation)
                End If

                '' MACRO MODE NORMALBURST

                If _mseBF1UserOptions.Macro_NormalBurst_Color_ON = True Then
                    Dim macronormalburst_ENABLE As keyboardNames = helperfunction.getLogitechKey(_mseBF1UserOptions.Macro_NormalBurst_Key)

                    color = provider.ColorFromHSV(_mseBF1UserOptions.Macro_NormalBurst_Color + 180, 1.0, 1.0)
                    mse_core_Logitech.LogiLedSetLightingForKeyWithKeyName(macronormalburst_ENABLE, (CInt(color.R) * 100) \ 255, (CInt(color.G) * 100) \ 255, (CInt(color.B) * 100) \ 255)
                    Threading.Thread.Sleep(speedLogitechAnimation)
                End If

                '' MACRO ONE KEY START


                If _mseBF1UserOptions.Macro_OneKeyStart_Color_ON = True Then
                    Dim macrostartstop_ENABLE As keyboardNames = helperfunction.getLogitechKey(_mseBF1UserOptions.Macro_OneKeyStart_Key)

                    color = provider.ColorFromHSV(_mseBF1UserOptions.Macro_OneKeyStart_Color + 180, 1.0, 1.0)
                    mse_core_Logitech.LogiLedSetLightingForKeyWithKeyName(macrostartstop_ENABLE, (CInt(color.R) * 100) \ 255, (CInt(color.G) * 100) \ 255, (CInt(color.B) * 100) \ 255)
                    Threading.Thread.Sleep(speedLogitechAnimation)
                End If

                ' FUOCO _VIRTUALE

                If _mseBF1UserOptions.Keyboard_FireButton_Color_ON = True Then
                    ' The virtual fire button is coloured from the user options, not from the
                    ' key-binding DTO.
                    Dim virtualefire_ENABLE As keyboardNames = helperfunction.getLogitechKey(_mseBF1UserOptions.Keyboard_FireButton_Key)

                    color = provider.ColorFromHSV(_mseBF1UserOptions.Keyboard_FireButton_Color + 180, 1.0, 1.0)
                    mse_core_Logitech.LogiLedSetLightingForKeyWithKeyName(virtualefire_ENABLE, (CInt(color.R) * 100) \ 255, (CInt(color.G) * 100) \ 255, (CInt(color.B) * 100) \ 255)
                    Threading.Thread.Sleep(speedLogitechAnimation)
                End If

                ' AUTOSPOT MACRO


                If _mseBF1AutoSpotMacro.Autospot_Color_ON = True Then
                    ' The autospot, revive and turn blocks each read their own macro DTO. If any
                    ' of those fields is Nothing, the exception ends the pass here, leaving the
                    ' earlier keys lit and the later ones black.
                    Dim autospot_ENABLE As keyboardNames = helperfunction.getLogitechKey(_mseBF1AutoSpotMacro.AutoSpot_Key)

                    color = provider.ColorFromHSV(_mseBF1AutoSpotMacro.Autospot_Color + 180, 1.0, 1.0)
                    mse_core_Logitech.LogiLedSetLightingForKeyWithKeyName(autospot_ENABLE, (CInt(color.R) * 100) \ 255, (CInt(color.G) * 100) \ 255, (CInt(color.B) * 100) \ 255)
                    Threading.Thread.Sleep(speedLogitechAnimation)

                End If

                ' RIVIVE

                If _mseBF1ReviveMacro.Revive_Color_ON = True Then
                    Dim revivemacro_ENABLE As keyboardNames = helperfunction.getLogitechKey(_mseBF1ReviveMacro.Revive_Key)

                    color = provider.ColorFromHSV(_mseBF1ReviveMacro.Revive_Color + 180, 1.0, 1.0)
                    mse_core_Logitech.LogiLedSetLightingForKeyWithKeyName(revivemacro_ENABLE, (CInt(color.R) * 100) \ 255, (CInt(color.G) * 100) \ 255, (CInt(color.B) * 100) \ 255)
                    Threading.Thread.Sleep(speedLogitechAnimation)
                End If



                ' TURN_BACK

                If _mseBF1TurnMacro.Turn_Color_ON = True Then
                    Dim turnmacro_ENABLE As keyboardNames = helperfunction.getLogitechKey(_mseBF1TurnMacro.Turn_Key)

                    color = provider.ColorFromHSV(_mseBF1TurnMacro.Turn_Color + 180, 1.0, 1.0)
                    mse_core_Logitech.LogiLedSetLightingForKeyWithKeyName(turnmacro_ENABLE, (CInt(color.R) * 100) \ 255, (CInt(color.G) * 100) \ 255, (CInt(color.B) * 100) \ 255)
                    Threading.Thread.Sleep(speedLogitechAnimation)
                End If


                'GRENADE
                If _mseBF1KeyBinding.Grenade2_Color_ON = True Then
                    ' A second grenade binding with its own key and hue, coloured well after the
                    ' first grenade key. It overwrites the first one if both are bound to the same
                    ' key.
                    Dim Grenade_ENABLE As keyboardNames = helperfunction.getLogitechKey(_mseBF1KeyBinding.Grenade_Key2)

                    color = provider.ColorFromHSV(_mseBF1KeyBinding.Grenade_Color2 + 180, 1.0, 1.0)
                    mse_core_Logitech.LogiLedSetLightingForKeyWithKeyName(Grenade_ENABLE, (CInt(color.R) * 100) \ 255, (CInt(color.G) * 100) \ 255, (CInt(color.B) * 100) \ 255)
                    Threading.Thread.Sleep(speedLogitechAnimation)
                End If

                'KNIFE
                If _mseBF1KeyBinding.Knife2_Color_ON = True Then
                    Dim knife_ENABLE As keyboardNames = helperfunction.getLogitechKey(_mseBF1KeyBinding.Knife_Key2)

                    color = provider.ColorFromHSV(_mseBF1KeyBinding.Knife_Color2 + 180, 1.0, 1.0)
                    mse_core_Logitech.LogiLedSetLightingForKeyWithKeyName(knife_ENABLE, (CInt(color.R) * 100) \ 255, (CInt(color.G) * 100) \ 255, (CInt(color.B) * 100) \ 255)
                    Threading.Thread.Sleep(speedLogitechAnimation)
                End If

                'CROUCH
                If _mseBF1KeyBinding.Crouch_Color_ON = True Then
                    ' Stance, reload, fire-mode and gas-mask keys follow, each in the plain +180
                    ' pattern with no state dependency.
                    Dim crouch_ENABLE As keyboardNames = helperfunction.getLogitechKey(_mseBF1KeyBinding.Crouch_Key)

                    color = provider.ColorFromHSV(_mseBF1KeyBinding.Crouch_Color + 180, 1.0, 1.0)
                    mse_core_Logitech.LogiLedSetLightingForKeyWithKeyName(crouch_ENABLE, (CInt(color.R) * 100) \ 255, (CInt(color.G) * 100) \ 255, (CInt(color.B) * 100) \ 255)
                    Threading.Thread.Sleep(speedLogitechAnimation)
                End If

                'PRONE
                If _mseBF1KeyBinding.Prone_Color_ON = True Then
                    Dim prone_ENABLE As keyboardNames = helperfunction.getLogitechKey(_mseBF1KeyBinding.Prone_Key)

                    color = provider.ColorFromHSV(_mseBF1KeyBinding.Prone_Color + 180, 1.0, 1.0)
                    mse_core_Logitech.LogiLedSetLightingForKeyWithKeyName(prone_ENABLE, (CInt(color.R) * 100) \ 255, (CInt(color.G) * 100) \ 255, (CInt(color.B) * 100) \ 255)
                    Threading.Thread.Sleep(speedLogitechAnimation)
                End If

                'RELOAD
                If _mseBF1KeyBinding.Reload_Color_ON = True Then
                    Dim reload_ENABLE As keyboardNames = helperfunction.getLogitechKey(_mseBF1KeyBinding.Reload_Key)

                    color = provider.ColorFromHSV(_mseBF1KeyBinding.Reload_Color + 180, 1.0, 1.0)
                    mse_core_Logitech.LogiLedSetLightingForKeyWithKeyName(reload_ENABLE, (CInt(color.R) * 100) \ 255, (CInt(color.G) * 100) \ 255, (CInt(color.B) * 100) \ 255)
                    Threading.Thread.Sleep(speedLogitechAnimation)
                End If

                'FIREMODE
                If _mseBF1KeyBinding.FireMode_Color_ON = True Then
                    Dim firemode_ENABLE As keyboardNames = helperfunction.getLogitechKey(_mseBF1KeyBinding.FireMode_Key)

                    color = provider.ColorFromHSV(_mseBF1KeyBinding.FireMode_Color + 180, 1.0, 1.0)
                    mse_core_Logitech.LogiLedSetLightingForKeyWithKeyName(firemode_ENABLE, (CInt(color.R) * 100) \ 255, (CInt(color.G) * 100) \ 255, (CInt(color.B) * 100) \ 255)
                    Threading.Thread.Sleep(speedLogitechAnimation)
                End If

                'GASMASK
                If _mseBF1KeyBinding.GasMask_Color_ON = True Then
                    Dim gasmask_ENABLE As keyboardNames = helperfunction.getLogitechKey(_mseBF1KeyBinding.GasMask_Key)

                    color = provider.ColorFromHSV(_mseBF1KeyBinding.GasMask_Color + 180, 1.0, 1.0)
                    mse_core_Logitech.LogiLedSetLightingForKeyWithKeyName(gasmask_ENABLE, (CInt(color.R) * 100) \ 255, (CInt(color.G) * 100) \ 255, (CInt(color.B) * 100) \ 255)
                    Threading.Thread.Sleep(speedLogitechAnimation)
                End If


                'EACTION
                If _mseBF1KeyBinding.EAction_Color_ON = True Then
                    Dim eaction_ENABLE As keyboardNames = helperfunction.getLogitechKey(_mseBF1KeyBinding.EAction_Key)

                    color = provider.ColorFromHSV(_mseBF1KeyBinding.EAction_Color + 180, 1.0, 1.0)
                    mse_core_Logitech.LogiLedSetLightingForKeyWithKeyName(eaction_ENABLE, (CInt(color.R) * 100) \ 255, (CInt(color.G) * 100) \ 255, (CInt(color.B) * 100) \ 255)
                    Threading.Thread.Sleep(speedLogitechAnimation)
                End If


                'SCOREBOARD
                If _mseBF1KeyBinding.Scoreboard_Color_ON = True Then
                    ' Scoreboard, menu and map keys share the same fixed-offset treatment.
                    Dim scoreboard_ENABLE As keyboardNames = helperfunction.getLogitechKey(_mseBF1KeyBinding.ScoreBoard_Key)

                    color = provider.ColorFromHSV(_mseBF1KeyBinding.ScoreBoard_Color + 180, 1.0, 1.0)
                    mse_core_Logitech.LogiLedSetLightingForKeyWithKeyName(scoreboard_ENABLE, (CInt(color.R) * 100) \ 255, (CInt(color.G) * 100) \ 255, (CInt(color.B) * 100) \ 255)
                    Threading.Thread.Sleep(speedLogitechAnimation)
                End If

                'MENU
                If _mseBF1KeyBinding.Menu_Color_ON = True Then
                    Dim menu_ENABLE As keyboardNames = helperfunction.getLogitechKey(_mseBF1KeyBinding.Menu_Key)

                    color = provider.ColorFromHSV(_mseBF1KeyBinding.Menu_Color + 180, 1.0, 1.0)
                    mse_core_Logitech.LogiLedSetLightingForKeyWithKeyName(menu_ENABLE, (CInt(color.R) * 100) \ 255, (CInt(color.G) * 100) \ 255, (CInt(color.B) * 100) \ 255)
                    Threading.Thread.Sleep(speedLogitechAnimation)
                End If

                'MAPZOOM
                If _mseBF1KeyBinding.MapZoom_Color_ON = True Then
                    Dim mapzoom_ENABLE As keyboardNames = helperfunction.getLogitechKey(_mseBF1KeyBinding.MapZoom_Key)

                    color = provider.ColorFromHSV(_mseBF1KeyBinding.MapZoom_Color + 180, 1.0, 1.0)
                    mse_core_Logitech.LogiLedSetLightingForKeyWithKeyName(mapzoom_ENABLE, (CInt(color.R) * 100) \ 255, (CInt(color.G) * 100) \ 255, (CInt(color.B) * 100) \ 255)
                    Threading.Thread.Sleep(speedLogitechAnimation)
                End If

                'FULL MAP
                If _mseBF1KeyBinding.FullMap_Color_ON = True Then
                    Dim fullmap_ENABLE As keyboardNames = helperfunction.getLogitechKey(_mseBF1KeyBinding.FullMap_Key)

                    color = provider.ColorFromHSV(_mseBF1KeyBinding.FullMap_Color + 180, 1.0, 1.0)
                    mse_core_Logitech.LogiLedSetLightingForKeyWithKeyName(fullmap_ENABLE, (CInt(color.R) * 100) \ 255, (CInt(color.G) * 100) \ 255, (CInt(color.B) * 100) \ 255)
                    Threading.Thread.Sleep(speedLogitechAnimation)
                End If

                'STEADY
                If _mseBF1KeyBinding.SteadyScope_Color_ON = True Then
                    Dim steadyscope_ENABLE As keyboardNames = helperfunction.getLogitechKey(_mseBF1KeyBinding.SteadyScope_Key)

                    color = provider.ColorFromHSV(_mseBF1KeyBinding.SteadyScope_Color + 180, 1.0, 1.0)
                    mse_core_Logitech.LogiLedSetLightingForKeyWithKeyName(steadyscope_ENABLE, (CInt(color.R) * 100) \ 255, (CInt(color.G) * 100) \ 255, (CInt(color.B) * 100) \ 255)
                    Threading.Thread.Sleep(speedLogitechAnimation)
                End If

                'JUMP
                If _mseBF1KeyBinding.Jump_Color_ON = True Then
                    Dim jump_ENABLE As keyboardNames = helperfunction.getLogitechKey(_mseBF1KeyBinding.Jump_Key)

                    color = provider.ColorFromHSV(_mseBF1KeyBinding.Jump_Color + 180, 1.0, 1.0)
                    mse_core_Logitech.LogiLedSetLightingForKeyWithKeyName(jump_ENABLE, (CInt(color.R) * 100) \ 255, (CInt(color.G) * 100) \ 255, (CInt(color.B) * 100) \ 255)
                    Threading.Thread.Sleep(speedLogitechAnimation)
                End If


                'DEBUG KEY
                If _mseBF1KeyBinding.Debug_Color_ON = True Then
                    ' The three debug bindings are coloured last, so any of them overrides an
                    ' earlier binding on the same key.
                    Dim debug_ENABLE As keyboardNames = helperfunction.getLogitechKey(_mseBF1KeyBinding.Debug_Key)

                    color = provider.ColorFromHSV(_mseBF1KeyBinding.Debug_Color + 180, 1.0, 1.0)
                    mse_core_Logitech.LogiLedSetLightingForKeyWithKeyName(debug_ENABLE, (CInt(color.R) * 100) \ 255, (CInt(color.G) * 100) \ 255, (CInt(color.B) * 100) \ 255)
                    Threading.Thread.Sleep(speedLogitechAnimation)
                End If

                'DEBUG MODIFIER KEY
                If _mseBF1KeyBinding.Debug_Modifier_Color_ON = True Then
                    Dim debugmodifier_ENABLE As keyboardNames = helperfunction.getLogitechKey(_mseBF1KeyBinding.Debug_Modifier_Key)

                    color = provider.ColorFromHSV(_mseBF1KeyBinding.Debug_Modifier_Color + 180, 1.0, 1.0)
                    mse_core_Logitech.LogiLedSetLightingForKeyWithKeyName(debugmodifier_ENABLE, (CInt(color.R) * 100) \ 255, (CInt(color.G) * 100) \ 255, (CInt(color.B) * 100) \ 255)
                    Threading.Thread.Sleep(speedLogitechAnimation)
                End If


                'DEBUG CLOSE KEY
                If _mseBF1KeyBinding.Debug_Close_Color_ON = True Then
                    Dim debugclose_ENABLE As keyboardNames = helperfunction.getLogitechKey(_mseBF1KeyBinding.Debug_Close_Key)

                    color = provider.ColorFromHSV(_mseBF1KeyBinding.Debug_Close_Color + 180, 1.0, 1.0)
                    mse_core_Logitech.LogiLedSetLightingForKeyWithKeyName(debugclose_ENABLE, (CInt(color.R) * 100) \ 255, (CInt(color.G) * 100) \ 255, (CInt(color.B) * 100) \ 255)
                    Threading.Thread.Sleep(speedLogitechAnimation)
                End If




            Else
                ' Keyboards of any other device type ignore every key binding. The whole device
                ' takes the selected loadout's hue with the same 180/360 rule as the per-key
                ' loadout highlight, so it changes colour with Active.
                Dim varcolor = 180
                If Active = True Then
                    varcolor = 360
                End If

                color = provider.ColorFromHSV(_selectedLoadout.Loadout_Primary_Color + varcolor, 1.0, 1.0)
                ' The target is set before the whole-device colour, so the following call applies
                ' to that target.
                mse_core_Logitech.LogiLedSetTargetDevice(3)
                ' One call colours everything the target covers, using the same 0–100 channel
                ' scaling as the per-key calls.
                mse_core_Logitech.LogiLedSetLighting((CInt(color.R) * 100) \ 255, (CInt(color.G) * 100) \ 255, (CInt(color.B) * 100) \ 255)

            End If
            ' One more pause in both branches, so the mouse refresh starts after the keyboard has
            ' settled.
            Threading.Thread.Sleep(speedLogitechAnimation)

            ' The mouse refresh runs only after a keyboard pass that finished without an
            ' exception, since any throw above skips straight to the Catch.
            If _modeMouse = ModeDevice.Logitech Then
                InitLightForMouseLogitech()
            End If



            ' These disposals are reached only when nothing above throws.
            provider.Dispose()
            provider = Nothing

            helperfunction.Dispose()
            helperfunction = Nothing

        Catch ex As Exception

        End Try
    End Sub
#End Region

End Class
