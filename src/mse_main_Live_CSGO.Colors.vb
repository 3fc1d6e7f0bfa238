Imports GlobalMouseKeyboardLibrary
Imports Mse.Net.XInputWrapper
Imports Mse_LocalDB
Imports System.Threading
Imports GlobalMouseKeyboardLibrary.GlobalKeyboardHook
Imports Corale.Colore.Core
Imports System.Security.Cryptography
Imports System.Runtime.Serialization.Formatters.Binary
Imports System.IO.Compression

Imports System.ServiceModel

Partial Public Class mse_main_Live_CSGO
    Inherits Form

    ''' <summary>
    ''' Declares the form's status labels, buttons and timer as WithEvents fields, then supplies
    ''' routines that recolour the skin, restart device lighting threads, and write the selected
    ''' class and weapon to a keyboard LCD or blank it. ApplyColor rebuilds the background,
    ''' metal-light and neon images for the top, left and right edges from one colour value and
    ''' repaints the form. InitKeyboardColors starts lighting routines for keyboard, mouse and pad,
    ''' and the three share the tRazer thread field. Lcd_EnableLoadoutKey and Lcd_DisableLoadoutKey
    ''' are counterparts that branch on _localLCDTYPE and end with Update. Every routine swallows
    ''' its exceptions.
    ''' </summary>
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents rec_led As DORMELIO.mseLabel
    Friend WithEvents ski_led As DORMELIO.mseLabel
    Friend WithEvents smwi_led As DORMELIO.mseLabel
    Friend WithEvents ski_1_led As DORMELIO.mseLabel
    Friend WithEvents ski_2_led As DORMELIO.mseLabel
    Friend WithEvents ski_3_led As DORMELIO.mseLabel
    Friend WithEvents ski_4_led As DORMELIO.mseLabel
    Friend WithEvents ski_5_led As DORMELIO.mseLabel
    Friend WithEvents ski_6_led As DORMELIO.mseLabel
    Friend WithEvents expert_led As DORMELIO.mseLabel
    Friend WithEvents lbl_macro_status As DORMELIO.mseLabel
    Friend WithEvents Switch_led As DORMELIO.mseLabel
    Friend WithEvents bunnyhop_led As mseLabel
    Friend WithEvents btnTuning As DORMELIO.mseLabel
    Friend WithEvents aimmode_led As mseLabel
    Friend WithEvents turnmacro_led As mseLabel
    Friend WithEvents sniperassault_led As mseLabel
    Friend WithEvents primary_led As mseLabel
    Friend WithEvents Mse_control_CloseButton1 As mse_control_CloseButton
    Friend WithEvents Mse_control_MinimizeButton1 As DORMELIO.mse_control_MinimizeButton
    Friend WithEvents lbl_game_short As DORMELIO.mseLabel
    Friend WithEvents lbl_weapon_name As DORMELIO.mseLabel
    Friend WithEvents Mse_Main_Logo As DORMELIO.mse_control_Logo
    Friend WithEvents Mse_control_SoundButton1 As DORMELIO.mse_control_SoundButton
    Friend WithEvents lbl_Class_name As DORMELIO.mseLabel
    Friend WithEvents lbl_key_title As DORMELIO.mseLabel
    Friend WithEvents lbl_Key_name As DORMELIO.mseLabel
    Friend WithEvents lbl_Key_class As DORMELIO.mseLabel
    Friend WithEvents lbl_modemacro As DORMELIO.mseLabel
    Friend WithEvents lbl_rpm_value As mseLabel
    Friend WithEvents lbl_rpm_title As mseLabel
    Friend WithEvents MseLabel1 As mseLabel
    Friend WithEvents lbl_MagSize_value As mseLabel
    Friend WithEvents lbl_MagSize_text As mseLabel
    Friend WithEvents lbl_smoothlevel As mseLabel

