Imports System.Reflection
Imports Mse_LocalDB

Public Class mse_control_Keybinding_action_BF4
        Inherits UserControl

    Public Event value_changed(sender As mse_small_colorpicker)
    Public Event Key_Changed(ByVal _key As Keys)
    Public Event Capture_Start(sender As mse_control_keylabel)
    Public Event Capture_End(sender As mse_control_keylabel)
    Private _mse_control_Background As Image = Nothing
    Private _mse_control_ShadowBlack As Image = Nothing
    Private _mse_control_ShadowColor As Image = Nothing

    Public _mse_lightON As Boolean = False
    Public _mse_TopRight_Corner As Image = Nothing
    Public _mse_TopLeft_Corner As Image = Nothing
    Public _mse_BottomRight_Corner As Image = Nothing
    Public _mse_BottomLeft_Corner As Image = Nothing
    ''' <summary>
    ''' Corner insets: the small margin offsets corners from the top and left edges, and the large
    ''' margin from the right and bottom edges.
    ''' </summary>
    Private _marginCorner_small As Integer = 6
    Private _marginCorner_large As Integer = 14
    Private _cornerWidth As Integer = 20
    Private _cornerHeight As Integer = 20

    Private Const CS_DROPSHADOW As Integer = &H20000
    ''' <summary>
    ''' WS_EX_COMPOSITED makes Windows paint this window and all its children bottom-to-top with
    ''' double buffering, which stops flicker from the layered transparent children.
    ''' </summary>
    Protected Overrides ReadOnly Property CreateParams As System.Windows.Forms.CreateParams
        Get
            Dim cp As CreateParams = MyBase.CreateParams
            cp.ExStyle = cp.ExStyle Or &H2000000       ' WS_EX_COMPOSITED
            Return cp
        End Get
    End Property

    ''' <summary>
    ''' Starts True, so no key, capture or colour event is forwarded to the owner until
    ''' LoadKeyBinding_Action has finished filling the children.
    ''' </summary>
    Public _loading As Boolean = True
    Private _hover As Boolean = False

    ''' <summary>
    ''' Init_mse_control runs after InitializeComponent, so the transparent back colour replaces the
    ''' designer's ControlDarkDark.
    ''' </summary>
    Sub New()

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
    ''' Needs ParentForm to be an mse_Main_1024, because the colour shadow is tinted from the first
    ''' user setting's Skin_LightColor. If the cast fails, the catch leaves Background and
    ''' ShadowBlack set but ShadowColor unchanged. The colour shadow is passed through an opacity
    ''' filter at 0.2 before it is stored.
    ''' </summary>
    Private Sub SetSkinImages()
        Try
            Dim mseSkinProvider As New Mse_LocalDB.mse_SkinProvider
            Dim op As New Mse_LocalDB.OpacityFilter()
            op.opacityvalue = 0.2F
            Me._mse_control_Background = mseSkinProvider.GetBackGround(Mse_LocalDB.mse_BackGround.MseBackGroundTransMenu)
            _mse_control_ShadowBlack = mseSkinProvider.GetSkinActionShadowBlack()
            _mse_control_ShadowColor = op.ExecuteFilter(mseSkinProvider.GetSkinActionShadowColor(DirectCast(Me.ParentForm, mse_Main_1024).clientUser.mseUserSettings(0).Skin_LightColor))
            op.Dispose()
            op = Nothing
            mseSkinProvider.Dispose()
            mseSkinProvider = Nothing
            Me.Invalidate()
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' The rectangle is sized from the background image, not the control. With a 400×500 image, the
    ''' top-right corner lands at x = 400−20−14 = 366, y = 6, and the bottom-left at x = 6, y =
    ''' 500−20−14 = 466. If any image is Nothing, DrawImage throws and the rest is skipped, but base
    ''' painting still runs in Finally.
    ''' </summary>
    Protected Overrides Sub OnPaint(ByVal e As System.Windows.Forms.PaintEventArgs)
        Try
            Dim g = e.Graphics
            g.SmoothingMode = System.Drawing.Drawing2D.SmoothingMode.HighQuality
            g.CompositingQuality = Drawing2D.CompositingQuality.HighSpeed
            Dim rect As New Rectangle(0, 0, Me._mse_control_Background.Width, Me._mse_control_Background.Height)
            If _hover Then
                g.DrawImage(Me._mse_control_ShadowColor, rect)
            Else
                g.DrawImage(Me._mse_control_ShadowBlack, rect)
            End If
            g.DrawImage(Me._mse_control_Background, rect)
            g.DrawImage(Me._mse_TopLeft_Corner, rect.Left + _marginCorner_small, rect.Top + _marginCorner_small, _cornerWidth, _cornerHeight) 'TopLeft 
            g.DrawImage(Me._mse_TopRight_Corner, rect.Right - _cornerWidth - _marginCorner_large, rect.Top + _marginCorner_small, _cornerWidth, _cornerHeight) 'TopRight
            g.DrawImage(Me._mse_BottomLeft_Corner, rect.Left + _marginCorner_small, rect.Bottom - _cornerHeight - _marginCorner_large, _cornerWidth, _cornerHeight) 'BotLeft
            g.DrawImage(Me._mse_BottomRight_Corner, rect.Right - _cornerWidth - _marginCorner_large, rect.Bottom - _cornerHeight - _marginCorner_large, _cornerWidth, _cornerHeight) 'Botright
        Catch ex As Exception

        Finally
            MyBase.OnPaint(e)
        End Try
    End Sub

    ''' <summary>
    ''' Must run after the control is placed in its parent and form, because both steps cast Parent
    ''' or ParentForm. Skins are loaded first, so the repaint at the end uses the new images.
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
    ''' Parent must be an mse_submain_KeyBinding_BF4. Each picker gets its value and _stateON before
    ''' CheckStateON, so the check sees the loaded state. The reset of _loading sits in Finally, so
    ''' an exception part-way still lets later events through.
    ''' </summary>
    Private Sub LoadKeyBinding_Action()
        Try
            Me._loading = True

            With DirectCast(Me.Parent, mse_submain_KeyBinding_BF4)._mseBF4KeyBinding
                grenade_color.numericValue = .Grenade_Color2
                grenade_color._stateON = .Grenade2_Color_ON
                grenade_color.CheckStateON()
                grenade_key.key = .Grenade_Key2

                knife_color.numericValue = .Knife_Color2
                knife_color._stateON = .Knife2_Color_ON
                knife_color.CheckStateON()
                knife_key.key = .Knife_Key2

                crouch_color.numericValue = .Crouch_Color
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

                firemode_color.numericValue = .FireMode_Color
                firemode_color._stateON = .FireMode_Color_ON
                firemode_color.CheckStateON()
                firemode_key.key = .FireMode_Key

                gasmask_color.numericValue = .GasMask_Color
                gasmask_color._stateON = .GasMask_Color_ON
                gasmask_color.CheckStateON()
                gasmask_key.key = .GasMask_Key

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

                mapzoom_color.numericValue = .MapZoom_Color
                mapzoom_color._stateON = .MapZoom_Color_ON
                mapzoom_color.CheckStateON()
                mapzoom_key.key = .MapZoom_Key

                fullmap_color.numericValue = .FullMap_Color
                fullmap_color._stateON = .FullMap_Color_ON
                fullmap_color.CheckStateON()
                fullmap_key.key = .FullMap_Key

                steadyscope_color.numericValue = .SteadyScope_Color
                steadyscope_color._stateON = .SteadyScope_Color_ON
                steadyscope_color.CheckStateON()
                steadyscope_key.key = .SteadyScope_Key

                jump_color.numericValue = .Jump_Color
                jump_color._stateON = .Jump_Color_ON
                jump_color.CheckStateON()
                jump_key.key = .Jump_Key
            End With

        Catch ex As Exception

        Finally
            Me._loading = False
        End Try
    End Sub

    ''' <summary>
    ''' A single handler serves all fourteen key labels. It forwards only the new key, so the owner
    ''' cannot tell which action changed from this event alone. The repaint happens even while
    ''' loading.
    ''' </summary>
    Private Sub control_Key_Changed(_key As Keys) Handles jump_key.Key_Changed, steadyscope_key.Key_Changed, mapzoom_key.Key_Changed, firemode_key.Key_Changed, scoreboard_key.Key_Changed, prone_key.Key_Changed, fullmap_key.Key_Changed, menu_key.Key_Changed, reload_key.Key_Changed, crouch_key.Key_Changed, actionuse_key.Key_Changed, knife_key.Key_Changed, gasmask_key.Key_Changed, grenade_key.Key_Changed
        Try
            If Not _loading Then
                RaiseEvent Key_Changed(_key)
            End If
            Me.Invalidate()
        Catch ex As Exception

        End Try
    End Sub

    Private Sub keylabel_Capture_Start(sender As mse_control_keylabel) Handles jump_key.Capture_Start, steadyscope_key.Capture_Start, mapzoom_key.Capture_Start, firemode_key.Capture_Start, scoreboard_key.Capture_Start, prone_key.Capture_Start, fullmap_key.Capture_Start, menu_key.Capture_Start, reload_key.Capture_Start, crouch_key.Capture_Start, actionuse_key.Capture_Start, knife_key.Capture_Start, gasmask_key.Capture_Start, grenade_key.Capture_Start
        Try
            If Not _loading Then
                RaiseEvent Capture_Start(sender)
            End If
            Me.Invalidate()
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Clears the hover highlight whatever the cursor position, so the next MouseEnter replays the
    ''' hover sound.
    ''' </summary>
    Private Sub keylabel_Capture_End(sender As mse_control_keylabel) Handles jump_key.Capture_End, steadyscope_key.Capture_End, mapzoom_key.Capture_End, firemode_key.Capture_End, scoreboard_key.Capture_End, prone_key.Capture_End, fullmap_key.Capture_End, menu_key.Capture_End, reload_key.Capture_End, crouch_key.Capture_End, actionuse_key.Capture_End, knife_key.Capture_End, gasmask_key.Capture_End, grenade_key.Capture_End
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
    ''' Two-click confirmation. The first click changes the text to a prompt, and the second applies
    ''' the choice. Only controls directly in Me.Controls whose exact type is mse_small_colorpicker
    ''' are updated, because the type comparison skips subclasses. all_color itself matches and is
    ''' set to its own value. Since _loading is False here, any Value_Changed the pickers raise is
    ''' forwarded to the owner.
    ''' </summary>
    Private Sub lbl_clickAll_Click(sender As Object, e As EventArgs) Handles lbl_clickAll.Click
        Try
            If lbl_clickAll.Text.ToUpper = "CLICK TO ALL" Then
                lbl_clickAll.Text = "ARE YOU SURE?"
            ElseIf lbl_clickAll.Text.ToUpper = "ARE YOU SURE?" Then
                For Each o In Me.Controls
                    If GetType(DORMELIO.mse_small_colorpicker) Is o.GetType Then
                        If Not o Is sender Then
                            DirectCast(o, mse_small_colorpicker).numericValue = Me.all_color.numericValue
                            DirectCast(o, mse_small_colorpicker)._stateON = Me.all_color._stateON
                            DirectCast(o, mse_small_colorpicker).CheckStateON()
                        End If
                    End If
                Next
                lbl_clickAll.Text = "CLICK TO ALL"
            End If
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Leaving the label cancels a pending confirmation, so a later single click cannot apply the
    ''' change.
    ''' </summary>
    Private Sub lbl_clickAll_MouseLeave(sender As Object, e As EventArgs) Handles lbl_clickAll.MouseLeave
        Try
            lbl_clickAll.Text = "CLICK TO ALL"
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' The sound plays only on the change from not hovered to hovered, and only when the first user
    ''' setting enables interface sounds.
    ''' </summary>
    Private Sub mse_control_Keybinding_action_MouseEnter(sender As Object, e As EventArgs) Handles Me.MouseEnter
        Try
            If Not _hover Then
                _hover = True
                If DirectCast(Me.ParentForm, mse_Main_1024).clientUser.mseUserSettings(0).Sound_Interface Then AudioProvider.Sound.PlayResource("hover", False)
                Me.Invalidate()
            End If
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Moving onto a child control raises MouseLeave on this control. The client-rectangle test
    ''' keeps the highlight while the cursor is still inside, since PointToClient converts the
    ''' screen position to the same coordinates as DisplayRectangle.
    ''' </summary>
    Private Sub mse_control_Keybinding_action_MouseLeave(sender As Object, e As EventArgs) Handles Me.MouseLeave
        Try
            If Me.DisplayRectangle.Contains(Me.PointToClient(Cursor.Position)) Then
                Exit Sub
            End If
            _hover = False
            Me.Invalidate()

        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' all_color is not in the Handles list, so adjusting the master picker alone never notifies
    ''' the owner. Only the fourteen per-action pickers are forwarded, and only after loading.
    ''' </summary>
    Private Sub color_value_changed(sender As mse_small_colorpicker) Handles jump_color.Value_Changed, fullmap_color.Value_Changed, firemode_color.Value_Changed, menu_color.Value_Changed, prone_color.Value_Changed, steadyscope_color.Value_Changed, mapzoom_color.Value_Changed, reload_color.Value_Changed, scoreboard_color.Value_Changed, crouch_color.Value_Changed, actionuse_color.Value_Changed, knife_color.Value_Changed, gasmask_color.Value_Changed, grenade_color.Value_Changed
        Try
            If Me._loading Then Exit Sub
            RaiseEvent value_changed(sender)
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' DoubleBuffered is protected on Control, so reflection sets it on each child. The inner Try
    ''' lets one failing control be skipped without stopping the rest. Only direct children are
    ''' reached, not controls nested inside them.
    ''' </summary>
    Private Sub mse_control_Keybinding_action_BF4_Load(sender As Object, e As EventArgs) Handles Me.Load
        Try
            Dim dbPropertyInfo = GetType(Control).GetProperty("DoubleBuffered", BindingFlags.Instance Or BindingFlags.NonPublic)
            For Each co As Control In Me.Controls
                Try
                    dbPropertyInfo.SetValue(co, True, Nothing)
                Catch ex As Exception

                End Try
            Next
        Catch ex As Exception

        End Try
    End Sub

End Class
