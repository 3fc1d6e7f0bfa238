Imports Mse_LocalDB

''' <summary>
''' Gives a game profile's options as clickable labels whose Text reads "true" or "false", plus one
''' label that cycles light-effect names. The host must set _clientuser and _localUserOptions before
''' calling InitClientValues. Every click and hover handler reads _clientuser.mseUserSettings(0),
''' and any exception is swallowed by its Try block.
''' </summary>
Public Class mse_control_UserOptions_BF3

#Region "CLASS DECLARATIONS"
#Region "Events"
    ''' <summary>
    ''' Raised with the clicked label as sender, after its text has changed, so the host reads the
    ''' new value from the label. It is not raised while _loading is True.
    ''' </summary>
    Public Event Value_Changed(sender As Object)
#End Region

#Region "Properties"
    'Optimize for bitmap buffer
    Protected Overrides ReadOnly Property CreateParams() As CreateParams
        Get
            Dim cp As CreateParams = MyBase.CreateParams
            ' ORs in WS_EX_COMPOSITED, so Windows paints this control and its children
            ' bottom-to-top through one off-screen buffer. This stops the glowing, shadowed labels
            ' from flickering when they repaint.
            cp.ExStyle = cp.ExStyle Or &H2000000
            Return cp
        End Get
    End Property
#End Region

#Region "Fields"
    'Skin Image
    Dim _mse_control_Background As Image = Nothing
    ''' <summary>
    ''' OnPaint draws this black shadow under the background, and swaps in the coloured one while
    ''' _hover is True.
    ''' </summary>
    Dim _mse_control_ShadowBlack As Image = Nothing
    Dim _mse_control_ShadowColor As Image = Nothing

    'Skin Values
    Public _mse_lightON As Boolean = False

    'Images TopLeft Corner
    Public _mse_TopRight_Corner As Image = Nothing
    ''' <summary>
    ''' The host assigns these corners; SetSkinImages does not. OnPaint draws all four, so if one is
    ''' Nothing the paint stops at that corner.
    ''' </summary>
    Public _mse_TopLeft_Corner As Image = Nothing
    Public _mse_BottomRight_Corner As Image = Nothing
    Public _mse_BottomLeft_Corner As Image = Nothing
    ''' <summary>
    ''' Corner geometry in pixels. On a 425-pixel-wide background the right corners start at x = 425
    ''' - 20 - 14 = 391, so they sit 14 pixels in from the edge, while the left corners sit 6 pixels
    ''' in.
    ''' </summary>
    Dim _marginCorner_small As Integer = 6
    Dim _marginCorner_large As Integer = 14
    Dim _cornerWidth As Integer = 20
    Dim _cornerHeight As Integer = 20

    Const CS_DROPSHADOW As Integer = &H20000
    ''' <summary>
    ''' True only while LoadUserOptions writes stored values into the labels, so that loading is not
    ''' reported to the host as a user change.
    ''' </summary>
    Dim _loading As Boolean = False
    Public _localUserOptions As MseService.mseBF3UserOptionDto
    Public _clientuser As MseService.mseUserDto
    Dim _hover As Boolean = False
#End Region

#End Region

#Region "CONSTRUCTOR"
    Public Sub New()

        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        Me.SetStyle(ControlStyles.ResizeRedraw Or ControlStyles.SupportsTransparentBackColor, True)
        Me.UpdateStyles()

        ' Runs after InitializeComponent, so the labels already exist when the control's own setup
        ' runs.
        Init_mse_control()
    End Sub

#End Region

#Region "Private Subs"
    Private Sub Init_mse_control()
        Try
            Me.BackColor = Color.Transparent
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Cycles Flash_1K → Flash_AK → Pulse_1K → Pulse_AK → Flash_1K by comparing the label text with
    ''' the enum member names. Text that matches none of them is left as it is, but Value_Changed is
    ''' still raised.
    ''' </summary>
    Private Sub effect_type_Click(sender As Object, e As EventArgs) Handles effect_type.Click
        Try
            If _clientuser.mseUserSettings(0).Sound_Interface = True Then
                Mse_LocalDB.AudioProvider.Sound.PlayResource("click", False)
            End If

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

            If Me._loading = False Then
                RaiseEvent Value_Changed(sender)
            End If
        Catch ex As Exception

        End Try
    End Sub
#End Region

#Region "Public Subs"

