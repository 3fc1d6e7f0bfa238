Imports Mse_LocalDB

Partial Public Class mse_main_Live_BF1
    Inherits System.Windows.Forms.Form

#Region " DECLARE - INIT"

    ''' <summary>
    ''' All these controls are declared WithEvents, so methods on this form with Handles clauses on
    ''' them get their events. Assigning a new instance to one of these fields moves those handlers
    ''' to the new object.
    ''' </summary>
    Friend WithEvents Timer1 As Timer
    Friend WithEvents rec_led As mseLabel
    Friend WithEvents ski_led As Global.DORMELIO.mseLabel
    Friend WithEvents smwi_led As Global.DORMELIO.mseLabel
    Friend WithEvents ski_1_led As Global.DORMELIO.mseLabel
    Friend WithEvents ski_2_led As Global.DORMELIO.mseLabel
    Friend WithEvents ski_3_led As Global.DORMELIO.mseLabel
    Friend WithEvents ski_4_led As Global.DORMELIO.mseLabel
    Friend WithEvents ski_5_led As Global.DORMELIO.mseLabel
    Friend WithEvents ski_6_led As Global.DORMELIO.mseLabel
    Friend WithEvents expert_led As Global.DORMELIO.mseLabel
    Friend WithEvents lbl_macro_status As Global.DORMELIO.mseLabel
    Friend WithEvents autospot_led As Global.DORMELIO.mseLabel
    Friend WithEvents revive_led As Global.DORMELIO.mseLabel
    Friend WithEvents btnTuning As mseLabel
    Friend WithEvents aimmode_led As Global.DORMELIO.mseLabel
    Friend WithEvents turnmacro_led As Global.DORMELIO.mseLabel
    Friend WithEvents sniperassault_led As Global.DORMELIO.mseLabel
    Friend WithEvents primary_led As mseLabel
    Friend WithEvents Mse_control_CloseButton1 As mse_control_CloseButton
    Friend WithEvents Mse_control_MinimizeButton1 As mse_control_MinimizeButton
    Friend WithEvents lbl_game_short As Global.DORMELIO.mseLabel
    Friend WithEvents lbl_weapon_name As mseLabel
    Friend WithEvents Mse_Main_Logo As mse_control_Logo
    Friend WithEvents Mse_control_SoundButton1 As mse_control_SoundButton
    Friend WithEvents lbl_Class_name As Global.DORMELIO.mseLabel
    Friend WithEvents lbl_key_title As mseLabel
    Friend WithEvents lbl_Key_name As Global.DORMELIO.mseLabel
    Friend WithEvents lbl_Key_class As Global.DORMELIO.mseLabel
    Friend WithEvents lbl_modemacro As Global.DORMELIO.mseLabel
    Friend WithEvents lbl_rpm_value As mseLabel
    Friend WithEvents lbl_rpm_title As mseLabel
    Friend WithEvents MseLabel1 As mseLabel
    Friend WithEvents lbl_MagSize_value As mseLabel
    Friend WithEvents lbl_MagSize_text As mseLabel
    Friend WithEvents lbl_smoothlevel As Global.DORMELIO.mseLabel

#End Region

#Region " Function - Core "

    ''' <summary>
    ''' Rebuilds the background light, three metal-light bitmaps and three neon bitmaps for one
    ''' colour value, all from a single mse_SkinProvider. The window is then repainted. Exceptions
    ''' are swallowed, so if a call fails partway, the fields assigned before it keep the new colour
    ''' and the rest keep the old one.
    ''' </summary>
    Private Sub ApplyColor(ByVal _color As Integer) Implements mse_interface_common_form.ApplyColor
        Try
            'Update Skin object
            Dim temp_provider As New mse_SkinProvider
            _mse_skin_main_BackGround_Lights = temp_provider.GetSkin_MainLive_Light(_color)
            _mse_skin_main_LightT = temp_provider.GetSkin_MainLive_Metal_Light(mse_Orientation.TOP, _color)
            _mse_skin_main_LightL = temp_provider.GetSkin_MainLive_Metal_Light(mse_Orientation.LEFT, _color)
            _mse_skin_main_LightR = temp_provider.GetSkin_MainLive_Metal_Light(mse_Orientation.RIGHT, _color)


            _mse_skin_main_neonT = temp_provider.GetSkin_MainLive_Neon(mse_Orientation.TOP, _color)
            _mse_skin_main_neonL = temp_provider.GetSkin_MainLive_Neon(mse_Orientation.LEFT, _color)
            _mse_skin_main_neonR = temp_provider.GetSkin_MainLive_Neon(mse_Orientation.RIGHT, _color)

            temp_provider.Dispose()
            temp_provider = Nothing
            ' Queues a repaint so that the skin fields assigned above are drawn on the next paint
            ' pass.
            Me.Invalidate()
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Starts the lighting threads for the keyboard, then the mouse, then the gamepad. Every Razer
    ''' device shares the single tRazer field, so only one Razer routine runs, chosen in order
    ''' keyboard, mouse, gamepad. For example, a Logitech keyboard with a Razer mouse and a Razer
    ''' pad runs InitLightForLogitech_RGBxKey on tLogitech and InitLightForMouseRazer on tRazer, and
    ''' the pad branch is skipped.
    ''' </summary>
    Private Sub InitKeyboardColors()
        Try
            '################ KEYBOARD INIT #####################
            If _modeKeyboard = ModeDevice.Razer Then

                ' Interrupt only signals the running thread, raising ThreadInterruptedException
                ' when it next sleeps, waits or joins. Join then waits for the old thread to end
                ' before the new one starts.
                If tRazer.IsAlive Then
                    tRazer.Interrupt()
                    tRazer.Join()
                    tRazer = New System.Threading.Thread(AddressOf InitLightForRazer_Chroma)
                    tRazer.Start()
                Else
                    tRazer = New System.Threading.Thread(AddressOf InitLightForRazer_Chroma)
                    tRazer.Start()
                End If
            ElseIf _modeKeyboard = ModeDevice.Logitech Then
                If tLogitech.IsAlive Then
                    tLogitech.Interrupt()
                    tLogitech = New System.Threading.Thread(AddressOf InitLightForLogitech_RGBxKey)
                    tLogitech.Start()
                Else
                    tLogitech = New System.Threading.Thread(AddressOf InitLightForLogitech_RGBxKey)
                    tLogitech.Start()
                End If
            End If

            '################ MOUSE INIT #####################
            If _modeMouse = ModeDevice.Razer Then
                'check if the thread from the keyboard is already started
                If Not _modeKeyboard = ModeDevice.Razer Then
                    ' Reached only when the keyboard is not Razer, so this replaces whatever
                    ' tRazer is running with the mouse routine.
                    If tRazer.IsAlive Then
                        tRazer.Interrupt()
                        tRazer = New System.Threading.Thread(AddressOf InitLightForMouseRazer)
                        tRazer.Start()
                    Else
                        tRazer = New System.Threading.Thread(AddressOf InitLightForMouseRazer)
                        tRazer.Start()
                    End If
                End If

            ElseIf _modeMouse = ModeDevice.Logitech Then
                If Not _modeKeyboard = ModeDevice.Razer Then

                End If
            End If

            '################ GAMEPAD INIT #####################
            If _modePad = ModeDevice.Razer Then

                ' Both comparisons are always evaluated because this uses And, not AndAlso. The
                ' pad routine starts only when neither the keyboard nor the mouse already holds
                ' tRazer.
                If Not _modeKeyboard = ModeDevice.Razer And Not _modeMouse = ModeDevice.Razer Then
                    If tRazer.IsAlive Then
                        tRazer.Interrupt()
                        tRazer = New System.Threading.Thread(AddressOf LightRazerPadDisableLoadoutKey)
                        tRazer.Start()
                    Else
                        tRazer = New System.Threading.Thread(AddressOf LightRazerPadDisableLoadoutKey)
                        tRazer.Start()
                    End If
                End If
            End If

        Catch ex As Exception

        End Try


    End Sub

    'LCD Section
    ' ##############################################    LOGITECH G19     #################################################
    Private Sub Lcd_EnableLoadoutKey()
        ' Fills the keyboard LCD with four lines: the "Class" label, the selected class name,
        ' "Macro ON" and the selected weapon name, over a blank black background. A colour LCD
        ' also gets a coloured title and coloured text, while a mono LCD gets plain text.
        Try
            Dim temp_provider As New mse_SkinProvider
            ' A 320 by 240 bitmap cleared to black is the background for both the colour and the
            ' mono screen.
            Dim image As New Bitmap(320, 240)
            Using gx As Graphics = Graphics.FromImage(image)
                gx.Clear(Color.Black)
            End Using

            If _localLCDTYPE = LCD_TYPE.COLOR Then

                mse_core_logitech_LCD.SetColorBackground(image)
                ' The hue is shifted by 180 from mse_light_color, so the title uses the opposite
                ' side of the colour wheel at full saturation and value. For example, 30 becomes
                ' 210.
                Dim col_1 As Color = temp_provider.ColorFromHSV(mse_light_color + 180, 1, 1)
                ' Each 0–255 channel is rescaled to 0–100 with integer division. For example, 255
                ' gives 100 and 128 gives 12800 \ 255 = 50.
                mse_core_logitech_LCD.SetColorTitle("MSE ProGaming", col_1.R * 100 \ 255, col_1.G * 100 \ 255, col_1.B * 100 \ 255)

                ' The two class lines take their tint from the profile's Class_Color, shifted by
                ' 180 in the same way.
                Dim col_2 As Color = temp_provider.ColorFromHSV(_selectedprofile.Class_Color + 180, 1, 1)
                mse_core_logitech_LCD.SetColorText(COLOR_TEXT_LINE.LINE_0, "Class", col_2.R * 100 \ 255, col_2.G * 100 \ 255, col_2.B * 100 \ 255)
                mse_core_logitech_LCD.SetColorText(COLOR_TEXT_LINE.LINE_1, _selectedclass.Class_Name, col_2.R * 100 \ 255, col_2.G * 100 \ 255, col_2.B * 100 \ 255)


                ' The macro state and weapon lines share one tint, taken from the loadout's
                ' primary colour.
                Dim col_3 As Color = temp_provider.ColorFromHSV(_selectedLoadout.Loadout_Primary_Color + 180, 1, 1)
                mse_core_logitech_LCD.SetColorText(COLOR_TEXT_LINE.LINE_2, "Macro ON", col_3.R * 100 \ 255, col_3.G * 100 \ 255, col_3.B * 100 \ 255)
                mse_core_logitech_LCD.SetColorText(COLOR_TEXT_LINE.LINE_3, _selectedweapon.Weapon_Name, col_3.R * 100 \ 255, col_3.G * 100 \ 255, col_3.B * 100 \ 255)


            Else
                mse_core_logitech_LCD.SetMonoBackground(image)
                mse_core_logitech_LCD.SetMonoText(MONO_TEXT_LINE.LINE_0, "Class")
                mse_core_logitech_LCD.SetMonoText(MONO_TEXT_LINE.LINE_1, _selectedclass.Class_Name)

                mse_core_logitech_LCD.SetMonoText(MONO_TEXT_LINE.LINE_2, "Macro ON")
                mse_core_logitech_LCD.SetMonoText(MONO_TEXT_LINE.LINE_3, _selectedweapon.Weapon_Name)
            End If

            ' Pushes the background and all four lines to the device together, after every line
            ' has been set. If an earlier call throws, the exception is swallowed and Update is
            ' never reached.
            mse_core_logitech_LCD.Update()
            temp_provider.Dispose()
            image.Dispose()

        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Returns the LCD to its idle state. It shows a logo bitmap from mse_SkinProvider in place of
    ''' the black background and sets all four text lines to empty strings.
    ''' </summary>
    Private Sub Lcd_DisableLoadoutKey()
        Try
            Dim temp_provider As New mse_SkinProvider
            Dim image As New Bitmap(320, 240)
            Using gx As Graphics = Graphics.FromImage(image)
                gx.Clear(Color.Black)
            End Using

            If _localLCDTYPE = LCD_TYPE.COLOR Then
                ' The colour screen gets the colour logo variant, and the mono branch below uses
                ' the mono variant.
                mse_core_logitech_LCD.SetColorBackground(temp_provider.GetLogoLCD(mse_Logo_LCD.BF4_COLOR))
                ' Every line is written as an empty string, so no text from an earlier
                ' Lcd_EnableLoadoutKey call stays on the logo.
                mse_core_logitech_LCD.SetColorText(COLOR_TEXT_LINE.LINE_0, "", 255, 255, 255)
                mse_core_logitech_LCD.SetColorText(COLOR_TEXT_LINE.LINE_1, "", 255, 255, 255)
                mse_core_logitech_LCD.SetColorText(COLOR_TEXT_LINE.LINE_2, "", 255, 255, 255)
                mse_core_logitech_LCD.SetColorText(COLOR_TEXT_LINE.LINE_3, "", 255, 255, 255)

            Else
                mse_core_logitech_LCD.SetMonoBackground(temp_provider.GetLogoLCD(mse_Logo_LCD.BF4_MONO))
                mse_core_logitech_LCD.SetMonoText(MONO_TEXT_LINE.LINE_0, "")
                mse_core_logitech_LCD.SetMonoText(MONO_TEXT_LINE.LINE_1, "")

                mse_core_logitech_LCD.SetMonoText(MONO_TEXT_LINE.LINE_2, "")
                mse_core_logitech_LCD.SetMonoText(MONO_TEXT_LINE.LINE_3, "")
            End If
            ' As with the enable path, nothing reaches the device until Update runs after all the
            ' lines are set.
            mse_core_logitech_LCD.Update()
            temp_provider.Dispose()
            image.Dispose()

        Catch ex As Exception

        End Try
    End Sub


#End Region


End Class
