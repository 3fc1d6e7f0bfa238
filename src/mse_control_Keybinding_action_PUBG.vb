Public Class mse_control_Keybinding_action_PUBG
#Region "CORNER DEFINITION"
    ''' <summary>
    ''' Skin images loaded by SetSkinImages; each stays Nothing until that succeeds, and OnPaint
    ''' reads all three.
    ''' </summary>
    Private _mse_control_Background As Image = Nothing
    Private _mse_control_ShadowBlack As Image = Nothing
    Private _mse_control_ShadowColor As Image = Nothing
    ''' <summary>
    ''' The four public corner images are drawn by OnPaint but never assigned here, so they must be
    ''' set from outside before they can appear.
    ''' </summary>
    Public _mse_lightON As Boolean = False
    Public _mse_TopRight_Corner As Image = Nothing
    Public _mse_TopLeft_Corner As Image = Nothing
    Public _mse_BottomRight_Corner As Image = Nothing
    Public _mse_BottomLeft_Corner As Image = Nothing
    ''' <summary>
    ''' Corner insets in pixels: the top and left edges use the small margin, the right and bottom
    ''' edges use the large one.
    ''' </summary>
    Private _marginCorner_small As Integer = 6
    Private _marginCorner_large As Integer = 14
    Private _cornerWidth As Integer = 20
    Private _cornerHeight As Integer = 20
#End Region

    Private Const CS_DROPSHADOW As Integer = &H20000
    ''' <summary>
    ''' Mse Form glow Activation
    ''' </summary>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Protected Overrides ReadOnly Property CreateParams() As CreateParams
        Get
            ' Adds an extended window style flag to the base parameters before the window handle
            ' is created.
            Dim cp As CreateParams = MyBase.CreateParams
            cp.ExStyle = (cp.ExStyle Or 33554432)
            Return cp
        End Get
    End Property

    ''' <summary>
    ''' Initialization of Component
    ''' </summary>
    Public Sub New()
        InitializeComponent()

        ' Set default control style
        SetStyle(CType(0, ControlStyles), True)
        UpdateStyles()

        ' Makes the control's own background transparent so the painted skin images show through.
        Init_mse_control()
    End Sub
    Private Sub Init_mse_control()
        Try
            BackColor = Color.Transparent
        Catch ex As Exception

        End Try

    End Sub
    ''' <summary>
    ''' Starts True so child events raised while the designer defaults are applied are not
    ''' forwarded; only LoadKeyBinding_Action clears it.
    ''' </summary>
    Public _loading As Boolean = True
    ''' <summary>
    ''' True while the pointer is over the control; OnPaint uses it to choose the coloured shadow or
    ''' the black one.
    ''' </summary>
    Private _hover As Boolean = False
    Private Sub SetSkinImages()
        Try
            ' Needs ParentForm to be mse_Main_1024 for the user's light colour; if it is not, the
            ' cast throws, the error is swallowed and the images stay unset.
            Dim _mse_skinProvider As New Mse_LocalDB.mse_SkinProvider
            Dim _myfilter As New Mse_LocalDB.OpacityFilter
            ' The coloured shadow is drawn at 0.2 opacity, so it gives only a faint tint behind
            ' the background.
            _myfilter.opacityvalue = 0.2

            ' All three images are built once here, and the provider and filter are disposed as
            ' soon as they are done.
            _mse_control_Background = _mse_skinProvider.GetBackGround(Mse_LocalDB.mse_BackGround.Glitter)

            _mse_control_ShadowBlack = _mse_skinProvider.GetSkinActionShadowBlack
            _mse_control_ShadowColor = _myfilter.ExecuteFilter(_mse_skinProvider.GetSkinActionShadowColor(CType(Me.ParentForm, mse_Main_1024).clientUser.mseUserSettings(0).Skin_LightColor))
            _myfilter.Dispose()
            _myfilter = Nothing

            _mse_skinProvider.Dispose()
            _mse_skinProvider = Nothing

            Me.Invalidate()
        Catch ex As Exception

        End Try
    End Sub

