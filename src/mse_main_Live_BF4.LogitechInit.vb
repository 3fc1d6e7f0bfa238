Imports System.Runtime.CompilerServices
Imports System.ServiceModel
Imports Corale.Colore.Core
Imports Mse.Net.XInputWrapper

Partial Public Class mse_main_Live_BF4
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Milliseconds the calling thread sleeps after each key is written, so the keys light up one
    ''' after another rather than all at once. For example, with 25 and twenty enabled bindings, the
    ''' per-key pass blocks for about half a second, plus one more pause at the end. A value of -1
    ''' blocks forever. Any other negative value makes Thread.Sleep throw, which the Catch swallows,
    ''' so lighting stops at the first enabled key.
    ''' </summary>
    Private speedLogitechAnimation As Integer
    ''' <summary>
    ''' When True, the selected loadout key (per-key keyboards) or the whole keyboard (other
    ''' keyboards) is coloured with the 360 hue offset instead of the usual 180.
    ''' </summary>
    Private Active As Boolean
    ''' <summary>
    ''' Current slot, 1 to 6. It picks the two lower LCD lines and decides whether the Primary key
    ''' (slot 1) or the Secondary key (slot 2) gets the 360 offset. Any other value leaves both LCD
    ''' lines empty and highlights neither key.
    ''' </summary>
    Private ActiveSkiPosition As Integer
    ''' <summary>
    ''' Only the Logitech value is checked here; it makes the mouse lighting run after the keyboard
    ''' pass.
    ''' </summary>
    Private _modeMouse As ModeDevice
    ''' <summary>
    ''' Every profile in this list has its Class_Key lit when its Class_Color_ON is True, before the
    ''' selected profile's key is written again over it.
    ''' </summary>
    Public _mseBF4Profiles As MseService.ArrayOfMseBF4ProfileDto
    ''' <summary>
    ''' Holds a key, a colour and an on flag for each game action; each flag gates one lighting
    ''' block in the per-key pass.
    ''' </summary>
    Public _mseBF4KeyBinding As MseService.mseBF4KeyBindingDto
    ''' <summary>
    ''' Supplies the macro-control keys and the keyboard fire button, each with its own on flag and
    ''' colour.
    ''' </summary>
    Public _mseBF4UserOptions As MseService.mseBF4UserOptionDto
    ''' <summary>
    ''' This and the next two DTOs contribute one lit key each when their flag is on.
    ''' </summary>
    Public _mseBF4AutoSpotMacro As MseService.mseBF4AutoSpotMacroDto
    Public _mseBF4ReviveMacro As MseService.mseBF4ReviveMacroDto
    Public _mseBF4TurnMacro As MseService.mseBF4TurnMacroDto
    ''' <summary>
    ''' Only Class_Name is read here, for the second LCD line.
    ''' </summary>
    Public _selectedclass As MseService.mseBF4ClassDto
    ''' <summary>
    ''' Loadout_Primary_Color tints the weapon lines on a colour LCD and sets the highlight or
    ''' whole-keyboard colour; Loadout_Key is written again after the loadout loop.
    ''' </summary>
    Public _selectedLoadout As MseService.mseBF4MacroDto
    ''' <summary>
    ''' Read only for slots 1 and 2, whose fourth LCD line shows Weapon_Name.
    ''' </summary>
    Public _selectedweapon As MseService.mseBF4WeaponDto
    ''' <summary>
    ''' Logitech_DeviceType decides between lighting keys one by one (exactly 4) and setting one
    ''' colour for the whole keyboard (any other value).
    ''' </summary>
    Private _findkeyb As MseService.mseSupportedKeyboardDto
    ''' <summary>
    ''' LCD target for Lcd_UpdateEnabledLoadout; nothing drawn through it shows until its Update
    ''' call.
    ''' </summary>
    Private mse_core_logitech_LCD As LogiLcd
    ''' <summary>
    ''' Only COLOR selects the tinted text path; every other value falls to the monochrome calls.
    ''' </summary>
    Public _localLCDTYPE As LCD_TYPE
    ''' <summary>
    ''' Class_Color tints the class lines on a colour LCD, and Class_Key is written with the 360
    ''' offset after all profile keys are lit.
    ''' </summary>
    Public _selectedprofile As MseService.mseBF4ProfileDto
    ''' <summary>
    ''' Each loadout here gets its Loadout_Key lit with the 180 offset, before the selected loadout
    ''' is written over it.
    ''' </summary>
    Public _loadoutmacros As List(Of MseService.mseBF4MacroDto)

    ''' <summary>
    ''' Redraws the LCD with four lines: a fixed label, the selected class name, the macro state and
    ''' the current slot name. The last two come from ActiveSkiPosition, so that field must be set
    ''' before the call. Any exception, such as a null reference from an unset selection field, is
    ''' swallowed and ends the method before Update, so the screen is not refreshed.
    ''' </summary>
    Private Sub Lcd_UpdateEnabledLoadout()
        Dim mse_core_lcg_skin_provider As Mse_LocalDB.mse_SkinProvider = Nothing
        Dim startBitmap As Bitmap = Nothing
        Try
            ' A new skin provider is created on each call and is used only for its ColorFromHSV
            ' conversion.
            mse_core_lcg_skin_provider = New Mse_LocalDB.mse_SkinProvider
            ' A 320 by 240 bitmap cleared to black is the background in both paths, so the text is
            ' drawn over a blank screen rather than an earlier image.
            startBitmap = New Bitmap(320, 240)
            ' The Using block disposes only the Graphics after the clear; the bitmap stays alive
            ' for the background calls below.
            Using g As Graphics = Graphics.FromImage(startBitmap)
                g.Clear(Color.Black)
            End Using

            ' Reused for three colours in turn: the title, the class lines, then the weapon lines.
            Dim completeC As Color
            Dim weaponStats As String = ""
            Dim weaponName As String = ""
            ' Slots 1 and 2 show the weapon name with the macro enabled, and slots 3 to 6 show a
            ' fixed slot label with the macro paused. For example, position 5 gives "Macro Paused"
            ' over "Grenade". Outside 1 to 6, both strings keep their empty start values.
            If (ActiveSkiPosition = 1) Then
                weaponStats = "Macro Enabled - Primary"
                ' If _selectedweapon is Nothing, this throws and the Catch ends the method, so
                ' slots 1 and 2 need a selected weapon for the LCD to refresh.
                weaponName = _selectedweapon.Weapon_Name
            ElseIf (ActiveSkiPosition = 2) Then
                weaponStats = "Macro Enabled - Secondary"
                weaponName = _selectedweapon.Weapon_Name
            ElseIf (ActiveSkiPosition = 3) Then
                weaponStats = "Macro Paused"
                weaponName = "Gadget One"
            ElseIf (ActiveSkiPosition = 4) Then
                weaponStats = "Macro Paused"
                weaponName = "Gadget Two"
            ElseIf (ActiveSkiPosition = 5) Then
                weaponStats = "Macro Paused"
                weaponName = "Grenade"
            ElseIf (ActiveSkiPosition = 6) Then
                weaponStats = "Macro Paused"
                weaponName = "Knife"
            End If
            ' On colour screens every line is tinted. Each hue gets 180 added before conversion,
            ' and each RGB byte is scaled to 0 to 100 by integer division. For example, 255
            ' becomes 100 and 128 becomes 12800 \ 255 = 50.
            If (_localLCDTYPE = LCD_TYPE.COLOR) Then
                mse_core_logitech_LCD.SetColorBackground(startBitmap)
                completeC = mse_core_lcg_skin_provider.ColorFromHSV(mse_light_color + 180, 1, 1)
                ' The title hue comes from mse_light_color, so the title tint does not follow the
                ' class or the loadout.
                Call mse_core_logitech_LCD.SetColorTitle("MSE ProGaming", ((completeC.R * 100) \ 255), ((completeC.G * 100) \ 255), ((completeC.B * 100) \ 255))
                ' Both class lines share the selected profile's colour.
                completeC = mse_core_lcg_skin_provider.ColorFromHSV(_selectedprofile.Class_Color + 180, 1, 1)
                Call mse_core_logitech_LCD.SetColorText(COLOR_TEXT_LINE.LINE_0, "Class Active", ((completeC.R * 100) \ 255), ((completeC.G * 100) \ 255), ((completeC.B * 100) \ 255))
                Call mse_core_logitech_LCD.SetColorText(COLOR_TEXT_LINE.LINE_1, _selectedclass.Class_Name, ((completeC.R * 100) \ 255), ((completeC.G * 100) \ 255), ((completeC.B * 100) \ 255))
                ' The weapon lines always use the loadout's primary colour with the 180 offset,
                ' whatever Active holds, so the LCD does not show the highlight the keyboard gets.
                completeC = mse_core_lcg_skin_provider.ColorFromHSV(_selectedLoadout.Loadout_Primary_Color + 180, 1, 1)
                Call mse_core_logitech_LCD.SetColorText(COLOR_TEXT_LINE.LINE_2, weaponStats, ((completeC.R * 100) \ 255), ((completeC.G * 100) \ 255), ((completeC.B * 100) \ 255))
                Call mse_core_logitech_LCD.SetColorText(COLOR_TEXT_LINE.LINE_3, weaponName, ((completeC.R * 100) \ 255), ((completeC.G * 100) \ 255), ((completeC.B * 100) \ 255))
            Else
                ' Monochrome screens get the same four strings without colour, over the same black
                ' bitmap.
                mse_core_logitech_LCD.SetMonoBackground(startBitmap)
                Call mse_core_logitech_LCD.SetMonoText(MONO_TEXT_LINE.LINE_0, "Class Active")
                Call mse_core_logitech_LCD.SetMonoText(MONO_TEXT_LINE.LINE_1, _selectedclass.Class_Name)
                Call mse_core_logitech_LCD.SetMonoText(MONO_TEXT_LINE.LINE_2, weaponStats)
                Call mse_core_logitech_LCD.SetMonoText(MONO_TEXT_LINE.LINE_3, weaponName)
            End If
            ' Pushes the background and all four lines to the screen; without it the calls above
            ' have no visible effect.
            mse_core_logitech_LCD.Update()
        Catch ex As Exception

        Finally
            If mse_core_lcg_skin_provider IsNot Nothing Then
                mse_core_lcg_skin_provider.Dispose()
            End If
            If startBitmap IsNot Nothing Then
                startBitmap.Dispose()
            End If
        End Try
    End Sub

