Imports System.ComponentModel
Imports System.Reflection

Public Class mse_control_Keybinding_wasd_CSGO

#Region "declaraciones"
    ''' <summary>
    ''' Raised only when _loading is False, so values pushed in by LoadKeyBinding_wasd never reach
    ''' the host as user edits.
    ''' </summary>
    Public Event value_changed(sender As mse_small_colorpicker)
    Public Event Key_Changed(_key As Keys)
    Public Event Capture_Start(sender As mse_control_keylabel)
    Public Event Capture_End(sender As mse_control_keylabel)

    ''' <summary>
    ''' Filled by SetSkinImages. Until that runs they are Nothing, so OnPaint fails at its first
    ''' DrawImage and draws none of the skin.
    ''' </summary>
    Private _mse_control_Background As Image = Nothing
    Private _mse_control_ShadowBlack As Image = Nothing
    Private _mse_control_ShadowColor As Image = Nothing
    Public _mse_lightON As Boolean = False

    ''' <summary>
    ''' The four corner images are public and are never assigned here. The host must set them, or
    ''' OnPaint stops before drawing the corners.
    ''' </summary>
    Public _mse_TopRight_Corner As Image = Nothing
    Public _mse_TopLeft_Corner As Image = Nothing
    Public _mse_BottomRight_Corner As Image = Nothing
    Public _mse_BottomLeft_Corner As Image = Nothing

    ''' <summary>
    ''' Left and top corners sit 6 pixels in, while right and bottom corners sit 14 pixels in plus
    ''' the 20-pixel corner size. On a 400-pixel-wide background, the top-right corner is drawn at x
    ''' = 400 - 20 - 14 = 366.
    ''' </summary>
    Private _marginCorner_small As Integer = 6
    Private _marginCorner_large As Integer = 14
    Private _cornerWidth As Integer = 20
    Private _cornerHeight As Integer = 20

    Private Const CS_DROPSHADOW As Integer = &H20000
    ''' <summary>
    ''' Set by LoadKeyBinding_wasd while it writes stored values into the child controls, so the
    ''' change handlers below stay silent.
    ''' </summary>
    Private _loading As Boolean = False
    ''' <summary>
    ''' Chooses between the coloured and black shadow in OnPaint. It is set by MouseEnter and
    ''' cleared by MouseLeave or by the end of a key capture.
    ''' </summary>
    Private _hover As Boolean = False
#End Region

#Region "CreateParams"
    Protected Overrides ReadOnly Property CreateParams As CreateParams
        Get
            ' ORs an extended window style bit into the base parameters. It only takes effect when
            ' the window handle is created.
            Dim ccp As CreateParams = MyBase.CreateParams
            'no parpandeante
            ccp.ExStyle = ccp.ExStyle Or &H2000000
            Return ccp
        End Get
    End Property
#End Region

    Public Sub New()
        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        Me.SetStyle(ControlStyles.AllPaintingInWmPaint Or ControlStyles.OptimizedDoubleBuffer, True)
        Me.UpdateStyles()
        'init client values
        Init_mse_control()
    End Sub

    ''' <summary>
    ''' Replaces the designer's ControlDarkDark back colour so the parent shows through wherever the
    ''' skin images leave gaps.
    ''' </summary>
    Private Sub Init_mse_control()
        Try
            Me.BackColor = Color.Transparent
        Catch ex As Exception
        End Try
    End Sub

    Private Sub SetSkinImages()
        Try
            Dim provider As New Mse_LocalDB.mse_SkinProvider : Dim opacityFilter As New Mse_LocalDB.OpacityFilter
            ' The coloured shadow is passed through the filter at 0.2 opacity so the hover glow is
            ' faint. The black shadow is drawn unfiltered.
            opacityFilter.opacityvalue = 0.2

            _mse_control_Background = provider.GetBackGround(Mse_LocalDB.mse_BackGround.control_background)
            _mse_control_ShadowBlack = provider.GetSkinWasdShadowBlack
            _mse_control_ShadowColor = opacityFilter.ExecuteFilter(provider.GetSkinWasdShadowColor(DirectCast(Me.ParentForm, mse_Main_1024).clientUser.mseUserSettings(0).Skin_LightColor))

            opacityFilter.Dispose() : opacityFilter = Nothing : provider.Dispose() : provider = Nothing
            Invalidate()
        Catch ex As Exception
        End Try
    End Sub


    'paint control
    Protected Overrides Sub OnPaint(ByVal e As System.Windows.Forms.PaintEventArgs)
        Try
            Dim g As Graphics = e.Graphics
            g.SmoothingMode = Drawing2D.SmoothingMode.HighQuality
            g.CompositingQuality = Drawing2D.CompositingQuality.HighSpeed
            ' The drawing area comes from the background image's size, not the control's size, so
            ' the skin does not stretch when the control is resized.
            Dim rect As Rectangle = New Rectangle(0, 0, Me._mse_control_Background.Width, Me._mse_control_Background.Height)

            ' The shadow is drawn first and the background is drawn over it, so only the shadow's
            ' edges outside the background stay visible as the glow.
            If _hover Then
                g.DrawImage(Me._mse_control_ShadowColor, rect)
            Else
                g.DrawImage(Me._mse_control_ShadowBlack, rect)
            End If

            g.DrawImage(Me._mse_control_Background, rect)

            'pintar esquinas de borde
            g.DrawImage(Me._mse_TopLeft_Corner, rect.Left + _marginCorner_small, rect.Top + _marginCorner_small, _cornerWidth, _cornerHeight)
            g.DrawImage(Me._mse_TopRight_Corner, rect.Right - _cornerWidth - _marginCorner_large, rect.Top + _marginCorner_small, _cornerWidth, _cornerHeight)
            g.DrawImage(Me._mse_BottomLeft_Corner, rect.Left + _marginCorner_small, rect.Bottom - _cornerHeight - _marginCorner_large, _cornerWidth, _cornerHeight)
            g.DrawImage(Me._mse_BottomRight_Corner, rect.Right - _cornerWidth - _marginCorner_large, rect.Bottom - _cornerHeight - _marginCorner_large, _cornerWidth, _cornerHeight)

        Catch ex As Exception
        Finally
            ' Runs even when drawing fails, so the base class still paints and raises Paint.
            MyBase.OnPaint(e)
        End Try
    End Sub

#Region "InitClientValues"
    ''' <summary>
    ''' The host calls this once the control is parented. Skin images load first, then the stored
    ''' bindings, then a repaint.
    ''' </summary>
    Public Sub InitClientValues()
        Try
            SetSkinImages()
            LoadKeyBinding_wasd()
            Invalidate()
        Catch ex As Exception
        End Try
    End Sub

    Public Sub LoadKeyBinding_wasd()
        Try
            _loading = True
            ' Parent must be an mse_submain_KeyBinding_CSGO, whose keybinding object supplies
            ' every stored colour, on-state and key.
            Dim _keybinding As MseService.mseCSGOKeyBindingDto = DirectCast(Me.Parent, mse_submain_KeyBinding_CSGO)._mseCSGOKeyBinding

            ' For each row the numeric colour and the on-state are written before CheckStateON is
            ' called. The click-all handler uses the same order.
            foward_color.numericValue = _keybinding.Foward_Color : foward_color._stateON = _keybinding.Foward_Color_ON : foward_color.CheckStateON()
            foward_key.key = _keybinding.Foward_Key

            backward_color.numericValue = _keybinding.Backward_Color : backward_color._stateON = _keybinding.Backward_Color_ON : backward_color.CheckStateON()
            backward_key.key = _keybinding.Backward_Key

            left_color.numericValue = _keybinding.StrafeLeft_Color : left_color._stateON = _keybinding.StrafeLeft_Color_ON : left_color.CheckStateON()
            left_key.key = _keybinding.StrafeLeft_Key

            right_color.numericValue = _keybinding.StrafeRight_Color : right_color._stateON = _keybinding.StrafeRight_Color_ON : right_color.CheckStateON()
            right_key.key = _keybinding.StrafeRight_Key

            _loading = False
        Catch ex As Exception
        Finally
            _loading = False
        End Try
    End Sub
#End Region

#Region "Events"
    ''' <summary>
    ''' All four key labels share this handler, and the sender tells the host which row started
    ''' capturing.
    ''' </summary>
    Private Sub keylabel_Capture_Start(sender As mse_control_keylabel) Handles left_key.Capture_Start, right_key.Capture_Start, backward_key.Capture_Start, foward_key.Capture_Start
        Try
            If Not _loading Then
                RaiseEvent Capture_Start(sender)
            End If
            Invalidate()
        Catch ex As Exception
        End Try
    End Sub

    Private Sub keylabel_Capture_End(sender As mse_control_keylabel) Handles left_key.Capture_End, right_key.Capture_End, backward_key.Capture_End, foward_key.Capture_End
        Try
            If Not _loading Then
                RaiseEvent Capture_End(sender)
            End If
            ' Ending a capture drops the hover glow even when the cursor is still over the
            ' control.
            _hover = False
            Invalidate()
        Catch ex As Exception
        End Try
    End Sub

    'calls
    Private Sub control_Key_Changed(_key As Keys) Handles left_key.Key_Changed, right_key.Key_Changed, backward_key.Key_Changed, foward_key.Key_Changed
        Try
            If Not _loading Then
                RaiseEvent Key_Changed(_key)
            End If
            Invalidate()
        Catch ex As Exception
        End Try
    End Sub

    Private Sub lbl_clickAll_Click(sender As Object, e As EventArgs) Handles lbl_clickAll.Click
        Try
            ' A two-click confirmation. The first click turns the label into a prompt, and the
            ' second applies all_color. Comparing with ToUpper ignores letter case.
            If lbl_clickAll.Text.ToUpper = "CLICK TO ALL" Then
                lbl_clickAll.Text = "ARE YOU SURE?"
            ElseIf lbl_clickAll.Text.ToUpper = "ARE YOU SURE?" Then
                For Each control As Object In Me.Controls
                    ' Only exact mse_small_colorpicker instances among the direct children match,
                    ' and all_color is one of them. Sender is the label, so every picker,
                    ' including all_color itself, is overwritten. For example, with all_color at
                    ' 90 and on, all five end at 90 and on.
                    If control.GetType Is GetType(mse_small_colorpicker) Then
                        If control IsNot sender Then
                            DirectCast(control, mse_small_colorpicker).numericValue = Me.all_color.numericValue
                            DirectCast(control, mse_small_colorpicker)._stateON = Me.all_color._stateON
                            DirectCast(control, mse_small_colorpicker).CheckStateON()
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
            ' Leaving the label cancels a pending confirmation, so a later single click cannot
            ' apply the colour by accident.
            lbl_clickAll.Text = "CLICK TO ALL"
        Catch ex As Exception
        End Try
    End Sub

    'mouse hover efect
    Private Sub mse_control_Keybinding_wasd_MouseEnter(sender As Object, e As EventArgs) Handles Me.MouseEnter
        Try
            ' Because of this guard, the hover sound plays only once per entry rather than on
            ' every MouseEnter.
            If Not _hover Then
                _hover = True
                If (DirectCast(Me.ParentForm, mse_Main_1024).clientUser.mseUserSettings(0).Sound_Interface) Then Mse_LocalDB.AudioProvider.Sound.PlayResource("hover", False)
                Invalidate()
            End If
        Catch ex As Exception
        End Try
    End Sub

    Private Sub mse_control_Keybinding_wasd_MouseLeave(sender As Object, e As EventArgs) Handles Me.MouseLeave
        Try
            ' WinForms raises MouseLeave on the parent when the cursor moves onto a child control.
            ' This bounds check keeps the glow on until the cursor really leaves.
            If Not Me.DisplayRectangle.Contains(Me.PointToClient(Cursor.Position)) Then
                _hover = False
                Invalidate()
            End If
        Catch ex As Exception
        End Try
    End Sub

    '===valor cambiado ===============================================================================================================================================
    Private Sub color_value_changed(sender As mse_small_colorpicker) Handles left_color.Value_Changed, right_color.Value_Changed, backward_color.Value_Changed, foward_color.Value_Changed
        Try
            If Not _loading Then
                RaiseEvent value_changed(sender)
            End If
        Catch ex As Exception
        End Try
    End Sub

    Private Sub mse_control_Keybinding_wasd_CSGO_Load(sender As Object, e As EventArgs) Handles Me.Load
        Try
            'double buffered evitar parpadeo
            Dim aProp As PropertyInfo = GetType(Control).GetProperty("DoubleBuffered", BindingFlags.NonPublic Or BindingFlags.Instance)
            For Each control As Control In Me.Controls
                ' The inner Try lets one child's failure skip only that child, so the loop
                ' continues with the rest.
                Try
                    aProp.SetValue(control, True, Nothing)
                Catch ex As Exception
                End Try
            Next
        Catch ex As Exception
        End Try
    End Sub

#End Region

End Class
