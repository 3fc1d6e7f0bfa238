Partial Public Class mse_main_Live_BF1
    Inherits System.Windows.Forms.Form
    Implements mse_interface_common_form

    ''' <summary>
    ''' Decides which macro control btnTuning_Click builds: the normal-bursted, autoburst 1 or
    ''' autoburst 2 one. It is also the mode the kickback macro runs in.
    ''' </summary>
    Public _modeMacro As modeMacro
    Public _mseBF1Macros As MseService.ArrayOfMseBF1MacroDto
    Public _mseBF1Weapons As MseService.ArrayOfMseBF1WeaponDto
    Public _mseSupportedKeyboards As MseService.ArrayOfMseSupportedKeyboardDto
    Public _mseSupportedMice As MseService.ArrayOfMseSupportedMouseDto
    Public _mseSupportedPads As MseService.ArrayOfMseSupportedPadDto

    ''' <summary>
    ''' The window's skin, drawn by OnPaint in this order. ApplyColor rebuilds the lights and the
    ''' neon for the colour of the class or loadout in use.
    ''' </summary>
    Public _mse_skin_main_BackGround As Image
    Public _mse_skin_main_BackGround_Lights As Image
    Public _mse_skin_main_MetalT As Image
    Public _mse_skin_main_MetalL As Image
    Public _mse_skin_main_MetalR As Image
    Public _mse_skin_main_MetalShadowT As Image
    Public _mse_skin_main_MetalShadowL As Image
    Public _mse_skin_main_MetalShadowR As Image
    Public _mse_skin_main_LightT As Image
    Public _mse_skin_main_LightL As Image
    Public _mse_skin_main_LightR As Image
    Public _mse_skin_main_neonT As Image
    Public _mse_skin_main_neonL As Image
    Public _mse_skin_main_neonR As Image

    ''' <summary>
    ''' The class picture, scaled into rect_class, and the picture of the weapon in hand with the
    ''' fire modes it has.
    ''' </summary>
    Private rect_class As New Rectangle(32, 140, 64, 64)
    Private _selectedImageClass As Image
    Private _mse_control_weapon_image As Image
    Private _mse_image_firemode_single As Image
    Private _mse_image_firemode_burst As Image
    Private _mse_image_firemode_auto As Image
    Private _singlePoint As New Point(236, 202)
    Private _burstPoint As New Point(252, 202)
    Private _autoPoint As New Point(268, 202)

    ''' <summary>The pictures of the user's keyboard, mouse and pad, where the service names one.</summary>
    Private _mse_skin_keyboard As Image
    Private _mse_skin_mouse As Image
    Private _mse_skin_pad As Image

#Region "Load"
    ''' <summary>
    ''' Each loader opens its own service client, stores one result keyed by _clientuser and closes
    ''' the client; if the call throws, the field keeps its earlier value.
    ''' </summary>
    Public Sub LoadClasses()
        Dim client As MseService.WebServiceSoapClient = Nothing
        Try
            client = New MseService.WebServiceSoapClient
            _mseBF1Classes = client.getmseBF1Class(_clientuser)
            client.Close()
        Catch ex As Exception
            If client IsNot Nothing Then client.Abort()

        End Try
    End Sub

    Public Sub LoadWeapons()
        Dim client As MseService.WebServiceSoapClient = Nothing
        Try
            client = New MseService.WebServiceSoapClient
            _mseBF1Weapons = client.getmseBF1Weapon(_clientuser)
            client.Close()
        Catch ex As Exception
            If client IsNot Nothing Then client.Abort()

        End Try
    End Sub

    Public Sub LoadProfiles()
        Dim client As MseService.WebServiceSoapClient = Nothing
        Try
            client = New MseService.WebServiceSoapClient
            _mseBF1Profiles = client.getmseBF1Profile(_clientuser)
            client.Close()
        Catch ex As Exception
            If client IsNot Nothing Then client.Abort()

        End Try
    End Sub

    ''' <summary>
    ''' Also runs after a tuning or options dialog closes: the macros take the options and
    ''' sub-macros the dialog saved, and the class's loadouts and the loadout in use are taken again
    ''' from the new list.
    ''' </summary>
    Public Sub LoadMacros()
        Dim client As MseService.WebServiceSoapClient = Nothing
        Try
            client = New MseService.WebServiceSoapClient
            _mseBF1Macros = client.getmseBF1Macro(_clientuser)
            client.Close()
            _macros.KeyBinding = _mseBF1KeyBinding
            _macros.UserOptions = _mseBF1UserOptions
            _macros.AutoSpot = _mseBF1AutoSpotMacro
            _macros.Revive = _mseBF1ReviveMacro
            _macros.Turn = _mseBF1TurnMacro
            If _selectedprofile Is Nothing Then Exit Sub
            _loadoutmacros = _mseBF1Macros.Where(Function(m) m.IdProfile = _selectedprofile.Id).ToList()
            _selectedLoadout = If(_loadoutmacros.FirstOrDefault(Function(m) _selectedLoadout IsNot Nothing AndAlso m.Id = _selectedLoadout.Id), _loadoutmacros.FirstOrDefault())
            _macros.Macro = _selectedLoadout
        Catch ex As Exception
            If client IsNot Nothing Then client.Abort()

        End Try
    End Sub

    Public Sub LoadKeybinding()
        Dim client As MseService.WebServiceSoapClient = Nothing
        Try
            client = New MseService.WebServiceSoapClient
            _mseBF1KeyBinding = client.getmseBF1KeyBinding(_clientuser)
            client.Close()
        Catch ex As Exception
            If client IsNot Nothing Then client.Abort()

        End Try
    End Sub

    Public Sub LoadUserOptions()
        Dim client As MseService.WebServiceSoapClient = Nothing
        Try
            client = New MseService.WebServiceSoapClient
            _mseBF1UserOptions = client.getmseBF1UserOption(_clientuser)
            client.Close()
        Catch ex As Exception
            If client IsNot Nothing Then client.Abort()

        End Try
    End Sub

    Private Sub LoadSubMacros()
        Dim client As MseService.WebServiceSoapClient = Nothing
        Try
            client = New MseService.WebServiceSoapClient
            _mseBF1AutoSpotMacro = client.getmseBF1AutoSpotMacro(_clientuser)
            _mseBF1ReviveMacro = client.getmseBF1ReviveMacro(_clientuser)
            _mseBF1TurnMacro = client.getmseBF1TurnMacro(_clientuser)
            client.Close()
        Catch ex As Exception
            If client IsNot Nothing Then client.Abort()

        End Try
    End Sub

    Private Sub LoadSupportedDevices()
        Dim client As MseService.WebServiceSoapClient = Nothing
        Try
            client = New MseService.WebServiceSoapClient
            _mseSupportedKeyboards = client.getMseSupportedKeyboards(_clientuser)
            _mseSupportedMice = client.getMseSupportedMice(_clientuser)
            _mseSupportedPads = client.getMseSupportedPads(_clientuser)
            client.Close()
        Catch ex As Exception
            If client IsNot Nothing Then client.Abort()

        End Try
    End Sub
