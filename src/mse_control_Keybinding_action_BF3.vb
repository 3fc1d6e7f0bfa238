Imports System.Drawing.Drawing2D
Imports System.Reflection

Public Class mse_control_Keybinding_action_BF3
#Region "Publics"

    ''' <summary>
    ''' Raised for a per-action colour picker whose value changed, with that picker as sender;
    ''' suppressed while _loading is True.
    ''' </summary>
    Public Event value_changed(sender As mse_small_colorpicker)
    ''' <summary>
    ''' Carries only the new key, not which action's key label changed; suppressed while _loading is
    ''' True.
    ''' </summary>
    Public Event Key_Changed(ByVal _key As Keys)
    Public Event Capture_Start(sender As mse_control_keylabel)
    Public Event Capture_End(sender As mse_control_keylabel)

#End Region

#Region "Private"

    ''' <summary>
    ''' Filled by SetSkinImages; until then it is Nothing, and OnPaint throws on its first use and
    ''' skips all custom drawing.
    ''' </summary>
    Private _mse_control_Background As Image = Nothing
    Private _mse_control_ShadowBlack As Image = Nothing
    ''' <summary>
    ''' Drawn instead of the black shadow while _hover is True; built from the user's skin light
    ''' colour at 0.2 opacity.
    ''' </summary>
    Private _mse_control_ShadowColor As Image = Nothing

    Public _mse_lightON As Boolean = False

    ''' <summary>
    ''' The four corner images are public and never assigned in this class, so they must be set from
    ''' outside before OnPaint can draw past the background.
    ''' </summary>
    Public _mse_TopRight_Corner As Image = Nothing
    Public _mse_TopLeft_Corner As Image = Nothing
    Public _mse_BottomRight_Corner As Image = Nothing
    Public _mse_BottomLeft_Corner As Image = Nothing

    ''' <summary>
    ''' Corner layout: left and top corners sit _marginCorner_small in from the edge, and right and
    ''' bottom corners sit _marginCorner_large plus the corner size in. For a 400x500 background,
    ''' the top-right corner is drawn at x = 400 - 20 - 14 = 366, y = 6, and the bottom-left at x =
    ''' 6, y = 500 - 20 - 14 = 466.
    ''' </summary>
    Private _marginCorner_small As Integer = 6
    Private _marginCorner_large As Integer = 14
    Private _cornerWidth As Integer = 20
    Private _cornerHeight As Integer = 20

    Private Const CS_DROPSHADOW As Int32 = &H20000
    ''' <summary>
    ''' Starts True, so no event is forwarded until LoadKeyBinding_Action finishes. If that load
    ''' throws partway, its Finally still clears it.
    ''' </summary>
    Public _loading As Boolean = True
    ''' <summary>
    ''' Chooses which shadow image OnPaint draws; set on mouse enter, cleared on a real mouse leave
    ''' or at the end of a key capture.
    ''' </summary>
    Private _hover As Boolean = False

#End Region

#Region "Private Properties"

    Protected Overrides ReadOnly Property CreateParams() As System.Windows.Forms.CreateParams
        Get
            Dim cp As CreateParams = MyBase.CreateParams
            ' &H2000000 is the Win32 WS_EX_COMPOSITED extended style, which has Windows paint this
            ' window and all its children bottom to top with double buffering, so the layered
            ' images and child labels do not flicker.
            cp.ExStyle = cp.ExStyle Or (&H2000000)
            Return cp
        End Get
    End Property

#End Region

#Region "Construction/Destruction"

    Public Sub New()
        InitializeComponent()
        Me.SetStyle(ControlStyles.AllPaintingInWmPaint Or ControlStyles.AllPaintingInWmPaint Or ControlStyles.ResizeRedraw Or ControlStyles.UserPaint Or ControlStyles.DoubleBuffer Or ControlStyles.Selectable Or ControlStyles.SupportsTransparentBackColor, True)
        Me.UpdateStyles()

        Init_mse_control()
    End Sub

    ''' <summary>
    ''' Replaces the designer's ControlDarkDark back colour with Transparent; any exception from the
    ''' assignment is swallowed so construction still completes.
    ''' </summary>
    Private Sub Init_mse_control()
        Try
            Me.BackColor = Color.Transparent
        Catch ex As Exception
        End Try
    End Sub

#End Region

