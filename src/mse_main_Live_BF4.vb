Imports System.Threading
Imports Mse_LocalDB

Partial Public Class mse_main_Live_BF4
    Inherits System.Windows.Forms.Form
    Implements mse_interface_common_form

    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents rec_led As mseLabel
    Friend WithEvents ski_led As mseLabel
    Friend WithEvents smwi_led As mseLabel
    Friend WithEvents ski_1_led As mseLabel
    Friend WithEvents ski_2_led As mseLabel
    Friend WithEvents ski_3_led As mseLabel
    Friend WithEvents ski_4_led As mseLabel
    Friend WithEvents ski_5_led As mseLabel
    Friend WithEvents ski_6_led As mseLabel
    Friend WithEvents expert_led As mseLabel
    Friend WithEvents lbl_macro_status As mseLabel
    Friend WithEvents autospot_led As mseLabel
    Friend WithEvents revive_led As mseLabel
    Friend WithEvents btnTuning As mseLabel
    Friend WithEvents aimmode_led As mseLabel
    Friend WithEvents turnmacro_led As mseLabel
    Friend WithEvents sniperassault_led As mseLabel
    Friend WithEvents primary_led As mseLabel
    Friend WithEvents Mse_control_CloseButton1 As mse_control_CloseButton
    Friend WithEvents Mse_control_MinimizeButton1 As mse_control_MinimizeButton
    Friend WithEvents lbl_game_short As mseLabel
    Friend WithEvents lbl_weapon_name As mseLabel
    Friend WithEvents Mse_Main_Logo As mse_control_Logo
    Friend WithEvents Mse_control_SoundButton1 As mse_control_SoundButton
    Friend WithEvents lbl_Class_name As mseLabel
    Friend WithEvents lbl_key_title As mseLabel
    Friend WithEvents lbl_Key_name As mseLabel
    Friend WithEvents lbl_Key_class As mseLabel
    Friend WithEvents lbl_modemacro As mseLabel
    Friend WithEvents lbl_rpm_value As mseLabel
    Friend WithEvents lbl_rpm_title As mseLabel
    Friend WithEvents MseLabel1 As mseLabel
    Friend WithEvents lbl_MagSize_value As mseLabel
    Friend WithEvents lbl_MagSize_text As mseLabel
    Friend WithEvents lbl_smoothlevel As mseLabel

