Imports Mse_LocalDB
Imports System.Drawing.Drawing2D
Imports System.Windows.Forms
Public Class mse_control_AutoSpot_BF4

#Region "events"


    ''' <summary>
    ''' Raised with the changed child control as sender after a click toggles a label, cycles the
    ''' effect type or a numeric control reports a change, but never while LoadAutoSpotMacro is
    ''' filling the controls.
    ''' </summary>
    Public Event Value_Changed(sender As Object)
#End Region
#Region "declarations"
    Private _mse_control_Background As Image = Nothing
    Private _mse_control_ShadowBlack As Image = Nothing
    Private _mse_control_ShadowColor As Image = Nothing
    Public _mse_lightON As Boolean = False
    Public _mse_TopRight_Corner As Image = Nothing
    Public _mse_TopLeft_Corner As Image = Nothing
    Public _mse_BottomRight_Corner As Image = Nothing
    Public _mse_BottomLeft_Corner As Image = Nothing
    ''' <summary>
    ''' Corner placement in OnPaint: 6 pixels of inset from the left and top edges, 14 pixels from
    ''' the right and bottom edges, with each corner image scaled to 20 by 20.
    ''' </summary>
    Private _marginCorner_small As Integer = 6
    Private _marginCorner_large As Integer = 14
    Private _cornerWidth As Integer = 20
    Private _cornerHeight As Integer = 20
    Private Const CS_DROPSHADOW As Int32 = &H20000
    ''' <summary>
    ''' True only while LoadAutoSpotMacro writes stored values into the controls, so the handlers
    ''' below do not report those writes as user changes.
    ''' </summary>
    Private _loading As Boolean = False
    'the client user object is provided during control initialization.
    Public _localAutoSpotMacro As DORMELIO.MseService.mseBF4AutoSpotMacroDto
    Public _clientuser As DORMELIO.MseService.mseUserDto
    Private _hover As Boolean = False
#End Region
#Region "initialisation and painting"

    ''' <summary>
    ''' Adds the extended window style 0x2000000 (WS_EX_COMPOSITED), so Windows paints this control
    ''' and all its children bottom to top through one off-screen buffer, which keeps the
    ''' transparent glow labels from flickering.
    ''' </summary>
    Protected Overrides ReadOnly Property CreateParams() As CreateParams
        Get
            Dim cp As CreateParams = MyBase.CreateParams
            cp.ExStyle = cp.ExStyle Or &H2000000
            Return cp
        End Get
    End Property


    Public Sub New()
        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        Me.SetStyle(CType(0, ControlStyles), True)
        Me.UpdateStyles()
        Init_mse_control()

    End Sub

    Private Sub Init_mse_control()
        Try
            Me.BackColor = Color.Transparent
        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' Builds the three images OnPaint needs, so _clientuser must already be assigned; any failure,
    ''' such as an empty settings list, is swallowed and leaves the images Nothing.
    ''' </summary>
    Private Sub SetSkinImages()
        Dim MysseSkinManager As Mse_LocalDB.mse_SkinProvider = Nothing
        Dim opacityfilter As Mse_LocalDB.OpacityFilter = Nothing
        Try
            MysseSkinManager = New Mse_LocalDB.mse_SkinProvider
            'to avoid mse_system colorize the original skin elements back to native, my filter has to be private for THIS control
            opacityfilter = New Mse_LocalDB.OpacityFilter
            ' Only the coloured hover shadow goes through this 20 percent opacity filter; the
            ' black shadow and the background are used as the provider returns them.
            opacityfilter.opacityvalue = 0.2F
            _mse_control_Background = MysseSkinManager.GetBackGround(mse_BackGround.MELISSE)
            _mse_control_ShadowBlack = MysseSkinManager.GetSkinextra2ShadowBlack
            _mse_control_ShadowColor = opacityfilter.ExecuteFilter(MysseSkinManager.GetSkinextra2ShadowColor(_clientuser.mseUserSettings(0).Skin_LightColor))
            Me.Invalidate()

        Catch ex As Exception

        Finally
            If opacityfilter IsNot Nothing Then opacityfilter.Dispose() : opacityfilter = Nothing
            If MysseSkinManager IsNot Nothing Then MysseSkinManager.Dispose() : MysseSkinManager = Nothing
        End Try
    End Sub

    ''' <summary>
    ''' Without skin images, the Width read below throws, the drawing is skipped and only the base
    ''' painting in Finally runs.
    ''' </summary>
    Protected Overrides Sub OnPaint(e As PaintEventArgs)
        Try
            Dim g As System.Drawing.Graphics = e.Graphics
            g.SmoothingMode = Drawing2D.SmoothingMode.HighQuality
            g.CompositingQuality = Drawing2D.CompositingQuality.HighSpeed
            ' Every layer is sized to the background image and not to the control, so the 425 by
            ' 250 control shows whatever area that image covers.
            Dim rect As New Rectangle(0, 0, _mse_control_Background.Width, _mse_control_Background.Height)
            ' The shadow is drawn first so the background covers it, leaving only the shadow's
            ' edges visible: coloured while hovered and black otherwise.
            If _hover Then
                g.DrawImage(_mse_control_ShadowColor, rect)
            Else
                g.DrawImage(_mse_control_ShadowBlack, rect)
            End If

            g.DrawImage(_mse_control_Background, rect)
            'draw corners
            g.DrawImage(Me._mse_TopLeft_Corner, rect.Left + Me._marginCorner_small, rect.Top + Me._marginCorner_small, Me._cornerWidth, Me._cornerHeight)
            ' Right-hand corners are measured back from the image edge: for a 425-wide background,
            ' x = 425 - 20 - 14 = 391, while the left corners sit at x = 6.
            g.DrawImage(Me._mse_TopRight_Corner, rect.Right - Me._cornerWidth - Me._marginCorner_large, rect.Top + Me._marginCorner_small, Me._cornerWidth, Me._cornerHeight)
            g.DrawImage(Me._mse_BottomLeft_Corner, rect.Left + Me._marginCorner_small, rect.Bottom - Me._cornerHeight - Me._marginCorner_large, Me._cornerWidth, Me._cornerHeight)
            g.DrawImage(Me._mse_BottomRight_Corner, rect.Right - Me._cornerWidth - Me._marginCorner_large, rect.Bottom - Me._cornerHeight - Me._marginCorner_large, Me._cornerWidth, Me._cornerHeight)


        Catch ex As Exception

        Finally
            ' Runs even when the custom drawing fails, so the Paint event still reaches
            ' subscribers.
            MyBase.OnPaint(e)
        End Try
    End Sub

    ''' <summary>
    ''' The entry point after _clientuser and _localAutoSpotMacro have been set: skins first, then
    ''' values, then one repaint.
    ''' </summary>
    Public Sub InitClientValues()
        'set skinimages
        'load values into client control

        Try
            SetSkinImages()
            LoadAutoSpotMacro()
            Me.Invalidate()

        Catch ex As Exception

        End Try
    End Sub