#Region "Drawing"


    ''' <summary>
    ''' Builds the background and both shadows from the skin provider. The coloured shadow uses the
    ''' user's Skin_LightColor, then goes through an opacity filter at 0.2, so the hover glow stays
    ''' faint.
    ''' </summary>
    Private Sub SetSkinImages()
        Try
            Dim skindrawing As Mse_LocalDB.mse_SkinProvider = New Mse_LocalDB.mse_SkinProvider()
            Dim opacfilter As New Mse_LocalDB.OpacityFilter
            opacfilter.opacityvalue = 0.2F
            _mse_control_Background = skindrawing.GetBackGround(Mse_LocalDB.mse_BackGround.Background_002)
            _mse_control_ShadowBlack = skindrawing.GetSkinextra2ShadowBlack()
            _mse_control_ShadowColor = opacfilter.ExecuteFilter(skindrawing.GetSkinextra2ShadowColor(_clientuser.mseUserSettings(0).Skin_LightColor))


            opacfilter.Dispose()
            opacfilter = Nothing

            skindrawing.Dispose()
            skindrawing = Nothing
            Me.Invalidate()
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Draws the shadow first, then the background over it, then the corners on top. The rectangle
    ''' takes the background image's size, not the control's size. If an image is missing, the
    ''' exception skips the remaining draws.
    ''' </summary>
    Protected Overrides Sub OnPaint(ByVal e As System.Windows.Forms.PaintEventArgs)
        Try
            Dim graphics = e.Graphics
            graphics.SmoothingMode = Drawing2D.SmoothingMode.HighQuality
            graphics.CompositingQuality = Drawing2D.CompositingQuality.HighSpeed

            Dim rectangle As New Rectangle(0, 0, _mse_control_Background.Width, _mse_control_Background.Height)
            If Me._hover = True Then
                graphics.DrawImage(_mse_control_ShadowColor, rectangle)
            Else
                graphics.DrawImage(_mse_control_ShadowBlack, rectangle)
            End If
            graphics.DrawImage(_mse_control_Background, rectangle)

            graphics.DrawImage(_mse_TopLeft_Corner, rectangle.Left + Me._marginCorner_small, rectangle.Top + Me._marginCorner_small, Me._cornerWidth, Me._cornerHeight)
            graphics.DrawImage(_mse_TopRight_Corner, rectangle.Right - Me._cornerWidth - _marginCorner_large, rectangle.Top + Me._marginCorner_small, Me._cornerWidth, Me._cornerHeight)
            graphics.DrawImage(_mse_BottomLeft_Corner, rectangle.Left + Me._marginCorner_small, rectangle.Bottom - _cornerHeight - _marginCorner_large, Me._cornerWidth, Me._cornerHeight)
            graphics.DrawImage(_mse_BottomRight_Corner, rectangle.Right - Me._cornerWidth - _marginCorner_large, rectangle.Bottom - _cornerHeight - _marginCorner_large, Me._cornerWidth, Me._cornerHeight)

        Catch ex As Exception

        Finally
            ' Runs even after a failed draw, so the base class still raises Paint.
            MyBase.OnPaint(e)
        End Try

    End Sub


#End Region

#Region "Load"
    ''' <summary>
    ''' Skin images must be built before the options load, because both depend on _clientuser and
    ''' the repaint needs the images.
    ''' </summary>
    Public Sub InitClientValues()
        Try
            SetSkinImages()
            LoadUserOptions()
            Me.Invalidate()
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Writes each stored Boolean as lowercase text. Each change fires Push_TextChanged, which sets
    ''' the label's green or red glow.
    ''' </summary>
    Public Sub LoadUserOptions()
        Try
            _loading = True
            oks_enabled.Text = _localUserOptions.Macro_OneKeyStart_Enabled.ToString.ToLower
            okn_Enabled.Text = _localUserOptions.Macro_OneKeyNormal.ToString.ToLower
            oka_Enabled.Text = _localUserOptions.Macro_OneKeyAutoburst.ToString.ToLower
            getPrimary.Text = _localUserOptions.Macro_GetPrimary.ToString.ToLower
            getSecondary.Text = _localUserOptions.Macro_GetSecondary.ToString.ToLower
            light_enabled.Text = _localUserOptions.LightEffect_OneStart_Enable.ToString.ToLower
            ' The stored number is shown as its mse_LightEffects name. effect_type_Click can only
            ' cycle from one of the four names it compares against.
            effect_type.Text = CType(_localUserOptions.LightEffect_OneStart_Type, mse_LightEffects).ToString
            shoot_the_thrill.Text = _localUserOptions.LighEffect_ShootTheThrill_Enabled.ToString.ToLower
        Catch ex As Exception

        Finally
            _loading = False
        End Try
    End Sub
#End Region

#Region "Filter"
    ''' <summary>
    ''' _hover makes the hover sound and the repaint happen once per entry, not each time the
    ''' pointer re-enters from a child label.
    ''' </summary>
    Private Sub mse_control_Keybinding_wasd_MouseEnter(sender As Object, e As EventArgs) Handles Me.MouseEnter
        Try
            If Me._hover = False Then
                Me._hover = True
                If _clientuser.mseUserSettings(0).Sound_Interface = True Then
                    Mse_LocalDB.AudioProvider.Sound.PlayResource("hover", False)
                End If
                Me.Invalidate()
            End If
        Catch ex As Exception

        End Try
    End Sub

    Private Sub mse_control_Keybinding_wasd_MouseLeave(sender As Object, e As EventArgs) Handles Me.MouseLeave
        Try
            ' MouseLeave also fires when the pointer moves onto a child label. Checking the cursor
            ' against DisplayRectangle keeps the coloured shadow on until the pointer really
            ' leaves the panel.
            If Me.DisplayRectangle.Contains(Me.PointToClient(Windows.Forms.Cursor.Position)) Then
                'Still inside the control
            Else
                'really left the control
                Me._hover = False
                Me.Invalidate()
            End If

        Catch ex As Exception

        End Try
    End Sub
