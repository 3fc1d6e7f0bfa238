Imports System.ComponentModel
Imports System.Reflection
Imports Mse_LocalDB
''' <summary>
''' Panel that shows the keyboard-fire, mouse-fire and one-key-start bindings with their
''' light-colour pickers. The host must parent it (directly under mse_submain_KeySubMacro_BF3,
''' inside an mse_Main_1024 form) before calling InitClientValues, because loading reads both
''' through Parent and ParentForm.
''' </summary>
Public Class mse_control_Keybinding_extra2_BF3

#Region "__________________________ EXTERN SKIN VARS __________________________"

    ''' <summary>
    ''' Background and the two shadow images stay Nothing until SetSkinImages runs; until then
    ''' OnPaint draws nothing of its own.
    ''' </summary>
    Dim _mse_control_Background As Image = Nothing
    Dim _mse_control_ShadowBlack As Image = Nothing
    Dim _mse_control_ShadowColor As Image = Nothing
    Public _mse_lightON As Boolean = False

    ''' <summary>
    ''' Corner images are public and are not loaded here, so whoever owns the panel assigns them;
    ''' OnPaint draws each one at a fixed 20x20 size.
    ''' </summary>
    Public _mse_TopRight_Corner As Image = Nothing
    Public _mse_TopLeft_Corner As Image = Nothing
    Public _mse_BottomRight_Corner As Image = Nothing
    Public _mse_BottomLeft_Corner As Image = Nothing
    ''' <summary>
    ''' Corners sit 6 px in from the left and top edges but 14 px in from the right and bottom
    ''' edges, measured against the background image's size rather than the control's.
    ''' </summary>
    Dim _marginCorner_small As Integer = 6
    Dim _marginCorner_large As Integer = 14
    Dim _cornerWidth As Integer = 20
    Dim _cornerHeight As Integer = 20

    Private Const CS_DROPSHADOW As Integer = &H20000
    Protected Overrides ReadOnly Property CreateParams() As System.Windows.Forms.CreateParams
        Get
            Dim cp As CreateParams = MyBase.CreateParams
            ' Adds an extended window style bit on top of the base parameters, leaving all other
            ' flags as they are.
            cp.ExStyle = cp.ExStyle Or &H2000000
            Return cp
        End Get
    End Property

