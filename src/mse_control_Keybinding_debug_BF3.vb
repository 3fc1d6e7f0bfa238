Imports DORMELIO.MseService
Imports Mse_LocalDB
Imports System.Reflection
''' <summary>
''' Shows and edits three menu bindings (open, modifier, close), each a key label with a colour
''' picker, and relays the child controls' events to the owner. InitClientValues must be called once
''' the control sits in a mse_Main_1024 form and inside a mse_submain_KeyBinding_BF3 parent. It
''' first builds the skin images from the form's user settings, then fills the pickers and keys from
''' the parent's binding data, with _loading held True so those assignments are not relayed. Mouse
''' enter and leave toggle _hover, which OnPaint uses to pick a coloured or black shadow. The "click
''' to all" label copies all_color to the pickers after a second, confirming click.
''' </summary>
Public Class mse_control_Keybinding_debug_BF3
    ''' <summary>
    ''' The handlers below raise these four events only while _loading is False, so values set by
    ''' LoadKeyBinding_Debug never reach the owner as user edits.
    ''' </summary>
    Public Event value_changed(sender As mse_small_colorpicker)
    Public Event Key_Changed(_key As System.Windows.Forms.Keys)
    Public Event Capture_Start(sender As mse_control_keylabel)
    Public Event Capture_End(sender As mse_control_keylabel)

    ''' <summary>
    ''' SetSkinImages fills these. Until then OnPaint throws on the missing background, and the
    ''' catch leaves only the base painting.
    ''' </summary>
    Dim _mse_control_Background As Image = Nothing
    Dim _mse_control_ShadowBlack As Image = Nothing
    Dim _mse_control_ShadowColor As Image = Nothing

    Public _mse_lightON As Boolean = False
    ''' <summary>
    ''' OnPaint draws each corner at 20x20 whenever the background exists.
    ''' </summary>
    Public _mse_TopRight_Corner As Image = Nothing
    Public _mse_TopLeft_Corner As Image = Nothing
    Public _mse_BottomRight_Corner As Image = Nothing
    Public _mse_BottomLeft_Corner As Image = Nothing
    ''' <summary>
    ''' The small margin offsets corners from the left and top, the large one from the right and
    ''' bottom. With a 400x200 background, the top-right corner lands at x = 400 - 20 - 14 = 366, y
    ''' = 6.
    ''' </summary>
    Private _marginCorner_small As Integer = 6
    Private _marginCorner_large As Integer = 14
    Private _cornerWidth As Integer = 20
    Private _cornerHeight As Integer = 20

    Const CS_DROPSHADOW As Integer = &H20000
    Protected Overrides ReadOnly Property CreateParams() As CreateParams
        Get
            Dim cp As CreateParams = MyBase.CreateParams
            ' Adds WS_EX_COMPOSITED, so the window and its children are painted bottom to top into
            ' one buffer. This keeps the transparent children from flickering over the skin.
            cp.ExStyle = cp.ExStyle Or &H2000000
            Return cp
        End Get
    End Property
    Public Sub New()
        MyBase.New()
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
            Dim skin As New mse_SkinProvider
            Dim filter As New OpacityFilter()
            ' The 0.2 opacity applies only to the coloured hover shadow. The black shadow and the
            ' background are used as returned.
            filter.opacityvalue = 0.2F
            _mse_control_Background = skin.GetBackGround(mse_BackGround.Background_control_key_binding)
            _mse_control_ShadowBlack = skin.GetSkinDebugShadowBlack
            ' The hover colour comes from the first user-settings entry. If ParentForm is not a
            ' mse_Main_1024, the cast throws, and the catch leaves the images unchanged.
            _mse_control_ShadowColor = filter.ExecuteFilter(skin.GetSkinDebugShadowColor(CType(Me.ParentForm, mse_Main_1024).clientUser.mseUserSettings(0).Skin_LightColor))
            filter.Dispose()
            filter = Nothing
            skin.Dispose()
            skin = Nothing
            Me.Invalidate()
        Catch ex As Exception

        End Try
    End Sub
    Protected Overrides Sub OnPaint(e As PaintEventArgs)
        Try
            MyBase.OnPaint(e)
            Dim g As Graphics = e.Graphics
            g.SmoothingMode = Drawing2D.SmoothingMode.HighQuality
            g.CompositingQuality = Drawing2D.CompositingQuality.HighSpeed
            ' The destination takes the background image's size rather than the control's, so the
            ' skin is drawn at its own size from the top-left.
            Dim destRect As Rectangle = New Rectangle(0, 0, _mse_control_Background.Width, _mse_control_Background.Height)

            ' The shadow is drawn first so the background image covers it.
            If _hover Then
                g.DrawImage(_mse_control_ShadowColor, destRect)
            Else
                g.DrawImage(_mse_control_ShadowBlack, destRect)
            End If
            g.DrawImage(_mse_control_Background, destRect)
            g.DrawImage(_mse_TopLeft_Corner, destRect.Left + _marginCorner_small, destRect.Top + _marginCorner_small, _cornerWidth, _cornerHeight)
            g.DrawImage(_mse_TopRight_Corner, destRect.Right - _cornerWidth - _marginCorner_large, destRect.Top + _marginCorner_small, _cornerWidth, _cornerHeight)
            g.DrawImage(_mse_BottomLeft_Corner, destRect.Left + _marginCorner_small, destRect.Bottom - _cornerHeight - _marginCorner_large, _cornerWidth, _cornerHeight)
            g.DrawImage(_mse_BottomRight_Corner, destRect.Right - _cornerWidth - _marginCorner_large, destRect.Bottom - _cornerHeight - _marginCorner_large, _cornerWidth, _cornerHeight)
        Catch ex As Exception

        End Try
    End Sub

    Public Sub InitClientValues()
        Try
            ' SetSkinImages catches its own errors, so a skin failure does not stop the bindings
            ' from loading.
            SetSkinImages()
            LoadKeyBinding_Debug()
            Me.Invalidate()
        Catch ex As Exception

        End Try
    End Sub

    Dim _loading As Boolean = False
    Private Sub LoadKeyBinding_Debug()
        Try
            _loading = True
            ' Parent must be a mse_submain_KeyBinding_BF3. The stored key codes are cast straight
            ' to Keys.
            Dim _mseBF3KeyBinding As mseBF3KeyBindingDto = CType(Me.Parent, mse_submain_KeyBinding_BF3)._mseBF3KeyBinding
            open_color.numericValue = _mseBF3KeyBinding.Debug_Color
            ' Setting _stateON alone changes nothing visible. CheckStateON applies the on/off
            ' state to the picker.
            open_color._stateON = _mseBF3KeyBinding.Debug_Color_ON
            open_color.CheckStateON()
            open_key.key = CType(_mseBF3KeyBinding.Debug_Key, Keys)

            modifier_color.numericValue = _mseBF3KeyBinding.Debug_Modifier_Color
            modifier_color._stateON = _mseBF3KeyBinding.Debug_Modifier_Color_ON
            modifier_color.CheckStateON()
            modifier_key.key = CType(_mseBF3KeyBinding.Debug_Modifier_Key, Keys)

            close_color.numericValue = _mseBF3KeyBinding.Debug_Close_Color
            close_color._stateON = _mseBF3KeyBinding.Debug_Close_Color_ON
            close_color.CheckStateON()
            close_key.key = CType(_mseBF3KeyBinding.Debug_Close_Key, Keys)
        Catch ex As Exception

        Finally
            _loading = False
        End Try
    End Sub
    Private Sub keylabel_Capture_Start(sender As mse_control_keylabel) Handles open_key.Capture_Start, modifier_key.Capture_Start, close_key.Capture_Start
        Try
            If Not _loading Then
                RaiseEvent Capture_Start(sender)
            End If
            ' Repaints even during loading so the panel redraws around the capturing label.
            Me.Invalidate()
        Catch ex As Exception

        End Try
    End Sub
    Private Sub keylabel_Capture_End(sender As mse_control_keylabel) Handles open_key.Capture_End, modifier_key.Capture_End, close_key.Capture_End
        Try
            If Not _loading Then
                RaiseEvent Capture_End(sender)
            End If
            ' Ending a capture drops the hover state, so the next paint uses the black shadow.
            _hover = False
            Me.Invalidate()
        Catch ex As Exception

        End Try
    End Sub
    Private Sub control_Key_Changed(_key As System.Windows.Forms.Keys) Handles open_key.Key_Changed, modifier_key.Key_Changed, close_key.Key_Changed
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
            ' Works as a two-click confirmation keyed on the label text. Leaving the label resets
            ' the text, so both clicks must happen without moving off it.
            If lbl_clickAll.Text.ToUpper = "CLICK TO ALL" Then
                lbl_clickAll.Text = "ARE YOU SURE?"
            ElseIf lbl_clickAll.Text.ToUpper = "ARE YOU SURE?" Then
                For Each c As Object In Me.Controls
                    ' Only exact mse_small_colorpicker types match, and all_color matches too.
                    ' sender is the label, so the identity test never skips a picker.
                    If GetType(mse_small_colorpicker) Is c.GetType Then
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
            lbl_clickAll.Text = "CLICK TO ALL"
        Catch ex As Exception

        End Try
    End Sub
    Dim _hover As Boolean = False
    Private Sub mse_control_Keybinding_debug_MouseEnter(sender As Object, e As EventArgs) Handles Me.MouseEnter
        Try
            ' The guard plays the hover sound and repaints once per entry, not on every re-entry
            ' from a child control.
            If Not _hover Then
                _hover = True
                If CType(Me.ParentForm, mse_Main_1024).clientUser.mseUserSettings(0).Sound_Interface Then
                    AudioProvider.Sound.PlayResource("hover", False)
                End If

                Me.Invalidate()
            End If

        Catch ex As Exception

        End Try
    End Sub

    Private Sub mse_control_Keybinding_debug_MouseLeave(sender As Object, e As EventArgs) Handles Me.MouseLeave
        Try
            ' MouseLeave also fires when the pointer moves onto a child control. While the cursor
            ' is still inside the panel, the hover state is kept.
            If Me.DisplayRectangle.Contains(Me.PointToClient(Windows.Forms.Cursor.Position)) Then
                Exit Sub
            End If
            _hover = False
            Me.Invalidate()
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' The picker itself is passed on so the owner can tell which of the three changed.
    ''' </summary>
    Private Sub color_value_changed(sender As mse_small_colorpicker) Handles open_color.Value_Changed, modifier_color.Value_Changed, close_color.Value_Changed
        Try
            If Not _loading Then
                RaiseEvent value_changed(sender)
            End If
        Catch ex As Exception

        End Try
    End Sub

    Private Sub mse_control_Keybinding_debug_BF3_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            Dim pi As Reflection.PropertyInfo
            ' DoubleBuffered is protected on Control, so it is set through reflection with
            ' NonPublic on each direct child only. The inner try lets one failing child not stop
            ' the rest.
            pi = GetType(Control).GetProperty("DoubleBuffered", BindingFlags.Instance Or BindingFlags.NonPublic)
            For Each c As Control In Me.Controls
                Try
                    pi.SetValue(c, True, Nothing)
                Catch ex As Exception

                End Try
            Next
        Catch ex As Exception

        End Try
    End Sub
End Class
