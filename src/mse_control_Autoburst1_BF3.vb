Imports System.ComponentModel
Imports System.Drawing.Drawing2D
Imports Mse_LocalDB.mse_SkinProvider
Imports DORMELIO.MseService

''' <summary>
''' Edits one autoburst macro for a weapon: six numeric pickers show and change the x and y offset,
''' smoothing level, up and down timing and stop count held in _localMacro, and each user change is
''' raised as Value_Changed. The owner must set _localMacro, _isPrimary and _clientuser and then
''' call InitClientValues, which loads the skin images and copies the primary or secondary fields
''' into the pickers while _loading is set, so loading raises no events. Double-clicking a label
''' links x with y or up with down, and the same _loading flag keeps the mirrored copy from being
''' reported twice. Hovering swaps the shadow image that is drawn.
''' </summary>
Public Class mse_control_Autoburst1_BF3

#Region "Skin Variables"

    ''' <summary>
    ''' These are filled by SetSkinImages. OnPaint sizes all of its drawing from the background
    ''' image, so until that runs the exception in OnPaint is swallowed and nothing custom is drawn.
    ''' </summary>
    Private _mse_control_Background As Image = Nothing
    Private _mse_control_ShadowBlack As Image = Nothing
    Private _mse_control_ShadowColor As Image = Nothing

#End Region

#Region "Corner Variables"

    Public _mse_lightON As Boolean = False
    ''' <summary>
    ''' The corner images are assigned from outside. Nothing in this class loads them, and OnPaint
    ''' draws each at a fixed 15 by 15 pixels.
    ''' </summary>
    Public _mse_TopRight_Corner As Image = Nothing
    Public _mse_TopLeft_Corner As Image = Nothing
    Public _mse_BottomRight_Corner As Image = Nothing
    Public _mse_BottomLeft_Corner As Image = Nothing
    ''' <summary>
    ''' Corners sit 6 pixels in from the top and left edges and 14 in from the right and bottom. For
    ''' example, on a 200-pixel-wide background the right corners start at x = 200 - 15 - 14 = 171.
    ''' </summary>
    Private _marginCorner_small As Integer = 6
    Private _marginCorner_large As Integer = 14
    Private _cornerWidth As Integer = 15
    Private _cornerHeight As Integer = 15
    Private Const CS_DROPSHADOW As Integer = &H20000

#End Region

#Region "mse_variables"

    ''' <summary>
    ''' True while this class sets picker values itself. Both change handlers check it, so loads and
    ''' mirrored copies are not reported as user edits.
    ''' </summary>
    Protected _loading As Boolean = False
    Public _localMacro As mseBF3MacroDto
    ''' <summary>
    ''' This flag chooses whether LoadAutoburst1Macro reads the Primary_ or the Secondary_ fields of
    ''' _localMacro.
    ''' </summary>
    Public _isPrimary
    Public _clientuser As mseUserDto
    ''' <summary>
    ''' When True, OnPaint draws the colored shadow instead of the black one.
    ''' </summary>
    Private _hover As Boolean = False
    ''' <summary>
    ''' Link flags toggled by double-clicking the labels: _SyncTiming ties up to down, and
    ''' _SyncMacro ties x to y.
    ''' </summary>
    Private _SyncTiming As Boolean = False
    Private _SyncMacro As Boolean = False

#End Region

#Region "mse Create Params ( Double Buffering & DropShadow )"

    Protected Overrides ReadOnly Property CreateParams As CreateParams
        Get
            ' Adds one extended style bit to what the base class requests and keeps its other
            ' flags.
            Dim cp As CreateParams = MyBase.CreateParams
            cp.ExStyle = cp.ExStyle Or &H2000000
            Return cp
        End Get
    End Property

#End Region

#Region "Declarations"

    ''' <summary>
    ''' Sends the picker that changed. It is raised only for changes this class did not make itself
    ''' under _loading.
    ''' </summary>
    Public Event Value_Changed(sender As Object)

#End Region

#Region "mse_control_Autoburst1_BF3"

    Public Sub New()

        InitializeComponent()

        SetStyle(CType(0, ControlStyles), True)
        UpdateStyles()

        Init_mse_control()

    End Sub

#End Region

