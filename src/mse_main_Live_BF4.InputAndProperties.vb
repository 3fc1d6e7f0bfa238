Imports Mse.Net.XInputWrapper
Imports System.Threading
Imports System.ComponentModel
Imports System.ServiceModel
Imports DORMELIO.Core
Imports DORMELIO.MseService


Partial Public Class mse_main_Live_BF4
    Inherits System.Windows.Forms.Form
    Implements mse_interface_common_form

#Region "Declarations"

    Private _timingBullet As Integer

    Private isLeftMousePressed As Boolean
    Private isRightMousePressed As Boolean

    Private autoSpotThread As Thread
    Private reviveThread As Thread
    Private turnThread As Thread
    Private autoReloadThread As Thread
    Private kickbackThread As Thread

    Private tMouseUpEscape As Thread

    Private _EffectOn As Boolean

    Dim NowWhell As DateTime

    Public _mseBF4Classes As ArrayOfMseBF4ClassDto

    Friend WithEvents CurrentMain As System.Windows.Forms.UserControl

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

    Private rect_keyb As Rectangle

    Friend WithEvents _selectedController As Mse.Net.XInputWrapper.XboxController

#End Region

#Region "Light Effect"
    Private Sub SetColorsEffect()
        Dim skinProvider As Mse_LocalDB.mse_SkinProvider
        Dim effectColor As Drawing.Color
        Try
            If Not _mseBF4UserOptions.LighEffect_ShootTheThrill_Enabled Then
                Exit Sub
            End If

            skinProvider = New Mse_LocalDB.mse_SkinProvider

            If _EffectOn Then
                If ActiveSkiPosition = 1 Then
                    effectColor = skinProvider.ColorFromHSV(_selectedLoadout.Loadout_Primary_Color + 180, 1, 1)
                ElseIf ActiveSkiPosition = 2 Then
                    effectColor = skinProvider.ColorFromHSV(_selectedLoadout.Loadout_Secondary_Color + 180, 1, 1)
                End If
            Else
                If ActiveSkiPosition = 1 Then
                    effectColor = Drawing.Color.Black
                ElseIf ActiveSkiPosition = 2 Then
                    effectColor = Drawing.Color.Black
                End If
            End If

            _EffectOn = Not _EffectOn

            Dim rgbValue As UInteger

            If _modeKeyboard = ModeDevice.Razer Then
                If Corale.Colore.Core.Chroma.Instance.Initialized Then
                    rgbValue = CUInt(effectColor.R * 65536 + effectColor.G * 256 + effectColor.B)
                    If _mseBF4UserOptions.LightEffect_OneStart_Type = 3 Or _mseBF4UserOptions.LightEffect_OneStart_Type = 1 Then
                        Dim keyboardStatic As New Corale.Colore.Razer.Keyboard.Effects.Static(Corale.Colore.Core.Color.FromRgb(rgbValue))
                        Corale.Colore.Core.Keyboard.Instance.SetStatic(keyboardStatic)
                    Else
                        Dim razerCore As New mse_core_razer
                        Dim razerKey As Corale.Colore.Razer.Keyboard.Key = razerCore.getRazerKey(_selectedLoadout.Loadout_Key)
                        Corale.Colore.Core.Keyboard.Instance.SetKey(razerKey, Corale.Colore.Core.Color.FromRgb(rgbValue), False)
                    End If
                End If
            ElseIf _modeKeyboard = ModeDevice.Logitech Then
                If (_mseBF4UserOptions.LightEffect_OneStart_Type = 2 Or _mseBF4UserOptions.LightEffect_OneStart_Type = 0) And _findkeyb.Logitech_DeviceType = 4 Then
                    Dim coreHelper As New mse_core_helper
                    Dim logitechKey As keyboardNames = coreHelper.getLogitechKey(_selectedLoadout.Loadout_Key)
                    mse_core_Logitech.LogiLedSetTargetDevice(7)
                    mse_core_Logitech.LogiLedSetLightingForKeyWithKeyName(logitechKey, effectColor.R * 100 \ 255, effectColor.G * 100 \ 255, effectColor.B * 100 \ 255)
                Else
                    mse_core_Logitech.LogiLedSetTargetDevice(7)
                    mse_core_Logitech.LogiLedSetLighting(effectColor.R * 100 \ 255, effectColor.G * 100 \ 255, effectColor.B * 100 \ 255)
                End If
            End If

            If _modeMouse = ModeDevice.Razer Then
                If Corale.Colore.Core.Chroma.Instance.Initialized Then
                    rgbValue = CUInt(effectColor.R * 65536 + effectColor.G * 256 + effectColor.B)
                    Dim mouseStatic As New Corale.Colore.Razer.Mouse.Effects.Static(Corale.Colore.Razer.Mouse.Led.All, Corale.Colore.Core.Color.FromRgb(rgbValue))
                    Corale.Colore.Core.Mouse.Instance.SetStatic(mouseStatic)
                End If
            ElseIf _modeMouse = ModeDevice.Logitech Then
                If Not _modeKeyboard = ModeDevice.Logitech Then
                    mse_core_Logitech.LogiLedSetTargetDevice(3)
                    mse_core_Logitech.LogiLedSetLighting(effectColor.R * 100 \ 255, effectColor.G * 100 \ 255, effectColor.B * 100 \ 255)
                End If
            End If

            If _modePad = ModeDevice.Razer Then
                rgbValue = CUInt(effectColor.R * 65536 + effectColor.G * 256 + effectColor.B)
                Dim padStatic As New Corale.Colore.Razer.Mousepad.Effects.Static(Corale.Colore.Core.Color.FromRgb(rgbValue))
                Corale.Colore.Core.Mousepad.Instance.SetStatic(padStatic)
            End If

            skinProvider.Dispose()
            skinProvider = Nothing

        Catch ex As Exception
        End Try
    End Sub

    Private Sub SetColorsEffect2()
        Try
            If Not _mseBF4UserOptions.LighEffect_ShootTheThrill_Enabled Then
                Exit Sub
            End If

            If _modeKeyboard = ModeDevice.Razer Then
                If Corale.Colore.Core.Chroma.Instance.Initialized Then
                    Dim keyboardProvider As New Mse_LocalDB.mse_SkinProvider
                    Dim keyboardColor As Drawing.Color
                    If ActiveSkiPosition = 1 Then
                        keyboardColor = Drawing.Color.Black
                    ElseIf ActiveSkiPosition = 2 Then
                        keyboardColor = Drawing.Color.Black
                    End If
                    Dim keyboardRgb As UInteger = CUInt(keyboardColor.R * 65536 + keyboardColor.G * 256 + keyboardColor.B)
                    Dim keyboardStatic As New Corale.Colore.Razer.Keyboard.Effects.Static(Corale.Colore.Core.Color.FromRgb(keyboardRgb))
                    Corale.Colore.Core.Keyboard.Instance.SetStatic(keyboardStatic)
                    keyboardProvider.Dispose()
                    keyboardProvider = Nothing
                End If
            ElseIf _modeKeyboard = ModeDevice.Logitech Then
                Dim logitechProvider As New Mse_LocalDB.mse_SkinProvider
                Dim logitechColor As Drawing.Color
                If ActiveSkiPosition = 1 And _selectedLoadout.Loadout_Primary_Color_ON Then
                    logitechColor = Drawing.Color.Black
                ElseIf ActiveSkiPosition = 2 And _selectedLoadout.Loadout_Secondary_Color_ON Then
                    logitechColor = Drawing.Color.Black
                End If
                mse_core_Logitech.LogiLedSetTargetDevice(7)
                mse_core_Logitech.LogiLedSetLighting(logitechColor.R * 100 \ 255, logitechColor.G * 100 \ 255, logitechColor.B * 100 \ 255)
                Thread.Sleep(_timingBullet)
                logitechProvider.Dispose()
                logitechProvider = Nothing
            End If

            If _modeMouse = ModeDevice.Razer Then
                If Corale.Colore.Core.Chroma.Instance.Initialized Then
                    Dim mouseProvider As New Mse_LocalDB.mse_SkinProvider
                    Dim mouseColor As Drawing.Color = Drawing.Color.Black
                    Dim mouseRgb As UInteger = CUInt(mouseColor.R * 65536 + mouseColor.G * 256 + mouseColor.B)
                    Dim mouseStatic As New Corale.Colore.Razer.Mouse.Effects.Static(Corale.Colore.Razer.Mouse.Led.All, Corale.Colore.Core.Color.FromRgb(mouseRgb))
                    Corale.Colore.Core.Mouse.Instance.SetStatic(mouseStatic)
                    mouseProvider.Dispose()
                    mouseProvider = Nothing
                End If
            ElseIf _modeMouse = ModeDevice.Logitech Then
                If Not _modeKeyboard = ModeDevice.Logitech Then
                    Dim logitechMouseProvider As New Mse_LocalDB.mse_SkinProvider
                    Dim logitechMouseColor As Drawing.Color
                    If ActiveSkiPosition = 1 Then
                        logitechMouseColor = Drawing.Color.Black
                    ElseIf ActiveSkiPosition = 2 Then
                        logitechMouseColor = Drawing.Color.Black
                    End If
                    mse_core_Logitech.LogiLedSetTargetDevice(7)
                    mse_core_Logitech.LogiLedSetLighting(logitechMouseColor.R * 100 \ 255, logitechMouseColor.G * 100 \ 255, logitechMouseColor.B * 100 \ 255)
                    logitechMouseProvider.Dispose()
                    logitechMouseProvider = Nothing
                End If
            End If

            If _modePad = ModeDevice.Razer Then
                Dim padProvider As New Mse_LocalDB.mse_SkinProvider
                Dim padColor As Drawing.Color = Drawing.Color.Black
                Dim padRgb As UInteger = CUInt(padColor.R * 65536 + padColor.G * 256 + padColor.B)
                Dim padStatic As New Corale.Colore.Razer.Mousepad.Effects.Static(Corale.Colore.Core.Color.FromRgb(padRgb))
                Corale.Colore.Core.Mousepad.Instance.SetStatic(padStatic)
                padProvider.Dispose()
                padProvider = Nothing
            End If

        Catch ex As Exception
        End Try
    End Sub