#Region "Basic LED & OLED Control"
    ''' <summary>
    ''' Replaces all seven _mse_skin_* image fields using the same _color, so the background, metal
    ''' lights and neon always share one colour after a successful call.
    ''' </summary>
    Private Sub ApplyColor(ByVal _color As Int32) Implements mse_interface_common_form.ApplyColor


        ' Errors are swallowed, so if a skin call throws partway through, the fields already
        ' assigned keep their new images and the rest keep the old ones, and no repaint is
        ' requested.
        Try


            '****************************************************************************************************************
            '   APPLY SKIN COLOR 
            '****************************************************************************************************************


            Dim Mse_SkinProvider As New mse_SkinProvider

            _mse_skin_main_BackGround_Lights = Mse_SkinProvider.GetSkin_MainLive_Light(_color)

            _mse_skin_main_LightT = Mse_SkinProvider.GetSkin_MainLive_Metal_Light(mse_Orientation.Top, _color)
            _mse_skin_main_LightL = Mse_SkinProvider.GetSkin_MainLive_Metal_Light(mse_Orientation.Left, _color)
            _mse_skin_main_LightR = Mse_SkinProvider.GetSkin_MainLive_Metal_Light(mse_Orientation.Right, _color)

            _mse_skin_main_neonT = Mse_SkinProvider.GetSkin_MainLive_Neon(mse_Orientation.Top, _color)
            _mse_skin_main_neonL = Mse_SkinProvider.GetSkin_MainLive_Neon(mse_Orientation.Left, _color)
            _mse_skin_main_neonR = Mse_SkinProvider.GetSkin_MainLive_Neon(mse_Orientation.Right, _color)


            ' The provider is disposed only after every image has been fetched and stored in a
            ' field.
            Mse_SkinProvider.Dispose()
            Mse_SkinProvider = Nothing

            ' Requests a repaint so the form draws again after the new images are in place.
            Me.Invalidate()


        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' Starts at most one routine on tRazer per call. The keyboard has first claim, then the mouse,
    ''' then the pad, and a Logitech keyboard runs on tLogitech instead. If tRazer or tLogitech is
    ''' Nothing, IsAlive throws, the exception is swallowed and the remaining devices are skipped.
    ''' </summary>
    Private Sub InitKeyboardColors()
        Try


            If (_modeKeyboard = ModeDevice.Razer) Then

                ' Interrupt only breaks a thread that is sleeping, waiting or joining, and nothing
                ' waits for it to finish. Because the field is overwritten straight away, the old
                ' thread can keep running alongside the new one.
                If (tRazer.IsAlive) Then
                    tRazer.Interrupt()
                    tRazer = New Thread(AddressOf InitLightForRazer_Chroma)
                    tRazer.Start()
                Else
                    tRazer = New Thread(AddressOf InitLightForRazer_Chroma)
                    tRazer.Start()
                End If


            ElseIf (_modeKeyboard = ModeDevice.Logitech) Then

                If (tLogitech.IsAlive) Then
                    tLogitech.Interrupt()
                    tLogitech = New Thread(AddressOf InitLightForLogitech_RGBxKey)
                    tLogitech.Start()
                Else
                    tLogitech = New Thread(AddressOf InitLightForLogitech_RGBxKey)
                    tLogitech.Start()
                End If


            End If


            ' The mouse routine reuses tRazer only when the keyboard is not Razer. With a Razer
            ' keyboard and a Razer mouse, only the keyboard Chroma routine starts.
            If (_modeMouse = ModeDevice.Razer) Then
                If Not (_modeKeyboard = ModeDevice.Razer) Then
                    If (tRazer.IsAlive) Then
                        tRazer.Interrupt()
                        tRazer = New Thread(AddressOf InitLightForMouseRazer)
                        tRazer.Start()
                    Else

                        tRazer = New Thread(AddressOf InitLightForMouseRazer)
                        tRazer.Start()

                    End If
                End If

            ElseIf (_modeMouse = ModeDevice.Logitech) Then
                If Not (_modeKeyboard = ModeDevice.Razer) Then

                End If


            End If

            ' The pad routine starts only if neither keyboard nor mouse is Razer. For example,
            ' with a Logitech keyboard, a Razer mouse and a Razer pad, tLogitech runs the keyboard
            ' and tRazer runs the mouse, and the pad routine is not started.
            If (_modePad = ModeDevice.Razer) Then
                If Not (_modeKeyboard = ModeDevice.Razer) Then
                    If Not (_modeMouse = ModeDevice.Razer) Then
                        If (tRazer.IsAlive) Then
                            tRazer.Interrupt()
                            tRazer = New Thread(AddressOf LightRazerPadDisableLoadoutKey)
                            tRazer.Start()
                        Else
                            tRazer = New Thread(AddressOf LightRazerPadDisableLoadoutKey)
                            tRazer.Start()
                        End If
                    End If
                End If
            ElseIf (_modePad = ModeDevice.Logitech) Then

            End If

        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Shows the title, the selected class name and the selected weapon name with a "Macro ON"
    ''' label. Colour LCDs get tinted text and mono LCDs get plain text.
    ''' </summary>
    Private Sub Lcd_EnableLoadoutKey()
        Try

            Dim Mse_SkinProvider As New mse_SkinProvider
            Dim clr As Color

            ' A plain black 320x240 bitmap serves as the background in both colour and mono mode.
            Dim bmp As New Bitmap(320, 240)
            Using g As Graphics = Graphics.FromImage(bmp)
                g.Clear(Color.Black)
            End Using

            If _localLCDTYPE = LCD_TYPE.COLOR Then

                mse_core_logitech_LCD.SetColorBackground(bmp)
                ' The title tint comes from mse_light_color offset by 180 at full saturation and
                ' value.
                clr = Mse_SkinProvider.ColorFromHSV(mse_light_color + 180, 1.0, 1.0)
                ' Each channel is scaled from 0–255 to 0–100 with integer division. For example,
                ' R=255 gives 100 and R=128 gives 12800\255 = 50.
                mse_core_logitech_LCD.SetColorTitle("Contoso Arena", (clr.R * 100 \ 255), (clr.G * 100 \ 255), (clr.B * 100 \ 255))

                ' The class lines take their tint from _selectedprofile.Class_Color, while the
                ' name shown comes from _selectedclass.
                clr = Mse_SkinProvider.ColorFromHSV(_selectedprofile.Class_Color + 180, 1.0, 1.0)
                mse_core_logitech_LCD.SetColorText(COLOR_TEXT_LINE.LINE_0, "Class", (clr.R * 100 \ 255), (clr.G * 100 \ 255), (clr.B * 100 \ 255))
                mse_core_logitech_LCD.SetColorText(COLOR_TEXT_LINE.LINE_1, _selectedclass.Class_Name, (clr.R * 100 \ 255), (clr.G * 100 \ 255), (clr.B * 100 \ 255))

                ' The macro and weapon lines are tinted from the loadout's primary colour using
                ' the same 180 offset and channel scaling.
                clr = Mse_SkinProvider.ColorFromHSV(_selectedLoadout.Loadout_Primary_Color + 180, 1.0, 1.0)
                mse_core_logitech_LCD.SetColorText(COLOR_TEXT_LINE.LINE_2, "Macro ON", (clr.R * 100 \ 255), (clr.G * 100 \ 255), (clr.B * 100 \ 255))
                mse_core_logitech_LCD.SetColorText(COLOR_TEXT_LINE.LINE_3, _selectedweapon.Weapon_Name, (clr.R * 100 \ 255), (clr.G * 100 \ 255), (clr.B * 100 \ 255))

            Else
                ' Mono mode writes the same four lines as colour mode, without colour.
                mse_core_logitech_LCD.SetMonoBackground(bmp)
                mse_core_logitech_LCD.SetMonoText(MONO_TEXT_LINE.LINE_0, "Class")
                mse_core_logitech_LCD.SetMonoText(MONO_TEXT_LINE.LINE_1, _selectedclass.Class_Name)
                mse_core_logitech_LCD.SetMonoText(MONO_TEXT_LINE.LINE_2, "Macro ON")
                mse_core_logitech_LCD.SetMonoText(MONO_TEXT_LINE.LINE_3, _selectedweapon.Weapon_Name)
            End If

            ' Pushes the background and text set above to the device. If any earlier call throws,
            ' this update is skipped.
            mse_core_logitech_LCD.Update()
            bmp.Dispose()
            Mse_SkinProvider.Dispose()
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Returns the LCD to a black logo screen with all four text lines emptied, undoing what
    ''' Lcd_EnableLoadoutKey wrote.
    ''' </summary>
    Private Sub Lcd_DisableLoadoutKey()
        Try

            Dim Mse_SkinProvider As New mse_SkinProvider

            Dim bmp As New Bitmap(320, 240)
            Using g As Graphics = Graphics.FromImage(bmp)
                g.Clear(Color.Black)
            End Using
            bmp.Dispose()
            If _localLCDTYPE = LCD_TYPE.COLOR Then

                ' The background is a black logo image from the skin provider. The four lines are
                ' then cleared to empty white text so no class or weapon name remains.
                mse_core_logitech_LCD.SetColorBackground(Mse_SkinProvider.GetLogoLCD(mse_Logo_LCD.BLACK))
                mse_core_logitech_LCD.SetColorText(COLOR_TEXT_LINE.LINE_0, "", 255, 255, 255)
                mse_core_logitech_LCD.SetColorText(COLOR_TEXT_LINE.LINE_1, "", 255, 255, 255)
                mse_core_logitech_LCD.SetColorText(COLOR_TEXT_LINE.LINE_2, "", 255, 255, 255)
                mse_core_logitech_LCD.SetColorText(COLOR_TEXT_LINE.LINE_3, "", 255, 255, 255)

            Else
                ' Mono mode uses the mono variant of the black logo and clears the same four
                ' lines.
                mse_core_logitech_LCD.SetMonoBackground(Mse_SkinProvider.GetLogoLCD(mse_Logo_LCD.BLACK_MONO))
                mse_core_logitech_LCD.SetMonoText(MONO_TEXT_LINE.LINE_0, "")
                mse_core_logitech_LCD.SetMonoText(MONO_TEXT_LINE.LINE_1, "")
                mse_core_logitech_LCD.SetMonoText(MONO_TEXT_LINE.LINE_2, "")
                mse_core_logitech_LCD.SetMonoText(MONO_TEXT_LINE.LINE_3, "")
            End If
            ' Sends the blanked screen to the device, after which it shows only the logo.
            mse_core_logitech_LCD.Update()
            Mse_SkinProvider.Dispose()
        Catch ex As Exception

        End Try
    End Sub
#End Region

End Class
