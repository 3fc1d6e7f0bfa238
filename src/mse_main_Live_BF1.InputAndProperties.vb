Imports Mse.Net.XInputWrapper
Imports Mse_LocalDB

Partial Public Class mse_main_Live_BF1
    Inherits System.Windows.Forms.Form
    Implements mse_interface_common_form

    Dim _timingBullet As Integer

    Dim isLeftMousePressed As Boolean
    Dim isRightMousePressed As Boolean

    Dim autoSpotThread As Threading.Thread
    Dim reviveThread As Threading.Thread
    Dim turnThread As Threading.Thread
    Dim autoReloadThread As Threading.Thread
    Dim kickbackThread As Threading.Thread
    Dim tMouseUpEscape As Threading.Thread

    Dim _EffectOn As Boolean

    Dim NowWhell As DateTime

    Public _mseBF1Classes As MseService.ArrayOfMseBF1ClassDto

    Friend WithEvents CurrentMain As UserControl

    Public _mse_TopRight_Corner As Image
    Public _mse_TopLeft_Corner As Image
    Public _mse_BottomRight_Corner As Image
    Public _mse_BottomLeft_Corner As Image
    Public _mse_skin_main_LTCorner As Image
    Public _mse_skin_main_LBCorner As Image
    Public _mse_skin_main_RTCorner As Image
    Public _mse_skin_main_RBCorner As Image
    Public _mse_skin_main_LTSCorner As Image
    Public _mse_skin_main_LBSCorner As Image
    Public _mse_skin_main_RTSCorner As Image
    Public _mse_skin_main_RBSCorner As Image

    Dim rect_keyb As Rectangle

    Friend WithEvents _selectedController As XboxController

    Dim drag As Boolean
    Dim mousex As Integer
    Dim mousey As Integer
    Dim KeybIN As Boolean

    Friend WithEvents _local_mse_Keyboard As mse_Keyboard_Live_BF1

    Dim commonColor As Color
    Dim invertedColor As Color

    Private Sub SetColorsEffect()
        Try



            If _mseBF1UserOptions.LighEffect_ShootTheThrill_Enabled = False Then Exit Sub
            Dim oMSE_Skin As New mse_SkinProvider
            Dim commonColor As Color

            If _EffectOn Then
                If ActiveSkiPosition = 1 Then
                    commonColor = oMSE_Skin.ColorFromHSV(_selectedLoadout.Loadout_Primary_Color + 180, 1, 1)
                ElseIf ActiveSkiPosition = 2 Then
                    commonColor = oMSE_Skin.ColorFromHSV(_selectedLoadout.Loadout_Secondary_Color + 180, 1, 1)
                Else

                End If

            Else
                If ActiveSkiPosition = 1 Then
                    commonColor = System.Drawing.Color.Black
                ElseIf ActiveSkiPosition = 2 Then
                    commonColor = System.Drawing.Color.Black
                Else

                End If

            End If
            _EffectOn = Not _EffectOn
            Dim c As UInt32

            If _modeKeyboard = ModeDevice.Razer Then
                If Corale.Colore.Core.Chroma.Instance.Initialized Then

                    c = (commonColor.R * 65536) + (commonColor.G * 256) + commonColor.B

                    If _mseBF1UserOptions.LightEffect_OneStart_Type = 3 Or _mseBF1UserOptions.LightEffect_OneStart_Type = 1 Then
                        Dim staticEffectReds As New Corale.Colore.Razer.Keyboard.Effects.Static(Corale.Colore.Core.Color.FromRgb(c))
                        Corale.Colore.Core.Keyboard.Instance.SetStatic(staticEffectReds)
                    Else
                        Dim tmp_core_razer As New mse_core_razer
                        Dim tmp_mse_key As Corale.Colore.Razer.Keyboard.Key = tmp_core_razer.getRazerKey(_selectedLoadout.Loadout_Key)
                        Corale.Colore.Core.Keyboard.Instance.SetKey(tmp_mse_key, Corale.Colore.Core.Color.FromRgb(c), False)
                    End If


                End If
            ElseIf _modeKeyboard = ModeDevice.Logitech Then
                If (_mseBF1UserOptions.LightEffect_OneStart_Type = 2 Or _mseBF1UserOptions.LightEffect_OneStart_Type = 0) And _findkeyb.Logitech_DeviceType = 4 Then
                    Dim tmphelp As New mse_core_helper
                    Dim tmp_mse_key As keyboardNames = tmphelp.getLogitechKey(_selectedLoadout.Loadout_Key)
                    mse_core_Logitech.LogiLedSetTargetDevice(7)
                    mse_core_Logitech.LogiLedSetLightingForKeyWithKeyName(tmp_mse_key, commonColor.R * 100 \ 255, commonColor.G * 100 \ 255,
                                                                          commonColor.B * 100 \ 255)
                Else
                    mse_core_Logitech.LogiLedSetTargetDevice(7)
                    mse_core_Logitech.LogiLedSetLighting(commonColor.R * 100 \ 255, commonColor.G * 100 \ 255, commonColor.B * 100 \ 255)
                End If
            End If

            If _modeMouse = ModeDevice.Razer Then
                If Corale.Colore.Core.Chroma.Instance.Initialized Then

                    c = (commonColor.R * 65536) + (commonColor.G * 256) + commonColor.B
                    Dim staticEffectMouse As New Corale.Colore.Razer.Mouse.Effects.Static(Corale.Colore.Razer.Mouse.Led.All,
                                                                                          Corale.Colore.Core.Color.FromRgb(c))
                    Corale.Colore.Core.Mouse.Instance.SetStatic(staticEffectMouse)

                End If
            ElseIf _modeMouse = ModeDevice.Logitech Then
                If Not _modeKeyboard = ModeDevice.Logitech Then
                    mse_core_Logitech.LogiLedSetTargetDevice(3)
                    mse_core_Logitech.LogiLedSetLighting(commonColor.R * 100 \ 255, commonColor.G * 100 \ 255, commonColor.B * 100 \ 255)
                End If
            End If

            If _modePad = ModeDevice.Razer Then
                c = (commonColor.R * 65536) + (commonColor.G * 256) + commonColor.B

                Dim staticEffectPad As New Corale.Colore.Razer.Mousepad.Effects.Static(Corale.Colore.Core.Color.FromRgb(c))
                Corale.Colore.Core.Mousepad.Instance.SetStatic(staticEffectPad)
            End If
            oMSE_Skin.Dispose()
            oMSE_Skin = Nothing

        Catch ex As Exception

        End Try
    End Sub
    Private Sub SetColorsEffect2()
        Try

            If _mseBF1UserOptions.LighEffect_ShootTheThrill_Enabled = False Then Exit Sub
            If _modeKeyboard = ModeDevice.Razer Then

                If Corale.Colore.Core.Chroma.Instance.Initialized Then
                    Dim oMSE_Skin As New mse_SkinProvider
                    Dim commonColor As Color

                    If ActiveSkiPosition = 1 Then
                        commonColor = System.Drawing.Color.Black
                    ElseIf ActiveSkiPosition = 2 Then
                        commonColor = System.Drawing.Color.Black
                    Else

                    End If
                    Dim c As UInt32 = (commonColor.R * 65536) + (commonColor.G * 256) + commonColor.B
                    Dim staticEffectReds As New Corale.Colore.Razer.Keyboard.Effects.Static(Corale.Colore.Core.Color.FromRgb(c))
                    Corale.Colore.Core.Keyboard.Instance.SetStatic(staticEffectReds)


                    oMSE_Skin.Dispose()
                    oMSE_Skin = Nothing

                End If

            ElseIf _modeKeyboard = ModeDevice.Logitech Then
                Dim oMSE_Skin As New mse_SkinProvider
                Dim commonColor As Color

                If ActiveSkiPosition = 1 And _selectedLoadout.Loadout_Primary_Color_ON Then
                    commonColor = System.Drawing.Color.Black
                ElseIf ActiveSkiPosition = 2 And _selectedLoadout.Loadout_Secondary_Color_ON Then
                    commonColor = System.Drawing.Color.Black
                Else

                End If

                mse_core_Logitech.LogiLedSetTargetDevice(7)
                mse_core_Logitech.LogiLedSetLighting(commonColor.R * 100 \ 255, commonColor.G * 100 \ 255, commonColor.B * 100 \ 255)
                Threading.Thread.Sleep(_timingBullet)

                oMSE_Skin.Dispose()
                oMSE_Skin = Nothing
            End If

            If _modeMouse = ModeDevice.Razer Then

                If Corale.Colore.Core.Chroma.Instance.Initialized Then
                    Dim oMSE_Skin As New mse_SkinProvider
                    Dim commonColor As Color

                    commonColor = System.Drawing.Color.Black


                    Dim c As UInt32 = (commonColor.R * 65536) + (commonColor.G * 256) + commonColor.B
                    Dim staticEffectMouse As New Corale.Colore.Razer.Mouse.Effects.Static(Corale.Colore.Razer.Mouse.Led.All,
                                                                                          Corale.Colore.Core.Color.FromRgb(c))
                    Corale.Colore.Core.Mouse.Instance.SetStatic(staticEffectMouse)


                    oMSE_Skin.Dispose()
                    oMSE_Skin = Nothing

                End If
            ElseIf _modeMouse = ModeDevice.Logitech Then
                If Not _modeKeyboard = ModeDevice.Logitech Then
                    Dim oMSE_Skin As New mse_SkinProvider
                    Dim commonColor As Color
                    If ActiveSkiPosition = 1 Then
                        commonColor = System.Drawing.Color.Black
                    ElseIf ActiveSkiPosition = 2 Then
                        commonColor = System.Drawing.Color.Black
                    Else

                    End If

                    mse_core_Logitech.LogiLedSetTargetDevice(7)
                    mse_core_Logitech.LogiLedSetLighting(commonColor.R * 100 \ 255, commonColor.G * 100 \ 255, commonColor.B * 100 \ 255)
                    oMSE_Skin.Dispose()
                    oMSE_Skin = Nothing
                End If
            End If

            If _modePad = ModeDevice.Razer Then
                Dim oMSE_Skin As New mse_SkinProvider
                Dim commonColor As Color

                commonColor = System.Drawing.Color.Black
                Dim c As UInt32 = (commonColor.R * 65536) + (commonColor.G * 256) + commonColor.B

                Dim staticEffectPad As New Corale.Colore.Razer.Mousepad.Effects.Static(Corale.Colore.Core.Color.FromRgb(c))
                Corale.Colore.Core.Mousepad.Instance.SetStatic(staticEffectPad)

                oMSE_Skin.Dispose()
                oMSE_Skin = Nothing
            End If

        Catch ex As Exception

        End Try
    End Sub

    Private Sub _localMouseHook_WheelEvent(ByVal wEvent As Core.MouseHook.MouseWheelEvents) Handles _localMouseHook.WheelEvent
        Try
            If Active Then
                If reviveThread.IsAlive Then
                    reviveThread.Interrupt()
                    If isLeftMousePressed = True Or isRightMousePressed = True Then

                        If Not tMouseUpEscape.IsAlive Then
                            tMouseUpEscape = New Threading.Thread(AddressOf MousethreadEscapeUP)

                            tMouseUpEscape.Start()
                        End If
                    End If
                End If

                If autoReloadThread.IsAlive Then
                    autoReloadThread.Interrupt()
                End If

                If _selectedprofile.Class_SMWI Then
                    If Now.Subtract(NowWhell).TotalMilliseconds < _clientuser.mseUserSettings(0).Common_MouseWheel_Delay Then
                        NowWhell = Now
                    End If
                    If wEvent = Core.MouseHook.MouseWheelEvents.ScrollDown Then
                        If ActiveSkiPosition = 1 Then
                            OldSkiPosition = ActiveSkiPosition
                            ActiveSkiPosition = 2

                            NowWhell = Now
                        ElseIf ActiveSkiPosition > 1 Then
                            OldSkiPosition = ActiveSkiPosition
                            ActiveSkiPosition = 1

                            NowWhell = Now
                        End If
                    ElseIf wEvent = Core.MouseHook.MouseWheelEvents.ScrollUp Then
                        If ActiveSkiPosition = 1 Then
                            OldSkiPosition = ActiveSkiPosition
                            ActiveSkiPosition = 2

                            NowWhell = Now
                        ElseIf ActiveSkiPosition = 2 Then
                            OldSkiPosition = ActiveSkiPosition
                            ActiveSkiPosition = 1

                            NowWhell = Now
                        ElseIf ActiveSkiPosition > 2 Then
                            OldSkiPosition = ActiveSkiPosition
                            ActiveSkiPosition = 2

                            NowWhell = Now
                        End If
                    End If
                    CheckActivePosition()


                End If
            End If




        Catch ex As Exception


        End Try

    End Sub

    Private Sub _localMouseHook_MouseMove(ByVal ptLocat As Core.MouseHook.POINT) Handles _localMouseHook.MouseMove

        Try

        Catch ex As Exception

        End Try

    End Sub
    Private Sub DisableMacroKey()
        Try
            autoReloadThread.Interrupt()
            kickbackThread.Interrupt()
            reviveThread.Interrupt()
            turnThread.Interrupt()
            autoSpotThread.Interrupt()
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
            reviveThread.Interrupt()
            turnThread.Interrupt()
            autoSpotThread.Interrupt()
            Core.Keyboard._originEvents = Core.Keyboard.OriginEvents.device
            Core.Mouse._originEvents = Core.Mouse.OriginEvents.device

            ApplyColor(_selectedLoadout.Loadout_Primary_Color)


            lbl_macro_status.Text = "enabled"
            lbl_macro_status.GlowColor = Color.RoyalBlue
            Active = True
            EnableLoadoutKey()

            While tRazer.IsAlive Or tLogitech.IsAlive

            End While
            InitSkiPosition()
            If clientUser.mseUserSettings(0).Sound_Macro Then Mse_LocalDB.AudioProvider.Sound.PlayResource("LiveStartLOW", False)
            DisplayPrimaryWeapon()
            If _mseBF1UserOptions.Macro_GetPrimary Then
                Core.Keyboard.KeyPress(CType(_mseBF1KeyBinding.Primary_Key, Keys), 100, Core.Keyboard.OriginEvents.device)
            ElseIf _mseBF1UserOptions.Macro_GetSecondary Then
                Core.Keyboard.KeyPress(CType(_mseBF1KeyBinding.Secondary_Key, Keys), 100, Core.Keyboard.OriginEvents.device)
            End If

            If _local_mse_Keyboard.Visible Then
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

            ski_1_led.Font = New Font(ski_1_led.Font.Name, 14, FontStyle.Regular)
            ski_2_led.Font = New Font(ski_1_led.Font.Name, 12, FontStyle.Regular)
            ski_3_led.Font = New Font(ski_1_led.Font.Name, 12, FontStyle.Regular)
            ski_4_led.Font = New Font(ski_1_led.Font.Name, 12, FontStyle.Regular)
            ski_5_led.Font = New Font(ski_1_led.Font.Name, 12, FontStyle.Regular)
            ski_6_led.Font = New Font(ski_1_led.Font.Name, 12, FontStyle.Regular)


            While tRazer.IsAlive Or tLogitech.IsAlive

            End While
            CheckLedSkiPosition()
        Catch ex As Exception

        End Try
    End Sub
    Private Sub _selectedController_StateChanged(ByVal sender As Object, ByVal e As XboxControllerStateChangedEventArgs) Handles _selectedController.StateChanged
        Try
            If _selectedController.IsXPressed Then

                Core.Keyboard.KeyDown(CType(_mseBF1KeyBinding.Reload_Key, Keys), Core.Keyboard.OriginEvents.device)
            Else

                Core.Keyboard.KeyUp(CType(_mseBF1KeyBinding.Reload_Key, Keys), Core.Keyboard.OriginEvents.device)
            End If


            ''************************ CHECK IF IS YPRESSED
            If _selectedController.IsYPressed Then

                ''************************ CHECK IF ACTIVESKI IS 1 
                If _selectedprofile.Class_SKI Then
                    If ActiveSkiPosition = 1 Then
                        Core.Keyboard.KeyDown(CType(_mseBF1KeyBinding.Secondary_Key, Keys), Core.Keyboard.OriginEvents.device)
                    ElseIf ActiveSkiPosition = 2 Then
                        Core.Keyboard.KeyDown(CType(_mseBF1KeyBinding.Primary_Key, Keys), Core.Keyboard.OriginEvents.device)
                    End If
                End If

            Else
                ''************************ CHECK IF ACTIVESKI IS 1 
                If ActiveSkiPosition = 1 Then
                    Core.Keyboard.KeyUp(CType(_mseBF1KeyBinding.Secondary_Key, Keys), Core.Keyboard.OriginEvents.device)
                ElseIf ActiveSkiPosition = 2 Then
                    Core.Keyboard.KeyUp(CType(_mseBF1KeyBinding.Primary_Key, Keys), Core.Keyboard.OriginEvents.device)
                End If
            End If

            ''********************** RIGHTTRIGGER
            If _selectedController.RightTrigger > 0 Then
                If Core.Mouse.IsLeftHanded Then
                    Core.Mouse.ButtonDown(Core.Mouse.MouseKeys.Right, Core.Mouse.OriginEvents.device)
                Else
                    Core.Mouse.ButtonDown(Core.Mouse.MouseKeys.Left, Core.Mouse.OriginEvents.device)
                End If
            Else
                If Core.Mouse.IsLeftHanded Then
                    Core.Mouse.ButtonUp(Core.Mouse.MouseKeys.Right, Core.Mouse.OriginEvents.device)
                Else
                    Core.Mouse.ButtonUp(Core.Mouse.MouseKeys.Left, Core.Mouse.OriginEvents.device)
                End If
            End If

            ''********************** LEFTTRIGGER   
            If _selectedController.LeftTrigger > 0 Then
                If Not Core.Mouse.IsLeftHanded Then
                    Core.Mouse.ButtonDown(Core.Mouse.MouseKeys.Right, Core.Mouse.OriginEvents.device)
                Else
                    Core.Mouse.ButtonDown(Core.Mouse.MouseKeys.Left, Core.Mouse.OriginEvents.device)
                End If
            Else
                If Not Core.Mouse.IsLeftHanded Then
                    Core.Mouse.ButtonUp(Core.Mouse.MouseKeys.Right, Core.Mouse.OriginEvents.device)
                Else
                    Core.Mouse.ButtonUp(Core.Mouse.MouseKeys.Left, Core.Mouse.OriginEvents.device)
                End If
            End If
            ''********************* DPADLEFT

            If _selectedController.IsDPadLeftPressed Then
                Core.Keyboard.KeyDown(CType(_mseBF1KeyBinding.GadgetOne_Key, Keys), Core.Keyboard.OriginEvents.device)
            Else
                Core.Keyboard.KeyUp(CType(_mseBF1KeyBinding.GadgetOne_Key, Keys), Core.Keyboard.OriginEvents.device)
            End If

            ''********************* DPADRIGHT
            If _selectedController.IsDPadRightPressed Then
                Core.Keyboard.KeyDown(CType(_mseBF1KeyBinding.GadgetTwo_Key, Keys), Core.Keyboard.OriginEvents.device)
            Else
                Core.Keyboard.KeyUp(CType(_mseBF1KeyBinding.GadgetTwo_Key, Keys), Core.Keyboard.OriginEvents.device)
            End If

            ''************************ CHECK IF IS RightShoulder
            If _selectedController.IsRightShoulderPressed Then
                Core.Keyboard.KeyDown(CType(_mseBF1AutoSpotMacro.AutoSpot_Key, Keys), Core.Keyboard.OriginEvents.device)
            Else
                Core.Keyboard.KeyUp(CType(_mseBF1AutoSpotMacro.AutoSpot_Key, Keys), Core.Keyboard.OriginEvents.device)

            End If

        Catch ex As Exception


        End Try
    End Sub


