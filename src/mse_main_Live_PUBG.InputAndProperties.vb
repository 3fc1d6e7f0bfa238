Imports DORMELIO.Core
Imports System.Math

Partial Public Class mse_main_Live_PUBG
    Inherits System.Windows.Forms.Form
    Implements mse_interface_common_form

    Friend WithEvents CurrentMain As UserControl
    Friend WithEvents _selectedController As Mse.Net.XInputWrapper.XboxController
    Friend WithEvents _local_mse_Keyboard As mse_Keyboard_Live_PUBG

    Private Sub SetColorsEffect2()
        Try
            If Not _msePUBGUserOptions.LighEffect_ShootTheThrill_Enabled Then
                Return
            End If
            If _modeKeyboard = ModeDevice.Razer Then
                If Corale.Colore.Core.Chroma.Instance.Initialized Then
                    Dim key = New Mse_LocalDB.mse_SkinProvider
                    Dim rgbCo As Color
                    If ActiveSkiPosition = 1 Then
                        rgbCo = Color.Black
                    ElseIf ActiveSkiPosition = 2 Then
                        rgbCo = Color.Black
                    ElseIf ActiveSkiPosition = 3 Then
                        rgbCo = Color.Black
                    End If
                    Dim i As UInteger = CUInt(rgbCo.R * &H10000 + rgbCo.G * &H100 + rgbCo.B)
                    Dim StaticEffect = New Corale.Colore.Razer.Keyboard.Effects.Static(Corale.Colore.Core.Color.FromRgb(i))
                    Corale.Colore.Core.Keyboard.Instance.SetStatic(StaticEffect)
                    key.Dispose()
                    key = Nothing
                End If
            Else
                'enter here for color effect for LOGITECH or asus LED 
                If _modeKeyboard = ModeDevice.Logitech Then
                    Dim key = New Mse_LocalDB.mse_SkinProvider
                    Dim rgbCo As Color
                    If ActiveSkiPosition = 1 And _selectedLoadout.Loadout_Primary_Color_ON = True Then
                        rgbCo = Color.Black
                    ElseIf ActiveSkiPosition = 2 And _selectedLoadout.Loadout_Secondary_Color_ON = True Then
                        rgbCo = Color.Black
                    ElseIf ActiveSkiPosition = 3 And _selectedLoadout.Loadout_Secondary_Color_ON = True Then
                        rgbCo = Color.Black
                    End If
                    'set the logitech color effect
                    mse_core_Logitech.LogiLedSetTargetDevice(7)
                    mse_core_Logitech.LogiLedSetLighting(rgbCo.R * 100 \ 255, rgbCo.G * 100 \ 255, rgbCo.B * 100 \ 255)
                    Threading.Thread.Sleep(_timingBullet)
                    key.Dispose()
                    key = Nothing
                End If
            End If

            If _modeMouse = ModeDevice.Razer Then
                If Corale.Colore.Core.Chroma.Instance.Initialized Then
                    Dim key = New Mse_LocalDB.mse_SkinProvider
                    Dim rgbCo As Color
                    rgbCo = Color.Black
                    Dim i As UInteger = CUInt(rgbCo.R * &H10000 + rgbCo.G * &H100 + rgbCo.B)
                    Dim StaticEffect = New Corale.Colore.Razer.Mouse.Effects.Static(Corale.Colore.Razer.Mouse.Led.All, Corale.Colore.Core.Color.FromRgb(i))
                    Corale.Colore.Core.Mouse.Instance.SetStatic(StaticEffect)
                    key.Dispose()
                    key = Nothing
                End If
            ElseIf _modeMouse = ModeDevice.Logitech Then
                If _modeKeyboard = ModeDevice.Logitech Then
                    'the keyboard and logitech already set
                Else
                    'enter here for color effect for LOGITECH or asus LED 
                    Dim key = New Mse_LocalDB.mse_SkinProvider
                    Dim rgbCo As Color
                    If ActiveSkiPosition = 1 Then
                        rgbCo = Color.Black
                    ElseIf ActiveSkiPosition = 2 Then
                        rgbCo = Color.Black
                    ElseIf ActiveSkiPosition = 3 Then
                        rgbCo = Color.Black
                    End If
                    'set the logitech color effect
                    mse_core_Logitech.LogiLedSetTargetDevice(7)
                    mse_core_Logitech.LogiLedSetLighting(rgbCo.R * 100 \ 255, rgbCo.G * 100 \ 255, rgbCo.B * 100 \ 255)
                    key.Dispose()
                    key = Nothing
                End If
            End If


            If _modePad = ModeDevice.Razer Then
                Dim key = New Mse_LocalDB.mse_SkinProvider
                Dim rgbCo As Color
                rgbCo = Color.Black
                Dim i As UInteger = CUInt(rgbCo.R * &H10000 + rgbCo.G * &H100 + rgbCo.B)
                Dim StaticEffect = New Corale.Colore.Razer.Mousepad.Effects.Static(Corale.Colore.Core.Color.FromRgb(i))
                Corale.Colore.Core.Mousepad.Instance.SetStatic(StaticEffect)
                key.Dispose()
                key = Nothing
            End If

        Catch ex As Exception

        End Try
    End Sub

    Private Sub _localMouseHook_WheelEvent(wEvent As Core.MouseHook.MouseWheelEvents) Handles _localMouseHook.WheelEvent
        Try
            If Active Then
                If BunnyHopThread.IsAlive Then
                    BunnyHopThread.Interrupt()
                End If
                If autoReloadThread.IsAlive Then
                    autoReloadThread.Interrupt()
                End If

                If _selectedprofile.Class_SMWI Then
                    If Now.Subtract(NowWhell).TotalMilliseconds < _clientuser.mseUserSettings(0).Common_MouseWheel_Delay Then
                        NowWhell = Now
                    End If

                    If wEvent = Core.MouseHook.MouseWheelEvents.ScrollDown Then
                        If _selectedclass.Class_Name.ToLower = "single" Then '    SINGLE CLASS IN         SINGLE CLASS IN
                            If ActiveSkiPosition = 1 Then
                                If _selectedLoadout.Loadout_GadgetOne_Active Then
                                    OldSkiPosition = ActiveSkiPosition
                                    ActiveSkiPosition = 4
                                ElseIf _selectedLoadout.Loadout_GadgetTwo_Active Then
                                    OldSkiPosition = ActiveSkiPosition
                                    ActiveSkiPosition = 5
                                End If
                            ElseIf ActiveSkiPosition = 4 Then
                                If _selectedLoadout.Loadout_GadgetTwo_Active Then
                                    OldSkiPosition = ActiveSkiPosition
                                    ActiveSkiPosition = 5
                                End If
                            ElseIf ActiveSkiPosition = 5 Then
                                OldSkiPosition = ActiveSkiPosition
                                ActiveSkiPosition = 1
                            End If
                        ElseIf _selectedclass.Class_Name.ToLower = "duo" Then '    DUO CLASS IN         DUO CLASS IN
                            If ActiveSkiPosition = 1 Then
                                OldSkiPosition = ActiveSkiPosition
                                ActiveSkiPosition = 2
                            ElseIf ActiveSkiPosition = 2 Then
                                If _selectedLoadout.Loadout_GadgetOne_Active Then
                                    OldSkiPosition = ActiveSkiPosition
                                    ActiveSkiPosition = 4
                                ElseIf _selectedLoadout.Loadout_GadgetTwo_Active Then
                                    OldSkiPosition = ActiveSkiPosition
                                    ActiveSkiPosition = 5
                                End If
                            ElseIf ActiveSkiPosition = 4 Then
                                If _selectedLoadout.Loadout_GadgetTwo_Active Then
                                    OldSkiPosition = ActiveSkiPosition
                                    ActiveSkiPosition = 5
                                End If
                            ElseIf ActiveSkiPosition = 5 Then
                                OldSkiPosition = ActiveSkiPosition
                                ActiveSkiPosition = 1
                            End If
                        ElseIf _selectedclass.Class_Name.ToLower = "mixed" Then '    MIXED CLASS IN         MIXED CLASS IN
                            If ActiveSkiPosition = 1 Then
                                OldSkiPosition = ActiveSkiPosition
                                ActiveSkiPosition = 3
                            ElseIf ActiveSkiPosition = 3 Then
                                If _selectedLoadout.Loadout_GadgetOne_Active Then
                                    OldSkiPosition = ActiveSkiPosition
                                    ActiveSkiPosition = 4
                                ElseIf _selectedLoadout.Loadout_GadgetTwo_Active Then
                                    OldSkiPosition = ActiveSkiPosition
                                    ActiveSkiPosition = 5
                                End If
                            ElseIf ActiveSkiPosition = 4 Then
                                If _selectedLoadout.Loadout_GadgetTwo_Active Then
                                    OldSkiPosition = ActiveSkiPosition
                                    ActiveSkiPosition = 5
                                End If
                            ElseIf ActiveSkiPosition = 5 Then
                                OldSkiPosition = ActiveSkiPosition
                                ActiveSkiPosition = 1
                            End If
                        ElseIf _selectedclass.Class_Name.ToLower = "multi" Then '    MULTI CLASS IN         MULTI CLASS IN
                            If ActiveSkiPosition < _selectedclass.Loadout_Count Then
                                OldSkiPosition = ActiveSkiPosition
                                ActiveSkiPosition += 1
                            Else
                                OldSkiPosition = ActiveSkiPosition
                                ActiveSkiPosition = 1
                            End If
                        End If
                        NowWhell = Now
                    ElseIf wEvent = Core.MouseHook.MouseWheelEvents.ScrollUp Then
                        If _selectedclass.Class_Name.ToLower = "single" Then '    SINGLE CLASS UP         SINGLE CLASS UP
                            If ActiveSkiPosition = _selectedclass.Loadout_Count Then
                                If _selectedLoadout.Loadout_GadgetOne_Active Then
                                    OldSkiPosition = ActiveSkiPosition
                                    ActiveSkiPosition = 3
                                Else
                                    OldSkiPosition = ActiveSkiPosition
                                    ActiveSkiPosition = 1
                                End If

                            ElseIf ActiveSkiPosition = 4 Then
                                OldSkiPosition = ActiveSkiPosition
                                ActiveSkiPosition = 1
                            ElseIf ActiveSkiPosition = 1 Then
                                If _selectedLoadout.Loadout_GadgetTwo_Active Then
                                    OldSkiPosition = ActiveSkiPosition
                                    ActiveSkiPosition = _selectedclass.Loadout_Count
                                End If
                            End If
                        ElseIf _selectedclass.Class_Name.ToLower = "duo" Then '    DUO CLASS UP         DUO CLASS UP
                            If ActiveSkiPosition = _selectedclass.Loadout_Count Then
                                If _selectedLoadout.Loadout_GadgetTwo_Active Then
                                    OldSkiPosition = ActiveSkiPosition
                                    ActiveSkiPosition = 4
                                Else
                                    OldSkiPosition = ActiveSkiPosition
                                    ActiveSkiPosition = 2
                                End If
                            ElseIf ActiveSkiPosition = 4 Then
                                OldSkiPosition = ActiveSkiPosition
                                ActiveSkiPosition = 2
                            ElseIf ActiveSkiPosition = 2 Then
                                OldSkiPosition = ActiveSkiPosition
                                ActiveSkiPosition = 1
                            ElseIf ActiveSkiPosition = 1 Then
                                If _selectedLoadout.Loadout_GadgetOne_Active Then
                                    OldSkiPosition = ActiveSkiPosition
                                    ActiveSkiPosition = _selectedclass.Loadout_Count
                                End If
                            End If
                        ElseIf _selectedclass.Class_Name.ToLower = "mixed" Then '    MIXED CLASS UP         MIXED CLASS UP
                            If ActiveSkiPosition = _selectedclass.Loadout_Count Then
                                If _selectedLoadout.Loadout_GadgetTwo_Active Then
                                    OldSkiPosition = ActiveSkiPosition
                                    ActiveSkiPosition = 4
                                Else
                                    OldSkiPosition = ActiveSkiPosition
                                    ActiveSkiPosition = 3
                                End If
                            ElseIf ActiveSkiPosition = 4 Then
                                OldSkiPosition = ActiveSkiPosition
                                ActiveSkiPosition = 3
                            ElseIf ActiveSkiPosition = 3 Then
                                OldSkiPosition = ActiveSkiPosition
                                ActiveSkiPosition = 1
                            ElseIf ActiveSkiPosition = 1 Then
                                If _selectedLoadout.Loadout_GadgetTwo_Active Then
                                    OldSkiPosition = ActiveSkiPosition
                                    ActiveSkiPosition = _selectedclass.Loadout_Count
                                End If
                            End If
                        ElseIf _selectedclass.Class_Name.ToLower = "multi" Then '    MULTI CLASS UP         MULTI CLASS UP
                            If ActiveSkiPosition > 1 Then
                                OldSkiPosition = ActiveSkiPosition
                                ActiveSkiPosition -= 1
                                NowWhell = Now
                            Else
                                NowWhell = Now
                            End If
                        End If
                        NowWhell = Now
                    End If
                    CheckActivePosition()
                End If
            End If
        Catch ex As Exception

        End Try
    End Sub

    Private Sub _localMouseHook_MouseMove(ptLocat As Core.MouseHook.POINT) Handles _localMouseHook.MouseMove
        Try


        Catch ex As Exception

        End Try
    End Sub

    Private Sub DisableMacroKey()
        Try
            autoReloadThread.Interrupt()
            kickbackThread.Interrupt()
            BunnyHopThread.Interrupt()
            turnThread.Interrupt()

            ApplyColor(_selectedprofile.Class_Color)
            lbl_macro_status.Text = "disabled"
            lbl_macro_status.GlowColor = Color.DarkRed
            Active = False
            If clientUser.mseUserSettings(0).Sound_Macro Then Mse_LocalDB.AudioProvider.Sound.PlayResource("LiveShutdownLOW", False)
            _oldLoadout = _selectedLoadout
            DisableLoadoutKey()
        Catch ex As Exception

        End Try
    End Sub


    Private Sub EnableMacroKey()
        Try
            autoReloadThread.Interrupt()
            kickbackThread.Interrupt()
            BunnyHopThread.Interrupt()
            turnThread.Interrupt()

            Keyboard._originEvents = Keyboard.OriginEvents.device
            Mouse._originEvents = Mouse.OriginEvents.device

            ApplyColor(_selectedLoadout.Loadout_Primary_Color)
            lbl_macro_status.Text = "enabled"
            lbl_macro_status.GlowColor = Color.RoyalBlue
            Active = True
            EnableLoadoutKey()
            While tRazer.IsAlive Or tLogitech.IsAlive '--CHROMA THREAD  '--CHROMA THREAD 
            End While
            InitSkiPosition()
            If clientUser.mseUserSettings(0).Sound_Macro Then Mse_LocalDB.AudioProvider.Sound.PlayResource("LiveStartLOW", False)

            DisplayPrimaryWeapon()
            If _msePUBGUserOptions.Macro_GetPrimary Then
                Keyboard.KeyPress(CType(_msePUBGKeyBinding.Primary_Key, Keys), 100, Keyboard.OriginEvents.device)
            ElseIf _msePUBGUserOptions.Macro_GetSecondary Then
                Keyboard.KeyPress(CType(_msePUBGKeyBinding.Secondary_Key, Keys), 100, Keyboard.OriginEvents.device)
            End If

            If _local_mse_Keyboard.Visible = True Then
                _local_mse_Keyboard._selectedLoadout = _selectedLoadout
                _local_mse_Keyboard.SetLoadoutKey(CType(_selectedLoadout.Loadout_Key, Keys))
            End If
        Catch ex As Exception

        End Try
    End Sub

    Private Sub InitSkiPosition()
        Try

            ActiveSkiPosition = 1
            ski_1_led.GlowColor = commonColor
            ski_2_led.GlowColor = invertedColor
            ski_3_led.GlowColor = invertedColor
            ski_4_led.GlowColor = invertedColor
            ski_5_led.GlowColor = invertedColor
            ski_6_led.GlowColor = invertedColor
            ski_1_led.Font = New Font(ski_1_led.Font.Name, 14)
            ski_2_led.Font = New Font(ski_1_led.Font.Name, 12)
            ski_3_led.Font = New Font(ski_1_led.Font.Name, 12)
            ski_4_led.Font = New Font(ski_1_led.Font.Name, 12)
            ski_5_led.Font = New Font(ski_1_led.Font.Name, 12)
            ski_6_led.Font = New Font(ski_1_led.Font.Name, 12)
            While tRazer.IsAlive Or tLogitech.IsAlive '--CHROMA THREAD  '--CHROMA THREAD 
            End While
            CheckLedSkiPosition()
        Catch ex As Exception

        End Try
    End Sub

    Private Sub _selectedController_StateChanged(sender As Object, e As Mse.Net.XInputWrapper.XboxControllerStateChangedEventArgs) Handles _selectedController.StateChanged
        Try
            If _selectedController.IsXPressed Then
                Keyboard.KeyDown(CType(_msePUBGKeyBinding.Reload_Key, Keys), Keyboard.OriginEvents.device)
            Else
                Keyboard.KeyUp(CType(_msePUBGKeyBinding.Reload_Key, Keys), Keyboard.OriginEvents.device)
            End If
            If _selectedController.IsYPressed Then
            Else
            End If

            If _selectedController.RightTrigger > 0 Then
                If Mouse.IsLeftHanded Then
                    Mouse.ButtonDown(Mouse.MouseKeys.Right, Mouse.OriginEvents.device)
                Else
                    Mouse.ButtonDown(Mouse.MouseKeys.Left, Mouse.OriginEvents.device)
                End If
            Else
                If Mouse.IsLeftHanded Then
                    Mouse.ButtonUp(Mouse.MouseKeys.Right, Mouse.OriginEvents.device)
                Else
                    Mouse.ButtonUp(Mouse.MouseKeys.Left, Mouse.OriginEvents.device)
                End If
            End If
            If _selectedController.LeftTrigger > 0 Then
                If Not Mouse.IsLeftHanded Then
                    Mouse.ButtonDown(Mouse.MouseKeys.Right, Mouse.OriginEvents.device)
                Else
                    Mouse.ButtonDown(Mouse.MouseKeys.Left, Mouse.OriginEvents.device)
                End If
            Else
                If Not Mouse.IsLeftHanded Then
                    Mouse.ButtonUp(Mouse.MouseKeys.Right, Mouse.OriginEvents.device)
                Else
                    Mouse.ButtonUp(Mouse.MouseKeys.Left, Mouse.OriginEvents.device)
                End If
            End If

            If _selectedController.IsDPadLeftPressed = True Then
                Keyboard.KeyDown(CType(_msePUBGKeyBinding.Knife_Key, Keys), Keyboard.OriginEvents.device)
            Else
                Keyboard.KeyUp(CType(_msePUBGKeyBinding.Knife_Key, Keys), Keyboard.OriginEvents.device)
            End If

            If _selectedController.IsDPadRightPressed = True Then
                Keyboard.KeyDown(CType(_msePUBGKeyBinding.Grenade_Key, Keys), Keyboard.OriginEvents.device)
            Else
                Keyboard.KeyUp(CType(_msePUBGKeyBinding.Grenade_Key, Keys), Keyboard.OriginEvents.device)
            End If

            If _selectedController.IsRightShoulderPressed Then
                'BUNNY HOP
                Keyboard.KeyDown(CType(_msePUBGBunnyHop.BunnyHop_Key, Keys), Keyboard.OriginEvents.device)
            Else
                Keyboard.KeyUp(CType(_msePUBGBunnyHop.BunnyHop_Key, Keys), Keyboard.OriginEvents.device)
            End If
        Catch ex As Exception

        End Try
    End Sub

    Private Sub _local_mse_Keyboard_FormClosed(sender As Object, e As FormClosedEventArgs) Handles _local_mse_Keyboard.FormClosed
        Try

        Catch ex As Exception

        End Try
    End Sub


    Private Sub Form_MouseDown(sender As Object, e As MouseEventArgs) Handles Me.MouseDown
        Try

            drag = True
            mousex = Windows.Forms.Control.MousePosition.X - Me.Left
            mousey = Windows.Forms.Control.MousePosition.Y - Me.Top
            If KeybIN = True Then
                If _local_mse_Keyboard.Visible Then
                    _local_mse_Keyboard.Close()
                Else
                    If clientUser.mseUserSettings(0).Sound_Macro Then Mse_LocalDB.AudioProvider.Sound.PlayResource("LiveStartLOW", False)
                    _local_mse_Keyboard = New mse_Keyboard_Live_PUBG
                    With _local_mse_Keyboard
                        ._mse_BottomLeft_Corner = _mse_skin_main_LBCorner
                        ._mse_BottomRight_Corner = _mse_skin_main_RBCorner
                        ._mse_TopLeft_Corner = _mse_skin_main_LTCorner
                        ._mse_TopRight_Corner = _mse_skin_main_RTCorner
                        ._mse_BottomLeft_CornerShadow = _mse_skin_main_LBSCorner
                        ._mse_BottomRight_CornerShadow = _mse_skin_main_RBSCorner
                        ._mse_TopLeft_CornerShadow = _mse_skin_main_LTSCorner
                        ._mse_TopRight_CornerShadow = _mse_skin_main_RTSCorner
                        ._selectedLoadout = _selectedLoadout
                        ._msePUBGClasses = _msePUBGClasses
                        ._msePUBGKeyBinding = _msePUBGKeyBinding
                        ._msePUBGProfiles = _msePUBGProfiles
                        ._msePUBGBunnyHop = _msePUBGBunnyHop
                        ._msePUBGTurnMacro = _msePUBGTurnMacro
                        ._msePUBGUserOptions = _msePUBGUserOptions
                        ._selectedKey = CType(_selectedLoadout.Loadout_Key, System.Windows.Forms.Keys)
                        ._loadoutmacros = _loadoutmacros
                        .Mse_control_Keyboard1._clientUser = clientUser
                        .Owner = Me
                        .InitClientValues()
                    End With
                    If Me.Location.Y > _local_mse_Keyboard.Height Then
                        _local_mse_Keyboard.Location = New Point(CInt(Me.Left + ((Me.Width - _local_mse_Keyboard.Width) / 2)), (Me.Top - _local_mse_Keyboard.Height))
                    ElseIf Me.Left > _local_mse_Keyboard.Width Then
                        _local_mse_Keyboard.Location = New Point((Me.Left - _local_mse_Keyboard.Width), CInt(Me.Top + ((Me.Height - _local_mse_Keyboard.Height) / 2)))
                    Else
                        _local_mse_Keyboard.Location = New Point(Me.Left + Me.Width, CInt(Me.Top + ((Me.Height - _local_mse_Keyboard.Height) / 2)))
                    End If
                    _local_mse_Keyboard.StartPosition = FormStartPosition.Manual
                    _local_mse_Keyboard.Show()

                End If
            End If
        Catch ex As Exception

        End Try
    End Sub


    Private Sub Form_MouseMove(sender As Object, e As MouseEventArgs) Handles Me.MouseMove
        Try
            If drag = True Then
                Me.Top = Windows.Forms.Control.MousePosition.Y - mousey
                Me.Left = Windows.Forms.Control.MousePosition.X - mousex
            End If
            If rect_keyb.Contains(e.Location) And KeybIN = False Then
                KeybIN = True
                Me.Cursor = Cursors.Hand
                If clientUser.mseUserSettings(0).Sound_Macro Then Mse_LocalDB.AudioProvider.Sound.PlayResource("hover", False)
            ElseIf rect_keyb.Contains(e.Location) = False Then
                KeybIN = False
                Me.Cursor = Cursors.Default
            End If

        Catch ex As Exception

        End Try
    End Sub

    Private Sub Form_MouseUp(sender As Object, e As MouseEventArgs) Handles Me.MouseUp
        Try

            drag = False

        Catch ex As Exception

        End Try
    End Sub

    Protected Overrides ReadOnly Property CreateParams() As CreateParams
        Get
            Dim cp As CreateParams = MyBase.CreateParams
            cp.ClassStyle = cp.ClassStyle Or CS_DROPSHADOW
            cp.ExStyle = cp.ExStyle Or &H2000000
            Return cp
        End Get
    End Property


    Public Property clientUser As MseService.mseUserDto Implements mse_interface_common_form.clientUser
        Get
            Return _clientuser
        End Get
        Set(ByVal value As MseService.mseUserDto)
            _clientuser = value
        End Set
    End Property

    Public Property mseGame As MseService.mseGameDto Implements mse_interface_common_form.mseGame
        Get
            Return _msegame
        End Get
        Set(ByVal value As MseService.mseGameDto)
            _msegame = value
        End Set
    End Property


    Public Property mse_skin_type As Mse_LocalDB.mse_Type_Skin Implements mse_interface_common_form.mse_skin_type
        Get
            Return _mse_skin_type
        End Get
        Set(ByVal value As Mse_LocalDB.mse_Type_Skin)
            _mse_skin_type = value
        End Set
    End Property

    Public Property mse_skin_subscription As Mse_LocalDB.mse_Skin_Subscription Implements mse_interface_common_form.mse_skin_subscription
        Get
            Return _mse_skin_subscription
        End Get
        Set(ByVal value As Mse_LocalDB.mse_Skin_Subscription)
            _mse_skin_subscription = value
        End Set
    End Property

    Public Property mse_skin_Custom As Point Implements mse_interface_common_form.mse_skin_Custom
        Get
            Return _mse_skin_Custom
        End Get
        Set(ByVal value As Point)
            _mse_skin_Custom = value
        End Set
    End Property

    Public Property mse_light_color As Integer Implements mse_interface_common_form.mse_light_color
        Get
            Return _mse_light_color
        End Get
        Set(ByVal value As Integer)
            _mse_light_color = value
        End Set
    End Property

    Public Property mse_light_intensity As Integer Implements mse_interface_common_form.mse_light_intensity
        Get
            Return _mse_light_intensity
        End Get
        Set(ByVal value As Integer)
            _mse_light_intensity = value
        End Set
    End Property

    Private ReadOnly Property iniSettings_FileName As String Implements mse_interface_common_form._mse_iniSettings_FileName
        Get
            Return _mse_iniSettings_FileName
        End Get
    End Property

End Class
