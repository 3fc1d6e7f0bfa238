Imports Corale.Colore.Core
Imports Corale.Colore.Razer
Imports Corale.Colore.Razer.Keyboard.Effects
Imports Mse_LocalDB
Imports Mse.Net.XInputWrapper

Partial Public Class mse_main_Live_PUBG
    Inherits System.Windows.Forms.Form
    Implements mse_interface_common_form

    ''' <summary>
    ''' Holds the tuning window opened by btnTuning_Click. It is declared WithEvents so that
    ''' assigning a new instance on each click re-binds _local_anchorTuning_FormClosed to that
    ''' instance.
    ''' </summary>
    Friend WithEvents _local_anchorTuning As mse_anchorTuning_PUBG
    Friend WithEvents _local_anchorTuning_Options As mse_anchorTuning_Options_PUBG

#Region "Weapon Ligths"

    ''' <summary>
    ''' Sets the weapon label and picks a loadout picture for the first gadget slot, based on the
    ''' selected class. The lowercased class name chooses the image key. A name matching no case
    ''' leaves the previous picture in place.
    ''' </summary>
    Private Sub DisplayGadget1()
        Try
            Me.lbl_weapon_name.Text = "Gadget 1"
            Dim MseSkin As New mse_SkinProvider
            Call Randomize()
            ' Random().Next(1, n) excludes n, so the suffix is 1–4 for assault and support, 1–5
            ' for medic and 1–6 for sniper. For example, a sniper can get
            ' "mse_pubg_gadget1_sniper_6" but never "_7".
            Select Case _selectedclass.Class_Name.ToLower
                Case "assault"
                    Me._mse_control_weapon_image = MseSkin.GetLoadoutImage("mse_pubg_gadget1_" & _selectedclass.Class_Name.ToLower & "_" & New Random().Next(1, 5).ToString, New Size(120, 29))
                Case "medic"
                    Me._mse_control_weapon_image = MseSkin.GetLoadoutImage("mse_pubg_gadget1_" & _selectedclass.Class_Name.ToLower & "_" & New Random().Next(1, 6).ToString, New Size(120, 29))
                Case "sniper"
                    Me._mse_control_weapon_image = MseSkin.GetLoadoutImage("mse_pubg_gadget1_" & _selectedclass.Class_Name.ToLower & "_" & New Random().Next(1, 7).ToString, New Size(120, 29))
                Case "support"
                    Me._mse_control_weapon_image = MseSkin.GetLoadoutImage("mse_pubg_gadget1_" & _selectedclass.Class_Name.ToLower & "_" & New Random().Next(1, 5).ToString, New Size(120, 29))
                Case "pilot/tanker"
                    ' The two combined classes have no numbered set of their own, so each gets one
                    ' fixed picture from another class's set.
                    Me._mse_control_weapon_image = MseSkin.GetLoadoutImage("mse_pubg_gadget1_assault_2", New Size(120, 29))
                Case "elite class/cavalry"
                    Me._mse_control_weapon_image = MseSkin.GetLoadoutImage("mse_pubg_gadget1_support_1", New Size(120, 29))
            End Select

            ' Builds the filtered copy kept alongside the colour picture. When no image was found,
            ' _mse_control_weapon_imageBW keeps whatever it held before.
            Dim BW As New BlackWhiteFilter()
            If Me._mse_control_weapon_image IsNot Nothing Then
                Me._mse_control_weapon_imageBW = BW.ExecuteFilter(Me._mse_control_weapon_image)
            End If
            BW.Dispose()
            BW = Nothing

            MseSkin.Dispose()
            MseSkin = Nothing
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Works like DisplayGadget1 with the same key prefix and ranges. The two combined classes get
    ''' different fixed pictures here, so the two gadget slots look different for them.
    ''' </summary>
    Private Sub DisplayGadget2()
        Try
            Me.lbl_weapon_name.Text = "Gadget 2"

            Call Randomize()

            Dim MseSkin As New mse_SkinProvider
            Select Case _selectedclass.Class_Name.ToLower
                Case "assault"
                    Me._mse_control_weapon_image = MseSkin.GetLoadoutImage("mse_pubg_gadget1_" & _selectedclass.Class_Name.ToLower & "_" & New Random().Next(1, 5).ToString, New Size(120, 29))
                Case "medic"
                    Me._mse_control_weapon_image = MseSkin.GetLoadoutImage("mse_pubg_gadget1_" & _selectedclass.Class_Name.ToLower & "_" & New Random().Next(1, 6).ToString, New Size(120, 29))
                Case "sniper"
                    Me._mse_control_weapon_image = MseSkin.GetLoadoutImage("mse_pubg_gadget1_" & _selectedclass.Class_Name.ToLower & "_" & New Random().Next(1, 7).ToString, New Size(120, 29))
                Case "support"
                    Me._mse_control_weapon_image = MseSkin.GetLoadoutImage("mse_pubg_gadget1_" & _selectedclass.Class_Name.ToLower & "_" & New Random().Next(1, 5).ToString, New Size(120, 29))
                Case "pilot/tanker"
                    Me._mse_control_weapon_image = MseSkin.GetLoadoutImage("mse_pubg_gadget1_support_2", New Size(120, 29))
                Case "elite class/cavalry"
                    Me._mse_control_weapon_image = MseSkin.GetLoadoutImage("mse_pubg_gadget1_medic_2", New Size(120, 29))
            End Select


            Dim BW As New BlackWhiteFilter()
            If Me._mse_control_weapon_image IsNot Nothing Then
                Me._mse_control_weapon_imageBW = BW.ExecuteFilter(Me._mse_control_weapon_image)
            End If
            BW.Dispose()
            BW = Nothing

            MseSkin.Dispose()
            MseSkin = Nothing


        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Shows the grenade slot. The key label comes from the bound Grenade_Key integer cast to Keys,
    ''' so a value of 71 would show "G". The picture is drawn at random from suffixes 1 to 4.
    ''' </summary>
    Private Sub DisplayGrenades()
        Try
            Me.lbl_weapon_name.Text = "Grenade"
            Me.lbl_Key_name.Text = CType(_msePUBGKeyBinding.Grenade_Key, Keys).ToString

            Dim MseSkin As New mse_SkinProvider

            Call Randomize()
            Me._mse_control_weapon_image = MseSkin.GetLoadoutImage("mse_pubg_grenades_" & New Random().Next(1, 5).ToString, New Size(120, 29))

            Dim BW As New BlackWhiteFilter()
            If Me._mse_control_weapon_image IsNot Nothing Then
                Me._mse_control_weapon_imageBW = BW.ExecuteFilter(Me._mse_control_weapon_image)
            End If
            BW.Dispose()
            BW = Nothing

            MseSkin.Dispose()
            MseSkin = Nothing


        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Same flow as DisplayGrenades, using the knife binding and the knife picture set, with
    ''' suffixes 1 to 4.
    ''' </summary>
    Private Sub DisplayKnives()
        Try
            Me.lbl_weapon_name.Text = "Knife"
            Me.lbl_Key_name.Text = CType(_msePUBGKeyBinding.Knife_Key, Keys).ToString

            Dim MseSkin As New mse_SkinProvider

            Call Randomize()
            Me._mse_control_weapon_image = MseSkin.GetLoadoutImage("mse_pubg_knife_" & New Random().Next(1, 5).ToString, New Size(120, 29))

            Dim BW As New BlackWhiteFilter()
            If Me._mse_control_weapon_image IsNot Nothing Then
                Me._mse_control_weapon_imageBW = BW.ExecuteFilter(Me._mse_control_weapon_image)
            End If
            BW.Dispose()
            BW = Nothing

            MseSkin.Dispose()
            MseSkin = Nothing


        Catch ex As Exception

        End Try
    End Sub

