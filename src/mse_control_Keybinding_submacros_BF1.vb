''' <summary>
''' Panel for six submacros, each a colour picker paired with a key label, plus an all_color picker
''' that can be copied to every picker. InitClientValues is the entry point: SetSkinImages loads the
''' images that OnPaint draws, then LoadKeyBinding_submacros fills the controls from the parent's
''' stored options. While loading, the shared _loading flag stops child events from being forwarded,
''' so only changes made by the user reach listeners. Hover state is set by mouse enter, cleared by
''' mouse leave or the end of a key capture, and picks which shadow image OnPaint draws.
''' </summary>
Public Class mse_control_Keybinding_submacros_BF1

#Region "EVENTS"
    ''' <summary>
    ''' Forwarded from any of the six colour pickers, with that picker as sender.
    ''' </summary>
    Public Event value_changed(sender As mse_small_colorpicker)
    Public Event Key_Changed(ByVal _key As Windows.Forms.Keys)
    Public Event Capture_Start(sender As mse_control_keylabel)
    Public Event Capture_End(sender As mse_control_keylabel)
#End Region

    Private _mse_control_Background As Image = Nothing
    Private _mse_control_ShadowBlack As Image = Nothing
    Private _mse_control_ShadowColor As Image = Nothing
    Public _mse_lightON As Boolean = False

    ''' <summary>
    ''' These corners are drawn by OnPaint but nothing in this class assigns them, so they must be
    ''' set from outside before painting.
    ''' </summary>
    Public _mse_TopRight_Corner As Image = Nothing
    Public _mse_TopLeft_Corner As Image = Nothing
    Public _mse_BottomRight_Corner As Image = Nothing
    Public _mse_BottomLeft_Corner As Image = Nothing
    ''' <summary>
    ''' The small margin insets corners from the left and top edges, the large one from the right
    ''' and bottom edges.
    ''' </summary>
    Dim _marginCorner_small As Integer = 6
    Dim _marginCorner_large As Integer = 14
    Dim _cornerWidth As Integer = 20
    Dim _cornerHeight As Integer = 20

    Const CS_DROPSHADOW = &H20000
    Protected Overrides ReadOnly Property CreateParams() As CreateParams
        Get
            Dim cp As CreateParams = MyBase.CreateParams
            ' ORs one more extended style bit into the base parameters, keeping every bit the base
            ' class already set.
            cp.ExStyle = cp.ExStyle Or 33554432
            Return cp
        End Get
    End Property

    'PROPS&FIELDS=================================
    Dim _loading As Boolean = False
    ''' <summary>
    ''' Chooses the coloured shadow over the black one in OnPaint.
    ''' </summary>
    Dim _hover As Boolean = False


#Region "EVENTSFORWARDING"
    Private Sub keylabel_Capture_Start(sender As mse_control_keylabel) Handles Autoburst2_key.Capture_Start, AimMacro_Key.Capture_Start, Autoburst1_key.Capture_Start, bursted_key.Capture_Start, normal_key.Capture_Start, ExpertMacro_Key.Capture_Start
        Try

            If Not _loading Then RaiseEvent Capture_Start(sender)

            Me.Invalidate()
        Catch ex As Exception

        End Try
    End Sub
    Private Sub keylabel_Capture_End(sender As mse_control_keylabel) Handles Autoburst2_key.Capture_End, AimMacro_Key.Capture_End, Autoburst1_key.Capture_End, bursted_key.Capture_End, normal_key.Capture_End, ExpertMacro_Key.Capture_End
        Try

            ' Key capture can end with the cursor still over the panel, yet hover is cleared here
            ' so the black shadow returns.
            If Not _loading Then RaiseEvent Capture_End(sender)

            _hover = False
            Me.Invalidate()
        Catch ex As Exception

        End Try
    End Sub
    Private Sub control_Key_Changed(ByVal _key As Windows.Forms.Keys) Handles Autoburst2_key.Key_Changed, AimMacro_Key.Key_Changed, Autoburst1_key.Key_Changed, bursted_key.Key_Changed, normal_key.Key_Changed, ExpertMacro_Key.Key_Changed
        Try
            If Not _loading Then RaiseEvent Key_Changed(_key)

            Me.Invalidate()
        Catch ex As Exception

        End Try
    End Sub

    Private Sub lbl_clickAll_Click(sender As Object, e As EventArgs) Handles lbl_clickAll.Click
        Try

            ' First click only arms the action by changing the text; a second click must follow
            ' before anything is copied.
            If lbl_clickAll.Text.ToUpper = "CLICK TO ALL" Then lbl_clickAll.Text = "ARE YOU SURE?" : Exit Sub
            If lbl_clickAll.Text.ToUpper = "ARE YOU SURE?" Then
                For Each ctrl As Object In Me.Controls
                    ' The type test is an exact match, so only direct children whose type is
                    ' exactly mse_small_colorpicker are updated, all_color included.
                    If GetType(mse_small_colorpicker) Is ctrl.GetType Then
                        If Not ctrl Is sender Then
                            CType(ctrl, mse_small_colorpicker).numericValue = all_color.numericValue
                            ' The on state is copied along with the value, and CheckStateON is
                            ' called so each picker reflects it.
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
    Private Sub lbl_clickAll_MouseLeave(sender As Object, e As EventArgs) Handles lbl_clickAll.MouseLeave
        Try
            ' Leaving the label disarms the confirmation, so both clicks must happen without the
            ' cursor leaving it.
            lbl_clickAll.Text = "CLICK TO ALL"
        Catch ex As Exception

        End Try
    End Sub