#End Region

#Region "Event Local MOUSE"
    Private Sub _localMouseHook_WheelEvent(wEvent As MouseHook.MouseWheelEvents) Handles _localMouseHook.WheelEvent
        Try

            If Active Then
                If reviveThread.IsAlive Then
                    reviveThread.Interrupt()
                    If isLeftMousePressed Or isRightMousePressed Then
                        If Not tMouseUpEscape.IsAlive Then
                            tMouseUpEscape = New Thread(AddressOf MousethreadEscapeUP)
                            tMouseUpEscape.Start()
                        End If
                    End If
                End If
                If autoReloadThread.IsAlive Then
                    autoReloadThread.Interrupt()
                End If

                If _selectedprofile.Class_SMWI Then
                    If Microsoft.VisualBasic.DateAndTime.Now.Subtract(NowWhell).TotalMilliseconds < _clientuser.mseUserSettings(0).Common_MouseWheel_Delay Then
                        NowWhell = Microsoft.VisualBasic.DateAndTime.Now
                    End If

                    If wEvent = MouseHook.MouseWheelEvents.ScrollDown Then
                        If ActiveSkiPosition < _selectedclass.Loadout_Count Then
                            OldSkiPosition = ActiveSkiPosition
                            ActiveSkiPosition += 1
                            NowWhell = Microsoft.VisualBasic.DateAndTime.Now
                        Else
                            OldSkiPosition = ActiveSkiPosition
                            ActiveSkiPosition = 1
                            NowWhell = Microsoft.VisualBasic.DateAndTime.Now
                        End If
                    ElseIf wEvent = MouseHook.MouseWheelEvents.ScrollUp Then
                        If ActiveSkiPosition > 1 Then
                            OldSkiPosition = ActiveSkiPosition
                            ActiveSkiPosition -= 1
                            NowWhell = Microsoft.VisualBasic.DateAndTime.Now
                        Else
                            NowWhell = Microsoft.VisualBasic.DateAndTime.Now
                        End If
                    End If
                    CheckActivePosition()
                End If
            End If

        Catch ex As Exception
        End Try
    End Sub
    'Local mouse request position
    Private Sub _localMouseHook_MouseMove(ptLocat As MouseHook.POINT) Handles _localMouseHook.MouseMove
        Try

        Catch ex As Exception
        End Try
    End Sub
