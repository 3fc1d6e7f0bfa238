''' <summary>
''' The window's colours and LCD, the mouse wheel, the Xbox controller, the drag and the key
''' window, and the properties the skinned windows share.
''' </summary>
Partial Public Class mse_main_Live_BF3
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

    Dim NowWhell As DateTime

    Public _mse_skin_main_LTCorner As Image
    Public _mse_skin_main_LBCorner As Image
    Public _mse_skin_main_RTCorner As Image
    Public _mse_skin_main_RBCorner As Image
    Public _mse_skin_main_LTSCorner As Image
    Public _mse_skin_main_LBSCorner As Image
    Public _mse_skin_main_RTSCorner As Image
    Public _mse_skin_main_RBSCorner As Image

    ''' <summary>
    ''' The keyboard picture: a click there opens or closes the key window.
    ''' </summary>
    Dim rect_keyb As New Rectangle(38, 138, 50, 40)

    Friend WithEvents _selectedController As Mse.Net.XInputWrapper.XboxController

    Dim drag As Boolean
    Dim mousex As Integer
    Dim mousey As Integer
    Dim KeybIN As Boolean

    Friend WithEvents _local_mse_Keyboard As mse_Keyboard_Live_BF3

    ''' <summary>
    ''' LED colours: commonColor for what is on (or the active slot), invertedColor for what is off.
    ''' </summary>
    Dim commonColor As Color
    Dim invertedColor As Color

#Region "Colours and LCD"

    ''' <summary>
    ''' Rebuilds the light, metal-light and neon layers of the skin in one colour and repaints.
    ''' </summary>
    Public Sub ApplyColor(ByVal _color As Integer) Implements mse_interface_common_form.ApplyColor
        Try
            mse_core_LiveWindow.ApplyColor(Me, _color)
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Lights every device from the user's data.
    ''' </summary>
    Private Sub InitKeyboardColors()
        StartLights(AddressOf InitLightForRazer_Chroma, AddressOf InitLightForLogitech_RGBxKey, AddressOf InitLightForMouseRazer, Nothing, AddressOf LightRazerPadDisableLoadoutKey)
    End Sub

    ''' <summary>
    ''' Starts the light work of each device on its kit's thread (mse_core_LiveWindow.StartLights).
    ''' </summary>
    Private Sub StartLights(ByVal razerKeyboard As Threading.ThreadStart, ByVal logitechKeyboard As Threading.ThreadStart, ByVal razerMouse As Threading.ThreadStart,
                            ByVal logitechMouse As Threading.ThreadStart, ByVal razerPad As Threading.ThreadStart)
        Try
            mse_core_LiveWindow.StartLights(_modeKeyboard, _modeMouse, _modePad, tRazer, tLogitech, razerKeyboard, logitechKeyboard, razerMouse, logitechMouse, razerPad)
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' With the macro on, the LCD shows the enabled loadout: class, slot and weapon.
    ''' </summary>
    Private Sub Lcd_EnableLoadoutKey()
        Lcd_UpdateEnabledLoadout()
    End Sub

    ''' <summary>
    ''' With the macro off, the LCD shows the logo and no text.
    ''' </summary>
    Private Sub Lcd_DisableLoadoutKey()
        Try
            mse_core_LiveWindow.ShowLcdLogo(mse_core_logitech_LCD, _localLCDTYPE)
        Catch ex As Exception

        End Try
    End Sub

#End Region

#Region "Mouse wheel and controller"

    ''' <summary>
    ''' With the macro on, the wheel cuts a revive (letting go the buttons held) and an auto-reload
    ''' short and, for a class with SMWI, switches between the primary and secondary weapon.
    ''' </summary>
    Private Sub _localMouseHook_WheelEvent(ByVal wEvent As Core.MouseHook.MouseWheelEvents) Handles _localMouseHook.WheelEvent
        Try
            If Not Active Then Exit Sub
            If reviveThread.IsAlive Then
                reviveThread.Interrupt()
                If (isLeftMousePressed Or isRightMousePressed) And Not tMouseUpEscape.IsAlive Then
                    tMouseUpEscape = New Threading.Thread(AddressOf MousethreadEscapeUP)
                    tMouseUpEscape.Start()
                End If
            End If
            autoReloadThread.Interrupt()

            ' Turns closer together than the user's wheel delay count as one.
            If _selectedprofile.Class_SMWI And Now.Subtract(NowWhell).TotalMilliseconds >= _clientuser.mseUserSettings(0).Common_MouseWheel_Delay Then
                NowWhell = Now
                OldSkiPosition = ActiveSkiPosition
                ActiveSkiPosition = If(ActiveSkiPosition = 1, 2, 1)
                CheckActivePosition()
            End If
        Catch ex As Exception

        End Try
    End Sub

    Private Sub _localMouseHook_MouseMove(ByVal ptLocat As Core.MouseHook.POINT) Handles _localMouseHook.MouseMove
    End Sub

    ''' <summary>
    ''' The controller plays the game through the user's keys: X reloads, Y swaps the weapon (for a
    ''' class with SKI), the right trigger fires, the left one aims, the pad's left and right take
    ''' gadget one and two, and the right shoulder spots.
    ''' </summary>
    Private Sub _selectedController_StateChanged(ByVal sender As Object, ByVal e As Mse.Net.XInputWrapper.XboxControllerStateChangedEventArgs) Handles _selectedController.StateChanged
        Try
            With _selectedController
                SendKey(_mseBF3KeyBinding.Reload_Key, .IsXPressed)
                If _selectedprofile.Class_SKI And (ActiveSkiPosition = 1 Or ActiveSkiPosition = 2) Then
                    SendKey(If(ActiveSkiPosition = 1, _mseBF3KeyBinding.Secondary_Key, _mseBF3KeyBinding.Primary_Key), .IsYPressed)
                End If
                SendButton(mse_core_LiveMacros.FireButton, .RightTrigger > 0)
                SendButton(mse_core_LiveMacros.AimButton, .LeftTrigger > 0)
                SendKey(_mseBF3KeyBinding.GadgetOne_Key, .IsDPadLeftPressed)
                SendKey(_mseBF3KeyBinding.GadgetTwo_Key, .IsDPadRightPressed)
                SendKey(_mseBF3AutoSpotMacro.AutoSpot_Key, .IsRightShoulderPressed)
            End With
        Catch ex As Exception

        End Try
    End Sub

    Private Shared Sub SendKey(ByVal _key As Integer, ByVal _down As Boolean)
        If _down Then
            Core.Keyboard.KeyDown(CType(_key, Keys), Core.Keyboard.OriginEvents.device)
        Else
            Core.Keyboard.KeyUp(CType(_key, Keys), Core.Keyboard.OriginEvents.device)
        End If
    End Sub

    Private Shared Sub SendButton(ByVal _button As Core.Mouse.MouseKeys, ByVal _down As Boolean)
        If _down Then
            Core.Mouse.ButtonDown(_button, Core.Mouse.OriginEvents.device)
        Else
            Core.Mouse.ButtonUp(_button, Core.Mouse.OriginEvents.device)
        End If
    End Sub

