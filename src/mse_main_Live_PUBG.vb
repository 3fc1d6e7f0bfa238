Imports System.Runtime.InteropServices
Imports System.Threading
Imports Mse_LocalDB
Imports Corale.Colore.Core
Imports System.Drawing.Imaging
Imports DORMELIO.MseService
Imports Corale.Colore.RazerEnum

Partial Public Class mse_main_Live_PUBG
    Inherits System.Windows.Forms.Form
    Implements mse_interface_common_form

#Region "LCD & LIGHT MODE SECTION"

    ''' <summary>
    ''' Delay in milliseconds passed to Thread.Sleep after every key that
    ''' InitLightForLogitech_RGBxKey lights, so keys appear one at a time. With 25 lit keys at 20 ms
    ''' the routine blocks its thread for about 25 × 20 + 20 = 520 ms; the extra 20 is the final
    ''' sleep. Thread.Sleep treats 0 as giving up the rest of the time slice and -1 as waiting
    ''' forever. It throws on other negatives, which the method's Catch swallows, leaving the
    ''' remaining keys unlit.
    ''' </summary>
    Dim speedLogitechAnimation As Integer
#Disable Warning IDE1006 ' Naming Styles
    ''' <summary>
    ''' Redraws the Logitech LCD with four text lines: a "Class Active" label, the selected class
    ''' name, the macro status and the weapon or item for the current ActiveSkiPosition.
    ''' _localLCDTYPE chooses between the colour and the mono API. Any exception, for example from a
    ''' selection object that is Nothing, is discarded before Update is called, so nothing staged in
    ''' that call reaches the screen.
    ''' </summary>
    Private Sub Lcd_UpdateEnabledLoadout()
#Enable Warning IDE1006 ' Naming Styles
        Try
            Dim mse_skin As New mse_SkinProvider
            Dim color As Color

            ' A plain black 320×240 image is the background for both the colour and the mono
            ' screen. The Using block disposes only the Graphics; the bitmap itself is handed to
            ' the LCD afterwards.
            Dim bmp As New Bitmap(320, 240)
            Using g As Graphics = Graphics.FromImage(bmp)
                g.[Clear](Color.Black)
            End Using

            ' Both strings keep their initial value when ActiveSkiPosition is outside 1 to 5, so
            ' the last two LCD lines then carry no status.
            Dim macro_text As String = ""
            Dim macro_weapon As String = ""

            ' Positions 1 to 3 are the three weapon slots: they report the macro as enabled and
            ' show _selectedweapon's name. Positions 4 and 5 report it paused and show a fixed
            ' item name, so _selectedweapon is never read for them.
            If (Me.ActiveSkiPosition = 1) Then
                macro_text = "Macro Enabled - Primary"
                macro_weapon = _selectedweapon.Weapon_Name


            ElseIf (Me.ActiveSkiPosition = 2) Then
                macro_text = "Macro Enabled - Secondary"
                macro_weapon = _selectedweapon.Weapon_Name

            ElseIf (Me.ActiveSkiPosition = 3) Then
                macro_text = "Macro Enabled - SideArm"
                macro_weapon = _selectedweapon.Weapon_Name


            ElseIf (Me.ActiveSkiPosition = 4) Then
                macro_text = "Macro Paused"
                macro_weapon = "Knife"

            ElseIf (Me.ActiveSkiPosition = 5) Then
                macro_text = "Macro Paused"
                macro_weapon = "Grenade"

            End If

            ' Colour screens get a coloured title and per-line colours; every other LCD type takes
            ' the mono branch.
            If (Me._localLCDTYPE = LCD_TYPE.COLOR) Then

                Me.mse_core_logitech_LCD.SetColorBackground(bmp)
                ' Each colour here is a stored hue shifted by 180 and passed to ColorFromHSV with
                ' full saturation and value. This is the same offset that
                ' InitLightForLogitech_RGBxKey uses for keys that are not selected.
                color = mse_skin.ColorFromHSV(Me.mse_light_color + 180, 1.0, 1.0)
                ' The Logitech colour calls take each channel as a 0–100 percentage, so every
                ' 0–255 byte is scaled with integer division, which truncates. A channel of 128
                ' gives 12800 \ 255 = 50, 255 gives 100, and any value below 3 gives 0.
                Me.mse_core_logitech_LCD.SetColorTitle("MSE ProGaming", color.R * 100 \ 255, color.G * 100 \ 255, color.B * 100 \ 255)


                'Ligne 0 - Classe Active
                color = mse_skin.ColorFromHSV(Me._selectedprofile.Class_Color + 180, 1.0, 1.0)
                ' One computed colour is reused for both class lines; the hue comes from
                ' _selectedprofile, while the name on the next line comes from _selectedclass.
                Me.mse_core_logitech_LCD.SetColorText(COLOR_TEXT_LINE.LINE_0, "Class Active", color.R * 100 \ 255, color.G * 100 \ 255, color.B * 100 \ 255)
                'Ligne 1 - Classe Active Nom
                Me.mse_core_logitech_LCD.SetColorText(COLOR_TEXT_LINE.LINE_1, Me._selectedclass.Class_Name, color.R * 100 \ 255, color.G * 100 \ 255, color.B * 100 \ 255)


                ' The last two lines take the selected loadout's primary colour instead of the
                ' class colour. A loadout change therefore recolours the status text while the
                ' class lines keep their colour.
                color = mse_skin.ColorFromHSV(Me._selectedLoadout.Loadout_Primary_Color + 180, 1.0, 1.0)
                'Ligne 2 - Statut Macro
                Me.mse_core_logitech_LCD.SetColorText(COLOR_TEXT_LINE.LINE_2, macro_text, color.R * 100 \ 255, color.G * 100 \ 255, color.B * 100 \ 255)
                'Ligne 3 - Statut Macro Weapon
                Me.mse_core_logitech_LCD.SetColorText(COLOR_TEXT_LINE.LINE_3, macro_weapon, color.R * 100 \ 255, color.G * 100 \ 255, color.B * 100 \ 255)

            Else
                ' The mono path passes the same bitmap and the same four strings but uses no
                ' colour, so the title and all hue calculations are skipped.
                Me.mse_core_logitech_LCD.SetMonoBackground(bmp)
                Me.mse_core_logitech_LCD.SetMonoText(MONO_TEXT_LINE.LINE_0, "Class Active")
                Me.mse_core_logitech_LCD.SetMonoText(MONO_TEXT_LINE.LINE_1, Me._selectedclass.Class_Name)
                Me.mse_core_logitech_LCD.SetMonoText(MONO_TEXT_LINE.LINE_2, macro_text)
                Me.mse_core_logitech_LCD.SetMonoText(MONO_TEXT_LINE.LINE_3, macro_weapon)
            End If
            ' The background and text calls only stage content, and Update pushes it to the
            ' device, so it must come after every Set call.
            Me.mse_core_logitech_LCD.Update()
            bmp.Dispose()
            mse_skin.Dispose()
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Paints the Logitech keyboard. On a per-key device it first blacks out every key, then
    ''' colours class keys, loadout keys, weapon slots, game bindings and macro keys in a fixed
    ''' order, sleeping after each key. Other devices get a single lamp colour taken from the
    ''' selected loadout. A Logitech mouse is refreshed afterwards. Later writes override earlier
    ''' ones on the same key, which is how the selected class and loadout stand out.
    ''' </summary>
    Private Sub InitLightForLogitech_RGBxKey()
        Dim mse_helper As mse_core_helper = Nothing
        Dim mse_skin As mse_SkinProvider = Nothing
        Try

            mse_helper = New mse_core_helper
            mse_skin = New mse_SkinProvider
            Dim color As Color

            ' Device type 4 takes the per-key path; any other value falls through to the
            ' single-colour lamp branch.
            If (_findkeyb.Logitech_DeviceType = 4) Then

                Dim allkeys As Array
                ' Writing 0,0,0 to every keyboardNames value switches off keys left lit by earlier
                ' settings. After the pass below, only keys configured now remain coloured.
                allkeys = System.Enum.GetValues(GetType(keyboardNames))
                Dim i As Integer
                For Each i In allkeys
                    mse_core_Logitech.LogiLedSetLightingForKeyWithKeyName(i, 0, 0, 0)
                Next
                ' All key writes after this call go to keyboards and lamps; the black-out loop
                ' above runs before it, under whatever target was set previously.
                mse_core_Logitech.LogiLedSetTargetDevice(eLedDevice.keyboard_and_lamps)

                ' Every profile with colour enabled lights its class key at hue + 180. The
                ' selected profile is repainted right after this loop.
                For Each p As msePUBGProfileDto In Me._msePUBGProfiles
                    If (p.Class_Color_ON) Then
                        Dim targetKey As keyboardNames = mse_helper.getLogitechKey(p.Class_Key)
                        color = mse_skin.ColorFromHSV(p.Class_Color + 180, 1.0, 1.0)
                        mse_core_Logitech.LogiLedSetLightingForKeyWithKeyName(targetKey, color.R * 100 \ 255, color.G * 100 \ 255, color.B * 100 \ 255)
                        Thread.Sleep(speedLogitechAnimation)
                    End If
                Next

                ' This must run after the profile loop. It rewrites the selected class key with an
                ' offset of 360 instead of 180, overriding the colour the loop gave it and setting
                ' the active class apart from the others.
                If (_selectedprofile.Class_Color_ON) Then
                    Dim targetKey As keyboardNames = mse_helper.getLogitechKey(_selectedprofile.Class_Key)
                    color = mse_skin.ColorFromHSV(_selectedprofile.Class_Color + 360, 1.0, 1.0)
                    mse_core_Logitech.LogiLedSetLightingForKeyWithKeyName(targetKey, color.R * 100 \ 255, color.G * 100 \ 255, color.B * 100 \ 255)
                    Thread.Sleep(speedLogitechAnimation)
                End If

                ' Loadout macros follow the same pattern: every entry in _loadoutmacros gets hue +
                ' 180 first, and the selected loadout is drawn afterwards.
                For Each p As msePUBGMacroDto In Me._loadoutmacros
                    If (p.Loadout_Primary_Color_ON) Then
                        Dim targetKey As keyboardNames = mse_helper.getLogitechKey(p.Loadout_Key)
                        color = mse_skin.ColorFromHSV(p.Loadout_Primary_Color + 180, 1.0, 1.0)
                        mse_core_Logitech.LogiLedSetLightingForKeyWithKeyName(targetKey, color.R * 100 \ 255, color.G * 100 \ 255, color.B * 100 \ 255)
                        Thread.Sleep(speedLogitechAnimation)
                    End If
                Next

                If (Me._selectedLoadout.Loadout_Primary_Color_ON) Then
                    Dim targetKey As keyboardNames = mse_helper.getLogitechKey(Me._selectedLoadout.Loadout_Key)
                    ' The selected loadout key uses offset 180 while Active is False and 360 while
                    ' it is True, so the key changes colour when Active toggles. The lamp branch
                    ' applies the same rule.
                    Dim loc_color As Integer = 180
                    If (Me.Active = True) Then
                        loc_color = 360
                    End If

                    color = mse_skin.ColorFromHSV(Me._selectedLoadout.Loadout_Primary_Color + loc_color, 1.0, 1.0)
                    mse_core_Logitech.LogiLedSetLightingForKeyWithKeyName(targetKey, color.R * 100 \ 255, color.G * 100 \ 255, color.B * 100 \ 255)
                    Thread.Sleep(speedLogitechAnimation)
                End If

                ' From here on each binding is independent: it is lit only when its _Color_ON flag
                ' is set, at its own hue + 180. If two bindings share a key, the one later in this
                ' sequence wins. For example, a Jump key that is also BunnyHop_Key ends up with
                ' the Jump colour.
                If (Me._msePUBGKeyBinding.Foward_Color_ON) Then
                    Dim targetKey As keyboardNames = mse_helper.getLogitechKey(Me._msePUBGKeyBinding.Foward_Key)
                    color = mse_skin.ColorFromHSV(Me._msePUBGKeyBinding.Foward_Color + 180, 1.0, 1.0)
                    mse_core_Logitech.LogiLedSetLightingForKeyWithKeyName(targetKey, color.R * 100 \ 255, color.G * 100 \ 255, color.B * 100 \ 255)
                    Thread.Sleep(speedLogitechAnimation)
                End If

                If (Me._msePUBGKeyBinding.Backward_Color_ON) Then
                    Dim targetKey As keyboardNames = mse_helper.getLogitechKey(Me._msePUBGKeyBinding.Backward_Key)
                    color = mse_skin.ColorFromHSV(Me._msePUBGKeyBinding.Backward_Color + 180, 1.0, 1.0)
                    mse_core_Logitech.LogiLedSetLightingForKeyWithKeyName(targetKey, color.R * 100 \ 255, color.G * 100 \ 255, color.B * 100 \ 255)
                    Thread.Sleep(speedLogitechAnimation)
                End If

                If (Me._msePUBGKeyBinding.StrafeLeft_Color_ON) Then
                    Dim targetKey As keyboardNames = mse_helper.getLogitechKey(Me._msePUBGKeyBinding.StrafeLeft_Key)
                    color = mse_skin.ColorFromHSV(Me._msePUBGKeyBinding.StrafeLeft_Color + 180, 1.0, 1.0)
                    mse_core_Logitech.LogiLedSetLightingForKeyWithKeyName(targetKey, color.R * 100 \ 255, color.G * 100 \ 255, color.B * 100 \ 255)
                    Thread.Sleep(speedLogitechAnimation)
                End If

                If (Me._msePUBGKeyBinding.StrafeRight_Color_ON) Then
                    Dim targetKey As keyboardNames = mse_helper.getLogitechKey(Me._msePUBGKeyBinding.StrafeRight_Key)
                    color = mse_skin.ColorFromHSV(Me._msePUBGKeyBinding.StrafeRight_Color + 180, 1.0, 1.0)
                    mse_core_Logitech.LogiLedSetLightingForKeyWithKeyName(targetKey, color.R * 100 \ 255, color.G * 100 \ 255, color.B * 100 \ 255)
                    Thread.Sleep(speedLogitechAnimation)
                End If

                ' The three weapon-slot keys are the only bindings tied to ActiveSkiPosition. The
                ' slot matching 1, 2 or 3 gets offset 360 and the other two get 180, so with
                ' position 2 only the Secondary key is highlighted. Positions 4 and 5 leave all
                ' three at 180.
                If (Me._msePUBGKeyBinding.Primary_Color_ON) Then
                    Dim targetKey As keyboardNames = mse_helper.getLogitechKey(Me._msePUBGKeyBinding.Primary_Key)
                    If (Me.ActiveSkiPosition = 1) Then
                        color = mse_skin.ColorFromHSV(Me._msePUBGKeyBinding.Primary_Color + 360, 1.0, 1.0)
                    Else
                        color = mse_skin.ColorFromHSV(Me._msePUBGKeyBinding.Primary_Color + 180, 1.0, 1.0)
                    End If
                    mse_core_Logitech.LogiLedSetLightingForKeyWithKeyName(targetKey, color.R * 100 \ 255, color.G * 100 \ 255, color.B * 100 \ 255)
                    Thread.Sleep(speedLogitechAnimation)
                End If

                If (Me._msePUBGKeyBinding.Secondary_Color_ON) Then
                    Dim targetKey As keyboardNames = mse_helper.getLogitechKey(Me._msePUBGKeyBinding.Secondary_Key)
                    If (Me.ActiveSkiPosition = 2) Then
                        color = mse_skin.ColorFromHSV(Me._msePUBGKeyBinding.Secondary_Color + 360, 1.0, 1.0)
                    Else
                        color = mse_skin.ColorFromHSV(Me._msePUBGKeyBinding.Secondary_Color + 180, 1.0, 1.0)
                    End If
                    mse_core_Logitech.LogiLedSetLightingForKeyWithKeyName(targetKey, color.R * 100 \ 255, color.G * 100 \ 255, color.B * 100 \ 255)
                    Thread.Sleep(speedLogitechAnimation)
                End If

                If (Me._msePUBGKeyBinding.SideArm_Color_ON) Then
                    Dim targetKey As keyboardNames = mse_helper.getLogitechKey(Me._msePUBGKeyBinding.SideArm_Key)
                    If (Me.ActiveSkiPosition = 3) Then
                        color = mse_skin.ColorFromHSV(Me._msePUBGKeyBinding.SideArm_Color + 360, 1.0, 1.0)
                    Else
                        color = mse_skin.ColorFromHSV(Me._msePUBGKeyBinding.SideArm_Color + 180, 1.0, 1.0)
                    End If
                    mse_core_Logitech.LogiLedSetLightingForKeyWithKeyName(targetKey, color.R * 100 \ 255, color.G * 100 \ 255, color.B * 100 \ 255)
                    Thread.Sleep(speedLogitechAnimation)
                End If

                ' Knife and grenade keys always use offset 180, even though positions 4 and 5 name
                ' them on the LCD.
                If (Me._msePUBGKeyBinding.Knife_Color_ON) Then
                    Dim targetKey As keyboardNames = mse_helper.getLogitechKey(Me._msePUBGKeyBinding.Knife_Key)
                    color = mse_skin.ColorFromHSV(Me._msePUBGKeyBinding.Knife_Color + 180, 1.0, 1.0)
                    mse_core_Logitech.LogiLedSetLightingForKeyWithKeyName(targetKey, color.R * 100 \ 255, color.G * 100 \ 255, color.B * 100 \ 255)
                    Thread.Sleep(speedLogitechAnimation)
                End If

                If (Me._msePUBGKeyBinding.Grenade_Color_ON) Then
                    Dim targetKey As keyboardNames = mse_helper.getLogitechKey(Me._msePUBGKeyBinding.Grenade_Key)
                    color = mse_skin.ColorFromHSV(Me._msePUBGKeyBinding.Grenade_Color + 180, 1.0, 1.0)
                    mse_core_Logitech.LogiLedSetLightingForKeyWithKeyName(targetKey, color.R * 100 \ 255, color.G * 100 \ 255, color.B * 100 \ 255)
                    Thread.Sleep(speedLogitechAnimation)
                End If

                ' Macro keys come from _msePUBGUserOptions, and the bunny hop and turn keys from
                ' their own objects. If any of these objects is Nothing, the property access
                ' throws and the Catch ends the pass. The remaining keys and the mouse are then
                ' left unchanged.
                If (Me._msePUBGUserOptions.Macro_Aim_Color_ON) Then
                    Dim targetKey As keyboardNames = mse_helper.getLogitechKey(Me._msePUBGUserOptions.Macro_Aim_Key)
                    color = mse_skin.ColorFromHSV(Me._msePUBGUserOptions.Macro_Aim_Color + 180, 1.0, 1.0)
                    mse_core_Logitech.LogiLedSetLightingForKeyWithKeyName(targetKey, color.R * 100 \ 255, color.G * 100 \ 255, color.B * 100 \ 255)
                    Thread.Sleep(speedLogitechAnimation)
                End If

                If (Me._msePUBGUserOptions.Macro_Autoburst1_Color_ON) Then
                    Dim targetKey As keyboardNames = mse_helper.getLogitechKey(Me._msePUBGUserOptions.Macro_Autoburst1_Key)
                    color = mse_skin.ColorFromHSV(Me._msePUBGUserOptions.Macro_Autoburst1_Color + 180, 1.0, 1.0)
                    mse_core_Logitech.LogiLedSetLightingForKeyWithKeyName(targetKey, color.R * 100 \ 255, color.G * 100 \ 255, color.B * 100 \ 255)
                    Thread.Sleep(speedLogitechAnimation)
                End If

                If (Me._msePUBGUserOptions.Macro_Autoburst2_Color_ON) Then
                    Dim targetKey As keyboardNames = mse_helper.getLogitechKey(Me._msePUBGUserOptions.Macro_Autoburst2_Key)
                    color = mse_skin.ColorFromHSV(Me._msePUBGUserOptions.Macro_Autoburst2_Color + 180, 1.0, 1.0)
                    mse_core_Logitech.LogiLedSetLightingForKeyWithKeyName(targetKey, color.R * 100 \ 255, color.G * 100 \ 255, color.B * 100 \ 255)
                    Thread.Sleep(speedLogitechAnimation)
                End If

                If (Me._msePUBGUserOptions.Macro_Expert_Color_ON) Then
                    Dim targetKey As keyboardNames = mse_helper.getLogitechKey(Me._msePUBGUserOptions.Macro_Expert_Key)
                    color = mse_skin.ColorFromHSV(Me._msePUBGUserOptions.Macro_Expert_Color + 180, 1.0, 1.0)
                    mse_core_Logitech.LogiLedSetLightingForKeyWithKeyName(targetKey, color.R * 100 \ 255, color.G * 100 \ 255, color.B * 100 \ 255)
                    Thread.Sleep(speedLogitechAnimation)
                End If

                If (Me._msePUBGUserOptions.Macro_Normal_Color_ON) Then
                    Dim targetKey As keyboardNames = mse_helper.getLogitechKey(Me._msePUBGUserOptions.Macro_Normal_Key)
                    color = mse_skin.ColorFromHSV(Me._msePUBGUserOptions.Macro_Normal_Color + 180, 1.0, 1.0)
                    mse_core_Logitech.LogiLedSetLightingForKeyWithKeyName(targetKey, color.R * 100 \ 255, color.G * 100 \ 255, color.B * 100 \ 255)
                    Thread.Sleep(speedLogitechAnimation)
                End If

                If (Me._msePUBGUserOptions.Macro_NormalBurst_Color_ON) Then
                    Dim targetKey As keyboardNames = mse_helper.getLogitechKey(Me._msePUBGUserOptions.Macro_NormalBurst_Key)
                    color = mse_skin.ColorFromHSV(Me._msePUBGUserOptions.Macro_NormalBurst_Color + 180, 1.0, 1.0)
                    mse_core_Logitech.LogiLedSetLightingForKeyWithKeyName(targetKey, color.R * 100 \ 255, color.G * 100 \ 255, color.B * 100 \ 255)
                    Thread.Sleep(speedLogitechAnimation)
                End If

                If (Me._msePUBGUserOptions.Macro_OneKeyStart_Color_ON) Then
                    Dim targetKey As keyboardNames = mse_helper.getLogitechKey(Me._msePUBGUserOptions.Macro_OneKeyStart_Key)
                    color = mse_skin.ColorFromHSV(Me._msePUBGUserOptions.Macro_OneKeyStart_Color + 180, 1.0, 1.0)
                    mse_core_Logitech.LogiLedSetLightingForKeyWithKeyName(targetKey, color.R * 100 \ 255, color.G * 100 \ 255, color.B * 100 \ 255)
                    Thread.Sleep(speedLogitechAnimation)
                End If

                If (Me._msePUBGUserOptions.Keyboard_FireButton_Color_ON) Then
                    Dim targetKey As keyboardNames = mse_helper.getLogitechKey(Me._msePUBGUserOptions.Keyboard_FireButton_Key)
                    color = mse_skin.ColorFromHSV(Me._msePUBGUserOptions.Keyboard_FireButton_Color + 180, 1.0, 1.0)
                    mse_core_Logitech.LogiLedSetLightingForKeyWithKeyName(targetKey, color.R * 100 \ 255, color.G * 100 \ 255, color.B * 100 \ 255)
                    Thread.Sleep(speedLogitechAnimation)
                End If

                If (Me._msePUBGBunnyHop.BunnyHop_Color_ON) Then
                    Dim targetKey As keyboardNames = mse_helper.getLogitechKey(Me._msePUBGBunnyHop.BunnyHop_Key)
                    color = mse_skin.ColorFromHSV(Me._msePUBGBunnyHop.BunnyHop_Color + 180, 1.0, 1.0)
                    mse_core_Logitech.LogiLedSetLightingForKeyWithKeyName(targetKey, color.R * 100 \ 255, color.G * 100 \ 255, color.B * 100 \ 255)
                    Thread.Sleep(speedLogitechAnimation)
                End If

                If (Me._msePUBGTurnMacro.Turn_Color_ON) Then
                    Dim targetKey As keyboardNames = mse_helper.getLogitechKey(Me._msePUBGTurnMacro.Turn_Key)
                    color = mse_skin.ColorFromHSV(Me._msePUBGTurnMacro.Turn_Color + 180, 1.0, 1.0)
                    mse_core_Logitech.LogiLedSetLightingForKeyWithKeyName(targetKey, color.R * 100 \ 255, color.G * 100 \ 255, color.B * 100 \ 255)
                    Thread.Sleep(speedLogitechAnimation)
                End If

                ' Movement and interface bindings from _msePUBGKeyBinding resume here. Because
                ' they are painted after the macro keys, they win any key they share with them.
                If (Me._msePUBGKeyBinding.Crouch_Color_ON) Then
                    Dim targetKey As keyboardNames = mse_helper.getLogitechKey(Me._msePUBGKeyBinding.Crouch_Key)
                    color = mse_skin.ColorFromHSV(Me._msePUBGKeyBinding.Crouch_Color + 180, 1.0, 1.0)
                    mse_core_Logitech.LogiLedSetLightingForKeyWithKeyName(targetKey, color.R * 100 \ 255, color.G * 100 \ 255, color.B * 100 \ 255)
                    Thread.Sleep(speedLogitechAnimation)
                End If

                If (Me._msePUBGKeyBinding.Prone_Color_ON) Then
                    Dim targetKey As keyboardNames = mse_helper.getLogitechKey(Me._msePUBGKeyBinding.Prone_Key)
                    color = mse_skin.ColorFromHSV(Me._msePUBGKeyBinding.Prone_Color + 180, 1.0, 1.0)
                    mse_core_Logitech.LogiLedSetLightingForKeyWithKeyName(targetKey, color.R * 100 \ 255, color.G * 100 \ 255, color.B * 100 \ 255)
                    Thread.Sleep(speedLogitechAnimation)
                End If

                If (Me._msePUBGKeyBinding.Reload_Color_ON) Then
                    Dim targetKey As keyboardNames = mse_helper.getLogitechKey(Me._msePUBGKeyBinding.Reload_Key)
                    color = mse_skin.ColorFromHSV(Me._msePUBGKeyBinding.Reload_Color + 180, 1.0, 1.0)
                    mse_core_Logitech.LogiLedSetLightingForKeyWithKeyName(targetKey, color.R * 100 \ 255, color.G * 100 \ 255, color.B * 100 \ 255)
                    Thread.Sleep(speedLogitechAnimation)
                End If

                If (Me._msePUBGKeyBinding.EAction_Color_ON) Then
                    Dim targetKey As keyboardNames = mse_helper.getLogitechKey(Me._msePUBGKeyBinding.EAction_Key)
                    color = mse_skin.ColorFromHSV(Me._msePUBGKeyBinding.EAction_Color + 180, 1.0, 1.0)
                    mse_core_Logitech.LogiLedSetLightingForKeyWithKeyName(targetKey, color.R * 100 \ 255, color.G * 100 \ 255, color.B * 100 \ 255)
                    Thread.Sleep(speedLogitechAnimation)
                End If

                If (Me._msePUBGKeyBinding.Scoreboard_Color_ON) Then
                    Dim targetKey As keyboardNames = mse_helper.getLogitechKey(Me._msePUBGKeyBinding.ScoreBoard_Key)
                    color = mse_skin.ColorFromHSV(Me._msePUBGKeyBinding.ScoreBoard_Color + 180, 1.0, 1.0)
                    mse_core_Logitech.LogiLedSetLightingForKeyWithKeyName(targetKey, color.R * 100 \ 255, color.G * 100 \ 255, color.B * 100 \ 255)
                    Thread.Sleep(speedLogitechAnimation)
                End If

                If (Me._msePUBGKeyBinding.Menu_Color_ON) Then
                    Dim targetKey As keyboardNames = mse_helper.getLogitechKey(Me._msePUBGKeyBinding.Menu_Key)
                    color = mse_skin.ColorFromHSV(Me._msePUBGKeyBinding.Menu_Color + 180, 1.0, 1.0)
                    mse_core_Logitech.LogiLedSetLightingForKeyWithKeyName(targetKey, color.R * 100 \ 255, color.G * 100 \ 255, color.B * 100 \ 255)
                    Thread.Sleep(speedLogitechAnimation)
                End If

                If (Me._msePUBGKeyBinding.FireMode_Color_ON) Then
                    Dim targetKey As keyboardNames = mse_helper.getLogitechKey(Me._msePUBGKeyBinding.FireMode_Key)
                    color = mse_skin.ColorFromHSV(Me._msePUBGKeyBinding.FireMode_Color + 180, 1.0, 1.0)
                    mse_core_Logitech.LogiLedSetLightingForKeyWithKeyName(targetKey, color.R * 100 \ 255, color.G * 100 \ 255, color.B * 100 \ 255)
                    Thread.Sleep(speedLogitechAnimation)
                End If

                If (Me._msePUBGKeyBinding.Walk_Color_ON) Then
                    Dim targetKey As keyboardNames = mse_helper.getLogitechKey(Me._msePUBGKeyBinding.Walk_Key)
                    color = mse_skin.ColorFromHSV(Me._msePUBGKeyBinding.Walk_Color + 180, 1.0, 1.0)
                    mse_core_Logitech.LogiLedSetLightingForKeyWithKeyName(targetKey, color.R * 100 \ 255, color.G * 100 \ 255, color.B * 100 \ 255)
                    Thread.Sleep(speedLogitechAnimation)
                End If

                If (Me._msePUBGKeyBinding.Jump_Color_ON) Then
                    Dim targetKey As keyboardNames = mse_helper.getLogitechKey(Me._msePUBGKeyBinding.Jump_Key)
                    color = mse_skin.ColorFromHSV(Me._msePUBGKeyBinding.Jump_Color + 180, 1.0, 1.0)
                    mse_core_Logitech.LogiLedSetLightingForKeyWithKeyName(targetKey, color.R * 100 \ 255, color.G * 100 \ 255, color.B * 100 \ 255)
                    Thread.Sleep(speedLogitechAnimation)
                End If


                ' The three debug bindings are painted last, so they override any earlier binding
                ' assigned to the same key.
                If (Me._msePUBGKeyBinding.Debug_Color_ON) Then
                    Dim targetKey As keyboardNames = mse_helper.getLogitechKey(Me._msePUBGKeyBinding.Debug_Key)
                    color = mse_skin.ColorFromHSV(Me._msePUBGKeyBinding.Debug_Color + 180, 1.0, 1.0)
                    mse_core_Logitech.LogiLedSetLightingForKeyWithKeyName(targetKey, color.R * 100 \ 255, color.G * 100 \ 255, color.B * 100 \ 255)
                    Thread.Sleep(speedLogitechAnimation)
                End If

                If (Me._msePUBGKeyBinding.Debug_Modifier_Color_ON) Then
                    Dim targetKey As keyboardNames = mse_helper.getLogitechKey(Me._msePUBGKeyBinding.Debug_Modifier_Key)
                    color = mse_skin.ColorFromHSV(Me._msePUBGKeyBinding.Debug_Modifier_Color + 180, 1.0, 1.0)
                    mse_core_Logitech.LogiLedSetLightingForKeyWithKeyName(targetKey, color.R * 100 \ 255, color.G * 100 \ 255, color.B * 100 \ 255)
                    Thread.Sleep(speedLogitechAnimation)
                End If

                If (Me._msePUBGKeyBinding.Debug_Close_Color_ON) Then
                    Dim targetKey As keyboardNames = mse_helper.getLogitechKey(Me._msePUBGKeyBinding.Debug_Close_Key)
                    color = mse_skin.ColorFromHSV(Me._msePUBGKeyBinding.Debug_Close_Color + 180, 1.0, 1.0)
                    mse_core_Logitech.LogiLedSetLightingForKeyWithKeyName(targetKey, color.R * 100 \ 255, color.G * 100 \ 255, color.B * 100 \ 255)
                    Thread.Sleep(speedLogitechAnimation)
                End If

            Else

                ' Devices without per-key lighting get one colour for everything: the selected
                ' loadout's primary hue, offset by 360 when Active is True and by 180 otherwise.
                Dim loc_color As Integer = 180
                If (Me.Active = True) Then
                    loc_color = 360
                End If

                color = mse_skin.ColorFromHSV(Me._selectedLoadout.Loadout_Primary_Color + loc_color, 1.0, 1.0)
                ' The target is switched to lamps before the whole-device call, so
                ' LogiLedSetLighting colours that device class.
                mse_core_Logitech.LogiLedSetTargetDevice(eLedDevice.lamps)
                mse_core_Logitech.LogiLedSetLighting(color.R * 100 \ 255, color.G * 100 \ 255, color.B * 100 \ 255)

            End If

            ' Both branches pause once more before the mouse refresh, so the mouse update comes
            ' after the keyboard animation.
            Thread.Sleep(speedLogitechAnimation)

            ' Mouse lighting runs only in Logitech mouse mode; it runs last and is skipped if any
            ' earlier step threw.
            If (Me._modeMouse = ModeDevice.Logitech) Then
                Me.InitLightForMouseLogitech()
            End If

            ' Both helper objects are created on each call and are disposed here, or in the
            ' Finally block when the pass does not complete.
            mse_skin.Dispose()
            mse_skin = Nothing

            mse_helper.Dispose()
            mse_helper = Nothing

        Catch ex As Exception

        Finally
            If mse_skin IsNot Nothing Then mse_skin.Dispose()
            If mse_helper IsNot Nothing Then mse_helper.Dispose()
        End Try
    End Sub