#End Region

    Public Sub New()

        ' Llamada necesaria para el diseñador.
        InitializeComponent()

        ' Agregue cualquier inicialización después de la llamada a InitializeComponent().
        Me.SetStyle(CType(0, ControlStyles), True)
        Me.UpdateStyles()
        Init_mse_control()
    End Sub

    ''' <summary>
    ''' A transparent background lets the skin images painted in OnPaint show through.
    ''' </summary>
    Private Sub Init_mse_control()
        Try
            Me.BackColor = Color.Transparent
        Catch ex As Exception

        End Try
    End Sub

    Private Sub SetSkinImages()
        Dim SkinProvider As Mse_LocalDB.mse_SkinProvider = Nothing
        Dim PointFilter As Mse_LocalDB.OpacityFilter = Nothing
        Try
            ' Requires ParentForm to be an mse_Main_1024 whose user has at least one settings
            ' entry; otherwise the cast or index throws and no images are set.
            SkinProvider = New Mse_LocalDB.mse_SkinProvider
            ' The coloured shadow is drawn at 0.2 opacity, so hovering gives a faint tint rather
            ' than a solid colour.
            PointFilter = New Mse_LocalDB.OpacityFilter With {.opacityvalue = 0.2F}

            _mse_control_Background = SkinProvider.GetBackGround(Mse_LocalDB.mse_BackGround.Background_Concrete)
            _mse_control_ShadowBlack = SkinProvider.GetSkinsubmacrosShadowBlack()
            _mse_control_ShadowColor = PointFilter.ExecuteFilter(SkinProvider.GetSkinsubmacrosShadowColor(CType(Me.ParentForm, mse_Main_1024).clientUser.mseUserSettings(0).Skin_LightColor))
            PointFilter.Dispose() : PointFilter = Nothing
            SkinProvider.Dispose() : SkinProvider = Nothing

            Me.Invalidate()
        Catch ex As Exception

        Finally
            If PointFilter IsNot Nothing Then PointFilter.Dispose()
            If SkinProvider IsNot Nothing Then SkinProvider.Dispose()
        End Try
    End Sub

    ''' <summary>
    ''' If SetSkinImages has not run, the images are Nothing and the first draw throws; the inner
    ''' Catch swallows it and the Finally still runs the base paint.
    ''' </summary>
    Protected Overrides Sub OnPaint(ByVal e As System.Windows.Forms.PaintEventArgs)
        Try
            Try
                Dim g As Graphics = e.Graphics
                g.SmoothingMode = Drawing2D.SmoothingMode.HighQuality
                g.CompositingQuality = Drawing2D.CompositingQuality.HighSpeed

                '-------------------------------------------------SHADOW AND BACK GROUND

                Dim CtrlRect As Rectangle = New Rectangle(0, 0, _mse_control_Background.Width, _mse_control_Background.Height)

                ' The shadow is drawn first so the background image is layered over it.
                If _hover Then g.DrawImage(_mse_control_ShadowColor, CtrlRect) Else g.DrawImage(_mse_control_ShadowBlack, CtrlRect)

                g.DrawImage(_mse_control_Background, CtrlRect)

                '-------------------------------------------------CORNERS
                g.DrawImage(_mse_TopLeft_Corner, CtrlRect.Left + _marginCorner_small, CtrlRect.Top + _marginCorner_small, _cornerWidth, _cornerHeight)
                ' Corners are placed relative to the background image, not the control: for a 425
                ' by 250 image, the right corners start at x 425 - 20 - 14 = 391 and the bottom
                ' ones at y 250 - 20 - 14 = 216.
                g.DrawImage(_mse_TopRight_Corner, CtrlRect.Right - _cornerWidth - _marginCorner_large, CtrlRect.Top + _marginCorner_small, _cornerWidth, _cornerHeight)
                g.DrawImage(_mse_BottomLeft_Corner, CtrlRect.Left + _marginCorner_small, CtrlRect.Bottom - _cornerHeight - _marginCorner_large, _cornerWidth, _cornerHeight)
                g.DrawImage(_mse_BottomRight_Corner, CtrlRect.Right - _cornerWidth - _marginCorner_large, CtrlRect.Bottom - _cornerHeight - _marginCorner_large, _cornerWidth, _cornerHeight)
            Catch ex As Exception

            End Try
        Finally
            MyBase.OnPaint(e)
        End Try
    End Sub


    ''' <summary>
    ''' Skin images are loaded before the bindings so the repaint at the end has everything it
    ''' draws.
    ''' </summary>
    Public Sub InitClientValues()
        Try
            SetSkinImages()
            LoadKeyBinding_submacros()
            Me.Invalidate()
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Setting values on the child controls raises their change events; _loading keeps those from
    ''' being forwarded as user edits.
    ''' </summary>
    Public Sub LoadKeyBinding_submacros()
        Try
            _loading = True

            ' Requires Parent to be an mse_submain_KeySubMacro_BF1 holding the options; any other
            ' parent makes the cast throw.
            Dim userOptions As MseService.mseBF1UserOptionDto = (CType(Me.Parent, mse_submain_KeySubMacro_BF1))._mseBF1UserOptions

            ' Value, then on state, then CheckStateON, in the same order the copy-to-all handler
            ' uses.
            normal_color.numericValue = userOptions.Macro_Normal_Color : normal_color._stateON = userOptions.Macro_Normal_Color_ON : normal_color.CheckStateON()
            normal_key.key = userOptions.Macro_Normal_Key

            bursted_color.numericValue = userOptions.Macro_NormalBurst_Color : bursted_color._stateON = userOptions.Macro_NormalBurst_Color_ON : bursted_color.CheckStateON()
            bursted_key.key = userOptions.Macro_NormalBurst_Key

            Autoburst1_color.numericValue = userOptions.Macro_Autoburst1_Color : Autoburst1_color._stateON = userOptions.Macro_Autoburst1_Color_ON : Autoburst1_color.CheckStateON()
            Autoburst1_key.key = userOptions.Macro_Autoburst1_Key

            Autoburst2_color.numericValue = userOptions.Macro_Autoburst2_Color : Autoburst2_color._stateON = userOptions.Macro_Autoburst2_Color_ON : Autoburst2_color.CheckStateON()
            Autoburst2_key.key = userOptions.Macro_Autoburst2_Key

            ExpertMacro_Color.numericValue = userOptions.Macro_Expert_Color : ExpertMacro_Color._stateON = userOptions.Macro_Expert_Color_ON : ExpertMacro_Color.CheckStateON()
            ExpertMacro_Key.key = userOptions.Macro_Expert_Key

            AimMacro_Color.numericValue = userOptions.Macro_Aim_Color : AimMacro_Color._stateON = userOptions.Macro_Aim_Color_ON : AimMacro_Color.CheckStateON()
            AimMacro_Key.key = userOptions.Macro_Aim_Key

            ' Cleared here when every assignment succeeds, and again in Finally if an assignment
            ' above throws.
            _loading = False
        Catch ex As Exception

        Finally
            _loading = False
        End Try
    End Sub

    Private Sub mse_control_Keybinding_wasd_MouseEnter(sender As Object, e As EventArgs) Handles MyBase.MouseEnter
        Try
            ' The guard plays the hover sound once per entry instead of on every repeated enter
            ' event.
            If Not _hover Then
                _hover = True

                If CType(Me.ParentForm, mse_Main_1024).clientUser.mseUserSettings(0).Sound_Interface Then Mse_LocalDB.AudioProvider.Sound.PlayResource("hover", False)
                Me.Invalidate()
            End If

        Catch ex As Exception

        End Try
    End Sub

    Private Sub mse_control_Keybinding_wasd_MouseLeave(sender As Object, e As EventArgs) Handles MyBase.MouseLeave
        Try
            ' Moving onto a child control raises MouseLeave on the panel too; while the cursor is
            ' still inside the panel, hover is kept.
            If Me.DisplayRectangle.Contains(Me.PointToClient(Cursor.Position)) Then Exit Sub
            _hover = False
            Me.Invalidate()
        Catch ex As Exception

        End Try
    End Sub

    Private Sub color_value_changed(sender As mse_small_colorpicker) Handles normal_color.Value_Changed, bursted_color.Value_Changed, Autoburst1_color.Value_Changed, Autoburst2_color.Value_Changed, AimMacro_Color.Value_Changed, ExpertMacro_Color.Value_Changed
        Try
            If Not _loading Then RaiseEvent value_changed(sender)
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Reflection sets the protected DoubleBuffered property on each direct child; a child that
    ''' rejects it is skipped without stopping the loop.
    ''' </summary>
    Private Sub mse_control_Keybinding_submacros_BF1_Load(sender As Object, e As EventArgs) Handles Me.Load
        Try
            Dim dbProp As Reflection.PropertyInfo = GetType(Control).GetProperty("DoubleBuffered", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic)
            For Each ctrl As Control In Me.Controls
                Try
                    dbProp.SetValue(ctrl, True, Nothing)
                Catch ex As Exception

                End Try
            Next
        Catch ex As Exception

        End Try
    End Sub

End Class
