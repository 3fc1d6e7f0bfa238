Imports System.ComponentModel
Imports Mse_LocalDB
Imports System.Drawing.Drawing2D

''' <summary>
''' Shows and edits one weapon slot of a macro. LoadNormalMacro copies the X/Y aim offset, the
''' auto-reload value and the enabled flag from _localMacro into the child controls, choosing
''' Primary or Secondary fields by _isPrimary. Callers must set _localMacro, _isPrimary, _clientuser
''' and the four public corner images before calling InitClientValues, which builds the skin images
''' and then loads the values. Edits in the three numeric controls and clicks on the toggle label
''' are re-raised as Value_Changed, while the _loading flag holds that event back as values are
''' pushed in.
''' </summary>
Public Class mse_control_AimMode_macro_BF1

#Region "values"

    Public Event Value_Changed(sender As Object)
    Private _mse_control_Background As Image = Nothing
    Private _mse_control_ShadowBlack As Image = Nothing
    Private _mse_control_ShadowColor As Image = Nothing

    Public _mse_lightON As Boolean = False
    Public _mse_TopRight_Corner As Image = Nothing
    Public _mse_TopLeft_Corner As Image = Nothing
    Public _mse_BottomRight_Corner As Image = Nothing
    Public _mse_BottomLeft_Corner As Image = Nothing
    Private _marginCorner_small As Integer = 6
    Private _marginCorner_large As Integer = 14

    Private _cornerWidth As Integer = 15
    Private _cornerHeight As Integer = 15
    Private Const CS_DROPSHADOW As Integer = &H20000
    Private _loading As Boolean = False

    Public _localMacro As MseService.mseBF1MacroDto
    Public _isPrimary As Object
    Public _clientuser As MseService.mseUserDto
    Private _hover As Boolean = False
#End Region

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

    Private Sub SetSkinImages()
        Try
            Dim skin As New mse_SkinProvider
            Dim filterShadow As New OpacityFilter
            filterShadow.opacityvalue = 0.2F

            _mse_control_Background = skin.GetBackGround(mse_BackGround.Macro)
            _mse_control_ShadowBlack = skin.GetSkinAimModeShadowBlack
            ' The coloured shadow takes its tint from the first entry of the user's settings and
            ' is faded to 0.2 opacity; without a user or settings entry the Catch leaves the
            ' earlier images in place.
            _mse_control_ShadowColor = filterShadow.ExecuteFilter(skin.GetSkinAimModeShadowColor(_clientuser.mseUserSettings(0).Skin_LightColor))
            filterShadow.Dispose()
            filterShadow = Nothing
            skin.Dispose()
            skin = Nothing

            Me.Invalidate()
        Catch ex As Exception
        End Try
    End Sub

    Protected Overrides Sub OnPaint(ByVal e As PaintEventArgs)
        Try
            Dim G As Graphics = e.Graphics
            G.SmoothingMode = SmoothingMode.HighQuality
            G.CompositingQuality = CompositingQuality.HighSpeed
            ' The drawing area comes from the background image size, not the control size, so
            ' nothing custom is drawn until SetSkinImages has set the background.
            Dim R As New Rectangle(0, 0, _mse_control_Background.Width, _mse_control_Background.Height)

            ' The shadow is drawn first so that the background covers it and only its edges show;
            ' hover swaps the black shadow for the coloured one.
            If _hover = True Then
                G.DrawImage(_mse_control_ShadowColor, R)
            Else
                G.DrawImage(_mse_control_ShadowBlack, R)
            End If
            G.DrawImage(_mse_control_Background, R)

            G.DrawImage(_mse_TopLeft_Corner, R.Left + _marginCorner_small, R.Top + _marginCorner_small, _cornerWidth, _cornerHeight)
            ' The corners are inset from the image edges. For a 200x190 background, the top-right
            ' corner sits at x = 200 - 15 - 14 = 171, y = 6, and the bottom-left one at x = 6, y =
            ' 190 - 15 - 14 = 161.
            G.DrawImage(_mse_TopRight_Corner, R.Right - _cornerWidth - _marginCorner_large, R.Top + _marginCorner_small, _cornerWidth, _cornerHeight)
            G.DrawImage(_mse_BottomLeft_Corner, R.Left + _marginCorner_small, R.Bottom - _cornerHeight - _marginCorner_large, _cornerWidth, _cornerHeight)
            G.DrawImage(_mse_BottomRight_Corner, R.Right - _cornerWidth - _marginCorner_large, R.Bottom - _cornerHeight - _marginCorner_large, _cornerWidth, _cornerHeight)

        Catch ex As Exception

        Finally
            ' Runs even when drawing throws, so the base painting always happens.
            MyBase.OnPaint(e)
        End Try
    End Sub

#Region "public:"
    Public Sub InitClientValues()
        Try
            ' Skin images are built first so the repaint after loading already has the images to
            ' draw.
            SetSkinImages()
            LoadNormalMacro()
            Me.Invalidate()
        Catch ex As Exception
        End Try
    End Sub

    Public Sub LoadNormalMacro()
        Try
            ' Keeps the handlers below from raising Value_Changed for values set by code rather
            ' than by the user.
            _loading = True
            ' _isPrimary is an Object coerced to Boolean; Nothing converts to False and selects
            ' the secondary fields.
            If _isPrimary Then
                x_value.numericValue = _localMacro.Primary_AimMode_X
                y_value.numericValue = _localMacro.Primary_AimMode_Y
                reload_value.numericValue = _localMacro.Primary_AutoReload_value
                ' Lower-cased to "true" or "false", the form the toggle and glow handlers compare
                ' against.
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

#Region "events:"

    Private Sub mse_control_MouseEnter(sender As Object, e As EventArgs) Handles Me.MouseEnter
        Try
            ' Plays the hover sound and repaints only once per entry, not on every repeated enter.
            If Not _hover Then
                _hover = True

                If _clientuser.mseUserSettings(0).Sound_Interface Then
                    AudioProvider.Sound.PlayResource("hover", False)
                End If
                Invalidate()
            End If
        Catch ex As Exception
        End Try
    End Sub
    Private Sub mse_control_MouseLeave(sender As Object, e As EventArgs) Handles Me.MouseLeave
        Try
            ' MouseLeave also fires when the cursor moves onto a child label or numeric control,
            ' so hover is cleared only once the cursor is outside the panel's display rectangle.
            If Not Me.DisplayRectangle.Contains(PointToClient(Cursor.Position)) Then
                _hover = False
                Invalidate()
            End If
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' One handler serves all three numeric controls and passes the changed control on as the
    ''' sender, so listeners can tell which one changed.
    ''' </summary>
    Private Sub x_value_Value_Changed(sender As mse_small_numeric_Horizontal) Handles x_value.Value_Changed, y_value.Value_Changed, reload_value.Value_Changed
        Try
            If Not _loading Then RaiseEvent Value_Changed(sender)
        Catch ex As Exception
        End Try
    End Sub

    Private Sub lbl_AimMode_isenabled_value_Click(sender As Object, e As EventArgs) Handles lbl_AimMode_isenabled_value.Click
        Try
            If _clientuser.mseUserSettings(0).Sound_Interface Then
                AudioProvider.Sound.PlayResource("click", False)
            End If
            ' Flips the text: it becomes the string of whether the current text is "false". So
            ' "false" gives "True", and "True" or any other text gives "False". The capitalised
            ' result still works because the glow handler lower-cases it.
            DirectCast(sender, mseLabel).Text = (DirectCast(sender, mseLabel).Text.ToLower = False.ToString.ToLower).ToString

            If Not _loading Then RaiseEvent Value_Changed(sender)
        Catch ex As Exception
        End Try
    End Sub

    Private Sub lbl_AimMode_isenabled_value_TextChanged(sender As Object, e As EventArgs) Handles lbl_AimMode_isenabled_value.TextChanged
        Try
            ' Runs on every text change, including loads, so the glow is green for true and red
            ' otherwise.
            If DirectCast(sender, mseLabel).Text.ToLower = "true" Then
                DirectCast(sender, mseLabel).GlowColor = Color.DarkGreen
            Else
                DirectCast(sender, mseLabel).GlowColor = Color.DarkRed
            End If
        Catch ex As Exception
        End Try
    End Sub
    Private Sub lbl_AimMode_isenabled_value_MouseEnter(sender As Object, e As EventArgs) Handles lbl_AimMode_isenabled_value.MouseEnter
        Try
            If _clientuser.mseUserSettings(0).Sound_Interface Then
                AudioProvider.Sound.PlayResource("hover", False)
            End If
            ' Hover raises the glow from 9, the designer value, to 12; MouseLeave sets it back to
            ' 9.
            DirectCast(sender, mseLabel).Glow = 12
        Catch ex As Exception
        End Try
    End Sub
    Private Sub lbl_AimMode_isenabled_value_MouseLeave(sender As Object, e As EventArgs) Handles lbl_AimMode_isenabled_value.MouseLeave
        Try
            DirectCast(sender, mseLabel).Glow = 9
        Catch ex As Exception
        End Try
    End Sub

    Private Sub mse_control_AimMode_macro_BF1_Load(sender As Object, e As EventArgs) Handles Me.Load
        Try
            ' Sets the non-public DoubleBuffered property by reflection on each direct child only;
            ' nested controls are not reached. The inner Try lets the loop go on past any child
            ' that rejects it.
            Dim aProp As System.Reflection.PropertyInfo = GetType(Control).GetProperty("DoubleBuffered", System.Reflection.BindingFlags.NonPublic Or System.Reflection.BindingFlags.Instance)

            For Each ctl As Control In Me.Controls
                ' Leaving the panel straight from a child raises MouseLeave only on that child.
                AddHandler ctl.MouseLeave, AddressOf mse_control_MouseLeave
                Try
                    aProp.SetValue(ctl, True, Nothing)
                Catch ex As Exception
                End Try
            Next
        Catch ex As Exception
        End Try
    End Sub

#End Region

End Class
