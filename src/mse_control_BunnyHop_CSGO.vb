Imports Mse_LocalDB

''' <summary>
''' A user control that shows and edits the settings of an automatic jump macro and its light
''' effect, and paints a skinned card behind them. The owner assigns _clientuser,
''' _localBunnyHopMacro and the four corner images, then calls InitClientValues. That call builds
''' the shadow and background images and copies the DTO values into the child labels and the numeric
''' box. The labels then change as the user clicks them. Every user change raises Value_Changed with
''' the changed child as sender, and the _loading flag keeps this event from being raised while
''' values are copied in. Hover state chooses between the black and the coloured shadow, and
''' interface sounds play only when the user's Sound_Interface setting is on.
''' </summary>
Public Class mse_control_BunnyHop_CSGO
    ''' <summary>
    ''' The sender is the child control whose value changed. Nothing in this class writes the new
    ''' value back to _localBunnyHopMacro.
    ''' </summary>
    Public Event Value_Changed(ByVal sender As Object)
    Dim _mse_control_Background As Image = Nothing
    Dim _mse_control_ShadowBlack As Image = Nothing
    Dim _mse_control_ShadowColor As Image = Nothing
    Public _mse_lightON As Boolean = False
    ''' <summary>
    ''' OnPaint draws each corner image at 20x20, placed inside the background rectangle.
    ''' </summary>
    Public _mse_TopRight_Corner As Image = Nothing
    Public _mse_TopLeft_Corner As Image = Nothing
    Public _mse_BottomRight_Corner As Image = Nothing
    Public _mse_BottomLeft_Corner As Image = Nothing
    ''' <summary>
    ''' Example with a 425x250 background: top-left corner at (6,6), top-right at x = 425-20-14 =
    ''' 391, bottom corners at y = 250-20-14 = 216.
    ''' </summary>
    Dim _marginCorner_small As Integer = 6
    Dim _marginCorner_large As Integer = 14
    Dim _cornerWidth As Integer = 20
    Dim _cornerHeight As Integer = 20
    Const CS_DROPSHADOW As Integer = &H20000
    ''' <summary>
    ''' True only while LoadReviveMacro copies values, so that programmatic changes are not reported
    ''' as user edits.
    ''' </summary>
    Dim _loading As Boolean = False
    Public _localBunnyHopMacro As MseService.mseCSGOBunnyHopDto
    Public _clientuser As MseService.mseUserDto
    Dim _hover As Boolean = False
    Protected Overrides ReadOnly Property CreateParams() As CreateParams
        Get
            Dim cp As CreateParams = MyBase.CreateParams
            ' &H2000000 is WS_EX_COMPOSITED, which paints the control and its children together
            ' double-buffered to reduce flicker under the transparent labels.
            cp.ExStyle = cp.ExStyle Or &H2000000
            Return cp
        End Get
    End Property
    Public Sub New()

        ' This call is required by the designer.
        InitializeComponent()
        ' Add any initialization after the InitializeComponent() call.
        Me.SetStyle(CType(0, ControlStyles), True)
        Me.UpdateStyles()
        Init_mse_control()
    End Sub
    Private Sub Init_mse_control()
        Try
            ' A transparent back colour lets the parent show where the painted images do not
            ' reach.
            Me.BackColor = Color.Transparent

        Catch ex As Exception
        End Try
    End Sub
    Private Sub SetSkinImages()
        Try
            Dim _skinprovider As New Mse_LocalDB.mse_SkinProvider
            Dim opacityfilter As New Mse_LocalDB.OpacityFilter
            opacityfilter.opacityvalue = 0.2
            _mse_control_Background = _skinprovider.GetBackGround(Mse_LocalDB.mse_BackGround.Revive_dark_crop)
            _mse_control_ShadowBlack = _skinprovider.GetSkinextra2ShadowBlack
            ' Reads the light colour from the first user settings entry. If _clientuser is not
            ' set, the exception is swallowed and the images stay Nothing.
            _mse_control_ShadowColor = opacityfilter.ExecuteFilter(_skinprovider.GetSkinextra2ShadowColor(_clientuser.mseUserSettings(0).Skin_LightColor))
            opacityfilter.Dispose()
            opacityfilter = Nothing
            _skinprovider.Dispose()
            _skinprovider = Nothing
            Invalidate()
        Catch EX As Exception
        End Try
    End Sub

    Protected Overrides Sub OnPaint(ByVal e As PaintEventArgs)
        Try
            Try
                With e.Graphics
                    .SmoothingMode = Drawing2D.SmoothingMode.HighQuality
                    .CompositingQuality = Drawing2D.CompositingQuality.HighSpeed

                    ' Every layer is stretched to the background image's size, not to the
                    ' control's size.
                    Dim dr As New Rectangle(0, 0, _mse_control_Background.Width, _mse_control_Background.Height)

                    If _hover Then
                        .DrawImage(_mse_control_ShadowColor, dr)
                    Else
                        .DrawImage(_mse_control_ShadowBlack, dr)
                    End If
                    .DrawImage(_mse_control_Background, dr)
                    .DrawImage(_mse_TopLeft_Corner, dr.Left + _marginCorner_small, dr.Top + _marginCorner_small, _cornerWidth, _cornerHeight)
                    .DrawImage(_mse_TopRight_Corner, dr.Right - _cornerWidth - _marginCorner_large, dr.Top + _marginCorner_small, _cornerWidth, _cornerHeight)
                    .DrawImage(_mse_BottomLeft_Corner, dr.Left + _marginCorner_small, dr.Bottom - _cornerHeight - _marginCorner_large, _cornerWidth, _cornerHeight)
                    .DrawImage(_mse_BottomRight_Corner, dr.Right - _cornerWidth - _marginCorner_large, dr.Bottom - _cornerHeight - _marginCorner_large, _cornerWidth, _cornerHeight)
                End With
            Catch ex As Exception
            End Try
        Finally
            ' Placed in Finally so the base Paint event still runs even when custom drawing
            ' throws.
            MyBase.OnPaint(e)
        End Try
    End Sub
    Public Sub InitClientValues()
        Try
            ' Skin images are built before values are loaded, and Invalidate repaints with them.
            SetSkinImages()
            LoadReviveMacro()
            Invalidate()
        Catch ex As Exception
        End Try
    End Sub

    Public Sub LoadReviveMacro()
        Try
            _loading = True
            ' Boolean.ToString gives "True", which is lowercased to "true", the form that
            ' Push_TextChanged and Push_Click compare against. Setting Text also recolours the
            ' glow through Push_TextChanged.
            bunnyhop_enabled.Text = _localBunnyHopMacro.BunnyHop_isEnabled.ToString.ToLower
            bunnyhop_time_ms.numericValue = _localBunnyHopMacro.BunnyHop_Delay
            light_enabled.Text = _localBunnyHopMacro.LightEffect_BunnyHop_Enable.ToString.ToLower
            ' The stored number is converted to its mse_LightEffects name, which is the text that
            ' effect_type_Click matches.
            effect_type.Text = CType(_localBunnyHopMacro.LightEffect_BunnyHop_Type, mse_LightEffects).ToString
        Catch ex As Exception
        Finally
            _loading = False
        End Try
    End Sub
    Private Sub mse_control_Keybinding_MouseEnter(sender As Object, e As EventArgs) Handles Me.MouseEnter
        Try
            ' This guard keeps the hover sound to one play per entry into the control.
            If Not _hover Then
                _hover = True
                If _clientuser.mseUserSettings(0).Sound_Interface = True Then
                    AudioProvider.Sound.PlayResource("hover", False)
                End If
                Me.Invalidate()
            End If

        Catch ex As Exception
        End Try
    End Sub

    Private Sub mse_control_Keybinding_MouseLeave(sender As Object, e As EventArgs) Handles Me.MouseLeave
        Try
            ' MouseLeave also fires when the cursor moves onto a child label, so hover is cleared
            ' only once the cursor is really outside the bounds.
            If Not Me.DisplayRectangle().Contains(PointToClient(Cursor.Position)) Then
                _hover = False
                Me.Invalidate()
            End If
        Catch ex As Exception
        End Try
    End Sub
    Private Sub Push_MouseEnter(sender As Object, e As EventArgs) Handles bunnyhop_enabled.MouseEnter, _
                                                                    light_enabled.MouseEnter, effect_type.MouseEnter
        Try
            If _clientuser.mseUserSettings(0).Sound_Interface = True Then
                AudioProvider.Sound.PlayResource("hover", False)
            End If


        Catch ex As Exception
        End Try
    End Sub
    Private Sub Push_TextChanged(sender As Object, e As EventArgs) Handles bunnyhop_enabled.TextChanged, light_enabled.TextChanged
        Try
            ' Green glow for "true" and red for anything else, in any letter case.
            If CType(sender, mseLabel).Text.ToLower = "true" Then
                CType(sender, mseLabel).GlowColor = Color.DarkGreen
            Else
                CType(sender, mseLabel).GlowColor = Color.DarkRed
            End If
        Catch ex As Exception
        End Try
    End Sub
    Private Sub Push_Click(sender As Object, e As EventArgs) Handles light_enabled.Click, bunnyhop_enabled.Click
        Try
            If _clientuser.mseUserSettings(0).Sound_Interface = True Then
                AudioProvider.Sound.PlayResource("click", False)
            End If
            ' Flips the value. The text "false" becomes "True", and any other text becomes
            ' "False". The capitalised result still works because every comparison lowercases the
            ' text first.
            CType(sender, mseLabel).Text = (CType(sender, mseLabel).Text.ToLower = False.ToString.ToLower).ToString
            If _loading = False Then
                RaiseEvent Value_Changed(sender)
            End If
        Catch ex As Exception
        End Try
    End Sub
    Private Sub numeric_value_changed(sender As mse_small_numeric_Horizontal) Handles bunnyhop_time_ms.Value_Changed
        Try
            If _loading = False Then
                RaiseEvent Value_Changed(sender)
            End If
        Catch ex As Exception
        End Try
    End Sub

    Private Sub effect_type_Click(sender As Object, e As EventArgs) Handles effect_type.Click
        Try
            If _clientuser.mseUserSettings(0).Sound_Interface = True Then
                AudioProvider.Sound.PlayResource("click", False)
            End If

            ' Cycles Flash_1K → Flash_AK → Pulse_1K → Pulse_AK → Flash_1K. Text that matches no
            ' case, such as the designer's "Pulse", is left unchanged, yet Value_Changed is still
            ' raised.
            Select Case effect_type.Text
                Case mse_LightEffects.Flash_1K.ToString
                    effect_type.Text = mse_LightEffects.Flash_AK.ToString
                Case mse_LightEffects.Flash_AK.ToString
                    effect_type.Text = mse_LightEffects.Pulse_1K.ToString
                Case mse_LightEffects.Pulse_1K.ToString
                    effect_type.Text = mse_LightEffects.Pulse_AK.ToString
                Case mse_LightEffects.Pulse_AK.ToString
                    effect_type.Text = mse_LightEffects.Flash_1K.ToString
            End Select
            If _loading = False Then
                RaiseEvent Value_Changed(sender)
            End If
        Catch ex As Exception
        End Try
    End Sub

    Private Sub mse_control_Revive_CSGO_Load(sender As Object, e As EventArgs) Handles Me.Load
        Try
            ' DoubleBuffered is protected on Control, so it is set through reflection. The loop
            ' reaches only direct children, not controls nested deeper.
            Dim _dbProperty As Reflection.PropertyInfo = GetType(Control).GetProperty("DoubleBuffered", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
            For Each _control As Control In Me.Controls
                ' Leaving the panel straight from a child raises MouseLeave only on that child.
                AddHandler _control.MouseLeave, AddressOf mse_control_Keybinding_MouseLeave
                Try
                    _dbProperty.SetValue(_control, True, Nothing)
                Catch ex As Exception
                End Try
            Next
        Catch ex As Exception
        End Try
    End Sub
End Class