#End Region

#Region "Local Var PUBG"
    ''' <summary>
    ''' Each loader opens a new SOAP client, makes one call for _clientuser, stores the result in
    ''' the shared field and closes the client. If the call throws, the exception is ignored and the
    ''' field keeps its earlier value.
    ''' </summary>
    Public Sub LoadClasses()
        Dim proxy As MseService.WebServiceSoapClient = Nothing
        Try
            proxy = New MseService.WebServiceSoapClient
            _msePUBGClasses = proxy.getmsePUBGClass(_clientuser)
            proxy.Close()
        Catch ex As Exception
            If proxy IsNot Nothing Then proxy.Abort()

        End Try
    End Sub

    Public Sub LoadWeapons()
        Dim proxy As MseService.WebServiceSoapClient = Nothing
        Try
            proxy = New MseService.WebServiceSoapClient
            _msePUBGWeapons = proxy.getmsePUBGWeapon(_clientuser)
            proxy.Close()
        Catch ex As Exception
            If proxy IsNot Nothing Then proxy.Abort()

        End Try
    End Sub
    ''' <summary>
    ''' Fills _msePUBGProfiles from the service for the current user.
    ''' </summary>
    Public Sub LoadProfiles()
        Dim proxy As MseService.WebServiceSoapClient = Nothing
        Try
            proxy = New MseService.WebServiceSoapClient
            _msePUBGProfiles = proxy.getmsePUBGProfile(_clientuser)
            proxy.Close()
        Catch ex As Exception
            If proxy IsNot Nothing Then proxy.Abort()

        End Try
    End Sub
    ''' <summary>
    ''' Reloads the macro list. It is also called after the tuning window closes, so the main screen
    ''' picks up any macro changes made there.
    ''' </summary>
    Public Sub LoadMacros()
        Dim proxy As MseService.WebServiceSoapClient = Nothing
        Try
            proxy = New MseService.WebServiceSoapClient
            _msePUBGMacros = proxy.getmsePUBGMacro(_clientuser)
            proxy.Close()
        Catch ex As Exception
            If proxy IsNot Nothing Then proxy.Abort()

        End Try
    End Sub
    ''' <summary>
    ''' Fills _msePUBGKeyBinding. DisplayGrenades and DisplayKnives read their key labels from it,
    ''' so those labels depend on this having run first.
    ''' </summary>
    Public Sub LoadKeybinding()
        Dim proxy As MseService.WebServiceSoapClient = Nothing
        Try
            proxy = New MseService.WebServiceSoapClient
            _msePUBGKeyBinding = proxy.getmsePUBGKeyBinding(_clientuser)
            proxy.Close()
        Catch ex As Exception
            If proxy IsNot Nothing Then proxy.Abort()

        End Try
    End Sub

    Public Sub LoadUserOptions()
        Dim proxy As MseService.WebServiceSoapClient = Nothing
        Try
            proxy = New MseService.WebServiceSoapClient
            _msePUBGUserOptions = proxy.getmsePUBGUserOption(_clientuser)
            proxy.Close()
        Catch ex As Exception
            If proxy IsNot Nothing Then proxy.Abort()

        End Try
    End Sub
    ''' <summary>
    ''' Both macro lists come from one client, in order. If the bunny-hop call throws, the
    ''' turn-macro field is not refreshed either.
    ''' </summary>
    Private Sub LoadSubMacros()
        Dim proxy As MseService.WebServiceSoapClient = Nothing
        Try
            proxy = New MseService.WebServiceSoapClient
            _msePUBGBunnyHop = proxy.getmsePUBGBunnyHopMacro(_clientuser)
            _msePUBGTurnMacro = proxy.getmsePUBGTurnMacro(_clientuser)
            proxy.Close()
        Catch ex As Exception
            If proxy IsNot Nothing Then proxy.Abort()

        End Try
    End Sub
    ''' <summary>
    ''' The four device lists are fetched in a fixed order on a single client. A failure part-way
    ''' leaves the later lists with their previous values.
    ''' </summary>
    Private Sub LoadSupportedDevices()
        Dim proxy As MseService.WebServiceSoapClient = Nothing
        Try
            proxy = New MseService.WebServiceSoapClient
            _mseSupportedKeyboards = proxy.getMseSupportedKeyboards(_clientuser)
            _mseSupportedMice = proxy.getMseSupportedMice(_clientuser)
            _mseSupportedPads = proxy.getMseSupportedPads(_clientuser)
            _mseSupportedControllers = proxy.getMseSupportedControllers(_clientuser)
            proxy.Close()
        Catch ex As Exception
            If proxy IsNot Nothing Then proxy.Abort()

        End Try
    End Sub