#Enable Warning BC42105 ' Function doesn't return a value on all code paths
#Enable Warning BC42105 ' Function doesn't return a value on all code paths
#Enable Warning BC42105 ' Function doesn't return a value on all code paths
#Enable Warning BC42105 ' Function doesn't return a value on all code paths

#Enable Warning BC42105 ' Function doesn't return a value on all code paths
#Enable Warning BC42105 ' Function doesn't return a value on all code paths

    Private Sub Form_MouseDown(sender As Object, e As MouseEventArgs) Handles Me.MouseDown
        Try


            drag = True
            mousex = MousePosition.X - Me.Left
            mousey = MousePosition.Y - Me.Top
            If KeybIN Then
                If _local_mse_Keyboard.Visible Then
                    _local_mse_Keyboard.Close()
                Else
                    If clientUser.mseUserSettings(0).Sound_Macro Then Mse_LocalDB.AudioProvider.Sound.PlayResource("LiveStartLOW", False)
                    _local_mse_Keyboard = New mse_Keyboard_Live_BF1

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
                        ._mseBF1AutoSpotMacro = _mseBF1AutoSpotMacro
                        ._mseBF1Classes = _mseBF1Classes
                        ._mseBF1KeyBinding = _mseBF1KeyBinding
                        ._mseBF1Profiles = _mseBF1Profiles
                        ._mseBF1ReviveMacro = _mseBF1ReviveMacro
                        ._mseBF1TurnMacro = _mseBF1TurnMacro
                        ._mseBF1UserOptions = _mseBF1UserOptions
                        ._selectedKey = CType(_selectedLoadout.Loadout_Key, Keys)
                        ._loadoutmacros = _loadoutmacros

                        .Mse_control_Keyboard1._clientUser = clientUser

                        .Owner = Me

                        .InitClientValues()


                    End With
                    If Location.Y > _local_mse_Keyboard.Height Then
                        _local_mse_Keyboard.Location = New Point(Left + ((Width - _local_mse_Keyboard.Width) / 2), Top - _local_mse_Keyboard.Height)
                    ElseIf Left > _local_mse_Keyboard.Width Then
                        _local_mse_Keyboard.Location = New Point(Left - _local_mse_Keyboard.Width, Top + ((Height - _local_mse_Keyboard.Height) / 2))

                    Else

                        _local_mse_Keyboard.Location = New Point(Left + Width, Top + ((Height - _local_mse_Keyboard.Height) / 2))

                    End If
                    _local_mse_Keyboard.Show()


                End If

            End If

        Catch ex As Exception


        End Try

    End Sub

    Private Sub Form_MouseMove(sender As Object, e As MouseEventArgs) Handles Me.MouseMove
        Try
            If drag Then
                Me.Top = MousePosition.Y - mousey
                Me.Left = MousePosition.X - mousex

            End If


            If rect_keyb.Contains(e.Location) And KeybIN = False Then
                KeybIN = True
                Me.Cursor = Cursors.Hand
                If clientUser.mseUserSettings(0).Sound_Macro Then Mse_LocalDB.AudioProvider.Sound.PlayResource("hover", False)

            ElseIf rect_keyb.Contains(e.Location) = False Then

                KeybIN = False

                Me.Cursor = Cursors.Default
            Else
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
    Const CS_DROPSHADOW As Int32 = &H20000
    Protected Overrides ReadOnly Property CreateParams() As CreateParams
        Get
            Dim cp As CreateParams = MyBase.CreateParams
            cp.ClassStyle = cp.ClassStyle Or CS_DROPSHADOW
            cp.ExStyle = cp.ExStyle Or &H2000000
            Return cp
        End Get
    End Property