#End Region
#Region "sub & function"

    Public Sub LoadAutoSpotMacro()
        Try
            ' Setting numericValue or Text below can fire the child controls' change events; this
            ' flag stops those from raising Value_Changed.
            _loading = True
            'do all values stuff here
            autospot_enabled.Text = _localAutoSpotMacro.Autospot_isEnabled.ToString.ToLower
            ' The designer ranges apply here: delay 1 to 3000 and push count 1 to 25.
            autospot_delay_ms.numericValue = _localAutoSpotMacro.AutoSpot_Delay_ms
            autospot_push.numericValue = _localAutoSpotMacro.Autospot_Push
            autospot_onzoom.Text = _localAutoSpotMacro.Autospot_onZoom.ToString.ToLower
            light_enabled.Text = _localAutoSpotMacro.LightEffect_Autospot_Enable.ToString.ToLower
            ' The stored integer is cast to mse_LightEffects and its member name is shown; a value
            ' that matches no member shows as its digits, and effect_type_Click then leaves it
            ' unchanged.
            effect_type.Text = CType(_localAutoSpotMacro.LightEffect_Autospot_Type, mse_LightEffects).ToString

        Catch ex As Exception

        Finally
            _loading = False
        End Try
    End Sub

#End Region

#Region "events_handle"
    ''' <summary>
    ''' Plays the hover sound and repaints only on the change from not hovered to hovered, so
    ''' repeated MouseEnter events from moving across children stay silent.
    ''' </summary>
    Private Sub mse_control_Keybinding_wasd_MouseEnter(sender As Object, e As EventArgs) Handles Me.MouseEnter
        Try
            If Not _hover Then
                _hover = True


                If _clientuser.mseUserSettings(0).Sound_Interface = True Then
                    Mse_LocalDB.AudioProvider.Sound.PlayResource("hover", False)
                End If
                Me.Invalidate()

            End If

        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' MouseLeave also fires when the pointer moves onto a child label, so the pointer is converted
    ''' to client coordinates and hover is cleared only once it is truly outside the control.
    ''' </summary>
    Private Sub mse_control_Keybinding_wasd_MouseLeave(sender As Object, e As EventArgs) Handles Me.MouseLeave
        Try
            'If rectangle contains mouse, ignore mouseleave.
            If Me.DisplayRectangle.Contains(Me.PointToClient(Cursor.Position)) Then
                Exit Sub
            Else
                _hover = False
                Me.Invalidate()
            End If
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' The three true/false labels share this handler; each click flips that label's text and
    ''' reports the change.
    ''' </summary>
    Private Sub push_click(sender As Object, e As EventArgs) Handles autospot_enabled.Click, autospot_onzoom.Click, light_enabled.Click
        Try
            If _clientuser.mseUserSettings(0).Sound_Interface = True Then
                Mse_LocalDB.AudioProvider.Sound.PlayResource("click", False)
            End If
            'flipflop enabled click
            Dim _input As mseLabel = CType(sender, mseLabel)
            Dim _state As Boolean = False
            ' The result is True only when the current text is "false" in any case: "false"
            ' becomes True and "true" becomes False.
            _state = (CType(sender, mseLabel).Text.ToLower = _state.ToString.ToLower)
            ' Writes "True" or "False" with a capital letter, which push_TextChanged accepts
            ' because it compares in lower case.
            _input.Text = _state.ToString
            If Not _loading Then RaiseEvent Value_Changed(sender)

        Catch ex As Exception

        End Try
    End Sub

    Private Sub push_MouseEnter(sender As Object, e As EventArgs) Handles autospot_enabled.MouseEnter, autospot_onzoom.MouseEnter, light_enabled.MouseEnter, effect_type.MouseEnter
        Try
            If _clientuser.mseUserSettings(0).Sound_Interface = True Then
                Mse_LocalDB.AudioProvider.Sound.PlayResource("hover", False)
            End If

        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Triggered by clicks and by loading alike, so the glow colour always follows the text: green
    ''' for "true", red for anything else.
    ''' </summary>
    Private Sub push_TextChanged(sender As Object, e As EventArgs) Handles autospot_enabled.TextChanged, autospot_onzoom.TextChanged, light_enabled.TextChanged
        Try
            'change label colors based on strings true & false
            If CType(sender, mseLabel).Text.ToLower = "true" Then
                CType(sender, mseLabel).GlowColor = Color.DarkGreen
            Else
                CType(sender, mseLabel).GlowColor = Color.DarkRed
            End If

        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' The numeric controls report their own changes; these are passed on with that control as
    ''' sender.
    ''' </summary>
    Private Sub numeric_valuechanged(sender As mse_small_numeric_Horizontal) Handles autospot_push.Value_Changed, autospot_delay_ms.Value_Changed
        Try
            If Not _loading Then RaiseEvent Value_Changed(sender)

        Catch ex As Exception

        End Try
    End Sub

    Private Sub effect_type_Click(sender As Object, e As EventArgs) Handles effect_type.Click
        Try
            If _clientuser.mseUserSettings(0).Sound_Interface = True Then
                Mse_LocalDB.AudioProvider.Sound.PlayResource("click", False)
            End If

            ' Cycles Flash_1K, Flash_AK, Pulse_1K, Pulse_AK and back to Flash_1K; any other name,
            ' such as the designer's "Pulse", matches no case and stays as it is.
            Select Case effect_type.Text
                'we only want to toggle between 4 states for now. Pulse etc. can be used in keybinding macros and this autospot marco is only made for quick rapid semiauto fire or smt.
                Case mse_LightEffects.Flash_1K.ToString : effect_type.Text = mse_LightEffects.Flash_AK.ToString
                Case mse_LightEffects.Flash_AK.ToString : effect_type.Text = mse_LightEffects.Pulse_1K.ToString
                Case mse_LightEffects.Pulse_1K.ToString : effect_type.Text = mse_LightEffects.Pulse_AK.ToString
                Case mse_LightEffects.Pulse_AK.ToString : effect_type.Text = mse_LightEffects.Flash_1K.ToString
            End Select
            ' Raised after every click, even one that left the text unchanged.
            If Not _loading Then RaiseEvent Value_Changed(sender)

        Catch ex As Exception

        End Try
    End Sub

    Private Sub mse_control_AutoSpot_BF4_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        'this sub is designed to enable doublebuffer on every control in this control to avoid overdraw flickering
        'reflection limitation: ignoring nativly unavailable controls
        Try
            ' DoubleBuffered is a protected property of Control, so it is reached through
            ' reflection to switch it on for children from outside.
            Dim _buffered As System.Reflection.PropertyInfo = GetType(Control).GetProperty("DoubleBuffered", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic)
            ' Only direct children are visited; controls nested inside a child keep their own
            ' setting.
            For Each child As Control In Me.Controls
                ' Leaving the panel straight from a child raises MouseLeave only on that child.
                AddHandler child.MouseLeave, AddressOf mse_control_Keybinding_wasd_MouseLeave
                Try
                    _buffered.SetValue(child, True, Nothing)
                Catch ex As Exception
                    'invalid controls like menustrips for autocleanup etc. will cause exceptions and are ignored
                End Try

            Next

        Catch ex As Exception

        End Try
    End Sub

#End Region


End Class