#End Region

#Region "BUTTONs"
    ''' <summary>
    ''' Opens the tuning window for the active weapon slot. Only slots 1 to 3 have a tuning control,
    ''' so any higher slot returns at once, as does the case where Active is True.
    ''' </summary>
    Private Sub btnTuning_Click(sender As Object, e As EventArgs) Handles btnTuning.Click
        Try


            If Me.Active = True Then Exit Sub

            If Me.ActiveSkiPosition > 3 Then Exit Sub

            ' Controller polling is stopped before the modal tuning window takes over input.
            If _clientuser.mseUserDevices(0).Controller_isEnabled = True Then
                XboxController.StopPolling()
            End If


            ' A new window is built on every click. It gets the main form's arrow, light, shadow
            ' and corner images so it draws with the same skin.
            _local_anchorTuning = New mse_anchorTuning_PUBG
            _local_anchorTuning._mse_common_arrowLeft = Me._mse_common_arrowLeft
            _local_anchorTuning._mse_common_arrowLightLeft = Me._mse_common_arrowLightLeft
            _local_anchorTuning._mse_common_arrowShadowLeft = Me._mse_common_arrowShadowLeft

            _local_anchorTuning._mse_common_arrowRight = Me._mse_common_arrowRight
            _local_anchorTuning._mse_common_arrowLightRight = Me._mse_common_arrowLightRight
            _local_anchorTuning._mse_common_arrowShadowRight = Me._mse_common_arrowShadowRight

            _local_anchorTuning._mse_common_arrowTop = Me._mse_common_arrowTop
            _local_anchorTuning._mse_common_arrowLightTop = Me._mse_common_arrowLightTop
            _local_anchorTuning._mse_common_arrowShadowTop = Me._mse_common_arrowShadowTop

            _local_anchorTuning._mse_common_arrowBottom = Me._mse_common_arrowBottom
            _local_anchorTuning._mse_common_arrowLightBottom = Me._mse_common_arrowLightBottom
            _local_anchorTuning._mse_common_arrowShadowBottom = Me._mse_common_arrowShadowBottom

            _local_anchorTuning._mse_BottomLeft_Corner = Me._mse_BottomLeft_Corner
            _local_anchorTuning._mse_BottomRight_Corner = Me._mse_BottomRight_Corner
            _local_anchorTuning._mse_TopLeft_Corner = Me._mse_TopLeft_Corner
            _local_anchorTuning._mse_TopRight_Corner = Me._mse_TopRight_Corner

            _local_anchorTuning.clientuser = _clientuser


            ' _modeMacro picks which macro editor goes inside the tuning window. If the mode
            ' matches none of the four branches, the variable stays Nothing, the next line throws,
            ' and the exception is ignored, so no window opens.
            Dim _localOptionControl = Nothing

            If Me._modeMacro = modeMacro.normal Then
                _localOptionControl = New mse_control_normalmacro_PUBG
            ElseIf Me._modeMacro = modeMacro.bursted Then
                _localOptionControl = New mse_control_bursted_macro_PUBG
            ElseIf Me._modeMacro = modeMacro.autoburst1 Then
                _localOptionControl = New mse_control_Autoburst1_PUBG
            ElseIf Me._modeMacro = modeMacro.autoburst2 Then
                _localOptionControl = New mse_control_Autoburst2_PUBG
            End If

            ' Centres the editor across the tuning window's full width, then shifts it 10 pixels
            ' right and 20 down. For example, a max width of 600 and an editor width of 400 give x
            ' = 110.
            _localOptionControl.Location = New Point(CInt((Me._local_anchorTuning._maxSizeWidth - _localOptionControl.width) \ 2 + 10), 20)
            _localOptionControl.Visible = True
            _localOptionControl._mse_BottomLeft_Corner = Me._mse_BottomLeft_Corner
            _localOptionControl._mse_BottomRight_Corner = Me._mse_BottomRight_Corner
            _localOptionControl._mse_TopLeft_Corner = Me._mse_TopLeft_Corner
            _localOptionControl._mse_TopRight_Corner = Me._mse_TopRight_Corner

            ' Maps the slot position to the macro type the editor works on: 1 is Primary, 2 is
            ' Secondary and 3 is SideArm.
            If Me.ActiveSkiPosition = 1 Then
                _localOptionControl._typeMacro = mse_submain_Configure_PUBG.Type_Macro_Pubg.Primary
            ElseIf Me.ActiveSkiPosition = 2 Then
                _localOptionControl._typeMacro = mse_submain_Configure_PUBG.Type_Macro_Pubg.Secondary
            ElseIf Me.ActiveSkiPosition = 3 Then
                _localOptionControl._typeMacro = mse_submain_Configure_PUBG.Type_Macro_Pubg.SideArm
            End If

            ' The editor receives the selected loadout and the user. InitClientValues is called
            ' only after both are assigned.
            _localOptionControl._localMacro = _selectedLoadout

            _localOptionControl._clientuser = Me._clientuser
            _localOptionControl.InitClientValues()

            _local_anchorTuning.Controls.Add(_localOptionControl)


            ' Chooses the side on which the tuning window appears, checked in order: above the
            ' form if there is room above it, else to its left, else to its right. The window
            ' starts with zero height or width along the side it opens from.
            If Me.Location.Y > _local_anchorTuning._maxSizeHeight Then
                ' Horizontally centred over this form. For example, Left 500, Width 400 and max
                ' width 300 give x = 500 + 50 = 550.
                _local_anchorTuning.Location = New Point(CInt(Me.Left + ((Me.Width - _local_anchorTuning._maxSizeWidth) / 2)), Me.Top)
                _local_anchorTuning._startposition = Mse_LocalDB.mse_Orientation.Up
                _local_anchorTuning.Height = 0
            ElseIf Me.Left > _local_anchorTuning._maxSizeWidth Then
                _local_anchorTuning.Location = New Point(Me.Left, CInt(Me.Top + ((Me.Height - _local_anchorTuning._maxSizeHeight) / 2)))
                _local_anchorTuning._startposition = Mse_LocalDB.mse_Orientation.Left
                _local_anchorTuning.Width = 0
            Else
                _local_anchorTuning.Location = New Point(Me.Left + Me.Width, CInt(Me.Top + ((Me.Height - _local_anchorTuning._maxSizeHeight) / 2)))
                _local_anchorTuning._startposition = Mse_LocalDB.mse_Orientation.Right
                _local_anchorTuning.Width = 0
            End If

            ' Manual start position keeps the location computed above. ShowDialog blocks this
            ' handler until the tuning window closes.
            _local_anchorTuning.StartPosition = FormStartPosition.Manual
            _local_anchorTuning.ShowDialog(Me)
            _local_anchorTuning.Dispose()



        Catch ex As Exception

        End Try
    End Sub
