Imports Mse_LocalDB

''' <summary>
''' Panel that edits the normal burst value and burst time of one weapon slot of _localMacro through
''' two child numeric controls. Its skin shadow switches from black to the user's colour while
''' hovered. Set _localMacro, _typeMacro and _clientuser before InitClientValues, which reads all
''' three.
''' </summary>
Public Class mse_control_bursted_macro_PUBG
    Dim _mse_control_Background As Image = Nothing
    Dim _mse_control_ShadowBlack As Image = Nothing
    Dim _mse_control_ShadowColor As Image = Nothing
    Public _mse_lightON As Boolean = False
    Public _mse_TopRight_Corner As Image = Nothing
    Public _mse_TopLeft_Corner As Image = Nothing
    Public _mse_BottomRight_Corner As Image = Nothing
    Public _mse_BottomLeft_Corner As Image = Nothing
    ''' <summary>
    ''' Corners sit 6 pixels in from the top and left edges but 14 pixels plus the corner size in
    ''' from the right and bottom edges. On a 200-pixel-wide background, the top-right corner starts
    ''' at x = 200-15-14 = 171.
    ''' </summary>
    Dim _marginCorner_small As Integer = 6
    Dim _marginCorner_large As Integer = 14
    Dim _cornerWidth As Integer = 15
    Dim _cornerHeight As Integer = 15
    Private Const CS_DROPSHADOW = &H20000
    Dim _loading As Boolean = False
    '/// macro world ///
    Public _localMacro As MseService.msePUBGMacroDto
    Public _typeMacro As mse_submain_Configure_PUBG.Type_Macro_Pubg
    '/// main world ///
    Public _clientuser As MseService.mseUserDto
    Dim _hover As Boolean = False


    Protected Overrides ReadOnly Property CreateParams() As CreateParams
        Get
            Dim cp As CreateParams = MyBase.CreateParams
            cp.ExStyle = cp.ExStyle Or &H2000000
            Return cp
        End Get
    End Property
    Public Sub New()
        InitializeComponent()
        Me.SetStyle(CType(0, ControlStyles), True)
        Me.UpdateStyles()
        Init_mse_control()
    End Sub
    Private Sub Init_mse_control()
        Try
            '/// preparacion del control
            Me.BackColor = Color.Transparent
        Catch ex As Exception
        End Try
    End Sub
    Private Sub SetSkinImages()
        Try
            '/// obtencion de la skin
            Dim _skinProvider As New mse_SkinProvider
            Dim filter As New OpacityFilter
            filter.opacityvalue = 0.2
            _mse_control_Background = _skinProvider.GetBackGround(mse_BackGround.mse_4_Square_BackGround_selected)
            _mse_control_ShadowBlack = _skinProvider.GetSkinwSelectorShadowBlack
            ' Only the coloured hover shadow goes through the opacity filter set to 0.2. The black
            ' shadow is used as returned by the skin provider.
            _mse_control_ShadowColor = filter.ExecuteFilter(_skinProvider.GetSkinwSelectorShadowColor(_clientuser.mseUserSettings(0).Skin_LightColor))
            filter.Dispose()
            filter = Nothing
            _skinProvider.Dispose()
            _skinProvider = Nothing
            Me.Invalidate()
        Catch ex As Exception
        End Try
    End Sub
    Protected Overrides Sub OnPaint(e As System.Windows.Forms.PaintEventArgs)
        Try
            Dim g As Graphics = e.Graphics
            g.SmoothingMode = Drawing2D.SmoothingMode.HighQuality
            g.CompositingQuality = Drawing2D.CompositingQuality.HighSpeed
            ' The paint area follows the background image size, not the control size. If the skin
            ' images failed to load, this line throws and only the base paint runs.
            Dim _area As Rectangle = New Rectangle(0, 0, _mse_control_Background.Width, _mse_control_Background.Height)
            '/// pintado de la imagen
            If _hover Then
                g.DrawImage(_mse_control_ShadowColor, _area)
            Else
                g.DrawImage(_mse_control_ShadowBlack, _area)
            End If
            '/// background
            g.DrawImage(_mse_control_Background, _area)
            '/// corners
            g.DrawImage(_mse_TopLeft_Corner, _area.Left + _marginCorner_small, _area.Top + _marginCorner_small, _cornerWidth, _cornerHeight)
            g.DrawImage(_mse_TopRight_Corner, _area.Right - _cornerWidth - _marginCorner_large, _area.Top + _marginCorner_small, _cornerWidth, _cornerHeight)
            g.DrawImage(_mse_BottomLeft_Corner, _area.Left + _marginCorner_small, _area.Bottom - _cornerHeight - _marginCorner_large, _cornerWidth, _cornerHeight)
            g.DrawImage(_mse_BottomRight_Corner, _area.Right - _cornerWidth - _marginCorner_large, _area.Bottom - _cornerHeight - _marginCorner_large, _cornerWidth, _cornerHeight)
        Catch ex As Exception
        Finally
            MyBase.OnPaint(e)
        End Try
    End Sub
    Public Sub InitClientValues()
        Try
            '/// skin with client value
            SetSkinImages()
            '/// init control values
            LoadNormalBursted()
            Me.Invalidate()
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Sets _loading while it writes the stored values into the children. The Value_Changed events
    ''' those writes trigger are then dropped in burst_value_Value_Changed and are not reported as
    ''' user edits. If _typeMacro matches none of the three slots, the children keep their current
    ''' values.
    ''' </summary>
    Public Sub LoadNormalBursted()
        Try
            _loading = True
            If _typeMacro = mse_submain_Configure_PUBG.Type_Macro_Pubg.Primary Then
                Me.burst_value.numericValue = _localMacro.Primary_Normal_BurstValue
                Me.time_value.numericValue = _localMacro.Primary_Normal_BurstTime
            ElseIf _typeMacro = mse_submain_Configure_PUBG.Type_Macro_Pubg.Secondary Then
                Me.burst_value.numericValue = _localMacro.Secondary_Normal_BurstValue
                Me.time_value.numericValue = _localMacro.Secondary_Normal_BurstTime
            ElseIf _typeMacro = mse_submain_Configure_PUBG.Type_Macro_Pubg.SideArm Then
                Me.burst_value.numericValue = _localMacro.SideArm_Normal_BurstValue
                Me.time_value.numericValue = _localMacro.SideArm_Normal_BurstTime
            End If
        Catch ex As Exception
        Finally
            ' Resetting in Finally keeps later user edits reported even when reading the macro
            ' fails.
            _loading = False
        End Try
    End Sub
    Private Sub mse_control_MouseEnter(sender As Object, e As EventArgs) Handles Me.MouseEnter
        Try
            ' Moving onto a child raises MouseLeave on the panel, and that leave is ignored
            ' because the cursor is still inside, so _hover stays True. Coming back from the child
            ' to the panel then skips the hover sound.
            If _hover Then
                Exit Sub
            Else
                _hover = True
            End If
            ' Reads the first entry of mseUserSettings. If that list is empty, the exception is
            ' swallowed and the hover repaint is skipped.
            If _clientuser.mseUserSettings(0).Sound_Interface Then
                AudioProvider.Sound.PlayResource("hover", False)
            End If
            Me.Invalidate()
        Catch ex As Exception
        End Try
    End Sub
    Private Sub mse_control_MouseLeave(sender As Object, e As EventArgs) Handles Me.MouseLeave
        Try
            ' Also runs for each child's MouseLeave through the handlers added in the Load event,
            ' so leaving the panel straight from a child still clears the hover.
            If Me.DisplayRectangle.Contains(Me.PointToClient(Cursor.Position)) Then
                Exit Sub
            Else
                _hover = False
            End If
            Me.Invalidate()
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' One handler serves both children. The sender passed on tells subscribers whether the burst
    ''' value or the burst time changed.
    ''' </summary>
    Private Sub burst_value_Value_Changed(sender As mse_small_numeric_Horizontal) Handles time_value.Value_Changed, burst_value.Value_Changed
        Try
            If _loading Then Exit Sub
            RaiseEvent Value_Changed(sender)
        Catch ex As Exception
        End Try
    End Sub
    '/// macro intro event ///
    Public Event Value_Changed(ByVal sender As Object)

    Private Sub mse_control_bursted_macro_PUBG_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            ' DoubleBuffered is a protected property of Control, so reflection with NonPublic and
            ' Instance is needed to switch it on for the child controls.
            Dim aProp As Reflection.PropertyInfo = GetType(Control).GetProperty("DoubleBuffered", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
            ' Walks only direct children. Controls nested deeper get neither the MouseLeave
            ' handler nor double buffering.
            For Each c As Control In Me.Controls
                ' Leaving the panel straight from a child raises MouseLeave only on that child.
                AddHandler c.MouseLeave, AddressOf mse_control_MouseLeave
                ' A separate try for each child means one failed SetValue does not stop the
                ' handlers and buffering for the remaining children.
                Try
                    aProp.SetValue(c, True, Nothing)
                Catch ex As Exception
                End Try
            Next
        Catch ex As Exception
        End Try
    End Sub
End Class
