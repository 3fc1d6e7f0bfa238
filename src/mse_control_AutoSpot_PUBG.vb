''' <summary>
''' Shows the autospot macro and its light effect settings as a skinned panel in which labels act as
''' toggles and a cycling selector, alongside two numeric counters. A caller sets _clientuser and
''' _localAutoSpotMacro, then calls InitClientValues, which loads the skin images and copies the
''' saved values into the child controls under the _loading guard. When the user flips a toggle,
''' steps the effect type or changes a counter, Value_Changed is raised with the edited control as
''' sender. OnPaint draws a shadow that depends on hover, then the background, then four corner
''' images, and the mouse handlers keep _hover current and play interface sounds when the user's
''' settings allow it.
''' </summary>
Public Class mse_control_AutoSpot_PUBG

#Region " Properties "
    Private _mse_control_Background As Image = Nothing
    Private _mse_control_ShadowBlack As Image = Nothing
    Private _mse_control_ShadowColor As Image = Nothing
    Public _mse_lightON As Boolean = False
    Public _mse_TopRight_Corner As Image = Nothing
    Public _mse_TopLeft_Corner As Image = Nothing
    Public _mse_BottomRight_Corner As Image = Nothing
    Public _mse_BottomLeft_Corner As Image = Nothing
    ''' <summary>
    ''' Corner images are drawn _cornerWidth by _cornerHeight, inset by the small margin from the
    ''' left and top edges and by the large margin from the right and bottom edges.
    ''' </summary>
    Private _marginCorner_small As Integer = 6
    Private _marginCorner_large As Integer = 14
    Private _cornerWidth As Integer = 20
    Private _cornerHeight As Integer = 20
#End Region

#Region " Control Help Functions "

    'Used to avoid flickering
    Private Const CS_DROPSHADOW As Integer = &H20000
    Protected Overrides ReadOnly Property CreateParams() As CreateParams
        Get
            Dim parameters As CreateParams = Nothing
            parameters = MyBase.CreateParams
            ' Adds one fixed extended style bit to whatever the base class returns, and the Or
            ' keeps every style already set.
            parameters.ExStyle = parameters.ExStyle Or 33554432
            Return parameters
        End Get
    End Property

    ''' <summary>
    ''' True while saved values are copied into the controls, so handlers that would raise
    ''' Value_Changed stay silent for changes made by code.
    ''' </summary>
    Private _loading As Boolean = False
    Public Event Value_Changed(sender As Object)
    ''' <summary>
    ''' Late-bound object whose Autospot and LightEffect members are read by name at run time, so a
    ''' missing member throws inside the Try and stops the load at that point.
    ''' </summary>
    Public _localAutoSpotMacro As Object
    Public _clientuser As MseService.mseUserDto
    'Constructor - Set the control styles and call the draw functions
    Public Sub New()
        MyBase.New()

        InitializeComponent()
        'Set control styles
        Me.SetStyle(ControlStyles.AllPaintingInWmPaint Or _
                    ControlStyles.UserPaint Or _
                    ControlStyles.OptimizedDoubleBuffer, True)
        Me.UpdateStyles()
        Init_mse_control()
    End Sub
#End Region