#Region "Private FUnctions"

    ''' <summary>
    ''' Loads the background, the black shadow and a 0.2-opacity colour shadow. The colour shadow
    ''' needs ParentForm to be an mse_Main_1024 with a settings entry at index 0. If the cast or the
    ''' index fails, the background and black shadow are already set but the colour shadow stays
    ''' Nothing.
    ''' </summary>
    Private Sub SetSkinImages()
        Try
            Dim skinProvider As New Mse_LocalDB.mse_SkinProvider
            Dim colorfilter As New Mse_LocalDB.OpacityFilter
            colorfilter.opacityvalue = 0.2

            _mse_control_Background = skinProvider.GetBackGround(Mse_LocalDB.mse_BackGround.LoadOut_Bg)
            _mse_control_ShadowBlack = skinProvider.GetSkinActionShadowBlack()
            _mse_control_ShadowColor = colorfilter.ExecuteFilter(skinProvider.GetSkinActionShadowColor(CType(Me.ParentForm, mse_Main_1024).clientUser.mseUserSettings(0).Skin_LightColor))

            ' The filter and provider are disposed after use; the images they returned stay in the
            ' fields for painting.
            colorfilter.Dispose()
            colorfilter = Nothing
            skinProvider.Dispose()
            skinProvider = Nothing

            Me.Invalidate()
        Catch ex As Exception
        End Try
    End Sub

#End Region

