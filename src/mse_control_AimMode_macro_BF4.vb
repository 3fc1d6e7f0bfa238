Imports Microsoft.Win32
Imports Mse_LocalDB
Imports Mse_LocalDB.AudioProvider
Imports DORMELIO.MseService
Imports System.Drawing.Drawing2D

''' <summary>
''' Draws a skinned panel and edits one weapon profile of a macro. The host first sets _localMacro,
''' _isPrimary, _clientuser and the four corner images, then calls InitClientValues. That call loads
''' the skin images and copies the chosen profile into the three numeric editors and the enabled
''' label. Edits reach the host through Value_Changed, except while _loading is set. Mouse-enter and
''' mouse-leave set _hover, which picks the shadow image OnPaint draws.
''' </summary>
Public Class mse_control_AimMode_macro_BF4

    ' background and tile settings
    Private _mse_control_Background As Image = Nothing
    ''' <summary>
    ''' Shadow drawn while the pointer is away; _mse_control_ShadowColor is drawn instead while
    ''' _hover is set.
    ''' </summary>
    Private _mse_control_ShadowBlack As Image = Nothing
    Private _mse_control_ShadowColor As Image = Nothing
    Public _mse_lightON As Boolean = False
    ''' <summary>
    ''' Never assigned in this class, so the host must supply all four corner images before the
    ''' panel paints.
    ''' </summary>
    Public _mse_TopRight_Corner As Image = Nothing
    Public _mse_TopLeft_Corner As Image = Nothing
    Public _mse_BottomRight_Corner As Image = Nothing
    Public _mse_BottomLeft_Corner As Image = Nothing

    ''' <summary>
    ''' Corner insets used by OnPaint. For a 200x190 background, the top-left corner goes at (6,6),
    ''' the top-right at x = 200-15-14 = 171, and the bottom corners at y = 190-15-14 = 161.
    ''' </summary>
    Private _marginCorner_small As Integer = 6
    Private _marginCorner_large As Integer = 14
    Private _cornerWidth As Integer = 15
    Private _cornerHeight As Integer = 15

#Region "control setup"

    Private Const CS_DROPSHADOW As Integer = 131072

    ''' <summary> Gets the required creation parameters when the control handle is created.
    '''</summary>
    Protected Overrides ReadOnly Property CreateParams() As CreateParams
        Get
            ' Adds an extended window style to the base parameters each time the handle is
            ' created.
            Dim cp As CreateParams = MyBase.CreateParams
            cp.ExStyle = cp.ExStyle Or 33554432
            Return cp
        End Get
    End Property

    Sub New()
        ' This call is required by the designer.
        InitializeComponent()
        ' Add any initialization after the InitializeComponent() call.
        SetStyle(CType(0, ControlStyles), True)
        UpdateStyles()

        ' Replaces the designer's ControlDarkDark back color so that only the painted skin images
        ' show.
        Init_mse_control()

    End Sub

    Private Sub Init_mse_control()
        Try
            BackColor = Color.Transparent

        Catch ex As Exception
            'just prevent designer crashes, somehow
        End Try
    End Sub

#End Region

#Region "paint update"


    ''' <summary>
    ''' Builds the three images held in fields. The tinted shadow uses the light color from the
    ''' first user-settings entry and is faded to 0.2 opacity. An exception here is swallowed and
    ''' leaves the remaining fields unchanged.
    ''' </summary>
    Private Sub SetSkinImages()
        Try
            Dim SkinProvider As New mse_SkinProvider
            Dim OpacityFilter As New OpacityFilter
            OpacityFilter.opacityvalue = 0.2F

            Me._mse_control_Background = SkinProvider.GetBackGround(mse_BackGround.AimModeBF4)
            Me._mse_control_ShadowBlack = SkinProvider.GetSkinAimModeShadowBlack
            Me._mse_control_ShadowColor = OpacityFilter.ExecuteFilter(SkinProvider.GetSkinAimModeShadowColor(_clientuser.mseUserSettings(0).Skin_LightColor))

            ' The images are already held in fields, so both helpers are disposed here.
            OpacityFilter.Dispose()
            OpacityFilter = Nothing
            SkinProvider.Dispose()
            SkinProvider = Nothing

            Me.Invalidate()

        Catch ex As Exception

        End Try
    End Sub


    ''' <summary>
    ''' Paints in layers: the shadow first, the background over it, and the four corners last. An
    ''' exception during painting is swallowed, and Finally still runs the base paint.
    ''' </summary>
    Protected Overrides Sub OnPaint(ByVal e As PaintEventArgs)
        Try
            Dim g As Graphics = e.Graphics
            g.SmoothingMode = SmoothingMode.HighQuality
            g.CompositingQuality = CompositingQuality.HighSpeed
            ' The rectangle follows the background image's size, not the control's size.
            Dim rec As New Rectangle(0, 0, Me._mse_control_Background.Width, Me._mse_control_Background.Height)

            If _hover Then
                g.DrawImage(Me._mse_control_ShadowColor, rec)
            Else
                g.DrawImage(Me._mse_control_ShadowBlack, rec)
            End If

            g.DrawImage(Me._mse_control_Background, rec)

            g.DrawImage(Me._mse_TopLeft_Corner, rec.Left + _marginCorner_small, rec.Top + _marginCorner_small, _cornerWidth, _cornerHeight)
            g.DrawImage(Me._mse_TopRight_Corner, rec.Right - _cornerWidth - _marginCorner_large, rec.Top + _marginCorner_small, _cornerWidth, _cornerHeight)
            g.DrawImage(Me._mse_BottomLeft_Corner, rec.Left + _marginCorner_small, rec.Bottom - _cornerHeight - _marginCorner_large, _cornerWidth, _cornerHeight)
            g.DrawImage(Me._mse_BottomRight_Corner, rec.Right - _cornerWidth - _marginCorner_large, rec.Bottom - _cornerHeight - _marginCorner_large, _cornerWidth, _cornerHeight)

        Catch ex As Exception

        Finally
            MyBase.OnPaint(e)
        End Try
    End Sub

