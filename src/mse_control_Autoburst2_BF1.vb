Imports System.ComponentModel
''' <summary>
''' Holds the burst settings of one weapon slot in six numeric controls, filled from _localMacro and
''' reported outward only through Value_Changed. The host must set _localMacro, _isPrimary and
''' _clientuser before calling InitClientValues, which loads the skin images and then copies either
''' the Primary_ or the Secondary_ fields into the controls. _loading stops the change handlers from
''' re-raising while values are written by code, both during loading and while a linked pair is
''' mirrored. Double-clicking the x/y or up/down labels links or unlinks that pair. OnPaint draws a
''' shadow picked by hover state, then the background, then four corner images.
''' </summary>
Public Class mse_control_Autoburst2_BF1

    ''' <summary>
    ''' Raised with the changed numeric control as sender, only when _loading is False, so values
    ''' copied from _localMacro are not reported back as edits.
    ''' </summary>
    Public Event Value_Changed(ByVal sender As Object)

    Private _mse_control_Background As Image = Nothing
    Private _mse_control_ShadowBlack As Image = Nothing
    Private _mse_control_ShadowColor As Image = Nothing
    Public _mse_lightON As Boolean = False

    ''' <summary>
    ''' The corner images are public and nothing in this class assigns them, so the host has to
    ''' supply them for OnPaint to draw the corners.
    ''' </summary>
    Public _mse_TopRight_Corner As Image = Nothing
    Public _mse_TopLeft_Corner As Image = Nothing
    Public _mse_BottomRight_Corner As Image = Nothing
    Public _mse_BottomLeft_Corner As Image = Nothing

    ''' <summary>
    ''' The small margin offsets corners from the top and left edges, and the large margin offsets
    ''' them from the right and bottom edges; with a background 200 pixels wide, the top-right
    ''' corner starts at x = 200 - 15 - 14 = 171.
    ''' </summary>
    Private _marginCorner_small As Integer = 6
    Private _marginCorner_large As Integer = 14
    Private _cornerWidth As Integer = 15
    Private _cornerHeight As Integer = 15

    Private Const CS_DROPSHADOW As Integer = 131072

    ''' <summary>
    ''' Set to True around every value write made by code, so the Value_Changed handlers neither
    ''' mirror nor raise for those writes.
    ''' </summary>
    Private _loading As Boolean = False

    Public _localMacro As MseService.mseBF1MacroDto
    ''' <summary>
    ''' Read as a truth value in LoadAutoburst2Macro: true selects the Primary_ fields and the
    ''' primary magazine size, otherwise the Secondary_ ones.
    ''' </summary>
    Public _isPrimary
    ''' <summary>
    ''' Only the first entry of mseUserSettings is read, for the skin light colour and for the
    ''' interface sound switch.
    ''' </summary>
    Public _clientuser As MseService.mseUserDto

    Private _hover As Boolean = False

    ''' <summary>
    ''' Toggled by double-clicking the up or down label; while True, a user change to one timing is
    ''' copied to the other.
    ''' </summary>
    Private _SyncTiming As Boolean = False
    ''' <summary>
    ''' Toggled by double-clicking the x or y label; while True, x and y are kept equal.
    ''' </summary>
    Private _SyncMacro As Boolean = False

    Protected Overrides ReadOnly Property CreateParams As CreateParams
        Get
            Dim cp As CreateParams = MyBase.CreateParams
            ' WS_EX_COMPOSITED makes Windows paint this control and its children bottom to top
            ' with double buffering, which keeps the transparent child controls from flickering
            ' over the painted skin.
            cp.ExStyle = cp.ExStyle Or &H2000000 'WS_EX_COMPOSITED
            Return cp
        End Get
    End Property

    Public Sub New()

        ' This call is required by the designer.
        InitializeComponent()

        Me.SetStyle(CType(0, ControlStyles), True)
        Me.UpdateStyles()

        ' Add any initialization after the InitializeComponent() call.
        Init_mse_control()

    End Sub
    Private Sub Init_mse_control()
        Try
            ' A transparent background lets the skin images drawn in OnPaint show through around
            ' the child controls.
            Me.BackColor = Color.Transparent

        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Needs _clientuser to be set; if it is missing, the exception is swallowed and the images
    ''' stay Nothing, and OnPaint then draws none of the custom skin.
    ''' </summary>
    Private Sub SetSkinImages()
        Try
            Dim skin_provider As New Mse_LocalDB.mse_SkinProvider
            Dim opacity_filter As New Mse_LocalDB.OpacityFilter
            opacity_filter.opacityvalue = 0.2F
            _mse_control_Background = skin_provider.GetBackGround(Mse_LocalDB.mse_BackGround.MakroAutoburst)
            _mse_control_ShadowBlack = skin_provider.GetSkinNormalMacroShadowBlack()
            _mse_control_ShadowColor = opacity_filter.ExecuteFilter(skin_provider.GetSkinNormalMacroShadowColor(_clientuser.mseUserSettings.Item(0).Skin_LightColor))
            opacity_filter.Dispose()
            opacity_filter = Nothing
            skin_provider.Dispose()
            skin_provider = Nothing
            Me.Invalidate()
        Catch ex As Exception

        End Try
    End Sub
    Protected Overrides Sub OnPaint(ByVal e As System.Windows.Forms.PaintEventArgs)
        Try
            Dim g As Graphics = e.Graphics
            g.SmoothingMode = Drawing2D.SmoothingMode.HighQuality
            g.CompositingQuality = Drawing2D.CompositingQuality.HighSpeed

            ' Every drawn element is sized from the background image rather than the control, so
            ' the shadow and the corner positions follow the skin image's dimensions.
            Dim rec As New Rectangle(0, 0, _mse_control_Background.Width, _mse_control_Background.Height)

            ' The shadow is drawn first so that the background lands on top of it; hovering only
            ' changes which shadow image appears.
            If _hover Then
                g.DrawImage(Me._mse_control_ShadowColor, rec)
            Else
                g.DrawImage(Me._mse_control_ShadowBlack, rec)
            End If

            g.DrawImage(Me._mse_control_Background, rec)

            'Corners
            g.DrawImage(_mse_TopLeft_Corner, rec.Left + _marginCorner_small, rec.Top + _marginCorner_small, _cornerWidth, _cornerHeight)
            g.DrawImage(_mse_TopRight_Corner, rec.Right - _cornerWidth - _marginCorner_large, rec.Top + _marginCorner_small, _cornerWidth, _cornerHeight)
            g.DrawImage(_mse_BottomLeft_Corner, rec.Left + _marginCorner_small, rec.Bottom - _cornerHeight - _marginCorner_large, _cornerWidth, _cornerHeight)
            g.DrawImage(_mse_BottomRight_Corner, rec.Right - _cornerWidth - _marginCorner_large, rec.Bottom - _cornerHeight - _marginCorner_large, _cornerWidth, _cornerHeight)


        Catch ex As Exception

        Finally
            ' Runs in Finally so that base painting and any Paint subscribers still run when
            ' custom drawing throws.
            MyBase.OnPaint(e)
        End Try
    End Sub
    ''' <summary>
    ''' Skin images are loaded before the values so the repaint that follows uses the current skin.
    ''' </summary>
    Public Sub InitClientValues()
        Try
            SetSkinImages()
            LoadAutoburst2Macro()
            Invalidate()
        Catch ex As Exception

        End Try
    End Sub
    Public Sub LoadAutoburst2Macro()
        Try
            _loading = True
            If _isPrimary Then
                x_value.numericValue = _localMacro.Primary_Autoburst2_X
                y_value.numericValue = _localMacro.Primary_Autoburst2_Y
                smoothlevel_value.numericValue = _localMacro.Primary_Autoburst2_SmoothLevel
                up_value.numericValue = _localMacro.Primary_Autoburst2_Up
                down_value.numericValue = _localMacro.Primary_Autoburst2_Down
                stop_value.numericValue = _localMacro.Primary_Autoburst2_Stop
                ' The stop count's upper limit becomes the slot's magazine size, replacing the
                ' designer's default of 1000.
                stop_value.maxSize = _localMacro.Primary_MagSize
            Else
                x_value.numericValue = _localMacro.Secondary_Autoburst2_X
                y_value.numericValue = _localMacro.Secondary_Autoburst2_Y
                smoothlevel_value.numericValue = _localMacro.Secondary_Autoburst2_SmoothLevel
                up_value.numericValue = _localMacro.Secondary_Autoburst2_Up
                down_value.numericValue = _localMacro.Secondary_Autoburst2_Down
                stop_value.numericValue = _localMacro.Secondary_Autoburst2_Stop
                stop_value.maxSize = _localMacro.Secondary_MagSize
            End If
        Catch ex As Exception

        Finally
            _loading = False
        End Try
    End Sub
    Private Sub mse_control_MouseEnter(sender As Object, e As EventArgs) Handles Me.MouseEnter
        Try
            ' The _hover guard makes the hover sound play once per entry rather than on every
            ' repeated MouseEnter.
            If Not _hover Then
                _hover = True
                If _clientuser.mseUserSettings.Item(0).Sound_Interface Then Mse_LocalDB.AudioProvider.Sound.PlayResource("hover", False)
                Invalidate()
            End If
        Catch ex As Exception

        End Try
    End Sub
    Private Sub mse_control_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.MouseLeave
        Try
            ' MouseLeave also fires when the pointer moves onto a child control; this check keeps
            ' the hover state while the cursor is still inside the panel.
            If DisplayRectangle.Contains(PointToClient(Cursor.Position)) Then Exit Sub
            _hover = False
            Invalidate()
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Recolours the value by range: 2–3 green, 4–6 orange, 7–9 red (the third test is reached only
    ''' after the first two fail), 10 purple; a value of 1 matches no branch and keeps the previous
    ''' colour. The colour is also updated during loading, but the event is not raised then.
    ''' </summary>
    Private Sub smoothlevel_value_Value_Changed(sender As mse_small_numeric_Horizontal) Handles smoothlevel_value.Value_Changed
        Try
            If smoothlevel_value.numericValue > 1 And smoothlevel_value.numericValue <= 3 Then
                smoothlevel_value.numeric_value.GlowColor = Color.Green
            ElseIf smoothlevel_value.numericValue > 3 And smoothlevel_value.numericValue <= 6 Then
                smoothlevel_value.numeric_value.GlowColor = Color.DarkOrange
            ElseIf smoothlevel_value.numericValue > 1 And smoothlevel_value.numericValue <= 9 Then
                smoothlevel_value.numeric_value.GlowColor = Color.Red
            ElseIf smoothlevel_value.numericValue = 10 Then
                smoothlevel_value.numeric_value.GlowColor = Color.Purple
            End If

            If _loading = False Then RaiseEvent Value_Changed(sender)

        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Example: with x/y linked, the user sets x to 12; y is written as 12 under _loading, so y's
    ''' own call exits silently, and exactly one Value_Changed is raised with x as sender. The stop
    ''' value is never linked and is only reported.
    ''' </summary>
    Private Sub x_value_Value_Changed(sender As mse_small_numeric_Horizontal) _
    Handles stop_value.Value_Changed, y_value.Value_Changed, x_value.Value_Changed, down_value.Value_Changed, up_value.Value_Changed
        Try
            If Not _loading Then
                If _SyncMacro Then 'Sync x and Y
                    If sender Is y_value Then
                        If x_value.numericValue <> y_value.numericValue Then
                            _loading = True
                            x_value.numericValue = y_value.numericValue
                            _loading = False
                        End If
                    ElseIf sender Is x_value Then
                        If x_value.numericValue <> y_value.numericValue Then
                            _loading = True
                            y_value.numericValue = x_value.numericValue
                            _loading = False
                        End If
                    End If
                End If
                If _SyncTiming Then
                    If sender Is up_value Then
                        If down_value.numericValue <> up_value.numericValue Then
                            _loading = True
                            down_value.numericValue = up_value.numericValue
                            _loading = False
                        End If
                    ElseIf sender Is down_value Then
                        If down_value.numericValue <> up_value.numericValue Then
                            _loading = True
                            up_value.numericValue = down_value.numericValue
                            _loading = False
                        End If
                    End If
                End If

                RaiseEvent Value_Changed(sender)
            End If

        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' One handler serves both labels, so double-clicking either one toggles the shared link and
    ''' recolours both, gold when linked and royal blue when not.
    ''' </summary>
    Private Sub lbl_up_DoubleClick(sender As Object, e As EventArgs) Handles lbl_down.DoubleClick, lbl_up.DoubleClick
        Try
            If _SyncTiming Then
                _SyncTiming = False
                lbl_up.GlowColor = Color.RoyalBlue
                lbl_down.GlowColor = Color.RoyalBlue

            Else
                _SyncTiming = True
                lbl_up.GlowColor = Color.Gold
                lbl_down.GlowColor = Color.Gold
            End If

        Catch ex As Exception

        End Try
    End Sub
    Private Sub lbl_x_DoubleClick(sender As Object, e As EventArgs) Handles lbl_y.DoubleClick, lbl_x.DoubleClick
        Try
            If _SyncMacro Then
                _SyncMacro = False
                lbl_x.GlowColor = Color.RoyalBlue
                lbl_y.GlowColor = Color.RoyalBlue

            Else
                _SyncMacro = True
                lbl_x.GlowColor = Color.Gold
                lbl_y.GlowColor = Color.Gold
            End If

        Catch ex As Exception

        End Try
    End Sub
    Private Sub mse_control_Autoburst2_BF1_Load(sender As Object, e As EventArgs) Handles Me.Load
        Try
            ' DoubleBuffered is protected on Control, so it is set through reflection on each
            ' direct child; the inner Try lets one failing child not stop the rest.
            Dim info As Reflection.PropertyInfo = GetType(Control).GetProperty("DoubleBuffered", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic)
            For Each ctrl As Control In Controls
                ' Leaving the panel straight from a child raises MouseLeave only on that child.
                AddHandler ctrl.MouseLeave, AddressOf mse_control_MouseLeave
                Try
                    info.SetValue(ctrl, True, Nothing)
                Catch ex As Exception

                End Try
            Next
        Catch ex As Exception

        End Try
    End Sub
End Class
