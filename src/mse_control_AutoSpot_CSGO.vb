Imports Mse_LocalDB

''' <summary>
''' Holds the autospot and light-effect settings panel; callers set _clientuser and
''' _localAutoSpotMacro and then call InitClientValues, and every user edit is reported through
''' Value_Changed.
''' </summary>
Public Class mse_control_AutoSpot_CSGO
    Inherits UserControl

#Region "Properties"

    ''' <summary>
    ''' The skin images are filled by SetSkinImages and stay Nothing until it succeeds, so OnPaint
    ''' draws nothing before then.
    ''' </summary>
    Private _mse_control_Background As Image = Nothing
    Private _mse_control_ShadowBlack As Image = Nothing
    Private _mse_control_ShadowColor As Image = Nothing

    '=== Control variables 
    Public _mse_lightON As Boolean = False

    '==== TopRight Corner 
    Public _mse_TopRight_Corner As Image = Nothing

    '==== TopLeft Corner 
    Public _mse_TopLeft_Corner As Image = Nothing

    '==== BottomRight Corner 
    Public _mse_BottomRight_Corner As Image = Nothing

    '==== BottomLeft Corner 
    Public _mse_BottomLeft_Corner As Image = Nothing

    ''' <summary>
    ''' The small margin offsets corners from the top and left edges and the large one from the
    ''' right and bottom. With a 425×250 background, the top-right corner lands at x = 425 − 20 − 14
    ''' = 391 and the bottom-left at y = 250 − 20 − 14 = 216.
    ''' </summary>
    Private _marginCorner_small As Integer = 6
    Private _marginCorner_large As Integer = 14
    Private _cornerWidth As Integer = 20
    Private _cornerHeight As Integer = 20
    Private Const CS_DROPSHADOW As Integer = &H20000

    ''' <summary>
    ''' Set while LoadAutoSpotMacro writes stored values into the child controls, so the TextChanged
    ''' and Value_Changed handlers it triggers do not re-raise Value_Changed.
    ''' </summary>
    Private _loading As Boolean = False
    ''' <summary>
    ''' Declared without a type, so the property reads in LoadAutoSpotMacro are resolved at run time
    ''' against whatever object is assigned.
    ''' </summary>
    Public _localAutoSpotMacro

    ''' <summary>
    ''' Read by the sound, skin and click handlers through mseUserSettings(0). It must be set, with
    ''' at least one settings entry, before those handlers run, or they throw into their empty
    ''' catches.
    ''' </summary>
    Public _clientuser As MseService.mseUserDto

    Private _hover As Boolean = False

#End Region

#Region "Window Style"

    Protected Overrides ReadOnly Property CreateParams As CreateParams
        Get
            Dim cp As CreateParams = MyBase.CreateParams
            cp.ExStyle = cp.ExStyle Or &H2000000
            Return cp
        End Get
    End Property

#End Region

#Region "Init "

    ''' <summary>
    ''' InitializeComponent must run first, so that the designer children exist before styles and
    ''' the transparent back color are applied.
    ''' </summary>
    Public Sub New()
        '==== Init of the component 
        Me.InitializeComponent()
        '==== Set the new paint style 
        Me.SetStyle(CType(0, ControlStyles), True)
        Me.UpdateStyles()
        '==== Init the component 
        Init_mse_control()
    End Sub

    Private Sub Init_mse_control()
        Try
            '==== Set the backcolor of the component 
            Me.BackColor = Color.Transparent
        Catch ex As Exception

        End Try
    End Sub

    Private Sub SetSkinImages()
        Try
            ' The provider and the filter are disposed once the three images are produced. The
            ' hover shadow is the colored shadow for the user's Skin_LightColor, passed through
            ' the filter at opacity 0.2.
            Dim mse_SkinProvider = New mse_SkinProvider
            Dim filter = New OpacityFilter With {.opacityvalue = 0.2}
            _mse_control_Background = mse_SkinProvider.GetBackGround(mse_BackGround.Mse_MainButtonBackground_PRESSED)
            _mse_control_ShadowBlack = mse_SkinProvider.GetSkinextra2ShadowBlack
            _mse_control_ShadowColor = filter.ExecuteFilter(mse_SkinProvider.GetSkinextra2ShadowColor(_clientuser.mseUserSettings(0).Skin_LightColor))
            filter.Dispose()
            filter = Nothing
            mse_SkinProvider.Dispose()
            mse_SkinProvider = Nothing

            Me.Invalidate()
        Catch ex As Exception
        End Try
    End Sub

#End Region

#Region "Draw control"

    Protected Overrides Sub OnPaint(e As PaintEventArgs)

        Try

            Dim g = e.Graphics
            g.SmoothingMode = Drawing2D.SmoothingMode.HighQuality
            g.CompositingQuality = Drawing2D.CompositingQuality.HighSpeed

            ' The drawing area comes from the background image size, not the control size, so a
            ' mismatched skin is clipped or leaves an undrawn strip.
            Dim rect = New Rectangle(0, 0, _mse_control_Background.Width, _mse_control_Background.Height)

            ' The shadow is drawn first, and the background is then painted over it. Hover selects
            ' the colored shadow, otherwise the black one.
            If _hover Then
                g.DrawImage(_mse_control_ShadowColor, rect)
            Else
                g.DrawImage(_mse_control_ShadowBlack, rect)
            End If

            g.DrawImage(_mse_control_Background, rect)

            '==== Now draw the corner images 
            '==== TopLeft corner
            g.DrawImage(_mse_TopLeft_Corner, rect.Left + _marginCorner_small, rect.Top + _marginCorner_small, _cornerWidth, _cornerHeight)
            '==== TopRight corner
            g.DrawImage(_mse_TopRight_Corner, rect.Right - _cornerWidth - _marginCorner_large, rect.Top + _marginCorner_small, _cornerWidth, _cornerHeight)
            '==== BottomLeft corner
            g.DrawImage(_mse_BottomLeft_Corner, rect.Left + _marginCorner_small, rect.Bottom - _cornerHeight - _marginCorner_large, _cornerWidth, _cornerHeight)
            '==== BottomRight Corner 
            g.DrawImage(_mse_BottomRight_Corner, rect.Right - _cornerWidth - _marginCorner_large, rect.Bottom - _cornerHeight - _marginCorner_large, _cornerWidth, _cornerHeight)

        Catch ex As Exception
        Finally
            ' Runs even when drawing throws, so child controls and Paint handlers still get their
            ' pass.
            MyBase.OnPaint(e)
        End Try
    End Sub

#End Region

#Region "Init user values"

    ''' <summary>
    ''' Loads the skin before the values so that the repaint after loading uses the new images. Any
    ''' failure in either step is swallowed.
    ''' </summary>
    Public Sub InitClientValues()
        Try
            SetSkinImages()
            LoadAutoSpotMacro()
            Me.Invalidate()
        Catch ex As Exception
        End Try
    End Sub

#End Region

#Region "Property Changer "


    Public Delegate Sub Value_ChangedEventHandler(sender As Object)

    ''' <summary>
    ''' The sender is the control that changed, an mseLabel or an mse_small_numeric_Horizontal, so
    ''' listeners read the new value from it.
    ''' </summary>
    Public Event Value_Changed As Value_ChangedEventHandler

    Public Sub LoadAutoSpotMacro()
        Try
            _loading = True
            ' Booleans are written in lowercase, while push_click writes "True"/"False". Both
            ' forms are accepted by push_TextChanged, which compares lowercase text.
            autospot_enabled.Text = _localAutoSpotMacro.Autospot_isEnabled.ToString.ToLower
            autospot_delay_ms.numericValue = _localAutoSpotMacro.AutoSpot_Delay_ms
            autospot_push.numericValue = _localAutoSpotMacro.Autospot_Push
            autospot_onzoom.Text = _localAutoSpotMacro.Autospot_onZoom.ToString.ToLower
            light_enabled.Text = _localAutoSpotMacro.LightEffect_Autospot_Enable.ToString.ToLower
            ' Converting the stored number to the mse_LightEffects enum yields the member name,
            ' which is the same text effect_type_Click matches on.
            effect_type.Text = CType(_localAutoSpotMacro.LightEffect_Autospot_Type, mse_LightEffects).ToString
        Catch ex As Exception
        Finally
            _loading = False
        End Try
    End Sub

#End Region

#Region "User Interface"

    Private Sub mse_control_Keybinding_wasd_MouseEnter(sender As Object, e As EventArgs) Handles MyBase.MouseEnter
        Try

            ' Moving back from a child control onto the panel raises MouseEnter again, and this
            ' guard keeps the hover sound from replaying.
            If _hover Then
                Exit Sub
            Else
                _hover = True
            End If

            If _clientuser.mseUserSettings(0).Sound_Interface Then AudioProvider.Sound.PlayResource("hover", False)
            Me.Invalidate()
        Catch ex As Exception
        End Try
    End Sub

    Private Sub mse_control_Keybinding_wasd_MouseLeave(sender As Object, e As EventArgs) Handles MyBase.MouseLeave
        Try
            ' MouseLeave also fires when the cursor moves onto a child label. The hover stays on
            ' while the cursor, converted to client coordinates, is still inside the panel.
            If Me.DisplayRectangle.Contains(Me.PointToClient(System.Windows.Forms.Cursor.Position)) Then
                Exit Sub
            Else
                _hover = False
            End If
            Me.Invalidate()
        Catch ex As Exception
        End Try
    End Sub

    Private Sub mse_control_AutoSpot_CSGO_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            ' DoubleBuffered is protected on Control, so it is set through reflection on each
            ' direct child. A child that rejects it is skipped without stopping the others.
            Dim doubleBufferProperty As System.Reflection.PropertyInfo = GetType(Control).GetProperty("DoubleBuffered", System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.NonPublic)
            For Each childControl As Control In Me.Controls
                ' Leaving the panel straight from a child raises MouseLeave only on that child.
                AddHandler childControl.MouseLeave, AddressOf mse_control_Keybinding_wasd_MouseLeave
                Try
                    doubleBufferProperty.SetValue(childControl, True, Nothing)
                Catch ex As Exception
                End Try
            Next
        Catch ex As Exception
        End Try
    End Sub

#End Region

#Region "Autospot Macro "

    Private Sub push_click(sender As Object, e As EventArgs) Handles autospot_enabled.Click, autospot_onzoom.Click, light_enabled.Click
        Try
            If _clientuser.mseUserSettings(0).Sound_Interface Then AudioProvider.Sound.PlayResource("click", False)
            ' This flips the label text. "false" compares equal to False and becomes "True", while
            ' any other text, including "true", becomes "False"; push_TextChanged then recolors
            ' the glow.
            DirectCast(sender, mseLabel).Text = (CType(sender, mseLabel).Text.ToLower = False.ToString.ToLower).ToString

            If Not _loading Then RaiseEvent Value_Changed(sender)
        Catch ex As Exception
        End Try
    End Sub

    Private Sub push_MouseEnter(sender As Object, e As EventArgs) Handles autospot_enabled.MouseEnter, effect_type.MouseEnter, autospot_onzoom.MouseEnter, light_enabled.MouseEnter
        Try
            If _clientuser.mseUserSettings(0).Sound_Interface Then AudioProvider.Sound.PlayResource("hover", False)
        Catch ex As Exception
        End Try
    End Sub

    Private Sub push_TextChanged(sender As Object, e As EventArgs) Handles autospot_enabled.TextChanged, autospot_onzoom.TextChanged, light_enabled.TextChanged
        Try
            ' Any text other than "true" in any case, including unexpected text, gets the red
            ' glow.
            If CType(sender, mseLabel).Text.ToLower = "true" Then
                CType(sender, mseLabel).GlowColor = Color.DarkGreen
            Else
                CType(sender, mseLabel).GlowColor = Color.DarkRed
            End If

        Catch ex As Exception
        End Try
    End Sub

    Private Sub numeric_valuechanged(sender As mse_small_numeric_Horizontal) Handles autospot_push.Value_Changed, autospot_delay_ms.Value_Changed
        Try
            If Not _loading Then RaiseEvent Value_Changed(sender)
        Catch ex As Exception
        End Try
    End Sub


    Private Sub effect_type_Click(sender As Object, e As EventArgs) Handles effect_type.Click

        Try

            If _clientuser.mseUserSettings(0).Sound_Interface Then AudioProvider.Sound.PlayResource("click", False)

            ' The click cycles through Flash_1K, Flash_AK, Pulse_1K, Pulse_AK and back to
            ' Flash_1K. Text that matches none of these, such as the designer default "Pulse", is
            ' left as it is, yet Value_Changed is still raised.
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

            If Not _loading Then RaiseEvent Value_Changed(sender)

        Catch ex As Exception
        End Try
    End Sub

#End Region

End Class
