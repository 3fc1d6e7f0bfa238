''' <summary>
''' Settings panel that shows one auto-spot macro record and lets the user edit it through clickable
''' true/false labels, two numeric pickers and a label that cycles through effect names. The caller
''' fills _localAutoSpotMacro and _clientuser, then calls InitClientValues. That loads the skin
''' images used by OnPaint and copies the record's values into the controls while _loading is set.
''' Every later user edit raises Value_Changed with the edited control as sender; nothing here
''' writes values back into the record. Hover state picks which shadow image OnPaint draws behind
''' the background.
''' </summary>
Public Class mse_control_AutoSpot_BF3
    Inherits UserControl

#Region "Events"
    'event for mseGame as when a textbox or numbeirc value has changed
    Public Event Value_Changed(ByVal sender As Object)
#End Region

#Region "Variables"

    ''' <summary>
    ''' Skin images filled by SetSkinImages; they stay Nothing until InitClientValues runs, and
    ''' until then OnPaint draws none of its own images.
    ''' </summary>
    Private _mse_control_Background As Image = Nothing
    Private _mse_control_ShadowBlack As Image = Nothing
    Private _mse_control_ShadowColor As Image = Nothing
    Public _mse_lightON As Boolean = False
    ''' <summary>
    ''' Corner images are public and nothing in this class assigns them; OnPaint draws all four, so
    ''' they must be set before painting for corners to appear.
    ''' </summary>
    Public _mse_TopRight_Corner As Image = Nothing
    Public _mse_TopLeft_Corner As Image = Nothing
    Public _mse_BottomRight_Corner As Image = Nothing
    Public _mse_BottomLeft_Corner As Image = Nothing

    ''' <summary>
    ''' Corner placement in pixels: the small margin offsets the left and top edges, the large
    ''' margin the right and bottom, so the corners sit unevenly inset.
    ''' </summary>
    Private _marginCorner_small As Integer = 6
    Private _marginCorner_large As Integer = 14
    Private _cornerWidth As Integer = 20
    Private _cornerHeight As Integer = 20

    'Change class style to avoid flickering
    Const CS_DROPSHADOW = &H20000
    Protected Overrides ReadOnly Property CreateParams() As CreateParams
        Get
            Dim cp As CreateParams = MyBase.CreateParams
            ' The extended-style bit is OR-ed onto the base value so styles already set by the
            ' base class are kept.
            cp.ExStyle = cp.ExStyle Or &H2000000
            Return cp
        End Get
    End Property

    'flag to overwrite 
    Private _loading As Boolean = False

    'local declarations - copy of main form (mse_game under tab_home)
    Public _localAutoSpotMacro As MseService.mseBF3AutoSpotMacroDto
    'local instance of the client
    Public _clientuser As MseService.mseUserDto

    ''' <summary>
    ''' Set on entering the control and cleared only when the cursor really leaves its display
    ''' rectangle; selects the colored or black shadow in OnPaint.
    ''' </summary>
    Private _hover As Boolean = False

#End Region

#Region "Constructor enable DoubleBuffer"
    Public Sub New()
        ' This call is required by the designer.
        InitializeComponent()
        ' Add any initialization after the InitializeComponent() call.
        Me.SetStyle(ControlStyles.AllPaintingInWmPaint Or
              ControlStyles.UserPaint Or
              ControlStyles.OptimizedDoubleBuffer, True)
        Me.UpdateStyles()

        Init_mse_control()
    End Sub

    Private Sub Init_mse_control()
        Try
            Me.BackColor = Color.Transparent
        Catch ex As Exception

        End Try
    End Sub

#End Region

#Region "setup mse_control"

    ''' <summary>
    ''' Needs _clientuser set, since the light color comes from the first entry of its settings. The
    ''' colored shadow goes through a 0.2 opacity filter, so the hover glow is faint. If anything
    ''' throws, for example _clientuser is Nothing, the catch leaves the images as they were.
    ''' </summary>
    Private Sub SetSkinImages()
        Try
            Dim skinProvider = New Mse_LocalDB.mse_SkinProvider

            Dim alphfilter As New Mse_LocalDB.OpacityFilter With {
               .opacityvalue = 0.2F
            }

            _mse_control_Background = skinProvider.GetBackGround(Mse_LocalDB.mse_BackGround.BackGround_Main)
            _mse_control_ShadowBlack = skinProvider.GetSkinextra2ShadowBlack 'extra!
            _mse_control_ShadowColor = alphfilter.ExecuteFilter(skinProvider.GetSkinextra2ShadowColor(_clientuser.mseUserSettings(0).Skin_LightColor)) 'extra!
            alphfilter.Dispose()
            alphfilter = Nothing

            skinProvider.Dispose()
            skinProvider = Nothing

            Me.Invalidate()

        Catch ex As Exception

        End Try
    End Sub

   
    ''' <summary>
    ''' The paint rectangle takes the background image's size, not the control's. While the
    ''' background is Nothing, reading its size throws; the catch skips the drawing, and Finally
    ''' still lets the base class paint.
    ''' </summary>
    Protected Overrides Sub OnPaint(e As PaintEventArgs)
        Try
            Dim g As Graphics = e.Graphics
            g.SmoothingMode = Drawing2D.SmoothingMode.HighQuality
            g.CompositingQuality = Drawing2D.CompositingQuality.HighSpeed
            Dim rec As New Rectangle(0, 0, _mse_control_Background.Width, _mse_control_Background.Height)

            ' The shadow is drawn first so the background covers it except where the shadow image
            ' extends beyond it.
            If _hover Then
                g.DrawImage(_mse_control_ShadowColor, rec)
            Else
                g.DrawImage(_mse_control_ShadowBlack, rec)
            End If
            g.DrawImage(_mse_control_Background, rec)

            'Draw corners
            g.DrawImage(_mse_TopLeft_Corner, rec.Left + _marginCorner_small, rec.Top + _marginCorner_small, _cornerWidth, _cornerHeight)
            ' With a 425 by 250 background, top-right lands at x = 425 - 20 - 14 = 391, y = 6, and
            ' bottom-left at x = 6, y = 250 - 20 - 14 = 216.
            g.DrawImage(_mse_TopRight_Corner, rec.Right - _cornerWidth - _marginCorner_large, rec.Top + _marginCorner_small, _cornerWidth, _cornerHeight)
            g.DrawImage(_mse_BottomLeft_Corner, rec.Left + _marginCorner_small, rec.Bottom - _cornerHeight - _marginCorner_large, _cornerWidth, _cornerHeight)
            g.DrawImage(_mse_BottomRight_Corner, rec.Right - _cornerWidth - _marginCorner_large, rec.Bottom - _cornerHeight - _marginCorner_large, _cornerWidth, _cornerHeight)

        Catch ex As Exception

        Finally
            MyBase.OnPaint(e)
        End Try
    End Sub

    ''' <summary>
    ''' Call after assigning _clientuser and _localAutoSpotMacro; skin images load first, then the
    ''' values, then one repaint.
    ''' </summary>
    Public Sub InitClientValues()
        Try
            SetSkinImages()
            LoadAutoSpotMacro()
            Me.Invalidate()
        Catch ex As Exception

        End Try
    End Sub

    Public Sub LoadAutoSpotMacro()
        Try
            ' _loading suppresses Value_Changed while values are pushed into the controls, so
            ' loading the record is not reported as a user edit.
            _loading = True

            ' Booleans are lowercased so they match the "true" test in push_TextChanged and the
            ' toggle in push_click.
            autospot_enabled.Text = _localAutoSpotMacro.Autospot_isEnabled.ToString.ToLower
            autospot_delay_ms.numericValue = _localAutoSpotMacro.AutoSpot_Delay_ms
            autospot_push.numericValue = _localAutoSpotMacro.Autospot_Push
            autospot_onzoom.Text = _localAutoSpotMacro.Autospot_onZoom.ToString.ToLower
            light_enabled.Text = _localAutoSpotMacro.LightEffect_Autospot_Enable.ToString.ToLower
            ' The stored integer is cast to mse_LightEffects and its member name is shown. A
            ' number with no matching member shows as digits, which effect_type_Click then never
            ' advances.
            effect_type.Text = CType(_localAutoSpotMacro.LightEffect_Autospot_Type, mse_LightEffects).ToString()

            _loading = False
        Catch ex As Exception

        Finally
            _loading = False
        End Try
    End Sub

    Private Sub mse_control_Keybinding_wasd_MouseEnter(sender As Object, e As EventArgs) Handles MyBase.MouseEnter
        Try
            If Not _hover Then
                _hover = True
                ' The sound plays once per entry because the _hover guard blocks repeats while the
                ' pointer stays inside.
                If _clientuser.mseUserSettings(0).Sound_Interface Then
                    Mse_LocalDB.AudioProvider.Sound.PlayResource("hover", False)
                End If
                Me.Invalidate()
            End If
        Catch ex As Exception

        End Try
    End Sub

    Private Sub mse_control_Keybinding_wasd_MouseLeave(sender As Object, e As EventArgs) Handles MyBase.MouseLeave
        Try
            ' MouseLeave also fires when the pointer moves onto a child label or picker; checking
            ' the cursor against the display rectangle keeps the hover state in that case.
            If Me.DisplayRectangle.Contains(Me.PointToClient(Cursor.Position)) Then
                Exit Sub
            End If
            _hover = False
            Me.Invalidate()
        Catch ex As Exception

        End Try
    End Sub

#End Region

#Region "mseLabel - click | mouseenter"

    Private Sub push_click(sender As Object, e As EventArgs) Handles autospot_enabled.Click, autospot_onzoom.Click, light_enabled.Click
        Try
            If _clientuser.mseUserSettings(0).Sound_Interface Then
                Mse_LocalDB.AudioProvider.Sound.PlayResource("click", False)
            End If
            Dim lbl_val = DirectCast(sender, mseLabel)
            Dim txt = DirectCast(sender, mseLabel).Text.ToLower
            Dim bool As Boolean = False
            ' Only the text "false" turns the label on. "false" gives True, while "true" or
            ' anything else gives False. The new text is "True" or "False" with a capital letter,
            ' which push_TextChanged still matches because it lowercases.
            bool = (txt = bool.ToString.ToLower)

            lbl_val.Text = bool.ToString

            If Not _loading Then
                RaiseEvent Value_Changed(sender)
            End If
        Catch ex As Exception

        End Try
    End Sub

    Private Sub push_MouseEnter(sender As Object, e As EventArgs) Handles autospot_enabled.MouseEnter, autospot_onzoom.MouseEnter, effect_type.MouseEnter, light_enabled.MouseEnter
        Try
            If _clientuser.mseUserSettings(0).Sound_Interface Then
                Mse_LocalDB.AudioProvider.Sound.PlayResource("hover", False)
            End If
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Runs for load-time and click-time text changes alike, so the glow color always follows the
    ''' text.
    ''' </summary>
    Private Sub push_TextChanged(sender As Object, e As EventArgs) Handles autospot_enabled.TextChanged, autospot_onzoom.TextChanged, light_enabled.TextChanged
        Try
            'visual feedback
            If DirectCast(sender, mseLabel).Text.ToLower = "true" Then
                DirectCast(sender, mseLabel).GlowColor = Color.DarkGreen
            Else
                DirectCast(sender, mseLabel).GlowColor = Color.DarkRed
            End If
        Catch ex As Exception

        End Try
    End Sub

#End Region

#Region "mse_smallnumerichorizontal - value changed"

    ''' <summary>
    ''' Forwards numeric changes with the picker itself as sender, and only outside loading.
    ''' </summary>
    Private Sub numeric_valuechanged(sender As mse_small_numeric_Horizontal) Handles autospot_push.Value_Changed, autospot_delay_ms.Value_Changed
        Try
            If Not _loading Then
                RaiseEvent Value_Changed(sender)
            End If
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' mselabel-click event that is handled
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub effect_type_Click(sender As Object, e As EventArgs) Handles effect_type.Click
        Try
            If _clientuser.mseUserSettings(0).Sound_Interface Then
                Mse_LocalDB.AudioProvider.Sound.PlayResource("click", False)
            End If
            'the mselabel effect_type is updated manually
            'the effect cycles through all  items
            Dim value = effect_type.Text
            ' Cycle order is Flash_1K, Flash_AK, Pulse_1K, Pulse_AK, then back to Flash_1K. Text
            ' matching no case, such as the designer default "Pulse", is left unchanged, yet
            ' Value_Changed is still raised below.
            Select Case value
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

#End Region

    Private Sub mse_control_AutoSpot_BF3_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            'turn on double buffer for child controls
            Dim p = GetType(Control).GetProperty("DoubleBuffered", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic)
            For Each cont As Control In Me.Controls
                ' Leaving the panel straight from a child raises MouseLeave only on that child.
                AddHandler cont.MouseLeave, AddressOf mse_control_Keybinding_wasd_MouseLeave
                Try
                    p.SetValue(cont, True, Nothing)
                Catch ex As Exception

                End Try
            Next
        Catch ex As Exception

        End Try
    End Sub

End Class