#End Region

#Region "for Main Key"

    Private Sub DisableMacroKey()
        Try

            autoReloadThread.Interrupt()
            kickbackThread.Interrupt()
            reviveThread.Interrupt()
            turnThread.Interrupt()

            autoSpotThread.Interrupt()

            ApplyColor(_selectedprofile.Class_Color)

            lbl_macro_status.Text = "disabled"
            lbl_macro_status.GlowColor = Drawing.Color.DarkRed
            Active = False

            If clientUser.mseUserSettings(0).Sound_Macro Then
                Mse_LocalDB.AudioProvider.Sound.PlayResource("LiveShutdownLOW", False)
            End If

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

            Keyboard._originEvents = Keyboard.OriginEvents.device
            Mouse._originEvents = Mouse.OriginEvents.device

            ApplyColor(_selectedLoadout.Loadout_Primary_Color)

            lbl_macro_status.Text = "enabled"
            lbl_macro_status.GlowColor = Drawing.Color.RoyalBlue
            Active = True

            EnableLoadoutKey()

            While tRazer.IsAlive Or tLogitech.IsAlive

            End While

            InitSkiPosition()

            If clientUser.mseUserSettings(0).Sound_Macro Then
                Mse_LocalDB.AudioProvider.Sound.PlayResource("LiveStartLOW", False)
            End If

            DisplayPrimaryWeapon()

            If _mseBF4UserOptions.Macro_GetPrimary Then
                Keyboard.KeyPress(_mseBF4KeyBinding.Primary_Key, 100, Core.Keyboard.OriginEvents.device)
            ElseIf _mseBF4UserOptions.Macro_GetSecondary Then
                Keyboard.KeyPress(_mseBF4KeyBinding.Secondary_Key, 100, Core.Keyboard.OriginEvents.device)
            End If

            If _local_mse_Keyboard.Visible Then
                _local_mse_Keyboard._selectedLoadout = _selectedLoadout
                _local_mse_Keyboard.SetLoadoutKey(_selectedLoadout.Loadout_Key)
            End If

        Catch ex As Exception
        End Try
    End Sub
