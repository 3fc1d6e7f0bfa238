Imports DORMELIO.MseService

Public Class mse_control_AimMode_macro_PUBG

    ''' <summary>
    ''' Raised for user edits only. The sender is the numeric control that changed, or the enabled
    ''' label after it was clicked. Nothing is raised while _loading is True.
    ''' </summary>
    Public Event Value_Changed(sender As Object)

    ''' <summary>
    ''' Adding WS_EX_COMPOSITED makes Windows paint this control and its children together, bottom
    ''' to top, in one buffered pass. That reduces flicker when transparent child labels sit over
    ''' the custom-painted background.
    ''' </summary>
    Protected Overrides ReadOnly Property CreateParams() As System.Windows.Forms.CreateParams
        Get
            Dim cp As CreateParams
            cp = MyBase.CreateParams
            cp.ExStyle = cp.ExStyle Or &H2000000
            'WS_EX_COMPOSITED
            Return cp
        End Get
    End Property

#Region "KeySequence"

    'GRAPHIC
    Dim _mse_control_Background As Image = Nothing
    ''' <summary>
    ''' OnPaint draws this shadow under the background when _hover is False.
    ''' </summary>
    Dim _mse_control_ShadowBlack As Image = Nothing
    ''' <summary>
    ''' Glow version of the shadow, drawn instead of the black one when _hover is True. It is tinted
    ''' with the user's light colour and made faint by the opacity filter.
    ''' </summary>
    Dim _mse_control_ShadowColor As Image = Nothing
    Public _mse_lightON As Boolean = False
    ''' <summary>
    ''' Assigned from outside this class. OnPaint draws these after the background. If one is
    ''' Nothing, DrawImage throws, the catch stops that paint, and any corners after it are not
    ''' drawn.
    ''' </summary>
    Public _mse_TopRight_Corner As Image = Nothing
    Public _mse_TopLeft_Corner As Image = Nothing
    Public _mse_BottomRight_Corner As Image = Nothing
    Public _mse_BottomLeft_Corner As Image = Nothing
    ''' <summary>
    ''' Small margin insets the corners from the left and top edges; the large margin insets them
    ''' from the right and bottom edges. With a 200x190 background, the top-left corner lands at
    ''' (6,6) and the bottom-right corner at (200-15-14, 190-15-14) = (171,161).
    ''' </summary>
    Private _marginCorner_small As Integer = 6
    Private _marginCorner_large As Integer = 14
    Private _cornerWidth As Integer = 15
    Private _cornerHeight As Integer = 15

    'PARAMS
    Const CS_DROPSHADOW = &H20000
    ''' <summary>
    ''' Set only by LoadNormalMacro. It stops the programmatic writes to the numeric controls from
    ''' being reported as user changes.
    ''' </summary>
    Dim _loading As Boolean = False
    ''' <summary>
    ''' _localMacro, _typeMacro and _clientuser must be set before InitClientValues is called. The
    ''' sound handlers and SetSkinImages read _clientuser.mseUserSettings(0), so a missing user ends
    ''' those handlers in their catch blocks.
    ''' </summary>
    Public _localMacro As msePUBGMacroDto
    Public _typeMacro As mse_submain_Configure_PUBG.Type_Macro_Pubg
    Public _clientuser As mseUserDto

#End Region

    Public Sub New()
        ' This call is required by the designer.
        InitializeComponent()
        ' Add any initialization after the InitializeComponent() call.
        Me.SetStyle(ControlStyles.OptimizedDoubleBuffer Or ControlStyles.AllPaintingInWmPaint Or ControlStyles.UserPaint Or ControlStyles.SupportsTransparentBackColor, True)
        Me.UpdateStyles()
        ' Runs after InitializeComponent, so the transparent BackColor replaces the designer's
        ' ControlDarkDark.
        Init_mse_control()



    End Sub

#Region "INIT"

    Private Sub Init_mse_control()
        Try
            Me.BackColor = Color.Transparent

        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' Loads the three images that OnPaint needs, then disposes the provider and the filter. If any
    ''' step throws, the remaining fields stay Nothing and OnPaint draws nothing custom.
    ''' </summary>
    Private Sub SetSkinImages()

        Try

            Dim myskinprovider As New Mse_LocalDB.mse_SkinProvider
            Dim opfilter As New Mse_LocalDB.OpacityFilter
            ' 0.2 keeps the coloured glow faint, so it reads as a soft halo behind the background.
            opfilter.opacityvalue = 0.2F

            ' Graphic Init
            _mse_control_Background = myskinprovider.GetBackGround(Mse_LocalDB.mse_BackGround.Background)

            _mse_control_ShadowBlack = myskinprovider.GetSkinAimModeShadowBlack()

            _mse_control_ShadowColor = opfilter.ExecuteFilter(myskinprovider.GetSkinAimModeShadowColor(_clientuser.mseUserSettings(0).Skin_LightColor))

            opfilter.Dispose()
            opfilter = Nothing
            myskinprovider.Dispose()
            myskinprovider = Nothing


            Me.Invalidate()

        Catch ex As Exception

        End Try

    End Sub

    Protected Overrides Sub OnPaint(ByVal e As System.Windows.Forms.PaintEventArgs)
        Try
            Dim g As Graphics = e.Graphics
            g.SmoothingMode = Drawing2D.SmoothingMode.HighQuality
            g.CompositingQuality = Drawing2D.CompositingQuality.HighSpeed
            ' Sizes the drawing from the background image rather than from the control. The
            ' shadow, background and corners all share this rectangle. A Nothing background throws
            ' here, yet the Finally block still calls the base paint.
            Dim myrect As New Rectangle(0, 0, _mse_control_Background.Width, _mse_control_Background.Height)
            If _hover = True Then
                g.DrawImage(_mse_control_ShadowColor, myrect)
            Else
                g.DrawImage(_mse_control_ShadowBlack, myrect)
            End If

            g.DrawImage(_mse_control_Background, myrect)


            g.DrawImage(_mse_TopLeft_Corner, New Rectangle(myrect.Left + _marginCorner_small, myrect.Top + _marginCorner_small, _cornerWidth, _cornerHeight))
            g.DrawImage(_mse_TopRight_Corner, New Rectangle(myrect.Right - _cornerWidth - _marginCorner_large, myrect.Top + _marginCorner_small, _cornerWidth, _cornerHeight))

            g.DrawImage(_mse_BottomLeft_Corner, New Rectangle(myrect.Left + _marginCorner_small, myrect.Bottom - _cornerHeight - _marginCorner_large, _cornerWidth, _cornerHeight))
            g.DrawImage(_mse_BottomRight_Corner, New Rectangle(myrect.Right - _cornerWidth - _marginCorner_large, myrect.Bottom - _cornerHeight - _marginCorner_large, _cornerWidth, _cornerHeight))

        Catch ex As Exception
        Finally
            MyBase.OnPaint(e)
        End Try

    End Sub

    ''' <summary>
    ''' The order matters: images first, then the slot's values, then a repaint that uses both.
    ''' </summary>
    Public Sub InitClientValues()
        Try

            Me.SetSkinImages()
            Me.LoadNormalMacro()

            Me.Invalidate()

        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' Copies one weapon slot's fields from _localMacro into the editors. A _typeMacro value other
    ''' than Primary, Secondary or SideArm leaves the editors unchanged.
    ''' </summary>
    Public Sub LoadNormalMacro()
        Try

            _loading = True

            If _typeMacro = mse_submain_Configure_PUBG.Type_Macro_Pubg.Primary Then

                Me.x_value.numericValue = _localMacro.Primary_AimMode_X
                Me.y_value.numericValue = _localMacro.Primary_AimMode_Y

                Me.reload_value.numericValue = _localMacro.Primary_AutoReload_value

                ' Boolean.ToString gives "True" or "False", lowered to match the text the
                ' TextChanged handler checks for.
                Me.lbl_AimMode_isenabled_value.Text = _localMacro.Primary_AimMode_isEnabled.ToString.ToLower

            ElseIf _typeMacro = mse_submain_Configure_PUBG.Type_Macro_Pubg.Secondary Then

                Me.x_value.numericValue = _localMacro.Secondary_AimMode_X
                Me.y_value.numericValue = _localMacro.Secondary_AimMode_Y

                Me.reload_value.numericValue = _localMacro.Secondary_AutoReload_value

                Me.lbl_AimMode_isenabled_value.Text = _localMacro.Secondary_AimMode_isEnabled.ToString.ToLower
            ElseIf _typeMacro = mse_submain_Configure_PUBG.Type_Macro_Pubg.SideArm Then

                Me.x_value.numericValue = _localMacro.SideArm_AimMode_X
                Me.y_value.numericValue = _localMacro.SideArm_AimMode_Y

                Me.reload_value.numericValue = _localMacro.SideArm_AutoReload_value

                Me.lbl_AimMode_isenabled_value.Text = _localMacro.SideArm_AimMode_isEnabled.ToString.ToLower
            End If

        Catch ex As Exception

        Finally
            _loading = False
        End Try

    End Sub

