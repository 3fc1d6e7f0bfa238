Imports System.ComponentModel
''' <summary>
''' Panel of fourteen action rows, each pairing an mse_small_colorpicker with an
''' mse_control_keylabel. Child events pass through shared handlers into the four events declared at
''' the end. The panel expects to sit inside an mse_submain_KeyBinding_BF1 on an mse_Main_1024 form.
''' InitClientValues must be called before the skin and saved values appear.
''' </summary>
Public Class mse_control_Keybinding_action_BF1

    ''' <summary>
    ''' Skin images filled by SetSkinImages. Until then they are Nothing, the first access in
    ''' OnPaint throws, and the panel paints nothing of its own.
    ''' </summary>
    Private _mse_control_Background As Image = Nothing
    Private _mse_control_ShadowBlack As Image = Nothing
    Private _mse_control_ShadowColor As Image = Nothing
    Public _mse_lightON As Boolean = False
    ''' <summary>
    ''' Corner images drawn by OnPaint. Nothing in this class assigns them, so code holding the
    ''' panel must set all four for the frame to appear.
    ''' </summary>
    Public _mse_TopRight_Corner As Image = Nothing
    Public _mse_TopLeft_Corner As Image = Nothing
    Public _mse_BottomRight_Corner As Image = Nothing
    Public _mse_BottomLeft_Corner As Image = Nothing
    ''' <summary>
    ''' Corner insets are small from the left and top edges and large from the right and bottom
    ''' edges; each corner is drawn 20 by 20.
    ''' </summary>
    Private _marginCorner_small As Integer = 6
    Private _marginCorner_large As Integer = 14
    Private _cornerWidth As Integer = 20
    Private _cornerHeight As Integer = 20

    Private Const CS_DROPSHADOW = &H20000
    ''' <summary>
    ''' Starts True, so no child change reaches the host until LoadKeyBinding_Action has finished
    ''' once. It is set True again for every reload.
    ''' </summary>
    Public _loading As Boolean = True
    ''' <summary>
    ''' True while the pointer is over the panel; OnPaint uses it to choose the coloured shadow over
    ''' the black one.
    ''' </summary>
    Private _hover As Boolean = False

    Public Sub New()

        ' Llamada necesaria para el diseñador.
        InitializeComponent()
        ' Añada cualquier inicialización después de la llamada a InitializeComponent().

        Me.SetStyle(ControlStyles.AllPaintingInWmPaint Or ControlStyles.OptimizedDoubleBuffer, True)
        ' UpdateStyles applies the style change to the existing window handle.
        Me.UpdateStyles()
        Init_mse_control()
    End Sub
    Protected Overrides ReadOnly Property CreateParams() As CreateParams
        Get
            Dim cp As CreateParams = MyBase.CreateParams
            ' Adds an extended style bit to the base parameters whenever the handle is created;
            ' the other bits stay as the base class set them.
            cp.ExStyle = cp.ExStyle Or &H2000000
            Return cp
        End Get
    End Property
    Private Sub Init_mse_control()

        Try
            ' A transparent back colour lets the parent show through around the painted skin
            ' image.
            Me.BackColor = Color.Transparent

        Catch ex As Exception

        End Try

    End Sub
    Private Sub SetSkinImages()
        Try
            Dim sp As New Mse_LocalDB.mse_SkinProvider
            Dim filter As New Mse_LocalDB.OpacityFilter With {.opacityvalue = 0.2}

            _mse_control_Background = sp.GetBackGround(Mse_LocalDB.mse_BackGround.b8)
            _mse_control_ShadowBlack = sp.GetSkinActionShadowBlack
            ' The coloured shadow is built from the first user setting's Skin_LightColor and
            ' passed through the opacity filter at 0.2. The cast requires the hosting form to be
            ' an mse_Main_1024; otherwise the catch leaves all images unchanged.
            _mse_control_ShadowColor = filter.ExecuteFilter(sp.GetSkinActionShadowColor(CType(Me.ParentForm, mse_Main_1024).clientUser.mseUserSettings(0).Skin_LightColor))
            ' The filter and the provider are disposed once the images have been taken from them.
            filter.Dispose()
            filter = Nothing
            sp.Dispose()
            sp = Nothing
            Me.Invalidate()
        Catch ex As Exception

        End Try
    End Sub
    Protected Overrides Sub OnPaint(ByVal e As System.Windows.Forms.PaintEventArgs)
        Try
            Dim g As Graphics = e.Graphics
            g.SmoothingMode = Drawing2D.SmoothingMode.HighQuality
            g.CompositingQuality = Drawing2D.CompositingQuality.HighSpeed
            ' The drawing rectangle takes its size from the background image, not from the
            ' control, so every layer and corner follows the image size.
            Dim r As Rectangle = New Rectangle(0, 0, _mse_control_Background.Width, _mse_control_Background.Height)

            ' The shadow is drawn first and the background over it, so the background covers the
            ' shadow wherever the background is opaque.
            If _hover Then
                g.DrawImage(_mse_control_ShadowColor, r)
            Else
                g.DrawImage(_mse_control_ShadowBlack, r)
            End If

            g.DrawImage(_mse_control_Background, r)

            ' Worked example for a 400 by 500 background: top-left at (6,6), top-right at x = 400
            ' - 20 - 14 = 366, bottom row at y = 500 - 20 - 14 = 466.
            g.DrawImage(_mse_TopLeft_Corner, r.Left + _marginCorner_small, r.Top + _marginCorner_small, _cornerWidth, _cornerHeight)
            g.DrawImage(_mse_TopRight_Corner, r.Right - _cornerWidth - _marginCorner_large, r.Top + _marginCorner_small, _cornerWidth, _cornerHeight)
            g.DrawImage(_mse_BottomLeft_Corner, r.Left + _marginCorner_small, r.Bottom - _cornerHeight - _marginCorner_large, _cornerWidth, _cornerHeight)
            g.DrawImage(_mse_BottomRight_Corner, r.Right - _cornerWidth - _marginCorner_large, r.Bottom - _cornerHeight - _marginCorner_large, _cornerWidth, _cornerHeight)

        Catch ex As Exception
        Finally
            ' Runs even when a layer failed, so child controls and Paint handlers are still
            ' served.
            MyBase.OnPaint(e)
        End Try


    End Sub
    ''' <summary>
    ''' Entry point for the host: skin first, then saved bindings, then one repaint. Any failure is
    ''' swallowed and leaves whatever was loaded so far.
    ''' </summary>
    Public Sub InitClientValues()
        Try

            SetSkinImages()


            LoadKeyBinding_Action()

            Me.Invalidate()

        Catch ex As Exception

        End Try
    End Sub
    Private Sub LoadKeyBinding_Action()
        Try
            _loading = True
            ' The binding record comes from the direct parent, which must be an
            ' mse_submain_KeyBinding_BF1. If the cast fails, the load ends in the catch.
            Dim mseKeyBinding As MseService.mseBF1KeyBindingDto = CType(Me.Parent, mse_submain_KeyBinding_BF1)._mseBF1KeyBinding

            ' Grenade and knife read the fields suffixed with 2, unlike the other rows. Each row
            ' sets the value, then _stateON, then calls CheckStateON, the same order
            ' lbl_clickAll_Click uses.
            grenade_color.numericValue = mseKeyBinding.Grenade_Color2
            grenade_color._stateON = mseKeyBinding.Grenade2_Color_ON
            grenade_color.CheckStateON()
            ' The stored key is an integer cast straight to Keys.
            grenade_key.key = CType(mseKeyBinding.Grenade_Key2, Keys)

            knife_color.numericValue = mseKeyBinding.Knife_Color2
            knife_color._stateON = mseKeyBinding.Knife2_Color_ON
            knife_color.CheckStateON()
            knife_key.key = CType(mseKeyBinding.Knife_Key2, Keys)

            crouch_color.numericValue = mseKeyBinding.Crouch_Color
            crouch_color._stateON = mseKeyBinding.Crouch_Color_ON
            crouch_color.CheckStateON()
            crouch_key.key = CType(mseKeyBinding.Crouch_Key, Keys)

            prone_color.numericValue = mseKeyBinding.Prone_Color
            prone_color._stateON = mseKeyBinding.Prone_Color_ON
            prone_color.CheckStateON()
            prone_key.key = CType(mseKeyBinding.Prone_Key, Keys)

            reload_color.numericValue = mseKeyBinding.Reload_Color
            reload_color._stateON = mseKeyBinding.Reload_Color_ON
            reload_color.CheckStateON()
            reload_key.key = CType(mseKeyBinding.Reload_Key, Keys)

            firemode_color.numericValue = mseKeyBinding.FireMode_Color
            firemode_color._stateON = mseKeyBinding.FireMode_Color_ON
            firemode_color.CheckStateON()
            firemode_key.key = CType(mseKeyBinding.FireMode_Key, Keys)

            gasmask_color.numericValue = mseKeyBinding.GasMask_Color
            gasmask_color._stateON = mseKeyBinding.GasMask_Color_ON
            gasmask_color.CheckStateON()
            gasmask_key.key = CType(mseKeyBinding.GasMask_Key, Keys)

            actionuse_color.numericValue = mseKeyBinding.EAction_Color
            actionuse_color._stateON = mseKeyBinding.EAction_Color_ON
            actionuse_color.CheckStateON()
            actionuse_key.key = CType(mseKeyBinding.EAction_Key, Keys)

            scoreboard_color.numericValue = mseKeyBinding.ScoreBoard_Color
            scoreboard_color._stateON = mseKeyBinding.Scoreboard_Color_ON
            scoreboard_color.CheckStateON()
            scoreboard_key.key = CType(mseKeyBinding.ScoreBoard_Key, Keys)

            menu_color.numericValue = mseKeyBinding.Menu_Color
            menu_color._stateON = mseKeyBinding.Menu_Color_ON
            menu_color.CheckStateON()
            menu_key.key = CType(mseKeyBinding.Menu_Key, Keys)

            mapzoom_color.numericValue = mseKeyBinding.MapZoom_Color
            mapzoom_color._stateON = mseKeyBinding.MapZoom_Color_ON
            mapzoom_color.CheckStateON()
            mapzoom_key.key = CType(mseKeyBinding.MapZoom_Key, Keys)

            fullmap_color.numericValue = mseKeyBinding.FullMap_Color
            fullmap_color._stateON = mseKeyBinding.FullMap_Color_ON
            fullmap_color.CheckStateON()
            fullmap_key.key = CType(mseKeyBinding.FullMap_Key, Keys)

            steadyscope_color.numericValue = mseKeyBinding.SteadyScope_Color
            steadyscope_color._stateON = mseKeyBinding.SteadyScope_Color_ON
            steadyscope_color.CheckStateON()
            steadyscope_key.key = CType(mseKeyBinding.SteadyScope_Key, Keys)


            jump_color.numericValue = mseKeyBinding.Jump_Color
            jump_color._stateON = mseKeyBinding.Jump_Color_ON
            jump_color.CheckStateON()
            jump_key.key = CType(mseKeyBinding.Jump_Key, Keys)

            ' Cleared only after all fourteen rows are set, so change events raised during the
            ' load stay inside the panel.
            _loading = False
        Catch ex As Exception

        Finally
            _loading = False
        End Try
    End Sub

    ''' <summary>
    ''' One handler for all fourteen key labels. The host receives only the new key, not which row
    ''' changed.
    ''' </summary>
    Private Sub control_Key_Changed(ByVal _key As System.Windows.Forms.Keys) Handles _
        grenade_key.Key_Changed, _
        knife_key.Key_Changed, _
        crouch_key.Key_Changed, _
        prone_key.Key_Changed, _
        reload_key.Key_Changed, _
        firemode_key.Key_Changed, _
        gasmask_key.Key_Changed, _
        actionuse_key.Key_Changed, _
        scoreboard_key.Key_Changed, _
        menu_key.Key_Changed, _
        mapzoom_key.Key_Changed, _
        fullmap_key.Key_Changed, _
        steadyscope_key.Key_Changed, _
        jump_key.Key_Changed


        Try
            If Not _loading Then
                RaiseEvent Key_Changed(_key)
            End If
            ' Repaints even during loading, because only the forwarding depends on _loading.
            Me.Invalidate()
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Passes the label that began capturing on to the host, so the host can tell which action is
    ''' being rebound.
    ''' </summary>
    Private Sub keylabel_Capture_Start(ByVal sender As mse_control_keylabel) Handles grenade_key.Capture_Start, _
        knife_key.Capture_Start, _
        crouch_key.Capture_Start, _
        prone_key.Capture_Start, _
        reload_key.Capture_Start, _
        firemode_key.Capture_Start, _
        gasmask_key.Capture_Start, _
        actionuse_key.Capture_Start, _
        scoreboard_key.Capture_Start, _
        menu_key.Capture_Start, _
        mapzoom_key.Capture_Start, _
        fullmap_key.Capture_Start, _
        steadyscope_key.Capture_Start, _
        jump_key.Capture_Start

        Try

            If Not _loading Then
                RaiseEvent Capture_Start(sender)
            End If
            Me.Invalidate()

        Catch ex As Exception
        End Try
    End Sub
    Private Sub keylabel_Capture_End(ByVal sender As mse_control_keylabel) Handles grenade_key.Capture_End, _
        knife_key.Capture_End, _
        crouch_key.Capture_End, _
        prone_key.Capture_End, _
        reload_key.Capture_End, _
        firemode_key.Capture_End, _
        gasmask_key.Capture_End, _
        actionuse_key.Capture_End, _
        scoreboard_key.Capture_End, _
        menu_key.Capture_End, _
        mapzoom_key.Capture_End, _
        fullmap_key.Capture_End, _
        steadyscope_key.Capture_End, _
        jump_key.Capture_End

        Try
            If Not _loading Then
                RaiseEvent Capture_End(sender)
            End If
            ' Ending a capture clears hover, so the next paint uses the black shadow until the
            ' pointer enters the panel again.
            _hover = False
            Me.Invalidate()
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Two-click confirmation driven by the label text. The first click changes the text to the
    ''' question; the second copies all_color to every picker and restores the text. Renaming either
    ''' text breaks the cycle.
    ''' </summary>
    Private Sub lbl_clickAll_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lbl_clickAll.Click
        Try
            If lbl_clickAll.Text.ToUpper = "CLICK TO ALL" Then
                lbl_clickAll.Text = "ARE YOU SURE?"

            ElseIf lbl_clickAll.Text.ToUpper = "ARE YOU SURE?" Then

                For Each c In Me.Controls
                    ' Exact type match, so only mse_small_colorpicker itself is copied. all_color
                    ' also passes this test and is set to its own values.
                    If c.GetType Is GetType(mse_small_colorpicker) Then
                        If c IsNot sender Then
                            With CType(c, mse_small_colorpicker)
                                ' If setting these raises Value_Changed, each updated row is
                                ' forwarded through color_value_changed, because _loading is False
                                ' here.
                                .numericValue = all_color.numericValue
                                ._stateON = all_color._stateON
                                .CheckStateON()
                            End With
                        End If
                    End If
                Next

                lbl_clickAll.Text = "CLICK TO ALL"
            End If
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Leaving the label cancels a pending confirmation, so the copy needs two clicks without the
    ''' pointer leaving the label.
    ''' </summary>
    Private Sub lbl_clickAll_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles lbl_clickAll.MouseLeave
        Try
            lbl_clickAll.Text = "CLICK TO ALL"
        Catch ex As Exception

        End Try
    End Sub


    Private Sub mse_control_Keybinding_action_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.MouseEnter

        Try
            ' Guard so the hover sound plays once per entry into the panel.
            If _hover Then Exit Sub

            _hover = True
            ' The sound plays only when the first user setting's Sound_Interface is on; the form
            ' cast is the same as in SetSkinImages.
            If CType(Me.ParentForm, mse_Main_1024).clientUser.mseUserSettings(0).Sound_Interface Then
                Mse_LocalDB.AudioProvider.Sound.PlayResource("hover", False)
            End If

            Me.Invalidate()

        Catch ex As Exception
        End Try
    End Sub

    Private Sub mse_control_Keybinding_action_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.MouseLeave

        Try

            ' MouseLeave also fires when the pointer moves onto a child control. If the pointer is
            ' still inside the panel, for example at (250, 460) over jump_key in a 400 by 500
            ' panel, hover is kept.
            If Me.DisplayRectangle.Contains(Me.PointToClient(Cursor.Position)) Then
                Exit Sub
            End If

            _hover = False
            Me.Invalidate()

        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' Forwards the picker that changed. all_color is not in this list, so moving it alone notifies
    ''' no one until the copy.
    ''' </summary>
    Private Sub color_value_changed(ByVal sender As mse_small_colorpicker) Handles jump_color.Value_Changed, _
        fullmap_color.Value_Changed, _
        firemode_color.Value_Changed, _
        menu_color.Value_Changed, _
        prone_color.Value_Changed, _
        steadyscope_color.Value_Changed, _
        mapzoom_color.Value_Changed, _
        reload_color.Value_Changed, _
        scoreboard_color.Value_Changed, _
        crouch_color.Value_Changed, _
        actionuse_color.Value_Changed, _
        knife_color.Value_Changed, _
        gasmask_color.Value_Changed, _
        grenade_color.Value_Changed

        Try
            If Not _loading Then
                RaiseEvent value_changed(sender)
            End If
        Catch ex As Exception

        End Try
    End Sub

    'evento necesario para evitar el parpadeo de los controles hijos
    Private Sub mse_control_Keybinding_action_BF1_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try

            ' DoubleBuffered is protected on Control, so it is reached through reflection with the
            ' NonPublic flag.
            Dim doubleBufferPropertyInfo As Reflection.PropertyInfo = GetType(Control).GetProperty("DoubleBuffered", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic)

            ' Only direct children are covered. A failure on one child is caught so the rest still
            ' get the setting.
            For Each c As Control In Me.Controls
                Try
                    doubleBufferPropertyInfo.SetValue(c, True, Nothing)
                Catch ex As Exception

                End Try
            Next

        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Raised for the host only after loading, carrying the picker that changed.
    ''' </summary>
    Public Event value_changed(ByVal sender As mse_small_colorpicker)
    Public Event Key_Changed(ByVal _key As Keys)
    ''' <summary>
    ''' Capture_Start and Capture_End carry the key label involved.
    ''' </summary>
    Public Event Capture_Start(ByVal sender As mse_control_keylabel)
    Public Event Capture_End(ByVal sender As mse_control_keylabel)
End Class
