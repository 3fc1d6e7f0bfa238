Imports DORMELIO.MseService

''' <summary>
''' Shows the five weapon slots of a profile, each as a colour picker and a key label, and passes
''' their changes on to the host as its own events. InitClientValues must run once the control sits
''' inside an mse_Main_1024 form and under an mse_submain_KeySubMacro_PUBG parent. It first fetches
''' the skin images, then copies the profile's colours, on-states and keys into the child controls
''' with _loading raised, so none of that is sent back out. OnPaint layers a hover or idle shadow,
''' the background and four corner images, and _hover is switched by mouse enter, mouse leave and
''' capture end. The CLICK TO ALL label copies all_color onto every picker, but only after a second,
''' confirming click.
''' </summary>
Public Class mse_control_Keybinding_ski_PUBG

    ''' <summary>
    ''' Raised with the picker whose value changed. It is not raised while _loading is True.
    ''' </summary>
    Public Event value_changed(sender As mse_small_colorpicker)
    Public Event Key_Changed(_key As Windows.Forms.Keys)
    Public Event Capture_Start(sender As mse_control_keylabel)
    Public Event Capture_End(sender As mse_control_keylabel)
    ''' <summary>
    ''' These three images are filled by SetSkinImages. OnPaint sizes its drawing rectangle from
    ''' _mse_control_Background.
    ''' </summary>
    Dim _mse_control_Background As Image = Nothing
    Dim _mse_control_ShadowBlack As Image = Nothing
    Dim _mse_control_ShadowColor As Image = Nothing
    Public _mse_lightON As Boolean = False
    ''' <summary>
    ''' The corner images are public and are never assigned in this class, so they have to be set
    ''' from outside before OnPaint can draw the corners.
    ''' </summary>
    Public _mse_TopRight_Corner As Image = Nothing
    Public _mse_TopLeft_Corner As Image = Nothing
    Public _mse_BottomRight_Corner As Image = Nothing
    Public _mse_BottomLeft_Corner As Image = Nothing
    ''' <summary>
    ''' The small margin offsets the corners from the top and left edges. The large margin offsets
    ''' them from the right and bottom edges.
    ''' </summary>
    Dim _marginCorner_small As Integer = 6
    Dim _marginCorner_large As Integer = 14
    Dim _cornerWidth As Integer = 20
    Dim _cornerHeight As Integer = 20

    Const CS_DROPSHADOW = &H20000

    Protected Overrides ReadOnly Property CreateParams() As CreateParams
        Get

            Dim cp As CreateParams = MyBase.CreateParams
            ' Adds WS_EX_COMPOSITED, so Windows paints this window and its children bottom to top
            ' through one off-screen buffer. This cuts flicker under the layered skin.
            cp.ExStyle = cp.ExStyle Or &H2000000
            Return cp
        End Get
    End Property

    Public Sub New()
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
            Dim objProvider As New Mse_LocalDB.mse_SkinProvider
            Dim objfilter As New Mse_LocalDB.OpacityFilter
            objfilter.opacityvalue = 0.2
            _mse_control_Background = objProvider.GetBackGround(Mse_LocalDB.mse_BackGround.lines)
            _mse_control_ShadowBlack = objProvider.GetSkinskiShadowBlack
            ' The colour shadow is tinted with the user's Skin_LightColor and then drawn at
            ' opacity 0.2. This needs ParentForm to already be an mse_Main_1024.
            _mse_control_ShadowColor = objfilter.ExecuteFilter(objProvider.GetSkinskiShadowColor(DirectCast(Me.ParentForm, mse_Main_1024).clientUser.mseUserSettings(0).Skin_LightColor))
            objfilter.Dispose()
            objfilter = Nothing
            objProvider.Dispose()
            objProvider = Nothing
            Me.Invalidate()
        Catch ex As Exception

        End Try


    End Sub
    Protected Overrides Sub OnPaint(ByVal e As System.Windows.Forms.PaintEventArgs)
        Try
            Dim g As Graphics = e.Graphics
            g.SmoothingMode = Drawing2D.SmoothingMode.HighQuality
            g.CompositingQuality = Drawing2D.CompositingQuality.HighSpeed
            ' The rectangle comes from the background image's size, not from the control's size.
            ' If the background is 425x250, the top-right corner is drawn at x = 425 - 20 - 14 =
            ' 391, y = 6, and the bottom-left corner at x = 6, y = 250 - 20 - 14 = 216.
            Dim rc As New Rectangle(0, 0, _mse_control_Background.Width, _mse_control_Background.Height)
            If _hover = True Then
                g.DrawImage(_mse_control_ShadowColor, rc)
            Else
                g.DrawImage(_mse_control_ShadowBlack, rc)
            End If

            g.DrawImage(_mse_control_Background, rc)
            g.DrawImage(_mse_TopLeft_Corner, rc.Left + _marginCorner_small, rc.Top + _marginCorner_small, _cornerWidth, _cornerHeight)
            g.DrawImage(_mse_TopRight_Corner, rc.Right - _cornerWidth - _marginCorner_large, rc.Top + _marginCorner_small, _cornerWidth, _cornerHeight)
            g.DrawImage(_mse_BottomLeft_Corner, rc.Left + _marginCorner_small, rc.Bottom - _cornerHeight - _marginCorner_large, _cornerWidth, _cornerHeight)
            g.DrawImage(_mse_BottomRight_Corner, rc.Right - _cornerWidth - _marginCorner_large, rc.Bottom - _cornerHeight - _marginCorner_large, _cornerWidth, _cornerHeight)

        Catch ex As Exception
        Finally
            ' Runs even when a skin image is Nothing and drawing throws, so the base paint always
            ' happens.
            MyBase.OnPaint(e)
        End Try
    End Sub

    Public Sub InitClientValues()
        Try
            ' Skin images come first, because they need the parent form. The keybinding load then
            ' reads the profile from the direct parent.
            SetSkinImages()
            LoadKeyBinding_ski()
            Me.Invalidate()
        Catch ex As Exception
        End Try
    End Sub

#Region "EVENTS BETWEEN CONTROLS"

    'LoadKeyBinding
    Public Sub LoadKeyBinding_ski()
        Try
            ' Setting the picker values and keys below can raise child events. The flag keeps
            ' those from being passed on to the host as user edits.
            _loading = True

            ' Every slot is read from the parent's _msePUBGKeyBinding DTO. Each slot sets its
            ' value and on-state, then calls CheckStateON so the picker shows that state.
            Dim _keybindingdto As msePUBGKeyBindingDto = DirectCast(Me.Parent, mse_submain_KeySubMacro_PUBG)._msePUBGKeyBinding
            primary_color.numericValue = _keybindingdto.Primary_Color
            primary_color._stateON = _keybindingdto.Primary_Color_ON
            primary_color.CheckStateON()
            primary_key.key = _keybindingdto.Primary_Key
            secondary_color.numericValue = _keybindingdto.Secondary_Color
            secondary_color._stateON = _keybindingdto.Secondary_Color_ON
            secondary_color.CheckStateON()
            secondary_key.key = _keybindingdto.Secondary_Key
            sidearm_color.numericValue = _keybindingdto.SideArm_Color
            sidearm_color._stateON = _keybindingdto.SideArm_Color_ON
            sidearm_color.CheckStateON()
            sidearm_key.key = _keybindingdto.SideArm_Key

            knife_color.numericValue = _keybindingdto.Knife_Color
            knife_color._stateON = _keybindingdto.Knife_Color_ON
            knife_color.CheckStateON()
            knife_key.key = _keybindingdto.Knife_Key
            grenade_color.numericValue = _keybindingdto.Grenade_Color
            grenade_color._stateON = _keybindingdto.Grenade_Color_ON
            grenade_color.CheckStateON()
            grenade_key.key = _keybindingdto.Grenade_Key
        Catch ex As Exception
        Finally
            _loading = False
        End Try
    End Sub

    'Key control Click
    Private Sub keylabel_Capture_Start(sender As mse_control_keylabel) Handles primary_key.Capture_Start, knife_key.Capture_Start,
        grenade_key.Capture_Start, secondary_key.Capture_Start, sidearm_key.Capture_Start
        Try
            If Not _loading Then RaiseEvent Capture_Start(sender)
            Me.Invalidate()

        Catch ex As Exception

        End Try
    End Sub
    Private Sub keylabel_Capture_End(sender As mse_control_keylabel) Handles primary_key.Capture_End, knife_key.Capture_End,
        grenade_key.Capture_End, secondary_key.Capture_End, sidearm_key.Capture_End
        Try
            If Not _loading Then RaiseEvent Capture_End(sender)
            ' Ending a capture clears the hover highlight, because the pointer may have left
            ' without a MouseLeave reaching this control.
            _hover = False
            Me.Invalidate()

        Catch ex As Exception

        End Try
    End Sub
    Private Sub control_Key_Changed(_key As Windows.Forms.Keys) Handles primary_key.Key_Changed, secondary_key.Key_Changed,
        knife_key.Key_Changed, grenade_key.Key_Changed, sidearm_key.Key_Changed
        Try
            If Not _loading Then RaiseEvent Key_Changed(_key)
            Me.Invalidate()
        Catch ex As Exception

        End Try
    End Sub
    'Button click more actions
    Private Sub lbl_clickAll_Click(sender As Object, e As EventArgs) Handles lbl_clickAll.Click
        Try
            ' The first click only changes the caption to ARE YOU SURE?. The copy happens on the
            ' second click, while the caption still reads that text.
            If lbl_clickAll.Text.ToUpper = "CLICK TO ALL" Then
                lbl_clickAll.Text = "ARE YOU SURE?"
            ElseIf lbl_clickAll.Text.ToUpper = "ARE YOU SURE?" Then
                For Each mycontrol In Me.Controls
                    ' The type must match exactly, so a subclass of mse_small_colorpicker is
                    ' skipped. all_color is itself in Me.Controls and is given its own values.
                    If GetType(mse_small_colorpicker) Is mycontrol.GetType Then
                        If mycontrol IsNot sender Then
                            DirectCast(mycontrol, mse_small_colorpicker).numericValue = all_color.numericValue
                            DirectCast(mycontrol, mse_small_colorpicker)._stateON = all_color._stateON
                            DirectCast(mycontrol, mse_small_colorpicker).CheckStateON()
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
            ' Leaving the label cancels a pending confirmation, so a later single click never
            ' copies the colours.
            lbl_clickAll.Text = "CLICK TO ALL"
        Catch ex As Exception
        End Try
    End Sub
    'capture color image values
    Private Sub color_value_changed(sender As mse_small_colorpicker) Handles sidearm_color.Value_Changed, primary_color.Value_Changed, secondary_color.Value_Changed, knife_color.Value_Changed,
        grenade_color.Value_Changed
        Try
            If _loading = True Then Exit Sub
            RaiseEvent value_changed(sender)

        Catch ex As Exception

        End Try
    End Sub

#End Region
    Dim _loading As Boolean = False
#Region "MOUSE EVENTS"

    Dim _hover As Boolean = False
    Private Sub mse_control_Keybinding_wasd_MouseEnter(sender As Object, e As EventArgs) Handles MyBase.MouseEnter
        Try
            ' When the pointer comes back from a child control, _hover is already True, so the
            ' hover sound does not play a second time.
            If _hover = True Then Exit Sub
            _hover = True
            If DirectCast(Me.ParentForm, mse_Main_1024).clientUser.mseUserSettings(0).Sound_Interface Then Mse_LocalDB.AudioProvider.Sound.PlayResource("hover", False)
            Me.Invalidate()
        Catch ex As Exception

        End Try
    End Sub
    Private Sub mse_control_Keybinding_wasd_MouseLeave(sender As Object, e As EventArgs) Handles MyBase.MouseLeave
        Try
            ' MouseLeave also fires when the pointer moves onto a child control. The pointer is
            ' still inside the bounds then, so the highlight is kept.
            If Me.DisplayRectangle.Contains(PointToClient(Cursor.Position)) Then Exit Sub
            _hover = False
            Me.Invalidate()
        Catch ex As Exception
        End Try
    End Sub
#End Region

    Private Sub mse_control_Keybinding_ski_PUBG_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            ' DoubleBuffered is protected, so it is set through reflection on each direct child.
            Dim prop = GetType(Control).GetProperty("DoubleBuffered", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
            For Each itm As Control In Me.Controls
                ' Each child has its own Try, so one child that throws does not stop the rest from
                ' being buffered.
                Try
                    prop.SetValue(itm, True, Nothing)
                Catch ex As Exception
                End Try
            Next

        Catch ex As Exception

        End Try
    End Sub
End Class