#End Region

    ''' <summary>
    ''' Paints the face in layers: background, lights, metal shadows, metal, neon, light strips,
    ''' device pictures, class picture, weapon and fire modes. A layer whose image is missing is
    ''' left out.
    ''' </summary>
    Protected Overrides Sub OnPaint(ByVal e As PaintEventArgs)
        Try
            With e.Graphics
                .SmoothingMode = Drawing2D.SmoothingMode.HighQuality
                .CompositingQuality = Drawing2D.CompositingQuality.HighSpeed
                For Each layer As Image In {_mse_skin_main_BackGround, _mse_skin_main_BackGround_Lights}
                    If layer IsNot Nothing Then .DrawImage(layer, 0, 0, Me.Width, Me.Height)
                Next
                ' Top pieces are centred at y 0, right pieces flush with the right edge and left
                ' pieces at x 0, both centred vertically.
                For Each side As Image() In {
                    New Image() {_mse_skin_main_MetalShadowT, _mse_skin_main_MetalShadowR, _mse_skin_main_MetalShadowL},
                    New Image() {_mse_skin_main_MetalT, _mse_skin_main_MetalR, _mse_skin_main_MetalL},
                    New Image() {_mse_skin_main_neonT, _mse_skin_main_neonR, _mse_skin_main_neonL},
                    New Image() {_mse_skin_main_LightT, _mse_skin_main_LightR, _mse_skin_main_LightL}}
                    If side(0) IsNot Nothing Then .DrawImage(side(0), (Me.Width - side(0).Width) \ 2, 0, side(0).Width, side(0).Height)
                    If side(1) IsNot Nothing Then .DrawImage(side(1), Me.Width - side(1).Width, (Me.Height - side(1).Height) \ 2, side(1).Width, side(1).Height)
                    If side(2) IsNot Nothing Then .DrawImage(side(2), 0, (Me.Height - side(2).Height) \ 2, side(2).Width, side(2).Height)
                Next

                If _mse_skin_keyboard IsNot Nothing Then .DrawImage(_mse_skin_keyboard, 38, 138, 40, 40)
                If _mse_skin_mouse IsNot Nothing Then .DrawImage(_mse_skin_mouse, 44, 186, 30, 30)
                If _mse_skin_pad IsNot Nothing Then .DrawImage(_mse_skin_pad, 49, 225, 30, 30)
                If _selectedImageClass IsNot Nothing Then .DrawImage(_selectedImageClass, rect_class)

                ' Weapons (slots 1 and 2) and the other slots sit at two x positions.
                If _mse_control_weapon_image IsNot Nothing Then
                    .DrawImage(_mse_control_weapon_image, If(ActiveSkiPosition > 2, 120, 105), 152, _mse_control_weapon_image.Width, _mse_control_weapon_image.Height)
                End If
                If _mse_image_firemode_single IsNot Nothing Then .DrawImage(_mse_image_firemode_single, _singlePoint)
                If _mse_image_firemode_burst IsNot Nothing Then .DrawImage(_mse_image_firemode_burst, _burstPoint)
                If _mse_image_firemode_auto IsNot Nothing Then .DrawImage(_mse_image_firemode_auto, _autoPoint)
            End With
        Catch ex As Exception
        End Try
    End Sub

#Region "Tuning"
    ''' <summary>
    ''' Tuning of the loadout's macro for the weapon in hand: the normal-bursted, autoburst 1 or
    ''' autoburst 2 control, as _modeMacro says, created late-bound. Slots above 2 have none.
    ''' </summary>
    Private Sub btnTuning_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnTuning.Click
        Try
            If Active OrElse ActiveSkiPosition > 2 Then Exit Sub
            Dim _local_macro As Object
            If _modeMacro = modeMacro.autoburst1 Then
                _local_macro = New mse_control_Autoburst1_BF1
            ElseIf _modeMacro = modeMacro.autoburst2 Then
                _local_macro = New mse_control_Autoburst2_BF1
            Else
                _local_macro = New mse_control_bursted_macro_BF1
            End If
            OpenTuning(sender, _local_macro)
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>The same dialog with the aim-mode control, for any slot.</summary>
    Private Sub aimmode_led_Click(ByVal sender As Object, ByVal e As EventArgs) Handles aimmode_led.Click
        Try
            If Active Then Exit Sub
            OpenTuning(sender, New mse_control_AimMode_macro_BF1)
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Builds the options dialog the LEDs open around the macro control, given the skin images, the
    ''' loadout and which of its weapons (slot 1 primary); the dialog saves the loadout, and its
    ''' FormClosed handler refreshes the LEDs and the macros. It opens modally above the window if
    ''' there is room, otherwise left of it, otherwise right of it, collapsed on the axis it opens on.
    ''' </summary>
    Private Sub OpenTuning(ByVal sender As Object, ByVal _local_macro As Object)
        If _clientuser.mseUserDevices(0).Controller_isEnabled Then Mse.Net.XInputWrapper.XboxController.StopPolling()
        _local_anchorTuning_Options = New mse_anchorTuning_Options_BF1
        With _local_anchorTuning_Options
            ._mse_common_arrowLeft = _mse_common_arrowLeft
            ._mse_common_arrowLightLeft = _mse_common_arrowLightLeft
            ._mse_common_arrowShadowLeft = _mse_common_arrowShadowLeft
            ._mse_common_arrowRight = _mse_common_arrowRight
            ._mse_common_arrowLightRight = _mse_common_arrowLightRight
            ._mse_common_arrowShadowRight = _mse_common_arrowShadowRight
            ._mse_common_arrowTop = _mse_common_arrowTop
            ._mse_common_arrowLightTop = _mse_common_arrowLightTop
            ._mse_common_arrowShadowTop = _mse_common_arrowShadowTop
            ._mse_common_arrowBottom = _mse_common_arrowBottom
            ._mse_common_arrowLightBottom = _mse_common_arrowLightBottom
            ._mse_common_arrowShadowBottom = _mse_common_arrowShadowBottom
            ._mse_BottomLeft_Corner = _mse_BottomLeft_Corner
            ._mse_BottomRight_Corner = _mse_BottomRight_Corner
            ._mse_TopLeft_Corner = _mse_TopLeft_Corner
            ._mse_TopRight_Corner = _mse_TopRight_Corner
            .clientuser = _clientuser
            .senderLive = CType(sender, mseLabel)
        End With

        _local_macro.Location = New Point(CInt(((_local_anchorTuning_Options._maxSizeWidth - _local_macro.width) \ 2) + 10), 20)
        _local_macro.Visible = True
        _local_macro._mse_BottomLeft_Corner = _mse_BottomLeft_Corner
        _local_macro._mse_BottomRight_Corner = _mse_BottomRight_Corner
        _local_macro._mse_TopLeft_Corner = _mse_TopLeft_Corner
        _local_macro._mse_TopRight_Corner = _mse_TopRight_Corner
        _local_macro._isPrimary = (ActiveSkiPosition = 1)
        _local_macro._localMacro = _selectedLoadout
        _local_macro._clientuser = _clientuser
        _local_macro.InitClientValues()
        _local_anchorTuning_Options.Controls.Add(CType(_local_macro, Control))

        If Me.Location.Y > _local_anchorTuning_Options._maxSizeHeight Then
            _local_anchorTuning_Options.Location = New Point(CInt(Me.Left + (Me.Width - _local_anchorTuning_Options._maxSizeWidth) / 2), Me.Top)
            _local_anchorTuning_Options._startposition = Mse_LocalDB.mse_Orientation.ABOVE
            _local_anchorTuning_Options.Height = 0
        ElseIf Me.Left > _local_anchorTuning_Options._maxSizeWidth Then
            _local_anchorTuning_Options.Location = New Point(Me.Left, CInt(Me.Top + (Me.Height - _local_anchorTuning_Options._maxSizeHeight) / 2))
            _local_anchorTuning_Options._startposition = Mse_LocalDB.mse_Orientation.RIGHT
            _local_anchorTuning_Options.Width = 0
        Else
            _local_anchorTuning_Options.Location = New Point(Me.Left + Me.Width, CInt(Me.Top + (Me.Height - _local_anchorTuning_Options._maxSizeHeight) / 2))
            _local_anchorTuning_Options._startposition = Mse_LocalDB.mse_Orientation.LEFT
            _local_anchorTuning_Options.Width = 0
        End If
        _local_anchorTuning_Options.StartPosition = FormStartPosition.Manual
        _local_anchorTuning_Options.ShowDialog(Me)
        _local_anchorTuning_Options.Dispose()
    End Sub

#End Region

#Region "Window buttons"
    Private Sub Mse_control_MinimizeButton1_ImageButton_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Mse_control_MinimizeButton1.Click
        Try
            mse_core_LiveWindow.Minimize(Me, clientUser)
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Hover on the tuning button, the LEDs and the game label: a sound, and the glow goes black
    ''' with its colour kept in Tag for MouseLeave.
    ''' </summary>
    Private Sub btnTuning_MouseEnter(ByVal sender As Object, ByVal e As EventArgs) Handles btnTuning.MouseEnter, aimmode_led.MouseEnter,
                                                                        autospot_led.MouseEnter, expert_led.MouseEnter, lbl_game_short.MouseEnter,
                                                                        primary_led.MouseEnter, rec_led.MouseEnter, revive_led.MouseEnter, ski_led.MouseEnter,
                                                                        smwi_led.MouseEnter, sniperassault_led.MouseEnter, turnmacro_led.MouseEnter
        Try
            mse_core_LiveWindow.Hover(sender, clientUser, True)
        Catch ex As Exception
        End Try
    End Sub

    Private Sub btnTuning_MouseLeave(ByVal sender As Object, ByVal e As EventArgs) Handles btnTuning.MouseLeave, aimmode_led.MouseLeave,
                                                                        autospot_led.MouseLeave, expert_led.MouseLeave, lbl_game_short.MouseLeave,
                                                                        primary_led.MouseLeave, rec_led.MouseLeave, revive_led.MouseLeave, ski_led.MouseLeave,
                                                                        smwi_led.MouseLeave, sniperassault_led.MouseLeave, turnmacro_led.MouseLeave
        Try
            mse_core_LiveWindow.Hover(sender, clientUser, False)
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>The macro sounds follow the button, for this session.</summary>
    Private Sub Mse_control_SoundButton1_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Mse_control_SoundButton1.Click
        Try
            clientUser.mseUserSettings(0).Sound_Macro = Mse_control_SoundButton1.PressedButton
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>Closing logs the user out, unless a macro is running.</summary>
    Private Sub Mse_control_CloseButton1_ImageButton_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Mse_control_CloseButton1.ImageButton_Click
        Try
            If Not Active Then mse_core_LiveWindow.Logout(Me, clientUser)
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' The game label goes back to the main window on this game's configure menu: the window
    ''' hides, the controller and the hooks stop, the main window opens and this one closes.
    ''' </summary>
    Private Sub lbl_game_short_Click(ByVal sender As Object, ByVal e As EventArgs) Handles lbl_game_short.Click
        Try
            If Not Active Then mse_core_LiveWindow.BackToConfigure(Me)
        Catch ex As Exception
        End Try
    End Sub
#End Region

End Class