#End Region

#Region "LOCAL EVENTS"

    ''' <summary>
    ''' Read by OnPaint to choose the glow or the black shadow.
    ''' </summary>
    Dim _hover As Boolean = False

    Private Sub mse_control_MouseEnter(sender As Object, e As EventArgs) Handles Me.MouseEnter
        Try


            ' Keeps the hover sound from replaying when MouseEnter fires again before a real
            ' leave. That happens when MouseLeave returned early because the pointer was still
            ' inside.
            If _hover = True Then Exit Sub
            _hover = True


            If _clientuser.mseUserSettings(0).Sound_Interface Then
                Mse_LocalDB.AudioProvider.Sound.PlayResource("hover", False)
            End If

            Me.Invalidate()

        Catch ex As Exception

        End Try

    End Sub

    Private Sub mse_control_MouseLeave(sender As Object, e As EventArgs) Handles Me.MouseLeave
        Try

            ' MouseLeave also fires when the pointer moves onto a child control. This check keeps
            ' the glow on until the pointer really exits the control's area.
            If Me.DisplayRectangle.Contains(Me.PointToClient(Control.MousePosition)) Then Exit Sub
            _hover = False


            Me.Invalidate()

        Catch ex As Exception

        End Try

    End Sub

#End Region

    ''' <summary>
    ''' One handler serves all three numeric editors and passes along whichever one changed.
    ''' </summary>
    Private Sub x_value_Value_Changed(sender As mse_small_numeric_Horizontal) Handles x_value.Value_Changed, reload_value.Value_Changed, y_value.Value_Changed
        Try
            If Not _loading Then RaiseEvent Value_Changed(sender)
        Catch ex As Exception

        End Try

    End Sub

    Private Sub lbl_AimMode_isenabled_value_Click(sender As Object, e As EventArgs) Handles lbl_AimMode_isenabled_value.Click
        Try
            If _clientuser.mseUserSettings(0).Sound_Interface Then Mse_LocalDB.AudioProvider.Sound.PlayResource("click", False)
            With CType(sender, mseLabel)
                ' The comparison yields a Boolean, which VB turns into "True" or "False" text. For
                ' example, "false" gives True and becomes "True"; any other text becomes "False".
                ' The new text then sets the glow colour through TextChanged.
                .Text = .Text.ToLower = (False).ToString.ToLower
            End With
            If Not _loading Then
                RaiseEvent Value_Changed(sender)
            End If

        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' The check ignores case, so both the loaded "true" and the toggled "True" turn the glow
    ''' green.
    ''' </summary>
    Private Sub lbl_AimMode_isenabled_value_TextChanged(sender As Object, e As EventArgs) Handles lbl_AimMode_isenabled_value.TextChanged
        Try
            If CType(sender, mseLabel).Text.ToLower = "true" Then
                CType(sender, mseLabel).GlowColor = Color.DarkGreen
            Else
                CType(sender, mseLabel).GlowColor = Color.DarkRed
            End If
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' 12 brightens the glow while the pointer is over the label. MouseLeave puts it back to the
    ''' designer's 9.
    ''' </summary>
    Private Sub lbl_AimMode_isenabled_value_MouseEnter(sender As Object, e As EventArgs) Handles lbl_AimMode_isenabled_value.MouseEnter
        Try
            If _clientuser.mseUserSettings(0).Sound_Interface Then Mse_LocalDB.AudioProvider.Sound.PlayResource("hover", False)

            CType(sender, mseLabel).Glow = 12
        Catch ex As Exception

        End Try
    End Sub

    Private Sub lbl_AimMode_isenabled_value_MouseLeave(sender As Object, e As EventArgs) Handles lbl_AimMode_isenabled_value.MouseLeave
        Try
            CType(sender, mseLabel).Glow = 9


        Catch ex As Exception

        End Try
    End Sub

    Private Sub mse_control_AimMode_macro_PUBG_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            ' DoubleBuffered is protected on Control, so it is reached through reflection with the
            ' NonPublic and Instance flags.
            Dim propertyInfo As System.Reflection.PropertyInfo =
          GetType(System.Windows.Forms.Control).GetProperty(
            "DoubleBuffered",
            System.Reflection.BindingFlags.Instance Or
          System.Reflection.BindingFlags.NonPublic
          )

            ' Only direct children are covered, not controls nested inside them. The inner Try
            ' lets one failing child be skipped without stopping the rest.
            For Each ctrl As System.Windows.Forms.Control In Controls
                ' Leaving the panel straight from a child raises MouseLeave only on that child.
                AddHandler ctrl.MouseLeave, AddressOf mse_control_MouseLeave
                Try
                    propertyInfo.SetValue(ctrl, True, Nothing)
                Catch ex As Exception

                End Try
            Next
        Catch ex As Exception

        End Try
    End Sub
End Class
