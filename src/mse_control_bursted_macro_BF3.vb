''' <summary>
''' Edits the burst count and burst timing for one slot of a bursted-fire macro and passes user
''' edits up to the host. The host sets _clientuser, _localMacro and _isPrimary, then calls
''' InitClientValues, which loads the skin images and copies the slot's stored values into the two
''' numeric children. An edit in either child raises Value_Changed, except while LoadNormalBursted
''' is writing values, which the _loading flag blocks. OnPaint draws a shadow that turns tinted
''' while the pointer is over the panel, then the grid background and four corner images that the
''' host assigns.
''' </summary>
Public Class mse_control_bursted_macro_BF3


    Private _mse_control_Background As Image = Nothing
    Private _mse_control_ShadowBlack As Image = Nothing
    Private _mse_control_ShadowColor As Image = Nothing
    ''' <summary>
    ''' The four corner images below are public and are never loaded here, so the host must assign
    ''' them before painting.
    ''' </summary>
    Public _mse_lightON As Boolean = False
    Public _mse_TopRight_Corner As Image = Nothing
    Public _mse_TopLeft_Corner As Image = Nothing
    Public _mse_BottomRight_Corner As Image = Nothing
    Public _mse_BottomLeft_Corner As Image = Nothing
    ''' <summary>
    ''' Corners sit 6 pixels in from the top and left edges but 14 in from the right and bottom
    ''' edges.
    ''' </summary>
    Private _marginCorner_small As Integer = 6
    Private _marginCorner_large As Integer = 14
    Private _cornerWidth As Integer = 15
    Private _cornerHeight As Integer = 15

    Private Const CS_DROPSHADOW As Integer = &H20000
    ''' <summary>
    ''' True while LoadNormalBursted pushes stored values into the children, so that those writes
    ''' are not reported as user edits.
    ''' </summary>
    Private _loading As Boolean = False
    Public _localMacro As MseService.mseBF3MacroDto
    Public _isPrimary
    Public _clientuser As MseService.mseUserDto

    Public Event Value_Changed(ByVal sender)
    Private _hover As Boolean = False

    Public Sub New()


        ' Chiamata richiesta da Progettazione Windows Form.
        InitializeComponent()

        ' Aggiungere le eventuali istruzioni di inizializzazione dopo la chiamata a InitializeComponent().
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
    ''' Needs _clientuser to be set, because the tint comes from its first settings row; if it is
    ''' missing, the exception is swallowed, some images stay Nothing, and OnPaint draws nothing.
    ''' </summary>
    Private Sub SetSkinImages()
        Try
            Dim skin As New Mse_LocalDB.mse_SkinProvider
            Dim opacity As New Mse_LocalDB.OpacityFilter
            ' Only the colored hover shadow gets the 0.2 opacity; the black shadow and the
            ' background are used as loaded.
            opacity.opacityvalue = 0.2
            _mse_control_Background = skin.GetBackGround(Mse_LocalDB.mse_BackGround.MSE_control_Background_grid)
            _mse_control_ShadowBlack = skin.GetSkinwSelectorShadowBlack
            _mse_control_ShadowColor = opacity.ExecuteFilter(skin.GetSkinwSelectorShadowColor(_clientuser.mseUserSettings(0).Skin_LightColor))
            opacity.Dispose()
            opacity = Nothing
            skin.Dispose()
            skin = Nothing
            Invalidate()
        Catch ex As Exception

        End Try
    End Sub

    Protected Overrides Sub OnPaint(e As PaintEventArgs)
        Try
            Dim G As Graphics = e.Graphics
            G.SmoothingMode = Drawing2D.SmoothingMode.HighQuality
            G.CompositingQuality = Drawing2D.CompositingQuality.HighSpeed
            ' The painted area follows the background image's size, not the control's size; if any
            ' image is Nothing, the swallowed exception ends drawing early, but the Finally block
            ' still calls the base paint.
            Dim shape As New Rectangle(0, 0, _mse_control_Background.Width, _mse_control_Background.Height)
            If _hover Then
                G.DrawImage(_mse_control_ShadowColor, shape)
            Else
                G.DrawImage(_mse_control_ShadowBlack, shape)
            End If

            G.DrawImage(_mse_control_Background, shape)
            G.DrawImage(_mse_TopLeft_Corner, shape.Left + _marginCorner_small, shape.Top + _marginCorner_small, _cornerWidth, _cornerHeight)
            ' For a 200-pixel-wide background this puts the corner at 200 - 15 - 14 = 171.
            G.DrawImage(_mse_TopRight_Corner, shape.Right - _cornerWidth - _marginCorner_large, shape.Top + _marginCorner_small, _cornerWidth, _cornerHeight)
            G.DrawImage(_mse_BottomLeft_Corner, shape.Left + _marginCorner_small, shape.Bottom - _cornerHeight - _marginCorner_large, _cornerWidth, _cornerHeight)
            G.DrawImage(_mse_BottomRight_Corner, shape.Right - _cornerWidth - _marginCorner_large, shape.Bottom - _cornerHeight - _marginCorner_large, _cornerWidth, _cornerHeight)
        Catch ex As Exception

        Finally
            MyBase.OnPaint(e)
        End Try
    End Sub

    Protected Overrides ReadOnly Property CreateParams As CreateParams
        Get
            Dim cp As CreateParams = MyBase.CreateParams
            cp.ExStyle = cp.ExStyle Or &H2000000
            Return cp
        End Get
    End Property

    ''' <summary>
    ''' Skins must load before the values, and both rely on the public fields being set first.
    ''' </summary>
    Public Sub InitClientValues()
        Try
            SetSkinImages()
            LoadNormalBursted()
            Invalidate()
        Catch ex As Exception

        End Try
    End Sub

    Public Sub LoadNormalBursted()
        Try
            _loading = True
            ' _isPrimary chooses between the macro's primary and secondary burst fields.
            If _isPrimary Then
                Me.burst_value.numericValue = _localMacro.Primary_Normal_BurstValue
                Me.time_value.numericValue = _localMacro.Primary_Normal_BurstTime
            Else
                Me.burst_value.numericValue = _localMacro.Secondary_Normal_BurstValue
                Me.time_value.numericValue = _localMacro.Secondary_Normal_BurstTime
            End If
        Catch ex As Exception

        Finally
            _loading = False
        End Try
    End Sub

    Private Sub mse_control_MouseEnter(sender As Object, e As EventArgs) Handles Me.MouseEnter
        Try
            ' The guard plays the hover sound once for each entry, not on every repeated
            ' MouseEnter.
            If Not _hover Then
                _hover = True
                If _clientuser.mseUserSettings(0).Sound_Interface Then
                    Mse_LocalDB.AudioProvider.Sound.PlayResource("hover", False)
                End If
                Invalidate()
            End If

        Catch ex As Exception

        End Try
    End Sub

    Private Sub mse_control_MouseLeave(sender As Object, e As EventArgs) Handles Me.MouseLeave
        Try
            ' MouseLeave also fires when the pointer moves onto a child numeric control, so hover
            ' is cleared only when the cursor has truly left the panel.
            If Not Me.DisplayRectangle.Contains(Me.PointToClient(Cursor.Position)) Then
                _hover = False
                Invalidate()
            End If
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' A single handler serves both children and passes the child that changed to the host as the
    ''' sender.
    ''' </summary>
    Private Sub burst_value_Value_Changed(sender As mse_small_numeric_Horizontal) Handles burst_value.Value_Changed, time_value.Value_Changed
        Try
            If Not _loading Then
                RaiseEvent Value_Changed(sender)
            End If
        Catch ex As Exception

        End Try
    End Sub

   
    Private Sub mse_control_bursted_macro_BF3_Load(sender As Object, e As EventArgs) Handles Me.Load
        Try
            ' DoubleBuffered is not public on Control, so it is set through reflection on each
            ' child; the inner Try lets a failing child be skipped without stopping the others.
            Dim propertyInfo = GetType(Control).GetProperty("DoubleBuffered", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic)
            For Each ctrl As Control In Me.Controls
                ' Leaving the panel straight from a child raises MouseLeave only on that child.
                AddHandler ctrl.MouseLeave, AddressOf mse_control_MouseLeave
                Try
                    propertyInfo.SetValue(ctrl, True, Nothing)
                Catch ex As Exception

                End Try
            Next
        Catch ex As Exception

        End Try
    End Sub
End Class
