Imports System.Reflection
''' <summary>
''' Picker and key-label events are forwarded to the host, but only when _loading is False. The
''' panel paints its own skinned frame, and the pointer-hover state switches its shadow between
''' black and coloured.
''' </summary>
Public Class mse_control_Keybinding_wasd_BF1
    Public Event value_changed(ByVal sender As mse_small_colorpicker)
    Public Event Key_Changed(ByVal _key As Windows.Forms.Keys)
    Public Event Capture_Start(ByVal sender As mse_control_keylabel)
    Public Event Capture_End(ByVal sender As mse_control_keylabel)
#Region "Properties Form"
    ''' <summary>
    ''' SetSkinImages fills these three images. Until it has run they are Nothing, so OnPaint's
    ''' drawing falls into its Catch and only the base paint in Finally runs.
    ''' </summary>
    Private _mse_control_Background As Image = Nothing
    Private _mse_control_ShadowBlack As Image = Nothing
    Private _mse_control_ShadowColor As Image = Nothing
    ''' <summary>
    ''' The four corner images are public and nothing in this class assigns them, so the host must
    ''' set them before OnPaint can draw the corners.
    ''' </summary>
    Public _mse_lightON As Boolean = False
    Public _mse_TopRight_Corner As Image = Nothing
    Public _mse_TopLeft_Corner As Image = Nothing
    Public _mse_BottomRight_Corner As Image = Nothing
    Public _mse_BottomLeft_Corner As Image = Nothing
    ''' <summary>
    ''' Corners are 20x20, placed 6 px in from the top and left edges and 14 px in from the right
    ''' and bottom edges. For a 400x200 background, the top-right corner lands at x = 400-20-14 =
    ''' 366, y = 6, and the bottom-left corner at x = 6, y = 200-20-14 = 166.
    ''' </summary>
    Private _marginCorner_small As Int32 = 6
    Private _marginCorner_large As Int32 = 14
    Private _cornerWidth As Int32 = 20
    Private _cornerHeight As Int32 = 20
    Private Const CS_DROPSHADOW As Integer = &H20000
    ''' <summary>
    ''' While True, value and key changes made by LoadKeyBinding_wasd are not re-raised to the host
    ''' as if the user had made them.
    ''' </summary>
    Private _loading As Boolean = False
    Private _hover As Boolean = False
    Protected Overrides ReadOnly Property CreateParams() As CreateParams
        Get
            ' WS_EX_COMPOSITED (0x02000000) makes Windows paint this window and all its children
            ' bottom-to-top in one double-buffered pass, which keeps the transparent children from
            ' flickering over the custom background.
            Const WS_EX_COMPOSITED As Integer = 33554432
            Dim cp As CreateParams = MyBase.CreateParams
            cp.ExStyle = (cp.ExStyle Or WS_EX_COMPOSITED)
            Return cp
        End Get
    End Property
    Public Sub New()

        ' This call is required by the designer.
        InitializeComponent()
        ' Optimizacion global del control
        Me.SetStyle(ControlStyles.AllPaintingInWmPaint Or ControlStyles.DoubleBuffer, True)
        Me.UpdateStyles()
        Init_mse_control()

        ' Add any initialization after the InitializeComponent() call.

    End Sub
    Private Sub Init_mse_control()
        Try
            Me.BackColor = Color.Transparent
        Catch ex As Exception
        End Try
    End Sub
    Private Sub SetSkinImages()
        Try
            ' The ParentForm must be an mse_Main_1024, because the coloured shadow is tinted from
            ' the first user settings entry's Skin_LightColor. If the cast fails, the Catch leaves
            ' the images unset.
            Dim skp As Mse_LocalDB.mse_SkinProvider = New Mse_LocalDB.mse_SkinProvider()
            Dim opfilter As New Mse_LocalDB.OpacityFilter

            ' Applied only to the coloured shadow, so the hover glow is drawn at 0.2 opacity.
            opfilter.opacityvalue = 0.2F
            _mse_control_Background = skp.GetBackGround(Mse_LocalDB.mse_BackGround.gray)
            _mse_control_ShadowBlack = skp.GetSkinWasdShadowBlack()
            _mse_control_ShadowColor = opfilter.ExecuteFilter(skp.GetSkinWasdShadowColor(CType(Me.ParentForm, mse_Main_1024).clientUser.mseUserSettings(0).Skin_LightColor))

            ' Only the filter and provider are disposed. The images they produced stay in the
            ' fields for OnPaint.
            opfilter.Dispose() : opfilter = Nothing
            skp.Dispose() : skp = Nothing
            Me.Invalidate()

        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' The paint rectangle is sized from the background image, not from the control.
    ''' </summary>
    Protected Overrides Sub OnPaint(e As System.Windows.Forms.PaintEventArgs)
        Try
            ' pintamos imagenes
            Dim graph As Graphics = e.Graphics

            graph.SmoothingMode = Drawing2D.SmoothingMode.HighQuality
            graph.CompositingQuality = Drawing2D.CompositingQuality.HighSpeed

            ' definimos los rectangulos de dibujado
            Dim rectangle As New Rectangle(0, 0, _mse_control_Background.Width, _mse_control_Background.Height)
            ' The shadow is drawn first so the background image is layered over it. Only the
            ' shadow changes with _hover.
            If _hover Then
                graph.DrawImage(Me._mse_control_ShadowColor, rectangle)
            Else
                graph.DrawImage(Me._mse_control_ShadowBlack, rectangle)
            End If

            graph.DrawImage(_mse_control_Background, rectangle)

            graph.DrawImage(_mse_TopLeft_Corner, rectangle.Left + _marginCorner_small, rectangle.Top + _marginCorner_small, _cornerWidth, _cornerHeight)
            graph.DrawImage(_mse_TopRight_Corner, rectangle.Right - _cornerWidth - _marginCorner_large, rectangle.Top + _marginCorner_small, _cornerWidth, _cornerHeight)
            graph.DrawImage(_mse_BottomLeft_Corner, rectangle.Left + _marginCorner_small, rectangle.Bottom - _cornerHeight - _marginCorner_large, _cornerWidth, _cornerHeight)
            graph.DrawImage(_mse_BottomRight_Corner, rectangle.Right - _cornerWidth - _marginCorner_large, rectangle.Bottom - _cornerHeight - _marginCorner_large, _cornerWidth, _cornerHeight)

        Catch ex As Exception
        Finally
            ' now call the main Paint procesing
            MyBase.OnPaint(e)
        End Try
    End Sub
    ''' <summary>
    ''' Order matters: the skin images are loaded before the key values, and the repaint comes last.
    ''' The host should call this only after the control has a parent and a ParentForm.
    ''' </summary>
    Public Sub InitClientValues()
        Try
            SetSkinImages()
            LoadKeyBinding_wasd()
            Me.Invalidate()
        Catch ex As Exception
        End Try
    End Sub
#End Region
#Region "Properties Form"
    ''' <summary>
    ''' Values come from Parent, which must be an mse_submain_KeyBinding_BF1, not from ParentForm.
    ''' Each picker gets its numeric value, then its on-state, then CheckStateON. Each stored key is
    ''' cast to Windows.Forms.Keys.
    ''' </summary>
    Public Sub LoadKeyBinding_wasd()
        Try
            _loading = True
            With CType(Me.Parent, mse_submain_KeyBinding_BF1)._mseBF1KeyBinding
                foward_color.numericValue = .Foward_Color
                foward_color._stateON = .Foward_Color_ON
                foward_color.CheckStateON()
                foward_key.key = CType(.Foward_Key, Windows.Forms.Keys)
                backward_color.numericValue = .Backward_Color
                backward_color._stateON = .Backward_Color_ON
                backward_color.CheckStateON()
                backward_key.key = CType(.Backward_Key, Windows.Forms.Keys)
                left_color.numericValue = .StrafeLeft_Color
                left_color._stateON = .StrafeLeft_Color_ON
                left_color.CheckStateON()
                left_key.key = CType(.StrafeLeft_Key, Windows.Forms.Keys)
                right_color.numericValue = .StrafeRight_Color
                right_color._stateON = .StrafeRight_Color_ON
                right_color.CheckStateON()
                right_key.key = CType(.StrafeRight_Key, Windows.Forms.Keys)
            End With
        Catch ex As Exception
        Finally
            _loading = False
        End Try
    End Sub
    Private Sub keylabel_Capture_Start(ByVal sender As mse_control_keylabel) Handles left_key.Capture_Start, backward_key.Capture_Start, foward_key.Capture_Start, right_key.Capture_Start
        Try
            ' The panel repaints whether or not the event was forwarded.
            If Not _loading Then
                RaiseEvent Capture_Start(sender)
            End If
            Me.Invalidate()
        Catch ex As Exception
        End Try
    End Sub
    Private Sub keylabel_Capture_End(ByVal sender As mse_control_keylabel) Handles left_key.Capture_End, backward_key.Capture_End, foward_key.Capture_End, right_key.Capture_End
        Try
            If Not _loading Then
                RaiseEvent Capture_End(sender)
            End If
            ' Ending a capture clears the hover glow even if the pointer is still over the panel.
            _hover = False
            Me.Invalidate()
        Catch ex As Exception
        End Try
    End Sub
    Private Sub control_Key_Changed(ByVal _key As Windows.Forms.Keys) Handles left_key.Key_Changed, backward_key.Key_Changed, foward_key.Key_Changed, right_key.Key_Changed
        Try
            If Not _loading Then RaiseEvent Key_Changed(_key)
            Me.Invalidate()
        Catch ex As Exception
        End Try
    End Sub
    Private Sub lbl_clickAll_Click(sender As Object, e As EventArgs) Handles lbl_clickAll.Click
        Try
            ' A two-click confirmation. The first click only changes the caption; the second
            ' applies all_color to the other pickers. Leaving the label resets the caption, which
            ' cancels a pending confirmation.
            Select Case lbl_clickAll.Text.ToUpper
                Case "CLICK TO ALL"
                    lbl_clickAll.Text = "ARE YOU SURE?"
                Case "ARE YOU SURE?"
                    For Each _ct As Object In Me.Controls
                        ' An exact type match, so a subclass of mse_small_colorpicker is skipped.
                        ' Only direct children are checked, and all_color itself matches and
                        ' receives its own values.
                        If GetType(mse_small_colorpicker) Is _ct.GetType Then
                            If Not _ct Is sender Then
                                CType(_ct, mse_small_colorpicker).numericValue = all_color.numericValue
                                CType(_ct, mse_small_colorpicker)._stateON = all_color._stateON
                                CType(_ct, mse_small_colorpicker).CheckStateON()
                            End If
                        End If
                    Next
                    lbl_clickAll.Text = "CLICK TO ALL"
            End Select
        Catch ex As Exception
        End Try
    End Sub
    Private Sub lbl_clickAll_MouseLeave(sender As Object, e As EventArgs) Handles lbl_clickAll.MouseLeave
        Try
            lbl_clickAll.Text = "CLICK TO ALL"
        Catch ex As Exception
        End Try
    End Sub
    Private Sub mse_control_Keybinding_wasd_MouseEnter(sender As Object, e As EventArgs) Handles Me.MouseEnter
        Try
            ' The guard plays the hover sound once per entry, and only when the user's
            ' Sound_Interface setting is on.
            If Not _hover Then
                _hover = True
                If CType(Me.ParentForm, mse_Main_1024).clientUser.mseUserSettings(0).Sound_Interface Then Mse_LocalDB.AudioProvider.Sound.PlayResource("hover", False)
                Me.Invalidate()
            End If
        Catch ex As Exception
        End Try
    End Sub
    Private Sub mse_control_Keybinding_wasd_MouseLeave(sender As Object, e As EventArgs) Handles Me.MouseLeave
        Try
            ' MouseLeave also fires when the pointer moves onto a child control. The hover state
            ' is kept while the cursor is still inside the panel's own rectangle.
            If Me.DisplayRectangle.Contains(Me.PointToClient(Windows.Forms.Cursor.Position)) Then Exit Sub
            _hover = False
            Me.Invalidate()
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Only the four row pickers are wired here, so changes to all_color are not reported.
    ''' </summary>
    Private Sub color_value_changed(ByVal sender As mse_small_colorpicker) Handles left_color.Value_Changed, backward_color.Value_Changed, foward_color.Value_Changed, right_color.Value_Changed
        Try
            If Not _loading Then RaiseEvent value_changed(sender)
        Catch ex As Exception
        End Try
    End Sub
    Private Sub mse_control_Keybinding_wasd_BF1_Load(sender As Object, e As EventArgs) Handles Me.Load
        Try
            'Turns DoubleBuffered on for each child control; the property is protected, so reflection sets it.
            Dim doubleBufferedInfo As PropertyInfo = GetType(Control).GetProperty("DoubleBuffered", BindingFlags.NonPublic Or BindingFlags.Instance)
            For Each ctr As Control In Me.Controls
                Try
                    doubleBufferedInfo.SetValue(ctr, True, Nothing)
                Catch ex As Exception
                End Try
            Next
        Catch ex As Exception
        End Try
    End Sub
#End Region
End Class
