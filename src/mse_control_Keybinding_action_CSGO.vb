Imports System.Drawing.Drawing2D
Imports System.ComponentModel
Imports System.Runtime.InteropServices


''' <summary>
''' Panel of eight action rows, each pairing a color picker with a key label. The color, key and
''' capture events of those rows are forwarded as this control's own events, but only once loading
''' has finished.
''' </summary>
Public Class mse_control_Keybinding_action_CSGO

    #Region "Eventos"
    Public Event value_changed(ByVal sender As DORMELIO.mse_small_colorpicker)
    ''' <summary>
    ''' Carries only the new key, so subscribers cannot tell which of the eight actions changed.
    ''' </summary>
    Public Event Key_Changed(ByVal _key As Keys)
    Public Event Capture_Start(ByVal sender As mse_control_keylabel)
    Public Event Capture_End(ByVal sender As mse_control_keylabel)
#End Region

#Region "API Win32"
    ''' <summary>
    ''' Stays Nothing until SetSkinImages runs. Until then, OnPaint throws on the first draw, the
    ''' exception is swallowed, and only the base painting happens.
    ''' </summary>
    Private _mse_control_Background As Image = Nothing
    Private _mse_control_ShadowBlack As Image = Nothing
    Private _mse_control_ShadowColor As Image = Nothing
    Public _mse_lightON As Boolean = False

    ''' <summary>
    ''' Nothing in this class assigns the four corners. OnPaint draws them last, so a Nothing corner
    ''' stops the corners after it from being drawn.
    ''' </summary>
    Public _mse_TopRight_Corner As Image = Nothing
    Public _mse_TopLeft_Corner As Image = Nothing
    Public _mse_BottomRight_Corner As Image = Nothing
    Public _mse_BottomLeft_Corner As Image = Nothing

    ''' <summary>
    ''' Corner offsets are measured from the background image bounds. With a 400x500 background, the
    ''' top-right corner lands at x = 400-20-14 = 366, y = 6, and the bottom-left corner at y =
    ''' 500-20-14 = 466.
    ''' </summary>
    Private _marginCorner_small As Integer = 6
    Private _marginCorner_large As Integer = 14
    Private _cornerWidth As Integer = 20
    Private _cornerHeight As Integer = 20

    Private Const CS_DROPSHADOW As Integer = &H20000
    ''' <summary>
    ''' Starts True, so child events are not forwarded before the first load. It is reset only when
    ''' LoadKeyBinding_Action completes, so a failed load leaves every forwarded event suppressed.
    ''' </summary>
    Public _loading As Boolean = True
    Protected Overrides ReadOnly Property CreateParams() As CreateParams
        Get
            Dim p As CreateParams = MyBase.CreateParams
            ' ORs an extra extended window style bit into the base parameters, so it applies each
            ' time the window handle is created.
            p.ExStyle = p.ExStyle Or &H2000000
            Return p
        End Get
    End Property
#End Region

#Region "Init"

    ''' <summary>
    ''' Selects which shadow OnPaint draws: the colored one while True, the black one otherwise.
    ''' </summary>
    Private _hover As Boolean = False

    Public Sub New()

        ' Llamada necesaria para el diseñador.
        InitializeComponent()

        ' Agregue cualquier inicialización después de la llamada a InitializeComponent().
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
            ' If ParentForm is not mse_Main_1024, the cast below throws. The background and black
            ' shadow are already set by then, but the colored shadow stays Nothing and the
            ' providers are not disposed.
            Dim _skin As New Mse_LocalDB.mse_SkinProvider
            Dim _opacity As New Mse_LocalDB.OpacityFilter
            ' The 0.2 opacity is applied only to the colored hover shadow.
            _opacity.opacityvalue = 0.2

            _mse_control_Background = _skin.GetBackGround(Mse_LocalDB.mse_BackGround.Keybinding_base)
            _mse_control_ShadowBlack = _skin.GetSkinActionShadowBlack
            _mse_control_ShadowColor = _opacity.ExecuteFilter(_skin.GetSkinActionShadowColor(DirectCast(Me.ParentForm, mse_Main_1024).clientUser.mseUserSettings(0).Skin_LightColor))
            _opacity.Dispose()
            _opacity = Nothing
            _skin.Dispose()
            _skin = Nothing
            Me.Invalidate()

        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Draws in layers: the shadow first, the background over it, then the four corners. The
    ''' rectangle comes from the background image size, not the control size. Finally always calls
    ''' the base so the Paint event still fires.
    ''' </summary>
    Protected Overrides Sub OnPaint(ByVal e As PaintEventArgs)
        Try
            Dim g As Graphics = e.Graphics
            g.SmoothingMode = SmoothingMode.HighQuality
            g.CompositingQuality = CompositingQuality.HighSpeed
            Dim rect As New Rectangle(0, 0, _mse_control_Background.Width, _mse_control_Background.Height)
            If _hover = True Then
                g.DrawImage(_mse_control_ShadowColor, rect)
            Else
                g.DrawImage(_mse_control_ShadowBlack, rect)
            End If
            g.DrawImage(_mse_control_Background, rect)


            g.DrawImage(_mse_TopLeft_Corner, New Rectangle(rect.Left + _marginCorner_small, rect.Top + _marginCorner_small, _cornerWidth, _cornerHeight))
            g.DrawImage(_mse_TopRight_Corner, New Rectangle(rect.Right - _cornerWidth - _marginCorner_large, rect.Top + _marginCorner_small, _cornerWidth, _cornerHeight))
            g.DrawImage(_mse_BottomLeft_Corner, New Rectangle(rect.Left + _marginCorner_small, rect.Bottom - _cornerHeight - _marginCorner_large, _cornerWidth, _cornerHeight))
            g.DrawImage(_mse_BottomRight_Corner, New Rectangle(rect.Right - _cornerWidth - _marginCorner_large, rect.Bottom - _cornerHeight - _marginCorner_large, _cornerWidth, _cornerHeight))
        Catch ex As Exception
        Finally
            MyBase.OnPaint(e)
        End Try

    End Sub

    ''' <summary>
    ''' Skins must load before the bindings, and both casts need this control to already sit inside
    ''' its parent and form.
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
            ' Requires Parent to be mse_submain_KeyBinding_CSGO. Every row is read from its
            ' _mseCSGOKeyBinding object.
            With DirectCast(Me.Parent, mse_submain_KeyBinding_CSGO)._mseCSGOKeyBinding
                crouch_color.numericValue = .Crouch_Color
                ' The on/off state is set before CheckStateON so the picker updates from the new
                ' value and state together. The stored key is then cast from its number to Keys.
                crouch_color._stateON = .Crouch_Color_ON
                crouch_color.CheckStateON()
                crouch_key.key = CType(.Crouch_Key, Keys)
                reload_color.numericValue = .Reload_Color
                reload_color._stateON = .Reload_Color_ON
                reload_color.CheckStateON()
                reload_key.key = CType(.Reload_Key, Keys)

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

                switch_color.numericValue = .Switch_Color
                switch_color._stateON = .Switch_Color_ON
                switch_color.CheckStateON()
                switch_key.key = CType(.Switch_Key, Keys)


                walk_color.numericValue = .Walk_Color
                walk_color._stateON = .Walk_Color_ON
                walk_color.CheckStateON()
                walk_key.key = CType(.Walk_Key, Keys)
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

