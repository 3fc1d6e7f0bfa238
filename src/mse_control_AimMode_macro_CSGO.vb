Imports Mse_LocalDB
Imports System.Reflection
Imports System.Drawing.Drawing2D

''' <summary>
''' Draws a skinned panel whose x, y and reload numeric editors and enabled toggle label are bound
''' to either the primary or the secondary fields of _localMacro. The host sets _localMacro,
''' _isPrimary, _clientuser and the four corner images, then calls InitClientValues, which loads the
''' skin images and copies the macro values into the editors. Painting layers a shadow image chosen
''' by the hover state, then the background, then four corners. Edits in any editor or a click on
''' the toggle raise Value_Changed, except while values are being loaded; the host reads the new
''' values from the child controls.
''' </summary>
Public Class mse_control_AimMode_macro_CSGO
    'Custom Control Paint Declarations
    Private _mse_control_Background As Image = Nothing
    Private _mse_control_ShadowBlack As Image = Nothing
    Private _mse_control_ShadowColor As Image = Nothing

    Public _mse_lightON As Boolean = False
    Public _mse_TopRight_Corner As Image = Nothing
    Public _mse_TopLeft_Corner As Image = Nothing
    Public _mse_BottomRight_Corner As Image = Nothing
    Public _mse_BottomLeft_Corner As Image = Nothing

    'Border
    Private _marginCorner_small As Integer = 6
    Private _marginCorner_large As Integer = 14
    Private _cornerWidth As Integer = 15
    Private _cornerHeight As Integer = 15
    '/Custom Control Paint Declarations

    ' CS_DROPSHADOW = 131072 (00020000)
    Private Const CS_DROPSHADOW As Integer = 131072
    Protected Overrides ReadOnly Property CreateParams() As CreateParams
        Get
            Dim cp As CreateParams = MyBase.CreateParams
            cp.ExStyle = cp.ExStyle Or 33554432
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
            Me.BackColor = Color.Transparent
        Catch ex As Exception

        End Try
    End Sub
    Private Sub SetSkinImages()
        Try

            Dim mseSkinProvider As New mse_SkinProvider
            Dim filter As New OpacityFilter

            ' The coloured hover shadow is drawn at 20% opacity; the black shadow and the
            ' background are used as the provider returns them.
            filter.opacityvalue = 0.2F

            _mse_control_Background = mseSkinProvider.GetBackGround(mse_BackGround.AimMode)
            _mse_control_ShadowBlack = mseSkinProvider.GetSkinAimModeShadowBlack
            ' The tint comes from the first user settings entry's Skin_LightColor, so _clientuser
            ' must be set before this runs.
            _mse_control_ShadowColor = filter.ExecuteFilter(mseSkinProvider.GetSkinAimModeShadowColor(_clientuser.mseUserSettings(0).Skin_LightColor))

            filter.Dispose()
            filter = Nothing

            mseSkinProvider.Dispose()
            mseSkinProvider = Nothing

            Me.Invalidate()
        Catch ex As Exception

        End Try
    End Sub
    Protected Overrides Sub OnPaint(ByVal e As System.Windows.Forms.PaintEventArgs)
        Try
            With e.Graphics
                Try
                    .SmoothingMode = SmoothingMode.HighQuality
                    .CompositingQuality = CompositingQuality.HighSpeed

                    ' The drawing area is sized from the background image, not from the control;
                    ' until SetSkinImages has loaded that image, the inner Catch skips all skin
                    ' drawing and only the base paint runs.
                    Dim re As New Rectangle(0, 0, _mse_control_Background.Width, _mse_control_Background.Height)

                    'Draw Background
                    If _hover Then
                        .DrawImage(_mse_control_ShadowColor, re)
                    Else
                        .DrawImage(_mse_control_ShadowBlack, re)
                    End If
                    .DrawImage(_mse_control_Background, re)

                    'Draw Corners
                    .DrawImage(_mse_TopLeft_Corner, re.Left + _marginCorner_small, re.Top + _marginCorner_small, _cornerWidth, _cornerHeight)
                    ' Corners sit 6 px in from the top and left edges but 14 px plus their own 15
                    ' px size in from the right and bottom; for a 200 by 190 image the right
                    ' corners are drawn at x 171 and the bottom ones at y 161.
                    .DrawImage(_mse_TopRight_Corner, re.Right - _cornerWidth - _marginCorner_large, re.Top + _marginCorner_small, _cornerWidth, _cornerHeight)
                    .DrawImage(_mse_BottomLeft_Corner, re.Left + _marginCorner_small, re.Bottom - _cornerHeight - _marginCorner_large, _cornerWidth, _cornerHeight)
                    .DrawImage(_mse_BottomRight_Corner, re.Right - _cornerWidth - _marginCorner_large, re.Bottom - _cornerHeight - _marginCorner_large, _cornerWidth, _cornerHeight)

                Catch ex As Exception

                End Try
            End With
        Finally
            ' This runs in Finally, so base painting and Paint handlers still happen when skin
            ' drawing fails.
            MyBase.OnPaint(e)
        End Try
    End Sub
    Public Sub InitClientValues()
        Try
            Me.SetSkinImages()
            Me.LoadNormalMacro()
            Me.Invalidate()
        Catch ex As Exception

        End Try
    End Sub
    Public Sub LoadNormalMacro()
        Try
            ' _loading blocks the editors' change handler while values are copied in, so loading a
            ' macro is not reported to the host as an edit.
            _loading = True
            If _isPrimary Then
                Me.x_value.numericValue = _localMacro.Primary_AimMode_X
                Me.y_value.numericValue = _localMacro.Primary_AimMode_Y
                Me.reload_value.numericValue = _localMacro.Primary_AutoReload_value

                ' Lowercasing gives "true" or "false", and the TextChanged handler turns that into
                ' a green or red glow.
                lbl_AimMode_isenabled_value.Text = _localMacro.Primary_AimMode_isEnabled.ToString.ToLower
            Else
                Me.x_value.numericValue = _localMacro.Secondary_AimMode_X
                Me.y_value.numericValue = _localMacro.Secondary_AimMode_Y
                Me.reload_value.numericValue = _localMacro.Secondary_AutoReload_value

                lbl_AimMode_isenabled_value.Text = _localMacro.Secondary_AimMode_isEnabled.ToString.ToLower
            End If

        Catch ex As Exception

        Finally
            _loading = False
        End Try
    End Sub

    Public _localMacro As MseService.mseCSGOMacroDto
    Public _isPrimary
    Public _clientuser As MseService.mseUserDto

    Private _hover As Boolean = False
    Private Sub mse_control_MouseEnter(sender As Object, e As EventArgs) Handles Me.MouseEnter
        Try
            ' The guard plays the hover sound and repaints once per entry, not on each repeated
            ' MouseEnter.
            If Not _hover Then
                _hover = True
                If _clientuser.mseUserSettings(0).Sound_Interface Then
                    AudioProvider.Sound.PlayResource("hover", False)
                End If
                Me.Invalidate()
            End If
        Catch ex As Exception

        End Try
    End Sub
    Private Sub mse_control_MouseLeave(sender As Object, e As EventArgs) Handles Me.MouseLeave
        Try
            ' MouseLeave also fires when the pointer moves onto a child control; while the pointer
            ' is still inside the panel, the hover look is kept.
            If Me.DisplayRectangle.Contains(Me.PointToClient(Cursor.Position)) Then Exit Sub

            _hover = False
            Me.Invalidate()
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Event Handlers
    ''' </summary>
    ''' <param name="sender">Inheritated class</param>
    Public Event Value_Changed(sender As Object)

    Private _loading As Boolean = False
    ''' <summary>
    ''' One handler serves all three editors, and the sender tells the host which editor changed.
    ''' </summary>
    Private Sub x_value_Value_Changed(sender As mse_small_numeric_Horizontal) Handles x_value.Value_Changed, y_value.Value_Changed, reload_value.Value_Changed
        Try
            If _loading Then Exit Sub
            RaiseEvent Value_Changed(sender)
        Catch ex As Exception

        End Try
    End Sub
    Private Sub lbl_AimMode_isenabled_value_Click(sender As Object, e As EventArgs) Handles lbl_AimMode_isenabled_value.Click
        Try
            If _clientuser.mseUserSettings(0).Sound_Interface Then AudioProvider.Sound.PlayResource("click", False)
            Dim label = CType(sender, mseLabel)
            ' Text equal to "false" in any case becomes "True", and any other text becomes
            ' "False"; the capitalised result still works because the TextChanged check compares
            ' in lower case.
            label.Text = If(CType(sender, mseLabel).Text.ToLower = (False).ToString.ToLower, True, False).ToString
            ' Here the event's sender is the label rather than an editor.
            If Not _loading Then RaiseEvent Value_Changed(sender)
        Catch ex As Exception

        End Try
    End Sub
    Private Sub lbl_AimMode_isenabled_value_TextChanged(sender As Object, e As EventArgs) Handles lbl_AimMode_isenabled_value.TextChanged
        Try
            ' This runs after clicks and after LoadNormalMacro alike, so the glow always follows
            ' the text; anything other than "true" shows red.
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
            If _clientuser.mseUserSettings(0).Sound_Interface Then AudioProvider.Sound.PlayResource("hover", False)
            ' Hover raises the glow from 9 to 12, and MouseLeave restores the designer's 9.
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

    Private Sub mse_control_AimMode_macro_CSGO_Load(sender As Object, e As EventArgs) Handles Me.Load
        Try
            ' DoubleBuffered is protected on Control, so reflection switches it on for each direct
            ' child; nested controls are left alone, and a child that rejects the setting is
            ' skipped.
            Dim pDoubleBuffered As PropertyInfo = GetType(Control).GetProperty("DoubleBuffered", BindingFlags.NonPublic Or BindingFlags.Instance)

            For Each childControl As Control In Me.Controls
                ' Leaving the panel straight from a child raises MouseLeave only on that child.
                AddHandler childControl.MouseLeave, AddressOf mse_control_MouseLeave
                Try
                    pDoubleBuffered.SetValue(childControl, True, Nothing)
                Catch ex As Exception

                End Try
            Next
        Catch ex As Exception

        End Try
    End Sub
End Class
