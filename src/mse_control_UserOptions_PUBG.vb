Imports System.ComponentModel

Public Class mse_control_UserOptions_PUBG
    Inherits System.Windows.Forms.UserControl
    ''' <summary>
    ''' Raised only from the click handlers, with the clicked label as sender; it carries no value,
    ''' so the host reads the new state from the labels themselves.
    ''' </summary>
    Public Event Value_Changed(ByVal sender As Object)
    ''' <summary>
    ''' Background and the two shadow images are built by SetSkinImages, and OnPaint sizes its
    ''' drawing rectangle from the background.
    ''' </summary>
    Dim _mse_control_Background As Image = Nothing
    Dim _mse_control_ShadowBlack As Image = Nothing
    Dim _mse_control_ShadowColor As Image = Nothing
    Public _mse_lightON As Boolean = False
    ''' <summary>
    ''' The four corner images are never assigned in this class, so the host must set them before
    ''' OnPaint can draw the frame.
    ''' </summary>
    Public _mse_TopRight_Corner As Image = Nothing
    Public _mse_TopLeft_Corner As Image = Nothing
    Public _mse_BottomRight_Corner As Image = Nothing
    Public _mse_BottomLeft_Corner As Image = Nothing
    ''' <summary>
    ''' Corners sit 6 pixels in from the left and top edges but 14 pixels plus their own 20×20 size
    ''' in from the right and bottom edges.
    ''' </summary>
    Dim _marginCorner_small As Integer = 6
    Dim _marginCorner_large As Integer = 14
    Dim _cornerWidth As Integer = 20
    Dim _cornerHeight As Integer = 20
    Private Const CS_DROPSHADOW As Integer = &H20000
    ''' <summary>
    ''' While True, click handlers change label text without raising Value_Changed.
    ''' </summary>
    Dim _loading As Boolean = False

    Protected Overrides ReadOnly Property CreateParams As CreateParams
        Get
            Dim cp As CreateParams = MyBase.CreateParams
            ' Adds one extended window style bit to the style the base control creates the window
            ' with.
            cp.ExStyle = cp.ExStyle Or 33554432
            Return cp
        End Get
    End Property

#Region "Init"
    ''' <summary>
    ''' Both objects must be assigned before InitClientValues; almost every handler reads
    ''' _clientuser.mseUserSettings(0), and failures are silently swallowed.
    ''' </summary>
    Public _localUserOptions As MseService.msePUBGUserOptionDto
    Public _clientuser As MseService.mseUserDto
    Dim _hover As Boolean = False
    Public Sub New()
        InitializeComponent()
        Me.SetStyle(ControlStyles.SupportsTransparentBackColor Or ControlStyles.OptimizedDoubleBuffer, True)
        UpdateStyles()
        Init_mse_control()
    End Sub

    Private Sub Init_mse_control()
        Try
            Me.BackColor = Color.Transparent
        Catch ex As Exception
        End Try
    End Sub

    Private Sub effect_type_Click(sender As Object, e As EventArgs) Handles effect_type.Click
        Try
            If _clientuser.mseUserSettings(0).Sound_Interface Then Mse_LocalDB.AudioProvider.Sound.PlayResource("click", False)

            Dim s = effect_type.Text
            ' Cycles Flash_1K, Flash_AK, Pulse_1K, Pulse_AK and back to Flash_1K. Text matching
            ' none of these names, such as the designer's "Pulse", is left unchanged, but
            ' Value_Changed is still raised.
            If s = mse_LightEffects.Flash_1K.ToString Then
                effect_type.Text = mse_LightEffects.Flash_AK.ToString
            ElseIf s = mse_LightEffects.Flash_AK.ToString Then
                effect_type.Text = mse_LightEffects.Pulse_1K.ToString
            ElseIf s = mse_LightEffects.Pulse_1K.ToString Then
                effect_type.Text = mse_LightEffects.Pulse_AK.ToString
            ElseIf s = mse_LightEffects.Pulse_AK.ToString Then
                effect_type.Text = mse_LightEffects.Flash_1K.ToString
            End If
            If Not _loading Then RaiseEvent Value_Changed(sender)
        Catch ex As Exception
        End Try
    End Sub

#End Region

#Region "Drawing"
    Private Sub SetSkinImages()
        Try
            Dim skin As New Mse_LocalDB.mse_SkinProvider
            Dim Filter As New Mse_LocalDB.OpacityFilter
            Filter.opacityvalue = 0.2
            _mse_control_Background = skin.GetBackGround(Mse_LocalDB.mse_BackGround.bg_mse_orbit)
            _mse_control_ShadowBlack = skin.GetSkinextra2ShadowBlack()
            ' The hover shadow is tinted with the user's skin light color and then passed through
            ' the opacity filter at 0.2.
            _mse_control_ShadowColor = Filter.ExecuteFilter(skin.GetSkinextra2ShadowColor(_clientuser.mseUserSettings(0).Skin_LightColor))
            Filter.Dispose()
            Filter = Nothing
            skin.Dispose()
            skin = Nothing
            Me.Invalidate()
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Paints the colored shadow while hovered and the black one otherwise, then the background,
    ''' then the four corners. With a 425×250 background, the top-right corner lands at x = 425 − 20
    ''' − 14 = 391 and the bottom-left at y = 250 − 20 − 14 = 216.
    ''' </summary>
    Protected Overrides Sub OnPaint(e As PaintEventArgs)
        Try
            Dim grafix As Graphics = e.Graphics
            With grafix
                .SmoothingMode = System.Drawing.Drawing2D.SmoothingMode.HighQuality
                .CompositingQuality = System.Drawing.Drawing2D.CompositingQuality.HighSpeed
                Dim displayrec = New Rectangle(0, 0, _mse_control_Background.Width, _mse_control_Background.Height)
                If _hover Then
                    .DrawImage(_mse_control_ShadowColor, displayrec)
                Else
                    .DrawImage(_mse_control_ShadowBlack, displayrec)
                End If
                .DrawImage(_mse_control_Background, displayrec)
                .DrawImage(_mse_TopLeft_Corner, displayrec.Left + _marginCorner_small, displayrec.Top + _marginCorner_small, _cornerWidth, _cornerHeight)
                .DrawImage(_mse_TopRight_Corner, displayrec.Right - _cornerWidth - _marginCorner_large, displayrec.Top + _marginCorner_small, _cornerWidth, _cornerHeight)
                .DrawImage(_mse_BottomLeft_Corner, displayrec.Left + _marginCorner_small, displayrec.Bottom - _cornerHeight - _marginCorner_large, _cornerWidth, _cornerHeight)
                .DrawImage(_mse_BottomRight_Corner, displayrec.Right - _cornerWidth - _marginCorner_large, displayrec.Bottom - _cornerHeight - _marginCorner_large, _cornerWidth, _cornerHeight)
            End With
        Catch ex As Exception
        Finally
            ' Because this runs in Finally, child controls still paint even when an image is
            ' Nothing and the drawing above throws.
            MyBase.OnPaint(e)
        End Try
    End Sub

