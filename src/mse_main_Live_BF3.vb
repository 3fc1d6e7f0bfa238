Imports System.Drawing.Drawing2D
Imports System.Drawing.Text
Imports System.Reflection
Imports System.Runtime.InteropServices
Imports System.ServiceModel
Imports System.Threading
Imports Corale.Colore.Core
Imports Corale.Colore.Razer
Imports Corale.Colore.Razer.Keyboard.Effects
Imports Mse.Net.XInputWrapper
Imports Mse_LocalDB
Imports DORMELIO.MseService

Partial Public Class mse_main_Live_BF3
    Inherits System.Windows.Forms.Form
    Implements mse_interface_common_form

    ''' <summary>
    ''' Delay in milliseconds passed to Thread.Sleep after each lighting write, so keys light up one
    ''' after another instead of all at once; at 0 the whole board is written without pauses.
    ''' </summary>
    Private speedLogitechAnimation As Integer

#Region "Macros variables init"

    'module globales variables
    Private Active As Boolean
    ''' <summary>
    ''' Slot from 1 to 6 that drives both outputs: on the display, 1 and 2 report the macro as
    ''' enabled with the weapon name and 3 to 6 report it as paused with a fixed item name; on the
    ''' keyboard, 1 and 2 switch the Primary or Secondary key to its active hue.
    ''' </summary>
    Private ActiveSkiPosition As Integer

#Region "Macros status Boolean"

    ''' <summary>
    ''' Only compared with ModeDevice.Logitech after the keyboard is painted; on a match the mouse
    ''' lighting is refreshed as well.
    ''' </summary>
    Dim _modeMouse As ModeDevice

#End Region

#Region "Macros MOD Declaration"

    ''' <summary>
    ''' Every profile in this collection that has Class_Color_ON gets its class key lit, not only
    ''' the selected one.
    ''' </summary>
    Public _mseBF3Profiles As ArrayOfMseBF3ProfileDto
    ''' <summary>
    ''' Supplies the on flag, key and hue for each movement, weapon-slot, map and utility binding
    ''' painted on the per-key board.
    ''' </summary>
    Public _mseBF3KeyBinding As mseBF3KeyBindingDto
    ''' <summary>
    ''' Supplies the on flag, key and hue for the aim, autoburst, expert, normal, normal-burst,
    ''' one-key-start and fire-button keys.
    ''' </summary>
    Public _mseBF3UserOptions As mseBF3UserOptionDto
    Public _mseBF3AutoSpotMacro As mseBF3AutoSpotMacroDto
    Public _mseBF3ReviveMacro As mseBF3ReviveMacroDto
    Public _mseBF3TurnMacro As mseBF3TurnMacroDto

#End Region

#Region "mouse"

    ''' <summary>
    ''' Its Logitech_DeviceType alone decides whether the keyboard is painted key by key or with one
    ''' colour for the whole device.
    ''' </summary>
    Dim _findkeyb As mseSupportedKeyboardDto
    Dim mse_core_logitech_LCD As LogiLcd
    ''' <summary>
    ''' Chooses between the colour screen calls, which include a title and RGB text, and the mono
    ''' calls, which write four plain lines.
    ''' </summary>
    Public _localLCDTYPE As LCD_TYPE

#End Region

#End Region

#Region "Logitech LCD SDK"

    ''' <summary>
    ''' Rebuilds all four text lines of the keyboard display from the selected class, profile,
    ''' loadout and weapon, then pushes them in a single Update call. Reads _selectedclass,
    ''' _selectedprofile and _selectedweapon without checks, so it must only be called once they are
    ''' assigned.
    ''' </summary>
    Private Sub Lcd_UpdateEnabledLoadout()
        Try
            Dim __localskinProvider As New Mse_LocalDB.mse_SkinProvider
            Dim __color As Color
            ' A blank black bitmap of 320 by 240 is used as the background on both screen types,
            ' so earlier content is replaced before the text is written.
            Dim bitm As New Drawing.Bitmap(320, 240)
            Using pevent As Graphics = Graphics.FromImage(bitm)
                pevent.Clear(Color.Black)
            End Using

            Dim _temppos As String = ""
            Dim _temploadout As String = ""

            ' Only the two weapon slots show the selected weapon's name; the gadget, grenade and
            ' knife slots show fixed labels because no weapon applies to them.
            If ActiveSkiPosition = 1 Then
                _temppos = "Macro Enabled - Primary"
                _temploadout = _selectedweapon.Weapon_Name
            ElseIf ActiveSkiPosition = 2 Then
                _temppos = "Macro Enabled - Secondary"
                _temploadout = _selectedweapon.Weapon_Name
            ElseIf ActiveSkiPosition = 3 Then
                _temppos = "Macro Paused"
                _temploadout = "Gadget One"
            ElseIf ActiveSkiPosition = 4 Then
                _temppos = "Macro Paused"
                _temploadout = "Gadget Two"
            ElseIf ActiveSkiPosition = 5 Then
                _temppos = "Macro Paused"
                _temploadout = "Grenade"
            ElseIf ActiveSkiPosition = 6 Then
                _temppos = "Macro Paused"
                _temploadout = "Knife"
            End If

            If _localLCDTYPE = LCD_TYPE.COLOR Then
                mse_core_logitech_LCD.SetColorBackground(bitm)
                ' The title colour comes from mse_light_color, not the profile, so it does not
                ' follow the class. Each channel is scaled from 0 to 255 down to 0 to 100 with
                ' integer division, e.g. 255 gives 100 and 128 gives 12800 \ 255 = 50.
                __color = __localskinProvider.ColorFromHSV(mse_light_color + 180, 1, 1)
                mse_core_logitech_LCD.SetColorTitle("MSE ProGaming", __color.R * 100 \ 255, __color.G * 100 \ 255, __color.B * 100 \ 255)
                ' The class colour is computed once and reused for both class lines, so the label
                ' and the class name always share a hue.
                __color = __localskinProvider.ColorFromHSV(_selectedprofile.Class_Color + 180, 1, 1)
                mse_core_logitech_LCD.SetColorText(COLOR_TEXT_LINE.LINE_0, "Class Active", __color.R * 100 \ 255, __color.G * 100 \ 255, __color.B * 100 \ 255)
                mse_core_logitech_LCD.SetColorText(COLOR_TEXT_LINE.LINE_1, _selectedclass.Class_Name, __color.R * 100 \ 255, __color.G * 100 \ 255, __color.B * 100 \ 255)

                ' The macro state and item lines take the loadout's primary colour with a fixed
                ' offset of 180, so the display never shows the active shade used on the keyboard.
                __color = __localskinProvider.ColorFromHSV(_selectedLoadout.Loadout_Primary_Color + 180, 1, 1)
                mse_core_logitech_LCD.SetColorText(COLOR_TEXT_LINE.LINE_2, _temppos, __color.R * 100 \ 255, __color.G * 100 \ 255, __color.B * 100 \ 255)
                mse_core_logitech_LCD.SetColorText(COLOR_TEXT_LINE.LINE_3, _temploadout, __color.R * 100 \ 255, __color.G * 100 \ 255, __color.B * 100 \ 255)
            Else
                ' The mono screen has no title and no colour; only the four text lines are
                ' written.
                mse_core_logitech_LCD.SetMonoBackground(bitm)
                mse_core_logitech_LCD.SetMonoText(MONO_TEXT_LINE.LINE_0, "Class Active")
                mse_core_logitech_LCD.SetMonoText(MONO_TEXT_LINE.LINE_1, _selectedclass.Class_Name)
                mse_core_logitech_LCD.SetMonoText(MONO_TEXT_LINE.LINE_2, _temppos)
                mse_core_logitech_LCD.SetMonoText(MONO_TEXT_LINE.LINE_3, _temploadout)
            End If
            ' Nothing written above is visible until this call; any exception skips it and is
            ' swallowed, so the display keeps its previous contents.
            mse_core_logitech_LCD.Update()
            bitm.Dispose()
            __localskinProvider.Dispose()

        Catch ex As Exception

        End Try
    End Sub
#End Region

#Region "Logitech_RGB x Key"

    ''' <summary>
    ''' Repaints the keyboard lighting from the current bindings and macro state, then refreshes the
    ''' mouse lighting when that mode is set. Every colour passes through ColorFromHSV with the
    ''' stored hue plus 180 for an idle key or plus 360 for an active one, and is scaled to the 0 to
    ''' 100 range the LED calls take. Because each write overwrites the key's previous colour, the
    ''' order of the blocks decides which binding wins when two share a key.
    ''' </summary>
    Private Sub InitLightForLogitech_RGBxKey()
        Try
            Dim _lhelper As New mse_core_helper
            Dim _skinProvider As New Mse_LocalDB.mse_SkinProvider
            Dim __color As Color

            ' Only a device type of 4 is painted key by key; every other value falls through to
            ' the single-colour branch at the end.
            If (_findkeyb.Logitech_DeviceType = 4) Then
                ' Every name in keyboardNames is set to black first, so keys that are unbound or
                ' have their colour turned off stay dark and no key keeps a colour from an earlier
                ' profile.
                Dim keyArray As Array = [Enum].GetValues(GetType(keyboardNames))
                For Each item As keyboardNames In keyArray
                    mse_core_Logitech.LogiLedSetLightingForKeyWithKeyName(item, 0, 0, 0)
                Next

                mse_core_Logitech.LogiLedSetTargetDevice(4)

                ' All profiles are lit with their idle hue first; the selected profile is painted
                ' again right after, so its key ends up with the active hue of 360 even though
                ' this loop also lit it.
                For Each temp In _mseBF3Profiles
                    If temp.Class_Color_ON Then

                        Dim __Key As keyboardNames = _lhelper.getLogitechKey(temp.Class_Key)
                        __color = _skinProvider.ColorFromHSV(temp.Class_Color + 180, 1, 1)
                        mse_core_Logitech.LogiLedSetLightingForKeyWithKeyName(__Key, __color.R * 100 \ 255, __color.G * 100 \ 255, __color.B * 100 \ 255)
                        Thread.Sleep(speedLogitechAnimation)
                    End If
                Next

                If _selectedprofile.Class_Color_ON Then
                    Dim __Key As keyboardNames = _lhelper.getLogitechKey(_selectedprofile.Class_Key)
                    ' The offset of 360 instead of 180 marks the selected class, e.g. a
                    ' Class_Color of 30 is passed as 390 here and as 210 in the loop above.
                    __color = _skinProvider.ColorFromHSV(_selectedprofile.Class_Color + 360, 1, 1)
                    mse_core_Logitech.LogiLedSetLightingForKeyWithKeyName(__Key, __color.R * 100 \ 255, __color.G * 100 \ 255, __color.B * 100 \ 255)
                    Thread.Sleep(speedLogitechAnimation)
                End If


                ' Same ordering as for profiles: every loadout macro gets its idle hue, then the
                ' selected loadout is repainted on top.
                For Each temp In _loadoutmacros
                    If temp.Loadout_Primary_Color_ON Then

                        Dim __Key As keyboardNames = _lhelper.getLogitechKey(temp.Loadout_Key)
                        __color = _skinProvider.ColorFromHSV(temp.Loadout_Primary_Color + 180, 1, 1)
                        mse_core_Logitech.LogiLedSetLightingForKeyWithKeyName(__Key, __color.R * 100 \ 255, __color.G * 100 \ 255, __color.B * 100 \ 255)
                        Thread.Sleep(speedLogitechAnimation)
                    End If
                Next

                If _selectedLoadout.Loadout_Primary_Color_ON Then
                    Dim __Key As keyboardNames = _lhelper.getLogitechKey(_selectedLoadout.Loadout_Key)
                    ' Starts at the idle offset and becomes 360 only while Active is True, e.g. a
                    ' primary colour of 120 gives 300 when idle and 480 when active.
                    Dim _tempCode = 180

                    If Active = True Then
                        _tempCode = 360
                    End If

                    __color = _skinProvider.ColorFromHSV(_selectedLoadout.Loadout_Primary_Color + _tempCode, 1, 1)
                    mse_core_Logitech.LogiLedSetLightingForKeyWithKeyName(__Key, __color.R * 100 \ 255, __color.G * 100 \ 255, __color.B * 100 \ 255)
                    Thread.Sleep(speedLogitechAnimation)
                End If

                ' From here on each binding is painted only when its on flag is set, always with
                ' the idle offset of 180, except Primary and Secondary, which follow
                ' ActiveSkiPosition.
                If _mseBF3KeyBinding.Foward_Color_ON Then
                    Dim __Key As keyboardNames = _lhelper.getLogitechKey(_mseBF3KeyBinding.Foward_Key)
                    __color = _skinProvider.ColorFromHSV(_mseBF3KeyBinding.Foward_Color + 180, 1, 1)
                    mse_core_Logitech.LogiLedSetLightingForKeyWithKeyName(__Key, __color.R * 100 \ 255, __color.G * 100 \ 255, __color.B * 100 \ 255)
                    Thread.Sleep(speedLogitechAnimation)
                End If
                If _mseBF3KeyBinding.Backward_Color_ON Then
                    Dim __Key As keyboardNames = _lhelper.getLogitechKey(_mseBF3KeyBinding.Backward_Key)
                    __color = _skinProvider.ColorFromHSV(_mseBF3KeyBinding.Backward_Color + 180, 1, 1)
                    mse_core_Logitech.LogiLedSetLightingForKeyWithKeyName(__Key, __color.R * 100 \ 255, __color.G * 100 \ 255, __color.B * 100 \ 255)
                    Thread.Sleep(speedLogitechAnimation)
                End If
                If _mseBF3KeyBinding.StrafeLeft_Color_ON Then
                    Dim __Key As keyboardNames = _lhelper.getLogitechKey(_mseBF3KeyBinding.StrafeLeft_Key)
                    __color = _skinProvider.ColorFromHSV(_mseBF3KeyBinding.StrafeLeft_Color + 180, 1, 1)
                    mse_core_Logitech.LogiLedSetLightingForKeyWithKeyName(__Key, __color.R * 100 \ 255, __color.G * 100 \ 255, __color.B * 100 \ 255)
                    Thread.Sleep(speedLogitechAnimation)
                End If
                If _mseBF3KeyBinding.StrafeRight_Color_ON Then
                    Dim __Key As keyboardNames = _lhelper.getLogitechKey(_mseBF3KeyBinding.StrafeRight_Key)
                    __color = _skinProvider.ColorFromHSV(_mseBF3KeyBinding.StrafeRight_Color + 180, 1, 1)
                    mse_core_Logitech.LogiLedSetLightingForKeyWithKeyName(__Key, __color.R * 100 \ 255, __color.G * 100 \ 255, __color.B * 100 \ 255)
                    Thread.Sleep(speedLogitechAnimation)
                End If
                ' The Primary key switches to the 360 offset only while slot 1 is selected; any
                ' other slot, including 2 to 6, keeps the idle hue.
                If _mseBF3KeyBinding.Primary_Color_ON Then
                    Dim __Key As keyboardNames = _lhelper.getLogitechKey(_mseBF3KeyBinding.Primary_Key)
                    If ActiveSkiPosition = 1 Then
                        __color = _skinProvider.ColorFromHSV(_mseBF3KeyBinding.Primary_Color + 360, 1, 1)
                    Else
                        __color = _skinProvider.ColorFromHSV(_mseBF3KeyBinding.Primary_Color + 180, 1, 1)
                    End If
                    mse_core_Logitech.LogiLedSetLightingForKeyWithKeyName(__Key, __color.R * 100 \ 255, __color.G * 100 \ 255, __color.B * 100 \ 255)
                    Thread.Sleep(speedLogitechAnimation)
                End If
                ' Mirrors the Primary block: only slot 2 gives the Secondary key its active hue.
                If _mseBF3KeyBinding.Secondary_Color_ON Then
                    Dim __Key As keyboardNames = _lhelper.getLogitechKey(_mseBF3KeyBinding.Secondary_Key)
                    If ActiveSkiPosition = 2 Then
                        __color = _skinProvider.ColorFromHSV(_mseBF3KeyBinding.Secondary_Color + 360, 1, 1)
                    Else
                        __color = _skinProvider.ColorFromHSV(_mseBF3KeyBinding.Secondary_Color + 180, 1, 1)
                    End If
                    mse_core_Logitech.LogiLedSetLightingForKeyWithKeyName(__Key, __color.R * 100 \ 255, __color.G * 100 \ 255, __color.B * 100 \ 255)
                    Thread.Sleep(speedLogitechAnimation)
                End If
                ' Gadget, grenade and knife keys never take an active hue, even when
                ' ActiveSkiPosition points at their slot.
                If _mseBF3KeyBinding.GadgetOne_Color_ON Then
                    Dim __Key As keyboardNames = _lhelper.getLogitechKey(_mseBF3KeyBinding.GadgetOne_Key)
                    __color = _skinProvider.ColorFromHSV(_mseBF3KeyBinding.GadgetOne_Color + 180, 1, 1)
                    mse_core_Logitech.LogiLedSetLightingForKeyWithKeyName(__Key, __color.R * 100 \ 255, __color.G * 100 \ 255, __color.B * 100 \ 255)
                    Thread.Sleep(speedLogitechAnimation)
                End If
                If _mseBF3KeyBinding.GadgetTwo_Color_ON Then
                    Dim __Key As keyboardNames = _lhelper.getLogitechKey(_mseBF3KeyBinding.GadgetTwo_Key)
                    __color = _skinProvider.ColorFromHSV(_mseBF3KeyBinding.GadgetTwo_Color + 180, 1, 1)
                    mse_core_Logitech.LogiLedSetLightingForKeyWithKeyName(__Key, __color.R * 100 \ 255, __color.G * 100 \ 255, __color.B * 100 \ 255)
                    Thread.Sleep(speedLogitechAnimation)
                End If
                If _mseBF3KeyBinding.Grenade_Color_ON Then
                    Dim __Key As keyboardNames = _lhelper.getLogitechKey(_mseBF3KeyBinding.Grenade_Key)
                    __color = _skinProvider.ColorFromHSV(_mseBF3KeyBinding.Grenade_Color + 180, 1, 1)
                    mse_core_Logitech.LogiLedSetLightingForKeyWithKeyName(__Key, __color.R * 100 \ 255, __color.G * 100 \ 255, __color.B * 100 \ 255)
                    Thread.Sleep(speedLogitechAnimation)
                End If
                If _mseBF3KeyBinding.Knife_Color_ON Then
                    Dim __Key As keyboardNames = _lhelper.getLogitechKey(_mseBF3KeyBinding.Knife_Key)
                    __color = _skinProvider.ColorFromHSV(_mseBF3KeyBinding.Knife_Color + 180, 1, 1)
                    mse_core_Logitech.LogiLedSetLightingForKeyWithKeyName(__Key, __color.R * 100 \ 255, __color.G * 100 \ 255, __color.B * 100 \ 255)
                    Thread.Sleep(speedLogitechAnimation)
                End If

                ' Macro option keys come from the user options; if one shares a key with a binding
                ' painted earlier, this later write sets the colour that stays.
                If _mseBF3UserOptions.Macro_Aim_Color_ON Then
                    Dim __Key As keyboardNames = _lhelper.getLogitechKey(_mseBF3UserOptions.Macro_Aim_Key)
                    __color = _skinProvider.ColorFromHSV(_mseBF3UserOptions.Macro_Aim_Color + 180, 1, 1)
                    mse_core_Logitech.LogiLedSetLightingForKeyWithKeyName(__Key, __color.R * 100 \ 255, __color.G * 100 \ 255, __color.B * 100 \ 255)
                    Thread.Sleep(speedLogitechAnimation)
                End If


                If _mseBF3UserOptions.Macro_Autoburst1_Color_ON Then
                    Dim __Key As keyboardNames = _lhelper.getLogitechKey(_mseBF3UserOptions.Macro_Autoburst1_Key)
                    __color = _skinProvider.ColorFromHSV(_mseBF3UserOptions.Macro_Autoburst1_Color + 180, 1, 1)
                    mse_core_Logitech.LogiLedSetLightingForKeyWithKeyName(__Key, __color.R * 100 \ 255, __color.G * 100 \ 255, __color.B * 100 \ 255)
                    Thread.Sleep(speedLogitechAnimation)
                End If

                If _mseBF3UserOptions.Macro_Autoburst2_Color_ON Then
                    Dim __Key As keyboardNames = _lhelper.getLogitechKey(_mseBF3UserOptions.Macro_Autoburst2_Key)
                    __color = _skinProvider.ColorFromHSV(_mseBF3UserOptions.Macro_Autoburst2_Color + 180, 1, 1)
                    mse_core_Logitech.LogiLedSetLightingForKeyWithKeyName(__Key, __color.R * 100 \ 255, __color.G * 100 \ 255, __color.B * 100 \ 255)
                    Thread.Sleep(speedLogitechAnimation)
                End If

                If _mseBF3UserOptions.Macro_Expert_Color_ON Then
                    Dim __Key As keyboardNames = _lhelper.getLogitechKey(_mseBF3UserOptions.Macro_Expert_Key)
                    __color = _skinProvider.ColorFromHSV(_mseBF3UserOptions.Macro_Expert_Color + 180, 1, 1)
                    mse_core_Logitech.LogiLedSetLightingForKeyWithKeyName(__Key, __color.R * 100 \ 255, __color.G * 100 \ 255, __color.B * 100 \ 255)
                    Thread.Sleep(speedLogitechAnimation)
                End If
                If _mseBF3UserOptions.Macro_Normal_Color_ON Then
                    Dim __Key As keyboardNames = _lhelper.getLogitechKey(_mseBF3UserOptions.Macro_Normal_Key)
                    __color = _skinProvider.ColorFromHSV(_mseBF3UserOptions.Macro_Normal_Color + 180, 1, 1)
                    mse_core_Logitech.LogiLedSetLightingForKeyWithKeyName(__Key, __color.R * 100 \ 255, __color.G * 100 \ 255, __color.B * 100 \ 255)
                    Thread.Sleep(speedLogitechAnimation)
                End If
                If _mseBF3UserOptions.Macro_NormalBurst_Color_ON Then
                    Dim __Key As keyboardNames = _lhelper.getLogitechKey(_mseBF3UserOptions.Macro_NormalBurst_Key)
                    __color = _skinProvider.ColorFromHSV(_mseBF3UserOptions.Macro_NormalBurst_Color + 180, 1, 1)
                    mse_core_Logitech.LogiLedSetLightingForKeyWithKeyName(__Key, __color.R * 100 \ 255, __color.G * 100 \ 255, __color.B * 100 \ 255)
                    Thread.Sleep(speedLogitechAnimation)
                End If
                If _mseBF3UserOptions.Macro_OneKeyStart_Color_ON Then
                    Dim __Key As keyboardNames = _lhelper.getLogitechKey(_mseBF3UserOptions.Macro_OneKeyStart_Key)
                    __color = _skinProvider.ColorFromHSV(_mseBF3UserOptions.Macro_OneKeyStart_Color + 180, 1, 1)
                    mse_core_Logitech.LogiLedSetLightingForKeyWithKeyName(__Key, __color.R * 100 \ 255, __color.G * 100 \ 255, __color.B * 100 \ 255)
                    Thread.Sleep(speedLogitechAnimation)
                End If
                If _mseBF3UserOptions.Keyboard_FireButton_Color_ON Then
                    Dim __Key As keyboardNames = _lhelper.getLogitechKey(_mseBF3UserOptions.Keyboard_FireButton_Key)
                    __color = _skinProvider.ColorFromHSV(_mseBF3UserOptions.Keyboard_FireButton_Color + 180, 1, 1)
                    mse_core_Logitech.LogiLedSetLightingForKeyWithKeyName(__Key, __color.R * 100 \ 255, __color.G * 100 \ 255, __color.B * 100 \ 255)
                    Thread.Sleep(speedLogitechAnimation)
                End If

                ' The auto-spot, revive and turn macros each have their own data object, and each
                ' is read here without a null check.
                If _mseBF3AutoSpotMacro.Autospot_Color_ON Then
                    Dim __Key As keyboardNames = _lhelper.getLogitechKey(_mseBF3AutoSpotMacro.AutoSpot_Key)
                    __color = _skinProvider.ColorFromHSV(_mseBF3AutoSpotMacro.Autospot_Color + 180, 1, 1)
                    mse_core_Logitech.LogiLedSetLightingForKeyWithKeyName(__Key, __color.R * 100 \ 255, __color.G * 100 \ 255, __color.B * 100 \ 255)
                    Thread.Sleep(speedLogitechAnimation)
                End If
                If _mseBF3ReviveMacro.Revive_Color_ON Then
                    Dim __Key As keyboardNames = _lhelper.getLogitechKey(_mseBF3ReviveMacro.Revive_Key)
                    __color = _skinProvider.ColorFromHSV(_mseBF3ReviveMacro.Revive_Color + 180, 1, 1)
                    mse_core_Logitech.LogiLedSetLightingForKeyWithKeyName(__Key, __color.R * 100 \ 255, __color.G * 100 \ 255, __color.B * 100 \ 255)
                    Thread.Sleep(speedLogitechAnimation)
                End If
                If _mseBF3TurnMacro.Turn_Color_ON Then
                    Dim __Key As keyboardNames = _lhelper.getLogitechKey(_mseBF3TurnMacro.Turn_Key)
                    __color = _skinProvider.ColorFromHSV(_mseBF3TurnMacro.Turn_Color + 180, 1, 1)
                    mse_core_Logitech.LogiLedSetLightingForKeyWithKeyName(__Key, __color.R * 100 \ 255, __color.G * 100 \ 255, __color.B * 100 \ 255)
                    Thread.Sleep(speedLogitechAnimation)
                End If

                ' The second grenade and knife bindings light their own keys, separate from the
                ' first bindings painted above.
                If _mseBF3KeyBinding.Grenade2_Color_ON Then
                    Dim __Key As keyboardNames = _lhelper.getLogitechKey(_mseBF3KeyBinding.Grenade_Key2)
                    __color = _skinProvider.ColorFromHSV(_mseBF3KeyBinding.Grenade_Color2 + 180, 1, 1)
                    mse_core_Logitech.LogiLedSetLightingForKeyWithKeyName(__Key, __color.R * 100 \ 255, __color.G * 100 \ 255, __color.B * 100 \ 255)
                    Thread.Sleep(speedLogitechAnimation)
                End If
                If _mseBF3KeyBinding.Knife2_Color_ON Then
                    Dim __Key As keyboardNames = _lhelper.getLogitechKey(_mseBF3KeyBinding.Knife_Key2)
                    __color = _skinProvider.ColorFromHSV(_mseBF3KeyBinding.Knife_Color2 + 180, 1, 1)
                    mse_core_Logitech.LogiLedSetLightingForKeyWithKeyName(__Key, __color.R * 100 \ 255, __color.G * 100 \ 255, __color.B * 100 \ 255)
                    Thread.Sleep(speedLogitechAnimation)
                End If

                ' Stance, reload, fire-mode and utility keys all follow the same idle-hue pattern;
                ' since they come later, they override any earlier block that uses the same key.
                If _mseBF3KeyBinding.Crouch_Color_ON Then
                    Dim __Key As keyboardNames = _lhelper.getLogitechKey(_mseBF3KeyBinding.Crouch_Key)
                    __color = _skinProvider.ColorFromHSV(_mseBF3KeyBinding.Crouch_Color + 180, 1, 1)
                    mse_core_Logitech.LogiLedSetLightingForKeyWithKeyName(__Key, __color.R * 100 \ 255, __color.G * 100 \ 255, __color.B * 100 \ 255)
                    Thread.Sleep(speedLogitechAnimation)
                End If
                If _mseBF3KeyBinding.Prone_Color_ON Then
                    Dim __Key As keyboardNames = _lhelper.getLogitechKey(_mseBF3KeyBinding.Prone_Key)
                    __color = _skinProvider.ColorFromHSV(_mseBF3KeyBinding.Prone_Color + 180, 1, 1)
                    mse_core_Logitech.LogiLedSetLightingForKeyWithKeyName(__Key, __color.R * 100 \ 255, __color.G * 100 \ 255, __color.B * 100 \ 255)
                    Thread.Sleep(speedLogitechAnimation)
                End If

                If _mseBF3KeyBinding.Reload_Color_ON Then
                    Dim __Key As keyboardNames = _lhelper.getLogitechKey(_mseBF3KeyBinding.Reload_Key)
                    __color = _skinProvider.ColorFromHSV(_mseBF3KeyBinding.Reload_Color + 180, 1, 1)
                    mse_core_Logitech.LogiLedSetLightingForKeyWithKeyName(__Key, __color.R * 100 \ 255, __color.G * 100 \ 255, __color.B * 100 \ 255)
                    Thread.Sleep(speedLogitechAnimation)
                End If
                If _mseBF3KeyBinding.FireMode_Color_ON Then
                    Dim __Key As keyboardNames = _lhelper.getLogitechKey(_mseBF3KeyBinding.FireMode_Key)
                    __color = _skinProvider.ColorFromHSV(_mseBF3KeyBinding.FireMode_Color + 180, 1, 1)
                    mse_core_Logitech.LogiLedSetLightingForKeyWithKeyName(__Key, __color.R * 100 \ 255, __color.G * 100 \ 255, __color.B * 100 \ 255)
                    Thread.Sleep(speedLogitechAnimation)
                End If

                If _mseBF3KeyBinding.GasMask_Color_ON Then
                    Dim __Key As keyboardNames = _lhelper.getLogitechKey(_mseBF3KeyBinding.GasMask_Key)
                    __color = _skinProvider.ColorFromHSV(_mseBF3KeyBinding.GasMask_Color + 180, 1, 1)
                    mse_core_Logitech.LogiLedSetLightingForKeyWithKeyName(__Key, __color.R * 100 \ 255, __color.G * 100 \ 255, __color.B * 100 \ 255)
                    Thread.Sleep(speedLogitechAnimation)
                End If
                If _mseBF3KeyBinding.EAction_Color_ON Then
                    Dim __Key As keyboardNames = _lhelper.getLogitechKey(_mseBF3KeyBinding.EAction_Key)
                    __color = _skinProvider.ColorFromHSV(_mseBF3KeyBinding.EAction_Color + 180, 1, 1)
                    mse_core_Logitech.LogiLedSetLightingForKeyWithKeyName(__Key, __color.R * 100 \ 255, __color.G * 100 \ 255, __color.B * 100 \ 255)
                    Thread.Sleep(speedLogitechAnimation)
                End If

                ' Scoreboard, menu and map keys are painted last among the gameplay bindings, so
                ' they take precedence over earlier writes to the same keys.
                If _mseBF3KeyBinding.Scoreboard_Color_ON Then
                    Dim __Key As keyboardNames = _lhelper.getLogitechKey(_mseBF3KeyBinding.ScoreBoard_Key)
                    __color = _skinProvider.ColorFromHSV(_mseBF3KeyBinding.ScoreBoard_Color + 180, 1, 1)
                    mse_core_Logitech.LogiLedSetLightingForKeyWithKeyName(__Key, __color.R * 100 \ 255, __color.G * 100 \ 255, __color.B * 100 \ 255)
                    Thread.Sleep(speedLogitechAnimation)
                End If
                If _mseBF3KeyBinding.Menu_Color_ON Then
                    Dim __Key As keyboardNames = _lhelper.getLogitechKey(_mseBF3KeyBinding.Menu_Key)
                    __color = _skinProvider.ColorFromHSV(_mseBF3KeyBinding.Menu_Color + 180, 1, 1)
                    mse_core_Logitech.LogiLedSetLightingForKeyWithKeyName(__Key, __color.R * 100 \ 255, __color.G * 100 \ 255, __color.B * 100 \ 255)
                    Thread.Sleep(speedLogitechAnimation)
                End If
                If _mseBF3KeyBinding.MapZoom_Color_ON Then
                    Dim __Key As keyboardNames = _lhelper.getLogitechKey(_mseBF3KeyBinding.MapZoom_Key)
                    __color = _skinProvider.ColorFromHSV(_mseBF3KeyBinding.MapZoom_Color + 180, 1, 1)
                    mse_core_Logitech.LogiLedSetLightingForKeyWithKeyName(__Key, __color.R * 100 \ 255, __color.G * 100 \ 255, __color.B * 100 \ 255)
                    Thread.Sleep(speedLogitechAnimation)
                End If
                If _mseBF3KeyBinding.FullMap_Color_ON Then
                    Dim __Key As keyboardNames = _lhelper.getLogitechKey(_mseBF3KeyBinding.FullMap_Key)
                    __color = _skinProvider.ColorFromHSV(_mseBF3KeyBinding.FullMap_Color + 180, 1, 1)
                    mse_core_Logitech.LogiLedSetLightingForKeyWithKeyName(__Key, __color.R * 100 \ 255, __color.G * 100 \ 255, __color.B * 100 \ 255)
                    Thread.Sleep(speedLogitechAnimation)
                End If
                If _mseBF3KeyBinding.SteadyScope_Color_ON Then
                    Dim __Key As keyboardNames = _lhelper.getLogitechKey(_mseBF3KeyBinding.SteadyScope_Key)
                    __color = _skinProvider.ColorFromHSV(_mseBF3KeyBinding.SteadyScope_Color + 180, 1, 1)
                    mse_core_Logitech.LogiLedSetLightingForKeyWithKeyName(__Key, __color.R * 100 \ 255, __color.G * 100 \ 255, __color.B * 100 \ 255)
                    Thread.Sleep(speedLogitechAnimation)
                End If
                If _mseBF3KeyBinding.Jump_Color_ON Then
                    Dim __Key As keyboardNames = _lhelper.getLogitechKey(_mseBF3KeyBinding.Jump_Key)
                    __color = _skinProvider.ColorFromHSV(_mseBF3KeyBinding.Jump_Color + 180, 1, 1)
                    mse_core_Logitech.LogiLedSetLightingForKeyWithKeyName(__Key, __color.R * 100 \ 255, __color.G * 100 \ 255, __color.B * 100 \ 255)
                    Thread.Sleep(speedLogitechAnimation)
                End If
                ' The debug key, its modifier and its close key are the last per-key writes, so
                ' their colours win over anything painted before on the same keys.
                If _mseBF3KeyBinding.Debug_Color_ON Then
                    Dim __Key As keyboardNames = _lhelper.getLogitechKey(_mseBF3KeyBinding.Debug_Key)
                    __color = _skinProvider.ColorFromHSV(_mseBF3KeyBinding.Debug_Color + 180, 1, 1)
                    mse_core_Logitech.LogiLedSetLightingForKeyWithKeyName(__Key, __color.R * 100 \ 255, __color.G * 100 \ 255, __color.B * 100 \ 255)
                    Thread.Sleep(speedLogitechAnimation)
                End If
                If _mseBF3KeyBinding.Debug_Modifier_Color_ON Then
                    Dim __Key As keyboardNames = _lhelper.getLogitechKey(_mseBF3KeyBinding.Debug_Modifier_Key)
                    __color = _skinProvider.ColorFromHSV(_mseBF3KeyBinding.Debug_Modifier_Color + 180, 1, 1)
                    mse_core_Logitech.LogiLedSetLightingForKeyWithKeyName(__Key, __color.R * 100 \ 255, __color.G * 100 \ 255, __color.B * 100 \ 255)
                    Thread.Sleep(speedLogitechAnimation)
                End If
                If _mseBF3KeyBinding.Debug_Close_Color_ON Then
                    Dim __Key As keyboardNames = _lhelper.getLogitechKey(_mseBF3KeyBinding.Debug_Close_Key)
                    __color = _skinProvider.ColorFromHSV(_mseBF3KeyBinding.Debug_Close_Color + 180, 1, 1)
                    mse_core_Logitech.LogiLedSetLightingForKeyWithKeyName(__Key, __color.R * 100 \ 255, __color.G * 100 \ 255, __color.B * 100 \ 255)
                    Thread.Sleep(speedLogitechAnimation)
                End If
            Else

                ' Boards without per-key lighting show only the selected loadout, using the same
                ' 180 or 360 offset chosen by Active as its key gets on a per-key board.
                Dim _tempCode = 180

                If Active = True Then
                    _tempCode = 360
                End If

                __color = _skinProvider.ColorFromHSV(_selectedLoadout.Loadout_Primary_Color + _tempCode, 1, 1)

                ' The target device is set before LogiLedSetLighting so the single colour is sent
                ' to the intended device class, and the whole board takes one colour.
                mse_core_Logitech.LogiLedSetTargetDevice(3)
                mse_core_Logitech.LogiLedSetLighting(__color.R * 100 \ 255, __color.G * 100 \ 255, __color.B * 100 \ 255)
            End If

            ' One more pause after the last write in either branch, so the total time is roughly
            ' the number of lit keys plus one, times the delay, e.g. 20 keys at 50 ms take just
            ' over one second on the calling thread.
            Thread.Sleep(speedLogitechAnimation)

            ' The mouse is refreshed only after the keyboard is finished, so its lighting change
            ' follows the keyboard sequence.
            If (_modeMouse = ModeDevice.Logitech) Then
                InitLightForMouseLogitech()
            End If

            ' Reached only when nothing above threw; an exception jumps to the empty Catch, which
            ' leaves these helpers undisposed and keeps every key already written in its new
            ' colour.
            _skinProvider.Dispose()
            _skinProvider = Nothing

            _lhelper.Dispose()
            _lhelper = Nothing

        Catch ex As Exception

        End Try
    End Sub
#End Region

#Region "HELPER"
    ''' <summary>
    ''' Its Class_Name is shown on the second display line.
    ''' </summary>
    Public _selectedclass As mseBF3ClassDto

    ''' <summary>
    ''' Provides both the key and primary hue for the loadout key and the single-colour fallback,
    ''' and the hue for the display's macro lines.
    ''' </summary>
    Public _selectedLoadout As mseBF3MacroDto
    ''' <summary>
    ''' Only its Weapon_Name is read, and only when ActiveSkiPosition is 1 or 2.
    ''' </summary>
    Public _selectedweapon As mseBF3WeaponDto
#End Region

#Region "Profiles"
    ''' <summary>
    ''' Its Class_Color sets the display's class lines and, together with Class_Key and
    ''' Class_Color_ON, its key's active colour.
    ''' </summary>
    Public _selectedprofile As mseBF3ProfileDto

    ''' <summary>
    ''' Each macro's Loadout_Key is painted with its idle hue before the selected loadout is
    ''' repainted on top.
    ''' </summary>
    Public _loadoutmacros As List(Of mseBF3MacroDto)
#End Region


End Class