#End Region

#Region "init client values"

    Dim _loading As Boolean = False

    Public _localMacro As mseBF4MacroDto
    ''' <summary>
    ''' Tested as a Boolean in LoadNormalMacro; True selects the primary profile, and False or
    ''' Nothing selects the secondary one.
    ''' </summary>
    Public _isPrimary As Object
    ''' <summary>
    ''' Only mseUserSettings(0) is read, for the light color and the interface-sound switch.
    ''' </summary>
    Public _clientuser As mseUserDto

    ''' <summary>
    ''' Skin images are loaded before the values, so the following Invalidate paints both together.
    ''' </summary>
    Public Sub InitClientValues()

        Try
            SetSkinImages()
            LoadNormalMacro()

            Me.Invalidate()
        Catch ex As Exception

        End Try

    End Sub

    Public Sub LoadNormalMacro()
        Try
            ' While set, any Value_Changed raised by the editors as values are assigned is not
            ' passed on to the host.
            _loading = True

            If _isPrimary Then
                x_value.numericValue = _localMacro.Primary_AimMode_X
                y_value.numericValue = _localMacro.Primary_AimMode_Y
                reload_value.numericValue = _localMacro.Primary_AutoReload_value
                ' Stored in lower case because the click toggle and the glow rule both compare
                ' against lower-case text; the text change also sets the glow color.
                lbl_AimMode_isenabled_value.Text = _localMacro.Primary_AimMode_isEnabled.ToString.ToLower
            Else
                x_value.numericValue = _localMacro.Secondary_AimMode_X
                y_value.numericValue = _localMacro.Secondary_AimMode_Y
                reload_value.numericValue = _localMacro.Secondary_AutoReload_value
                lbl_AimMode_isenabled_value.Text = _localMacro.Secondary_AimMode_isEnabled.ToString.ToLower
            End If

        Catch ex As Exception

        Finally
            _loading = False
        End Try
    End Sub

#End Region