#Region "Initialize and Layout Settings"

    Private Sub Init_mse_control()
        Try

            ' A transparent back color lets the painted shadow and background images show instead
            ' of the designer's dark color.
            Me.BackColor = Color.Transparent

        Catch ex As Exception

        End Try
    End Sub

    Private Sub SetSkinImages()
        Dim skin As Mse_LocalDB.mse_SkinProvider = Nothing
        Dim opacityMaskNormal As Mse_LocalDB.OpacityFilter = Nothing
        Try
            skin = New Mse_LocalDB.mse_SkinProvider
            opacityMaskNormal = New Mse_LocalDB.OpacityFilter

            ' The colored shadow passes through this filter at 0.2 opacity. The black shadow is
            ' used unfiltered.
            opacityMaskNormal.opacityvalue = 0.2F

            _mse_control_Background = skin.GetBackGround(Mse_LocalDB.mse_BackGround.Blue_XL3H)

            'BORDER
            _mse_control_ShadowBlack = skin.GetSkinNormalMacroShadowBlack
            ' This needs _clientuser to have at least one settings entry. Otherwise the exception
            ' is swallowed and the colored shadow stays Nothing.
            _mse_control_ShadowColor = opacityMaskNormal.ExecuteFilter(skin.GetSkinNormalMacroShadowColor(_clientuser.mseUserSettings(0).Skin_LightColor))

            opacityMaskNormal.Dispose()
            opacityMaskNormal = Nothing

            ' The provider and the filter are disposed once the images are taken, and the images
            ' stay in the fields.
            skin.Dispose()
            skin = Nothing

            Invalidate()

        Catch ex As Exception

        Finally
            If opacityMaskNormal IsNot Nothing Then opacityMaskNormal.Dispose()
            If skin IsNot Nothing Then skin.Dispose()
        End Try
    End Sub

#End Region

#Region "Base Overrides"

    Protected Overrides Sub OnPaint(e As PaintEventArgs)
        Try
            Dim g As Graphics = e.Graphics
            g.SmoothingMode = SmoothingMode.HighQuality
            g.CompositingQuality = CompositingQuality.HighSpeed

            ' r spans the background image rather than the control, so the shadow, background and
            ' corners all share one rectangle anchored at the top-left.
            Dim r As New Rectangle(0, 0, _mse_control_Background.Width, _mse_control_Background.Height)

            If _hover Then
                g.DrawImage(_mse_control_ShadowColor, r) 'COLOR
            Else
                g.DrawImage(_mse_control_ShadowBlack, r) 'GRAY SHADOW
            End If

            ' The background is drawn after the shadow so that it sits on top.
            g.DrawImage(_mse_control_Background, r)

            'CORNERS
            g.DrawImage(_mse_TopLeft_Corner, r.Left + _marginCorner_small, r.Top + _marginCorner_small, _cornerWidth, _cornerHeight)
            g.DrawImage(_mse_TopRight_Corner, r.Right - _cornerWidth - _marginCorner_large, r.Top + _marginCorner_small, _cornerWidth, _cornerHeight)
            g.DrawImage(_mse_BottomLeft_Corner, r.Left + _marginCorner_small, r.Bottom - _cornerHeight - _marginCorner_large, _cornerWidth, _cornerHeight)
            g.DrawImage(_mse_BottomRight_Corner, r.Right - _cornerWidth - _marginCorner_large, r.Bottom - _cornerHeight - _marginCorner_large, _cornerWidth, _cornerHeight)

        Catch ex As Exception

        Finally
            ' Base painting runs in Finally, so the Paint event still fires even when custom
            ' drawing throws.
            MyBase.OnPaint(e)
        End Try
    End Sub

#End Region

#Region "Init Client Values"

    Public Sub InitClientValues()
        Try

            ' The skin is loaded first, then the values. Each has its own swallowed failures, so
            ' this call does not throw on missing data.
            SetSkinImages()

            LoadAutoburst1Macro()

            Invalidate()

        Catch ex As Exception

        End Try
    End Sub

#End Region

#Region "Load Macro Data"

    Public Overridable Sub LoadAutoburst1Macro()
        Try

            ' Setting numericValue below may raise the pickers' Value_Changed. _loading keeps
            ' those changes from being passed on as user edits.
            _loading = True

            If _isPrimary Then
                x_value.numericValue = _localMacro.Primary_Autoburst1_X
                y_value.numericValue = _localMacro.Primary_Autoburst1_Y
                smoothlevel_value.numericValue = _localMacro.Primary_Autoburst1_SmoothLevel
                up_value.numericValue = _localMacro.Primary_Autoburst1_Up
                down_value.numericValue = _localMacro.Primary_Autoburst1_Down
                stop_value.numericValue = _localMacro.Primary_Autoburst1_Stop

                ' The stop limit follows the chosen weapon's magazine size and replaces the
                ' designer's 1000.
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

#End Region

#Region "Mouse Over & Click"

    Private Sub mse_control_MouseEnter(sender As Object, e As EventArgs) Handles Me.MouseEnter
        Try
            If Not _hover Then
                _hover = True

                ' The sound plays once per entry, because _hover blocks this branch until
                ' MouseLeave clears it.
                If _clientuser.mseUserSettings(0).Sound_Interface Then Mse_LocalDB.AudioProvider.Sound.PlayResource("hover", False)

                Invalidate()
            End If

        Catch ex As Exception

        End Try
    End Sub

    Private Sub mse_control_MouseLeave(sender As Object, e As EventArgs) Handles Me.MouseLeave
        Try
            ' Moving onto a child picker or label raises MouseLeave here. Hover is cleared only
            ' when the cursor is really outside, so the glow does not flicker over the children.
            If Me.DisplayRectangle.Contains(PointToClient(Cursor.Position)) = False Then
                _hover = False
                Invalidate()
            End If
        Catch ex As Exception

        End Try
    End Sub