#End Region

    ''' <summary>
    ''' Order matters: the skin images need _clientuser, and the labels need _localUserOptions.
    ''' </summary>
    Public Sub InitClientValues()
        Try
            SetSkinImages()
            LoadUserOptions()
            Me.Invalidate()
        Catch ex As Exception
        End Try
    End Sub


    Public Sub LoadUserOptions()
        Try
            _loading = True
            ' Booleans are lowercased to "true" or "false", the form Push_TextChanged and the
            ' click handlers compare against; each assignment fires TextChanged and recolors the
            ' glow.
            oks_enabled.Text = _localUserOptions.Macro_OneKeyStart_Enabled.ToString.ToLower
            okn_Enabled.Text = _localUserOptions.Macro_OneKeyNormal.ToString.ToLower
            oka_Enabled.Text = _localUserOptions.Macro_OneKeyAutoburst.ToString.ToLower
            getPrimary.Text = _localUserOptions.Macro_GetPrimary.ToString.ToLower
            getSecondary.Text = _localUserOptions.Macro_GetSecondary.ToString.ToLower

            light_enabled.Text = _localUserOptions.LightEffect_OneStart_Enable.ToString.ToLower
            ' The stored number is cast to mse_LightEffects, and its member name becomes the text
            ' that effect_type_Click cycles through. A number that is not a defined member shows
            ' as digits and never advances.
            effect_type.Text = CType(_localUserOptions.LightEffect_OneStart_Type, mse_LightEffects).ToString()
            shoot_the_thrill.Text = _localUserOptions.LighEffect_ShootTheThrill_Enabled.ToString.ToLower

        Catch ex As Exception
        Finally
            _loading = False
        End Try
    End Sub

    ''' <summary>
    ''' The hover sound plays only on the transition into the hovered state, not on every re-entry.
    ''' </summary>
    Private Sub mse_control_Keybinding_wasd_MouseEnter(sender As Object, e As EventArgs) Handles Me.MouseEnter
        Try
            If _hover = False Then
                _hover = True
                If _clientuser.mseUserSettings(0).Sound_Interface Then Mse_LocalDB.AudioProvider.Sound.PlayResource("hover", False)
                Me.Invalidate()
            End If
        Catch ex As Exception
        End Try
    End Sub

    Private Sub mse_control_Keybinding_wasd_MouseLeave(sender As Object, e As EventArgs) Handles Me.MouseLeave
        Try
            ' MouseLeave also fires when the cursor moves onto a child label, so hover is cleared
            ' only once the cursor is truly outside the client area.
            If Me.DisplayRectangle.Contains(Me.PointToClient(Windows.Forms.Cursor.Position)) Then
            Else
                _hover = False
                Me.Invalidate()
            End If
        Catch ex As Exception
        End Try
    End Sub

    Private Sub Push_MouseEnter(sender As Object, e As EventArgs) Handles oks_enabled.MouseEnter, okn_Enabled.MouseEnter, oka_Enabled.MouseEnter, getPrimary.MouseEnter, light_enabled.MouseEnter, shoot_the_thrill.MouseEnter, effect_type.MouseEnter, getSecondary.MouseEnter
        Try
            If _clientuser.mseUserSettings(0).Sound_Interface Then Mse_LocalDB.AudioProvider.Sound.PlayResource("hover", False)
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Glow shows state: DarkGreen for "true" in any case, DarkRed for anything else. effect_type
    ''' is excluded, so it keeps its designer glow.
    ''' </summary>
    Private Sub Push_TextChanged(sender As Object, e As EventArgs) Handles oks_enabled.TextChanged, okn_Enabled.TextChanged, oka_Enabled.TextChanged, getPrimary.TextChanged, light_enabled.TextChanged, shoot_the_thrill.TextChanged, getSecondary.TextChanged
        Try
        If CType(sender, mseLabel).Text.ToLower = "true" Then
            CType(sender, mseLabel).GlowColor = Color.DarkGreen
        Else
            CType(sender, mseLabel).GlowColor = Color.DarkRed
        End If
        Catch ex As Exception
        End Try
    End Sub

    Private Sub Push_Click(sender As Object, e As EventArgs) Handles oks_enabled.Click, okn_Enabled.Click, oka_Enabled.Click, light_enabled.Click, shoot_the_thrill.Click
        Try
            If _clientuser.mseUserSettings(0).Sound_Interface Then Mse_LocalDB.AudioProvider.Sound.PlayResource("click", False)
            Dim targetlabel As mseLabel = CType(sender, mseLabel)
            ' b becomes True only when the text is "false". "true" → False → "False", and "false"
            ' → True → "True", so the label flips and is written back capitalized.
            Dim s As String = CType(sender, mseLabel).Text.ToLower
            Dim b As Boolean = False
            b = s = b.ToString.ToLower
            targetlabel.Text = b.ToString
            If Not _loading Then RaiseEvent Value_Changed(sender)
        Catch ex As Exception
        End Try
    End Sub

    Private Sub getSecondary_Click(sender As Object, e As EventArgs) Handles getSecondary.Click
        Try
            If _clientuser.mseUserSettings(0).Sound_Interface Then Mse_LocalDB.AudioProvider.Sound.PlayResource("click", False)
            ' Assigning a Boolean to Text stores "True" or "False". Secondary flips, then Primary
            ' takes the opposite of the new Secondary, so exactly one of the pair is "True". For
            ' example, Secondary "true" becomes "False" and Primary becomes "True".
            getSecondary.Text = getSecondary.Text.ToLower = False.ToString.ToLower
            getPrimary.Text = getSecondary.Text.ToLower = False.ToString.ToLower
            If Not _loading Then RaiseEvent Value_Changed(sender)
        Catch ex As Exception
        End Try
    End Sub

    Private Sub getPrimary_Click(sender As Object, e As EventArgs) Handles getPrimary.Click
        Try
            If _clientuser.mseUserSettings(0).Sound_Interface Then Mse_LocalDB.AudioProvider.Sound.PlayResource("click", False)
            ' Mirror of getSecondary_Click: Primary flips and Secondary is forced to the opposite
            ' value.
            getPrimary.Text = getPrimary.Text.ToLower = False.ToString.ToLower
            getSecondary.Text = getPrimary.Text.ToLower = False.ToString.ToLower
            If Not _loading Then RaiseEvent Value_Changed(sender)
        Catch ex As Exception
        End Try
    End Sub

    Private Sub mse_control_UserOptions_PUBG_Load(sender As Object, e As EventArgs) Handles Me.Load
        Try
            '---------------- Fixing label flickering
            Dim piInfo As Reflection.PropertyInfo = GetType(Control).GetProperty("DoubleBuffered", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic)
            For Each c As Control In Me.Controls
                ' Leaving the panel straight from a child raises MouseLeave only on that child.
                AddHandler c.MouseLeave, AddressOf mse_control_Keybinding_wasd_MouseLeave
                ' The try inside the loop lets one control's failure leave the others still
                ' processed.
                Try
                    piInfo.SetValue(c, True, Nothing)
                Catch ex As Exception
                End Try
            Next
        Catch ex As Exception
        End Try
    End Sub

End Class
