Imports Mse.Net.XInputWrapper
Imports Mse_LocalDB

''' <summary>
''' The face of the live window and its buttons: the paint, the tuning button and the LEDs that
''' open a tuning dialog beside the window, the hover glow, sound, minimise, close and the way back
''' to the configure pages.
''' </summary>
Partial Public Class mse_main_Live_BF4
    Inherits System.Windows.Forms.Form
    Implements mse_interface_common_form

    Friend WithEvents _local_anchorTuning As mse_anchorTuning_BF4

    ''' <summary>
    ''' The skin in layers (background, lights, metal shadow, metal, neon, light strips), the
    ''' device pictures, the class picture and the weapon in hand.
    ''' </summary>
    Protected Overrides Sub OnPaint(ByVal e As PaintEventArgs)
        Try
            With e.Graphics
                .SmoothingMode = Drawing2D.SmoothingMode.HighQuality
                .CompositingQuality = Drawing2D.CompositingQuality.HighSpeed
                .DrawImage(_mse_skin_main_BackGround, 0, 0, Width, Height)
                .DrawImage(_mse_skin_main_BackGround_Lights, 0, 0, Width, Height)
                ' Each layer's strips: the top one centred at the top, the side ones centred on their side.
                For Each _strip As Image() In {New Image() {_mse_skin_main_MetalShadowT, _mse_skin_main_MetalShadowL, _mse_skin_main_MetalShadowR},
                                               New Image() {_mse_skin_main_MetalT, _mse_skin_main_MetalL, _mse_skin_main_MetalR},
                                               New Image() {_mse_skin_main_neonT, _mse_skin_main_neonL, _mse_skin_main_neonR},
                                               New Image() {_mse_skin_main_LightT, _mse_skin_main_LightL, _mse_skin_main_LightR}}
                    .DrawImage(_strip(0), (Width - _strip(0).Width) \ 2, 0, _strip(0).Width, _strip(0).Height)
                    .DrawImage(_strip(1), 0, (Height - _strip(1).Height) \ 2, _strip(1).Width, _strip(1).Height)
                    .DrawImage(_strip(2), Width - _strip(2).Width, (Height - _strip(2).Height) \ 2, _strip(2).Width, _strip(2).Height)
                Next
                .DrawImage(_mse_skin_keyboard, rect_keyb)
                .DrawImage(_mse_skin_mouse, 44, 186, 40, 36)
                .DrawImage(_mse_skin_pad, 49, 225, 36, 20)
                .DrawImage(_selectedImageClass, rect_class)
                If _mse_control_weapon_image IsNot Nothing Then
                    .DrawImage(_mse_control_weapon_image, 105, 152, _mse_control_weapon_image.Width, _mse_control_weapon_image.Height)
                End If
            End With
        Catch ex As Exception
        End Try
    End Sub

#Region "Tuning dialogs"

    ''' <summary>
    ''' The loadout's macro for the weapon in hand: the auto-burst settings in the auto-burst modes,
    ''' the burst settings otherwise. Not while the macro runs, nor for slots 3 to 6.
    ''' </summary>
    Private Sub btnTuning_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnTuning.Click
        Try
            If Active Or ActiveSkiPosition > 2 Then Exit Sub
            If _modeMacro = modeMacro.autoburst1 Or _modeMacro = modeMacro.autoburst2 Then
                ShowMacroTuning(New mse_control_Autoburst1_BF4)
            Else
                ShowMacroTuning(New mse_control_bursted_macro_BF4)
            End If
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' The aim-mode settings of the weapon in hand.
    ''' </summary>
    Private Sub aimmode_led_Click(ByVal sender As Object, ByVal e As EventArgs) Handles aimmode_led.Click
        Try
            ShowMacroTuning(New mse_control_AimMode_macro_BF4)
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Opens a macro control on the active loadout; Accept writes it back and sends the loadout.
    ''' </summary>
    Private Sub ShowMacroTuning(ByVal _control As Object)
        Dim _isPrimary As Boolean = ActiveSkiPosition = 1
        _control._localMacro = _selectedLoadout
        _control._isPrimary = _isPrimary
        ShowTuning(_control, Function(client As MseService.WebServiceSoapClient)
                                 mse_core_LiveMacros.StoreMacroControl(_control, _selectedLoadout, If(_isPrimary, "Primary_", "Secondary_"))
                                 Return client.LiveUpdatemseBF4Macro(_clientuser, _selectedLoadout) IsNot Nothing
                             End Function)
    End Sub

    ''' <summary>
    ''' One-key start, weapon at start and light effects of the user options.
    ''' </summary>
    Private Sub primary_led_Click(sender As Object, e As EventArgs) Handles primary_led.Click
        Try
            Dim _control As New mse_control_UserOptions_BF4 With {._localUserOptions = _mseBF4UserOptions}
            ShowTuning(_control, Function(client As MseService.WebServiceSoapClient)
                                     mse_submain_Options_BF4.ReadUserOptions(_control, _mseBF4UserOptions)
                                     Dim _savedOptions As MseService.mseBF4UserOptionDto = client.LiveUpdatemseBF4UserOption(_clientuser, _mseBF4UserOptions)
                                     If _savedOptions IsNot Nothing Then _mseBF4UserOptions = _savedOptions
                                     Return _savedOptions IsNot Nothing
                                 End Function)
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' The turn macro, with the aim mode and the sniper assault (quick-scope) of the user options.
    ''' </summary>
    Private Sub turnmacro_led_Click(sender As Object, e As EventArgs) Handles turnmacro_led.Click, sniperassault_led.Click
        Try
            Dim _control As New mse_control_AutoTurn_BF4 With {._localTurnMacro = _mseBF4TurnMacro, ._localUserOptions = _mseBF4UserOptions}
            ShowTuning(_control, Function(client As MseService.WebServiceSoapClient)
                                     mse_submain_Options_BF4.ReadTurnMacro(_control, _mseBF4TurnMacro, _mseBF4UserOptions)
                                     Dim _savedTurn As MseService.mseBF4TurnMacroDto = client.LiveUpdatemseBF4TurnMacro(_clientuser, _mseBF4TurnMacro)
                                     Dim _savedOptions As MseService.mseBF4UserOptionDto = client.LiveUpdatemseBF4UserOption(_clientuser, _mseBF4UserOptions)
                                     If _savedTurn IsNot Nothing Then _mseBF4TurnMacro = _savedTurn
                                     If _savedOptions IsNot Nothing Then _mseBF4UserOptions = _savedOptions
                                     Return _savedTurn IsNot Nothing And _savedOptions IsNot Nothing
                                 End Function)
        Catch ex As Exception
        End Try
    End Sub

    Private Sub revive_led_Click(sender As Object, e As EventArgs) Handles revive_led.Click
        Try
            Dim _control As New mse_control_Revive_BF4 With {._localReviveMacro = _mseBF4ReviveMacro}
            ShowTuning(_control, Function(client As MseService.WebServiceSoapClient)
                                     mse_submain_Options_BF4.ReadReviveMacro(_control, _mseBF4ReviveMacro)
                                     Dim _savedRevive As MseService.mseBF4ReviveMacroDto = client.LiveUpdatemseBF4ReviveMacro(_clientuser, _mseBF4ReviveMacro)
                                     If _savedRevive IsNot Nothing Then _mseBF4ReviveMacro = _savedRevive
                                     Return _savedRevive IsNot Nothing
                                 End Function)
        Catch ex As Exception
        End Try
    End Sub

    Private Sub autospot_led_Click(sender As Object, e As EventArgs) Handles autospot_led.Click
        Try
            Dim _control As New mse_control_AutoSpot_BF4 With {._localAutoSpotMacro = _mseBF4AutoSpotMacro}
            ShowTuning(_control, Function(client As MseService.WebServiceSoapClient)
                                     mse_submain_Options_BF4.ReadAutoSpotMacro(_control, _mseBF4AutoSpotMacro)
                                     Dim _savedAutoSpot As MseService.mseBF4AutoSpotMacroDto = client.LiveUpdatemseBF4AutoSpotMacro(_clientuser, _mseBF4AutoSpotMacro)
                                     If _savedAutoSpot IsNot Nothing Then _mseBF4AutoSpotMacro = _savedAutoSpot
                                     Return _savedAutoSpot IsNot Nothing
                                 End Function)
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Not while the macro runs: opens a tuning dialog beside the window with a settings control,
    ''' whose Accept runs _save.
    ''' </summary>
    Private Sub ShowTuning(ByVal _control As Object, ByVal _save As Func(Of MseService.WebServiceSoapClient, Boolean))
        If Active Then Exit Sub
        _local_anchorTuning = New mse_anchorTuning_BF4 With {._save = _save}
        _local_anchorTuning.ShowBeside(Me, _control)
        _local_anchorTuning.Dispose()
    End Sub

    ''' <summary>
    ''' After either dialog: the LEDs show the settings again and the loadouts come back from the
    ''' service with what was saved.
    ''' </summary>
    Private Sub _local_anchorTuning_FormClosed(ByVal sender As Object, ByVal e As FormClosedEventArgs) Handles _local_anchorTuning.FormClosed
        Try
            If _clientuser.mseUserDevices(0).Controller_isEnabled Then XboxController.StartPolling()
            SetMacroSettings()
            InitColorsLed()
            LoadMacros()
        Catch ex As Exception
        End Try
    End Sub

#End Region

#Region "Buttons"

    ''' <summary>
    ''' The hover sound, and the glow turned black until the pointer leaves (the colour waits in Tag).
    ''' </summary>
    Private Sub btnTuning_MouseEnter(ByVal sender As Object, ByVal e As EventArgs) Handles btnTuning.MouseEnter, turnmacro_led.MouseEnter, ski_led.MouseEnter,
        rec_led.MouseEnter, revive_led.MouseEnter, lbl_game_short.MouseEnter, smwi_led.MouseEnter, sniperassault_led.MouseEnter, primary_led.MouseEnter,
        expert_led.MouseEnter, autospot_led.MouseEnter, aimmode_led.MouseEnter
        Try
            mse_core_LiveWindow.Hover(sender, clientUser, True)
        Catch ex As Exception
        End Try
    End Sub

    Private Sub btnTuning_MouseLeave(ByVal sender As Object, ByVal e As EventArgs) Handles btnTuning.MouseLeave, turnmacro_led.MouseLeave, ski_led.MouseLeave,
        rec_led.MouseLeave, revive_led.MouseLeave, lbl_game_short.MouseLeave, smwi_led.MouseLeave, sniperassault_led.MouseLeave, primary_led.MouseLeave,
        expert_led.MouseLeave, autospot_led.MouseLeave, aimmode_led.MouseLeave
        Try
            mse_core_LiveWindow.Hover(sender, clientUser, False)
        Catch ex As Exception
        End Try
    End Sub

    Private Sub Mse_control_MinimizeButton1_ImageButton_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Mse_control_MinimizeButton1.Click
        Try
            mse_core_LiveWindow.Minimize(Me, clientUser)
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Macro sounds on or off, for this session.
    ''' </summary>
    Private Sub Mse_control_SoundButton1_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Mse_control_SoundButton1.Click
        Try
            clientUser.mseUserSettings(0).Sound_Macro = Mse_control_SoundButton1.PressedButton
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Not while the macro runs: the hooks go, the user is logged out and the window closes.
    ''' </summary>
    Private Sub Mse_control_CloseButton1_ImageButton_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Mse_control_CloseButton1.ImageButton_Click
        Try
            If Not Active Then mse_core_LiveWindow.Logout(Me, clientUser)
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Not while the macro runs: back to the main window, on this game's configure pages.
    ''' </summary>
    Private Sub lbl_game_short_Click(ByVal sender As Object, ByVal e As EventArgs) Handles lbl_game_short.Click
        Try
            If Not Active Then mse_core_LiveWindow.BackToConfigure(Me)
        Catch ex As Exception
        End Try
    End Sub

    Private Sub _local_mse_Keyboard_FormClosed(sender As Object, e As FormClosedEventArgs) Handles _local_mse_Keyboard.FormClosed
        Try
            If clientUser.mseUserSettings(0).Sound_Macro Then
                Mse_LocalDB.AudioProvider.Sound.PlayResource("LiveShutdownLOW", False)
            End If
        Catch ex As Exception
        End Try
    End Sub

#End Region

End Class
