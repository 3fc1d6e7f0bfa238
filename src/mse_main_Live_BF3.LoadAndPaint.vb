Imports System.Math
Imports Mse.Net.XInputWrapper
Imports Mse_LocalDB
Imports Mse_LocalDB.AudioProvider

Partial Public Class mse_main_Live_BF3
    Inherits System.Windows.Forms.Form
    Implements mse_interface_common_form

    ''' <summary>
    ''' Decides which macro control class btnTuning_Click builds: normal, bursted, autoburst1 or
    ''' autoburst2.
    ''' </summary>
    Public _modeMacro As modeMacro
    Public _mseBF3Macros As MseService.ArrayOfMseBF3MacroDto
    Public _mseBF3Classes As MseService.ArrayOfMseBF3ClassDto
    Public _mseBF3Weapons As MseService.ArrayOfMseBF3WeaponDto
    Public _mseSupportedKeyboards As MseService.ArrayOfMseSupportedKeyboardDto
    Public _mseSupportedMice As MseService.ArrayOfMseSupportedMouseDto
    Public _mseSupportedPads As MseService.ArrayOfMseSupportedPadDto
    Public _mseSupportedControllers As MseService.ArrayOfMseSupportedControllerDto


    ''' <summary>
    ''' OnPaint draws these skin images with no null check. If one is Nothing, DrawImage throws, the
    ''' catch there ends the paint, and every layer after it is left undrawn.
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
    ''' The arrow images are used only by being copied onto each new tuning dialog.
    ''' </summary>
    Public _mse_common_arrowTop As Image
    Public _mse_common_arrowBottom As Image
    Public _mse_common_arrowLeft As Image
    Public _mse_common_arrowRight As Image
    Public _mse_common_arrowShadowTop As Image
    Public _mse_common_arrowShadowBottom As Image
    Public _mse_common_arrowShadowLeft As Image
    Public _mse_common_arrowShadowRight As Image
    Public _mse_common_arrowLightTop As Image
    Public _mse_common_arrowLightBottom As Image
    Public _mse_common_arrowLightLeft As Image
    Public _mse_common_arrowLightRight As Image
    ''' <summary>
    ''' The corner images are copied onto both the tuning dialog and the macro control it hosts.
    ''' </summary>
    Public _mse_TopRight_Corner As Image
    Public _mse_TopLeft_Corner As Image
    Public _mse_BottomRight_Corner As Image
    Public _mse_BottomLeft_Corner As Image


    ''' <summary>
    ''' Destination rectangle for the class image. The image is scaled to this rectangle instead of
    ''' being drawn at its own size.
    ''' </summary>
    Private rect_class As Rectangle
    Private _selectedImageClass As Image
    ''' <summary>
    ''' Colour weapon image drawn by OnPaint. The black-and-white copy below is derived from it by
    ''' DisplayKnives and is not drawn in this class.
    ''' </summary>
    Private _mse_control_weapon_image As Image
    Private _mse_control_weapon_imageBW As Image
    ''' <summary>
    ''' Each fire-mode image is drawn at its matching point. A null image is skipped, so clearing
    ''' one hides that mode.
    ''' </summary>
    Private _mse_image_firemode_single As Image
    Private _mse_image_firemode_burst As Image
    Private _mse_image_firemode_auto As Image
    Private _singlePoint As Point
    Private _burstPoint As Point
    Private _autoPoint As Point

    Private _mse_skin_tuning As Image
    Private _mse_skin_debug As Image
    Private _mse_skin_keyboard As Image
    Private _mse_skin_mouse As Image
    Private _mse_skin_pad As Image
    ''' <summary>
    ''' The device shadows are optional. OnPaint skips a null shadow but always draws the icon
    ''' itself.
    ''' </summary>
    Private _mse_skin_keyboard_shadow As Image
    Private _mse_skin_mouse_shadow As Image
    Private _mse_skin_pad_shadow As Image

    ''' <summary>
    ''' Used for the service calls, the device checks and the dialogs. It is a separate field from
    ''' the clientUser property's backing value, which the sound, close and setup handlers read
    ''' instead.
    ''' </summary>
    Private _clientuser As MseService.mseUserDto
    ''' <summary>
    ''' Passed back to the game-setup window as the game to configure.
    ''' </summary>
    Private _msegame As MseService.mseGameDto

    Friend WithEvents lbl_weapon_name As mseLabel
    Friend WithEvents Mse_control_SoundButton1 As mse_control_SoundButton
    Friend WithEvents lbl_Key_name As mseLabel

    ''' <summary>
    ''' Switches the display to the knife: it sets both labels, loads the knife image at a fixed 120
    ''' by 29 size, and derives its black-and-white copy.
    ''' </summary>
    Private Sub DisplayKnives()
        Try
            lbl_weapon_name.Text = "Knife"
            ' Knife_Key holds a Keys enum value, and ToString gives its name; a stored 70, for
            ' example, shows as "F". If _mseBF3KeyBinding is Nothing, the catch leaves the label
            ' reading "Knife" with the image unchanged.
            lbl_Key_name.Text = CType(Me._mseBF3KeyBinding.Knife_Key, Keys).ToString()
            Dim _SkinProvider As New mse_SkinProvider
            Randomize()
            Me._mse_control_weapon_image = _SkinProvider.GetLoadoutImage("mse_bf3_knife_1", New Size(120, 29))
            Dim _filter As New BlackWhiteFilter
            ' If the provider returns no image, the filter is skipped and
            ' _mse_control_weapon_imageBW keeps the copy from the previous weapon.
            If Not _mse_control_weapon_image Is Nothing Then
                Me._mse_control_weapon_imageBW = _filter.ExecuteFilter(_mse_control_weapon_image)
            End If
            ' The filter and provider are released right after use. An exception before this point
            ' skips both Dispose calls.
            _filter.Dispose()
            _filter = Nothing
            _SkinProvider.Dispose()
            _SkinProvider = Nothing
        Catch ex As Exception
        End Try

    End Sub

    ''' <summary>
    ''' All Load methods follow one pattern: a fresh SOAP client, one or more calls keyed by
    ''' _clientuser, then Close. Any exception aborts the client and leaves the target field as it was.
    ''' </summary>
    Public Sub LoadClasses()
        Dim client As MseService.WebServiceSoapClient = Nothing
        Try
            client = New MseService.WebServiceSoapClient
            Me._mseBF3Classes = client.getmseBF3Class(_clientuser)
            client.Close()
        Catch ex As Exception
            If client IsNot Nothing Then client.Abort()

        End Try
    End Sub
    ''' <summary>
    ''' Fills _mseBF3Weapons from the service for _clientuser.
    ''' </summary>
    Public Sub LoadWeapons()
        Dim client As MseService.WebServiceSoapClient = Nothing
        Try
            client = New MseService.WebServiceSoapClient
            Me._mseBF3Weapons = client.getmseBF3Weapon(_clientuser)
            client.Close()
        Catch ex As Exception
            If client IsNot Nothing Then client.Abort()

        End Try
    End Sub
    ''' <summary>
    ''' Fills _mseBF3Profiles from the service for _clientuser.
    ''' </summary>
    Public Sub LoadProfiles()
        Dim client As MseService.WebServiceSoapClient = Nothing
        Try
            client = New MseService.WebServiceSoapClient
            Me._mseBF3Profiles = client.getmseBF3Profile(_clientuser)
            client.Close()
        Catch ex As Exception
            If client IsNot Nothing Then client.Abort()

        End Try
    End Sub
    ''' <summary>
    ''' Also called after the tuning dialog closes, so the macro list reflects edits saved by the
    ''' dialog.
    ''' </summary>
    Public Sub LoadMacros()
        Dim client As MseService.WebServiceSoapClient = Nothing
        Try
            client = New MseService.WebServiceSoapClient
            Me._mseBF3Macros = client.getmseBF3Macro(_clientuser)
            client.Close()
        Catch ex As Exception
            If client IsNot Nothing Then client.Abort()

        End Try
    End Sub
    ''' <summary>
    ''' Fills _mseBF3KeyBinding, which DisplayKnives reads for the knife key label.
    ''' </summary>
    Public Sub LoadKeybinding()
        Dim client As MseService.WebServiceSoapClient = Nothing
        Try
            client = New MseService.WebServiceSoapClient
            Me._mseBF3KeyBinding = client.getmseBF3KeyBinding(_clientuser)
            client.Close()
        Catch ex As Exception
            If client IsNot Nothing Then client.Abort()

        End Try
    End Sub
    ''' <summary>
    ''' Fills _mseBF3UserOptions from the service for _clientuser.
    ''' </summary>
    Public Sub LoadUserOptions()
        Dim client As MseService.WebServiceSoapClient = Nothing
        Try
            client = New MseService.WebServiceSoapClient
            Me._mseBF3UserOptions = client.getmseBF3UserOption(_clientuser)
            client.Close()
        Catch ex As Exception
            If client IsNot Nothing Then client.Abort()

        End Try
    End Sub
    ''' <summary>
    ''' The three calls share one client and run in order. If the revive call fails, AutoSpot is
    ''' already updated while Revive and Turn keep their old values.
    ''' </summary>
    Private Sub LoadSubMacros()
        Dim client As MseService.WebServiceSoapClient = Nothing
        Try
            client = New MseService.WebServiceSoapClient
            Me._mseBF3AutoSpotMacro = client.getmseBF3AutoSpotMacro(_clientuser)
            Me._mseBF3ReviveMacro = client.getmseBF3ReviveMacro(_clientuser)
            Me._mseBF3TurnMacro = client.getmseBF3TurnMacro(_clientuser)
            client.Close()
        Catch ex As Exception
            If client IsNot Nothing Then client.Abort()

        End Try
    End Sub

    ''' <summary>
    ''' The four device lists are fetched in sequence on one client. A failure part way leaves the
    ''' earlier lists refreshed and the later ones stale.
    ''' </summary>
    Private Sub LoadSupportedDevices()
        Dim client As MseService.WebServiceSoapClient = Nothing
        Try
            client = New MseService.WebServiceSoapClient
            Me._mseSupportedKeyboards = client.getMseSupportedKeyboards(_clientuser)
            Me._mseSupportedMice = client.getMseSupportedMice(_clientuser)
            Me._mseSupportedPads = client.getMseSupportedPads(_clientuser)
            Me._mseSupportedControllers = client.getMseSupportedControllers(_clientuser)
            client.Close()
        Catch ex As Exception
            If client IsNot Nothing Then client.Abort()

        End Try
    End Sub

    ''' <summary>
    ''' Paints the whole face in layers, each one drawn over the last: background, lights, metal
    ''' shadows, metal, neon, light strips, logos, device icons, class image, weapon and fire modes.
    ''' It does not call MyBase.OnPaint, so no Paint event is raised for this form.
    ''' </summary>
    Protected Overrides Sub OnPaint(ByVal e As PaintEventArgs)
        Try
            With e.Graphics
                .SmoothingMode = Drawing2D.SmoothingMode.HighQuality
                ' High-quality smoothing is paired with high-speed compositing, which favours
                ' speed when blending the translucent skin layers.
                .CompositingQuality = Drawing2D.CompositingQuality.HighSpeed
                .DrawImage(Me._mse_skin_main_BackGround, 0, 0, Me.Width, Me.Height)
                .DrawImage(Me._mse_skin_main_BackGround_Lights, 0, 0, Me.Width, Me.Height)
                ' The lights layer is drawn a second time over itself, which strengthens its
                ' partly transparent pixels.
                .DrawImage(Me._mse_skin_main_BackGround_Lights, 0, 0, Me.Width, Me.Height)

                'Draw Metal
                'Shadow
                .DrawImage(Me._mse_skin_main_MetalShadowT, (Me.Width - Me._mse_skin_main_MetalShadowT.Width) \ 2, 0, Me._mse_skin_main_MetalShadowT.Width, Me._mse_skin_main_MetalShadowT.Height)
                ' Each top piece is centred horizontally at y 0, for example a 200-wide strip on a
                ' 400-wide form starts at x (400-200)\2 = 100. Each right piece sits flush with
                ' the right edge and each left piece at x 0, both centred vertically with integer
                ' division.
                .DrawImage(Me._mse_skin_main_MetalShadowR, Me.Width - Me._mse_skin_main_MetalShadowR.Width, (Me.Height - Me._mse_skin_main_MetalShadowR.Height) \ 2, Me._mse_skin_main_MetalShadowR.Width, Me._mse_skin_main_MetalShadowR.Height)
                .DrawImage(Me._mse_skin_main_MetalShadowL, 0, (Me.Height - Me._mse_skin_main_MetalShadowL.Height) \ 2, Me._mse_skin_main_MetalShadowL.Width, Me._mse_skin_main_MetalShadowL.Height)

                'Normal
                .DrawImage(Me._mse_skin_main_MetalT, (Me.Width - Me._mse_skin_main_MetalT.Width) \ 2, 0, Me._mse_skin_main_MetalT.Width, Me._mse_skin_main_MetalT.Height)
                .DrawImage(Me._mse_skin_main_MetalR, Me.Width - Me._mse_skin_main_MetalR.Width, (Me.Height - Me._mse_skin_main_MetalR.Height) \ 2, Me._mse_skin_main_MetalR.Width, Me._mse_skin_main_MetalR.Height)
                .DrawImage(Me._mse_skin_main_MetalL, 0, (Me.Height - Me._mse_skin_main_MetalL.Height) \ 2, Me._mse_skin_main_MetalL.Width, Me._mse_skin_main_MetalL.Height)

                'Draw Lights
                'Neon
                .DrawImage(Me._mse_skin_main_neonT, (Me.Width - Me._mse_skin_main_neonT.Width) \ 2, 0, Me._mse_skin_main_neonT.Width, Me._mse_skin_main_neonT.Height)
                .DrawImage(Me._mse_skin_main_neonR, Me.Width - Me._mse_skin_main_neonR.Width, (Me.Height - Me._mse_skin_main_neonR.Height) \ 2, Me._mse_skin_main_neonR.Width, Me._mse_skin_main_neonR.Height)
                .DrawImage(Me._mse_skin_main_neonL, 0, (Me.Height - Me._mse_skin_main_neonL.Height) \ 2, Me._mse_skin_main_neonL.Width, Me._mse_skin_main_neonL.Height)

                'Light
                .DrawImage(Me._mse_skin_main_LightT, (Me.Width - Me._mse_skin_main_LightT.Width) \ 2, 0, Me._mse_skin_main_LightT.Width, Me._mse_skin_main_LightT.Height)
                .DrawImage(Me._mse_skin_main_LightR, Me.Width - Me._mse_skin_main_LightR.Width, (Me.Height - Me._mse_skin_main_LightR.Height) \ 2, Me._mse_skin_main_LightR.Width, Me._mse_skin_main_LightR.Height)
                .DrawImage(Me._mse_skin_main_LightL, 0, (Me.Height - Me._mse_skin_main_LightL.Height) \ 2, Me._mse_skin_main_LightL.Width, Me._mse_skin_main_LightL.Height)

                'Draw Logo Tuning
                .DrawImage(Me._mse_skin_tuning, 132, 42, Me._mse_skin_tuning.Width, Me._mse_skin_tuning.Height)
                .DrawImage(Me._mse_skin_debug, 238, 85, Me._mse_skin_debug.Width, Me._mse_skin_debug.Height)

                'Draw Icons
                'Keyboard
                If Not Me._mse_skin_keyboard_shadow Is Nothing Then
                    .DrawImage(Me._mse_skin_keyboard_shadow, 38, 138, Me._mse_skin_keyboard_shadow.Width, Me._mse_skin_keyboard_shadow.Height)
                End If
                .DrawImage(Me._mse_skin_keyboard, 38, 138, Me._mse_skin_keyboard.Width, Me._mse_skin_keyboard.Height)


                'Mouse
                If Not Me._mse_skin_mouse_shadow Is Nothing Then
                    .DrawImage(Me._mse_skin_mouse_shadow, 44, 186, Me._mse_skin_mouse_shadow.Width, Me._mse_skin_mouse_shadow.Height)
                End If
                .DrawImage(Me._mse_skin_mouse, 44, 186, Me._mse_skin_mouse.Width, Me._mse_skin_mouse.Height)
                'Pad
                If Not Me._mse_skin_pad_shadow Is Nothing Then
                    .DrawImage(Me._mse_skin_pad_shadow, 49, 225, Me._mse_skin_pad_shadow.Width, Me._mse_skin_pad_shadow.Height)
                End If
                .DrawImage(Me._mse_skin_pad, 49, 225, Me._mse_skin_pad.Width, Me._mse_skin_pad.Height)

                ' _selectedImageClass has no null check. If it is Nothing, DrawImage throws and
                ' the weapon and fire-mode layers are not drawn.
                .DrawImage(Me._selectedImageClass, rect_class)

                'draw selected weapon
                If Not Me._mse_control_weapon_image Is Nothing Then
                    ' Slots 1 and 2 share one x position and slots above 2 use another. A slot
                    ' value of 0 or below draws no weapon even when an image is loaded.
                    If Me.ActiveSkiPosition = 1 Or Me.ActiveSkiPosition = 2 Then 'Weapon Slider
                        .DrawImage(Me._mse_control_weapon_image, 105, 152, Me._mse_control_weapon_image.Width, Me._mse_control_weapon_image.Height)
                    ElseIf Me.ActiveSkiPosition > 2 Then 'Knife Slider
                        .DrawImage(Me._mse_control_weapon_image, 120, 152, Me._mse_control_weapon_image.Width, Me._mse_control_weapon_image.Height)
                    End If
                End If

                'draw firemasks
                If Not Me._mse_image_firemode_single Is Nothing Then
                    .DrawImage(Me._mse_image_firemode_single, Me._singlePoint)
                End If

                If Not Me._mse_image_firemode_burst Is Nothing Then
                    .DrawImage(Me._mse_image_firemode_burst, Me._burstPoint)
                End If

                If Not Me._mse_image_firemode_auto Is Nothing Then
                    .DrawImage(Me._mse_image_firemode_auto, Me._autoPoint)
                End If
            End With
        Catch ex As Exception
        Finally
        End Try
    End Sub

    ''' <summary>
    ''' Declared WithEvents so _local_anchorTuning_FormClosed fires when the dialog closes. Each
    ''' open assigns a new instance to this field.
    ''' </summary>
    Friend WithEvents _local_anchorTuning As mse_anchorTuning_BF3
    Friend WithEvents _local_anchorTuning_Options As mse_anchorTuning_Options_BF3


    ''' <summary>
    ''' Builds a tuning dialog that hosts the macro control matching _modeMacro and places it beside
    ''' this window. It then shows the dialog modally, which blocks until the dialog closes.
    ''' </summary>
    Private Sub btnTuning_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnTuning.Click
        Try
            If Active Then
                Exit Sub
            End If
            ' Knife slots (above 2) have no tuning, so the click is ignored.
            If ActiveSkiPosition > 2 Then
                Exit Sub
            End If
            ' Only the first device entry is checked. Xbox controller polling is stopped before
            ' the modal dialog opens.
            If Me._clientuser.mseUserDevices(0).Controller_isEnabled Then
                XboxController.StopPolling()
            End If
            Me._local_anchorTuning = New mse_anchorTuning_BF3
            Me._local_anchorTuning._mse_common_arrowLeft = Me._mse_common_arrowLeft
            Me._local_anchorTuning._mse_common_arrowLightLeft = Me._mse_common_arrowLightLeft
            Me._local_anchorTuning._mse_common_arrowShadowLeft = Me._mse_common_arrowShadowLeft
            Me._local_anchorTuning._mse_common_arrowRight = Me._mse_common_arrowRight
            Me._local_anchorTuning._mse_common_arrowLightRight = Me._mse_common_arrowLightRight
            Me._local_anchorTuning._mse_common_arrowShadowRight = Me._mse_common_arrowShadowRight
            Me._local_anchorTuning._mse_common_arrowTop = Me._mse_common_arrowTop
            Me._local_anchorTuning._mse_common_arrowLightTop = Me._mse_common_arrowLightTop
            Me._local_anchorTuning._mse_common_arrowShadowTop = Me._mse_common_arrowShadowTop
            Me._local_anchorTuning._mse_common_arrowBottom = Me._mse_common_arrowBottom
            Me._local_anchorTuning._mse_common_arrowLightBottom = Me._mse_common_arrowLightBottom
            Me._local_anchorTuning._mse_common_arrowShadowBottom = Me._mse_common_arrowShadowBottom

            Me._local_anchorTuning._mse_BottomLeft_Corner = Me._mse_BottomLeft_Corner
            Me._local_anchorTuning._mse_BottomRight_Corner = Me._mse_BottomRight_Corner
            Me._local_anchorTuning._mse_TopLeft_Corner = Me._mse_TopLeft_Corner
            Me._local_anchorTuning._mse_TopRight_Corner = Me._mse_TopRight_Corner

            Me._local_anchorTuning.clientuser = Me._clientuser
            ' Declared As Object, so every member access below is late-bound and resolved at run
            ' time. If _modeMacro matches none of the four modes, _local_macro stays Nothing, the
            ' next line throws, and the catch opens no dialog.
            Dim _local_macro As Object = Nothing
            If Me._modeMacro = modeMacro.normal Then
                _local_macro = New mse_control_normalmacro_BF3
            ElseIf Me._modeMacro = modeMacro.bursted Then
                _local_macro = New mse_control_bursted_macro_BF3
            ElseIf Me._modeMacro = modeMacro.autoburst1 Then
                _local_macro = New mse_control_Autoburst1_BF3
            ElseIf Me._modeMacro = modeMacro.autoburst2 Then
                _local_macro = New mse_control_Autoburst2_BF3
            End If

            ' Centres the control in the dialog's maximum width with an extra 10-pixel shift, 20
            ' pixels from the top. For example, a maximum width of 500 and a control width of 300
            ' give x = (200\2)+10 = 110.
            _local_macro.Location = New Point(CInt(((_local_anchorTuning._maxSizeWidth - _local_macro.width) \ 2) + 10), 20)
            _local_macro.Visible = True
            _local_macro._mse_BottomLeft_Corner = Me._mse_BottomLeft_Corner
            _local_macro._mse_BottomRight_Corner = Me._mse_BottomRight_Corner
            _local_macro._mse_TopLeft_Corner = Me._mse_TopLeft_Corner
            _local_macro._mse_TopRight_Corner = Me._mse_TopRight_Corner
            ' Only slot 1 is primary; slot 2 leads to False.
            If Me.ActiveSkiPosition = 1 Then
                _local_macro._isPrimary = True
            Else
                _local_macro._isPrimary = False
            End If

            _local_macro._localMacro = Me._selectedLoadout
            _local_macro._clientuser = Me._clientuser
            ' InitClientValues runs only after _localMacro and _clientuser are set, so it can read
            ' both.
            _local_macro.InitClientValues()
            _local_anchorTuning.Controls.Add(CType(_local_macro, Control))

            ' The dialog opens above the form if there is room above it, otherwise to its left if
            ' there is room there, otherwise at its right edge. A form at Left 100 with Width 400
            ' and a maximum width of 300 places an upward dialog at x 100+(400-300)/2 = 150.
            If Me.Location.Y > _local_anchorTuning._maxSizeHeight Then
                _local_anchorTuning.Location = New Point(CInt(Me.Left + (Me.Width - _local_anchorTuning._maxSizeWidth) / 2), Me.Top)
                _local_anchorTuning._startposition = mse_Orientation.up
                ' The dialog starts at zero size along the axis it opens on: height for up, width
                ' for left and right.
                _local_anchorTuning.Height = 0

            ElseIf Me.Left > _local_anchorTuning._maxSizeWidth Then
                _local_anchorTuning.Location = New Point(Me.Left, CInt(Me.Top + (Me.Height - _local_anchorTuning._maxSizeHeight) / 2))
                _local_anchorTuning._startposition = mse_Orientation.left
                _local_anchorTuning.Width = 0

            Else
                _local_anchorTuning.Location = New Point(Me.Left + Me.Width, CInt(Me.Top + (Me.Height - _local_anchorTuning._maxSizeHeight) / 2))
                _local_anchorTuning._startposition = mse_Orientation.right
                _local_anchorTuning.Width = 0

            End If

            ' Manual placement makes the form keep the Location computed above instead of a
            ' default position.
            _local_anchorTuning.StartPosition = FormStartPosition.Manual
            _local_anchorTuning.ShowDialog(Me)
            _local_anchorTuning.Dispose()

        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Minimizes and, if macro sound is on, plays a low shutdown sound. A missing settings entry
    ''' throws after the window is already minimized.
    ''' </summary>
    Private Sub Mse_control_MinimizeButton1_ImageButton_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Mse_control_MinimizeButton1.Click
        Try
            Me.WindowState = FormWindowState.Minimized
            If Me.clientUser.mseUserSettings(0).Sound_Macro Then
                Mse_LocalDB.AudioProvider.Sound.PlayResource("LiveShutdownLOW", False)
            End If
        Catch ex As Exception
        End Try
    End Sub 'MINIMIZE

    ''' <summary>
    ''' One handler serves the tuning button and every LED label. It plays a hover sound, then
    ''' stores the label's current GlowColor in Tag so MouseLeave can restore it, and turns the glow
    ''' black. If the sound settings lookup throws, the glow is left unchanged.
    ''' </summary>
    Private Sub btnTuning_MouseEnter(ByVal sender As Object, ByVal e As EventArgs) Handles btnTuning.MouseEnter,
                                                                        turnmacro_led.MouseEnter,
                                                                        ski_led.MouseEnter,
                                                                        rec_led.MouseEnter,
                                                                        revive_led.MouseEnter,
                                                                        lbl_game_short.MouseEnter,
                                                                        smwi_led.MouseEnter,
                                                                        sniperassault_led.MouseEnter,
                                                                        primary_led.MouseEnter,
                                                                        expert_led.MouseEnter,
                                                                        autospot_led.MouseEnter,
                                                                        aimmode_led.MouseEnter
        Try
            If Me.clientUser.mseUserSettings(0).Sound_Macro Then
                Mse_LocalDB.AudioProvider.Sound.PlayResource("hover", False)
            End If
            ' The DirectCast requires each sender to be an mseLabel. Any other sender throws, and
            ' the catch ignores the hover.
            DirectCast(sender, mseLabel).Tag = DirectCast(sender, mseLabel).GlowColor
            DirectCast(sender, mseLabel).GlowColor = Color.Black
        Catch ex As Exception
        End Try
    End Sub

    Private Sub btnTuning_MouseLeave(ByVal sender As Object, ByVal e As EventArgs) Handles btnTuning.MouseLeave,
                                                                        turnmacro_led.MouseLeave,
                                                                        ski_led.MouseLeave,
                                                                        rec_led.MouseLeave,
                                                                        revive_led.MouseLeave,
                                                                        lbl_game_short.MouseLeave,
                                                                        smwi_led.MouseLeave,
                                                                        sniperassault_led.MouseLeave,
                                                                        primary_led.MouseLeave,
                                                                        expert_led.MouseLeave,
                                                                        autospot_led.MouseLeave,
                                                                        aimmode_led.MouseLeave

        ' Restores the glow colour saved on enter, then clears Tag so the next hover saves a fresh
        ' value.
        Try
            If TypeOf DirectCast(sender, mseLabel).Tag Is Color Then
                DirectCast(sender, mseLabel).GlowColor = CType(DirectCast(sender, mseLabel).Tag, Color)
            End If
            DirectCast(sender, mseLabel).Tag = Nothing
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Copies the button's pressed state into the in-memory user settings that the hover and
    ''' minimize handlers read. Nothing here sends it to the service.
    ''' </summary>
    Private Sub Mse_control_SoundButton1_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Mse_control_SoundButton1.Click
        Try
            Me.clientUser.mseUserSettings(0).Sound_Macro = Me.Mse_control_SoundButton1.PressedButton
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Backing field for clientUser, which is separate from _clientuser.
    ''' </summary>
    Private _clientUserValue As MseService.mseUserDto

    Public Property clientUser As MseService.mseUserDto Implements mse_interface_common_form.clientUser
        Get
            Return _clientUserValue
        End Get
        Set(value As MseService.mseUserDto)
            _clientUserValue = value
        End Set
    End Property

    ''' <summary>
    ''' Logs the user out on the service before closing. If Logout throws, the catch closes the
    ''' window all the same.
    ''' </summary>
    Private Sub Mse_control_CloseButton1_ImageButton_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Mse_control_CloseButton1.ImageButton_Click
        Dim client As MseService.WebServiceSoapClient = Nothing
        Try
            If Active Then
                Exit Sub
            End If
            client = New MseService.WebServiceSoapClient
            client.Logout(Me.clientUser)
            client.Close()
            Me.Close()
        Catch ex As Exception
            If client IsNot Nothing Then client.Abort()
            Me.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Returns to game setup. The steps run in order: hide this window, stop controller polling,
    ''' remove the hook, open the setup window flagged to configure the current game, then close
    ''' this one. A failure after the first step leaves this window hidden but not closed.
    ''' </summary>
    Private Sub lbl_game_short_Click(ByVal sender As Object, ByVal e As EventArgs) Handles lbl_game_short.Click
        Try
            If Active Then
                Exit Sub
            End If
            Me.Visible = False
            If Me._clientuser.mseUserDevices(0).Controller_isEnabled Then
                XboxController.StopPolling()
            End If
            unistallHook()
            Dim frm As New mse_Main_1024(Me.clientUser)
            frm._configure = True
            frm._configuregame = Me._msegame
            frm.Show()
            Me.Close()
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Runs when either tuning dialog closes: the LED colours are reset and the macro list is
    ''' reloaded from the service.
    ''' </summary>
    Private Sub _local_anchorTuning_FormClosed(ByVal sender As Object, ByVal e As FormClosedEventArgs) Handles _local_anchorTuning.FormClosed
        Try
            If _clientuser.mseUserDevices(0).Controller_isEnabled Then XboxController.StartPolling()
            InitColorsLed()
            LoadMacros()
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Opens the same dialog as btnTuning_Click but always hosts the aim-mode control. Unlike the
    ''' tuning button, it has no slot check, so knife slots can open it too.
    ''' </summary>
    Private Sub aimmode_led_Click(ByVal sender As Object, ByVal e As EventArgs) Handles aimmode_led.Click
        Try

            If Active Then
                Exit Sub
            End If
            If Me._clientuser.mseUserDevices(0).Controller_isEnabled Then
                XboxController.StopPolling()
            End If
            Me._local_anchorTuning = New mse_anchorTuning_BF3
            Me._local_anchorTuning._mse_common_arrowLeft = Me._mse_common_arrowLeft
            Me._local_anchorTuning._mse_common_arrowLightLeft = Me._mse_common_arrowLightLeft
            Me._local_anchorTuning._mse_common_arrowShadowLeft = Me._mse_common_arrowShadowLeft
            Me._local_anchorTuning._mse_common_arrowRight = Me._mse_common_arrowRight
            Me._local_anchorTuning._mse_common_arrowLightRight = Me._mse_common_arrowLightRight
            Me._local_anchorTuning._mse_common_arrowShadowRight = Me._mse_common_arrowShadowRight
            Me._local_anchorTuning._mse_common_arrowTop = Me._mse_common_arrowTop
            Me._local_anchorTuning._mse_common_arrowLightTop = Me._mse_common_arrowLightTop
            Me._local_anchorTuning._mse_common_arrowShadowTop = Me._mse_common_arrowShadowTop
            Me._local_anchorTuning._mse_common_arrowBottom = Me._mse_common_arrowBottom
            Me._local_anchorTuning._mse_common_arrowLightBottom = Me._mse_common_arrowLightBottom
            Me._local_anchorTuning._mse_common_arrowShadowBottom = Me._mse_common_arrowShadowBottom

            Me._local_anchorTuning._mse_BottomLeft_Corner = Me._mse_BottomLeft_Corner
            Me._local_anchorTuning._mse_BottomRight_Corner = Me._mse_BottomRight_Corner
            Me._local_anchorTuning._mse_TopLeft_Corner = Me._mse_TopLeft_Corner
            Me._local_anchorTuning._mse_TopRight_Corner = Me._mse_TopRight_Corner

            ' Flags the dialog for aim mode before its client user and content are set.
            Me._local_anchorTuning._isAimMode = True
            Me._local_anchorTuning.clientuser = Me._clientuser

            ' The control is strongly typed here, so its members bind at compile time, unlike the
            ' Object used by btnTuning_Click.
            Dim _local_macro As New mse_control_AimMode_macro_BF3
            ' Same centring rule as the tuning dialog: half the spare width plus 10, at y 20. Both
            ' widths are integers, so no conversion is needed.
            _local_macro.Location = New Point((_local_anchorTuning._maxSizeWidth - _local_macro.Width) \ 2 + 10, 20)
            _local_macro.Visible = True

            _local_macro._mse_BottomLeft_Corner = Me._mse_BottomLeft_Corner
            _local_macro._mse_BottomRight_Corner = Me._mse_BottomRight_Corner
            _local_macro._mse_TopLeft_Corner = Me._mse_TopLeft_Corner
            _local_macro._mse_TopRight_Corner = Me._mse_TopRight_Corner

            ' Only slot 1 marks the aim-mode control as primary.
            If Me.ActiveSkiPosition = 1 Then
                _local_macro._isPrimary = True
            Else
                _local_macro._isPrimary = False
            End If

            _local_macro._localMacro = Me._selectedLoadout
            _local_macro._clientuser = Me._clientuser
            ' Called after the loadout and user are assigned, in the same order as
            ' btnTuning_Click.
            _local_macro.InitClientValues()
            _local_anchorTuning.Controls.Add(_local_macro)

            ' The placement rule matches btnTuning_Click: above the form if it fits, otherwise to
            ' the left, otherwise at the right edge, starting collapsed on that axis.
            If Me.Location.Y > _local_anchorTuning._maxSizeHeight Then
                _local_anchorTuning.Location = New Point(CInt(Me.Left + (Me.Width - _local_anchorTuning._maxSizeWidth) / 2), Me.Top)
                _local_anchorTuning._startposition = mse_Orientation.up
                _local_anchorTuning.Height = 0

            ElseIf Me.Left > _local_anchorTuning._maxSizeWidth Then
                _local_anchorTuning.Location = New Point(Me.Left, CInt(Me.Top + (Me.Height - _local_anchorTuning._maxSizeHeight) / 2))
                _local_anchorTuning._startposition = mse_Orientation.left
                _local_anchorTuning.Width = 0

            Else
                _local_anchorTuning.Location = New Point(Me.Left + Me.Width, CInt(Me.Top + (Me.Height - _local_anchorTuning._maxSizeHeight) / 2))
                _local_anchorTuning._startposition = mse_Orientation.right
                _local_anchorTuning.Width = 0

            End If

            _local_anchorTuning.StartPosition = FormStartPosition.Manual
            ' Shown modally with this form as owner. Closing it triggers the FormClosed refresh of
            ' the LEDs and macros.
            _local_anchorTuning.ShowDialog(Me)
            _local_anchorTuning.Dispose()

        Catch ex As Exception
        End Try
    End Sub

End Class