#End Region

#Region "photoshop"
    ''' <summary>
    ''' Paints the skin in layers, from back to front: background and lights, the edge shadow,
    ''' metal, neon and light strips, the tuning and debug panels, then the device pictures, the
    ''' class picture, the weapon picture and the fire-mode icons. Later layers cover earlier ones,
    ''' so the order matters.
    ''' </summary>
    Protected Overrides Sub OnPaint(ByVal e As System.Windows.Forms.PaintEventArgs)
        Try
            Dim g As Graphics = e.Graphics
            g.SmoothingMode = Drawing2D.SmoothingMode.HighQuality
            g.CompositingQuality = Drawing2D.CompositingQuality.HighSpeed

            g.DrawImage(_mse_skin_main_BackGround, 0, 0, Me.Width, Me.Height)
            g.DrawImage(_mse_skin_main_BackGround_Lights, 0, 0, Me.Width, Me.Height)
            g.DrawImage(_mse_skin_main_BackGround_Lights, 0, 0, Me.Width, Me.Height)

            ' Top strips are centred horizontally at y = 0, right strips sit flush with the right
            ' edge, and left strips sit at x = 0; both side strips are centred vertically. For
            ' example, a form 800 wide and a strip 300 wide give x = 250.
            g.DrawImage(_mse_skin_main_MetalShadowT, (Me.Width - Me._mse_skin_main_MetalShadowT.Width) \ 2, 0, _mse_skin_main_MetalShadowT.Width, _mse_skin_main_MetalShadowT.Height)
            g.DrawImage(_mse_skin_main_MetalShadowR, Me.Width - Me._mse_skin_main_MetalShadowR.Width, (Me.Height - Me._mse_skin_main_MetalShadowR.Height) \ 2, _mse_skin_main_MetalShadowR.Width, _mse_skin_main_MetalShadowR.Height)
            g.DrawImage(_mse_skin_main_MetalShadowL, 0, (Me.Height - Me._mse_skin_main_MetalShadowL.Height) \ 2, _mse_skin_main_MetalShadowL.Width, _mse_skin_main_MetalShadowL.Height)

            g.DrawImage(_mse_skin_main_MetalT, (Me.Width - Me._mse_skin_main_MetalT.Width) \ 2, 0, _mse_skin_main_MetalT.Width, _mse_skin_main_MetalT.Height)
            g.DrawImage(_mse_skin_main_MetalR, Me.Width - Me._mse_skin_main_MetalR.Width, (Me.Height - Me._mse_skin_main_MetalR.Height) \ 2, _mse_skin_main_MetalR.Width, _mse_skin_main_MetalR.Height)
            g.DrawImage(_mse_skin_main_MetalL, 0, (Me.Height - Me._mse_skin_main_MetalL.Height) \ 2, _mse_skin_main_MetalL.Width, _mse_skin_main_MetalL.Height)

            g.DrawImage(_mse_skin_main_neonT, (Me.Width - Me._mse_skin_main_neonT.Width) \ 2, 0, _mse_skin_main_neonT.Width, _mse_skin_main_neonT.Height)
            g.DrawImage(_mse_skin_main_neonR, Me.Width - Me._mse_skin_main_neonR.Width, (Me.Height - Me._mse_skin_main_neonR.Height) \ 2, _mse_skin_main_neonR.Width, _mse_skin_main_neonR.Height)
            g.DrawImage(_mse_skin_main_neonL, 0, (Me.Height - Me._mse_skin_main_neonL.Height) \ 2, _mse_skin_main_neonL.Width, _mse_skin_main_neonL.Height)

            g.DrawImage(_mse_skin_main_LightT, (Me.Width - Me._mse_skin_main_LightT.Width) \ 2, 0, _mse_skin_main_LightT.Width, _mse_skin_main_LightT.Height)
            g.DrawImage(_mse_skin_main_LightR, Me.Width - Me._mse_skin_main_LightR.Width, (Me.Height - Me._mse_skin_main_LightR.Height) \ 2, _mse_skin_main_LightR.Width, _mse_skin_main_LightR.Height)
            g.DrawImage(_mse_skin_main_LightL, 0, (Me.Height - Me._mse_skin_main_LightL.Height) \ 2, _mse_skin_main_LightL.Width, _mse_skin_main_LightL.Height)

            g.DrawImage(_mse_skin_tuning, 132, 42, _mse_skin_tuning.Width, _mse_skin_tuning.Height)

            g.DrawImage(_mse_skin_debug, 238, 85, _mse_skin_debug.Width, _mse_skin_debug.Height)

            ' Each device shadow is drawn only when present and goes under its device picture at
            ' the same position. The device pictures themselves are drawn without a check, so if
            ' one is Nothing the exception is ignored and every later layer is skipped for that
            ' paint.
            If _mse_skin_keyboard_shadow IsNot Nothing Then g.DrawImage(_mse_skin_keyboard_shadow, 38, 138, _mse_skin_keyboard_shadow.Width, _mse_skin_keyboard_shadow.Height)
            g.DrawImage(_mse_skin_keyboard, 38, 138, _mse_skin_keyboard.Width, _mse_skin_keyboard.Height)

            If _mse_skin_mouse_shadow IsNot Nothing Then g.DrawImage(_mse_skin_mouse_shadow, 44, 186, _mse_skin_mouse_shadow.Width, _mse_skin_mouse_shadow.Height)
            g.DrawImage(_mse_skin_mouse, 44, 186, _mse_skin_mouse.Width, _mse_skin_mouse.Height)

            If _mse_skin_pad_shadow IsNot Nothing Then g.DrawImage(_mse_skin_pad_shadow, 49, 225, _mse_skin_pad_shadow.Width, _mse_skin_pad_shadow.Height)
            g.DrawImage(_mse_skin_pad, 49, 225, _mse_skin_pad.Width, _mse_skin_pad.Height)

            g.DrawImage(_selectedImageClass, rect_class)


            ' Slot pictures for positions 1 to 3 are drawn at x = 105. Higher positions, set by
            ' the gadget, grenade and knife displays, are drawn at x = 120.
            If Me._mse_control_weapon_image IsNot Nothing Then
                If Me.ActiveSkiPosition <= 3 Then
                    g.DrawImage(_mse_control_weapon_image, 105, 152, _mse_control_weapon_image.Width, _mse_control_weapon_image.Height)
                Else
                    If Me.ActiveSkiPosition > 3 Then
                        g.DrawImage(_mse_control_weapon_image, 120, 152, _mse_control_weapon_image.Width, _mse_control_weapon_image.Height)
                    End If
                End If

            End If

            ' Each fire-mode icon is drawn only if it has been loaded, at its own stored point.
            If _mse_image_firemode_single IsNot Nothing Then g.DrawImage(_mse_image_firemode_single, _singlePoint)
            If _mse_image_firemode_burst IsNot Nothing Then g.DrawImage(_mse_image_firemode_burst, _burstPoint)
            If _mse_image_firemode_auto IsNot Nothing Then g.DrawImage(_mse_image_firemode_auto, _autoPoint)

        Catch ex As Exception

        Finally


        End Try
    End Sub
