Imports System.Threading
Imports System.Threading.Thread
Imports System.ServiceModel
Imports System.ComponentModel
Imports System.Runtime
Imports System.Resources
Imports System.Reflection
Imports Microsoft.VisualBasic.DateAndTime
Imports Corale.Colore.Core
Imports Corale.Colore.Razer
Imports DORMELIO.Core.MouseHook
Imports Corale.Colore.Razer.Keyboard.Effects


Partial Public Class mse_main_Live_CSGO
    Inherits System.Windows.Forms.Form
    Implements mse_interface_common_form
    Private tLogitech As Threading.Thread
    Private tRazer As Threading.Thread
    Private _timingBullet As Integer
    Private BunnyHopThread As Thread
    Private turnThread As Thread
    Private autoReloadThread As Thread
    Private kickbackThread As Thread
    Private NowWhell As DateTime
    Public _mseCSGOClasses As MseService.ArrayOfMseCSGOClassDto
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
    Friend WithEvents _selectedController As Mse.Net.XInputWrapper.XboxController
    Dim drag, KeybIN As Boolean 'added keybin which was not declared in this module before - mse v40.4.0.4A
    Private mousex As Integer
    Private mousey As Integer
    Friend WithEvents _local_mse_Keyboard As mse_Keyboard_Live_CSGO
    Private Const CS_DROPSHADOW = &H20000
    Private _clientuser As MseService.mseUserDto
    Private _msegame As MseService.mseGameDto
    Private _mse_skin_type As Mse_LocalDB.mse_Type_Skin
    Private _mse_skin_subscription As Mse_LocalDB.mse_Skin_Subscription
    Private _mse_skin_Custom As System.Drawing.Point
    Private _mse_light_color As Integer
    Private _mse_light_intensity As Integer
    Private commonColor, invertedColor As System.Drawing.Color

    Private Sub SetColorsEffect2()
        Dim keyboardSkin As Mse_LocalDB.mse_SkinProvider
        Dim keyboardColor As System.Drawing.Color
        Dim keyboardRgb As UInteger
        Dim keyboardEffect As Corale.Colore.Razer.Keyboard.Effects.[Static]
        Dim logitechSkin As Mse_LocalDB.mse_SkinProvider
        Dim logitechColor As System.Drawing.Color
        Dim mouseSkin As Mse_LocalDB.mse_SkinProvider
        Dim mouseColor As System.Drawing.Color
        Dim mouseRgb As UInteger
        Dim mouseEffect As Corale.Colore.Razer.Mouse.Effects.[Static]
        Dim logitechMouseSkin As Mse_LocalDB.mse_SkinProvider
        Dim logitechMouseColor As System.Drawing.Color
        Try
            If Not _mseCSGOUserOptions.LighEffect_ShootTheThrill_Enabled Then Return
            If _modeKeyboard = ModeDevice.Razer Then
                If Corale.Colore.Core.Chroma.Instance.Initialized Then
                    keyboardSkin = New Mse_LocalDB.mse_SkinProvider()
                    If ActiveSkiPosition = 1 Then
                        keyboardColor = System.Drawing.Color.Black
                    ElseIf ActiveSkiPosition = 2 Then
                        keyboardColor = System.Drawing.Color.Black
                    End If
                    keyboardRgb = CUInt(keyboardColor.R * 65536 + keyboardColor.G * 256 + keyboardColor.B)
                    keyboardEffect = New Corale.Colore.Razer.Keyboard.Effects.[Static](Corale.Colore.Core.Color.FromRgb(keyboardRgb))
                    Corale.Colore.Core.Keyboard.Instance.SetStatic(keyboardEffect)
                    keyboardSkin.Dispose()
                    keyboardSkin = Nothing
                End If
            ElseIf _modeKeyboard = ModeDevice.Logitech Then
                logitechSkin = New Mse_LocalDB.mse_SkinProvider()
                If ActiveSkiPosition = 1 And _selectedLoadout.Loadout_Primary_Color_ON Then
                    logitechColor = System.Drawing.Color.Black
                ElseIf ActiveSkiPosition = 2 And _selectedLoadout.Loadout_Secondary_Color_ON Then
                    logitechColor = System.Drawing.Color.Black
                End If
                mse_core_Logitech.LogiLedSetTargetDevice(7)
                mse_core_Logitech.LogiLedSetLighting(logitechColor.R * 100 \ 255, logitechColor.G * 100 \ 255, logitechColor.B * 100 \ 255)
                Thread.Sleep(_timingBullet)
                logitechSkin.Dispose()
                logitechSkin = Nothing
            End If
            If _modeMouse = ModeDevice.Razer Then
                If Corale.Colore.Core.Chroma.Instance.Initialized Then
                    mouseSkin = New Mse_LocalDB.mse_SkinProvider()
                    mouseColor = System.Drawing.Color.Black
                    mouseRgb = CUInt(mouseColor.R * 65536 + mouseColor.G * 256 + mouseColor.B)
                    mouseEffect = New Corale.Colore.Razer.Mouse.Effects.[Static](Corale.Colore.Razer.Mouse.Led.All, Corale.Colore.Core.Color.FromRgb(mouseRgb))
                    Corale.Colore.Core.Mouse.Instance.SetStatic(mouseEffect)
                    mouseSkin.Dispose()
                    mouseSkin = Nothing
                End If
            ElseIf _modeMouse = ModeDevice.Logitech Then
                If Not (_modeKeyboard = ModeDevice.Logitech) Then
                    logitechMouseSkin = New Mse_LocalDB.mse_SkinProvider()
                    If ActiveSkiPosition = 1 Then
                        logitechMouseColor = System.Drawing.Color.Black
                    ElseIf ActiveSkiPosition = 2 Then
                        logitechMouseColor = System.Drawing.Color.Black
                    End If
                    mse_core_Logitech.LogiLedSetTargetDevice(7)
                    mse_core_Logitech.LogiLedSetLighting(logitechMouseColor.R * 100 \ 255, logitechMouseColor.G * 100 \ 255, logitechMouseColor.B * 100 \ 255)
                    logitechMouseSkin.Dispose()
                    logitechMouseSkin = Nothing
                End If
            End If
            If _modePad = ModeDevice.Razer Then
                Dim padSkin As Mse_LocalDB.mse_SkinProvider = New Mse_LocalDB.mse_SkinProvider()
                Dim padColor As System.Drawing.Color = System.Drawing.Color.Black
                Dim padRgb As UInteger = CUInt(padColor.R * 65536 + padColor.G * 256 + padColor.B)
                Dim padEffect As Corale.Colore.Razer.Mousepad.Effects.[Static] = New Corale.Colore.Razer.Mousepad.Effects.[Static](Corale.Colore.Core.Color.FromRgb(padRgb))
                Corale.Colore.Core.Mousepad.Instance.SetStatic(padEffect)
                padSkin.Dispose()
                padSkin = Nothing
            End If
        Catch ex As Exception
        End Try
    End Sub

    Private Sub _localMouseHook_WheelEvent(wEvent As Core.MouseHook.MouseWheelEvents) Handles _localMouseHook.WheelEvent
        Try
            If Active Then
                If BunnyHopThread.IsAlive Then BunnyHopThread.Interrupt()
                If autoReloadThread.IsAlive Then autoReloadThread.Interrupt()
                If _selectedprofile.Class_SMWI Then
                    If Now.Subtract(NowWhell).TotalMilliseconds < _clientuser.mseUserSettings(0).Common_MouseWheel_Delay Then NowWhell = Now
                    If wEvent = Core.MouseHook.MouseWheelEvents.ScrollDown Then
                        If ActiveSkiPosition < _selectedclass.Loadout_Count Then
                            OldSkiPosition = ActiveSkiPosition
                            ActiveSkiPosition += 1
                            NowWhell = Now
                        Else
                            OldSkiPosition = ActiveSkiPosition
                            ActiveSkiPosition = 1
                            NowWhell = Now
                        End If
                    ElseIf wEvent = Core.MouseHook.MouseWheelEvents.ScrollUp Then
                        If ActiveSkiPosition > 1 Then
                            OldSkiPosition = ActiveSkiPosition
                            ActiveSkiPosition -= 1
                            NowWhell = Now
                        Else
                            OldSkiPosition = ActiveSkiPosition
                            ActiveSkiPosition = _selectedclass.Loadout_Count
                            NowWhell = Now
                        End If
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
            lbl_macro_status.GlowColor = System.Drawing.Color.DarkRed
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
            Core.Keyboard._originEvents = Core.Keyboard.OriginEvents.device
            Core.Mouse._originEvents = Core.Mouse.OriginEvents.device
            ApplyColor(_selectedLoadout.Loadout_Primary_Color)
            lbl_macro_status.Text = "enabled"
            lbl_macro_status.GlowColor = System.Drawing.Color.RoyalBlue
            Active = True
            EnableLoadoutKey()
            While tRazer.IsAlive Or tLogitech.IsAlive
            End While
            InitSkiPosition()
            If clientUser.mseUserSettings(0).Sound_Macro Then Mse_LocalDB.AudioProvider.Sound.PlayResource("LiveStartLOW", False)
            DisplayPrimaryWeapon()
            If _mseCSGOUserOptions.Macro_GetPrimary Then
                Core.Keyboard.KeyPress(CType(_mseCSGOKeyBinding.Primary_Key, Keys), 100, Core.Keyboard.OriginEvents.device)
            ElseIf _mseCSGOUserOptions.Macro_GetSecondary Then
                Core.Keyboard.KeyPress(CType(_mseCSGOKeyBinding.Secondary_Key, Keys), 100, Core.Keyboard.OriginEvents.device)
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
            ski_1_led.Font = New Font(ski_1_led.Font.Name, 14.0F)
            ski_2_led.Font = New Font(ski_1_led.Font.Name, 12.0F)
            ski_3_led.Font = New Font(ski_1_led.Font.Name, 12.0F)
            ski_4_led.Font = New Font(ski_1_led.Font.Name, 12.0F)
            ski_5_led.Font = New Font(ski_1_led.Font.Name, 12.0F)
            ski_6_led.Font = New Font(ski_1_led.Font.Name, 12.0F)
            While tRazer.IsAlive Or tLogitech.IsAlive
            End While
            CheckLedSkiPosition()
        Catch ex As Exception
        End Try
    End Sub

    Private Sub _selectedController_StateChanged(sender As Object, e As Mse.Net.XInputWrapper.XboxControllerStateChangedEventArgs) Handles _selectedController.StateChanged
        Try
            If _selectedController.IsXPressed Then
                Core.Keyboard.KeyDown(CType(_mseCSGOKeyBinding.Reload_Key, Keys), Core.Keyboard.OriginEvents.device)
            Else
                Core.Keyboard.KeyUp(CType(_mseCSGOKeyBinding.Reload_Key, Keys), Core.Keyboard.OriginEvents.device)
            End If
            If _selectedController.IsYPressed Then
                If _selectedprofile.Class_SKI Then
                    If ActiveSkiPosition = 1 Then
                        Core.Keyboard.KeyDown(CType(_mseCSGOKeyBinding.Secondary_Key, Keys), Core.Keyboard.OriginEvents.device)
                    ElseIf ActiveSkiPosition = 2 Then
                        Core.Keyboard.KeyDown(CType(_mseCSGOKeyBinding.Primary_Key, Keys), Core.Keyboard.OriginEvents.device)
                    End If
                End If
            Else
                If ActiveSkiPosition = 1 Then
                    Core.Keyboard.KeyUp(CType(_mseCSGOKeyBinding.Secondary_Key, Keys), Core.Keyboard.OriginEvents.device)
                ElseIf ActiveSkiPosition = 2 Then
                    Core.Keyboard.KeyUp(CType(_mseCSGOKeyBinding.Primary_Key, Keys), Core.Keyboard.OriginEvents.device)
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
                Core.Keyboard.KeyDown(CType(_mseCSGOKeyBinding.GadgetOne_Key, Keys), Core.Keyboard.OriginEvents.device)
            Else
                Core.Keyboard.KeyUp(CType(_mseCSGOKeyBinding.GadgetOne_Key, Keys), Core.Keyboard.OriginEvents.device)
            End If
            If _selectedController.IsDPadRightPressed Then
                Core.Keyboard.KeyDown(CType(_mseCSGOKeyBinding.GadgetTwo_Key, Keys), Core.Keyboard.OriginEvents.device)
            Else
                Core.Keyboard.KeyUp(CType(_mseCSGOKeyBinding.GadgetTwo_Key, Keys), Core.Keyboard.OriginEvents.device)
            End If
            If _selectedController.IsRightShoulderPressed Then
                Core.Keyboard.KeyDown(CType(_mseCSGOBunnyHop.BunnyHop_Key, Keys), Core.Keyboard.OriginEvents.device)
            Else
                Core.Keyboard.KeyUp(CType(_mseCSGOBunnyHop.BunnyHop_Key, Keys), Core.Keyboard.OriginEvents.device)
            End If
        Catch ex As Exception
        End Try
    End Sub

    Private Sub Form_MouseDown(sender As Object, e As MouseEventArgs) Handles Me.MouseDown
        Try
            drag = True
            mousex = Control.MousePosition.X - Me.Left
            mousey = Control.MousePosition.Y - Me.Top
            If KeybIN Then
                If _local_mse_Keyboard.Visible Then
                    _local_mse_Keyboard.Close()
                Else
                    If clientUser.mseUserSettings(0).Sound_Macro Then Mse_LocalDB.AudioProvider.Sound.PlayResource("LiveStartLOW", False)
                    _local_mse_Keyboard = New mse_Keyboard_Live_CSGO()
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
                        ._mseCSGOClasses = _mseCSGOClasses
                        ._mseCSGOKeyBinding = _mseCSGOKeyBinding
                        ._mseCSGOProfiles = _mseCSGOProfiles
                        ._mseCSGOBunnyHop = _mseCSGOBunnyHop
                        ._mseCSGOTurnMacro = _mseCSGOTurnMacro
                        ._mseCSGOUserOptions = _mseCSGOUserOptions
                        ._selectedKey = CType(_selectedLoadout.Loadout_Key, Keys)
                        ._loadoutmacros = _loadoutmacros
                        .Mse_control_Keyboard1._clientUser = clientUser
                        .Owner = Me
                        .InitClientValues()
                    End With
                    If Me.Location.Y > _local_mse_Keyboard.Height Then
                        _local_mse_Keyboard.Location = New System.Drawing.Point(CInt(Me.Left + (Me.Width - _local_mse_Keyboard.Width) / 2), Me.Top - _local_mse_Keyboard.Height)
                    ElseIf Me.Left > _local_mse_Keyboard.Width Then
                        _local_mse_Keyboard.Location = New System.Drawing.Point(Me.Left - _local_mse_Keyboard.Width, CInt(Me.Top + (Me.Height - _local_mse_Keyboard.Height) / 2))
                    Else
                        _local_mse_Keyboard.Location = New System.Drawing.Point(Me.Left + Me.Width, CInt(Me.Top + (Me.Height - _local_mse_Keyboard.Height) / 2))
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
            If drag Then
                Me.Top = Control.MousePosition.Y - mousey
                Me.Left = Control.MousePosition.X - mousex
            End If
            If rect_keyb.Contains(e.Location) And Not KeybIN Then
                KeybIN = True
                Me.Cursor = Cursors.Hand
                If clientUser.mseUserSettings(0).Sound_Macro Then Mse_LocalDB.AudioProvider.Sound.PlayResource("hover", False)
            ElseIf Not rect_keyb.Contains(e.Location) Then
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

    Protected Overrides ReadOnly Property CreateParams As CreateParams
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
        Set(value As MseService.mseUserDto)
            _clientuser = value
        End Set
    End Property

    Public Property mseGame As MseService.mseGameDto Implements mse_interface_common_form.mseGame
        Get
            Return _msegame
        End Get
        Set(value As MseService.mseGameDto)
            _msegame = value
        End Set
    End Property

    Public Property mse_skin_type As Mse_LocalDB.mse_Type_Skin Implements mse_interface_common_form.mse_skin_type
        Get
            Return _mse_skin_type
        End Get
        Set(value As Mse_LocalDB.mse_Type_Skin)
            _mse_skin_type = value
        End Set
    End Property

    Public Property mse_skin_subscription As Mse_LocalDB.mse_Skin_Subscription Implements mse_interface_common_form.mse_skin_subscription
        Get
            Return _mse_skin_subscription
        End Get
        Set(value As Mse_LocalDB.mse_Skin_Subscription)
            _mse_skin_subscription = value
        End Set
    End Property

    Public Property mse_skin_Custom As System.Drawing.Point Implements mse_interface_common_form.mse_skin_Custom
        Get
            Return _mse_skin_Custom
        End Get
        Set(value As System.Drawing.Point)
            _mse_skin_Custom = value
        End Set
    End Property

    Public Property mse_light_color As Integer Implements mse_interface_common_form.mse_light_color
        Get
            Return _mse_light_color
        End Get
        Set(value As Integer)
            _mse_light_color = value
        End Set
    End Property

    Public Property mse_light_intensity As Integer Implements mse_interface_common_form.mse_light_intensity
        Get
            Return _mse_light_intensity
        End Get
        Set(value As Integer)
            _mse_light_intensity = value
        End Set
    End Property

    Private ReadOnly Property common_form_iniSettings_FileName As String Implements mse_interface_common_form._mse_iniSettings_FileName
        Get
            Return _mse_iniSettings_FileName
        End Get
    End Property
End Class