#Region "BACKGROUND EFFECT"

    ''' <summary>
    ''' Builds every skin image of the live window from one hue: the background lights, the metal
    ''' light strips and the neon strips for the top, left and right edges. Each image is stored in
    ''' a form-level field, and the form is then invalidated so that the next paint draws the new
    ''' set. Any exception is swallowed, so the images fetched before it keep their new colour and
    ''' the rest keep the old one.
    ''' </summary>
    Private Sub ApplyColor(_color As Integer) Implements mse_interface_common_form.ApplyColor
        Try
            Dim Provider As New mse_SkinProvider

            _mse_skin_main_BackGround_Lights = Provider.GetSkin_MainLive_Light(_color)

            _mse_skin_main_LightT = Provider.GetSkin_MainLive_Metal_Light(mse_Orientation.Top, _color)
            _mse_skin_main_LightL = Provider.GetSkin_MainLive_Metal_Light(mse_Orientation.Left, _color)
            _mse_skin_main_LightR = Provider.GetSkin_MainLive_Metal_Light(mse_Orientation.Right, _color)

            _mse_skin_main_neonT = Provider.GetSkin_MainLive_Neon(mse_Orientation.Top, _color)
            _mse_skin_main_neonL = Provider.GetSkin_MainLive_Neon(mse_Orientation.Left, _color)
            _mse_skin_main_neonR = Provider.GetSkin_MainLive_Neon(mse_Orientation.Right, _color)

            ' The provider is released only after all seven images have been fetched. Invalidate
            ' comes last, so the repaint happens once the whole set has been replaced.
            Provider.Dispose()
            Provider = Nothing
            Invalidate()
        Catch ex As Exception

        End Try

    End Sub

#Region "DEVICES FONCTION"
    '############################################################RAZER
    Private Sub InitKeyboardColors()
        ' One tRazer field serves the keyboard, the mouse and the pad, so at most one Razer
        ' lighting thread is started. The keyboard wins; the mouse thread starts only if the
        ' keyboard is not Razer; the pad thread starts only if neither the keyboard nor the mouse
        ' is Razer. tRazer and tLogitech must already hold Thread objects. If either is Nothing,
        ' IsAlive throws, and the catch ends the method without starting the remaining threads.
        Try
            If _modeKeyboard = ModeDevice.Razer Then
                If tRazer.IsAlive Then
                    ' Interrupt only wakes the old thread if it is blocked in a sleep, wait or
                    ' join. It is not joined here, so the old and new threads can run side by side
                    ' for a moment.
                    tRazer.Interrupt()
                    tRazer = New Thread(AddressOf InitLightForRazer_Chroma)
                    tRazer.Start()
                Else
                    tRazer = New Thread(AddressOf InitLightForRazer_Chroma)
                    tRazer.Start()
                End If
            ElseIf _modeKeyboard = ModeDevice.Logitech Then
                If tLogitech.IsAlive Then
                    tLogitech.Interrupt()
                    tLogitech = New Thread(AddressOf InitLightForLogitech_RGBxKey)
                    tLogitech.Start()
                Else
                    tLogitech = New Thread(AddressOf InitLightForLogitech_RGBxKey)
                    tLogitech.Start()
                End If
            End If

            ' With a Razer mouse and a Razer keyboard, the keyboard thread started above already
            ' owns tRazer, so it is left running.
            If _modeMouse = ModeDevice.Razer Then
                If _modeKeyboard = ModeDevice.Razer Then
                Else
                    If tRazer.IsAlive Then
                        tRazer.Interrupt()
                        tRazer = New Thread(AddressOf InitLightForMouseRazer)
                        tRazer.Start()
                    Else
                        tRazer = New Thread(AddressOf InitLightForMouseRazer)
                        tRazer.Start()
                    End If
                End If
            ElseIf _modeMouse = ModeDevice.Logitech Then
                If _modeKeyboard = ModeDevice.Razer Then
                Else
                End If
            End If

            ' The pad gets its own thread only when no Razer keyboard or mouse thread has taken
            ' tRazer.
            If _modePad = ModeDevice.Razer Then
                If _modeKeyboard = ModeDevice.Razer Then
                ElseIf _modeMouse = ModeDevice.Razer Then
                Else
                    If tRazer.IsAlive Then
                        tRazer.Interrupt()
                        tRazer = New Thread(AddressOf LightRazerPadDisableLoadoutKey)
                        tRazer.Start()
                    Else
                        tRazer = New Thread(AddressOf LightRazerPadDisableLoadoutKey)
                        tRazer.Start()
                    End If

                End If
            End If

        Catch ex As Exception

        End Try

    End Sub


#End Region
    ''' <summary>
    ''' Shows the active state on the keyboard LCD: the product title on top, then "Class" with the
    ''' class name and "Macro ON" with the weapon name. On a colour panel these lines are coloured;
    ''' on a mono panel they are plain text. All calls only stage content until Update at the end.
    ''' </summary>
    Private Sub Lcd_EnableLoadoutKey()
        Try

            Dim Provider As New mse_SkinProvider
            Dim last_color As Color

            ' A black 320 by 240 bitmap is the background for both the colour and the mono panel.
            Dim bitmap_temp As New Bitmap(320, 240)
            Using grfx = Graphics.FromImage(bitmap_temp)
                grfx.Clear(Color.Black)
            End Using

            If _localLCDTYPE = LCD_TYPE.COLOR Then

                mse_core_logitech_LCD.SetColorBackground(bitmap_temp)

                ' Adding 180 to the hue picks the opposite colour on the wheel, so the title
                ' contrasts with the main light colour. For example, a light hue of 100 gives a
                ' title hue of 280.
                last_color = Provider.ColorFromHSV(mse_light_color + 180, 1, 1)
                ' Channels are rescaled from 0–255 to 0–100 with integer division. A channel of
                ' 255 gives 100, and 128 gives 12800 \ 255 = 50.
                mse_core_logitech_LCD.SetColorTitle("MSE ProGaming", last_color.R * 100 \ 255, last_color.G * 100 \ 255, last_color.B * 100 \ 255)

                ' The two class lines use the opposite hue of the profile's class colour.
                last_color = Provider.ColorFromHSV(_selectedprofile.Class_Color + 180, 1, 1)
                mse_core_logitech_LCD.SetColorText(COLOR_TEXT_LINE.LINE_0, "Class", last_color.R * 100 \ 255, last_color.G * 100 \ 255, last_color.B * 100 \ 255)
                mse_core_logitech_LCD.SetColorText(COLOR_TEXT_LINE.LINE_1, _selectedclass.Class_Name, last_color.R * 100 \ 255, last_color.G * 100 \ 255, last_color.B * 100 \ 255)

                ' The macro line and the weapon line use the opposite hue of the loadout's primary
                ' colour.
                last_color = Provider.ColorFromHSV(_selectedLoadout.Loadout_Primary_Color + 180, 1, 1)
                mse_core_logitech_LCD.SetColorText(COLOR_TEXT_LINE.LINE_2, "Macro ON", last_color.R * 100 \ 255, last_color.G * 100 \ 255, last_color.B * 100 \ 255)
                mse_core_logitech_LCD.SetColorText(COLOR_TEXT_LINE.LINE_3, _selectedweapon.Weapon_Name, last_color.R * 100 \ 255, last_color.G * 100 \ 255, last_color.B * 100 \ 255)

            Else

                ' The mono panel gets the same black background and the same four lines, without
                ' any colour arguments.
                mse_core_logitech_LCD.SetMonoBackground(bitmap_temp)

                mse_core_logitech_LCD.SetMonoText(MONO_TEXT_LINE.LINE_0, "Class")
                mse_core_logitech_LCD.SetMonoText(MONO_TEXT_LINE.LINE_1, _selectedclass.Class_Name)
                mse_core_logitech_LCD.SetMonoText(MONO_TEXT_LINE.LINE_2, "Macro ON")
                mse_core_logitech_LCD.SetMonoText(MONO_TEXT_LINE.LINE_3, _selectedweapon.Weapon_Name)


            End If
            Provider.Dispose()

            ' Update sends the staged background and text to the panel in one step. It must come
            ' after every Set call, or the panel shows a partial screen.
            mse_core_logitech_LCD.Update()
            bitmap_temp.Dispose()


        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Returns the LCD to its idle look when the macro is off: it shows the provider's logo,
    ''' matched to the panel type, and empties all four text lines. Update is called last, as in
    ''' Lcd_EnableLoadoutKey.
    ''' </summary>
    Private Sub Lcd_DisableLoadoutKey()
        Try

            Dim Provider As New mse_SkinProvider

            Dim bitmap_temp As New Bitmap(320, 240)

            Using grfx = Graphics.FromImage(bitmap_temp)
                grfx.Clear(Color.Black)
            End Using
            bitmap_temp.Dispose()

            If _localLCDTYPE = LCD_TYPE.COLOR Then
                mse_core_logitech_LCD.SetColorBackground(Provider.GetLogoLCD(mse_Logo_LCD.COLOR))

                ' Each line is emptied, so no class or weapon text from the active screen is left
                ' over the logo.
                mse_core_logitech_LCD.SetColorText(COLOR_TEXT_LINE.LINE_0, "", 255, 255, 255)
                mse_core_logitech_LCD.SetColorText(COLOR_TEXT_LINE.LINE_1, "", 255, 255, 255)
                mse_core_logitech_LCD.SetColorText(COLOR_TEXT_LINE.LINE_2, "", 255, 255, 255)
                mse_core_logitech_LCD.SetColorText(COLOR_TEXT_LINE.LINE_3, "", 255, 255, 255)
            Else
                mse_core_logitech_LCD.SetMonoBackground(Provider.GetLogoLCD(mse_Logo_LCD.MONO))

                mse_core_logitech_LCD.SetMonoText(MONO_TEXT_LINE.LINE_0, "")
                mse_core_logitech_LCD.SetMonoText(MONO_TEXT_LINE.LINE_1, "")
                mse_core_logitech_LCD.SetMonoText(MONO_TEXT_LINE.LINE_2, "")
                mse_core_logitech_LCD.SetMonoText(MONO_TEXT_LINE.LINE_3, "")
            End If
            Provider.Dispose()

            ' Pushes the logo and the empty lines to the panel together.
            mse_core_logitech_LCD.Update()
        Catch ex As Exception
        End Try
    End Sub
#End Region

End Class