#End Region


#Region "VARIABLES SECTION"
    ''' <summary>
    ''' True switches the selected loadout's key and lamp colour from offset 180 to 360 in
    ''' InitLightForLogitech_RGBxKey.
    ''' </summary>
    Private Active As Boolean
    ''' <summary>
    ''' Values 1 to 3 pick the primary, secondary or side-arm slot: an enabled macro, the weapon
    ''' name on the LCD and a highlighted slot key. Values 4 and 5 show the paused state with knife
    ''' or grenade; other values show no status.
    ''' </summary>
    Private ActiveSkiPosition As Integer
    ''' <summary>
    ''' Compared with ModeDevice.Logitech to decide whether mouse lighting follows the keyboard
    ''' pass.
    ''' </summary>
    Private _modeMouse As ModeDevice
    ''' <summary>
    ''' Each profile in this list lights its own class key before the selected profile is painted
    ''' over it.
    ''' </summary>
    Public _msePUBGProfiles As MseService.ArrayOfMsePUBGProfileDto
    Public _msePUBGKeyBinding As MseService.msePUBGKeyBindingDto
    Public _msePUBGUserOptions As MseService.msePUBGUserOptionDto
    Public _msePUBGBunnyHop As MseService.msePUBGBunnyHopDto
    Public _msePUBGTurnMacro As MseService.msePUBGTurnMacroDto
    ''' <summary>
    ''' Supplies only the class name on the LCD; the class colour is read from _selectedprofile
    ''' instead.
    ''' </summary>
    Public _selectedclass As MseService.msePUBGClassDto
    ''' <summary>
    ''' Supplies the colour of the LCD status lines and of the highlighted loadout key, as well as
    ''' the lamp colour.
    ''' </summary>
    Public _selectedLoadout As MseService.msePUBGMacroDto
    ''' <summary>
    ''' Its name is read only when ActiveSkiPosition is 1 to 3.
    ''' </summary>
    Public _selectedweapon As MseService.msePUBGWeaponDto
    ''' <summary>
    ''' Its Logitech_DeviceType decides between per-key and lamp lighting.
    ''' </summary>
    Private _findkeyb As MseService.mseSupportedKeyboardDto
    ''' <summary>
    ''' Receives every LCD background and text call; nothing appears until its Update is called.
    ''' </summary>
    Private mse_core_logitech_LCD As LogiLcd
    ''' <summary>
    ''' LCD_TYPE.COLOR selects the coloured screen layout; any other value uses mono text.
    ''' </summary>
    Public _localLCDTYPE As LCD_TYPE
    ''' <summary>
    ''' Source of the LCD class colour and of the highlighted class key, which is repainted after
    ''' the profile loop.
    ''' </summary>
    Public _selectedprofile As MseService.msePUBGProfileDto
    ''' <summary>
    ''' All these loadout keys are painted at hue + 180 before the selected loadout is drawn over
    ''' them.
    ''' </summary>
    Public _loadoutmacros As List(Of MseService.msePUBGMacroDto)
#End Region


End Class