#Region "control handling"

    Dim _hover As Boolean = False

    Private Sub mse_control_MouseEnter(sender As Object, e As EventArgs) Handles Me.MouseEnter
        Try
            ' The guard plays the hover sound only once per entry.
            If Not _hover Then
                Me._hover = True
                If Me._clientuser.mseUserSettings(0).Sound_Interface Then Sound.PlayResource("hover", False)
                Invalidate()
            End If
        Catch ex As Exception

        End Try
    End Sub

    Private Sub mse_control_MouseLeave(sender As Object, e As EventArgs) Handles Me.MouseLeave
        Try
            ' MouseLeave also fires when the pointer moves onto a child control. While the cursor
            ' is still inside, hover is kept so the tinted shadow stays.
            If Me.DisplayRectangle.Contains(Me.PointToClient(Cursor.Position)) Then Exit Sub

            Me._hover = False
            Invalidate()
        Catch ex As Exception

        End Try
    End Sub


#End Region

#Region "value changed"

    Public Event Value_Changed(ByVal sender As Object)

    ''' <summary>
    ''' One handler serves all three editors and passes the editor on as sender, so the host can
    ''' tell which value changed.
    ''' </summary>
    Private Sub x_value_Value_Changed(sender As mse_small_numeric_Horizontal) Handles y_value.Value_Changed, x_value.Value_Changed, reload_value.Value_Changed
        Try
            If Not _loading Then RaiseEvent Value_Changed(sender)
        Catch ex As Exception

        End Try
    End Sub

    Private Sub lbl_AimMode_isenabled_value_Click(sender As Object, e As EventArgs) Handles lbl_AimMode_isenabled_value.Click
        Try
            If Me._clientuser.mseUserSettings(0).Sound_Interface Then Sound.PlayResource("click", False)
            ' Toggles the text. For "false", the comparison is True and the text becomes "True";
            ' for "True", the lowered text is not "false" and it becomes "False". The capitalised
            ' result is fine because readers lower-case it first.
            DirectCast(sender, mseLabel).Text = (DirectCast(sender, mseLabel).Text.ToLower = False.ToString.ToLower).ToString

            If Not _loading Then RaiseEvent Value_Changed(sender)
        Catch ex As Exception

        End Try
    End Sub

    Private Sub lbl_AimMode_isenabled_value_TextChanged(sender As Object, e As EventArgs) Handles lbl_AimMode_isenabled_value.TextChanged
        Try
            ' Green glow means enabled; any other text gives red.
            If CType(sender, mseLabel).Text.ToLower = "true" Then
                CType(sender, mseLabel).GlowColor = Color.DarkGreen
            Else
                CType(sender, mseLabel).GlowColor = Color.DarkRed
            End If
        Catch ex As Exception

        End Try
    End Sub

#End Region

#Region "mouse actions"

    Private Sub lbl_AimMode_isenabled_value_MouseEnter(sender As Object, e As EventArgs) Handles lbl_AimMode_isenabled_value.MouseEnter
        Try
            If Me._clientuser.mseUserSettings(0).Sound_Interface Then Sound.PlayResource("hover", False)
            ' The hover glow is 12; MouseLeave restores 9, the designer's value.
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

    Private Sub mse_control_AimMode_macro_BF4_Load(sender As Object, e As EventArgs) Handles Me.Load
        Try
            ' DoubleBuffered is protected, so it is set on each direct child through reflection.
            ' Nested controls are not reached, and a failure on one child is skipped.
            Dim doubleBufferPropertyInfo = GetType(System.Windows.Forms.Control).GetProperty("DoubleBuffered", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic)

            For Each ctrl As Control In Controls
                ' Leaving the panel straight from a child raises MouseLeave only on that child.
                AddHandler ctrl.MouseLeave, AddressOf mse_control_MouseLeave
                Try
                    doubleBufferPropertyInfo.SetValue(ctrl, True, Nothing)
                Catch ex As Exception

                End Try
            Next
        Catch ex As Exception

        End Try
    End Sub
End Class
