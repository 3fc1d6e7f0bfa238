Imports Mse_LocalDB

''' <summary>
''' Wraps the designer-built rows of key labels and colour pickers in a skinned, glowing panel and
''' passes their changes up to whatever hosts it. Callers must parent the control first and then
''' call InitClientValues, because both the skin loader and the binding loader cast ParentForm or
''' Parent to specific host types. While bindings are being copied in, the shared _loading flag
''' mutes the re-raised events, so only user edits reach listeners. The _hover flag, set and cleared
''' by the mouse handlers and by Capture_End, picks which shadow OnPaint draws behind the
''' background.
''' </summary>
Public Class mse_control_Keybinding_debug_PUBG
    Inherits System.Windows.Forms.UserControl

    Private _mse_control_Background As Image = Nothing
    Private _mse_control_ShadowBlack As Image = Nothing
    Private _mse_control_ShadowColor As Image = Nothing
    Public _mse_lightON As Boolean = False
    ''' <summary>
    ''' The four corner images are public and never assigned in this class; the host must set them,
    ''' or OnPaint stops at the first corner.
    ''' </summary>
    Public _mse_TopRight_Corner As Image = Nothing
    Public _mse_TopLeft_Corner As Image = Nothing
    Public _mse_BottomRight_Corner As Image = Nothing
    Public _mse_BottomLeft_Corner As Image = Nothing
    Dim _marginCorner_small As Integer = 6
    Dim _marginCorner_large As Integer = 14
    Dim _cornerWidth As Integer = 20
    Dim _cornerHeight As Integer = 20

    Const CS_DROPSHADOW As Int32 = &H20000
    Dim _loading As Boolean = False
    Dim _hover As Boolean = False

    ''' <summary>
    ''' OR-ing in &amp;H2000000 (WS_EX_COMPOSITED) makes Windows paint this window and its children
    ''' bottom-to-top in one double-buffered pass, which cuts flicker from the transparent children.
    ''' </summary>
    Protected Overrides ReadOnly Property CreateParams() As CreateParams
        Get
            Dim cp As CreateParams = MyBase.CreateParams
            cp.ExStyle = cp.ExStyle Or &H2000000
            Return cp
        End Get
    End Property

#Region "Events"
    Event value_changed(ByVal sender As mse_small_colorpicker)
    Event Key_Changed(ByVal _key As Keys)
    Event Capture_Start(ByVal sender As mse_control_keylabel)
    Event Capture_End(ByVal sender As mse_control_keylabel)
#End Region

#Region "INIT and SET Value"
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
    ''' <summary>
    ''' Needs ParentForm to be an mse_Main_1024 with at least one settings entry; otherwise the cast
    ''' or the index throws, the catch swallows it, and the shadow images stay Nothing.
    ''' </summary>
    Private Sub SetSkinImages()
        Dim skinProvider As Mse_LocalDB.mse_SkinProvider = Nothing
        Dim opacityFilter As Mse_LocalDB.OpacityFilter = Nothing
        Try
            skinProvider = New Mse_LocalDB.mse_SkinProvider
            opacityFilter = New Mse_LocalDB.OpacityFilter
            ' The coloured hover shadow is drawn at 20% opacity.
            opacityFilter.opacityvalue = 0.2F

            Me._mse_control_Background = skinProvider.GetBackGround(mse_BackGround.mse_1024_300_ControlBackground)

            Me._mse_control_ShadowBlack = skinProvider.GetSkinDebugShadowBlack()
            Me._mse_control_ShadowColor = opacityFilter.ExecuteFilter(skinProvider.GetSkinDebugShadowColor(CType(Me.ParentForm, mse_Main_1024).clientUser.mseUserSettings(0).Skin_LightColor))
            opacityFilter.Dispose()
            opacityFilter = Nothing
            skinProvider.Dispose()
            skinProvider = Nothing
            Me.Invalidate()

        Catch ex As Exception

        Finally
            If opacityFilter IsNot Nothing Then opacityFilter.Dispose()
            If skinProvider IsNot Nothing Then skinProvider.Dispose()
        End Try
    End Sub
    ''' <summary>
    ''' Every size comes from the background image, not from the control. With a 400x200 background,
    ''' the top-right corner lands at x = 400 - 20 - 14 = 366, y = 6. If any image is still Nothing,
    ''' DrawImage throws and the empty catch skips the rest of the paint.
    ''' </summary>
    Protected Overrides Sub OnPaint(e As PaintEventArgs)
        Try
            MyBase.OnPaint(e)
            Dim g As Graphics = e.Graphics
            g.SmoothingMode = Drawing2D.SmoothingMode.HighQuality
            g.CompositingQuality = Drawing2D.CompositingQuality.HighSpeed

            Dim rect As New Rectangle(0, 0, _mse_control_Background.Width, _mse_control_Background.Height)

            ' The hover shadow goes down first so that the background is painted over it.
            If _hover Then g.DrawImage(Me._mse_control_ShadowColor, rect) Else g.DrawImage(Me._mse_control_ShadowBlack, rect)
            g.DrawImage(Me._mse_control_Background, rect)

            g.DrawImage(Me._mse_TopLeft_Corner, rect.Left + _marginCorner_small, rect.Top + _marginCorner_small, _cornerWidth, _cornerHeight)
            g.DrawImage(Me._mse_TopRight_Corner, rect.Right - _cornerWidth - _marginCorner_large, rect.Top + _marginCorner_small, _cornerWidth, _cornerHeight)
            g.DrawImage(Me._mse_BottomLeft_Corner, rect.Left + _marginCorner_small, rect.Bottom - _cornerHeight - _marginCorner_large, _cornerWidth, _cornerHeight)
            g.DrawImage(Me._mse_BottomRight_Corner, rect.Right - _cornerWidth - _marginCorner_large, rect.Bottom - _cornerHeight - _marginCorner_large, _cornerWidth, _cornerHeight)

        Catch ex As Exception

        End Try

    End Sub
    ''' <summary>
    ''' Skin images load before the bindings, and one final repaint shows both.
    ''' </summary>
    Public Sub InitClientValues()
        Try
            Me.SetSkinImages()
            Me.LoadKeyBinding_Debug()
            Me.Invalidate()
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Parent must be an mse_submain_KeyBinding_PUBG. _loading stays True across the assignments so
    ''' that the Value_Changed and Key_Changed events they may fire are not reported as user edits.
    ''' </summary>
    Private Sub LoadKeyBinding_Debug()
        Try
            _loading = True
            With CType(Me.Parent, mse_submain_KeyBinding_PUBG)._msePUBGKeyBinding
                Me.open_color.numericValue = .Debug_Color
                Me.open_color._stateON = .Debug_Color_ON
                Me.open_color.CheckStateON()
                Me.open_key.key = .Debug_Key

                Me.modifier_color.numericValue = .Debug_Modifier_Color
                Me.modifier_color._stateON = .Debug_Modifier_Color_ON
                Me.modifier_color.CheckStateON()
                Me.modifier_key.key = .Debug_Modifier_Key


                Me.close_color.numericValue = .Debug_Close_Color
                Me.close_color._stateON = .Debug_Close_Color_ON
                Me.close_color.CheckStateON()
                Me.close_key.key = .Debug_Close_Key

            End With
            _loading = False
        Catch ex As Exception

        Finally
            _loading = False
        End Try

    End Sub
#End Region

#Region "Events MSE Controls"

    ''' <summary>
    ''' The three handlers below pass child events up only when they come from the user. The repaint
    ''' still runs while loading.
    ''' </summary>
    Private Sub keylabel_Capture_Start(ByVal sender As mse_control_keylabel) Handles close_key.Capture_Start, modifier_key.Capture_Start, open_key.Capture_Start
        Try
            If Not _loading Then RaiseEvent Capture_Start(sender)
            Me.Invalidate()
        Catch ex As Exception

        End Try

    End Sub

    Private Sub keylabel_Capture_End(ByVal sender As mse_control_keylabel) Handles close_key.Capture_End, modifier_key.Capture_End, open_key.Capture_End
        Try
            If Not _loading Then RaiseEvent Capture_End(sender)
            ' Ending a capture drops the hover glow. The next MouseEnter restores it.
            _hover = False
            Me.Invalidate()
        Catch ex As Exception

        End Try

    End Sub


    Private Sub control_Key_Changed(ByVal _key As Keys) Handles close_key.Key_Changed, modifier_key.Key_Changed, open_key.Key_Changed
        Try
            If Not _loading Then RaiseEvent Key_Changed(_key)
            Me.Invalidate()
        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' A two-click confirmation. The first click switches the label to a prompt, and the second
    ''' copies the values. Because MouseLeave resets the text, both clicks must happen without the
    ''' pointer leaving the label.
    ''' </summary>
    Private Sub lbl_clickAll_Click(sender As Object, e As EventArgs) Handles lbl_clickAll.Click
        Try
            If lbl_clickAll.Text.ToUpper = "CLICK TO ALL" Then
                lbl_clickAll.Text = "ARE YOU SURE?"
            ElseIf lbl_clickAll.Text.ToUpper = "ARE YOU SURE?" Then

                ' Only direct children whose exact type is mse_small_colorpicker match, so
                ' all_color is included and gets its own values back. Subclasses and nested
                ' pickers are not touched.
                For Each item In Me.Controls
                    If item.GetType Is GetType(mse_small_colorpicker) Then
                        If Not item Is sender Then
                            CType(item, mse_small_colorpicker).numericValue = Me.all_color.numericValue
                            CType(item, mse_small_colorpicker)._stateON = Me.all_color._stateON
                            CType(item, mse_small_colorpicker).CheckStateON()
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
    Private Sub mse_control_Keybinding_debug_MouseEnter(sender As Object, e As System.EventArgs) Handles Me.MouseEnter
        Try
            ' The guard means the hover sound plays once per entry, not on every MouseEnter.
            If Not _hover Then
                _hover = True
                If CType(Me.ParentForm, mse_Main_1024).clientUser.mseUserSettings(0).Sound_Interface Then AudioProvider.Sound.PlayResource("hover", False)
                Me.Invalidate()
            End If

        Catch ex As Exception

        End Try
    End Sub

    Private Sub mse_control_Keybinding_debug_MouseLeave(sender As Object, e As System.EventArgs) Handles Me.MouseLeave
        Try
            ' MouseLeave also fires when the pointer moves onto a child control. Checking the
            ' cursor against the client area keeps the glow on until the pointer really leaves the
            ' panel.
            If Me.DisplayRectangle.Contains(Me.PointToClient(Cursor.Position)) Then Exit Sub
            _hover = False
            Me.Invalidate()
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' all_color is not among the handled pickers, so changing it raises nothing until the
    ''' copy-to-all confirmation writes its value into the others.
    ''' </summary>
    Private Sub color_value_changed(ByVal sender As DORMELIO.mse_small_colorpicker) Handles close_color.Value_Changed, modifier_color.Value_Changed, open_color.Value_Changed
        Try
            If Not _loading Then RaiseEvent value_changed(sender)

        Catch ex As Exception

        End Try
    End Sub

#End Region

    ''' <summary>
    ''' DoubleBuffered is protected on Control, so reflection sets it on each direct child. A
    ''' failure on one child is caught inside the loop so that the other children are still
    ''' processed.
    ''' </summary>
    Private Sub mse_control_Keybinding_debug_PUBG_Load(sender As Object, e As EventArgs) Handles Me.Load
        Try
            'disable redraw flicker
            Dim DoubleBuffered As System.Reflection.PropertyInfo = GetType(System.Windows.Forms.Control).GetProperty("DoubleBuffered", System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.NonPublic)

            For Each control As Control In Me.Controls
                Try
                    DoubleBuffered.SetValue(control, True, Nothing)
                Catch ex As Exception
                End Try
            Next
        Catch ex As Exception

        End Try
    End Sub
End Class