#Region "Control Draw And Update"

    Private Sub Init_mse_control()
        Try

            Me.BackColor = Color.Transparent
        Catch ex As Exception
        End Try
    End Sub
    Private Sub SetSkinImages()
        Try
            Dim m_skinprovider As New Mse_LocalDB.mse_SkinProvider
            Dim m_opafilter As New Mse_LocalDB.OpacityFilter
            m_opafilter.opacityvalue = 0.2F
            _mse_control_Background = m_skinprovider.GetBackGround(Mse_LocalDB.mse_BackGround.SquareTechno)
            _mse_control_ShadowBlack = m_skinprovider.GetSkinextra2ShadowBlack()
            ' The hover shadow is tinted with the light color of the first user settings entry and
            ' then faded to 0.2 opacity, so _clientuser must be set before this runs.
            _mse_control_ShadowColor = m_opafilter.ExecuteFilter(m_skinprovider.GetSkinextra2ShadowColor(_clientuser.mseUserSettings(0).Skin_LightColor))
            m_opafilter.Dispose()
            m_opafilter = Nothing
            m_skinprovider.Dispose()
            m_skinprovider = Nothing
            ' Repaint now that the images exist, because OnPaint takes its size from the
            ' background image.
            Invalidate()
        Catch
        End Try
    End Sub
    'Draw control
    Protected Overrides Sub OnPaint(e As System.Windows.Forms.PaintEventArgs)
        Try
            Dim g As Graphics = e.Graphics
            g.SmoothingMode = System.Drawing.Drawing2D.SmoothingMode.HighQuality
            g.CompositingQuality = Drawing2D.CompositingQuality.HighSpeed
            ' The drawing rectangle comes from the background image, not from the control's size.
            ' While the background is still Nothing this line throws, and the Catch leaves only
            ' the base painting.
            Dim rect As New Rectangle(0, 0, _mse_control_Background.Width, _mse_control_Background.Height)
            If _hover Then
                g.DrawImage(_mse_control_ShadowColor, rect)
            Else
                g.DrawImage(_mse_control_ShadowBlack, rect)
            End If
            g.DrawImage(_mse_control_Background, rect)
            g.DrawImage(_mse_TopLeft_Corner, rect.Left + _marginCorner_small, rect.Top + _marginCorner_small, _cornerWidth, _cornerHeight)
            ' For a background 425 wide, the top-right corner starts at x = 425 - 20 - 14 = 391.
            g.DrawImage(_mse_TopRight_Corner, rect.Right - _cornerWidth - _marginCorner_large, rect.Top + _marginCorner_small, _cornerWidth, _cornerHeight)
            g.DrawImage(_mse_BottomLeft_Corner, rect.Left + _marginCorner_small, rect.Bottom - _cornerHeight - _marginCorner_large, _cornerWidth, _cornerHeight)
            g.DrawImage(_mse_BottomRight_Corner, rect.Right - _cornerWidth - _marginCorner_large, rect.Bottom - _cornerHeight - _marginCorner_large, _cornerWidth, _cornerHeight)
        Catch
        Finally
            MyBase.OnPaint(e)
        End Try
    End Sub

    Public Sub InitClientValues()
        Try
            ' Skin images are loaded before the values so that the repaint at the end has
            ' something to draw.
            SetSkinImages()
            LoadAutoSpotMacro()
            Me.Invalidate()
        Catch
        End Try
    End Sub
    Public Sub LoadAutoSpotMacro()
        Try
            _loading = True
            ' Booleans are shown as lower-case text such as "true", which push_TextChanged turns
            ' into a green or red glow.
            autospot_enabled.Text = _localAutoSpotMacro.Autospot_isEnabled.ToString.ToLower
            autospot_delay_ms.numericValue = CInt(_localAutoSpotMacro.AutoSpot_Delay_ms)
            autospot_push.numericValue = CInt(_localAutoSpotMacro.Autospot_Push)
            autospot_onzoom.Text = _localAutoSpotMacro.Autospot_onZoom.ToString.ToLower
            light_enabled.Text = _localAutoSpotMacro.LightEffect_Autospot_Enable.ToString.ToLower
            ' The stored integer is cast to mse_LightEffects so the label shows the member name
            ' that effect_type_Click cycles through. An integer with no named member shows as
            ' digits, and the cycle then leaves it unchanged.
            effect_type.Text = CType(CInt(_localAutoSpotMacro.LightEffect_Autospot_Type), mse_LightEffects).ToString
            ' Cleared only after every control is set, so any Value_Changed that the numeric
            ' assignments above trigger is not passed on.
            _loading = False
        Catch
        Finally
            _loading = False
        End Try
    End Sub
    Private _hover As Boolean = False
    Private Sub mse_control_Keybinding_wasd_MouseEnter(sender As Object, e As EventArgs) Handles Me.MouseEnter
        Try
            ' The guard plays the hover sound once per entry, not again when the cursor comes back
            ' from a child control.
            If Not _hover Then
                _hover = True
                If _clientuser.mseUserSettings(0).Sound_Interface Then Mse_LocalDB.AudioProvider.Sound.PlayResource("hover", False)
                'Update control
                Me.Invalidate()
            End If
        Catch
        End Try
    End Sub
    Private Sub mse_control_Keybinding_wasd_MouseLeave(sender As Object, e As EventArgs) Handles Me.MouseLeave
        Try
            ' MouseLeave also fires when the cursor moves onto a child label, so hover is cleared
            ' only once the cursor is outside the display rectangle.
            If Not Me.DisplayRectangle.Contains(PointToClient(Cursor.Position)) Then
                _hover = False
                Me.Invalidate()
            End If
        Catch
        End Try
    End Sub