#End Region


#Region "EVENTS"
    ''' <summary>
    ''' Plays the hover sound for each clickable label on its own, without touching _hover or the
    ''' shadow.
    ''' </summary>
    Private Sub Push_MouseEnter(sender As Object, e As EventArgs) Handles oka_Enabled.MouseEnter, oks_enabled.MouseEnter, okn_Enabled.MouseEnter, getPrimary.MouseEnter, getSecondary.MouseEnter, effect_type.MouseEnter, light_enabled.MouseEnter, shoot_the_thrill.MouseEnter
        Try
            If _clientuser.mseUserSettings(0).Sound_Interface = True Then
                Mse_LocalDB.AudioProvider.Sound.PlayResource("hover", False)
            End If
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' The comparison ignores case, so both "true" and "True" glow DarkGreen. effect_type is not
    ''' handled here, so it keeps its designer glow.
    ''' </summary>
    Private Sub Push_TextChanged(sender As Object, e As EventArgs) Handles shoot_the_thrill.TextChanged, oka_Enabled.TextChanged, oks_enabled.TextChanged, okn_Enabled.TextChanged, getPrimary.TextChanged, getSecondary.TextChanged, light_enabled.TextChanged
        Try
            If CType(sender, mseLabel).Text.ToLower = "true" Then
                CType(sender, mseLabel).GlowColor = Color.DarkGreen
            Else
                CType(sender, mseLabel).GlowColor = Color.DarkRed
            End If
        Catch ex As Exception

        End Try
    End Sub

    Private Sub Push_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles shoot_the_thrill.Click, oka_Enabled.Click, oks_enabled.Click, okn_Enabled.Click, light_enabled.Click
        Try
            If _clientuser.mseUserSettings(0).Sound_Interface = True Then
                Mse_LocalDB.AudioProvider.Sound.PlayResource("click", False)
            End If

            Dim newValue As Boolean = False
            ' newValue becomes True only when the text reads "false". For example, "true" → False
            ' and "false" → True, so the click toggles the value. Any other text becomes False.
            newValue = CType(sender, mseLabel).Text.ToLower = newValue.ToString.ToLower
            ' Boolean.ToString gives "True" or "False" with a capital letter. The case-insensitive
            ' comparisons elsewhere accept this.
            CType(sender, mseLabel).Text = newValue.ToString
            If Me._loading = False Then
                RaiseEvent Value_Changed(sender)
            End If
        Catch ex As Exception

        End Try
    End Sub

    Private Sub getSecondary_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles getSecondary.Click
        Try
            If _clientuser.mseUserSettings(0).Sound_Interface = True Then
                Mse_LocalDB.AudioProvider.Sound.PlayResource("click", False)
            End If
            ' Flips the secondary value. The primary value is then set to the opposite of the new
            ' secondary value. For example, secondary "true" becomes "False", and primary becomes
            ' "True". This keeps exactly one of the two labels reading true.
            Me.getSecondary.Text = getSecondary.Text.ToLower = False.ToString.ToLower
            Me.getPrimary.Text = getSecondary.Text.ToLower = False.ToString.ToLower
            If Me._loading = False Then
                RaiseEvent Value_Changed(sender)
            End If
        Catch ex As Exception

        End Try
    End Sub

    Private Sub getPrimary_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles getPrimary.Click
        Try
            If _clientuser.mseUserSettings(0).Sound_Interface = True Then
                Mse_LocalDB.AudioProvider.Sound.PlayResource("click", False)
            End If
            ' This mirrors getSecondary_Click: the primary value flips, and the secondary value is
            ' set to its opposite.
            Me.getPrimary.Text = getPrimary.Text.ToLower = False.ToString.ToLower
            Me.getSecondary.Text = getPrimary.Text.ToLower = False.ToString.ToLower
            If Me._loading = False Then
                RaiseEvent Value_Changed(sender)
            End If

        Catch ex As Exception

        End Try
    End Sub


    Private Sub mse_control_UserOptions_BF3_Load(sender As Object, e As EventArgs) Handles Me.Load
        Try
            ' DoubleBuffered is protected on Control, so reflection is used to turn it on for each
            ' direct child label. Nested controls are not reached, and the inner Try skips any
            ' control where setting it fails.
            Dim pi As Reflection.PropertyInfo = GetType(Control).GetProperty("DoubleBuffered",
                Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.NonPublic)

            For Each control As Control In Me.Controls
                ' Leaving the panel straight from a child raises MouseLeave only on that child.
                AddHandler control.MouseLeave, AddressOf mse_control_Keybinding_wasd_MouseLeave
                Try
                    pi.SetValue(control, True, Nothing)
                Catch ex As Exception

                End Try
            Next
        Catch ex As Exception

        End Try
    End Sub
#End Region

#End Region

End Class
