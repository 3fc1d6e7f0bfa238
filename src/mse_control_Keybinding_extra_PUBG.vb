Imports System.ComponentModel

Public Class mse_control_Keybinding_extra_PUBG
    Inherits UserControl

    Public Event value_changed(sender As mse_small_colorpicker)
    Public Event Key_Changed(_key As Keys)
    Public Event Capture_Start(sender As mse_control_keylabel)
    Public Event Capture_End(sender As mse_control_keylabel)

    Private _mse_control_Background As Image = Nothing, _mse_control_ShadowBlack As Image = Nothing, _mse_control_ShadowColor As Image = Nothing
    Public _mse_lightON As Boolean = False
    Public _mse_TopRight_Corner As Image = Nothing
    Public _mse_TopLeft_Corner As Image = Nothing
    Public _mse_BottomRight_Corner As Image = Nothing
    Public _mse_BottomLeft_Corner As Image = Nothing

    Protected Overrides ReadOnly Property CreateParams() As CreateParams
        Get
            Dim cp As CreateParams = MyBase.CreateParams
            cp.ExStyle = cp.ExStyle Or &H2000000
            Return cp
        End Get
    End Property

    Private Const CS_DROPSHADOW As Integer = &H20000

    Private _marginCorner_small As Integer = 6
    Private _marginCorner_large As Integer = 14

    Private _cornerWidth As Integer = 20
    Private _cornerHeight As Integer = 20

    Private _loading As Boolean = False
    Private _hover As Boolean = False

    ''' <summary>
    ''' The constructor runs the designer layout, then requests buffered, redraw-on-resize painting,
    ''' then clears the background. The skin images and bindings are not loaded here;
    ''' InitClientValues does that later.
    ''' </summary>
    Public Sub New()

        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        SetStyle(ControlStyles.AllPaintingInWmPaint Or ControlStyles.ResizeRedraw Or ControlStyles.DoubleBuffer Or ControlStyles.OptimizedDoubleBuffer, True)
        UpdateStyles()

        Init_mse_control()

    End Sub

    ''' <summary>
    ''' The Try swallows any exception from this assignment. If the assignment fails, the designer's
    ''' ControlDarkDark background stays in place.
    ''' </summary>
    Private Sub Init_mse_control()

        Try

            Me.BackColor = Color.Transparent

        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' ParentForm must be an mse_Main_1024, because the coloured shadow is tinted with the first
    ''' user setting's Skin_LightColor. If that cast throws, the background and black shadow are
    ''' already assigned but the coloured shadow stays Nothing. The provider and filter are disposed
    ''' once the three images are stored in the fields.
    ''' </summary>
    Private Sub SetSkinImages()

        Try

            Dim SkinProvider As New Mse_LocalDB.mse_SkinProvider
            Dim _opacityfilter As New Mse_LocalDB.OpacityFilter()
            ' The coloured shadow is drawn through a 0.2 opacity filter, so the hover glow stays
            ' faint.
            _opacityfilter.opacityvalue = 0.2

            _mse_control_Background = SkinProvider.GetBackGround(Mse_LocalDB.mse_BackGround.Background_14)

            _mse_control_ShadowBlack = SkinProvider.GetSkinextraShadowBlack()
            _mse_control_ShadowColor = _opacityfilter.ExecuteFilter(SkinProvider.GetSkinextraShadowColor(CType(Me.ParentForm, mse_Main_1024).clientUser.mseUserSettings(0).Skin_LightColor))

            _opacityfilter.Dispose()
            _opacityfilter = Nothing
            SkinProvider.Dispose()
            SkinProvider = Nothing

            Me.Invalidate()

        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' The drawing area is taken from the background image's size, not the control's size. Layers
    ''' are drawn back to front: shadow, background, then the four corners. If any image is Nothing,
    ''' the inner Catch stops the remaining layers from being drawn. Finally still calls the base
    ''' OnPaint, so Paint handlers always run.
    ''' </summary>
    Protected Overrides Sub OnPaint(e As PaintEventArgs)

        Try

            Try

                Dim g As Graphics = e.Graphics

                g.SmoothingMode = Drawing2D.SmoothingMode.HighQuality
                g.CompositingQuality = Drawing2D.CompositingQuality.HighSpeed

                Dim coordinates As New Rectangle(0, 0, _mse_control_Background.Width, _mse_control_Background.Height)

                If _hover Then
                    g.DrawImage(_mse_control_ShadowColor, coordinates)
                Else
                    g.DrawImage(_mse_control_ShadowBlack, coordinates)
                End If

                g.DrawImage(_mse_control_Background, coordinates)

                '//****************CORNERS TOP-BOTTOM*********************

                g.DrawImage(_mse_TopLeft_Corner, coordinates.Left + _marginCorner_small, coordinates.Top + _marginCorner_small, _cornerWidth, _cornerHeight)
                ' Right and bottom corners are inset by the large margin plus the corner size. For
                ' a 425x250 background, the top-right corner lands at x = 425 - 20 - 14 = 391, y =
                ' 6, and the bottom-left corner at x = 6, y = 250 - 20 - 14 = 216.
                g.DrawImage(_mse_TopRight_Corner, coordinates.Right - _cornerWidth - _marginCorner_large, coordinates.Top + _marginCorner_small, _cornerWidth, _cornerHeight)
                g.DrawImage(_mse_BottomLeft_Corner, coordinates.Left + _marginCorner_small, coordinates.Bottom - _cornerHeight - _marginCorner_large, _cornerWidth, _cornerHeight)
                g.DrawImage(_mse_BottomRight_Corner, coordinates.Right - _cornerWidth - _marginCorner_large, coordinates.Bottom - _cornerHeight - _marginCorner_large, _cornerWidth, _cornerHeight)

            Catch ex As Exception

            End Try

        Finally
            MyBase.OnPaint(e)
        End Try

    End Sub

    ''' <summary>
    ''' The skin is loaded before the bindings. Both helpers cast this control's parents, so call
    ''' this only after the control sits in an mse_submain_KeySubMacro_PUBG inside an mse_Main_1024.
    ''' </summary>
    Public Sub InitClientValues()

        Try

            SetSkinImages()
            LoadKeyBinding_extra()
            Me.Invalidate()

        Catch ex As Exception

        End Try

    End Sub

    Public Sub LoadKeyBinding_extra()

        Try

            ' While _loading is True, the handlers below stop forwarding child events. This keeps
            ' values pushed in from the parent's stored macros from being reported as user edits.
            _loading = True

            Dim _msePUBGBunnyHopDto As MseService.msePUBGBunnyHopDto = CType(Me.Parent, mse_submain_KeySubMacro_PUBG)._msePUBGBunnyHopMacro
            Dim _msePUBGTurnMacroDto As MseService.msePUBGTurnMacroDto = CType(Me.Parent, mse_submain_KeySubMacro_PUBG)._msePUBGTurnMacro

            bunnyhop_color.numericValue = _msePUBGBunnyHopDto.BunnyHop_Color
            ' Each picker gets _stateON assigned before CheckStateON is called, the same order the
            ' click-to-all handler uses.
            bunnyhop_color._stateON = _msePUBGBunnyHopDto.BunnyHop_Color_ON
            bunnyhop_color.CheckStateON()
            ' Keys are stored as numbers and cast back to Keys for display.
            bunnyhop_key.key = CType(_msePUBGBunnyHopDto.BunnyHop_Key, Keys)

            turn_color.numericValue = _msePUBGTurnMacroDto.Turn_Color
            turn_color._stateON = _msePUBGTurnMacroDto.Turn_Color_ON
            turn_color.CheckStateON()
            turn_key.key = CType(_msePUBGTurnMacroDto.Turn_Key, Keys)

        Catch ex As Exception

        Finally
            _loading = False
        End Try

    End Sub

    '**************definir eventos*******************************

    Private Sub keylabel_Capture_Start(sender As mse_control_keylabel) Handles turn_key.Capture_Start, bunnyhop_key.Capture_Start

        Try

            ' One handler serves both key labels; the sender tells listeners which label started
            ' capturing.
            If _loading = False Then RaiseEvent Capture_Start(sender)
            Me.Invalidate()

        Catch ex As Exception

        End Try

    End Sub

    Private Sub keylabel_Capture_End(sender As mse_control_keylabel) Handles turn_key.Capture_End, bunnyhop_key.Capture_End

        Try

            If _loading = False Then RaiseEvent Capture_End(sender)

            ' Hover is cleared when capture ends, so the shadow goes back to black.
            _hover = False
            Me.Invalidate()

        Catch ex As Exception

        End Try

    End Sub

    Private Sub control_Key_Changed(_key As Keys) Handles turn_key.Key_Changed, bunnyhop_key.Key_Changed

        Try
            ' Only the new key is forwarded, so listeners cannot tell which of the two labels
            ' changed.
            If _loading = False Then RaiseEvent Key_Changed(_key)

            Me.Invalidate()

        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' The label's text acts as the state of a two-click confirmation. The first click asks "ARE
    ''' YOU SURE?" and the second applies the change. Because MouseLeave resets the text, both
    ''' clicks must happen without the pointer leaving the label.
    ''' </summary>
    Private Sub lbl_clickAll_Click(sender As Object, e As EventArgs) Handles lbl_clickAll.Click

        Try

            If (lbl_clickAll.Text.ToUpper = "CLICK TO ALL") Then

                lbl_clickAll.Text = "ARE YOU SURE?"

            ElseIf (lbl_clickAll.Text.ToUpper = "ARE YOU SURE?") Then

                ' Only direct children whose runtime type is exactly mse_small_colorpicker are
                ' matched: bunnyhop_color, turn_color and all_color itself. Each gets all_color's
                ' value and on-state.
                For Each ctrl As Object In Controls
                    If GetType(mse_small_colorpicker) Is ctrl.GetType Then
                        If Not ctrl Is sender Then
                            CType(ctrl, mse_small_colorpicker).numericValue = all_color.numericValue
                            CType(ctrl, mse_small_colorpicker)._stateON = all_color._stateON
                            CType(ctrl, mse_small_colorpicker).CheckStateON()
                        End If
                    End If
                Next

                lbl_clickAll.Text = "CLICK TO ALL"
            End If

        Catch ex As Exception

        End Try

    End Sub

    Private Sub lbl_clickAll_MouseLeave(sender As Object, e As EventArgs) Handles lbl_clickAll.MouseLeave

        Try
            lbl_clickAll.Text = "CLICK TO ALL"
        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' The _hover guard means the hover sound plays and the panel repaints only once per entry. The
    ''' sound plays only when the user's Sound_Interface setting is on.
    ''' </summary>
    Private Sub mse_control_Keybinding_wasd_MouseEnter(sender As Object, e As EventArgs) Handles Me.MouseEnter

        Try

            If _hover = False Then
                _hover = True

                If CType(Me.ParentForm, mse_Main_1024).clientUser.mseUserSettings(0).Sound_Interface Then Mse_LocalDB.AudioProvider.Sound.PlayResource("hover", False)

                Me.Invalidate()
            End If

        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' MouseLeave also fires when the pointer moves onto a child control. Checking the pointer
    ''' against the panel's own area keeps the glow on in that case. For example, a pointer at
    ''' (240,160) over turn_key is still inside a 425x250 panel, so hover stays set.
    ''' </summary>
    Private Sub mse_control_Keybinding_wasd_MouseLeave(sender As Object, e As EventArgs) Handles Me.MouseLeave

        Try

            If Me.DisplayRectangle.Contains(PointToClient(MousePosition)) Then
                Exit Sub
            Else
                _hover = False
                Me.Invalidate()
            End If

        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' Colour edits from either picker are forwarded with the picker itself as sender, except while
    ''' bindings are loading.
    ''' </summary>
    Private Sub color_value_changed(sender As mse_small_colorpicker) Handles turn_color.Value_Changed, bunnyhop_color.Value_Changed
        Try
            If _loading = False Then RaiseEvent value_changed(sender)
        Catch ex As Exception

        End Try
    End Sub

    Private Sub mse_control_Keybinding_extra_PUBG_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            ' DoubleBuffered is a protected property, so it is set on each direct child through
            ' reflection. Each child has its own Try, so one failure does not stop the rest.
            Dim aProp As Reflection.PropertyInfo = GetType(System.Windows.Forms.Control).GetProperty("DoubleBuffered", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic)
            For Each ctrl As Control In Controls
                Try : aProp.SetValue(ctrl, True, Nothing) : Catch ex As Exception : End Try
            Next
        Catch
        End Try
    End Sub

End Class