#End Region


#Region "SKI Select"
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

            While tRazer.IsAlive Or tLogitech.IsAlive
            End While

            CheckLedSkiPosition()
        Catch ex As Exception
        End Try
    End Sub
#End Region

#Region "External Controller"
    Private Sub _selectedController_StateChanged(ByVal sender As System.Object, ByVal e As Mse.Net.XInputWrapper.XboxControllerStateChangedEventArgs) Handles _selectedController.StateChanged
        Try

            If _selectedController.IsXPressed Then
                Core.Keyboard.KeyDown(_mseBF4KeyBinding.Reload_Key, Core.Keyboard.OriginEvents.device)
            Else
                Core.Keyboard.KeyUp(_mseBF4KeyBinding.Reload_Key, Core.Keyboard.OriginEvents.device)
            End If

            If _selectedController.IsYPressed Then
                If _selectedprofile.Class_SKI Then
                    If ActiveSkiPosition = 1 Then
                        Core.Keyboard.KeyDown(_mseBF4KeyBinding.Secondary_Key, Core.Keyboard.OriginEvents.device)
                    ElseIf ActiveSkiPosition = 2 Then
                        Core.Keyboard.KeyDown(_mseBF4KeyBinding.Primary_Key, Core.Keyboard.OriginEvents.device)
                    End If
                End If
            Else
                If ActiveSkiPosition = 1 Then
                    Core.Keyboard.KeyUp(_mseBF4KeyBinding.Secondary_Key, Core.Keyboard.OriginEvents.device)
                ElseIf ActiveSkiPosition = 2 Then
                    Core.Keyboard.KeyUp(_mseBF4KeyBinding.Primary_Key, Core.Keyboard.OriginEvents.device)
                End If
            End If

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

            If _selectedController.IsDPadLeftPressed Then
                Core.Keyboard.KeyDown(_mseBF4KeyBinding.GadgetOne_Key, Core.Keyboard.OriginEvents.device)
            Else
                Core.Keyboard.KeyUp(_mseBF4KeyBinding.GadgetOne_Key, Core.Keyboard.OriginEvents.device)
            End If

            If _selectedController.IsDPadRightPressed Then
                Core.Keyboard.KeyDown(_mseBF4KeyBinding.GadgetTwo_Key, Core.Keyboard.OriginEvents.device)
            Else
                Core.Keyboard.KeyUp(_mseBF4KeyBinding.GadgetTwo_Key, Core.Keyboard.OriginEvents.device)
            End If

            If _selectedController.IsRightShoulderPressed Then
                Core.Keyboard.KeyDown(_mseBF4AutoSpotMacro.AutoSpot_Key, Core.Keyboard.OriginEvents.device)
            Else
                Core.Keyboard.KeyUp(_mseBF4AutoSpotMacro.AutoSpot_Key, Core.Keyboard.OriginEvents.device)
            End If

        Catch ex As Exception
        End Try
    End Sub