#Region "Public Methods"

    ''' <summary>
    ''' Draws in fixed order: shadow, then the background over it, then the four corners. The
    ''' rectangle is sized from the background image, not from the control. Any failure aborts the
    ''' remaining custom drawing, but the Finally still runs the base paint.
    ''' </summary>
    Protected Overrides Sub OnPaint(e As PaintEventArgs)
        Try
            With e.Graphics
                .SmoothingMode = SmoothingMode.HighQuality
                .CompositingQuality = CompositingQuality.HighSpeed

                Dim ObjBackground As New Rectangle(0, 0, _mse_control_Background.Width, _mse_control_Background.Height)

                If _hover Then
                    .DrawImage(_mse_control_ShadowColor, ObjBackground)
                Else
                    .DrawImage(_mse_control_ShadowBlack, ObjBackground)
                End If
                .DrawImage(_mse_control_Background, ObjBackground)

                .DrawImage(_mse_TopLeft_Corner, ObjBackground.Left + _marginCorner_small, ObjBackground.Top + _marginCorner_small, _cornerWidth, _cornerHeight)
                .DrawImage(_mse_TopRight_Corner, ObjBackground.Right - _cornerWidth - _marginCorner_large, ObjBackground.Top + _marginCorner_small, _cornerWidth, _cornerHeight)
                .DrawImage(_mse_BottomLeft_Corner, ObjBackground.Left + _marginCorner_small, ObjBackground.Bottom - _cornerHeight - _marginCorner_large, _cornerWidth, _cornerHeight)
                .DrawImage(_mse_BottomRight_Corner, ObjBackground.Right - _cornerWidth - _marginCorner_large, ObjBackground.Bottom - _cornerHeight - _marginCorner_large, _cornerWidth, _cornerHeight)
            End With
        Catch ex As Exception
        Finally
            MyBase.OnPaint(e)
        End Try
    End Sub

    ''' <summary>
    ''' Skins must load before painting can succeed, and the bindings are loaded only afterwards.
    ''' This must be called once the control is parented, because both steps cast Parent or
    ''' ParentForm.
    ''' </summary>
    Public Sub InitClientValues()
        Try
            SetSkinImages()

            LoadKeyBinding_Action()

            Me.Invalidate()
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Copies each action's stored colour value, on/off state and key from the parent's BF3 binding
    ''' into the pickers and key labels. _loading is held True so these assignments raise none of
    ''' this control's events.
    ''' </summary>
    Private Sub LoadKeyBinding_Action()
        Try
            _loading = True

            ' Requires the direct Parent, not the form, to be an mse_submain_KeyBinding_BF3;
            ' otherwise the cast throws and nothing is loaded.
            With CType(Me.Parent, mse_submain_KeyBinding_BF3)._mseBF3KeyBinding
                ' Grenade and knife read the fields suffixed 2, unlike the other actions.
                grenade_color.numericValue = .Grenade_Color2
                grenade_color._stateON = .Grenade2_Color_ON
                ' CheckStateON runs after _stateON is set so the picker reflects the newly
                ' assigned state.
                grenade_color.CheckStateON()
                ' The stored integer key code is cast straight to Keys without range checking.
                grenade_key.key = CType(.Grenade_Key2, Keys)

                knife_color.numericValue = .Knife_Color2
                knife_color._stateON = .Knife2_Color_ON
                knife_color.CheckStateON()
                knife_key.key = CType(.Knife_Key2, Keys)

                crouch_color.numericValue = .Crouch_Color
                crouch_color._stateON = .Crouch_Color_ON
                crouch_color.CheckStateON()
                crouch_key.key = CType(.Crouch_Key, Keys)

                prone_color.numericValue = .Prone_Color
                prone_color._stateON = .Prone_Color_ON
                prone_color.CheckStateON()
                prone_key.key = CType(.Prone_Key, Keys)

                reload_color.numericValue = .Reload_Color
                reload_color._stateON = .Reload_Color_ON
                reload_color.CheckStateON()
                reload_key.key = CType(.Reload_Key, Keys)

                firemode_color.numericValue = .FireMode_Color
                firemode_color._stateON = .FireMode_Color_ON
                firemode_color.CheckStateON()
                firemode_key.key = CType(.FireMode_Key, Keys)

                gasmask_color.numericValue = .GasMask_Color
                gasmask_color._stateON = .GasMask_Color_ON
                gasmask_color.CheckStateON()
                gasmask_key.key = CType(.GasMask_Key, Keys)

                actionuse_color.numericValue = .EAction_Color
                actionuse_color._stateON = .EAction_Color_ON
                actionuse_color.CheckStateON()
                actionuse_key.key = CType(.EAction_Key, Keys)

                scoreboard_color.numericValue = .ScoreBoard_Color
                scoreboard_color._stateON = .Scoreboard_Color_ON
                scoreboard_color.CheckStateON()
                scoreboard_key.key = CType(.ScoreBoard_Key, Keys)

                menu_color.numericValue = .Menu_Color
                menu_color._stateON = .Menu_Color_ON
                menu_color.CheckStateON()
                menu_key.key = CType(.Menu_Key, Keys)

                mapzoom_color.numericValue = .MapZoom_Color
                mapzoom_color._stateON = .MapZoom_Color_ON
                mapzoom_color.CheckStateON()
                mapzoom_key.key = CType(.MapZoom_Key, Keys)

                fullmap_color.numericValue = .FullMap_Color
                fullmap_color._stateON = .FullMap_Color_ON
                fullmap_color.CheckStateON()
                fullmap_key.key = CType(.FullMap_Key, Keys)

                steadyscope_color.numericValue = .SteadyScope_Color
                steadyscope_color._stateON = .SteadyScope_Color_ON
                steadyscope_color.CheckStateON()
                steadyscope_key.key = CType(.SteadyScope_Key, Keys)

                jump_color.numericValue = .Jump_Color
                jump_color._stateON = .Jump_Color_ON
                jump_color.CheckStateON()
                jump_key.key = CType(.Jump_Key, Keys)
            End With

        Catch ex As Exception
        Finally
            _loading = False
        End Try
    End Sub

    ''' <summary>
    ''' One handler serves all fourteen key labels. It repaints even while loading but forwards the
    ''' change only afterwards.
    ''' </summary>
    Private Sub control_Key_Changed(ByVal _key As Keys) Handles jump_key.Key_Changed, steadyscope_key.Key_Changed, mapzoom_key.Key_Changed,
        firemode_key.Key_Changed, scoreboard_key.Key_Changed, prone_key.Key_Changed, fullmap_key.Key_Changed, menu_key.Key_Changed,
        reload_key.Key_Changed, crouch_key.Key_Changed, actionuse_key.Key_Changed, knife_key.Key_Changed, gasmask_key.Key_Changed,
        grenade_key.Key_Changed
        Try
            If Not _loading Then
                RaiseEvent Key_Changed(_key)
            End If

            Me.Invalidate()
        Catch ex As Exception
        End Try
    End Sub

    Private Sub keylabel_Capture_Start(sender As mse_control_keylabel) Handles jump_key.Capture_Start, steadyscope_key.Capture_Start, mapzoom_key.Capture_Start,
        firemode_key.Capture_Start, scoreboard_key.Capture_Start, prone_key.Capture_Start, fullmap_key.Capture_Start, menu_key.Capture_Start,
        reload_key.Capture_Start, crouch_key.Capture_Start, actionuse_key.Capture_Start, knife_key.Capture_Start, gasmask_key.Capture_Start,
        grenade_key.Capture_Start
        Try
            If Not _loading Then
                RaiseEvent Capture_Start(sender)
            End If

            Me.Invalidate()
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Also clears _hover, so once a capture ends the black shadow returns until the mouse enters
    ''' again.
    ''' </summary>
    Private Sub keylabel_Capture_End(sender As mse_control_keylabel) Handles jump_key.Capture_End, steadyscope_key.Capture_End, mapzoom_key.Capture_End,
        firemode_key.Capture_End, scoreboard_key.Capture_End, prone_key.Capture_End, fullmap_key.Capture_End, menu_key.Capture_End,
        reload_key.Capture_End, crouch_key.Capture_End, actionuse_key.Capture_End, knife_key.Capture_End, gasmask_key.Capture_End,
        grenade_key.Capture_End
        Try
            If Not _loading Then
                RaiseEvent Capture_End(sender)
            End If

            _hover = False
            Me.Invalidate()
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Two-click confirmation: the first click changes the text to a prompt, and a second click on
    ''' the prompt copies all_color's value and on/off state to every colour picker. The text
    ''' comparison is upper-cased.
    ''' </summary>
    Private Sub lbl_clickAll_Click(sender As Object, e As EventArgs) Handles lbl_clickAll.Click
        Try
            If lbl_clickAll.Text.ToUpper = "CLICK TO ALL" Then
                lbl_clickAll.Text = "ARE YOU SURE?"
            ElseIf lbl_clickAll.Text.ToUpper = "ARE YOU SURE?" Then
                For Each ctrl As Object In Me.Controls
                    ' Exact-type match, so subclasses of mse_small_colorpicker are skipped.
                    ' all_color itself also matches and is reassigned its own values.
                    If ctrl.GetType Is GetType(mse_small_colorpicker) Then
                        If Not ctrl Is sender Then
                            CType(ctrl, mse_small_colorpicker).numericValue = all_color.numericValue
                            CType(ctrl, mse_small_colorpicker)._stateON = all_color._stateON
                            CType(ctrl, mse_small_colorpicker).CheckStateON()
                        End If
                    End If
                Next

                lbl_clickAll.Text = "CLICK TO ALL"
            End If
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Moving off the label cancels a pending confirmation, so both clicks must happen without
    ''' leaving it.
    ''' </summary>
    Private Sub lbl_clickAll_MouseLeave(sender As Object, e As EventArgs) Handles lbl_clickAll.MouseLeave
        Try
            lbl_clickAll.Text = "CLICK TO ALL"
        Catch ex As Exception
        End Try
    End Sub

    Private Sub mse_control_Keybinding_action_MouseEnter(sender As Object, e As EventArgs) Handles Me.MouseEnter
        Try
            If _hover = False Then
                _hover = True
                ' The hover sound plays only on the transition into hover, and only when the
                ' interface-sound setting in user settings entry 0 is on.
                If CType(Me.ParentForm, mse_Main_1024).clientUser.mseUserSettings(0).Sound_Interface Then Mse_LocalDB.AudioProvider.Sound.PlayResource("hover", False)
                Me.Invalidate()
            End If
        Catch ex As Exception
        End Try
    End Sub


    Private Sub mse_control_Keybinding_action_MouseLeave(sender As Object, e As EventArgs) Handles Me.MouseLeave
        Try
            ' MouseLeave also fires when the pointer moves onto a child control. If the cursor is
            ' still inside the display rectangle, for example at client (200, 250) in a 400x500
            ' control, hover is kept.
            If Me.DisplayRectangle.Contains(Me.PointToClient(Windows.Forms.Cursor.Position)) Then Exit Sub

            _hover = False

            Me.Invalidate()
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Forwards the changed picker as sender so the parent can tell which action changed. all_color
    ''' is not in this list, so its own changes are never forwarded.
    ''' </summary>
    Private Sub color_value_changed(sender As mse_small_colorpicker) Handles jump_color.Value_Changed, fullmap_color.Value_Changed, firemode_color.Value_Changed,
        menu_color.Value_Changed, prone_color.Value_Changed, steadyscope_color.Value_Changed, mapzoom_color.Value_Changed, reload_color.Value_Changed,
        scoreboard_color.Value_Changed, crouch_color.Value_Changed, actionuse_color.Value_Changed, knife_color.Value_Changed, gasmask_color.Value_Changed,
        grenade_color.Value_Changed
        Try
            If Not _loading Then
                RaiseEvent value_changed(sender)
            End If
        Catch ex As Exception
        End Try
    End Sub

    Private Sub mse_control_Keybinding_action_BF3_Load(sender As Object, e As EventArgs) Handles Me.Load

        Try
            ' DoubleBuffered is protected on Control, so reflection is used to switch it on for
            ' each direct child. Nested children are not reached.
            Dim doubleBufferPropertyInfo As PropertyInfo = GetType(Control).GetProperty("DoubleBuffered", BindingFlags.Instance Or BindingFlags.NonPublic)
            For Each ctrl As Control In Me.Controls
                ' Per-control Try so one failing child does not stop the loop for the rest.
                Try
                    doubleBufferPropertyInfo.SetValue(ctrl, True, Nothing)
                Catch ex As Exception
                End Try
            Next
        Catch ex As Exception
        End Try

    End Sub

#End Region

End Class
