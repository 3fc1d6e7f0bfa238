Imports System.Drawing
Imports System.Drawing.Drawing2D
Imports System.Windows.Forms
Imports System.Reflection
Imports DORMELIO.MseService
Imports Mse_LocalDB

''' <summary>
''' Panel for one profile's burst values: the host sets _clientuser, _localMacro, _isPrimary and the
''' four corner images, then calls InitClientValues, and later hears every user edit through
''' Value_Changed.
''' </summary>
Public Class mse_control_Autoburst1_BF4
    ''' <summary>
    ''' Raised once per user edit, with the numeric control that changed as sender; it is not raised
    ''' while values are being loaded or mirrored.
    ''' </summary>
    Public Event Value_Changed(sender As Object)

    Dim _mse_control_Background As Image = Nothing
    Dim _mse_control_ShadowBlack As Image = Nothing
    Dim _mse_control_ShadowColor As Image = Nothing
    Public _mse_lightON As Boolean = False

    ''' <summary>
    ''' Corner images are never assigned here, so the host must supply them before painting or
    ''' OnPaint stops early inside its Try.
    ''' </summary>
    Public _mse_TopRight_Corner As Image = Nothing
    Public _mse_TopLeft_Corner As Image = Nothing
    Public _mse_BottomRight_Corner As Image = Nothing
    Public _mse_BottomLeft_Corner As Image = Nothing

    Dim _marginCorner_small As Integer = 6
    Dim _marginCorner_large As Integer = 14
    Dim _cornerWidth As Integer = 15
    Dim _cornerHeight As Integer = 15

    Const CS_DROPSHADOW As Integer = &H20000
    ''' <summary>
    ''' While True, the Value_Changed handlers skip raising events and syncing, so programmatic
    ''' writes to the numeric controls stay silent.
    ''' </summary>
    Dim _loading As Boolean = False

    Public _localMacro As mseBF4MacroDto
    ''' <summary>
    ''' Chooses whether the Primary_ or Secondary_ fields of _localMacro are read by
    ''' LoadAutoburst1Macro.
    ''' </summary>
    Public _isPrimary

    Public _clientuser As mseUserDto
    Dim _hover As Boolean = False
    ''' <summary>
    ''' Toggled by double-clicking the up or down label; while set, up and down mirror each other.
    ''' </summary>
    Dim _SyncTiming As Boolean = False
    ''' <summary>
    ''' Toggled by double-clicking the x or y label; while set, x and y mirror each other.
    ''' </summary>
    Dim _SyncMacro As Boolean = False

    Protected Overrides ReadOnly Property CreateParams As CreateParams
        Get
            Dim cp As CreateParams = MyBase.CreateParams
            cp.ExStyle = cp.ExStyle Or &H2000000
            Return cp
        End Get
    End Property

    Public Sub New()

        ' This call is required by the designer.
        InitializeComponent()

        Me.SetStyle(ControlStyles.DoubleBuffer Or ControlStyles.AllPaintingInWmPaint, True)
        Me.UpdateStyles()

        ' Add any initialization after the InitializeComponent() call.
        Init_mse_control()
    End Sub
    Private Sub Init_mse_control()
        Try

            Me.BackColor = Color.Transparent

        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Needs _clientuser set, because the coloured hover shadow is built from the user's light
    ''' colour and faded to 0.2 opacity; on any failure the earlier images stay in place.
    ''' </summary>
    Private Sub SetSkinImages()

        Try
            Dim skinProvider As New Mse_LocalDB.mse_SkinProvider
            Dim opacityfilter As New Mse_LocalDB.OpacityFilter With {.opacityvalue = 0.2}

            _mse_control_Background = skinProvider.GetBackGround(Mse_LocalDB.mse_BackGround.Macro_Normal)
            _mse_control_ShadowBlack = skinProvider.GetSkinNormalMacroShadowBlack
            _mse_control_ShadowColor = opacityfilter.ExecuteFilter(skinProvider.GetSkinNormalMacroShadowColor(_clientuser.mseUserSettings(0).Skin_LightColor))

            opacityfilter.Dispose()
            opacityfilter = Nothing

            skinProvider.Dispose()
            skinProvider = Nothing

            Me.Invalidate()

        Catch ex As Exception

        End Try

    End Sub
    ''' <summary>
    ''' Every image is drawn in a rectangle sized by the background image, not by the control. The
    ''' shadow goes first so the background covers it. The corners are inset 6 px from the top and
    ''' left edges and 14 px plus the 15 px corner size from the right and bottom edges.
    ''' </summary>
    Protected Overrides Sub OnPaint(ByVal e As System.Windows.Forms.PaintEventArgs)
        Try
            MyBase.OnPaint(e)

            Dim g As Graphics = e.Graphics
            g.SmoothingMode = SmoothingMode.HighQuality
            g.CompositingQuality = CompositingQuality.HighSpeed

            ' A missing background image throws here, and the catch leaves only the base painting.
            Dim bounds As New Rectangle(0, 0, _mse_control_Background.Width, _mse_control_Background.Height)

            If _hover = True Then
                g.DrawImage(_mse_control_ShadowColor, bounds)
            Else
                g.DrawImage(_mse_control_ShadowBlack, bounds)
            End If

            g.DrawImage(_mse_control_Background, bounds)


            g.DrawImage(_mse_TopLeft_Corner, bounds.Left + _marginCorner_small, bounds.Top + _marginCorner_small, _cornerWidth, _cornerHeight)
            g.DrawImage(_mse_TopRight_Corner, bounds.Right - _cornerWidth - _marginCorner_large, bounds.Top + _marginCorner_small, _cornerWidth, _cornerHeight)

            g.DrawImage(_mse_BottomLeft_Corner, bounds.Left + _marginCorner_small, bounds.Bottom - (_cornerHeight + _marginCorner_large), _cornerWidth, _cornerHeight)
            g.DrawImage(_mse_BottomRight_Corner, bounds.Right - _cornerWidth - _marginCorner_large, bounds.Bottom - (_cornerHeight + _marginCorner_large), _cornerWidth, _cornerHeight)
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Skins must load before the macro values, and both must follow the host setting _clientuser
    ''' and _localMacro.
    ''' </summary>
    Public Sub InitClientValues()
        Try
            SetSkinImages()
            LoadAutoburst1Macro()

            Me.Invalidate()
        Catch ex As Exception

        End Try
    End Sub
    Public Sub LoadAutoburst1Macro()
        Try
            ' Suppresses Value_Changed for each assignment below, so loading a profile does not
            ' report edits back to the host.
            _loading = True
            If _isPrimary Then
                x_value.numericValue = _localMacro.Primary_Autoburst1_X
                y_value.numericValue = _localMacro.Primary_Autoburst1_Y
                smoothlevel_value.numericValue = _localMacro.Primary_Autoburst1_SmoothLevel
                up_value.numericValue = _localMacro.Primary_Autoburst1_Up
                down_value.numericValue = _localMacro.Primary_Autoburst1_Down
                stop_value.numericValue = _localMacro.Primary_Autoburst1_Stop
                ' The upper limit of the stop count follows the magazine size of the chosen weapon
                ' slot.
                stop_value.maxSize = _localMacro.Primary_MagSize
            Else
                x_value.numericValue = _localMacro.Secondary_Autoburst1_X
                y_value.numericValue = _localMacro.Secondary_Autoburst1_Y
                smoothlevel_value.numericValue = _localMacro.Secondary_Autoburst1_SmoothLevel
                up_value.numericValue = _localMacro.Secondary_Autoburst1_Up
                down_value.numericValue = _localMacro.Secondary_Autoburst1_Down
                stop_value.numericValue = _localMacro.Secondary_Autoburst1_Stop
                stop_value.maxSize = _localMacro.Secondary_MagSize
            End If
        Catch ex As Exception

        Finally
            _loading = False
        End Try
    End Sub
    ''' <summary>
    ''' The _hover guard makes the hover sound play once per entry rather than on every repeated
    ''' MouseEnter.
    ''' </summary>
    Private Sub mse_control_MouseEnter(sender As Object, e As EventArgs) Handles Me.MouseEnter
        Try
            If Not _hover Then
                _hover = True

                If _clientuser.mseUserSettings(0).Sound_Interface Then Mse_LocalDB.AudioProvider.Sound.PlayResource("hover", False)

                Me.Invalidate()
            End If

        Catch ex As Exception

        End Try
    End Sub
    Private Sub mse_control_MouseLeave(sender As Object, e As EventArgs) Handles Me.MouseLeave
        Try
            ' Leaving the panel for one of its child controls still raises MouseLeave. In that
            ' case the cursor is still inside the panel, so the hover glow is kept.
            If ((Me.DisplayRectangle.Contains(Me.PointToClient(Cursor.Position)))) Then Return
            _hover = False
            Me.Invalidate()

        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Colours the glow by level: 2–3 green, 4–6 orange, 7–9 red (the third test only sees values
    ''' above 6), and 10 purple. Level 1 matches no branch, so the glow keeps its previous colour.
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

            ' The colour updates even during loading; only the event to the host is suppressed.
            If Not _loading Then
                RaiseEvent Value_Changed(sender)
            End If
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Shared by the x, y, up, down and stop controls. Example with x/y linked: the user sets y to
    ''' 5 while x is 3. x is written as 5 under _loading, so x's own handler returns early. Then one
    ''' event is raised with y_value as sender.
    ''' </summary>
    Private Sub x_value_Value_Changed(sender As mse_small_numeric_Horizontal) Handles x_value.Value_Changed, up_value.Value_Changed, y_value.Value_Changed, down_value.Value_Changed, stop_value.Value_Changed
        Try

            If Not _loading Then

                If _SyncMacro Then
                    If sender Is y_value Then
                        ' Skipping the write when the values already match avoids a needless
                        ' change on the partner control.
                        If Not x_value.numericValue = y_value.numericValue Then
                            _loading = True
                            x_value.numericValue = y_value.numericValue
                            _loading = False
                        End If

                    ElseIf sender Is x_value Then
                        If Not x_value.numericValue = y_value.numericValue Then
                            _loading = True
                            y_value.numericValue = x_value.numericValue
                            _loading = False
                        End If
                    End If
                End If

                ' The timing link works the same way as the offset link. Stop and smoothing are
                ' never mirrored.
                If _SyncTiming Then
                    If sender Is up_value Then
                        If Not down_value.numericValue = up_value.numericValue Then
                            _loading = True
                            down_value.numericValue = up_value.numericValue
                            _loading = False
                        End If
                    ElseIf sender Is down_value Then
                        If Not down_value.numericValue = up_value.numericValue Then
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
    ''' Either label toggles the shared flag. Gold glow on both labels marks the link as active, and
    ''' RoyalBlue marks it as off.
    ''' </summary>
    Private Sub lbl_up_DoubleClick(sender As Object, e As EventArgs) Handles lbl_up.DoubleClick, lbl_down.DoubleClick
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
    Private Sub lbl_x_DoubleClick(sender As Object, e As EventArgs) Handles lbl_x.DoubleClick, lbl_y.DoubleClick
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
    ''' <summary>
    ''' DoubleBuffered is protected on Control, so reflection is used to switch it on for each
    ''' direct child. Grandchildren are not reached.
    ''' </summary>
    Private Sub mse_control_Autoburst1_BF4_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try

            Dim doubleBuffered As PropertyInfo = GetType(Control).GetProperty("DoubleBuffered", BindingFlags.Instance Or BindingFlags.NonPublic)

            For Each ctrl As Control In Controls
                ' Leaving the panel straight from a child raises MouseLeave only on that child.
                AddHandler ctrl.MouseLeave, AddressOf mse_control_MouseLeave
                Try

                    ' Each child has its own Try, so one failing control does not stop the rest
                    ' from being buffered.
                    doubleBuffered.SetValue(ctrl, True, Nothing)
                Catch ex As Exception

                End Try
            Next

        Catch ex As Exception

        End Try
    End Sub


End Class