#Region "LOGITECH"
    ''' <summary>
    ''' Paints the keyboard, and the mouse in Logitech mouse mode, to match the current profile. On
    ''' keyboards whose stored device type is 4, it blanks every key and then lights each enabled
    ''' binding in a fixed order, pausing speedLogitechAnimation after each one. Other keyboards get
    ''' one colour taken from the selected loadout. A later write to a key replaces an earlier one,
    ''' which is how the selected class and loadout override the colours their loops gave them. All
    ''' profile and DTO fields must be set first; any exception stops the pass where it is and is
    ''' swallowed, leaving the keys written so far lit.
    ''' </summary>
    Private Sub InitLightForLogitech_RGBxKey()
        Dim mse_core_helper As mse_core_helper = Nothing
        Dim mse_core_lcg_skin_provider As Mse_LocalDB.mse_SkinProvider = Nothing
        Try
            ' Translates each stored key value into the keyboardNames entry that the LED call
            ' takes, through getLogitechKey.
            mse_core_helper = New mse_core_helper
            mse_core_lcg_skin_provider = New Mse_LocalDB.mse_SkinProvider
            ' Holds the colour of the key being written. Every write scales R, G and B with (x *
            ' 100) \ 255; for example, a converted colour of 255, 64, 0 is sent as 100, 25, 0.
            Dim completeC As Color


            ' The per-key path runs only when the stored device type is exactly 4; the Else branch
            ' handles every other value.
            If (_findkeyb.Logitech_DeviceType = 4) Then

                ' Writes 0, 0, 0 to every keyboardNames value, so keys bound in an earlier layout
                ' but not in this one go dark instead of keeping their old colours.
                Dim lista = [Enum].GetValues(GetType(keyboardNames))
                For Each i As Integer In lista
                    Call mse_core_Logitech.LogiLedSetLightingForKeyWithKeyName(CType(i, keyboardNames), 0, 0, 0)
                Next
                ' The target device is set after the blanking loop and before any coloured key, so
                ' every coloured write below goes to device type 4.
                Call mse_core_Logitech.LogiLedSetTargetDevice(4)
                ' The first pass lights every class key with the 180 offset, including the
                ' selected class, whose key is written again just below.
                For Each MseBF4ClassInProfile As MseService.mseBF4ProfileDto In _mseBF4Profiles
                    If (MseBF4ClassInProfile.Class_Color_ON = True) Then
                        Dim toSetOnQwerty As keyboardNames
                        toSetOnQwerty = mse_core_helper.getLogitechKey(MseBF4ClassInProfile.Class_Key)
                        completeC = mse_core_lcg_skin_provider.ColorFromHSV(MseBF4ClassInProfile.Class_Color + 180, 1, 1)
                        Call mse_core_Logitech.LogiLedSetLightingForKeyWithKeyName(toSetOnQwerty, ((completeC.R * 100) \ 255), ((completeC.G * 100) \ 255), ((completeC.B * 100) \ 255))
                        ' The pause after each key gives the visible one-by-one fill; disabled
                        ' bindings are skipped with no pause.
                        System.Threading.Thread.Sleep(speedLogitechAnimation)
                    End If
                Next
                ' Writes the selected class key again with the 360 offset, replacing the colour
                ' the loop gave it. When its flag is False, the key keeps whatever the loop wrote.
                If (_selectedprofile.Class_Color_ON = True) Then
                    Dim toSetOnQwerty As keyboardNames
                    toSetOnQwerty = mse_core_helper.getLogitechKey(_selectedprofile.Class_Key)
                    ' The offset here is 180 more than the one used in the loop, and that
                    ' difference is what sets the selected class apart from the other class keys.
                    completeC = mse_core_lcg_skin_provider.ColorFromHSV(_selectedprofile.Class_Color + 360, 1, 1)
                    Call mse_core_Logitech.LogiLedSetLightingForKeyWithKeyName(toSetOnQwerty, ((completeC.R * 100) \ 255), ((completeC.G * 100) \ 255), ((completeC.B * 100) \ 255))
                    System.Threading.Thread.Sleep(speedLogitechAnimation)
                End If

                ' Lights each loadout of the class with its primary colour and the 180 offset; the
                ' selected loadout key is written again after this loop.
                For Each loadoutInClass As MseService.mseBF4MacroDto In _loadoutmacros
                    If (loadoutInClass.Loadout_Primary_Color_ON = True) Then
                        Dim toSetOnQwerty As keyboardNames
                        toSetOnQwerty = mse_core_helper.getLogitechKey(loadoutInClass.Loadout_Key)
                        completeC = mse_core_lcg_skin_provider.ColorFromHSV(loadoutInClass.Loadout_Primary_Color + 180, 1, 1)
                        Call mse_core_Logitech.LogiLedSetLightingForKeyWithKeyName(toSetOnQwerty, ((completeC.R * 100) \ 255), ((completeC.G * 100) \ 255), ((completeC.B * 100) \ 255))
                        System.Threading.Thread.Sleep(speedLogitechAnimation)
                    End If
                Next

                ' With Active False, the selected loadout key gets the same 180 offset as in the
                ' loop and looks like the others. It stands out only when Active is True and the
                ' offset becomes 360.
                If (_selectedLoadout.Loadout_Primary_Color_ON = True) Then
                    Dim toSetOnQwerty As keyboardNames
                    toSetOnQwerty = mse_core_helper.getLogitechKey(_selectedLoadout.Loadout_Key)
                    Dim add As Integer = 180
                    If (Active = True) Then
                        add = 360
                    End If
                    completeC = mse_core_lcg_skin_provider.ColorFromHSV(_selectedLoadout.Loadout_Primary_Color + add, 1, 1)
                    Call mse_core_Logitech.LogiLedSetLightingForKeyWithKeyName(toSetOnQwerty, ((completeC.R * 100) \ 255), ((completeC.G * 100) \ 255), ((completeC.B * 100) \ 255))
                    System.Threading.Thread.Sleep(speedLogitechAnimation)
                End If

                ' From here each binding block follows one pattern: skip unless its flag is on,
                ' map its key, convert its colour with the 180 offset, write, then pause. Because
                ' the order is fixed, a key shared by two bindings ends up with the colour of the
                ' later block. For example, a key bound to both a loadout and Foward shows the
                ' Foward colour.
                If (_mseBF4KeyBinding.Foward_Color_ON = True) Then
                    Dim toSetOnQwerty As keyboardNames
                    toSetOnQwerty = mse_core_helper.getLogitechKey(_mseBF4KeyBinding.Foward_Key)
                    completeC = mse_core_lcg_skin_provider.ColorFromHSV(_mseBF4KeyBinding.Foward_Color + 180, 1, 1)
                    Call mse_core_Logitech.LogiLedSetLightingForKeyWithKeyName(toSetOnQwerty, ((completeC.R * 100) \ 255), ((completeC.G * 100) \ 255), ((completeC.B * 100) \ 255))
                    System.Threading.Thread.Sleep(speedLogitechAnimation)
                End If

                If (_mseBF4KeyBinding.Backward_Color_ON = True) Then
                    Dim toSetOnQwerty As keyboardNames
                    toSetOnQwerty = mse_core_helper.getLogitechKey(_mseBF4KeyBinding.Backward_Key)
                    completeC = mse_core_lcg_skin_provider.ColorFromHSV(_mseBF4KeyBinding.Backward_Color + 180, 1, 1)
                    Call mse_core_Logitech.LogiLedSetLightingForKeyWithKeyName(toSetOnQwerty, ((completeC.R * 100) \ 255), ((completeC.G * 100) \ 255), ((completeC.B * 100) \ 255))
                    System.Threading.Thread.Sleep(speedLogitechAnimation)
                End If

                If (_mseBF4KeyBinding.StrafeLeft_Color_ON = True) Then
                    Dim toSetOnQwerty As keyboardNames
                    toSetOnQwerty = mse_core_helper.getLogitechKey(_mseBF4KeyBinding.StrafeLeft_Key)
                    completeC = mse_core_lcg_skin_provider.ColorFromHSV(_mseBF4KeyBinding.StrafeLeft_Color + 180, 1, 1)
                    Call mse_core_Logitech.LogiLedSetLightingForKeyWithKeyName(toSetOnQwerty, ((completeC.R * 100) \ 255), ((completeC.G * 100) \ 255), ((completeC.B * 100) \ 255))
                    System.Threading.Thread.Sleep(speedLogitechAnimation)
                End If

                If (_mseBF4KeyBinding.StrafeRight_Color_ON = True) Then
                    Dim toSetOnQwerty As keyboardNames
                    toSetOnQwerty = mse_core_helper.getLogitechKey(_mseBF4KeyBinding.StrafeRight_Key)
                    completeC = mse_core_lcg_skin_provider.ColorFromHSV(_mseBF4KeyBinding.StrafeRight_Color + 180, 1, 1)
                    Call mse_core_Logitech.LogiLedSetLightingForKeyWithKeyName(toSetOnQwerty, ((completeC.R * 100) \ 255), ((completeC.G * 100) \ 255), ((completeC.B * 100) \ 255))
                    System.Threading.Thread.Sleep(speedLogitechAnimation)
                End If

                ' Primary and Secondary are the only bindings whose offset depends on
                ' ActiveSkiPosition: slot 1 gives Primary the 360 offset, and every other slot
                ' gives it the usual 180.
                If (_mseBF4KeyBinding.Primary_Color_ON = True) Then
                    Dim toSetOnQwerty As keyboardNames
                    toSetOnQwerty = mse_core_helper.getLogitechKey(_mseBF4KeyBinding.Primary_Key)
                    If (ActiveSkiPosition = 1) Then
                        completeC = mse_core_lcg_skin_provider.ColorFromHSV(_mseBF4KeyBinding.Primary_Color + 360, 1, 1)

                    Else
                        completeC = mse_core_lcg_skin_provider.ColorFromHSV(_mseBF4KeyBinding.Primary_Color + 180, 1, 1)
                    End If

                    Call mse_core_Logitech.LogiLedSetLightingForKeyWithKeyName(toSetOnQwerty, ((completeC.R * 100) \ 255), ((completeC.G * 100) \ 255), ((completeC.B * 100) \ 255))
                    System.Threading.Thread.Sleep(speedLogitechAnimation)
                End If

                ' Same rule as Primary, with slot 2 selecting the 360 offset.
                If (_mseBF4KeyBinding.Secondary_Color_ON = True) Then
                    Dim toSetOnQwerty As keyboardNames
                    toSetOnQwerty = mse_core_helper.getLogitechKey(_mseBF4KeyBinding.Secondary_Key)

                    If (ActiveSkiPosition = 2) Then
                        completeC = mse_core_lcg_skin_provider.ColorFromHSV(_mseBF4KeyBinding.Secondary_Color + 360, 1, 1)
                    Else
                        completeC = mse_core_lcg_skin_provider.ColorFromHSV(_mseBF4KeyBinding.Secondary_Color + 180, 1, 1)
                    End If

                    Call mse_core_Logitech.LogiLedSetLightingForKeyWithKeyName(toSetOnQwerty, ((completeC.R * 100) \ 255), ((completeC.G * 100) \ 255), ((completeC.B * 100) \ 255))
                    System.Threading.Thread.Sleep(speedLogitechAnimation)
                End If

                ' The gadget, grenade and knife keys always use the 180 offset; although the LCD
                ' names these slots, their keys are never highlighted.
                If (_mseBF4KeyBinding.GadgetOne_Color_ON = True) Then
                    Dim toSetOnQwerty As keyboardNames
                    toSetOnQwerty = mse_core_helper.getLogitechKey(_mseBF4KeyBinding.GadgetOne_Key)
                    completeC = mse_core_lcg_skin_provider.ColorFromHSV(_mseBF4KeyBinding.GadgetOne_Color + 180, 1, 1)
                    Call mse_core_Logitech.LogiLedSetLightingForKeyWithKeyName(toSetOnQwerty, ((completeC.R * 100) \ 255), ((completeC.G * 100) \ 255), ((completeC.B * 100) \ 255))
                    System.Threading.Thread.Sleep(speedLogitechAnimation)
                End If

                If (_mseBF4KeyBinding.GadgetTwo_Color_ON = True) Then
                    Dim toSetOnQwerty As keyboardNames
                    toSetOnQwerty = mse_core_helper.getLogitechKey(_mseBF4KeyBinding.GadgetTwo_Key)
                    completeC = mse_core_lcg_skin_provider.ColorFromHSV(_mseBF4KeyBinding.GadgetTwo_Color + 180, 1, 1)
                    Call mse_core_Logitech.LogiLedSetLightingForKeyWithKeyName(toSetOnQwerty, ((completeC.R * 100) \ 255), ((completeC.G * 100) \ 255), ((completeC.B * 100) \ 255))
                    System.Threading.Thread.Sleep(speedLogitechAnimation)
                End If

                If (_mseBF4KeyBinding.Grenade_Color_ON = True) Then
                    Dim toSetOnQwerty As keyboardNames
                    toSetOnQwerty = mse_core_helper.getLogitechKey(_mseBF4KeyBinding.Grenade_Key)
                    completeC = mse_core_lcg_skin_provider.ColorFromHSV(_mseBF4KeyBinding.Grenade_Color + 180, 1, 1)
                    Call mse_core_Logitech.LogiLedSetLightingForKeyWithKeyName(toSetOnQwerty, ((completeC.R * 100) \ 255), ((completeC.G * 100) \ 255), ((completeC.B * 100) \ 255))
                    System.Threading.Thread.Sleep(speedLogitechAnimation)
                End If

                If (_mseBF4KeyBinding.Knife_Color_ON = True) Then
                    Dim toSetOnQwerty As keyboardNames
                    toSetOnQwerty = mse_core_helper.getLogitechKey(_mseBF4KeyBinding.Knife_Key)
                    completeC = mse_core_lcg_skin_provider.ColorFromHSV(_mseBF4KeyBinding.Knife_Color + 180, 1, 1)
                    Call mse_core_Logitech.LogiLedSetLightingForKeyWithKeyName(toSetOnQwerty, ((completeC.R * 100) \ 255), ((completeC.G * 100) \ 255), ((completeC.B * 100) \ 255))
                    System.Threading.Thread.Sleep(speedLogitechAnimation)
                End If

                ' The macro-control keys from the user options follow, in the same skip, map,
                ' convert, write and pause pattern.
                If (_mseBF4UserOptions.Macro_Aim_Color_ON = True) Then
                    Dim toSetOnQwerty As keyboardNames
                    toSetOnQwerty = mse_core_helper.getLogitechKey(_mseBF4UserOptions.Macro_Aim_Key)
                    completeC = mse_core_lcg_skin_provider.ColorFromHSV(_mseBF4UserOptions.Macro_Aim_Color + 180, 1, 1)
                    Call mse_core_Logitech.LogiLedSetLightingForKeyWithKeyName(toSetOnQwerty, ((completeC.R * 100) \ 255), ((completeC.G * 100) \ 255), ((completeC.B * 100) \ 255))
                    System.Threading.Thread.Sleep(speedLogitechAnimation)
                End If

                If (_mseBF4UserOptions.Macro_Autoburst1_Color_ON = True) Then
                    Dim toSetOnQwerty As keyboardNames
                    toSetOnQwerty = mse_core_helper.getLogitechKey(_mseBF4UserOptions.Macro_Autoburst1_Key)
                    completeC = mse_core_lcg_skin_provider.ColorFromHSV(_mseBF4UserOptions.Macro_Autoburst1_Color + 180, 1, 1)
                    Call mse_core_Logitech.LogiLedSetLightingForKeyWithKeyName(toSetOnQwerty, ((completeC.R * 100) \ 255), ((completeC.G * 100) \ 255), ((completeC.B * 100) \ 255))
                    System.Threading.Thread.Sleep(speedLogitechAnimation)
                End If

                If (_mseBF4UserOptions.Macro_Autoburst2_Color_ON = True) Then
                    Dim toSetOnQwerty As keyboardNames
                    toSetOnQwerty = mse_core_helper.getLogitechKey(_mseBF4UserOptions.Macro_Autoburst2_Key)
                    completeC = mse_core_lcg_skin_provider.ColorFromHSV(_mseBF4UserOptions.Macro_Autoburst2_Color + 180, 1, 1)
                    Call mse_core_Logitech.LogiLedSetLightingForKeyWithKeyName(toSetOnQwerty, ((completeC.R * 100) \ 255), ((completeC.G * 100) \ 255), ((completeC.B * 100) \ 255))
                    System.Threading.Thread.Sleep(speedLogitechAnimation)
                End If

                If (_mseBF4UserOptions.Macro_Expert_Color_ON = True) Then
                    Dim toSetOnQwerty As keyboardNames
                    toSetOnQwerty = mse_core_helper.getLogitechKey(_mseBF4UserOptions.Macro_Expert_Key)
                    completeC = mse_core_lcg_skin_provider.ColorFromHSV(_mseBF4UserOptions.Macro_Expert_Color + 180, 1, 1)
                    Call mse_core_Logitech.LogiLedSetLightingForKeyWithKeyName(toSetOnQwerty, ((completeC.R * 100) \ 255), ((completeC.G * 100) \ 255), ((completeC.B * 100) \ 255))
                    System.Threading.Thread.Sleep(speedLogitechAnimation)
                End If

                If (_mseBF4UserOptions.Macro_Normal_Color_ON = True) Then
                    Dim toSetOnQwerty As keyboardNames
                    toSetOnQwerty = mse_core_helper.getLogitechKey(_mseBF4UserOptions.Macro_Normal_Key)
                    completeC = mse_core_lcg_skin_provider.ColorFromHSV(_mseBF4UserOptions.Macro_Normal_Color + 180, 1, 1)
                    Call mse_core_Logitech.LogiLedSetLightingForKeyWithKeyName(toSetOnQwerty, ((completeC.R * 100) \ 255), ((completeC.G * 100) \ 255), ((completeC.B * 100) \ 255))
                    System.Threading.Thread.Sleep(speedLogitechAnimation)
                End If

                If (_mseBF4UserOptions.Macro_NormalBurst_Color_ON = True) Then
                    Dim toSetOnQwerty As keyboardNames
                    toSetOnQwerty = mse_core_helper.getLogitechKey(_mseBF4UserOptions.Macro_NormalBurst_Key)
                    completeC = mse_core_lcg_skin_provider.ColorFromHSV(_mseBF4UserOptions.Macro_NormalBurst_Color + 180, 1, 1)
                    Call mse_core_Logitech.LogiLedSetLightingForKeyWithKeyName(toSetOnQwerty, ((completeC.R * 100) \ 255), ((completeC.G * 100) \ 255), ((completeC.B * 100) \ 255))
                    System.Threading.Thread.Sleep(speedLogitechAnimation)
                End If

                If (_mseBF4UserOptions.Macro_OneKeyStart_Color_ON = True) Then
                    Dim toSetOnQwerty As keyboardNames
                    toSetOnQwerty = mse_core_helper.getLogitechKey(_mseBF4UserOptions.Macro_OneKeyStart_Key)
                    completeC = mse_core_lcg_skin_provider.ColorFromHSV(_mseBF4UserOptions.Macro_OneKeyStart_Color + 180, 1, 1)
                    Call mse_core_Logitech.LogiLedSetLightingForKeyWithKeyName(toSetOnQwerty, ((completeC.R * 100) \ 255), ((completeC.G * 100) \ 255), ((completeC.B * 100) \ 255))
                    System.Threading.Thread.Sleep(speedLogitechAnimation)
                End If

                ' The fire button is read from the user options, not from the key binding DTO.
                If (_mseBF4UserOptions.Keyboard_FireButton_Color_ON = True) Then
                    Dim toSetOnQwerty As keyboardNames
                    toSetOnQwerty = mse_core_helper.getLogitechKey(_mseBF4UserOptions.Keyboard_FireButton_Key)
                    completeC = mse_core_lcg_skin_provider.ColorFromHSV(_mseBF4UserOptions.Keyboard_FireButton_Color + 180, 1, 1)
                    Call mse_core_Logitech.LogiLedSetLightingForKeyWithKeyName(toSetOnQwerty, ((completeC.R * 100) \ 255), ((completeC.G * 100) \ 255), ((completeC.B * 100) \ 255))
                    System.Threading.Thread.Sleep(speedLogitechAnimation)
                End If

                ' The three stand-alone macro DTOs contribute one key each, in this order.
                If (_mseBF4AutoSpotMacro.Autospot_Color_ON = True) Then
                    Dim toSetOnQwerty As keyboardNames
                    toSetOnQwerty = mse_core_helper.getLogitechKey(_mseBF4AutoSpotMacro.AutoSpot_Key)
                    completeC = mse_core_lcg_skin_provider.ColorFromHSV(_mseBF4AutoSpotMacro.Autospot_Color + 180, 1, 1)
                    Call mse_core_Logitech.LogiLedSetLightingForKeyWithKeyName(toSetOnQwerty, ((completeC.R * 100) \ 255), ((completeC.G * 100) \ 255), ((completeC.B * 100) \ 255))
                    System.Threading.Thread.Sleep(speedLogitechAnimation)
                End If

                If (_mseBF4ReviveMacro.Revive_Color_ON = True) Then
                    Dim toSetOnQwerty As keyboardNames
                    toSetOnQwerty = mse_core_helper.getLogitechKey(_mseBF4ReviveMacro.Revive_Key)
                    completeC = mse_core_lcg_skin_provider.ColorFromHSV(_mseBF4ReviveMacro.Revive_Color + 180, 1, 1)
                    Call mse_core_Logitech.LogiLedSetLightingForKeyWithKeyName(toSetOnQwerty, ((completeC.R * 100) \ 255), ((completeC.G * 100) \ 255), ((completeC.B * 100) \ 255))
                    System.Threading.Thread.Sleep(speedLogitechAnimation)
                End If

                If (_mseBF4TurnMacro.Turn_Color_ON = True) Then
                    Dim toSetOnQwerty As keyboardNames
                    toSetOnQwerty = mse_core_helper.getLogitechKey(_mseBF4TurnMacro.Turn_Key)
                    completeC = mse_core_lcg_skin_provider.ColorFromHSV(_mseBF4TurnMacro.Turn_Color + 180, 1, 1)
                    Call mse_core_Logitech.LogiLedSetLightingForKeyWithKeyName(toSetOnQwerty, ((completeC.R * 100) \ 255), ((completeC.G * 100) \ 255), ((completeC.B * 100) \ 255))
                    System.Threading.Thread.Sleep(speedLogitechAnimation)
                End If

                ' The second grenade binding has its own Grenade_Key2 and Grenade_Color2 members,
                ' separate from the first grenade's.
                If (_mseBF4KeyBinding.Grenade2_Color_ON = True) Then
                    Dim toSetOnQwerty As keyboardNames
                    toSetOnQwerty = mse_core_helper.getLogitechKey(_mseBF4KeyBinding.Grenade_Key2)
                    completeC = mse_core_lcg_skin_provider.ColorFromHSV(_mseBF4KeyBinding.Grenade_Color2 + 180, 1, 1)
                    Call mse_core_Logitech.LogiLedSetLightingForKeyWithKeyName(toSetOnQwerty, ((completeC.R * 100) \ 255), ((completeC.G * 100) \ 255), ((completeC.B * 100) \ 255))
                    System.Threading.Thread.Sleep(speedLogitechAnimation)
                End If

                ' The second knife binding is gated by Knife2_Color_ON and mapped from Knife_Key2.
                If (_mseBF4KeyBinding.Knife2_Color_ON = True) Then
                    Dim toSetOnQwerty As keyboardNames
                    toSetOnQwerty = mse_core_helper.getLogitechKey(_mseBF4KeyBinding.Knife_Key2)
                    completeC = mse_core_lcg_skin_provider.ColorFromHSV(_mseBF4KeyBinding.Knife_Color2 + 180, 1, 1)
                    Call mse_core_Logitech.LogiLedSetLightingForKeyWithKeyName(toSetOnQwerty, ((completeC.R * 100) \ 255), ((completeC.G * 100) \ 255), ((completeC.B * 100) \ 255))
                    System.Threading.Thread.Sleep(speedLogitechAnimation)
                End If
                ' The stance, reload, fire mode, gas mask and action keys follow, each with the
                ' plain 180 offset.
                If (_mseBF4KeyBinding.Crouch_Color_ON = True) Then
                    Dim toSetOnQwerty As keyboardNames
                    toSetOnQwerty = mse_core_helper.getLogitechKey(_mseBF4KeyBinding.Crouch_Key)
                    completeC = mse_core_lcg_skin_provider.ColorFromHSV(_mseBF4KeyBinding.Crouch_Color + 180, 1, 1)
                    Call mse_core_Logitech.LogiLedSetLightingForKeyWithKeyName(toSetOnQwerty, ((completeC.R * 100) \ 255), ((completeC.G * 100) \ 255), ((completeC.B * 100) \ 255))
                    System.Threading.Thread.Sleep(speedLogitechAnimation)
                End If
                If (_mseBF4KeyBinding.Prone_Color_ON = True) Then
                    Dim toSetOnQwerty As keyboardNames
                    toSetOnQwerty = mse_core_helper.getLogitechKey(_mseBF4KeyBinding.Prone_Key)
                    completeC = mse_core_lcg_skin_provider.ColorFromHSV(_mseBF4KeyBinding.Prone_Color + 180, 1, 1)
                    Call mse_core_Logitech.LogiLedSetLightingForKeyWithKeyName(toSetOnQwerty, ((completeC.R * 100) \ 255), ((completeC.G * 100) \ 255), ((completeC.B * 100) \ 255))
                    System.Threading.Thread.Sleep(speedLogitechAnimation)
                End If
                If (_mseBF4KeyBinding.Reload_Color_ON = True) Then
                    Dim toSetOnQwerty As keyboardNames
                    toSetOnQwerty = mse_core_helper.getLogitechKey(_mseBF4KeyBinding.Reload_Key)
                    completeC = mse_core_lcg_skin_provider.ColorFromHSV(_mseBF4KeyBinding.Reload_Color + 180, 1, 1)
                    Call mse_core_Logitech.LogiLedSetLightingForKeyWithKeyName(toSetOnQwerty, ((completeC.R * 100) \ 255), ((completeC.G * 100) \ 255), ((completeC.B * 100) \ 255))
                    System.Threading.Thread.Sleep(speedLogitechAnimation)
                End If
                If (_mseBF4KeyBinding.FireMode_Color_ON = True) Then
                    Dim toSetOnQwerty As keyboardNames
                    toSetOnQwerty = mse_core_helper.getLogitechKey(_mseBF4KeyBinding.FireMode_Key)
                    completeC = mse_core_lcg_skin_provider.ColorFromHSV(_mseBF4KeyBinding.FireMode_Color + 180, 1, 1)
                    Call mse_core_Logitech.LogiLedSetLightingForKeyWithKeyName(toSetOnQwerty, ((completeC.R * 100) \ 255), ((completeC.G * 100) \ 255), ((completeC.B * 100) \ 255))
                    System.Threading.Thread.Sleep(speedLogitechAnimation)
                End If
                If (_mseBF4KeyBinding.GasMask_Color_ON = True) Then
                    Dim toSetOnQwerty As keyboardNames
                    toSetOnQwerty = mse_core_helper.getLogitechKey(_mseBF4KeyBinding.GasMask_Key)
                    completeC = mse_core_lcg_skin_provider.ColorFromHSV(_mseBF4KeyBinding.GasMask_Color + 180, 1, 1)
                    Call mse_core_Logitech.LogiLedSetLightingForKeyWithKeyName(toSetOnQwerty, ((completeC.R * 100) \ 255), ((completeC.G * 100) \ 255), ((completeC.B * 100) \ 255))
                    System.Threading.Thread.Sleep(speedLogitechAnimation)
                End If
                If (_mseBF4KeyBinding.EAction_Color_ON = True) Then
                    Dim toSetOnQwerty As keyboardNames
                    toSetOnQwerty = mse_core_helper.getLogitechKey(_mseBF4KeyBinding.EAction_Key)
                    completeC = mse_core_lcg_skin_provider.ColorFromHSV(_mseBF4KeyBinding.EAction_Color + 180, 1, 1)
                    Call mse_core_Logitech.LogiLedSetLightingForKeyWithKeyName(toSetOnQwerty, ((completeC.R * 100) \ 255), ((completeC.G * 100) \ 255), ((completeC.B * 100) \ 255))
                    System.Threading.Thread.Sleep(speedLogitechAnimation)
                End If

                ' The scoreboard, menu and map keys come next; these blocks use ScoreBoard_Key and
                ' ScoreBoard_Color with that casing.
                If (_mseBF4KeyBinding.Scoreboard_Color_ON = True) Then
                    Dim toSetOnQwerty As keyboardNames
                    toSetOnQwerty = mse_core_helper.getLogitechKey(_mseBF4KeyBinding.ScoreBoard_Key)
                    completeC = mse_core_lcg_skin_provider.ColorFromHSV(_mseBF4KeyBinding.ScoreBoard_Color + 180, 1, 1)
                    Call mse_core_Logitech.LogiLedSetLightingForKeyWithKeyName(toSetOnQwerty, ((completeC.R * 100) \ 255), ((completeC.G * 100) \ 255), ((completeC.B * 100) \ 255))
                    System.Threading.Thread.Sleep(speedLogitechAnimation)
                End If
                If (_mseBF4KeyBinding.Menu_Color_ON = True) Then
                    Dim toSetOnQwerty As keyboardNames
                    toSetOnQwerty = mse_core_helper.getLogitechKey(_mseBF4KeyBinding.Menu_Key)
                    completeC = mse_core_lcg_skin_provider.ColorFromHSV(_mseBF4KeyBinding.Menu_Color + 180, 1, 1)
                    Call mse_core_Logitech.LogiLedSetLightingForKeyWithKeyName(toSetOnQwerty, ((completeC.R * 100) \ 255), ((completeC.G * 100) \ 255), ((completeC.B * 100) \ 255))
                    System.Threading.Thread.Sleep(speedLogitechAnimation)
                End If

                If (_mseBF4KeyBinding.MapZoom_Color_ON = True) Then
                    Dim toSetOnQwerty As keyboardNames
                    toSetOnQwerty = mse_core_helper.getLogitechKey(_mseBF4KeyBinding.MapZoom_Key)
                    completeC = mse_core_lcg_skin_provider.ColorFromHSV(_mseBF4KeyBinding.MapZoom_Color + 180, 1, 1)
                    Call mse_core_Logitech.LogiLedSetLightingForKeyWithKeyName(toSetOnQwerty, ((completeC.R * 100) \ 255), ((completeC.G * 100) \ 255), ((completeC.B * 100) \ 255))
                    System.Threading.Thread.Sleep(speedLogitechAnimation)
                End If
                If (_mseBF4KeyBinding.FullMap_Color_ON = True) Then
                    Dim toSetOnQwerty As keyboardNames
                    toSetOnQwerty = mse_core_helper.getLogitechKey(_mseBF4KeyBinding.FullMap_Key)
                    completeC = mse_core_lcg_skin_provider.ColorFromHSV(_mseBF4KeyBinding.FullMap_Color + 180, 1, 1)
                    Call mse_core_Logitech.LogiLedSetLightingForKeyWithKeyName(toSetOnQwerty, ((completeC.R * 100) \ 255), ((completeC.G * 100) \ 255), ((completeC.B * 100) \ 255))
                    System.Threading.Thread.Sleep(speedLogitechAnimation)
                End If

                ' The steady scope and jump keys, same pattern.
                If (_mseBF4KeyBinding.SteadyScope_Color_ON = True) Then
                    Dim toSetOnQwerty As keyboardNames
                    toSetOnQwerty = mse_core_helper.getLogitechKey(_mseBF4KeyBinding.SteadyScope_Key)
                    completeC = mse_core_lcg_skin_provider.ColorFromHSV(_mseBF4KeyBinding.SteadyScope_Color + 180, 1, 1)
                    Call mse_core_Logitech.LogiLedSetLightingForKeyWithKeyName(toSetOnQwerty, ((completeC.R * 100) \ 255), ((completeC.G * 100) \ 255), ((completeC.B * 100) \ 255))
                    System.Threading.Thread.Sleep(speedLogitechAnimation)
                End If

                If (_mseBF4KeyBinding.Jump_Color_ON = True) Then
                    Dim toSetOnQwerty As keyboardNames
                    toSetOnQwerty = mse_core_helper.getLogitechKey(_mseBF4KeyBinding.Jump_Key)
                    completeC = mse_core_lcg_skin_provider.ColorFromHSV(_mseBF4KeyBinding.Jump_Color + 180, 1, 1)
                    Call mse_core_Logitech.LogiLedSetLightingForKeyWithKeyName(toSetOnQwerty, ((completeC.R * 100) \ 255), ((completeC.G * 100) \ 255), ((completeC.B * 100) \ 255))
                    System.Threading.Thread.Sleep(speedLogitechAnimation)
                End If

                ' The three debug bindings are lit last, so they win any key they share with an
                ' earlier binding.
                If (_mseBF4KeyBinding.Debug_Color_ON = True) Then
                    Dim toSetOnQwerty As keyboardNames
                    toSetOnQwerty = mse_core_helper.getLogitechKey(_mseBF4KeyBinding.Debug_Key)
                    completeC = mse_core_lcg_skin_provider.ColorFromHSV(_mseBF4KeyBinding.Debug_Color + 180, 1, 1)
                    Call mse_core_Logitech.LogiLedSetLightingForKeyWithKeyName(toSetOnQwerty, ((completeC.R * 100) \ 255), ((completeC.G * 100) \ 255), ((completeC.B * 100) \ 255))
                    System.Threading.Thread.Sleep(speedLogitechAnimation)
                End If
                If (_mseBF4KeyBinding.Debug_Modifier_Color_ON = True) Then
                    Dim toSetOnQwerty As keyboardNames
                    toSetOnQwerty = mse_core_helper.getLogitechKey(_mseBF4KeyBinding.Debug_Modifier_Key)
                    completeC = mse_core_lcg_skin_provider.ColorFromHSV(_mseBF4KeyBinding.Debug_Modifier_Color + 180, 1, 1)
                    Call mse_core_Logitech.LogiLedSetLightingForKeyWithKeyName(toSetOnQwerty, ((completeC.R * 100) \ 255), ((completeC.G * 100) \ 255), ((completeC.B * 100) \ 255))
                    System.Threading.Thread.Sleep(speedLogitechAnimation)
                End If
                If (_mseBF4KeyBinding.Debug_Close_Color_ON = True) Then
                    Dim toSetOnQwerty As keyboardNames
                    toSetOnQwerty = mse_core_helper.getLogitechKey(_mseBF4KeyBinding.Debug_Close_Key)
                    completeC = mse_core_lcg_skin_provider.ColorFromHSV(_mseBF4KeyBinding.Debug_Close_Color + 180, 1, 1)
                    Call mse_core_Logitech.LogiLedSetLightingForKeyWithKeyName(toSetOnQwerty, ((completeC.R * 100) \ 255), ((completeC.G * 100) \ 255), ((completeC.B * 100) \ 255))
                    System.Threading.Thread.Sleep(speedLogitechAnimation)
                End If

            Else
                ' On single-colour keyboards, only the selected loadout's primary colour is used:
                ' 180 offset normally and 360 when Active. The per-binding settings have no effect
                ' here.
                Dim addColor As Integer = 180
                If Active Then
                    addColor = 360
                End If
                completeC = mse_core_lcg_skin_provider.ColorFromHSV(_selectedLoadout.Loadout_Primary_Color + addColor, 1, 1)
                ' Target device 3 is set just before the whole-keyboard write; LogiLedSetLighting
                ' then colours every key at once with the scaled values.
                Call mse_core_Logitech.LogiLedSetTargetDevice(3)
                Call mse_core_Logitech.LogiLedSetLighting(((completeC.R * 100) \ 255), ((completeC.G * 100) \ 255), ((completeC.B * 100) \ 255))
            End If

            ' One more pause runs on both paths, so even a single-colour keyboard waits
            ' speedLogitechAnimation once before the mouse step.
            System.Threading.Thread.Sleep(speedLogitechAnimation)
            ' Mouse lighting runs only after the keyboard has been painted, and only in Logitech
            ' mouse mode.
            If _modeMouse = ModeDevice.Logitech Then
                InitLightForMouseLogitech()
            End If

            ' Both helpers are disposed here on the normal path. An exception earlier jumps
            ' to the Catch, and the Finally disposes whichever helper is still set.
            mse_core_lcg_skin_provider.Dispose()
            mse_core_lcg_skin_provider = Nothing
            mse_core_helper.Dispose()
            mse_core_helper = Nothing
        Catch ex As Exception

        Finally
            If mse_core_lcg_skin_provider IsNot Nothing Then
                mse_core_lcg_skin_provider.Dispose()
            End If
            If mse_core_helper IsNot Nothing Then
                mse_core_helper.Dispose()
            End If
        End Try
    End Sub
#End Region


End Class
