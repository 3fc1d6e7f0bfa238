Imports Mse_LocalDB
Imports System.ServiceModel
Imports System.ComponentModel

Public Class mse_control_AutoTurn_BF4
    Inherits UserControl

    ''' <summary>
    ''' Windows Forms reads this when the window handle is created, so it is the one place to add
    ''' window styles before the window exists.
    ''' </summary>
    Protected Overrides ReadOnly Property CreateParams() As CreateParams
        Get
            Dim ExtraParams As CreateParams = MyBase.CreateParams
            ' ORs one extended style bit into the inherited flags, so every style the base class
            ' already set is kept.
            ExtraParams.ExStyle = ExtraParams.ExStyle Or &H2000000
            Return ExtraParams
        End Get
    End Property

#Region "Variables"

    ''' <summary>
    ''' Its size, not the control's size, sets the rectangle OnPaint draws in. While it is Nothing,
    ''' painting stops at that rectangle.
    ''' </summary>
    Private _mse_control_Background As Image = Nothing 'Background Image
    ''' <summary>
    ''' Drawn behind the background whenever the mouse is not over the control.
    ''' </summary>
    Private _mse_control_ShadowBlack As Image = Nothing 'Shawdowblack image
    ''' <summary>
    ''' Drawn behind the background while hovered. SetSkinImages fills it with the user's light
    ''' colour at 0.2 opacity.
    ''' </summary>
    Private _mse_control_ShadowColor As Image = Nothing 'ShowColorImage

    Public _mse_lightON As Boolean = False 'Lighteffect is used

    ''' <summary>
    ''' The four corner images are drawn at a fixed 20 by 20 size. A corner left as Nothing makes
    ''' DrawImage throw, and the Catch in OnPaint skips the corners after it.
    ''' </summary>
    Public _mse_TopRight_Corner As Image = Nothing 'Topright image
    Public _mse_TopLeft_Corner As Image = Nothing 'Topleft image
    Public _mse_BottomRight_Corner As Image = Nothing 'BottomRight
    Public _mse_BottomLeft_Corner As Image = Nothing 'Bottomleft

    ''' <summary>
    ''' The left and top edges use the small margin, and the right and bottom edges use the large
    ''' one. For a 425 by 250 background, the top-left corner sits at (6, 6) and the bottom-right
    ''' corner at (391, 216), because 425 - 20 - 14 = 391 and 250 - 20 - 14 = 216.
    ''' </summary>
    Private _marginCorner_small As Integer = 6 'distance corners
    Private _marginCorner_large As Integer = 14 'distance corners
    Private _cornerWidth As Integer = 20 'corners width
    Private _cornerHeight As Integer = 20 'corner height

    Private Const CS_DROPSHADOW As Integer = &H20000 'handle background image

    ''' <summary>
    ''' True while LoadUserOptions writes stored values into the UI. Every handler checks it, so
    ''' values loaded from the DTOs are not reported back as user changes.
    ''' </summary>
    Private _loading As Boolean = False
#End Region

#Region "Properties"

    ''' <summary>
    ''' The host assigns these three objects before calling InitClientValues. LoadUserOptions reads
    ''' the two DTOs, and _clientuser.mseUserSettings(0) is read for sounds and the light colour.
    ''' </summary>
    Public _localTurnMacro As MseService.mseBF4TurnMacroDto
    Public _localUserOptions As MseService.mseBF4UserOptionDto 'local userOptions for textupdate
    ''' <summary>
    ''' Every click handler reads this before changing a value. If it or its first settings entry is
    ''' missing, the exception is caught before the value cycles, so the click does nothing.
    ''' </summary>
    Public _clientuser As MseService.mseUserDto 'Client UserObject
    ''' <summary>
    ''' Chooses which shadow image OnPaint draws. Only the control's own MouseEnter and MouseLeave
    ''' change it.
    ''' </summary>
    Private _hover As Boolean = False

