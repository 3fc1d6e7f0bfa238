Imports Mse_LocalDB
Imports System.Drawing.Drawing2D
Imports DORMELIO.MseService
''' <summary>
''' Draws a skinned panel and edits one weapon's aim settings: X and Y offsets, an on/off toggle
''' label and an auto-reload value. The host must set _clientuser, _localMacro, _isPrimary and the
''' four corner images, then call InitClientValues, which loads the skin images and then copies the
''' primary or secondary fields of the macro into the editors. The _loading flag keeps those
''' programmatic updates from being reported. After that, every user edit in the three numeric
''' editors or the toggle raises Value_Changed with the originating control as sender. The control
''' never writes values back into _localMacro itself.
''' </summary>
Public Class mse_control_AimMode_macro_BF3

#Region "Variables"

    Private _mse_control_Background As Image = Nothing
    Private _mse_control_ShadowBlack As Image = Nothing
    Private _mse_control_ShadowColor As Image = Nothing
    Public _mse_lightON As Boolean = False

    'EXCLUSIVE RESSOURCES
    Public _mse_TopRight_Corner As Image = Nothing
    ''' <summary>
    ''' The four corner images are never assigned in this class, so the host must supply them before
    ''' the first paint.
    ''' </summary>
    Public _mse_TopLeft_Corner As Image = Nothing
    Public _mse_BottomRight_Corner As Image = Nothing
    Public _mse_BottomLeft_Corner As Image = Nothing

    ''' <summary>
    ''' Example for a 200x190 background: the top-right corner is drawn at x = 200 - 15 - 14 = 171,
    ''' y = 6, and the bottom-left corner at x = 6, y = 190 - 15 - 14 = 161.
    ''' </summary>
    Private _marginCorner_small As Integer = 6
    Private _marginCorner_large As Integer = 14
    Private _cornerWidth As Integer = 15
    Private _cornerHeight As Integer = 15

    Private Const CS_DROPSHADOW As Integer = &H20000

    Public Event Value_Changed(ByVal sender As Object)
    ''' <summary>
    ''' Set while LoadNormalMacro pushes stored values into the editors, so the editors' change
    ''' events are not forwarded to the host.
    ''' </summary>
    Private _loading As Boolean = False
    Public _localMacro As mseBF3MacroDto
    ''' <summary>
    ''' Read through CBool: True selects the Primary_ fields, and anything converting to False
    ''' selects the Secondary_ fields.
    ''' </summary>
    Public _isPrimary As Object
    Public _clientuser As mseUserDto
    ''' <summary>
    ''' Picks which shadow image OnPaint draws: the coloured one while the cursor is over the panel,
    ''' the black one otherwise.
    ''' </summary>
    Private _hover As Boolean = False
#End Region

#Region "CreateParams"

    Protected Overrides ReadOnly Property CreateParams As CreateParams
        Get
            Dim cp As CreateParams = MyBase.CreateParams
            ' Composited painting double-buffers this window together with its children, which
            ' limits flicker behind the transparent, glowing labels.
            cp.ExStyle = cp.ExStyle Or &H2000000 ' WS_EX_COMPOSITED
            Return cp
        End Get
    End Property

#End Region

#Region "Load Events"

    Public Sub New()
        MyBase.New()

        InitializeComponent()

        Me.SetStyle(CType(0, ControlStyles), True)
        Me.UpdateStyles()

        Init_mse_control()
    End Sub

    Private Sub Init_mse_control()
        Try
            ' Transparent so the parent shows wherever the skin images do not cover the control.
            Me.BackColor = Color.Transparent

        Catch ex As Exception

        End Try
    End Sub

    Private Sub SetSkinImages()
        Try
            Dim skinProvider As New mse_SkinProvider
            Dim filterProvider As New OpacityFilter

            ' The 0.2 opacity applies only to the coloured hover shadow.
            filterProvider.opacityvalue = 0.2

            _mse_control_Background = skinProvider.GetBackGround(Mse_LocalDB.mse_BackGround.Background_Main_aimmode_small_mkI)
            _mse_control_ShadowBlack = skinProvider.GetSkinAimModeShadowBlack
            ' Needs _clientuser with at least one settings entry. Any failure is swallowed, which
            ' leaves the images at Nothing.
            _mse_control_ShadowColor = filterProvider.ExecuteFilter(skinProvider.GetSkinAimModeShadowColor(Me._clientuser.mseUserSettings(0).Skin_LightColor))

            filterProvider.Dispose()
            filterProvider = Nothing

            skinProvider.Dispose()
            skinProvider = Nothing

            Me.Invalidate()
        Catch ex As Exception

        End Try
    End Sub

    Private Sub mse_control_AimMode_macro_BF3_Load(sender As Object, e As EventArgs) Handles Me.Load
        Try

            ' Reducing flicker on controls
            Dim myPropertyInfo As System.Reflection.PropertyInfo
            ' DoubleBuffered is protected on Control, so it is set through reflection. This covers
            ' direct children only, and each child has its own Try so that one failure does not
            ' skip the rest.
            myPropertyInfo = GetType(Control).GetProperty("DoubleBuffered", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic)
            For Each c As Control In Controls
                ' Leaving the panel straight from a child raises MouseLeave only on that child.
                AddHandler c.MouseLeave, AddressOf mse_control_MouseLeave
                Try
                    myPropertyInfo.SetValue(c, True, Nothing)
                Catch ex As Exception

                End Try
            Next

        Catch ex As Exception

        End Try

    End Sub

#End Region

#Region "Paint Events"

    Protected Overrides Sub OnPaint(e As System.Windows.Forms.PaintEventArgs)
        Try
            Dim g As Graphics = e.Graphics
            g.SmoothingMode = SmoothingMode.HighQuality
            g.CompositingQuality = CompositingQuality.HighSpeed

            ' The rectangle takes its size from the background image, not from the control, so
            ' every layer is drawn at the image's own size.
            Dim staticRectangle As New Rectangle(0, 0, _mse_control_Background.Width, _mse_control_Background.Height)

            ' The shadow goes first so that the background and the corners paint over it.
            If _hover Then
                g.DrawImage(_mse_control_ShadowColor, staticRectangle)
            Else
                g.DrawImage(_mse_control_ShadowBlack, staticRectangle)
            End If

            g.DrawImage(_mse_control_Background, staticRectangle)

            g.DrawImage(_mse_TopLeft_Corner, staticRectangle.Left + _marginCorner_small, staticRectangle.Top + _marginCorner_small, _cornerWidth, _cornerHeight)
            g.DrawImage(_mse_TopRight_Corner, staticRectangle.Right - _cornerWidth - _marginCorner_large, staticRectangle.Top + _marginCorner_small, _cornerWidth, _cornerHeight)

            g.DrawImage(_mse_BottomLeft_Corner, staticRectangle.Left + _marginCorner_small, staticRectangle.Bottom - _cornerHeight - _marginCorner_large, _cornerWidth, _cornerHeight)
            g.DrawImage(_mse_BottomRight_Corner, staticRectangle.Right - _cornerWidth - _marginCorner_large, staticRectangle.Bottom - _cornerHeight - _marginCorner_large, _cornerWidth, _cornerHeight)
        Catch ex As Exception

        Finally
            ' In Finally so the base painting and Paint handlers still run when a skin image is
            ' missing.
            MyBase.OnPaint(e)
        End Try
    End Sub

#End Region

#Region "Init Initial Values"
    Public Sub InitClientValues()
        Try

            ' Skin images are loaded before the values because SetSkinImages and the sound checks
            ' both depend on _clientuser.
            SetSkinImages()

            LoadNormalMacro()
            Me.Invalidate()

        Catch ex As Exception

        End Try
    End Sub
    Public Sub LoadNormalMacro()
        Try
            _loading = True

            If CBool(_isPrimary) = True Then
                Me.x_value.numericValue = Me._localMacro.Primary_AimMode_X
                Me.y_value.numericValue = Me._localMacro.Primary_AimMode_Y
                Me.reload_value.numericValue = Me._localMacro.Primary_AutoReload_value
                ' Boolean.ToString gives "True" or "False", and lowercasing matches the designer
                ' default. Setting Text raises TextChanged, which recolours the glow.
                Me.lbl_AimMode_isenabled_value.Text = Me._localMacro.Primary_AimMode_isEnabled.ToString.ToLower
            Else
                Me.x_value.numericValue = Me._localMacro.Secondary_AimMode_X
                Me.y_value.numericValue = Me._localMacro.Secondary_AimMode_Y
                Me.reload_value.numericValue = Me._localMacro.Secondary_AutoReload_value
                Me.lbl_AimMode_isenabled_value.Text = Me._localMacro.Secondary_AimMode_isEnabled.ToString.ToLower

            End If


        Catch ex As Exception

        Finally
            _loading = False
        End Try
    End Sub
#End Region

#Region "Mouse Events"

    Private Sub mse_control_MouseEnter(sender As Object, e As EventArgs) Handles Me.MouseEnter
        Try
            ' The guard stops the hover sound from replaying when MouseEnter fires again on
            ' returning from a child control, because MouseLeave keeps _hover set in that case.
            If _hover = False Then
                _hover = True

                If Me._clientuser.mseUserSettings(0).Sound_Interface = True Then
                    AudioProvider.Sound.PlayResource("hover", False)
                End If

                Me.Invalidate()
            End If
            Return
        Catch ex As Exception

        End Try
    End Sub

    Private Sub mse_control_MouseLeave(sender As Object, e As EventArgs) Handles Me.MouseLeave
        Try
            ' Moving onto a child label or editor raises MouseLeave on the panel. The glow stays
            ' on while the cursor is still inside the panel's area.
            If Me.DisplayRectangle.Contains(Me.PointToClient(Cursor.Position)) Then
                Return
            Else
                _hover = False
                Me.Invalidate()
            End If
            Return
        Catch ex As Exception

        End Try
    End Sub
#End Region

#Region "Methods"
    ''' <summary>
    ''' One handler serves all three editors. The sender is passed on so the host can tell which
    ''' value changed.
    ''' </summary>
    Private Sub x_value_Value_Changed(sender As mse_small_numeric_Horizontal) Handles x_value.Value_Changed, y_value.Value_Changed, reload_value.Value_Changed
        Try
            If _loading = True Then
                Exit Sub
            End If

            RaiseEvent Value_Changed(sender)
        Catch ex As Exception

        End Try
    End Sub

    Private Sub lbl_AimMode_isenabled_value_Click(sender As Object, e As EventArgs) Handles lbl_AimMode_isenabled_value.Click
        Try
            If Me._clientuser.mseUserSettings(0).Sound_Interface = True Then
                AudioProvider.Sound.PlayResource("click", False)
            End If

            With CType(sender, mseLabel)
                ' The label reads "True" only when its current text equals "false", ignoring case.
                ' For example, "false" becomes "True", and "True" or any other text becomes
                ' "False".
                .Text = (.Text.ToLower = False.ToString.ToLower).ToString
            End With

            ' The text flips even while loading; only the notification to the host is held back.
            If _loading = True Then
                Exit Sub
            End If

            RaiseEvent Value_Changed(sender)
        Catch ex As Exception

        End Try
    End Sub

    Private Sub lbl_AimMode_isenabled_value_TextChanged(sender As Object, e As EventArgs) Handles lbl_AimMode_isenabled_value.TextChanged
        Try
            ' The comparison ignores case because clicks write "True"/"False" while
            ' LoadNormalMacro writes lowercase text.
            If CType(sender, mseLabel).Text.ToLower = "true" Then
                CType(sender, mseLabel).GlowColor = Color.DarkGreen
            Else
                CType(sender, mseLabel).GlowColor = Color.DarkRed
            End If
        Catch ex As Exception

        End Try
    End Sub

    Private Sub lbl_AimMode_isenabled_value_MouseEnter(sender As Object, e As EventArgs) Handles lbl_AimMode_isenabled_value.MouseEnter
        Try
            If Me._clientuser.mseUserSettings(0).Sound_Interface = True Then
                AudioProvider.Sound.PlayResource("hover", False)
            End If

            ' Glow rises from the designer's resting value of 9 to 12 while hovered; MouseLeave
            ' restores 9.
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
#End Region

End Class