#End Region 'Extern Vars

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
            Me.BackColor = Color.Transparent

        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' The coloured shadow is the hover glow: it is built from the user's Skin_LightColor and run
    ''' through a 0.2 opacity filter. If ParentForm is not an mse_Main_1024, the cast throws after
    ''' the background and black shadow are already set, leaving the coloured shadow Nothing.
    ''' </summary>
    Private Sub SetSkinImages()
        Try
            Dim SkinProvider As New Mse_LocalDB.mse_SkinProvider
            Dim _ColorFilter As New Mse_LocalDB.OpacityFilter
            _ColorFilter.opacityvalue = 0.2F


            _mse_control_Background = SkinProvider.GetBackGround(Mse_LocalDB.mse_BackGround.tab_log)
            _mse_control_ShadowBlack = SkinProvider.GetSkinextra2ShadowBlack
            _mse_control_ShadowColor = _ColorFilter.ExecuteFilter(SkinProvider.GetSkinextra2ShadowColor(DirectCast(Me.ParentForm, Global.DORMELIO.mse_Main_1024).clientUser.mseUserSettings(0).Skin_LightColor))
            _ColorFilter.Dispose()
            _ColorFilter = Nothing
            SkinProvider.Dispose()
            SkinProvider = Nothing
            Me.Invalidate()
        Catch ex As Exception

        End Try
    End Sub

    Protected Overrides Sub OnPaint(ByVal e As System.Windows.Forms.PaintEventArgs)
        Try
            Dim g As Graphics = e.Graphics
            Try
                g.SmoothingMode = Drawing2D.SmoothingMode.HighQuality
                g.CompositingQuality = Drawing2D.CompositingQuality.HighSpeed
                ' The drawing rectangle comes from the background image, not the control. With a
                ' 425x250 image the top-right corner lands at x = 425 - 20 - 14 = 391, y = 6, and
                ' the bottom-left at x = 6, y = 250 - 20 - 14 = 216.
                Dim dr As New Rectangle(0, 0, _mse_control_Background.Width, _mse_control_Background.Height)
                ' The shadow is drawn first so the background covers it and only its outer edge
                ' shows; hover switches to the coloured shadow.
                If _hover Then
                    g.DrawImage(_mse_control_ShadowColor, dr)
                Else
                    g.DrawImage(_mse_control_ShadowBlack, dr)
                End If

                g.DrawImage(_mse_control_Background, dr)


                g.DrawImage(_mse_TopLeft_Corner, dr.Left + _marginCorner_small, dr.Top + _marginCorner_small, _cornerWidth, _cornerHeight)
                g.DrawImage(_mse_TopRight_Corner, dr.Right - _cornerWidth - _marginCorner_large, dr.Top + _marginCorner_small, _cornerWidth, _cornerHeight)
                g.DrawImage(_mse_BottomLeft_Corner, dr.Left + _marginCorner_small, dr.Bottom - _cornerHeight - _marginCorner_large, _cornerWidth, _cornerHeight)
                ' A missing image throws here and skips the remaining draws, but the outer Finally
                ' still runs the base paint so child controls keep drawing.
                g.DrawImage(_mse_BottomRight_Corner, dr.Right - _cornerWidth - _marginCorner_large, dr.Bottom - _cornerHeight - _marginCorner_large, _cornerWidth, _cornerHeight)
            Catch ex As Exception

            End Try

        Finally
            MyBase.OnPaint(e)
        End Try

    End Sub

    ''' <summary>
    ''' Skin first, then bindings, so the single Invalidate repaints with both in place.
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
            ' While _loading is True the forwarding handlers below swallow the key and colour
            ' events triggered by setting values here, so the host only hears about user changes.
            _loading = True

            Dim UserOptions As MseService.mseBF3UserOptionDto = DirectCast(Me.Parent, Global.DORMELIO.mse_submain_KeySubMacro_BF3)._mseBF3UserOptions
            keyboardfire_color.numericValue = UserOptions.Keyboard_FireButton_Color
            keyboardfire_color._stateON = UserOptions.Keyboard_FireButton_Color_ON
            ' CheckStateON is called after _stateON is assigned so the picker shows the loaded
            ' on/off state.
            keyboardfire_color.CheckStateON()
            keyboardfire_key.key = CType(UserOptions.Keyboard_FireButton_Key, System.Windows.Forms.Keys)
            ' The mouse-fire key is not stored in the options; it follows the first device's
            ' handedness: left-handed gives LButton, otherwise RButton.
            Dim IsLeftHandled As Boolean = DirectCast(Me.ParentForm, Global.DORMELIO.mse_Main_1024).clientUser.mseUserDevices(0).Mouse_isLeftHandled
            If IsLeftHandled Then
                mousefire_key.key = Keys.LButton
            Else
                mousefire_key.key = Keys.RButton
            End If

            onekeystart_color.numericValue = UserOptions.Macro_OneKeyStart_Color
            onekeystart_color._stateON = UserOptions.Macro_OneKeyStart_Color_ON
            onekeystart_color.CheckStateON()
            onekeystart_key.key = CType(UserOptions.Macro_OneKeyStart_Key, System.Windows.Forms.Keys)

            _loading = False
        Catch ex As Exception

        Finally
            _loading = False
        End Try
    End Sub

    Public Event Capture_Start(ByVal sender As mse_control_keylabel)
    Public Event Capture_End(ByVal sender As mse_control_keylabel)
    ''' <summary>
    ''' Only the two editable key labels are wired; mousefire_key is read-only and raises nothing to
    ''' the host.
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
            ' Clears the hover highlight when a capture finishes, so the panel repaints
            ' unhighlighted.
            _hover = False
            Me.Invalidate()
        Catch ex As Exception

        End Try
    End Sub

    Public Event Key_Changed(ByVal _key As Keys)
    Private Sub control_Key_Changed(ByVal _key As Keys) Handles onekeystart_key.Key_Changed, keyboardfire_key.Key_Changed
        Try
            If Not _loading Then
                RaiseEvent Key_Changed(_key)
            End If
            Me.Invalidate()
        Catch ex As Exception

        End Try
    End Sub

    Private Sub lbl_clickAll_Click(sender As Object, e As EventArgs) Handles lbl_clickAll.Click
        Try

            ' Applying to all takes two clicks: the first only changes the text to ask for
            ' confirmation, and MouseLeave resets it, cancelling the pending action.
            If lbl_clickAll.Text.ToUpper = "CLICK TO ALL" Then
                lbl_clickAll.Text = "ARE YOU SURE?"
            ElseIf lbl_clickAll.Text.ToUpper = "ARE YOU SURE?" Then
                ' Every direct child whose exact type is mse_small_colorpicker gets all_color's
                ' value and on/off state, including the disabled mousefire_color and all_color
                ' itself. Because _loading is False here, any Value_Changed the two wired pickers
                ' raise is forwarded to the host.
                For Each ctl As Object In Me.Controls
                    If GetType(Global.DORMELIO.mse_small_colorpicker) Is ctl.GetType Then
                        If Not ctl Is sender Then
                            DirectCast(ctl, mse_small_colorpicker).numericValue = Me.all_color.numericValue
                            DirectCast(ctl, mse_small_colorpicker)._stateON = Me.all_color._stateON
                            DirectCast(ctl, mse_small_colorpicker).CheckStateON()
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
            lbl_clickAll.Text = "CLICK TO ALL"
        Catch ex As Exception

        End Try
    End Sub

    Dim _hover As Boolean = False
    Private Sub mse_control_Keybinding_wasd_MouseEnter(sender As Object, e As EventArgs) Handles Me.MouseEnter
        Try
            ' The guard makes the hover sound play once per entry, even though MouseEnter can fire
            ' again as the pointer crosses child controls.
            If Not _hover Then
                _hover = True
                If DirectCast(Me.ParentForm, Global.DORMELIO.mse_Main_1024).clientUser.mseUserSettings(0).Sound_Interface Then
                    Mse_LocalDB.AudioProvider.Sound.PlayResource("hover", False)
                End If
                Me.Invalidate()
            End If
        Catch ex As Exception

        End Try
    End Sub

    Private Sub mse_control_Keybinding_wasd_MouseLeave(sender As Object, e As EventArgs) Handles Me.MouseLeave
        Try
            'WORK AROUND FOR LABEL SHADOW FLICKER
            If Me.DisplayRectangle.Contains(Me.PointToClient(Cursor.Position)) Then
                Exit Sub
            End If

            _hover = False
            Me.Invalidate()
        Catch ex As Exception

        End Try
    End Sub

    Public Event value_changed(ByVal sender As mse_small_colorpicker)
    ''' <summary>
    ''' Only keyboard-fire and one-key-start colours reach the host; changes to mousefire_color or
    ''' all_color are not forwarded.
    ''' </summary>
    Private Sub color_value_changed(ByVal sender As mse_small_colorpicker) Handles onekeystart_color.Value_Changed, keyboardfire_color.Value_Changed
        Try
            If Not _loading Then
                RaiseEvent value_changed(sender)
            End If
        Catch ex As Exception

        End Try
    End Sub

    Dim _loading As Boolean = False
    Private Sub mse_control_Keybinding_extra2_BF3_Load(sender As Object, e As EventArgs) Handles Me.Load
        Try
            ' DoubleBuffered is protected on Control, so reflection is used to switch it on for
            ' each direct child. Each control has its own Try so that one failure does not stop
            ' the rest.
            Dim pi As PropertyInfo = GetType(Control).GetProperty("DoubleBuffered", BindingFlags.NonPublic Or BindingFlags.Instance)
            For Each ctl As Control In Me.Controls
                Try
                    pi.SetValue(ctl, True, Nothing)
                Catch ex As Exception
                    Continue For
                End Try
            Next
        Catch ex As Exception

        End Try
    End Sub

End Class