#End Region

#Region "Drag and key window"

    ''' <summary>
    ''' Starts dragging the window; on the keyboard picture it also closes the key window, or opens
    ''' it beside this one with the user's keys and the active loadout.
    ''' </summary>
    Private Sub Form_MouseDown(sender As Object, e As MouseEventArgs) Handles Me.MouseDown
        Try
            drag = True
            mousex = MousePosition.X - Me.Left
            mousey = MousePosition.Y - Me.Top
            If Not KeybIN Then Exit Sub
            If _local_mse_Keyboard IsNot Nothing AndAlso _local_mse_Keyboard.Visible Then
                _local_mse_Keyboard.Close()
                Exit Sub
            End If
            If clientUser.mseUserSettings(0).Sound_Macro Then AudioProvider.Sound.PlayResource("LiveStartLOW", False)
            _local_mse_Keyboard = New mse_Keyboard_Live_BF3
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
                ._loadoutmacros = _loadoutmacros
                ._mseBF3Profiles = _mseBF3Profiles
                ._mseBF3KeyBinding = _mseBF3KeyBinding
                ._mseBF3UserOptions = _mseBF3UserOptions
                ._mseBF3AutoSpotMacro = _mseBF3AutoSpotMacro
                ._mseBF3ReviveMacro = _mseBF3ReviveMacro
                ._mseBF3TurnMacro = _mseBF3TurnMacro
                ._selectedKey = CType(_selectedLoadout.Loadout_Key, Keys)
                .Mse_control_Keyboard1._clientUser = clientUser
                .Owner = Me
                .InitClientValues()
                If Top > .Height Then
                    .Location = New Point(Left + (Width - .Width) \ 2, Top - .Height)
                ElseIf Left > .Width Then
                    .Location = New Point(Left - .Width, Top + (Height - .Height) \ 2)
                Else
                    .Location = New Point(Right, Top + (Height - .Height) \ 2)
                End If
                .Show()
            End With
        Catch ex As Exception

        End Try
    End Sub

    Private Sub Form_MouseMove(sender As Object, e As MouseEventArgs) Handles Me.MouseMove
        Try
            If drag Then
                Me.Top = MousePosition.Y - mousey
                Me.Left = MousePosition.X - mousex
            End If
            If rect_keyb.Contains(e.Location) <> KeybIN Then
                KeybIN = Not KeybIN
                Me.Cursor = If(KeybIN, Cursors.Hand, Cursors.Default)
                If KeybIN And clientUser.mseUserSettings(0).Sound_Macro Then AudioProvider.Sound.PlayResource("hover", False)
            End If
        Catch ex As Exception

        End Try
    End Sub

    Private Sub Form_MouseUp(sender As Object, e As MouseEventArgs) Handles Me.MouseUp
        drag = False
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

#End Region

#Region "Properties"

    Public Property mseGame() As MseService.mseGameDto Implements mse_interface_common_form.mseGame
        Get
            Return _msegame
        End Get
        Set(value As MseService.mseGameDto)
            _msegame = value
        End Set
    End Property

    Public Property mse_skin_type() As mse_Type_Skin Implements mse_interface_common_form.mse_skin_type
    Public Property mse_skin_subscription() As mse_Skin_Subscription Implements mse_interface_common_form.mse_skin_subscription
    Public Property mse_skin_Custom() As Point Implements mse_interface_common_form.mse_skin_Custom
    Public Property mse_light_intensity() As Integer Implements mse_interface_common_form.mse_light_intensity

    Private ReadOnly Property iniSettings_FileName() As String Implements mse_interface_common_form._mse_iniSettings_FileName
        Get
            Return "Mse_Settings.ini"
        End Get
    End Property

#End Region

End Class