#End Region

#Region "Widgets"
    ''' <summary>
    ''' Runs when the tuning window closes. It refreshes the LED colours and reloads macros from the
    ''' service, so the main screen shows what was saved in the tuning window.
    ''' </summary>
    Private Sub _local_anchorTuning_FormClosed(
    ByVal sender As System.Object,
    ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles _local_anchorTuning.FormClosed
        Try
            If _clientuser.mseUserDevices(0).Controller_isEnabled Then XboxController.StartPolling()
            InitColorsLed()

            LoadMacros()

        Catch ex As Exception

        End Try
    End Sub

#End Region

#Region "Mouse Events "

    ''' <summary>
    ''' Shared hover handler for the LED labels and the tuning button. It saves the current glow
    ''' colour in Tag and sets the glow to black. The hover sound plays only when Sound_Macro is on.
    ''' </summary>
    Private Sub btnTuning_MouseEnter(sender As Object, e As EventArgs) Handles btnTuning.MouseEnter, aimmode_led.MouseEnter, turnmacro_led.MouseEnter, sniperassault_led.MouseEnter, smwi_led.MouseEnter, ski_led.MouseEnter, rec_led.MouseEnter, primary_led.MouseEnter, lbl_game_short.MouseEnter, JumpCrouching_led.MouseEnter, expert_led.MouseEnter, bunnyhop_led.MouseEnter
        Try
            If clientUser.mseUserSettings(0).Sound_Macro = True Then
                mse_LocalDB.AudioProvider.Sound.PlayResource("hover", False)
            End If
            CType(sender, mseLabel).Tag = CType(sender, mseLabel).GlowColor
            CType(sender, mseLabel).GlowColor = Color.Black
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Restores the glow colour saved by the enter handler, then clears Tag. If leave fires without
    ''' a matching enter, Tag is Nothing, which converts to the default Color value.
    ''' </summary>
    Private Sub btnTuning_MouseLeave(sender As Object, e As EventArgs) Handles btnTuning.MouseLeave, aimmode_led.MouseLeave, turnmacro_led.MouseLeave, sniperassault_led.MouseLeave, smwi_led.MouseLeave, ski_led.MouseLeave, rec_led.MouseLeave, primary_led.MouseLeave, lbl_game_short.MouseLeave, JumpCrouching_led.MouseLeave, expert_led.MouseLeave, bunnyhop_led.MouseLeave
        Try
            CType(sender, mseLabel).GlowColor = CType(CType(sender, mseLabel).Tag, Color)
            CType(sender, mseLabel).Tag = Nothing
        Catch ex As Exception

        End Try
    End Sub

#End Region
    ''' <summary>
    ''' The sound button's pressed state becomes Sound_Macro, which controls the hover and minimize
    ''' sounds.
    ''' </summary>
    Private Sub Mse_control_SoundButton1_Click(sender As Object, e As EventArgs) Handles Mse_control_SoundButton1.Click
        Try
            clientUser.mseUserSettings(0).Sound_Macro = Mse_control_SoundButton1.PressedButton
        Catch ex As Exception

        End Try
    End Sub

#Region "Close-Minzimze"
    ''' <summary>
    ''' Does nothing while Active is True. Otherwise it logs the user out through the service before
    ''' closing the form. If the logout call throws, the form closes all the same.
    ''' </summary>
    Private Sub Mse_control_CloseButton1_ImageButton_Click(sender As Object, e As EventArgs) Handles Mse_control_CloseButton1.ImageButton_Click
        Dim proxy As MseService.WebServiceSoapClient = Nothing
        Try
            If Me.Active = True Then Exit Sub

            proxy = New MseService.WebServiceSoapClient
            proxy.Logout(clientUser)
            proxy.Close()

            Me.Close()
        Catch ex As Exception
            If proxy IsNot Nothing Then proxy.Abort()
            Me.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Minimizes first, then plays the shutdown sound only when Sound_Macro is on.
    ''' </summary>
    Private Sub Mse_control_MinimizeButton1_ImageButton_Click(sender As Object, e As EventArgs) Handles Mse_control_MinimizeButton1.Click
        Try
            Me.WindowState = FormWindowState.Minimized

            If clientUser.mseUserSettings(0).Sound_Macro = True Then
                mse_LocalDB.AudioProvider.Sound.PlayResource("LiveShutdownLOW", False)
            End If

        Catch ex As Exception

        End Try
    End Sub

#End Region


    ''' <summary>
    ''' Switches back to the main game screen. It hides this form, stops controller polling and
    ''' calls unistallHook before creating the next form. The new form is shown in configure mode
    ''' for the current game before this one closes.
    ''' </summary>
    Private Sub lbl_game_short_Click(sender As Object, e As EventArgs) Handles lbl_game_short.Click
        Try
            If Me.Active = True Then Exit Sub
            Me.Visible = False

            If _clientuser.mseUserDevices(0).Controller_isEnabled = True Then
                XboxController.StopPolling()
            End If

            Me.unistallHook()

            Dim form As New mse_Main_1024(clientUser)

            form._configure = True
            form._configuregame = _msegame
            form.Show()


            Me.Close()

        Catch ex As Exception

        End Try
    End Sub
End Class