#End Region

#Region "Controles EVENTOS"

    ''' <summary>
    ''' One handler serves all eight key labels. It repaints even while loading but raises nothing
    ''' then.
    ''' </summary>
    Private Sub control_Key_Changed(ByVal _key As System.Windows.Forms.Keys) Handles jump_key.Key_Changed, walk_key.Key_Changed, scoreboard_key.Key_Changed, menu_key.Key_Changed, reload_key.Key_Changed, crouch_key.Key_Changed, actionuse_key.Key_Changed, switch_key.Key_Changed
        Try
            If Not _loading Then RaiseEvent Key_Changed(_key)
            Me.Invalidate()
        Catch ex As Exception
        End Try
    End Sub

    Private Sub keylabel_Capture_Start(ByVal sender As mse_control_keylabel) Handles jump_key.Capture_Start, walk_key.Capture_Start, scoreboard_key.Capture_Start, menu_key.Capture_Start, reload_key.Capture_Start, crouch_key.Capture_Start, actionuse_key.Capture_Start, switch_key.Capture_Start
        Try
            If Not _loading Then RaiseEvent Capture_Start(sender)
            Me.Invalidate()
        Catch ex As Exception
        End Try
    End Sub
    Private Sub keylabel_Capture_End(ByVal sender As mse_control_keylabel) Handles jump_key.Capture_End, walk_key.Capture_End, scoreboard_key.Capture_End, menu_key.Capture_End, reload_key.Capture_End, crouch_key.Capture_End, actionuse_key.Capture_End, switch_key.Capture_End
        Try

            If Not _loading Then RaiseEvent Capture_End(sender)
            ' Ending a capture drops the hover shadow to black, even if the cursor is still over
            ' the control.
            _hover = False
            Me.Invalidate()
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Two-click confirmation in which the label text itself is the state. The first click asks for
    ''' confirmation; a second click while it still reads "ARE YOU SURE?" copies all_color to every
    ''' picker.
    ''' </summary>
    Private Sub lbl_clickAll_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lbl_clickAll.Click
        Try
            If lbl_clickAll.Text.ToUpper = "CLICK TO ALL" Then
                lbl_clickAll.Text = "ARE YOU SURE?"
            ElseIf lbl_clickAll.Text.ToUpper = "ARE YOU SURE?" Then
                ' Only direct children whose exact type is mse_small_colorpicker are changed.
                ' all_color is one of them and receives its own values.
                For Each _child As Object In Me.Controls
                    If GetType(mse_small_colorpicker) Is _child.GetType() Then
                        If _child IsNot sender Then
                            ' Value, then state, then CheckStateON, the same order
                            ' LoadKeyBinding_Action uses.
                            DirectCast(_child, mse_small_colorpicker).numericValue = all_color.numericValue
                            DirectCast(_child, mse_small_colorpicker)._stateON = all_color._stateON
                            DirectCast(_child, mse_small_colorpicker).CheckStateON()

                        End If
                    End If
                Next
                lbl_clickAll.Text = "CLICK TO ALL"
            End If
        Catch ex As Exception
        End Try
    End Sub

    Private Sub lbl_clickAll_MouseLeave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lbl_clickAll.MouseLeave
        Try
            ' Moving off the label cancels a pending confirmation, so the copy needs two clicks
            ' without leaving it.
            lbl_clickAll.Text = "CLICK TO ALL"
        Catch ex As Exception
        End Try
    End Sub

    Private Sub mse_control_Keybinding_action_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.MouseEnter
        Try
            ' The guard keeps a repeated MouseEnter from replaying the sound or repainting.
            If _hover = False Then
                _hover = True

                ' Needs ParentForm to be mse_Main_1024. If it is not, the exception is swallowed
                ' after _hover is already True, so there is no sound and no repaint.
                If DirectCast(Me.ParentForm, mse_Main_1024).clientUser.mseUserSettings(0).Sound_Interface Then
                    Mse_LocalDB.AudioProvider.Sound.PlayResource("hover", False)
                End If

                Me.Invalidate()
            End If
        Catch ex As Exception
        End Try
    End Sub

    Private Sub mse_control_Keybinding_action_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.MouseLeave
        Try
            ' MouseLeave also fires when the cursor moves onto a child control. For example, a
            ' cursor at (250,130) over reload_key is still inside (0,0,400,500), so the hover
            ' shadow stays on.
            If Me.DisplayRectangle.Contains(Me.PointToClient(Cursor.Position)) Then
            Else
                _hover = False
                Me.Invalidate()
            End If
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' all_color is not in this list, so changing it raises nothing; it only matters through CLICK
    ''' TO ALL.
    ''' </summary>
    Private Sub color_value_changed(ByVal sender As mse_small_colorpicker) Handles jump_color.Value_Changed, menu_color.Value_Changed, walk_color.Value_Changed, reload_color.Value_Changed, scoreboard_color.Value_Changed, crouch_color.Value_Changed, actionuse_color.Value_Changed, switch_color.Value_Changed

        Try
            If Not _loading Then RaiseEvent value_changed(sender)

        Catch ex As Exception
        End Try
    End Sub

#End Region

    Private Sub mse_control_Keybinding_action_CSGO_Load(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Load
        Try
            ' DoubleBuffered is protected on Control, so it is set on each direct child through
            ' reflection. The per-child Try lets the rest continue if one fails.
            Dim pi As Reflection.PropertyInfo = GetType(Control).GetProperty("DoubleBuffered", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic)
            For Each _control As Control In Me.Controls
                Try
                    pi.SetValue(_control, True, Nothing)
                Catch ex As Exception

                End Try
            Next

        Catch ex As Exception
        End Try

    End Sub
End Class