#End Region

#Region "Events"

    ''' <summary>
    ''' Raised with the clicked value label or the numeric control as sender, after the new value
    ''' has been written. The host reads the value from that sender.
    ''' </summary>
    Public Event Value_Changed(sender As Object)

#End Region

    ''' <summary>
    ''' InitializeComponent runs first because Init_mse_control overrides the BackColor the designer
    ''' set.
    ''' </summary>
    Public Sub New()

        ' Dieser Aufruf ist für den Designer erforderlich.
        InitializeComponent()

        ' Fügen Sie Initialisierungen nach dem InitializeComponent()-Aufruf hinzu.
        Me.SetStyle(ControlStyles.ResizeRedraw Or ControlStyles.Selectable, True)
        UpdateStyles()

        ' Initialize control
        Init_mse_control()

    End Sub

#Region "Subs"

    ''' <summary>
    ''' Set default values
    ''' </summary>
    Private Sub Init_mse_control()

        Try

            ' Replaces the designer's ControlDarkDark, so anything the skin images do not cover
            ' shows the parent.
            Me.BackColor = Color.Transparent

        Catch ex As Exception


        End Try

    End Sub

    ''' <summary>
    ''' Set client Skin images
    ''' </summary>
    Private Sub SetSkinImages()

        Try

            'Set images
            Dim skinprovider As New mse_SkinProvider
            Dim _opacityfilter As New OpacityFilter
            ' Only the coloured hover shadow passes through this filter. The background and the
            ' black shadow keep full opacity.
            _opacityfilter.opacityvalue = 0.2

            ' The provider and filter are disposed below, but the images they return stay in these
            ' fields and are used on every paint.
            _mse_control_Background = skinprovider.GetBackGround(Mse_BackGround.MK1) 'Set background image
            _mse_control_ShadowBlack = skinprovider.GetSkinextra2ShadowBlack 'Set -shadowimage
            ' Needs _clientuser and at least one mseUserSettings entry. Without them this line
            ' throws, and the Catch leaves the older hover image in place.
            _mse_control_ShadowColor = _opacityfilter.ExecuteFilter(skinprovider.GetSkinextra2ShadowColor(_clientuser.mseUserSettings(0).Skin_LightColor())) 'Set +shadowimage

            _opacityfilter.Dispose()
            _opacityfilter = Nothing
            skinprovider.Dispose()
            skinprovider = Nothing

            'invalidate
            Invalidate()

        Catch ex As Exception


        End Try

    End Sub

    ''' <summary>
    ''' Paint control event
    ''' </summary>
    ''' <param name="e"></param>
    Protected Overrides Sub OnPaint(ByVal e As PaintEventArgs)

        Try

            With e.Graphics

                'Quality
                .SmoothingMode = Drawing2D.SmoothingMode.HighQuality
                .CompositingQuality = Drawing2D.CompositingQuality.HighSpeed

                ' Throws while the background is Nothing, for example before InitClientValues
                ' runs. The Catch then skips all custom drawing.
                Dim _rectangle As Rectangle = New Rectangle(0, 0, _mse_control_Background.Width, _mse_control_Background.Height)
                ' The shadow is drawn first so the background covers it and only its edges show
                ' around the skin.
                If (_hover) Then

                    .DrawImage(_mse_control_ShadowColor, _rectangle) 'shadow lightup 'white image lightup on mouse over

                Else

                    .DrawImage(_mse_control_ShadowBlack, _rectangle) 'basic shadow (dark) 'Black Image allways

                End If

                ' Draw main skin 
                .DrawImage(_mse_control_Background, _rectangle)

                ' corners 
                .DrawImage(_mse_TopLeft_Corner, _rectangle.Left + _marginCorner_small, _rectangle.Top + _marginCorner_small, _cornerWidth, _cornerHeight)
                ' Right-side corners are measured back from the right edge: the corner's width
                ' plus the large margin.
                .DrawImage(_mse_TopRight_Corner, _rectangle.Right - _cornerWidth - _marginCorner_large, _rectangle.Top + _marginCorner_small, _cornerWidth, _cornerHeight)
                .DrawImage(_mse_BottomLeft_Corner, _rectangle.Left + _marginCorner_small, _rectangle.Bottom - _cornerHeight - _marginCorner_large, _cornerWidth, _cornerHeight)
                .DrawImage(_mse_BottomRight_Corner, _rectangle.Right - _cornerWidth - _marginCorner_large, _rectangle.Bottom - _cornerHeight - _marginCorner_large, _cornerWidth, _cornerHeight)

            End With

        Catch ex As Exception


        Finally

            ' Runs in Finally, so the base painting and any Paint handlers still run when the skin
            ' drawing fails.
            MyBase.OnPaint(e)

        End Try

    End Sub

    ''' <summary>
    ''' Init client values
    ''' </summary>
    Public Sub InitClientValues()

        Try

            ' Must come after the host has set _clientuser, which SetSkinImages needs for the
            ' light colour. LoadUserOptions then needs both DTOs.
            SetSkinImages()
            LoadUserOptions()
            Invalidate()

        Catch ex As Exception


        End Try

    End Sub

    ''' <summary>
    ''' Load useroptions from db into UI controls
    ''' </summary>
    Public Sub LoadUserOptions()

        Try
            ' Setting each label's Text fires TextChanged, so the true/false glow colours update
            ' during the load.
            _loading = True
            ' Writes lowercase "true" or "false". oks_enabled_Click compares these texts without
            ' regard to case.
            autoturn_isenabled.Text = _localTurnMacro.Turn_isEnabled.ToString.ToLower

            ' The stored number is shown by its enum name, and that name is the text
            ' turn_mode_Click matches. A value with no enum member shows as digits, which no Case
            ' matches, so clicks then leave the text unchanged.
            turn_mode.Text = CType(_localTurnMacro.Turn_mode, TurnMacroMode).ToString

            light_enabled.Text = _localTurnMacro.LightEffect_Turn_Enable.ToString.ToLower

            effect_type.Text = CType(_localTurnMacro.LightEffect_Turn_Type, mse_LightEffects).ToString

            aim_mode.Text = CType(_localUserOptions.Macro_Aim_Mode, mse_AimMode).ToString

            sniperassault_value.Text = _localUserOptions.SniperAssult_isEnabled.ToString.ToLower
            ' If this assignment raises quickscope_ms.Value_Changed, _loading keeps the change
            ' from being forwarded. The designer limits the control to 1 through 3000.
            quickscope_ms.numericValue = _localUserOptions.SniperAssult_QuickScope

            _loading = False
        Catch ex As Exception
            _loading = False


        End Try

    End Sub

    ''' <summary>
    ''' Set hover state
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    Private Sub mse_control_Keybinding_wasd_MouseEnter(sender As Object, e As EventArgs) Handles Me.MouseEnter

        Try

            ' MouseLeave keeps _hover True while the cursor is over a child label. When the cursor
            ' comes back onto the control, this guard stops the hover sound from playing again.
            If Not _hover Then

                _hover = True

                ' Sound plays only when the user's interface-sound setting is on.
                If _clientuser.mseUserSettings(0).Sound_Interface() Then

                    AudioProvider.Sound.PlayResource("hover", False)

                End If

                Me.Invalidate()

            End If

        Catch ex As Exception


        End Try

    End Sub

    ''' <summary>
    ''' Set hover state
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    Private Sub mse_control_Keybinding_wasd_MouseLeave(sender As Object, e As EventArgs) Handles Me.MouseLeave

        Try

            ' MouseLeave also fires when the cursor moves onto a child label. The screen cursor
            ' position is converted to client coordinates, and the lit state ends only once the
            ' cursor is outside the control's area.
            If Me.DisplayRectangle.Contains(Me.PointToClient(Cursor.Position)) Then
            Else

                'Hover
                _hover = False
                Me.Invalidate()

            End If

        Catch ex As Exception


        End Try

    End Sub

    ''' <summary>
    ''' Select ok element
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    Private Sub oks_enabled_MouseEnter(sender As Object, e As EventArgs) Handles sniperassault_value.MouseEnter, aim_mode.MouseEnter, light_enabled.MouseEnter, turn_mode.MouseEnter, effect_type.MouseEnter, autoturn_isenabled.MouseEnter

        Try

            ' Only the clickable value labels, the ones with hand cursors, play this sound. The
            ' static caption labels do not.
            If _clientuser.mseUserSettings(0).Sound_Interface() Then

                AudioProvider.Sound.PlayResource("hover", False)

            End If


        Catch ex As Exception


        End Try

    End Sub

    ''' <summary>
    ''' Search for true and set color
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    Private Sub oks_enabled_TextChanged(sender As Object, e As EventArgs) Handles sniperassault_value.TextChanged, light_enabled.TextChanged, autoturn_isenabled.TextChanged

        Try

            ' ToLower makes both the loaded "true" and the clicked "True" glow green. Any other
            ' text glows dark red.
            If CType(sender, mseLabel).Text.ToLower = "true" Then

                CType(sender, mseLabel).GlowColor = Color.DarkGreen

            Else

                CType(sender, mseLabel).GlowColor = Color.DarkRed

            End If

        Catch ex As Exception


        End Try

    End Sub

    ''' <summary>
    ''' Swap from true to false
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    Private Sub oks_enabled_Click(sender As Object, e As EventArgs) Handles sniperassault_value.Click, light_enabled.Click, autoturn_isenabled.Click

        Try

            If _clientuser.mseUserSettings(0).Sound_Interface() Then

                AudioProvider.Sound.PlayResource("click", False)

            End If

            ' The new value is True only if the current text is "false". So "true" becomes
            ' "False", "False" becomes "True", and any other text becomes "False". After a click
            ' the text is capitalised, while after loading it is lowercase.
            CType(sender, mseLabel).Text = (CType(sender, mseLabel).Text.ToLower = False.ToString.ToLower).ToString

            ' Clicks are only forwarded to the host when no load is running.
            If _loading Then
            Else

                RaiseEvent Value_Changed(sender)

            End If

        Catch ex As Exception


        End Try

    End Sub

    ''' <summary>
    ''' Turn macro
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    Private Sub turn_mode_Click(sender As Object, e As EventArgs) Handles turn_mode.Click

        Try

            If _clientuser.mseUserSettings(0).Sound_Interface() Then

                AudioProvider.Sound.PlayResource("click", False)

            End If

            Dim _text As String = turn_mode.Text
            ' Each click moves one step through the cycle Left_45, Right_45, Left_90, Right_90,
            ' Left_180, Right_180, Back_360, then back to Left_45.
            Select Case _text

                Case TurnMacroMode.Left_45.ToString
                    turn_mode.Text = TurnMacroMode.Right_45.ToString

                Case TurnMacroMode.Right_45.ToString
                    turn_mode.Text = TurnMacroMode.Left_90.ToString

                Case TurnMacroMode.Left_90.ToString()
                    turn_mode.Text = TurnMacroMode.Right_90.ToString()

                Case TurnMacroMode.Right_90.ToString()
                    turn_mode.Text = TurnMacroMode.Left_180.ToString()

                Case TurnMacroMode.Left_180.ToString()
                    turn_mode.Text = TurnMacroMode.Right_180.ToString()

                Case TurnMacroMode.Right_180.ToString()
                    turn_mode.Text = TurnMacroMode.Back_360.ToString()

                Case TurnMacroMode.Back_360.ToString()
                    turn_mode.Text = TurnMacroMode.Left_45.ToString()


            End Select

            ' Value_Changed is raised even when no Case matched and the text did not change.
            If _loading Then
            Else

                RaiseEvent Value_Changed(sender)

            End If

        Catch ex As Exception


        End Try

    End Sub

    ''' <summary>
    ''' change light effect
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    Private Sub effect_type_Click(sender As Object, e As EventArgs) Handles effect_type.Click

        Try

            If _clientuser.mseUserSettings(0).Sound_Interface() Then

                AudioProvider.Sound.PlayResource("click", False)

            End If

            Dim _text As String = effect_type.Text
            ' Cycles through Flash_1K, Flash_AK, Pulse_1K, Pulse_AK, then back to Flash_1K. The
            ' designer's default text "Pulse" matches no Case, so before loading a click leaves it
            ' unchanged.
            Select Case _text

                Case mse_LightEffects.Flash_1K.ToString
                    effect_type.Text = mse_LightEffects.Flash_AK.ToString

                Case mse_LightEffects.Flash_AK.ToString
                    effect_type.Text = mse_LightEffects.Pulse_1K.ToString

                Case mse_LightEffects.Pulse_1K.ToString()
                    effect_type.Text = mse_LightEffects.Pulse_AK.ToString()

                Case mse_LightEffects.Pulse_AK.ToString()
                    effect_type.Text = mse_LightEffects.Flash_1K.ToString()

            End Select

            If _loading Then
            Else

                RaiseEvent Value_Changed(sender)

            End If

        Catch ex As Exception


        End Try

    End Sub

    ''' <summary>
    ''' change aim mode
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    Private Sub aim_mode_click(sender As Object, e As EventArgs) Handles aim_mode.Click

        Try

            If _clientuser.mseUserSettings(0).Sound_Interface() Then

                AudioProvider.Sound.PlayResource("click", False)

            End If

            Dim _text As String = aim_mode.Text
            ' Swaps between hold and pressed. Any other text stays as it is.
            Select Case _text

                Case mse_AimMode.hold.ToString
                    aim_mode.Text = mse_AimMode.pressed.ToString

                Case mse_AimMode.pressed.ToString
                    aim_mode.Text = mse_AimMode.hold.ToString


            End Select

            If _loading Then
            Else

                RaiseEvent Value_Changed(sender)

            End If

        Catch ex As Exception


        End Try

    End Sub

    ''' <summary>
    ''' Forwards the numeric control itself as the sender, so the host can tell this change apart
    ''' from the label clicks.
    ''' </summary>
    Private Sub quickscope_ms_Value_Changed(sender As mse_small_numeric_Horizontal) Handles quickscope_ms.Value_Changed

        Try

            If _loading Then
            Else

                RaiseEvent Value_Changed(sender)

            End If

        Catch ex As Exception


        End Try

    End Sub

    Private Sub mse_control_AutoTurn_BF4_Load(sender As Object, e As EventArgs) Handles Me.Load

        Try


            ' DoubleBuffered is protected on Control, so reflection with the NonPublic flag is
            ' used to set it on controls this class does not own.
            Dim _type As Type = GetType(Control) 'Speed drawing up
            Dim _propertyInfo As System.Reflection.PropertyInfo = _type.GetProperty("DoubleBuffered", System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.NonPublic)

            ' Walks only the direct children. Controls nested inside quickscope_ms are not
            ' changed.
            For Each ctl As Control In Me.Controls
                ' Leaving the panel straight from a child raises MouseLeave only on that child.
                AddHandler ctl.MouseLeave, AddressOf mse_control_Keybinding_wasd_MouseLeave

                Try
                    ' Each child has its own Try, so one failure does not stop the rest from being
                    ' set.
                    _propertyInfo.SetValue(ctl, True, Nothing)
                Catch ex As Exception

                End Try

            Next


        Catch ex As Exception


        End Try

    End Sub

#End Region

End Class
