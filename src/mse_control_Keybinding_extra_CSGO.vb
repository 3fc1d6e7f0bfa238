Imports Mse_LocalDB

Public Class mse_control_Keybinding_extra_CSGO

#Region "EVENTS"

    Public Event value_changed(ByVal sender As mse_small_colorpicker)
    Public Event Key_Changed(ByVal _key As Keys)
    Public Event Capture_Start(ByVal sender As mse_control_keylabel)
    Public Event Capture_End(ByVal sender As mse_control_keylabel)


#End Region

#Region "CONTROL STYLE"

    Dim _mse_control_Background As Image = Nothing
    Dim _mse_control_ShadowBlack As Image = Nothing
    Dim _mse_control_ShadowColor As Image = Nothing
    Public _mse_lightON As Boolean = False
    Public _mse_TopRight_Corner As Image = Nothing
    Public _mse_TopLeft_Corner As Image = Nothing
    Public _mse_BottomRight_Corner As Image = Nothing
    Public _mse_BottomLeft_Corner As Image = Nothing
    Dim _marginCorner_small As Integer = 6
    Dim _marginCorner_large As Integer = 14
    Dim _cornerWidth As Integer = 20
    Dim _cornerHeight As Integer = 20
    Const CS_DROPSHADOW As Integer = &H20000

    ''' <summary>
    ''' Keeps every extended style the base class already sets and ORs one more bit onto them, so
    ''' the window is created with both.
    ''' </summary>
    Protected Overrides ReadOnly Property CreateParams As System.Windows.Forms.CreateParams
        Get
            Dim CP As CreateParams = MyBase.CreateParams
            CP.ExStyle = CP.ExStyle Or &H2000000
            Return CP
        End Get
    End Property

#End Region

#Region "DECLARATION CONTROL"

    ''' <summary>
    ''' While True, the handlers below stop forwarding child events to listeners.
    ''' LoadKeyBinding_extra sets it for the length of its own writes, so stored values are not
    ''' reported back as user changes.
    ''' </summary>
    Dim _loading As Boolean = False
    ''' <summary>
    ''' Chooses the shadow image that OnPaint draws. It is True from the first MouseEnter until the
    ''' cursor really leaves the panel or a key capture ends.
    ''' </summary>
    Dim _hover As Boolean = False

#End Region

#Region "CONTROL SUBS"
    Public Sub New()
        ' This call is required by the designer.
        InitializeComponent()
        Me.SetStyle(CType(0, ControlStyles), True)
        Me.UpdateStyles()
        Init_mse_control()

    End Sub
    ''' <summary>
    ''' The assignment is wrapped because a control may reject a transparent BackColor. If that
    ''' happens, the failure is ignored and the designer colour stays.
    ''' </summary>
    Private Sub Init_mse_control()
        Try
            Me.BackColor = Color.Transparent
        Catch ex As Exception

        End Try
    End Sub

#End Region

#Region "CONTROL DESIGN DRAWING"

    ''' <summary>
    ''' Needs ParentForm to be an mse_Main_1024, since the coloured shadow takes the user's
    ''' Skin_LightColor from it. The background and black shadow are assigned first, so if that cast
    ''' fails they are kept while the coloured shadow stays Nothing. Only the coloured shadow goes
    ''' through the filter at 0.2 opacity.
    ''' </summary>
    Private Sub SetSkinImages()
        Try
            Dim SkinProvider As New Mse_LocalDB.mse_SkinProvider

            Dim localfilter As New OpacityFilter
            localfilter.opacityvalue = 0.2F
            _mse_control_Background = SkinProvider.GetBackGround(mse_BackGround.LightShine)
            _mse_control_ShadowBlack = SkinProvider.GetSkinextraShadowBlack()
            _mse_control_ShadowColor = _
                localfilter.ExecuteFilter(SkinProvider.GetSkinextraShadowColor(DirectCast(ParentForm, mse_Main_1024).clientUser.mseUserSettings(0).Skin_LightColor))
            localfilter.Dispose()
            localfilter = Nothing

            SkinProvider.Dispose()
            SkinProvider = Nothing
            Me.Invalidate()
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' The drawing area comes from the background image's size, not the control's. If SetSkinImages
    ''' has not run, the images are Nothing, the first DrawImage throws, and only the base paint
    ''' runs. Corners use a 6 px margin at the top and left and a 14 px margin at the right and
    ''' bottom. For a 425x250 background, top-right lands at x = 425 - 20 - 14 = 391, y = 6, and
    ''' bottom-left at x = 6, y = 250 - 20 - 14 = 216.
    ''' </summary>
    Protected Overrides Sub OnPaint(ByVal e As System.Windows.Forms.PaintEventArgs)
        Try
            With e.Graphics
                .SmoothingMode = Drawing2D.SmoothingMode.HighQuality
                .CompositingQuality = Drawing2D.CompositingQuality.HighSpeed
                Dim mse_Client_Area As New Rectangle(0, 0, _mse_control_Background.Width, _mse_control_Background.Height)


                ' The hover or black shadow is drawn before the background, so the background
                ' paints over it.
                If _hover Then
                    .DrawImage(_mse_control_ShadowColor, mse_Client_Area)
                Else
                    .DrawImage(_mse_control_ShadowBlack, mse_Client_Area)
                End If

                .DrawImage(_mse_control_Background, mse_Client_Area)
                .DrawImage(_mse_TopLeft_Corner, mse_Client_Area.Left + _marginCorner_small, mse_Client_Area.Top + _marginCorner_small, _cornerWidth, _cornerHeight)
                .DrawImage(_mse_TopRight_Corner, mse_Client_Area.Right - _cornerWidth - _marginCorner_large, mse_Client_Area.Top + _marginCorner_small, _cornerWidth, _cornerHeight)
                .DrawImage(_mse_BottomLeft_Corner, mse_Client_Area.Left + _marginCorner_small, mse_Client_Area.Bottom - _cornerHeight - _marginCorner_large, _cornerWidth, _cornerHeight)
                .DrawImage(_mse_BottomRight_Corner, mse_Client_Area.Right - _cornerWidth - _marginCorner_large, mse_Client_Area.Bottom - _cornerHeight - _marginCorner_large, _cornerWidth, _cornerHeight)
            End With
        Catch ex As Exception

        Finally
            MyBase.OnPaint(e)
        End Try
    End Sub
