Imports Mse_LocalDB
Imports Corale.Colore.Core
Imports Corale.Colore.Razer
Imports System.Drawing.Drawing2D
Imports System.Threading
Imports Mse.Net.XInputWrapper
Imports DORMELIO.MseService
Imports System.ServiceModel

Partial Public Class mse_main_Live_CSGO
    Inherits System.Windows.Forms.Form
    Implements mse_interface_common_form

    ''' <summary>
    ''' Milliseconds passed to Thread.Sleep after each key or device is lit, so the keys come on one
    ''' after another. A value of 0 gives no pause. The calling thread stays blocked for the sum of
    ''' all these sleeps, which grows with the number of enabled entries.
    ''' </summary>
    Private speedLogitechAnimation As Integer
    ''' <summary>
    ''' Chooses the hue offset for the selected loadout. True adds 360 instead of the usual 180, in
    ''' both the per-key path and the whole-device path of InitLightForLogitech_RGBxKey.
    ''' </summary>
    Dim Active As Boolean
    ''' <summary>
    ''' Slot state read by both methods. Values 1 and 2 show macro enabled for primary or secondary,
    ''' and 3 and 4 show macro paused for knife or grenade. On the keyboard, 1 and 2 also move the
    ''' Primary or Secondary key to the +360 offset.
    ''' </summary>
    Dim ActiveSkiPosition As Integer
    ''' <summary>
    ''' When this equals ModeDevice.Logitech, lighting setup goes on to InitLightForMouseLogitech
    ''' after the keyboard or headset has been lit.
    ''' </summary>
    Private _modeMouse As ModeDevice
    ''' <summary>
    ''' Profiles walked in order to light each class key whose Class_Color_ON is set.
    ''' </summary>
    Public _mseCSGOProfiles As ArrayOfMseCSGOProfileDto

    ''' <summary>
    ''' The binding, option, bunny hop and turn objects each give a _Color_ON flag, a _Key and a
    ''' _Color hue to InitLightForLogitech_RGBxKey. None is checked for Nothing first. A missing one
    ''' raises an exception that the method's Catch absorbs, leaving only the keys lit up to that
    ''' point.
    ''' </summary>
    Public _mseCSGOKeyBinding As mseCSGOKeyBindingDto
    Public _mseCSGOUserOptions As mseCSGOUserOptionDto
    Public _mseCSGOBunnyHop As mseCSGOBunnyHopDto
    Public _mseCSGOTurnMacro As mseCSGOTurnMacroDto
    ''' <summary>
    ''' The selected class, loadout and weapon supply the names and hues shown on the LCD and the
    ''' hue for the selected keys.
    ''' </summary>
    Public _selectedclass As mseCSGOClassDto
    Public _selectedLoadout As mseCSGOMacroDto
    Public _selectedweapon As mseCSGOWeaponDto

    ''' <summary>
    ''' Its Logitech_DeviceType picks between per-key lighting (KEYBOARDRGB) and one colour sent to
    ''' the headset target.
    ''' </summary>
    Private _findkeyb As mseSupportedKeyboardDto

    ''' <summary>
    ''' LCD wrapper written by Lcd_UpdateEnabledLoadout. Whether its colour or mono calls are used
    ''' depends on _localLCDTYPE.
    ''' </summary>
    Dim mse_core_logitech_LCD As LogiLcd
    ''' <summary>
    ''' Only LCD_TYPE.COLOR selects the colour calls; every other value goes to the mono calls.
    ''' </summary>
    Public _localLCDTYPE As LCD_TYPE
    ''' <summary>
    ''' Read by both methods: its Class_Color tints the LCD class lines, and its Class_Key is lit
    ''' again after the class loop.
    ''' </summary>
    Public _selectedprofile As mseCSGOProfileDto
    ''' <summary>
    ''' Loadout macros whose keys are lit before the selected loadout's key, so the selected colour
    ''' ends up on top when two of them map to the same key.
    ''' </summary>
    Public _loadoutmacros As List(Of mseCSGOMacroDto)

    ''' <summary>
    ''' Shows the current class, macro state and weapon on the Logitech LCD. A fresh black 320x240
    ''' bitmap becomes the background, four text lines are set, and Update pushes them to the
    ''' screen. Colour screens get hues from the skin provider; mono screens get the same text
    ''' without colour. Any exception, such as a Nothing selected class or weapon, is absorbed, and
    ''' Update is not reached.
    ''' </summary>
    Private Sub Lcd_UpdateEnabledLoadout()
        Dim mseSkinProvider As mse_SkinProvider = Nothing
        Dim img As Bitmap = Nothing
        Try
            mseSkinProvider = New mse_SkinProvider
            Dim backgroundcolor As Color
            ' Created on every call and disposed in Finally, after Update has run, so all LCD
            ' calls use it while it is still valid.
            img = New Bitmap(320, 240)
            Using g As Graphics = Graphics.FromImage(img)
                ' Clearing to black gives a plain background behind the text lines.
                g.Clear(Color.Black)
            End Using
            ' Both stay empty when ActiveSkiPosition is outside 1 to 4, so the last two text lines
            ' are blank.
            Dim activeweaponname As String = ""
            Dim activeAction As String = ""
            If Me.ActiveSkiPosition = 1 Then
                activeweaponname = "Macro Enabled - Primary"
                ' Only positions 1 and 2 read _selectedweapon. Positions 3 and 4 show fixed texts
                ' and still work when no weapon is selected.
                activeAction = _selectedweapon.Weapon_Name
            ElseIf Me.ActiveSkiPosition = 2 Then
                activeweaponname = "Macro Enabled - Secondary"
                activeAction = _selectedweapon.Weapon_Name
            ElseIf Me.ActiveSkiPosition = 3 Then
                activeweaponname = "Macro Paused"
                activeAction = "Knife"
            ElseIf Me.ActiveSkiPosition = 4 Then
                activeweaponname = "Macro Paused"
                activeAction = "Grenade"
            End If

            If _localLCDTYPE = LCD_TYPE.COLOR Then
                mse_core_logitech_LCD.SetColorBackground(img)
                ' The hue is shifted by 180 before conversion, the same offset used for unselected
                ' keys on the keyboard.
                backgroundcolor = mseSkinProvider.ColorFromHSV(Me.mse_light_color + 180, 1, 1)
                ' Each channel is scaled from 0-255 to the 0-100 range by integer division. For
                ' example, R=255 gives 25500\255=100, and R=128 gives 12800\255=50. The same
                ' scaling appears in every lighting call in both methods.
                mse_core_logitech_LCD.SetColorTitle("MSE ProGaming", (backgroundcolor.R * 100) \ 255, (backgroundcolor.G * 100) \ 255, (backgroundcolor.B * 100) \ 255)
                ' The two class lines use the selected profile's hue, while the two weapon lines
                ' below use the selected loadout's hue.
                backgroundcolor = mseSkinProvider.ColorFromHSV(_selectedprofile.Class_Color + 180, 1, 1)
                mse_core_logitech_LCD.SetColorText(COLOR_TEXT_LINE.LINE_0, "Class Active", (backgroundcolor.R * 100) \ 255, (backgroundcolor.G * 100) \ 255, (backgroundcolor.B * 100) \ 255)
                mse_core_logitech_LCD.SetColorText(COLOR_TEXT_LINE.LINE_1, _selectedclass.Class_Name, (backgroundcolor.R * 100) \ 255, (backgroundcolor.G * 100) \ 255, (backgroundcolor.B * 100) \ 255)

                backgroundcolor = mseSkinProvider.ColorFromHSV(_selectedLoadout.Loadout_Primary_Color + 180, 1, 1)
                mse_core_logitech_LCD.SetColorText(COLOR_TEXT_LINE.LINE_2, activeweaponname, (backgroundcolor.R * 100) \ 255, (backgroundcolor.G * 100) \ 255, (backgroundcolor.B * 100) \ 255)
                mse_core_logitech_LCD.SetColorText(COLOR_TEXT_LINE.LINE_3, activeAction, (backgroundcolor.R * 100) \ 255, (backgroundcolor.G * 100) \ 255, (backgroundcolor.B * 100) \ 255)

            Else
                ' Uses the same black bitmap and the same four texts as the colour path, without
                ' colour arguments.
                mse_core_logitech_LCD.SetMonoBackground(img)
                mse_core_logitech_LCD.SetMonoText(MONO_TEXT_LINE.LINE_0, "Class Active")
                mse_core_logitech_LCD.SetMonoText(MONO_TEXT_LINE.LINE_1, _selectedclass.Class_Name)
                mse_core_logitech_LCD.SetMonoText(MONO_TEXT_LINE.LINE_2, activeweaponname)
                mse_core_logitech_LCD.SetMonoText(MONO_TEXT_LINE.LINE_3, activeAction)

            End If
            ' Nothing reaches the screen until Update is called, so it must stay after every
            ' background and text call.
            mse_core_logitech_LCD.Update()
        Catch ex As Exception
        Finally
            ' Runs whether or not the update failed, so the bitmap and skin provider are released
            ' on every call.
            If img IsNot Nothing Then img.Dispose()
            If mseSkinProvider IsNot Nothing Then mseSkinProvider.Dispose()
        End Try
    End Sub

    ''' <summary>
    ''' Lights the Logitech devices to match the loaded profile. A KEYBOARDRGB keyboard first has
    ''' every named key turned off. Then each enabled class, loadout, binding and option key is lit
    ''' in a fixed order, with a sleep of speedLogitechAnimation between keys. When two entries map
    ''' to the same key, the later write wins. Any other device type gets one loadout colour on the
    ''' headset target. The mouse step follows when _modeMouse is Logitech.
    ''' </summary>
    Private Sub InitLightForLogitech_RGBxKey()
        Dim mseProviderKeys As mse_core_helper = Nothing
        Dim colorfromkey As mse_SkinProvider = Nothing
        Try
            ' Both helpers are created per call and released in Finally, whether lighting finishes
            ' or fails part way.
            mseProviderKeys = New mse_core_helper
            colorfromkey = New mse_SkinProvider
            Dim rgbKeyColor As System.Drawing.Color

            If _findkeyb.Logitech_DeviceType = DeviceType.KEYBOARDRGB Then

                ' Every keyboardNames value is set to 0,0,0 first, so keys not lit below stay dark
                ' instead of keeping colours from an earlier call.
                Dim rgbKeysArray As Array = System.Enum.GetValues(GetType(keyboardNames))
                For Each rgbKeys As Integer In rgbKeysArray
                    mse_core_Logitech.LogiLedSetLightingForKeyWithKeyName(CType(rgbKeys, keyboardNames), 0, 0, 0)
                Next
                ' The target device is set after the reset loop and before any coloured key is
                ' written.
                mse_core_Logitech.LogiLedSetTargetDevice(DeviceType.KEYBOARDRGB)

                ' Unselected classes all use the +180 offset; the selected class is written again
                ' after the loop.
                For Each classTemp As mseCSGOProfileDto In _mseCSGOProfiles
                    ' Each lighting block in this branch follows the same steps. It maps the
                    ' stored key through getLogitechKey, turns hue plus offset into RGB at full
                    ' saturation and value, scales the channels to 0-100, sets that key and
                    ' sleeps.
                    If classTemp.Class_Color_ON Then
                        Dim _KeySelected As keyboardNames = mseProviderKeys.getLogitechKey(classTemp.Class_Key)
                        rgbKeyColor = colorfromkey.ColorFromHSV(classTemp.Class_Color + 180, 1, 1)
                        mse_core_Logitech.LogiLedSetLightingForKeyWithKeyName(_KeySelected, (rgbKeyColor.R * 100) \ 255, (rgbKeyColor.G * 100) \ 255, (rgbKeyColor.B * 100) \ 255)
                        System.Threading.Thread.Sleep(Me.speedLogitechAnimation)
                    End If
                Next
                ' Written after the loop with +360, so the selected class key gets a hue value 180
                ' apart from the others. With Class_Color=30, the other classes pass 210 and the
                ' selected one passes 390. It replaces the loop's colour when the selected profile
                ' also sits in the list with Class_Color_ON set.
                If _selectedprofile.Class_Color_ON Then
                    Dim _KeySelected As keyboardNames = mseProviderKeys.getLogitechKey(_selectedprofile.Class_Key)
                    rgbKeyColor = colorfromkey.ColorFromHSV(_selectedprofile.Class_Color + 360, 1, 1)
                    mse_core_Logitech.LogiLedSetLightingForKeyWithKeyName(_KeySelected, (rgbKeyColor.R * 100) \ 255, (rgbKeyColor.G * 100) \ 255, (rgbKeyColor.B * 100) \ 255)
                    System.Threading.Thread.Sleep(Me.speedLogitechAnimation)
                End If

                ' Loadout macro keys get the same treatment as classes, each with +180.
                For Each loadoutmacro As mseCSGOMacroDto In _loadoutmacros
                    If loadoutmacro.Loadout_Primary_Color_ON Then
                        Dim _KeySelected As keyboardNames = mseProviderKeys.getLogitechKey(loadoutmacro.Loadout_Key)
                        rgbKeyColor = colorfromkey.ColorFromHSV(loadoutmacro.Loadout_Primary_Color + 180, 1, 1)
                        mse_core_Logitech.LogiLedSetLightingForKeyWithKeyName(_KeySelected, (rgbKeyColor.R * 100) \ 255, (rgbKeyColor.G * 100) \ 255, (rgbKeyColor.B * 100) \ 255)
                        System.Threading.Thread.Sleep(Me.speedLogitechAnimation)
                    End If
                Next
                ' The selected loadout gets +180, or +360 when Active is set, so its key changes
                ' hue each time this runs after Active toggles.
                If _selectedLoadout.Loadout_Primary_Color_ON Then
                    Dim _KeySelected As keyboardNames = mseProviderKeys.getLogitechKey(_selectedLoadout.Loadout_Key)
                    Dim timeAdd As Integer = 180
                    If Active Then timeAdd = 360
                    rgbKeyColor = colorfromkey.ColorFromHSV(_selectedLoadout.Loadout_Primary_Color + timeAdd, 1, 1)
                    mse_core_Logitech.LogiLedSetLightingForKeyWithKeyName(_KeySelected, (rgbKeyColor.R * 100) \ 255, (rgbKeyColor.G * 100) \ 255, (rgbKeyColor.B * 100) \ 255)
                    System.Threading.Thread.Sleep(Me.speedLogitechAnimation)
                End If

                ' From here on, each binding, option, bunny hop and turn key is lit only if its
                ' own _Color_ON flag is set. Disabled ones keep the 0,0,0 from the reset.
                If _mseCSGOKeyBinding.Foward_Color_ON Then
                    Dim _KeySelected As keyboardNames = mseProviderKeys.getLogitechKey(_mseCSGOKeyBinding.Foward_Key)
                    rgbKeyColor = colorfromkey.ColorFromHSV(_mseCSGOKeyBinding.Foward_Color + 180, 1, 1)
                    mse_core_Logitech.LogiLedSetLightingForKeyWithKeyName(_KeySelected, (rgbKeyColor.R * 100) \ 255, (rgbKeyColor.G * 100) \ 255, (rgbKeyColor.B * 100) \ 255)
                    System.Threading.Thread.Sleep(Me.speedLogitechAnimation)
                End If

                If _mseCSGOKeyBinding.Backward_Color_ON Then
                    Dim _KeySelected As keyboardNames = mseProviderKeys.getLogitechKey(_mseCSGOKeyBinding.Backward_Key)
                    rgbKeyColor = colorfromkey.ColorFromHSV(_mseCSGOKeyBinding.Backward_Color + 180, 1, 1)
                    mse_core_Logitech.LogiLedSetLightingForKeyWithKeyName(_KeySelected, (rgbKeyColor.R * 100) \ 255, (rgbKeyColor.G * 100) \ 255, (rgbKeyColor.B * 100) \ 255)
                    System.Threading.Thread.Sleep(Me.speedLogitechAnimation)
                End If

                If _mseCSGOKeyBinding.StrafeLeft_Color_ON Then
                    Dim _KeySelected As keyboardNames = mseProviderKeys.getLogitechKey(_mseCSGOKeyBinding.StrafeLeft_Key)
                    rgbKeyColor = colorfromkey.ColorFromHSV(_mseCSGOKeyBinding.StrafeLeft_Color + 180, 1, 1)
                    mse_core_Logitech.LogiLedSetLightingForKeyWithKeyName(_KeySelected, (rgbKeyColor.R * 100) \ 255, (rgbKeyColor.G * 100) \ 255, (rgbKeyColor.B * 100) \ 255)
                    System.Threading.Thread.Sleep(Me.speedLogitechAnimation)
                End If

                If _mseCSGOKeyBinding.StrafeRight_Color_ON Then
                    Dim _KeySelected As keyboardNames = mseProviderKeys.getLogitechKey(_mseCSGOKeyBinding.StrafeRight_Key)
                    rgbKeyColor = colorfromkey.ColorFromHSV(_mseCSGOKeyBinding.StrafeRight_Color + 180, 1, 1)
                    mse_core_Logitech.LogiLedSetLightingForKeyWithKeyName(_KeySelected, (rgbKeyColor.R * 100) \ 255, (rgbKeyColor.G * 100) \ 255, (rgbKeyColor.B * 100) \ 255)
                    System.Threading.Thread.Sleep(Me.speedLogitechAnimation)
                End If


                ' Primary and Secondary are the only bindings whose offset depends on
                ' ActiveSkiPosition. A value of 1 marks Primary with +360, 2 marks Secondary, and
                ' any other value leaves both at +180.
                If _mseCSGOKeyBinding.Primary_Color_ON Then
                    Dim _KeySelected As keyboardNames = mseProviderKeys.getLogitechKey(_mseCSGOKeyBinding.Primary_Key)
                    If ActiveSkiPosition = 1 Then
                        rgbKeyColor = colorfromkey.ColorFromHSV(_mseCSGOKeyBinding.Primary_Color + 360, 1, 1)
                    Else
                        rgbKeyColor = colorfromkey.ColorFromHSV(_mseCSGOKeyBinding.Primary_Color + 180, 1, 1)
                    End If
                    mse_core_Logitech.LogiLedSetLightingForKeyWithKeyName(_KeySelected, (rgbKeyColor.R * 100) \ 255, (rgbKeyColor.G * 100) \ 255, (rgbKeyColor.B * 100) \ 255)
                    System.Threading.Thread.Sleep(Me.speedLogitechAnimation)
                End If

                If _mseCSGOKeyBinding.Secondary_Color_ON Then
                    Dim _KeySelected As keyboardNames = mseProviderKeys.getLogitechKey(_mseCSGOKeyBinding.Secondary_Key)
                    If ActiveSkiPosition = 2 Then
                        rgbKeyColor = colorfromkey.ColorFromHSV(_mseCSGOKeyBinding.Secondary_Color + 360, 1, 1)
                    Else
                        rgbKeyColor = colorfromkey.ColorFromHSV(_mseCSGOKeyBinding.Secondary_Color + 180, 1, 1)
                    End If
                    mse_core_Logitech.LogiLedSetLightingForKeyWithKeyName(_KeySelected, (rgbKeyColor.R * 100) \ 255, (rgbKeyColor.G * 100) \ 255, (rgbKeyColor.B * 100) \ 255)
                    System.Threading.Thread.Sleep(Me.speedLogitechAnimation)
                End If

                If _mseCSGOKeyBinding.GadgetOne_Color_ON Then
                    Dim _KeySelected As keyboardNames = mseProviderKeys.getLogitechKey(_mseCSGOKeyBinding.GadgetOne_Key)
                    rgbKeyColor = colorfromkey.ColorFromHSV(_mseCSGOKeyBinding.GadgetOne_Color + 180, 1, 1)
                    mse_core_Logitech.LogiLedSetLightingForKeyWithKeyName(_KeySelected, (rgbKeyColor.R * 100) \ 255, (rgbKeyColor.G * 100) \ 255, (rgbKeyColor.B * 100) \ 255)
                    System.Threading.Thread.Sleep(Me.speedLogitechAnimation)
                End If

                If _mseCSGOKeyBinding.GadgetTwo_Color_ON Then
                    Dim _KeySelected As keyboardNames = mseProviderKeys.getLogitechKey(_mseCSGOKeyBinding.GadgetTwo_Key)
                    rgbKeyColor = colorfromkey.ColorFromHSV(_mseCSGOKeyBinding.GadgetTwo_Color + 180, 1, 1)
                    mse_core_Logitech.LogiLedSetLightingForKeyWithKeyName(_KeySelected, (rgbKeyColor.R * 100) \ 255, (rgbKeyColor.G * 100) \ 255, (rgbKeyColor.B * 100) \ 255)
                    System.Threading.Thread.Sleep(Me.speedLogitechAnimation)
                End If

                ' Grenade and Knife stay at +180 even when ActiveSkiPosition is 3 or 4, unlike
                ' Primary and Secondary.
                If _mseCSGOKeyBinding.Grenade_Color_ON Then
                    Dim _KeySelected As keyboardNames = mseProviderKeys.getLogitechKey(_mseCSGOKeyBinding.Grenade_Key)
                    rgbKeyColor = colorfromkey.ColorFromHSV(_mseCSGOKeyBinding.Grenade_Color + 180, 1, 1)
                    mse_core_Logitech.LogiLedSetLightingForKeyWithKeyName(_KeySelected, (rgbKeyColor.R * 100) \ 255, (rgbKeyColor.G * 100) \ 255, (rgbKeyColor.B * 100) \ 255)
                    System.Threading.Thread.Sleep(Me.speedLogitechAnimation)
                End If
                If _mseCSGOKeyBinding.Knife_Color_ON Then
                    Dim _KeySelected As keyboardNames = mseProviderKeys.getLogitechKey(_mseCSGOKeyBinding.Knife_Key)
                    rgbKeyColor = colorfromkey.ColorFromHSV(_mseCSGOKeyBinding.Knife_Color + 180, 1, 1)
                    mse_core_Logitech.LogiLedSetLightingForKeyWithKeyName(_KeySelected, (rgbKeyColor.R * 100) \ 255, (rgbKeyColor.G * 100) \ 255, (rgbKeyColor.B * 100) \ 255)
                    System.Threading.Thread.Sleep(Me.speedLogitechAnimation)
                End If

                ' The macro option keys come next; they read _mseCSGOUserOptions rather than the
                ' key binding object.
                If _mseCSGOUserOptions.Macro_Aim_Color_ON Then
                    Dim _KeySelected As keyboardNames = mseProviderKeys.getLogitechKey(_mseCSGOUserOptions.Macro_Aim_Key)
                    rgbKeyColor = colorfromkey.ColorFromHSV(_mseCSGOUserOptions.Macro_Aim_Color + 180, 1, 1)
                    mse_core_Logitech.LogiLedSetLightingForKeyWithKeyName(_KeySelected, (rgbKeyColor.R * 100) \ 255, (rgbKeyColor.G * 100) \ 255, (rgbKeyColor.B * 100) \ 255)
                    System.Threading.Thread.Sleep(Me.speedLogitechAnimation)
                End If
                If _mseCSGOUserOptions.Macro_Autoburst1_Color_ON Then
                    Dim _KeySelected As keyboardNames = mseProviderKeys.getLogitechKey(_mseCSGOUserOptions.Macro_Autoburst1_Key)
                    rgbKeyColor = colorfromkey.ColorFromHSV(_mseCSGOUserOptions.Macro_Autoburst1_Color + 180, 1, 1)
                    mse_core_Logitech.LogiLedSetLightingForKeyWithKeyName(_KeySelected, (rgbKeyColor.R * 100) \ 255, (rgbKeyColor.G * 100) \ 255, (rgbKeyColor.B * 100) \ 255)
                    System.Threading.Thread.Sleep(Me.speedLogitechAnimation)
                End If

                If _mseCSGOUserOptions.Macro_Autoburst2_Color_ON Then
                    Dim _KeySelected As keyboardNames = mseProviderKeys.getLogitechKey(_mseCSGOUserOptions.Macro_Autoburst2_Key)
                    rgbKeyColor = colorfromkey.ColorFromHSV(_mseCSGOUserOptions.Macro_Autoburst2_Color + 180, 1, 1)
                    mse_core_Logitech.LogiLedSetLightingForKeyWithKeyName(_KeySelected, (rgbKeyColor.R * 100) \ 255, (rgbKeyColor.G * 100) \ 255, (rgbKeyColor.B * 100) \ 255)
                    System.Threading.Thread.Sleep(Me.speedLogitechAnimation)
                End If

                If _mseCSGOUserOptions.Macro_Expert_Color_ON Then
                    Dim _KeySelected As keyboardNames = mseProviderKeys.getLogitechKey(_mseCSGOUserOptions.Macro_Expert_Key)
                    rgbKeyColor = colorfromkey.ColorFromHSV(_mseCSGOUserOptions.Macro_Expert_Color + 180, 1, 1)
                    mse_core_Logitech.LogiLedSetLightingForKeyWithKeyName(_KeySelected, (rgbKeyColor.R * 100) \ 255, (rgbKeyColor.G * 100) \ 255, (rgbKeyColor.B * 100) \ 255)
                    System.Threading.Thread.Sleep(Me.speedLogitechAnimation)
                End If

                If _mseCSGOUserOptions.Macro_Normal_Color_ON Then
                    Dim _KeySelected As keyboardNames = mseProviderKeys.getLogitechKey(_mseCSGOUserOptions.Macro_Normal_Key)
                    rgbKeyColor = colorfromkey.ColorFromHSV(_mseCSGOUserOptions.Macro_Normal_Color + 180, 1, 1)
                    mse_core_Logitech.LogiLedSetLightingForKeyWithKeyName(_KeySelected, (rgbKeyColor.R * 100) \ 255, (rgbKeyColor.G * 100) \ 255, (rgbKeyColor.B * 100) \ 255)
                    System.Threading.Thread.Sleep(Me.speedLogitechAnimation)
                End If

                If _mseCSGOUserOptions.Macro_NormalBurst_Color_ON Then
                    Dim _KeySelected As keyboardNames = mseProviderKeys.getLogitechKey(_mseCSGOUserOptions.Macro_NormalBurst_Key)
                    rgbKeyColor = colorfromkey.ColorFromHSV(_mseCSGOUserOptions.Macro_NormalBurst_Color + 180, 1, 1)
                    mse_core_Logitech.LogiLedSetLightingForKeyWithKeyName(_KeySelected, (rgbKeyColor.R * 100) \ 255, (rgbKeyColor.G * 100) \ 255, (rgbKeyColor.B * 100) \ 255)
                    System.Threading.Thread.Sleep(Me.speedLogitechAnimation)
                End If

                If _mseCSGOUserOptions.Macro_OneKeyStart_Color_ON Then
                    Dim _KeySelected As keyboardNames = mseProviderKeys.getLogitechKey(_mseCSGOUserOptions.Macro_OneKeyStart_Key)
                    rgbKeyColor = colorfromkey.ColorFromHSV(_mseCSGOUserOptions.Macro_OneKeyStart_Color + 180, 1, 1)
                    mse_core_Logitech.LogiLedSetLightingForKeyWithKeyName(_KeySelected, (rgbKeyColor.R * 100) \ 255, (rgbKeyColor.G * 100) \ 255, (rgbKeyColor.B * 100) \ 255)
                    System.Threading.Thread.Sleep(Me.speedLogitechAnimation)
                End If

                ' The fire button key is also taken from the user options object, not from the key
                ' bindings.
                If _mseCSGOUserOptions.Keyboard_FireButton_Color_ON Then
                    Dim _KeySelected As keyboardNames = mseProviderKeys.getLogitechKey(_mseCSGOUserOptions.Keyboard_FireButton_Key)
                    rgbKeyColor = colorfromkey.ColorFromHSV(_mseCSGOUserOptions.Keyboard_FireButton_Color + 180, 1, 1)
                    mse_core_Logitech.LogiLedSetLightingForKeyWithKeyName(_KeySelected, (rgbKeyColor.R * 100) \ 255, (rgbKeyColor.G * 100) \ 255, (rgbKeyColor.B * 100) \ 255)
                    System.Threading.Thread.Sleep(Me.speedLogitechAnimation)
                End If

                ' Bunny hop and turn keys each come from their own objects, with the usual +180
                ' offset.
                If _mseCSGOBunnyHop.BunnyHop_Color_ON Then
                    Dim _KeySelected As keyboardNames = mseProviderKeys.getLogitechKey(_mseCSGOBunnyHop.BunnyHop_Key)
                    rgbKeyColor = colorfromkey.ColorFromHSV(_mseCSGOBunnyHop.BunnyHop_Color + 180, 1, 1)
                    mse_core_Logitech.LogiLedSetLightingForKeyWithKeyName(_KeySelected, (rgbKeyColor.R * 100) \ 255, (rgbKeyColor.G * 100) \ 255, (rgbKeyColor.B * 100) \ 255)
                    System.Threading.Thread.Sleep(Me.speedLogitechAnimation)
                End If

                If _mseCSGOTurnMacro.Turn_Color_ON Then
                    Dim _KeySelected As keyboardNames = mseProviderKeys.getLogitechKey(_mseCSGOTurnMacro.Turn_Key)
                    rgbKeyColor = colorfromkey.ColorFromHSV(_mseCSGOTurnMacro.Turn_Color + 180, 1, 1)
                    mse_core_Logitech.LogiLedSetLightingForKeyWithKeyName(_KeySelected, (rgbKeyColor.R * 100) \ 255, (rgbKeyColor.G * 100) \ 255, (rgbKeyColor.B * 100) \ 255)
                    System.Threading.Thread.Sleep(Me.speedLogitechAnimation)
                End If

                ' The remaining movement and interface bindings go back to _mseCSGOKeyBinding.
                ' Because they run after the option keys, any of them wins over an earlier entry
                ' mapped to the same key.
                If _mseCSGOKeyBinding.Crouch_Color_ON Then
                    Dim _KeySelected As keyboardNames = mseProviderKeys.getLogitechKey(_mseCSGOKeyBinding.Crouch_Key)
                    rgbKeyColor = colorfromkey.ColorFromHSV(_mseCSGOKeyBinding.Crouch_Color + 180, 1, 1)
                    mse_core_Logitech.LogiLedSetLightingForKeyWithKeyName(_KeySelected, (rgbKeyColor.R * 100) \ 255, (rgbKeyColor.G * 100) \ 255, (rgbKeyColor.B * 100) \ 255)
                    System.Threading.Thread.Sleep(Me.speedLogitechAnimation)
                End If

                If _mseCSGOKeyBinding.Reload_Color_ON Then
                    Dim _KeySelected As keyboardNames = mseProviderKeys.getLogitechKey(_mseCSGOKeyBinding.Reload_Key)
                    rgbKeyColor = colorfromkey.ColorFromHSV(_mseCSGOKeyBinding.Reload_Color + 180, 1, 1)
                    mse_core_Logitech.LogiLedSetLightingForKeyWithKeyName(_KeySelected, (rgbKeyColor.R * 100) \ 255, (rgbKeyColor.G * 100) \ 255, (rgbKeyColor.B * 100) \ 255)
                    System.Threading.Thread.Sleep(Me.speedLogitechAnimation)
                End If

                If _mseCSGOKeyBinding.EAction_Color_ON Then
                    Dim _KeySelected As keyboardNames = mseProviderKeys.getLogitechKey(_mseCSGOKeyBinding.EAction_Key)
                    rgbKeyColor = colorfromkey.ColorFromHSV(_mseCSGOKeyBinding.EAction_Color + 180, 1, 1)
                    mse_core_Logitech.LogiLedSetLightingForKeyWithKeyName(_KeySelected, (rgbKeyColor.R * 100) \ 255, (rgbKeyColor.G * 100) \ 255, (rgbKeyColor.B * 100) \ 255)
                    System.Threading.Thread.Sleep(Me.speedLogitechAnimation)
                End If

                If _mseCSGOKeyBinding.Scoreboard_Color_ON Then
                    Dim _KeySelected As keyboardNames = mseProviderKeys.getLogitechKey(_mseCSGOKeyBinding.ScoreBoard_Key)
                    rgbKeyColor = colorfromkey.ColorFromHSV(_mseCSGOKeyBinding.ScoreBoard_Color + 180, 1, 1)
                    mse_core_Logitech.LogiLedSetLightingForKeyWithKeyName(_KeySelected, (rgbKeyColor.R * 100) \ 255, (rgbKeyColor.G * 100) \ 255, (rgbKeyColor.B * 100) \ 255)
                    System.Threading.Thread.Sleep(Me.speedLogitechAnimation)
                End If

                If _mseCSGOKeyBinding.Menu_Color_ON Then
                    Dim _KeySelected As keyboardNames = mseProviderKeys.getLogitechKey(_mseCSGOKeyBinding.Menu_Key)
                    rgbKeyColor = colorfromkey.ColorFromHSV(_mseCSGOKeyBinding.Menu_Color + 180, 1, 1)
                    mse_core_Logitech.LogiLedSetLightingForKeyWithKeyName(_KeySelected, (rgbKeyColor.R * 100) \ 255, (rgbKeyColor.G * 100) \ 255, (rgbKeyColor.B * 100) \ 255)
                    System.Threading.Thread.Sleep(Me.speedLogitechAnimation)
                End If

                If _mseCSGOKeyBinding.Switch_Color_ON Then
                    Dim _KeySelected As keyboardNames = mseProviderKeys.getLogitechKey(_mseCSGOKeyBinding.Switch_Key)
                    rgbKeyColor = colorfromkey.ColorFromHSV(_mseCSGOKeyBinding.Switch_Color + 180, 1, 1)
                    mse_core_Logitech.LogiLedSetLightingForKeyWithKeyName(_KeySelected, (rgbKeyColor.R * 100) \ 255, (rgbKeyColor.G * 100) \ 255, (rgbKeyColor.B * 100) \ 255)
                    System.Threading.Thread.Sleep(Me.speedLogitechAnimation)
                End If

                If _mseCSGOKeyBinding.Walk_Color_ON Then
                    Dim _KeySelected As keyboardNames = mseProviderKeys.getLogitechKey(_mseCSGOKeyBinding.Walk_Key)
                    rgbKeyColor = colorfromkey.ColorFromHSV(_mseCSGOKeyBinding.Walk_Color + 180, 1, 1)
                    mse_core_Logitech.LogiLedSetLightingForKeyWithKeyName(_KeySelected, (rgbKeyColor.R * 100) \ 255, (rgbKeyColor.G * 100) \ 255, (rgbKeyColor.B * 100) \ 255)
                    System.Threading.Thread.Sleep(Me.speedLogitechAnimation)
                End If

                If _mseCSGOKeyBinding.Jump_Color_ON Then
                    Dim _KeySelected As keyboardNames = mseProviderKeys.getLogitechKey(_mseCSGOKeyBinding.Jump_Key)
                    rgbKeyColor = colorfromkey.ColorFromHSV(_mseCSGOKeyBinding.Jump_Color + 180, 1, 1)
                    mse_core_Logitech.LogiLedSetLightingForKeyWithKeyName(_KeySelected, (rgbKeyColor.R * 100) \ 255, (rgbKeyColor.G * 100) \ 255, (rgbKeyColor.B * 100) \ 255)
                    System.Threading.Thread.Sleep(Me.speedLogitechAnimation)
                End If

                ' The debug keys are lit last. Debug_Close is the final write in this branch and
                ' overrides any earlier colour on its key.
                If _mseCSGOKeyBinding.Debug_Color_ON Then
                    Dim _KeySelected As keyboardNames = mseProviderKeys.getLogitechKey(_mseCSGOKeyBinding.Debug_Key)
                    rgbKeyColor = colorfromkey.ColorFromHSV(_mseCSGOKeyBinding.Debug_Color + 180, 1, 1)
                    mse_core_Logitech.LogiLedSetLightingForKeyWithKeyName(_KeySelected, (rgbKeyColor.R * 100) \ 255, (rgbKeyColor.G * 100) \ 255, (rgbKeyColor.B * 100) \ 255)
                    System.Threading.Thread.Sleep(Me.speedLogitechAnimation)
                End If

                If _mseCSGOKeyBinding.Debug_Modifier_Color_ON Then
                    Dim _KeySelected As keyboardNames = mseProviderKeys.getLogitechKey(_mseCSGOKeyBinding.Debug_Modifier_Key)
                    rgbKeyColor = colorfromkey.ColorFromHSV(_mseCSGOKeyBinding.Debug_Modifier_Color + 180, 1, 1)
                    mse_core_Logitech.LogiLedSetLightingForKeyWithKeyName(_KeySelected, (rgbKeyColor.R * 100) \ 255, (rgbKeyColor.G * 100) \ 255, (rgbKeyColor.B * 100) \ 255)
                    System.Threading.Thread.Sleep(Me.speedLogitechAnimation)
                End If

                If _mseCSGOKeyBinding.Debug_Close_Color_ON Then
                    Dim _KeySelected As keyboardNames = mseProviderKeys.getLogitechKey(_mseCSGOKeyBinding.Debug_Close_Key)
                    rgbKeyColor = colorfromkey.ColorFromHSV(_mseCSGOKeyBinding.Debug_Close_Color + 180, 1, 1)
                    mse_core_Logitech.LogiLedSetLightingForKeyWithKeyName(_KeySelected, (rgbKeyColor.R * 100) \ 255, (rgbKeyColor.G * 100) \ 255, (rgbKeyColor.B * 100) \ 255)
                    System.Threading.Thread.Sleep(Me.speedLogitechAnimation)
                End If

            Else
                ' For devices without per-key lighting, one colour covers the whole target, using
                ' the same Active-based offset as the selected loadout key.
                Dim timeAdd As Integer = 180
                If Active Then timeAdd = 360
                rgbKeyColor = colorfromkey.ColorFromHSV(_selectedLoadout.Loadout_Primary_Color + timeAdd, 1, 1)
                ' The target is set to HEADSET before LogiLedSetLighting, so the single colour
                ' goes to that device class rather than the keyboard.
                mse_core_Logitech.LogiLedSetTargetDevice(DeviceType.HEADSET)
                mse_core_Logitech.LogiLedSetLighting((rgbKeyColor.R * 100) \ 255, (rgbKeyColor.G * 100) \ 255, (rgbKeyColor.B * 100) \ 255)
            End If
            ' One more pause runs after either branch, before the mouse step.
            System.Threading.Thread.Sleep(Me.speedLogitechAnimation)
            ' The mouse step runs only when nothing above threw, because an exception jumps
            ' straight to Catch and skips it.
            If _modeMouse = ModeDevice.Logitech Then
                InitLightForMouseLogitech()
            End If
        Catch ex As Exception
        Finally
            ' Each helper is disposed and then set to Nothing, whether lighting completed or
            ' stopped on an exception.
            If colorfromkey IsNot Nothing Then colorfromkey.Dispose()
            colorfromkey = Nothing
            If mseProviderKeys IsNot Nothing Then mseProviderKeys.Dispose()
            mseProviderKeys = Nothing
        End Try
    End Sub

End Class