#End Region

#Region "Update Numeric Values"

    Private Sub smoothlevel_value_Value_Changed(sender As mse_small_numeric_Horizontal) Handles smoothlevel_value.Value_Changed
        Try
            ' Glow bands are 2–3 green, 4–6 dark orange, 7–9 red and 10 purple. A value of 1
            ' matches no branch and keeps the previous color; for example, going from 5 to 1
            ' leaves it dark orange.
            If smoothlevel_value.numericValue > 1 And smoothlevel_value.numericValue <= 3 Then
                smoothlevel_value.numeric_value.GlowColor = Color.Green
            ElseIf smoothlevel_value.numericValue > 3 And smoothlevel_value.numericValue <= 6 Then
                smoothlevel_value.numeric_value.GlowColor = Color.DarkOrange
            ElseIf smoothlevel_value.numericValue > 1 And smoothlevel_value.numericValue <= 9 Then
                smoothlevel_value.numeric_value.GlowColor = Color.Red
            ElseIf smoothlevel_value.numericValue = 10 Then
                smoothlevel_value.numeric_value.GlowColor = Color.Purple
            End If

            ' Colors update even while loading; only the event is held back.
            If Not _loading Then RaiseEvent Value_Changed(sender)

        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Shared handler for the five other pickers; smoothlevel has its own handler.
    ''' </summary>
    Private Sub x_value_Value_Changed(sender As mse_small_numeric_Horizontal) Handles down_value.Value_Changed, up_value.Value_Changed, y_value.Value_Changed, x_value.Value_Changed, stop_value.Value_Changed
        Try
            If Not _loading Then

                ' With x and y linked, a change to either is copied to the other under _loading,
                ' so the copy does not re-enter the sync or the event. For example, with x=10 and
                ' y=-5, linking and then setting y to -4 makes x -4. Linking alone copies nothing.
                If _SyncMacro Then
                    If sender Is y_value Then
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

                ' Same mirroring for up and down timing. Both share the designer range of 10 to
                ' 9999, so a copied value fits the partner.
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

                ' Only the sender is reported, and only once, even when its partner changed too.
                RaiseEvent Value_Changed(sender)

            End If

        Catch ex As Exception

        End Try
    End Sub

#End Region

#Region "Up & Down Labels"

    ''' <summary>
    ''' A double-click on either label toggles the link and paints both labels gold when linked and
    ''' royal blue when not.
    ''' </summary>
    Private Sub lbl_up_DoubleClick(sender As Object, e As EventArgs) Handles lbl_down.DoubleClick, lbl_up.DoubleClick
        Try
            If _SyncTiming Then
                _SyncTiming = False
                lbl_up.GlowColor = System.Drawing.Color.RoyalBlue
                lbl_down.GlowColor = System.Drawing.Color.RoyalBlue
            Else
                _SyncTiming = True
                lbl_up.GlowColor = System.Drawing.Color.Gold
                lbl_down.GlowColor = System.Drawing.Color.Gold
            End If
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Same toggle for the x and y pair.
    ''' </summary>
    Private Sub lbl_x_DoubleClick(sender As Object, e As EventArgs) Handles lbl_y.DoubleClick, lbl_x.DoubleClick
        Try
            If _SyncMacro Then
                _SyncMacro = False
                lbl_x.GlowColor = System.Drawing.Color.RoyalBlue
                lbl_y.GlowColor = System.Drawing.Color.RoyalBlue
            Else
                _SyncMacro = True
                lbl_x.GlowColor = System.Drawing.Color.Gold
                lbl_y.GlowColor = System.Drawing.Color.Gold
            End If
        Catch ex As Exception

        End Try
    End Sub

#End Region

    Private Sub mse_control_Autoburst1_BF3_Load(sender As Object, e As EventArgs) Handles Me.Load
        Try

            Dim type_of As Type = GetType(System.Windows.Forms.Control)
            ' DoubleBuffered is not public on Control, so reflection is used to switch it on for
            ' each child.
            Dim db As Reflection.PropertyInfo = type_of.GetProperty("DoubleBuffered", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)

            ' Only direct children are covered. The inner Try keeps one failing control from
            ' stopping the rest.
            For Each control As Control In Me.Controls
                ' Leaving the panel straight from a child raises MouseLeave only on that child.
                AddHandler control.MouseLeave, AddressOf mse_control_MouseLeave

                Try
                    db.SetValue(control, True, Nothing)

                Catch ex As Exception

                End Try

            Next

        Catch ex As Exception

        End Try
    End Sub
End Class