#End Region

#Region "CONTROL METHODS"

    ''' <summary>
    ''' Needs the control to be placed already, because SetSkinImages reads ParentForm and
    ''' LoadKeyBinding_extra reads Parent. Skins are loaded before bindings so the repaint at the
    ''' end uses the new images.
    ''' </summary>
    Public Sub InitClientValues()
        Try
            SetSkinImages()
            LoadKeyBinding_extra()
            Me.Invalidate()
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Parent must be an mse_submain_KeySubMacro_CSGO, which supplies the two macro objects.
    ''' Otherwise the cast throws, the error is swallowed, and no picker or key changes.
    ''' </summary>
    Public Sub LoadKeyBinding_extra()
        Try
            _loading = True
            Dim _mseCSGOBunnyHopMacro = DirectCast(Parent, mse_submain_KeySubMacro_CSGO)._mseCSGOBunnyHopMacro  'mseCSGOBunnyHopDto
            Dim _mseCSGOTurnMacro = DirectCast(Parent, mse_submain_KeySubMacro_CSGO)._mseCSGOTurnMacro  'mseCSGOTurnMacroDto

            Me.bunnyhop_color.numericValue = _mseCSGOBunnyHopMacro.BunnyHop_Color
            Me.bunnyhop_color._stateON = _mseCSGOBunnyHopMacro.BunnyHop_Color_ON
            ' CheckStateON is called after both numericValue and _stateON are set, so the picker
            ' refreshes with the pair it was just given.
            Me.bunnyhop_color.CheckStateON()
            Me.bunnyhop_key.key = _mseCSGOBunnyHopMacro.BunnyHop_Key


            Me.turn_color.numericValue = _mseCSGOTurnMacro.Turn_Color
            Me.turn_color._stateON = _mseCSGOTurnMacro.Turn_Color_ON
            Me.turn_color.CheckStateON()
            Me.turn_key.key = _mseCSGOTurnMacro.Turn_Key

        Catch ex As Exception

        Finally
            _loading = False
        End Try
    End Sub

#End Region

#Region "MOUSE ENTER LEAVE PAINT MSE_CONTROL"
    ''' <summary>
    ''' The three capture and key handlers serve both key labels and forward the child's event only
    ''' outside loading. Even during loading they still repaint.
    ''' </summary>
    Private Sub keylabel_Capture_Start(ByVal sender As mse_control_keylabel) Handles turn_key.Capture_Start, bunnyhop_key.Capture_Start
        Try
            If Not _loading Then RaiseEvent Capture_Start(sender)
            Me.Invalidate()
        Catch ex As Exception

        End Try
    End Sub

    Private Sub keylabel_Capture_End(ByVal sender As mse_control_keylabel) Handles turn_key.Capture_End, bunnyhop_key.Capture_End
        Try
            If Not _loading Then RaiseEvent Capture_End(sender)
            ' Clearing hover here means the panel shows the black shadow after a capture until the
            ' next MouseEnter.
            _hover = False
            Me.Invalidate()
        Catch ex As Exception

        End Try
    End Sub

    Private Sub control_Key_Changed(ByVal _key As Keys) Handles turn_key.Key_Changed, bunnyhop_key.Key_Changed
        Try
            If Not _loading Then RaiseEvent Key_Changed(_key)

            Me.Invalidate()
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' A two-click confirm that uses the label text as its state. The first click only changes the
    ''' text. The second copies all_color's value and on-state into every direct child whose type is
    ''' exactly mse_small_colorpicker, then resets the text. Subclasses fail the exact type
    ''' test. all_color itself matches and gets its own values back.
    ''' </summary>
    Private Sub lbl_clickAll_Click(sender As Object, e As EventArgs) Handles lbl_clickAll.Click
        Try
            If lbl_clickAll.Text.ToUpper = "CLICK TO ALL" Then

                lbl_clickAll.Text = "ARE YOU SURE?"

            ElseIf lbl_clickAll.Text.ToUpper = "ARE YOU SURE?" Then

                For Each ctrl As Object In Me.Controls
                    If GetType(mse_small_colorpicker) Is ctrl.GetType Then
                        If Not ctrl Is sender Then
                            DirectCast(ctrl, mse_small_colorpicker).numericValue = Me.all_color.numericValue
                            DirectCast(ctrl, mse_small_colorpicker)._stateON = Me.all_color._stateON
                            DirectCast(ctrl, mse_small_colorpicker).CheckStateON()
                        End If
                    End If
                Next
                lbl_clickAll.Text = "CLICK TO ALL"
            End If
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Leaving the label cancels a pending confirm, so a later single click can never apply the
    ''' colour.
    ''' </summary>
    Private Sub lbl_clickAll_MouseLeave(sender As Object, e As EventArgs) Handles lbl_clickAll.MouseLeave
        Try
            lbl_clickAll.Text = "CLICK TO ALL"
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' The guard plays the hover sound once per visit. Without it, moving back from a child control
    ''' would replay the sound; MouseLeave keeps _hover True for such moves.
    ''' </summary>
    Private Sub mse_control_Keybinding_wasd_MouseEnter(sender As Object, e As EventArgs) Handles Me.MouseEnter
        Try
            If Not _hover Then
                _hover = True
                If DirectCast(Me.ParentForm, mse_Main_1024).clientUser.mseUserSettings(0).Sound_Interface Then AudioProvider.Sound.PlayResource("hover", False)
                Me.Invalidate()
            End If
        Catch ex As Exception

        End Try
    End Sub

    Private Sub mse_control_Keybinding_wasd_MouseLeave(sender As Object, e As EventArgs) Handles Me.MouseLeave
        Try
            ' MouseLeave also fires when the cursor moves onto a child control. The panel keeps
            ' its hover state while the cursor point is still inside the display rectangle.
            If Me.DisplayRectangle.Contains(Me.PointToClient(Cursor.Position)) Then Exit Sub
            _hover = False
            Me.Invalidate()
        Catch ex As Exception

        End Try
    End Sub

    Private Sub color_value_changed(sender As mse_small_colorpicker) Handles turn_color.Value_Changed, bunnyhop_color.Value_Changed
        Try
            If Not _loading Then RaiseEvent value_changed(sender)
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' DoubleBuffered is protected on Control, so reflection is used to turn it on for each direct
    ''' child. Nested controls are not reached. Each child has its own Try, so one failure does not
    ''' stop the others.
    ''' </summary>
    Private Sub mse_control_Keybinding_extra_CSGO_Load(sender As Object, e As EventArgs) Handles Me.Load
        Try
            Dim pi As System.Reflection.PropertyInfo = GetType(Control).GetProperty("DoubleBuffered", System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.NonPublic)
            For Each ctrl As Control In Me.Controls
                Try
                    pi.SetValue(ctrl, True, Nothing)
                Catch ex As Exception
                End Try
            Next
        Catch ex As Exception
        End Try
    End Sub

#End Region

End Class
