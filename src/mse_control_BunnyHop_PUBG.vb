Imports System.ComponentModel

''' <summary>
''' Painting uses only skin images, and the host must set _clientuser and _localBunnyHopMacro before
''' calling InitClientValues, because painting, sounds and loading all read them.
''' </summary>
Class mse_control_BunnyHop_PUBG

    ''' <summary>
    ''' Carries the child control whose value the user changed; it is not raised while _loading is
    ''' set, so filling values from the macro never reports back to the host.
    ''' </summary>
    Public Event Value_Changed(sender As Object)

    ''' <summary>
    ''' Filled by SetSkinImages; until then OnPaint throws on the null background, the exception is
    ''' swallowed, and only the child labels render.
    ''' </summary>
    Private _mse_control_Background As Image = Nothing
    Private _mse_control_ShadowBlack As Image = Nothing
    Private _mse_control_ShadowColor As Image = Nothing
    Public _mse_lightON As Boolean = False

    ''' <summary>
    ''' These corner images are never assigned in this class, so the host must supply them before
    ''' painting; each is drawn at a fixed 20 by 20 size.
    ''' </summary>
    Public _mse_TopRight_Corner As Image = Nothing
    Public _mse_TopLeft_Corner As Image = Nothing
    Public _mse_BottomRight_Corner As Image = Nothing
    Public _mse_BottomLeft_Corner As Image = Nothing

    ''' <summary>
    ''' Top and left corners sit 6 pixels in from the edge, right and bottom ones 14 plus the corner
    ''' size: on a 425-wide background the top-right corner starts at x = 425 - 20 - 14 = 391.
    ''' </summary>
    Private _marginCorner_small As Integer = 6
    Private _marginCorner_large As Integer = 14
    Private _cornerWidth As Integer = 20
    Private _cornerHeight As Integer = 20


    Const CS_DROPSHADOW As Integer = 131072

    ''' <summary>
    ''' Set by LoadReviveMacro so that the change handlers skip Value_Changed while values are
    ''' written in code.
    ''' </summary>
    Private _loading As Boolean = False

    Public _localBunnyHopMacro As MseService.msePUBGBunnyHopDto
    Public _clientuser As MseService.mseUserDto

    ''' <summary>
    ''' Selects the coloured shadow in OnPaint; MouseEnter sets it and MouseLeave clears it.
    ''' </summary>
    Private _hover As Boolean = False

    Protected Overrides ReadOnly Property CreateParams() As CreateParams
        Get
            ' Starts from the base parameters so existing styles are kept, then ORs one extra
            ' extended-style flag in.
            Dim cp As CreateParams = MyBase.CreateParams
            cp.ExStyle = cp.ExStyle Or 33554432
            Return cp
        End Get
    End Property

    Sub New()

        ' This call is required by the designer.
        InitializeComponent()

        SetStyle(CType(0, ControlStyles), True)
        UpdateStyles()

        Init_mse_control()
    End Sub
    Private Sub Init_mse_control()
        Try
            Me.BackColor = Color.Transparent
        Catch ex As Exception
        End Try
    End Sub

    Private Sub SetSkinImages()
        Try
            Dim _Skin As New Mse_LocalDB.mse_SkinProvider
            Dim filter As New Mse_LocalDB.OpacityFilter
            ' Applied only to the coloured shadow, so the hover glow is drawn faint.
            filter.opacityvalue = 0.2


            _mse_control_Background = _Skin.GetBackGround(Mse_LocalDB.mse_BackGround.Background_25)
            _mse_control_ShadowBlack = _Skin.GetSkinextra2ShadowBlack
            ' Uses the light colour of the first user settings entry; a null user or empty
            ' settings list throws here and leaves the images unset.
            _mse_control_ShadowColor = filter.ExecuteFilter(_Skin.GetSkinextra2ShadowColor(_clientuser.mseUserSettings(0).Skin_LightColor))

            ' The filter and provider are released once the images exist; the produced images are
            ' kept in the fields.
            filter.Dispose()
            filter = Nothing
            _Skin.Dispose()
            _Skin = Nothing
            Me.Invalidate()

        Catch ex As Exception
        End Try
    End Sub

    Protected Overrides Sub OnPaint(e As System.Windows.Forms.PaintEventArgs)
        Try
            Dim g As Graphics = e.Graphics
            g.SmoothingMode = Drawing2D.SmoothingMode.HighQuality
            g.CompositingQuality = Drawing2D.CompositingQuality.HighSpeed

            ' Sized from the background image, not the control, so every layer shares the
            ' background's dimensions.
            Dim skinRectangle As New Rectangle(0, 0, _mse_control_Background.Width, _mse_control_Background.Height)

            ' The shadow goes first so the background covers it, leaving only its edges visible.
            If _hover Then
                g.DrawImage(_mse_control_ShadowColor, skinRectangle)
            Else
                g.DrawImage(_mse_control_ShadowBlack, skinRectangle)
            End If
            g.DrawImage(_mse_control_Background, skinRectangle)
            g.DrawImage(_mse_TopLeft_Corner, skinRectangle.Left + _marginCorner_small, skinRectangle.Top + _marginCorner_small, _cornerWidth, _cornerHeight)
            g.DrawImage(_mse_TopRight_Corner, (skinRectangle.Right - _cornerWidth) - _marginCorner_large, skinRectangle.Top + _marginCorner_small, _cornerWidth, _cornerHeight)
            g.DrawImage(_mse_BottomLeft_Corner, skinRectangle.Left + _marginCorner_small, (skinRectangle.Bottom - _cornerHeight) - _marginCorner_large, _cornerWidth, _cornerHeight)
            g.DrawImage(_mse_BottomRight_Corner, (skinRectangle.Right - _cornerWidth) - _marginCorner_large, (skinRectangle.Bottom - _cornerHeight) - _marginCorner_large, _cornerWidth, _cornerHeight)

        Catch ex As Exception
        Finally
            ' Runs even when an image is missing, so the base paint and the Paint event still
            ' happen.
            MyBase.OnPaint(e)
        End Try
    End Sub

    Public Sub InitClientValues()
        Try
            ' Skin images come first because painting needs them, then the values are loaded.
            SetSkinImages()
            LoadReviveMacro()
            Me.Invalidate()
        Catch ex As Exception
        End Try
    End Sub

    Public Sub LoadReviveMacro()
        Try
            _loading = True
            ' Boolean.ToString gives "True" or "False", lowercased to match the designer default
            ' and the lowercase comparisons in the label handlers.
            bunnyhop_enabled.Text = _localBunnyHopMacro.BunnyHop_isEnabled.ToString.ToLower
            bunnyhop_time_ms.numericValue = _localBunnyHopMacro.BunnyHop_Delay
            light_enabled.Text = _localBunnyHopMacro.LightEffect_BunnyHop_Enable.ToString.ToLower
            ' The stored number is shown as its mse_LightEffects name; a value with no defined
            ' member shows as digits, which effect_type_Click's cycle does not match.
            effect_type.Text = CType(_localBunnyHopMacro.LightEffect_BunnyHop_Type, mse_LightEffects).ToString
        Catch ex As Exception
        Finally
            _loading = False
        End Try
    End Sub

    Private Sub mse_control_Keybinding_MouseEnter(sender As Object, e As EventArgs) Handles MyBase.MouseEnter
        Try
            ' Only the first entry plays the sound and repaints; repeated enters while highlighted
            ' do nothing.
            If Not _hover Then
                _hover = True
                If _clientuser.mseUserSettings(0).Sound_Interface Then
                    Mse_LocalDB.AudioProvider.Sound.PlayResource("hover", False)
                End If
                Me.Invalidate()
            End If
        Catch ex As Exception
        End Try
    End Sub

    Private Sub mse_control_Keybinding_MouseLeave(sender As Object, e As EventArgs) Handles MyBase.MouseLeave
        Try
            ' MouseLeave also fires when the pointer moves onto a child label, so the highlight is
            ' cleared only when the cursor has really left the panel.
            If Not Me.DisplayRectangle.Contains((Me.PointToClient(Cursor.Position))) Then
                _hover = False
                Me.Invalidate()
            End If
        Catch ex As Exception
        End Try
    End Sub

    Private Sub Push_MouseEnter(sender As Object, e As EventArgs) Handles light_enabled.MouseEnter, bunnyhop_enabled.MouseEnter, effect_type.MouseEnter
        Try
            If _clientuser.mseUserSettings(0).Sound_Interface Then
                Mse_LocalDB.AudioProvider.Sound.PlayResource("hover", False)
            End If

        Catch ex As Exception
        End Try
    End Sub

    Private Sub Push_TextChanged(sender As Object, e As EventArgs) Handles light_enabled.TextChanged, bunnyhop_enabled.TextChanged
        Try
            ' Also runs when LoadReviveMacro sets the text, so the glow always follows the value:
            ' green for true, red otherwise.
            If CType(sender, mseLabel).Text.ToLower = "true" Then
                CType(sender, mseLabel).GlowColor = Color.DarkGreen
            Else
                CType(sender, mseLabel).GlowColor = Color.DarkRed
            End If

        Catch ex As Exception
        End Try
    End Sub

    Private Sub Push_Click(sender As Object, e As EventArgs) Handles light_enabled.Click, bunnyhop_enabled.Click
        Try

            If _clientuser.mseUserSettings(0).Sound_Interface Then
                Mse_LocalDB.AudioProvider.Sound.PlayResource("click", False)
            End If

            ' Toggles by testing whether the text equals "false": for "true" the test gives False,
            ' and the text becomes "False"; later comparisons lowercase it, so the capital letter
            ' is harmless.
            CType(sender, mseLabel).Text = (CType(sender, mseLabel).Text.ToLower = False.ToString.ToLower).ToString
            If Not _loading Then
                RaiseEvent Value_Changed(sender)
            End If

        Catch ex As Exception
        End Try
    End Sub

    Private Sub numeric_value_changed(sender As mse_small_numeric_Horizontal) Handles bunnyhop_time_ms.Value_Changed
        Try
            If Not _loading Then
                RaiseEvent Value_Changed(sender)
            End If
        Catch ex As Exception
        End Try
    End Sub

    Private Sub effect_type_Click(sender As Object, e As EventArgs) Handles effect_type.Click
        Try
            If _clientuser.mseUserSettings(0).Sound_Interface Then
                Mse_LocalDB.AudioProvider.Sound.PlayResource("click", False)
            End If

            ' Cycles Flash_1K, Flash_AK, Pulse_1K, Pulse_AK, then back; text matching none of the
            ' four stays as it is, yet Value_Changed is still raised.
            Select Case effect_type.Text
                Case mse_LightEffects.Flash_1K.ToString
                    effect_type.Text = mse_LightEffects.Flash_AK.ToString
                Case mse_LightEffects.Flash_AK.ToString
                    effect_type.Text = mse_LightEffects.Pulse_1K.ToString
                Case mse_LightEffects.Pulse_1K.ToString
                    effect_type.Text = mse_LightEffects.Pulse_AK.ToString
                Case mse_LightEffects.Pulse_AK.ToString
                    effect_type.Text = mse_LightEffects.Flash_1K.ToString
            End Select

            If Not _loading Then
                RaiseEvent Value_Changed(sender)
            End If
        Catch ex As Exception
        End Try
    End Sub

    Private Sub mse_control_Revive_PUBG_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        Try
            ' DoubleBuffered is protected on Control, so it is reached by reflection and set on
            ' each direct child to cut flicker; a failure on one child is ignored and the loop
            ' goes on.
            Dim doubleBufferPropertyInfo As Reflection.PropertyInfo = GetType(Control).GetProperty("DoubleBuffered", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic)

            For Each ctl As Control In Me.Controls
                ' Leaving the panel straight from a child raises MouseLeave only on that child.
                AddHandler ctl.MouseLeave, AddressOf mse_control_Keybinding_MouseLeave
                Try
                    doubleBufferPropertyInfo.SetValue(ctl, True, Nothing)
                Catch ex As Exception
                End Try
            Next

        Catch ex As Exception
        End Try
    End Sub

End Class
