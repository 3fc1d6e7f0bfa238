Imports System.Windows.Forms

''' <summary>
''' Lighting colours and key bindings are filled from the host's option object by
''' LoadKeyBinding_extra2, and edits flow back to the host only through the four events below. This
''' panel must sit directly inside mse_submain_KeySubMacro_CSGO on an mse_Main_1024 form before
''' InitClientValues is called.
''' </summary>
Public Class mse_control_Keybinding_extra2_CSGO
    ''' <summary>
    ''' Raised only for onekeystart_color and keyboardfire_color, never for mousefire_color or
    ''' all_color, and never while _loading is set.
    ''' </summary>
    Public Event value_changed(ByVal sender As mse_small_colorpicker)
    ''' <summary>
    ''' Carries only the new key, not which key label changed it.
    ''' </summary>
    Public Event Key_Changed(ByVal _key As System.Windows.Forms.Keys)
    Public Event Capture_Start(ByVal sender As mse_control_keylabel)
    Public Event Capture_End(ByVal sender As mse_control_keylabel)

    Protected Overrides ReadOnly Property CreateParams() As CreateParams
        Get
            Dim p As CreateParams = MyBase.CreateParams
            p.ExStyle = p.ExStyle Or &H2000000
            Return p
        End Get
    End Property

    Private Const CS_DROPSHADOW As Integer = &H20000

    ''' <summary>
    ''' Stay Nothing until SetSkinImages runs; until then OnPaint throws on the first image access
    ''' and only the base paint happens.
    ''' </summary>
    Private _mse_control_Background As Image = Nothing
    Private _mse_control_ShadowBlack As Image = Nothing
    Private _mse_control_ShadowColor As Image = Nothing


    Public _mse_lightON As Boolean = False

    ''' <summary>
    ''' Assigned from outside this class; OnPaint draws them at fixed offsets inside the background
    ''' image's rectangle.
    ''' </summary>
    Public _mse_TopRight_Corner As Image = Nothing
    Public _mse_TopLeft_Corner As Image = Nothing
    Public _mse_BottomRight_Corner As Image = Nothing
    Public _mse_BottomLeft_Corner As Image = Nothing
    ''' <summary>
    ''' Example with a 400x240 background: top-right corner at x = 400 - 20 - 14 = 366, y = 6;
    ''' bottom-left corner at x = 6, y = 240 - 20 - 14 = 206.
    ''' </summary>
    Dim _marginCorner_small As Integer = 6
    Dim _marginCorner_large As Integer = 14
    Dim _cornerWidth As Integer = 20
    Dim _cornerHeight As Integer = 20

    ''' <summary>
    ''' Set while stored options are written into the child controls, so their change events are not
    ''' echoed back to the host as user edits.
    ''' </summary>
    Dim _loading As Boolean = False
    ''' <summary>
    ''' Chooses the coloured shadow over the black one in OnPaint.
    ''' </summary>
    Dim _hover As Boolean = False

    Public Sub New()

        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        Me.SetStyle(ControlStyles.UserPaint, True)
        Me.UpdateStyles()
        Init_mse_control()
    End Sub

    Private Sub Init_mse_control()
        Try
            ' color transparente
            Me.BackColor = Color.Transparent
        Catch ex As Exception
        End Try
    End Sub

    Private Sub SetSkinImages()
        Try
            ' ParentForm must be an mse_Main_1024. Otherwise the cast or the settings lookup
            ' throws and is swallowed, after the background and black shadow are already set,
            ' leaving the coloured shadow Nothing.
            Dim classSkinProvider As Mse_LocalDB.mse_SkinProvider = New Mse_LocalDB.mse_SkinProvider()
            Dim LightFilter As Mse_LocalDB.OpacityFilter = New Mse_LocalDB.OpacityFilter()
            ' The coloured shadow is drawn at 0.2 opacity; the black shadow is used unfiltered.
            LightFilter.opacityvalue = 0.2F
            _mse_control_Background = classSkinProvider.GetBackGround(Mse_LocalDB.mse_BackGround.extra2_transparent)
            _mse_control_ShadowBlack = classSkinProvider.GetSkinextra2ShadowBlack()
            _mse_control_ShadowColor = LightFilter.ExecuteFilter(classSkinProvider.GetSkinextra2ShadowColor(CType(Me.ParentForm, mse_Main_1024).clientUser.mseUserSettings(0).Skin_LightColor))
            LightFilter.Dispose()
            LightFilter = Nothing
            classSkinProvider.Dispose()
            classSkinProvider = Nothing

            Me.Invalidate()

        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' Draws the shadow first, then the background over it, then the four corners, all sized from
    ''' the background image rather than the control.
    ''' </summary>
    Protected Overrides Sub OnPaint(e As PaintEventArgs)
        Try
            Dim g As Graphics = e.Graphics
            g.SmoothingMode = Drawing2D.SmoothingMode.HighQuality
            g.CompositingQuality = Drawing2D.CompositingQuality.HighSpeed

            Dim rect As Rectangle = New Rectangle(0, 0, _mse_control_Background.Width, _mse_control_Background.Height)

            If _hover Then
                g.DrawImage(_mse_control_ShadowColor, rect)
            Else
                g.DrawImage(_mse_control_ShadowBlack, rect)
            End If

            g.DrawImage(_mse_control_Background, rect)

            g.DrawImage(_mse_TopLeft_Corner, rect.Left + _marginCorner_small, rect.Top + _marginCorner_small, _cornerWidth, _cornerHeight)
            g.DrawImage(_mse_TopRight_Corner, rect.Right - _cornerWidth - _marginCorner_large, rect.Top + _marginCorner_small, _cornerWidth, _cornerHeight)
            g.DrawImage(_mse_BottomLeft_Corner, rect.Left + _marginCorner_small, rect.Bottom - _cornerHeight - _marginCorner_large, _cornerWidth, _cornerHeight)
            g.DrawImage(_mse_BottomRight_Corner, rect.Right - _cornerWidth - _marginCorner_large, rect.Bottom - _cornerHeight - _marginCorner_large, _cornerWidth, _cornerHeight)

        Catch
        Finally

            ' Runs even when a missing image aborts the custom drawing.
            MyBase.OnPaint(e)
        End Try
    End Sub


    ''' <summary>
    ''' The skin images come first because both steps rely on the parent chain being in place.
    ''' </summary>
    Public Sub InitClientValues()
        Try
            SetSkinImages()
            LoadKeyBinding_extra2()
            Me.Invalidate()

        Catch ex As Exception

        End Try
    End Sub

    Public Sub LoadKeyBinding_extra2()
        Try


            _loading = True
            ' Direct cast of Parent: the control must be hosted directly by
            ' mse_submain_KeySubMacro_CSGO, or the load is skipped through the catch.
            Dim userOptions As MseService.mseCSGOUserOptionDto = CType(Me.Parent, mse_submain_KeySubMacro_CSGO)._mseCSGOUserOptions

            Me.keyboardfire_color.numericValue = userOptions.Keyboard_FireButton_Color
            ' The on/off state is set after the value, and CheckStateON applies both to the
            ' picker.
            Me.keyboardfire_color._stateON = userOptions.Keyboard_FireButton_Color_ON
            Me.keyboardfire_color.CheckStateON()

            Me.keyboardfire_key.key = CType(userOptions.Keyboard_FireButton_Key, System.Windows.Forms.Keys)

            ' The mouse fire key is not stored in the options; it comes from the first device's
            ' handedness, with left-handed giving LButton and otherwise RButton. mousefire_color
            ' is not loaded here.
            If CType(Me.ParentForm, mse_Main_1024).clientUser.mseUserDevices(0).Mouse_isLeftHandled Then
                Me.mousefire_key.key = System.Windows.Forms.Keys.LButton
            Else
                Me.mousefire_key.key = System.Windows.Forms.Keys.RButton
            End If

            Me.onekeystart_color.numericValue = userOptions.Macro_OneKeyStart_Color
            Me.onekeystart_color._stateON = userOptions.Macro_OneKeyStart_Color_ON
            Me.onekeystart_color.CheckStateON()

            Me.onekeystart_key.key = CType(userOptions.Macro_OneKeyStart_Key, System.Windows.Forms.Keys)

            _loading = False

        Catch ex As Exception

        Finally
            _loading = False
        End Try

    End Sub
    ''' <summary>
    ''' Only the two editable key labels are wired; the read-only mousefire_key raises nothing here.
    ''' </summary>
    Private Sub keylabel_Capture_Start(ByVal sender As mse_control_keylabel) Handles onekeystart_key.Capture_Start, keyboardfire_key.Capture_Start
        Try
            If Not _loading Then
                RaiseEvent Capture_Start(sender)
            End If

            Me.Invalidate()
        Catch ex As Exception

        End Try
    End Sub

    Private Sub keylabel_Capture_End(ByVal sender As mse_control_keylabel) Handles onekeystart_key.Capture_End, keyboardfire_key.Capture_End
        Try
            If Not _loading Then
                RaiseEvent Capture_End(sender)
            End If

            ' Clears hover so the panel repaints with the black shadow after a capture.
            _hover = False
            Me.Invalidate()
        Catch ex As Exception

        End Try
    End Sub


    Private Sub control_Key_Changed(ByVal _key As System.Windows.Forms.Keys) Handles onekeystart_key.Key_Changed, keyboardfire_key.Key_Changed
        Try
            If Not _loading Then
                RaiseEvent Key_Changed(_key)
            End If

            Me.Invalidate()
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Two-step confirm: the first click changes the label text, and a second click copies
    ''' all_color's value and on/off state to the pickers. The comparison uses ToUpper, so it
    ''' ignores case.
    ''' </summary>
    Private Sub lbl_clickAll_Click(sender As Object, e As EventArgs) Handles lbl_clickAll.Click
        Try
            If lbl_clickAll.Text.ToUpper = "CLICK TO ALL" Then
                lbl_clickAll.Text = "ARE YOU SURE?"

            ElseIf lbl_clickAll.Text.ToUpper = "ARE YOU SURE?" Then
                ' Only direct children whose type is exactly mse_small_colorpicker are matched,
                ' subclasses excluded; sender is the label, so all_color and the disabled
                ' mousefire_color are included.
                For Each c As Object In Me.Controls
                    If c.GetType = GetType(mse_small_colorpicker) Then
                        If Not c Is sender Then
                            CType(c, mse_small_colorpicker).numericValue = all_color.numericValue
                            CType(c, mse_small_colorpicker)._stateON = all_color._stateON
                            CType(c, mse_small_colorpicker).CheckStateON()
                        End If
                    End If
                Next
                lbl_clickAll.Text = "CLICK TO ALL"

            End If

        Catch ex As Exception

        End Try
    End Sub

    Private Sub lbl_clickAll_MouseLeave(sender As Object, e As EventArgs) Handles lbl_clickAll.MouseLeave
        Try
            ' Leaving the label cancels a pending confirmation, so both clicks must happen without
            ' the pointer leaving it.
            lbl_clickAll.Text = "CLICK TO ALL"

        Catch ex As Exception

        End Try
    End Sub

    Private Sub mse_control_Keybinding_wasd_MouseEnter(sender As Object, e As EventArgs) Handles Me.MouseEnter
        Try


            ' The guard plays the hover sound once per entry rather than on every repeated
            ' MouseEnter.
            If Not _hover Then
                _hover = True
                If CType(Me.ParentForm, mse_Main_1024).clientUser.mseUserSettings(0).Sound_Interface Then
                    Mse_LocalDB.AudioProvider.Sound.PlayResource("hover", False)
                End If
                Me.Invalidate()
            End If
        Catch ex As Exception

        End Try
    End Sub

    Private Sub mse_control_Keybinding_wasd_MouseLeave(sender As Object, e As EventArgs) Handles Me.MouseLeave
        Try
            ' MouseLeave also fires when the pointer moves onto a child control, so hover is kept
            ' while the pointer is still inside the panel.
            If Me.DisplayRectangle.Contains(Me.PointToClient(Windows.Forms.Cursor.Position)) Then Exit Sub

            _hover = False

            Me.Invalidate()
        Catch ex As Exception

        End Try
    End Sub

    Private Sub color_value_changed(sender As mse_small_colorpicker) Handles onekeystart_color.Value_Changed, _
                                                                                keyboardfire_color.Value_Changed
        Try
            If Not _loading Then
                RaiseEvent value_changed(sender)
            End If

        Catch ex As Exception

        End Try
    End Sub


    Private Sub mse_control_Keybinding_extra2_CSGO_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try

            ' DoubleBuffered is protected on Control, so it is set on each child through
            ' reflection.
            Dim doubleBufferPropertyInfo As System.Reflection.PropertyInfo = GetType(Control).GetProperty("DoubleBuffered",
Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic)

            For Each c As Control In Me.Controls
                ' Each child has its own try, so one failure does not stop the others; only direct
                ' children are reached.
                Try
                    doubleBufferPropertyInfo.SetValue(c, True, Nothing)
                Catch ex As Exception
                End Try
            Next

        Catch ex As Exception

        End Try
    End Sub

End Class