#End Region

#Region "For Window Form Moving"
    Dim drag As Boolean
    Dim mousex, mousey As Integer
    Dim KeybIN As Boolean

    Friend WithEvents _local_mse_Keyboard As DORMELIO.mse_Keyboard_Live_BF4

    Private Sub Form_MouseDown(sender As Object, e As MouseEventArgs) Handles Me.MouseDown
        Try

            drag = True
            mousex = Windows.Forms.Control.MousePosition.X - Me.Left
            mousey = Windows.Forms.Control.MousePosition.Y - Me.Top

            If KeybIN Then
                If _local_mse_Keyboard.Visible Then
                    _local_mse_Keyboard.Close()
                Else
                    If clientUser.mseUserSettings(0).Sound_Macro Then
                        Mse_LocalDB.AudioProvider.Sound.PlayResource("LiveStartLOW", False)
                    End If

                    _local_mse_Keyboard = New mse_Keyboard_Live_BF4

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

                        ._mseBF4AutoSpotMacro = _mseBF4AutoSpotMacro
                        ._mseBF4Classes = _mseBF4Classes
                        ._mseBF4KeyBinding = _mseBF4KeyBinding
                        ._mseBF4Profiles = _mseBF4Profiles
                        ._mseBF4ReviveMacro = _mseBF4ReviveMacro
                        ._mseBF4TurnMacro = _mseBF4TurnMacro
                        ._mseBF4UserOptions = _mseBF4UserOptions

                        ._selectedKey = _selectedLoadout.Loadout_Key
                        ._loadoutmacros = _loadoutmacros

                        .Mse_control_Keyboard1._clientUser = clientUser

                        .Owner = Me
                        .InitClientValues()

                    End With

                    If Me.Location.Y > _local_mse_Keyboard.Height Then
                        Dim newPoint As Point
                        newPoint = New Point((Me.Left + ((Me.Width - _local_mse_Keyboard.Width) / 2)), Me.Top - _local_mse_Keyboard.Height)
                        _local_mse_Keyboard.Location = newPoint
                    ElseIf Me.Left > _local_mse_Keyboard.Width Then
                        Dim newPoint As Point
                        newPoint = New Point(Me.Left - _local_mse_Keyboard.Width, Me.Top + ((Me.Height - _local_mse_Keyboard.Height) / 2))
                        _local_mse_Keyboard.Location = newPoint
                    Else
                        Dim newPoint As Point
                        newPoint = New Point(Me.Left + Me.Width, Me.Top + ((Me.Height - _local_mse_Keyboard.Height) / 2))
                        _local_mse_Keyboard.Location = newPoint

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
                Me.Top = Windows.Forms.Control.MousePosition.Y - mousey
                Me.Left = Windows.Forms.Control.MousePosition.X - mousex
            End If

            If rect_keyb.Contains(e.Location) And Not KeybIN Then
                KeybIN = True
                Me.Cursor = Windows.Forms.Cursors.Hand
                If clientUser.mseUserSettings(0).Sound_Macro Then
                    Mse_LocalDB.AudioProvider.Sound.PlayResource("hover", False)
                End If

            ElseIf Not rect_keyb.Contains(e.Location) Then
                KeybIN = False
                Me.Cursor = Windows.Forms.Cursors.Default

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