#Region "SCREENSAVER"


#End Region


    Private _clientuser As MseService.mseUserDto
    Public Property clientUser() As MseService.mseUserDto Implements mse_interface_common_form.clientUser
        Get
            Return _clientuser
        End Get
        Set(value As MseService.mseUserDto)
            _clientuser = value
        End Set
    End Property


    Private _msegame As MseService.mseGameDto
    Public Property mseGame() As MseService.mseGameDto Implements mse_interface_common_form.mseGame
        Get
            Return _msegame
        End Get
        Set(value As MseService.mseGameDto)
            _msegame = value
        End Set
    End Property


    Private _mse_skin_type As mse_Type_Skin
    Public Property mse_skin_type() As mse_Type_Skin Implements mse_interface_common_form.mse_skin_type
        Get
            Return _mse_skin_type
        End Get
        Set(value As mse_Type_Skin)
            _mse_skin_type = value
        End Set
    End Property


    Private _mse_skin_subscription As mse_Skin_Subscription
    Public Property mse_skin_subscription() As mse_Skin_Subscription Implements mse_interface_common_form.mse_skin_subscription
        Get
            Return _mse_skin_subscription
        End Get
        Set(value As mse_Skin_Subscription)
            _mse_skin_subscription = value
        End Set
    End Property


    Private _mse_skin_Custom As Point
    Public Property mse_skin_Custom() As Point Implements mse_interface_common_form.mse_skin_Custom
        Get
            Return _mse_skin_Custom
        End Get
        Set(value As Point)
            _mse_skin_Custom = value
        End Set
    End Property


    Private _mse_light_color As Integer
    Public Property mse_light_color() As Integer Implements mse_interface_common_form.mse_light_color
        Get
            Return _mse_light_color
        End Get
        Set(value As Integer)
            _mse_light_color = value
        End Set
    End Property


    Private _mse_light_intensity As Integer
    Public Property mse_light_intensity() As Integer Implements mse_interface_common_form.mse_light_intensity
        Get
            Return _mse_light_intensity
        End Get
        Set(value As Integer)
            _mse_light_intensity = value
        End Set
    End Property


    Private ReadOnly Property iniSettings_FileName() As String Implements mse_interface_common_form._mse_iniSettings_FileName
        Get
            Return _mse_iniSettings_FileName
        End Get
    End Property

End Class
