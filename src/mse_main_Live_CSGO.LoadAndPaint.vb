Imports System.Drawing.Drawing2D
Imports Mse_LocalDB.mse_globals

Imports Corale.Colore
Imports Corale.Colore.Razer
Imports Corale.Colore.Core

Imports Mse.net.XInputWrapper

Partial Public Class mse_main_Live_CSGO
    Inherits System.Windows.Forms.Form
    Implements mse_interface_common_form

#Region "Properties"

#Region "Wrapper"

    ''' <summary>
    ''' Drives the live dashboard for one game: it fetches the user's classes, weapons, profiles,
    ''' macros, key bindings, options, sub-macros and supported devices from the SOAP web service
    ''' into shared fields, and shows the current weapon as text, a picture and a black-and-white
    ''' copy of that picture. OnPaint layers the skin images back to front, then draws the class,
    ''' weapon and fire-mode pictures over them. The tuning and aim-mode buttons build a tuning
    ''' panel, hand it the form's skin images and a macro editor control, and open it modally beside
    ''' whichever edge of the window has room. When that panel closes, the LEDs are refreshed and
    ''' macros are reloaded. Every handler swallows its exceptions, so a failed step leaves the
    ''' earlier field values and the window state as they were.
    ''' </summary>
    Private Sub DisplayGrenades()
        Try

            lbl_weapon_name.Text = "Grenade"
            ' The stored grenade binding is an integer key code, shown by its Keys enum name; a
            ' code with no enum member prints as its number.
            lbl_Key_name.Text = CType(_mseCSGOKeyBinding.Grenade_Key, Keys).ToString()

            Dim atassetprovider As New Mse_LocalDB.mse_SkinProvider
            Randomize()
            ' Random.Next excludes its upper bound, so this picks 1 to 6 and the asset name ends
            ' in one of those digits, for example "mse_CSGO_grenades_4".
            Dim number As Integer = New Random().Next(1, 7)
            _mse_control_weapon_image = atassetprovider.GetLoadoutImage("mse_CSGO_grenades_" + number.ToString, New Size(120, 29))
            Dim filter As New Mse_LocalDB.BlackWhiteFilter
            ' The black-and-white copy is made only when an image came back; otherwise
            ' _mse_control_weapon_imageBW keeps whatever the previous weapon left in it.
            If _mse_control_weapon_image IsNot Nothing Then _mse_control_weapon_imageBW = filter.ExecuteFilter(_mse_control_weapon_image)
            filter.Dispose()
            filter = Nothing
            atassetprovider.Dispose()
            atassetprovider = Nothing

        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Same steps as DisplayGrenades, but for the knife binding and knife artwork.
    ''' </summary>
    Private Sub DisplayKnives()
        Try
            lbl_weapon_name.Text = "Knife"
            lbl_Key_name.Text = CType(_mseCSGOKeyBinding.Knife_Key, Keys).ToString()

            Dim atassetprovider As New Mse_LocalDB.mse_SkinProvider
            Randomize()
            ' Upper bound is exclusive, so the knife picture is one of 1 to 11.
            Dim number As Integer = New Random().Next(1, 12)
            _mse_control_weapon_image = atassetprovider.GetLoadoutImage("mse_CSGO_knife_" + number.ToString, New Size(120, 29))

            Dim filter As New Mse_LocalDB.BlackWhiteFilter
            If _mse_control_weapon_image IsNot Nothing Then _mse_control_weapon_imageBW = filter.ExecuteFilter(_mse_control_weapon_image)
            filter.Dispose()
            filter = Nothing
            atassetprovider.Dispose()
            atassetprovider = Nothing

        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Each loader below opens its own service client, stores one result in a shared field and
    ''' closes the client; if the call throws, the field keeps its earlier value and nothing is
    ''' reported.
    ''' </summary>
    Public Sub LoadClasses()
        Dim client As MseService.WebServiceSoapClient = Nothing
        Try
            client = New MseService.WebServiceSoapClient
            ' The result is keyed by _clientuser, so that field must be set before any loader
            ' runs.
            _mseCSGOClasses = client.getmseCSGOClass(_clientuser)
            client.Close()
        Catch ex As Exception
            If client IsNot Nothing Then client.Abort()

        End Try


    End Sub

    Public Sub LoadWeapons()
        Dim client As MseService.WebServiceSoapClient = Nothing
        Try
            client = New MseService.WebServiceSoapClient
            _mseCSGOWeapons = client.getmseCSGOWeapon(_clientuser)
            client.Close()
        Catch ex As Exception
            If client IsNot Nothing Then client.Abort()

        End Try
    End Sub

    Public Sub LoadProfiles()
        Dim client As MseService.WebServiceSoapClient = Nothing
        Try
            client = New MseService.WebServiceSoapClient
            _mseCSGOProfiles = client.getmseCSGOProfile(_clientuser)
            client.Close()
        Catch ex As Exception
            If client IsNot Nothing Then client.Abort()

        End Try
    End Sub

    Public Sub LoadMacros()
        Dim client As MseService.WebServiceSoapClient = Nothing
        Try
            client = New MseService.WebServiceSoapClient
            _mseCSGOMacros = client.getmseCSGOMacro(_clientuser)
            client.Close()
        Catch ex As Exception
            If client IsNot Nothing Then client.Abort()

        End Try
    End Sub

    Public Sub LoadKeybinding()
        Dim client As MseService.WebServiceSoapClient = Nothing
        Try
            client = New MseService.WebServiceSoapClient
            _mseCSGOKeyBinding = client.getmseCSGOKeyBinding(_clientuser)
            client.Close()
        Catch ex As Exception
            If client IsNot Nothing Then client.Abort()

        End Try
    End Sub

    Public Sub LoadUserOptions()
        Dim client As MseService.WebServiceSoapClient = Nothing
        Try
            client = New MseService.WebServiceSoapClient
            _mseCSGOUserOptions = client.getmseCSGOUserOption(_clientuser)
            client.Close()
        Catch ex As Exception
            If client IsNot Nothing Then client.Abort()

        End Try
    End Sub

    Private Sub LoadSubMacros()
        Dim client As MseService.WebServiceSoapClient = Nothing
        Try
            client = New MseService.WebServiceSoapClient
            ' Both sub-macro lists come from one client; if the first call throws, the second
            ' field is not updated either.
            _mseCSGOBunnyHop = client.getmseCSGOBunnyHopMacro(_clientuser)
            _mseCSGOTurnMacro = client.getmseCSGOTurnMacro(_clientuser)
            client.Close()
        Catch ex As Exception
            If client IsNot Nothing Then client.Abort()

        End Try
    End Sub

    Private Sub LoadSupportedDevices()
        Dim client As MseService.WebServiceSoapClient = Nothing
        Try
            client = New MseService.WebServiceSoapClient
            ' Calls run in order, so a failure part way leaves the earlier device lists new and
            ' the later ones old.
            _mseSupportedKeyboards = client.getMseSupportedKeyboards(_clientuser)
            _mseSupportedMice = client.getMseSupportedMice(_clientuser)
            _mseSupportedPads = client.getMseSupportedPads(_clientuser)
            _mseSupportedControllers = client.getMseSupportedControllers(_clientuser)
            client.Close()


        Catch ex As Exception
            If client IsNot Nothing Then client.Abort()

        End Try
    End Sub

#End Region

#Region "Design"

    ''' <summary>
    ''' Paint order sets the stacking: background, then for each edge its shadow, metal, neon and
    ''' light layers, then the panels, the device pictures, the class image, the weapon and the
    ''' fire-mode icons, each drawn over the ones before it. Any exception stops the rest of the
    ''' drawing without a message, so a missing required image leaves the upper layers unpainted.
    ''' </summary>
    Protected Overrides Sub OnPaint(ByVal e As PaintEventArgs)

        Try

            Dim g As Graphics = e.Graphics
            g.SmoothingMode = SmoothingMode.HighQuality
            g.CompositingQuality = CompositingQuality.HighSpeed
            ' The background is stretched to the full client size; the edge pieces below keep
            ' their own size.
            g.DrawImage(_mse_skin_main_BackGround, 0, 0, Width, Height)
            g.DrawImage(_mse_skin_main_BackGround_Lights, 0, 0, Width, Height)
            g.DrawImage(_mse_skin_main_BackGround_Lights, 0, 0, Width, Height)

            ' Top-edge pieces are centred horizontally with integer division, for example Width
            ' 400 and image width 201 give x = 99.
            g.DrawImage(_mse_skin_main_MetalShadowT, (Width - _mse_skin_main_MetalShadowT.Width) \ 2, 0, _mse_skin_main_MetalShadowT.Width, _mse_skin_main_MetalShadowT.Height)
            ' Right-edge pieces are flush with the right border and centred vertically; left-edge
            ' pieces are flush with x = 0.
            g.DrawImage(_mse_skin_main_MetalShadowR, Width - _mse_skin_main_MetalShadowR.Width, (Height - _mse_skin_main_MetalShadowR.Height) \ 2, _mse_skin_main_MetalShadowR.Width, _mse_skin_main_MetalShadowR.Height)
            g.DrawImage(_mse_skin_main_MetalShadowL, 0, (Height - _mse_skin_main_MetalShadowL.Height) \ 2, _mse_skin_main_MetalShadowL.Width, _mse_skin_main_MetalShadowL.Height)


            g.DrawImage(_mse_skin_main_MetalT, (Width - _mse_skin_main_MetalT.Width) \ 2, 0, _mse_skin_main_MetalT.Width, _mse_skin_main_MetalT.Height)
            g.DrawImage(_mse_skin_main_MetalR, Width - _mse_skin_main_MetalR.Width, (Height - _mse_skin_main_MetalR.Height) \ 2, _mse_skin_main_MetalR.Width, _mse_skin_main_MetalR.Height)
            g.DrawImage(_mse_skin_main_MetalL, 0, (Height - _mse_skin_main_MetalL.Height) \ 2, _mse_skin_main_MetalL.Width, _mse_skin_main_MetalL.Height)



            g.DrawImage(_mse_skin_main_neonT, (Width - _mse_skin_main_neonT.Width) \ 2, 0, _mse_skin_main_neonT.Width, _mse_skin_main_neonT.Height)
            g.DrawImage(_mse_skin_main_neonR, Width - _mse_skin_main_neonR.Width, (Height - _mse_skin_main_neonR.Height) \ 2, _mse_skin_main_neonR.Width, _mse_skin_main_neonR.Height)
            g.DrawImage(_mse_skin_main_neonL, 0, (Height - _mse_skin_main_neonL.Height) \ 2, _mse_skin_main_neonL.Width, _mse_skin_main_neonL.Height)


            g.DrawImage(_mse_skin_main_LightT, (Width - _mse_skin_main_LightT.Width) \ 2, 0, _mse_skin_main_LightT.Width, _mse_skin_main_LightT.Height)
            g.DrawImage(_mse_skin_main_LightR, Width - _mse_skin_main_LightR.Width, (Height - _mse_skin_main_LightR.Height) \ 2, _mse_skin_main_LightR.Width, _mse_skin_main_LightR.Height)
            g.DrawImage(_mse_skin_main_LightL, 0, (Height - _mse_skin_main_LightL.Height) \ 2, _mse_skin_main_LightL.Width, _mse_skin_main_LightL.Height)

            g.DrawImage(_mse_skin_tuning, 132, 42, _mse_skin_tuning.Width, _mse_skin_tuning.Height)
            g.DrawImage(_mse_skin_debug, 238, 85, _mse_skin_debug.Width, _mse_skin_debug.Height)

            ' Each shadow is optional and is drawn at the same spot as its device picture just
            ' before it, so the picture lies over its shadow.
            If _mse_skin_keyboard_shadow IsNot Nothing Then g.DrawImage(_mse_skin_keyboard_shadow, 38, 138, _mse_skin_keyboard_shadow.Width, _mse_skin_keyboard_shadow.Height)
            g.DrawImage(_mse_skin_keyboard, 38, 138, _mse_skin_keyboard.Width, _mse_skin_keyboard.Height)
            If _mse_skin_mouse_shadow IsNot Nothing Then g.DrawImage(_mse_skin_mouse_shadow, 44, 186, _mse_skin_mouse_shadow.Width, _mse_skin_mouse_shadow.Height)
            g.DrawImage(_mse_skin_mouse, 44, 186, _mse_skin_mouse.Width, _mse_skin_mouse.Height)
            If _mse_skin_pad_shadow IsNot Nothing Then g.DrawImage(_mse_skin_pad_shadow, 49, 225, _mse_skin_pad_shadow.Width, _mse_skin_pad_shadow.Height)
            g.DrawImage(_mse_skin_pad, 49, 225, _mse_skin_pad.Width, _mse_skin_pad.Height)

            ' rect_class sets both the place and the size, so the class image is scaled into that
            ' rectangle.
            g.DrawImage(_selectedImageClass, rect_class)

            If _mse_control_weapon_image IsNot Nothing Then

                ' Positions 1 and 2 put the weapon at x = 105, anything above 2 at x = 120; zero
                ' or a negative value draws no weapon.
                If ActiveSkiPosition = 1 Or ActiveSkiPosition = 2 Then
                    g.DrawImage(_mse_control_weapon_image, 105, 152, _mse_control_weapon_image.Width, _mse_control_weapon_image.Height)
                ElseIf ActiveSkiPosition > 2 Then
                    g.DrawImage(_mse_control_weapon_image, 120, 152, _mse_control_weapon_image.Width, _mse_control_weapon_image.Height)
                End If

            End If

            ' Fire-mode icons are optional and drawn at their stored points in their natural size.
            If _mse_image_firemode_single IsNot Nothing Then g.DrawImage(_mse_image_firemode_single, _singlePoint)

            If _mse_image_firemode_burst IsNot Nothing Then g.DrawImage(_mse_image_firemode_burst, _burstPoint)

            If _mse_image_firemode_auto IsNot Nothing Then g.DrawImage(_mse_image_firemode_auto, _autoPoint)



        Catch ex As Exception

        Finally

        End Try

    End Sub

#End Region

#End Region

    ''' <summary>
    ''' Declared WithEvents so that each new panel assigned here has FormClosed routed to
    ''' _local_anchorTuning_FormClosed; assigning a new panel moves the handler off the old one.
    ''' </summary>
    Friend WithEvents _local_anchorTuning As mse_anchorTuning_CSGO
    Friend WithEvents _local_anchorTuning_Options As mse_anchorTuning_Options_CSGO

    Private Sub btnTuning_Click(sender As Object, e As EventArgs) Handles btnTuning.Click
        Try
            ' Nothing opens while Active is set, and positions above 2 have no tuning panel.
            If Active Then Return

            If ActiveSkiPosition > 2 Then Return

            ' Controller polling is stopped before the modal panel opens.
            If _clientuser.mseUserDevices(0).Controller_isEnabled Then XboxController.StopPolling()

            ' The panel gets the form's own arrow and corner images, so both windows draw from the
            ' same bitmaps.
            _local_anchorTuning = New mse_anchorTuning_CSGO
            _local_anchorTuning._mse_common_arrowLeft = _mse_common_arrowLeft
            _local_anchorTuning._mse_common_arrowLightLeft = _mse_common_arrowLightLeft
            _local_anchorTuning._mse_common_arrowShadowLeft = _mse_common_arrowShadowLeft

            _local_anchorTuning._mse_common_arrowRight = _mse_common_arrowRight
            _local_anchorTuning._mse_common_arrowLightRight = _mse_common_arrowLightRight
            _local_anchorTuning._mse_common_arrowShadowRight = _mse_common_arrowShadowRight

            _local_anchorTuning._mse_common_arrowTop = _mse_common_arrowTop
            _local_anchorTuning._mse_common_arrowLightTop = _mse_common_arrowLightTop
            _local_anchorTuning._mse_common_arrowShadowTop = _mse_common_arrowShadowTop

            _local_anchorTuning._mse_common_arrowBottom = _mse_common_arrowBottom
            _local_anchorTuning._mse_common_arrowLightBottom = _mse_common_arrowLightBottom
            _local_anchorTuning._mse_common_arrowShadowBottom = _mse_common_arrowShadowBottom

            _local_anchorTuning._mse_BottomLeft_Corner = _mse_BottomLeft_Corner
            _local_anchorTuning._mse_BottomRight_Corner = _mse_BottomRight_Corner
            _local_anchorTuning._mse_TopLeft_Corner = _mse_TopLeft_Corner
            _local_anchorTuning._mse_TopRight_Corner = _mse_TopRight_Corner
            _local_anchorTuning.clientuser = _clientuser

            ' Typed as Object so one set of late-bound calls below serves all four editor classes;
            ' the members used must exist on each of them.
            Dim _local_macro As Object = Nothing

            ' If _modeMacro matches none of the four modes, _local_macro stays Nothing, the next
            ' member access throws, the Catch absorbs it and no panel opens.
            If _modeMacro = modeMacro.normal Then
                _local_macro = New mse_control_normalmacro_CSGO
            ElseIf _modeMacro = modeMacro.bursted Then
                _local_macro = New mse_control_bursted_macro_CSGO
            ElseIf _modeMacro = modeMacro.autoburst1 Then
                _local_macro = New mse_control_Autoburst1_CSGO
            ElseIf _modeMacro = modeMacro.autoburst2 Then
                _local_macro = New mse_control_Autoburst2_CSGO
            End If

            ' Centres the editor in the panel's maximum width plus a 10-pixel shift, 20 pixels
            ' from the top: a maximum of 400 and a control width of 300 give x = 60.
            _local_macro.Location = New Point((_local_anchorTuning._maxSizeWidth - _local_macro.width) \ 2 + 10, 20)
            _local_macro.Visible = True
            _local_macro._mse_BottomLeft_Corner = _mse_BottomLeft_Corner
            _local_macro._mse_BottomRight_Corner = _mse_BottomRight_Corner
            _local_macro._mse_TopLeft_Corner = _mse_TopLeft_Corner
            _local_macro._mse_TopRight_Corner = _mse_TopRight_Corner
            ' Only position 1 counts as primary; position 2 edits the other loadout slot.
            If ActiveSkiPosition = 1 Then
                _local_macro._isPrimary = True
            Else
                _local_macro._isPrimary = False
            End If
            _local_macro._localMacro = _selectedLoadout
            _local_macro._clientuser = _clientuser
            ' Runs after _localMacro and _clientuser are set, since both are passed in just before
            ' it.
            _local_macro.InitClientValues()
            _local_anchorTuning.Controls.Add(_local_macro)


            ' Placement is tried in this order: above the window if the space above it is taller
            ' than the panel, else to the left if the space there is wider, else to the right. For
            ' example, Top 500 with a maximum height of 300 picks the top.
            If Me.Location.Y > _local_anchorTuning._maxSizeHeight Then
                ' "/" is floating-point division and the sum is converted back to Integer with
                ' round-half-to-even: Left 100, Width 401, maximum 300 give 150.5, which becomes
                ' 150.
                _local_anchorTuning.Location = New Point(Me.Left + (Me.Width - _local_anchorTuning._maxSizeWidth) / 2, Me.Top)
                _local_anchorTuning._startposition = Mse_LocalDB.mse_Orientation.Top
                ' The panel starts with zero height (or zero width for the side edges), and
                ' _startposition records the edge it opens from.
                _local_anchorTuning.Height = 0
            ElseIf Me.Left > _local_anchorTuning._maxSizeWidth Then
                _local_anchorTuning.Location = New Point(Me.Left, Me.Top + (Me.Height - _local_anchorTuning._maxSizeHeight) / 2)
                _local_anchorTuning._startposition = Mse_LocalDB.mse_Orientation.Left
                _local_anchorTuning.Width = 0
            Else
                _local_anchorTuning.Location = New Point(Me.Left + Me.Width, Me.Top + (Me.Height - _local_anchorTuning._maxSizeHeight) / 2)
                _local_anchorTuning._startposition = Mse_LocalDB.mse_Orientation.Right
                _local_anchorTuning.Width = 0
            End If




            ' Manual start position makes the form keep the Location set above instead of being
            ' placed by Windows.
            _local_anchorTuning.StartPosition = FormStartPosition.Manual
            ' ShowDialog blocks here until the panel closes; FormClosed then runs
            ' _local_anchorTuning_FormClosed before this call returns.
            _local_anchorTuning.ShowDialog(Me)
            _local_anchorTuning.Dispose()

        Catch ex As Exception

        End Try
    End Sub


    Private Sub Mse_control_MinimizeButton1_ImageButton_Click(sender As Object, e As EventArgs) Handles Mse_control_MinimizeButton1.Click
        Try

            Me.WindowState = FormWindowState.Minimized

            ' The sound plays after the window is already minimized, and only when the macro-sound
            ' setting is on.
            If clientUser.mseUserSettings(0).Sound_Macro = True Then Mse_LocalDB.AudioProvider.Sound.PlayResource("LiveShutdownLOW", False)
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' The current glow colour is saved in Tag and replaced with black while the pointer is over
    ''' the control; every listed sender must be an mseLabel for the casts to succeed.
    ''' </summary>
    Private Sub btnTuning_MouseEnter(sender As Object, e As EventArgs) Handles btnTuning.MouseEnter, aimmode_led.MouseEnter, rec_led.MouseEnter, Switch_led.MouseEnter, smwi_led.MouseEnter, ski_led.MouseEnter, expert_led.MouseEnter, turnmacro_led.MouseEnter, sniperassault_led.MouseEnter, bunnyhop_led.MouseEnter, primary_led.MouseEnter, lbl_game_short.MouseEnter
        Try
            If clientUser.mseUserSettings(0).Sound_Macro = True Then Mse_LocalDB.AudioProvider.Sound.PlayResource("hover", False)

            ' Two enters without a leave in between would overwrite the saved colour with black.
            DirectCast(sender, mseLabel).Tag = DirectCast(sender, mseLabel).GlowColor
            DirectCast(sender, mseLabel).GlowColor = Color.Black

        Catch ex As Exception

        End Try
    End Sub


    Private Sub btnTuning_MouseLeave(sender As Object, e As EventArgs) Handles btnTuning.MouseLeave, aimmode_led.MouseLeave, ski_led.MouseLeave, turnmacro_led.MouseLeave, expert_led.MouseLeave, rec_led.MouseLeave, bunnyhop_led.MouseLeave, smwi_led.MouseLeave, Switch_led.MouseLeave, sniperassault_led.MouseLeave, primary_led.MouseLeave, lbl_game_short.MouseLeave
        Try

            ' Restores the colour saved on enter and clears Tag, so the pair must run in
            ' enter-then-leave order.
            DirectCast(sender, mseLabel).GlowColor = DirectCast(sender, mseLabel).Tag
            DirectCast(sender, mseLabel).Tag = Nothing


        Catch ex As Exception

        End Try
    End Sub


    Private Sub Mse_control_SoundButton1_Click(sender As Object, e As EventArgs) Handles Mse_control_SoundButton1.Click
        Try
            ' The macro-sound setting follows the button's pressed state, and the other handlers
            ' read it each time before they play a sound.
            clientUser.mseUserSettings(0).Sound_Macro = Mse_control_SoundButton1.PressedButton

        Catch ex As Exception

        End Try
    End Sub

    Private Sub Mse_control_CloseButton1_ImageButton_Click(sender As Object, e As EventArgs) Handles Mse_control_CloseButton1.ImageButton_Click

        Dim client As MseService.WebServiceSoapClient = Nothing
        Try

            ' While Active is set the close button does nothing. Logout comes before Close; a
            ' service failure still closes the window.
            If Active Then Return

            client = New MseService.WebServiceSoapClient
            client.Logout(clientUser)
            client.Close()
            Me.Close()
        Catch ex As Exception
            If client IsNot Nothing Then client.Abort()
            Me.Close()
        End Try

    End Sub


    ''' <summary>
    ''' Switches to the main configuration window for the current game: this window hides, input
    ''' polling and the hook are removed, then the new window opens and this one closes.
    ''' </summary>
    Private Sub lbl_game_short_Click(sender As Object, e As EventArgs) Handles lbl_game_short.Click
        Try
            If Active Then Return
            Visible = False

            If _clientuser.mseUserDevices(0).Controller_isEnabled Then XboxController.StopPolling()

            ' The hook is removed while this form still exists, before the configuration window
            ' takes over.
            unistallHook()

            Dim frm As New mse_Main_1024(clientUser)
            ' _configure and _configuregame are set before Show, so the new window has the game to
            ' open with at its first display.
            frm._configure = True
            frm._configuregame = _msegame
            frm.Show()
            Me.Close()
        Catch ex As Exception

        End Try
    End Sub


    ''' <summary>
    ''' Runs each time a tuning or aim-mode panel closes: the LED colours are reset and the macros
    ''' are reloaded from the service for the current settings.
    ''' </summary>
    Private Sub _local_anchorTuning_FormClosed(sender As Object, e As FormClosedEventArgs) Handles _local_anchorTuning.FormClosed
        Try

            If _clientuser.mseUserDevices(0).Controller_isEnabled Then XboxController.StartPolling()
            InitColorsLed()
            LoadMacros()
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Works like btnTuning_Click but always uses the aim-mode editor, flags the panel with
    ''' _isAimMode, and has no check on ActiveSkiPosition.
    ''' </summary>
    Private Sub aimmode_led_Click(sender As Object, e As EventArgs) Handles aimmode_led.Click
        Try

            If Active Then Return
            If _clientuser.mseUserDevices(0).Controller_isEnabled Then XboxController.StopPolling()

            _local_anchorTuning = New mse_anchorTuning_CSGO
            _local_anchorTuning._mse_common_arrowLeft = _mse_common_arrowLeft
            _local_anchorTuning._mse_common_arrowLightLeft = _mse_common_arrowLightLeft
            _local_anchorTuning._mse_common_arrowShadowLeft = _mse_common_arrowShadowLeft

            _local_anchorTuning._mse_common_arrowRight = _mse_common_arrowRight
            _local_anchorTuning._mse_common_arrowLightRight = _mse_common_arrowLightRight
            _local_anchorTuning._mse_common_arrowShadowRight = _mse_common_arrowShadowRight

            _local_anchorTuning._mse_common_arrowTop = _mse_common_arrowTop
            _local_anchorTuning._mse_common_arrowLightTop = _mse_common_arrowLightTop
            _local_anchorTuning._mse_common_arrowShadowTop = _mse_common_arrowShadowTop

            _local_anchorTuning._mse_common_arrowBottom = _mse_common_arrowBottom
            _local_anchorTuning._mse_common_arrowLightBottom = _mse_common_arrowLightBottom
            _local_anchorTuning._mse_common_arrowShadowBottom = _mse_common_arrowShadowBottom

            _local_anchorTuning._mse_BottomLeft_Corner = _mse_BottomLeft_Corner
            _local_anchorTuning._mse_BottomRight_Corner = _mse_BottomRight_Corner
            _local_anchorTuning._mse_TopLeft_Corner = _mse_TopLeft_Corner
            _local_anchorTuning._mse_TopRight_Corner = _mse_TopRight_Corner
            _local_anchorTuning._isAimMode = True
            _local_anchorTuning.clientuser = _clientuser


            ' Strongly typed here, unlike the tuning handler, because only one editor class is
            ' used.
            Dim _local_macro As New mse_control_AimMode_macro_CSGO

            _local_macro.Location = New Point((_local_anchorTuning._maxSizeWidth - _local_macro.Width) \ 2 + 10, 20)
            _local_macro.Visible = True
            _local_macro._mse_BottomLeft_Corner = _mse_BottomLeft_Corner
            _local_macro._mse_BottomRight_Corner = _mse_BottomRight_Corner
            _local_macro._mse_TopLeft_Corner = _mse_TopLeft_Corner
            _local_macro._mse_TopRight_Corner = _mse_TopRight_Corner
            ' Primary is again true only for position 1, so any other position, including values
            ' above 2, edits the non-primary slot.
            If ActiveSkiPosition = 1 Then
                _local_macro._isPrimary = True
            Else
                _local_macro._isPrimary = False
            End If
            _local_macro._localMacro = _selectedLoadout
            _local_macro._clientuser = _clientuser
            _local_macro.InitClientValues()
            _local_anchorTuning.Controls.Add(_local_macro)


            ' Same edge choice and rounding as the tuning panel: above, then left, then right.
            If Me.Location.Y > _local_anchorTuning._maxSizeHeight Then
                _local_anchorTuning.Location = New Point(Me.Left + (Me.Width - _local_anchorTuning._maxSizeWidth) / 2, Me.Top)
                _local_anchorTuning._startposition = Mse_LocalDB.mse_Orientation.Top
                _local_anchorTuning.Height = 0
            ElseIf Me.Left > _local_anchorTuning._maxSizeWidth Then
                _local_anchorTuning.Location = New Point(Me.Left, Me.Top + (Me.Height - _local_anchorTuning._maxSizeHeight) / 2)
                _local_anchorTuning._startposition = Mse_LocalDB.mse_Orientation.Left
                _local_anchorTuning.Width = 0
            Else
                _local_anchorTuning.Location = New Point(Me.Left + Me.Width, Me.Top + (Me.Height - _local_anchorTuning._maxSizeHeight) / 2)
                _local_anchorTuning._startposition = Mse_LocalDB.mse_Orientation.Right
                _local_anchorTuning.Width = 0
            End If


            _local_anchorTuning.StartPosition = FormStartPosition.Manual
            ' Blocks until the aim-mode panel closes, after which the FormClosed handler refreshes
            ' the LEDs and macros.
            _local_anchorTuning.ShowDialog(Me)
            _local_anchorTuning.Dispose()


        Catch ex As Exception

        End Try
    End Sub


End Class