#Region "mse_control rendering option"

    ''' <summary>
    ''' Surcharge Evenement Paint du Formulaire
    ''' </summary>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Protected Overrides Sub OnPaint(e As PaintEventArgs)
        ' Any missing image makes DrawImage throw; the error is swallowed and the Finally block
        ' still lets the base class paint the children.
        Try
            Dim g As Graphics = e.Graphics

            g.SmoothingMode = Drawing2D.SmoothingMode.HighQuality
            g.CompositingQuality = Drawing2D.CompositingQuality.HighSpeed

            ' The paint area is sized from the background image, not from the control, so the
            ' corners follow the image size.
            Dim _rec As New Rectangle(0, 0, _mse_control_Background.Width, _mse_control_Background.Height)

            If _hover Then
                g.DrawImage(_mse_control_ShadowColor, _rec)
            Else
                g.DrawImage(_mse_control_ShadowBlack, _rec)
            End If

            g.DrawImage(_mse_control_Background, _rec)

            ' With a 400 by 500 background, the corners land at (6,6), (366,6), (6,466) and
            ' (366,466), since 400−20−14 = 366 and 500−20−14 = 466.
            g.DrawImage(_mse_TopLeft_Corner, _rec.Left + _marginCorner_small, _rec.Top + _marginCorner_small, _cornerWidth, _cornerHeight)
            g.DrawImage(_mse_TopRight_Corner, _rec.Right - _cornerWidth - _marginCorner_large, _rec.Top + _marginCorner_small, _cornerWidth, _cornerHeight)
            g.DrawImage(_mse_BottomLeft_Corner, _rec.Left + _marginCorner_small, _rec.Bottom - _cornerHeight - _marginCorner_large, _cornerWidth, _cornerHeight)
            g.DrawImage(_mse_BottomRight_Corner, _rec.Right - _cornerWidth - _marginCorner_large, _rec.Bottom - _cornerHeight - _marginCorner_large, _cornerWidth, _cornerHeight)

        Catch ex As Exception
        Finally
            MyBase.OnPaint(e)
        End Try
    End Sub

#End Region

#Region "Init mse_control Values from Parent Form and server"
    ''' <summary>
    ''' Must run once the control sits inside its parent form: the skin comes first, then the saved
    ''' bindings, then a repaint.
    ''' </summary>
    Public Sub InitClientValues()
        Try
            SetSkinImages()
            LoadKeyBinding_Action()

            Me.Invalidate()
        Catch ex As Exception

        End Try
    End Sub
#End Region

    Private Sub LoadKeyBinding_Action()
        Try
            ' Setting numericValue, _stateON and key below can fire the child events; the flag
            ' stops them from being passed on as user edits.
            _loading = True

            ' Parent must be mse_submain_KeyBinding_PUBG, whose _msePUBGKeyBinding holds the
            ' stored colour, on-state and key for each action.
            With CType(Me.Parent, mse_submain_KeyBinding_PUBG)._msePUBGKeyBinding

                crouch_color.numericValue = .Crouch_Color
                ' CheckStateON is called after _stateON is assigned so the picker refreshes for
                ' the loaded on/off state.
                crouch_color._stateON = .Crouch_Color_ON
                crouch_color.CheckStateON()
                crouch_key.key = .Crouch_Key

                prone_color.numericValue = .Prone_Color
                prone_color._stateON = .Prone_Color_ON
                prone_color.CheckStateON()
                prone_key.key = .Prone_Key

                reload_color.numericValue = .Reload_Color
                reload_color._stateON = .Reload_Color_ON
                reload_color.CheckStateON()
                reload_key.key = .Reload_Key

                actionuse_color.numericValue = .EAction_Color
                actionuse_color._stateON = .EAction_Color_ON
                actionuse_color.CheckStateON()
                actionuse_key.key = .EAction_Key

                scoreboard_color.numericValue = .ScoreBoard_Color
                scoreboard_color._stateON = .Scoreboard_Color_ON
                scoreboard_color.CheckStateON()
                scoreboard_key.key = .ScoreBoard_Key

                menu_color.numericValue = .Menu_Color
                menu_color._stateON = .Menu_Color_ON
                menu_color.CheckStateON()
                menu_key.key = .Menu_Key

                ' The switch controls are bound to the FireMode fields.
                switch_color.numericValue = .FireMode_Color
                switch_color._stateON = .FireMode_Color_ON
                switch_color.CheckStateON()
                switch_key.key = .FireMode_Key

                walk_color.numericValue = .Walk_Color
                walk_color._stateON = .Walk_Color_ON
                walk_color.CheckStateON()
                walk_key.key = .Walk_Key

                jump_color.numericValue = .Jump_Color
                jump_color._stateON = .Jump_Color_ON
                jump_color.CheckStateON()
                jump_key.key = .Jump_Key
            End With

            ' From here on, key, capture and colour events reach this control's listeners.
            _loading = False

        Catch ex As Exception

        Finally
            _loading = False
        End Try
    End Sub

    ''' <summary>
    ''' Re-raised copies of the child events, passing through the picker or key label that changed
    ''' so a listener can tell which action it was.
    ''' </summary>
    Public Event value_changed(ByVal sender As mse_small_colorpicker)
    Public Event Key_Changed(ByVal _key As System.Windows.Forms.Keys)
    Public Event Capture_Start(ByVal sender As mse_control_keylabel)
    Public Event Capture_End(ByVal sender As mse_control_keylabel)

    Private Sub control_Key_Changed(_key As Keys) Handles _
        jump_key.Key_Changed, _
        menu_key.Key_Changed, _
        walk_key.Key_Changed, _
        reload_key.Key_Changed, _
        scoreboard_key.Key_Changed, _
        crouch_key.Key_Changed, _
        actionuse_key.Key_Changed, _
        switch_key.Key_Changed, _
        prone_key.Key_Changed

        Try
            ' The repaint happens even while loading; only the forwarding of the event is
            ' suppressed.
            If _loading = False Then RaiseEvent Key_Changed(_key)
            Me.Invalidate()
        Catch ex As Exception

        End Try
    End Sub

    Private Sub keylabel_Capture_Start(sender As mse_control_keylabel) Handles _
    jump_key.Capture_Start, _
    menu_key.Capture_Start, _
    walk_key.Capture_Start, _
    reload_key.Capture_Start, _
    scoreboard_key.Capture_Start, _
    crouch_key.Capture_Start, _
    actionuse_key.Capture_Start, _
    switch_key.Capture_Start, _
    prone_key.Capture_Start

        Try
            If _loading = False Then RaiseEvent Capture_Start(sender)
            Me.Invalidate()
        Catch ex As Exception

        End Try

    End Sub

    Private Sub keylabel_Capture_End(sender As mse_control_keylabel) Handles _
        jump_key.Capture_End, _
        menu_key.Capture_End, _
        walk_key.Capture_End, _
        reload_key.Capture_End, _
        scoreboard_key.Capture_End, _
        crouch_key.Capture_End, _
        actionuse_key.Capture_End, _
        switch_key.Capture_End, _
        prone_key.Capture_End


        Try
            If _loading = False Then RaiseEvent Capture_End(sender)
            ' Capture ending always clears the hover state, so the coloured shadow switches back
            ' to black.
            _hover = False
            Me.Invalidate()
        Catch ex As Exception

        End Try
    End Sub

    Private Sub lbl_clickAll_Click(sender As Object, e As EventArgs) Handles lbl_clickAll.Click

        Try

            ' A two-click confirmation held in the label text: the first click asks, and the
            ' second applies the colour to all pickers.
            If lbl_clickAll.Text.ToUpper = "CLICK TO ALL" Then
                lbl_clickAll.Text = "ARE YOU SURE?"
            ElseIf lbl_clickAll.Text.ToUpper = "ARE YOU SURE?" Then

                For Each _ctl In Me.Controls
                    ' Uses an exact type match, so only pickers that are direct children and
                    ' exactly mse_small_colorpicker are changed; all_color is one of them and gets
                    ' its own values again.
                    If _ctl.GetType Is GetType(mse_small_colorpicker) Then
                        If Not _ctl Is sender Then
                            With CType(_ctl, mse_small_colorpicker)

                                .numericValue = all_color.numericValue
                                ._stateON = all_color._stateON

                                ' CheckStateON follows the copy so each picker shows the copied
                                ' on/off state.
                                .CheckStateON()
                            End With
                        End If
                    End If
                Next

                ' The label resets after applying, so a further change to all actions needs two
                ' clicks again.
                lbl_clickAll.Text = "CLICK TO ALL"

            End If
        Catch ex As Exception

        End Try
    End Sub

    Private Sub lbl_clickAll_MouseLeave(sender As Object, e As EventArgs) Handles lbl_clickAll.MouseLeave
        Try
            ' Leaving the label cancels a pending confirmation, so an "ARE YOU SURE?" click must
            ' come without the pointer moving away first.
            lbl_clickAll.Text = "CLICK TO ALL"
        Catch ex As Exception

        End Try
    End Sub

    Private Sub mse_control_Keybinding_action_MouseEnter(sender As Object, e As EventArgs) Handles Me.MouseEnter

        Try

            ' The guard plays the hover sound once per entry rather than each time MouseEnter
            ' fires again.
            If Not _hover Then
                _hover = True
                ' The sound depends on the Sound_Interface setting in the first user settings
                ' entry of the main form.
                If CType(Me.ParentForm, mse_Main_1024).clientUser.mseUserSettings(0).Sound_Interface Then Mse_LocalDB.AudioProvider.Sound.PlayResource("hover", False)
                Me.Invalidate()
            End If

        Catch ex As Exception

        End Try
    End Sub

    Private Sub mse_control_Keybinding_action_MouseLeave(sender As Object, e As EventArgs) Handles Me.MouseLeave

        Try

            ' MouseLeave also fires when the pointer moves onto a child control; if the cursor is
            ' still inside the display area, the hover state is kept.
            If Me.DisplayRectangle.Contains(Me.PointToClient(Cursor.Position)) Then Exit Sub

            _hover = False
            Me.Invalidate()

        Catch ex As Exception

        End Try

    End Sub

    Private Sub color_value_changed(ByVal sender As mse_small_colorpicker) Handles jump_color.Value_Changed, walk_color.Value_Changed, _
    reload_color.Value_Changed, scoreboard_color.Value_Changed, crouch_color.Value_Changed, actionuse_color.Value_Changed, _
    menu_color.Value_Changed, switch_color.Value_Changed, prone_color.Value_Changed
        Try
            ' all_color is not in this handler, so changes to it are not forwarded through
            ' value_changed.
            If _loading = False Then RaiseEvent value_changed(sender)
        Catch ex As Exception

        End Try
    End Sub

    Private Sub mse_control_Keybinding_action_PUBG_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        Try
            '##THIS AVOIDS THE FLICKER
            'MUST be done post creation...
            Dim propertyInfo As System.Reflection.PropertyInfo = GetType(System.Windows.Forms.Control).GetProperty("DoubleBuffered", System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.NonPublic)
            ' DoubleBuffered is protected on Control, so reflection is used to turn it on for each
            ' direct child; nested children are not reached.
            For Each _mycontrol As Windows.Forms.Control In Me.Controls
                ' A separate Try for each child means one failure does not stop the remaining
                ' children from being set.
                Try
                    propertyInfo.SetValue(_mycontrol, True, Nothing)
                Catch ex As Exception

                End Try

            Next

        Catch ex As Exception

        End Try

    End Sub
End Class