#End Region

#Region "PROPERTy"

    Private Const CS_DROPSHADOW As Integer = &H20000

    Protected Overrides ReadOnly Property CreateParams As CreateParams
        Get
            Dim cp As CreateParams
            cp = MyBase.CreateParams
            cp.ClassStyle = cp.ClassStyle Or CS_DROPSHADOW
            cp.ExStyle = cp.ExStyle Or &H2000000
            Return cp
        End Get
    End Property


    Private _clientuser As mseUserDto
    Public Property clientUser As mseUserDto Implements mse_interface_common_form.clientUser
        Get
            Return _clientuser
        End Get
        Set(ByVal value As mseUserDto)
            _clientuser = value
        End Set
    End Property

    Private _msegame As mseGameDto
    Public Property mseGame As mseGameDto Implements mse_interface_common_form.mseGame
        Get
            Return _msegame
        End Get
        Set(ByVal value As mseGameDto)
            _msegame = value
        End Set
    End Property

    Private _mse_skin_type As Mse_LocalDB.mse_Type_Skin
    Public Property mse_skin_type As Mse_LocalDB.mse_Type_Skin Implements mse_interface_common_form.mse_skin_type
        Get
            Return _mse_skin_type
        End Get
        Set(ByVal value As Mse_LocalDB.mse_Type_Skin)
            _mse_skin_type = value
        End Set
    End Property

    Private _mse_skin_subscription As Mse_LocalDB.mse_Skin_Subscription
    Public Property mse_skin_subscription As Mse_LocalDB.mse_Skin_Subscription Implements mse_interface_common_form.mse_skin_subscription
        Get
            Return _mse_skin_subscription
        End Get
        Set(ByVal value As Mse_LocalDB.mse_Skin_Subscription)
            _mse_skin_subscription = value
        End Set
    End Property

    Private _mse_skin_Custom As Drawing.Point
    Public Property mse_skin_Custom As Drawing.Point Implements mse_interface_common_form.mse_skin_Custom
        Get
            Return _mse_skin_Custom
        End Get
        Set(ByVal value As Drawing.Point)
            _mse_skin_Custom = value
        End Set
    End Property

    Private _mse_light_color As Integer
    Public Property mse_light_color As Integer Implements mse_interface_common_form.mse_light_color
        Get
            Return _mse_light_color
        End Get
        Set(ByVal value As Integer)
            _mse_light_color = value
        End Set
    End Property

    Private _mse_light_intensity As Integer
    Public Property mse_light_intensity As Integer Implements mse_interface_common_form.mse_light_intensity
        Get
            Return _mse_light_intensity
        End Get
        Set(ByVal value As Integer)
            _mse_light_intensity = value
        End Set
    End Property

    Private ReadOnly Property mse_iniSettings_FileName As String Implements mse_interface_common_form._mse_iniSettings_FileName
        Get
            Return _mse_iniSettings_FileName
        End Get
    End Property

    Private commonColor As System.Drawing.Color
    Private invertedColor As System.Drawing.Color

#End Region

End Class