#End Region

#Region "Events"
    Private Sub push_click(sender As Object, e As EventArgs) Handles autospot_enabled.Click, autospot_onzoom.Click, light_enabled.Click
        Try
            If _clientuser.mseUserSettings(0).Sound_Interface Then Mse_LocalDB.AudioProvider.Sound.PlayResource("click", False)
            Dim s As mseLabel = CType(sender, mseLabel)
            ' Only the text "false", in any case, turns into "True", and anything else, including
            ' "true", becomes "False". The capitalised result still matches the lower-cased
            ' comparison in push_TextChanged.
            s.Text = If(CType(sender, mseLabel).Text.ToLower = False.ToString.ToLower, True.ToString, False.ToString)
            If Not _loading Then
                RaiseEvent Value_Changed(sender)
            End If
        Catch
        End Try
    End Sub
    Private Sub push_MouseEnter(sender As Object, e As EventArgs) Handles autospot_enabled.MouseEnter, autospot_onzoom.MouseEnter, light_enabled.MouseEnter, effect_type.MouseEnter
        Try
            If _clientuser.mseUserSettings(0).Sound_Interface Then Mse_LocalDB.AudioProvider.Sound.PlayResource("hover", False)
        Catch
        End Try
    End Sub
    Private Sub push_TextChanged(sender As Object, e As EventArgs) Handles autospot_enabled.TextChanged, autospot_onzoom.TextChanged, light_enabled.TextChanged
        Try
            ' Runs on every text change, including the ones made during loading, so the glow color
            ' always follows the current text.
            If CType(sender, mseLabel).Text.ToLower = "true" Then
                CType(sender, mseLabel).GlowColor = Color.DarkGreen
            Else
                CType(sender, mseLabel).GlowColor = Color.DarkRed
            End If
        Catch
        End Try
    End Sub
    Private Sub numeric_valuechanged(sender As mse_small_numeric_Horizontal) Handles autospot_delay_ms.Value_Changed, autospot_push.Value_Changed
        Try
            If Not _loading Then
                RaiseEvent Value_Changed(sender)
            End If
        Catch
        End Try
    End Sub
    Private Sub effect_type_Click(sender As Object, e As EventArgs) Handles effect_type.Click
        Try
            If _clientuser.mseUserSettings(0).Sound_Interface Then Mse_LocalDB.AudioProvider.Sound.PlayResource("click", False)

            ' Cycles Flash_1K, Flash_AK, Pulse_1K, Pulse_AK, then back to Flash_1K. Text that
            ' matches none of these, such as the designer's "Pulse", is left as it is while
            ' Value_Changed is still raised.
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
        Catch
        End Try
    End Sub

    Private Sub mse_control_AutoSpot_PUBG_Load(sender As Object, e As EventArgs) Handles Me.Load
        Try
            ' DoubleBuffered is protected on Control, so it is set through reflection on each
            ' direct child, and nested children are not reached.
            Dim p = GetType(Control).GetProperty("DoubleBuffered", System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.NonPublic)
            For Each c As Control In Me.Controls
                ' Leaving the panel straight from a child raises MouseLeave only on that child.
                AddHandler c.MouseLeave, AddressOf mse_control_Keybinding_wasd_MouseLeave
                Try
                    p.SetValue(c, True, Nothing)
                Catch ex As Exception
                End Try
            Next
        Catch
        End Try
    End Sub
#End Region
End Class
