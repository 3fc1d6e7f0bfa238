Imports Mse_LocalDB
Imports System.Reflection


Public Class mse_control_Keybinding_wasd_PUBG

#Region "Events"

    ''' <summary>
    ''' Raised when one of the four direction colour pickers reports a change, passing that picker;
    ''' it is not raised while LoadKeyBinding_wasd is filling the controls.
    ''' </summary>
    Public Event value_changed(sender As DORMELIO.mse_small_colorpicker)
    ''' <summary>
    ''' Carries only the new key, not which of the four key labels produced it; like the other
    ''' forwarded events it is held back while _loading is True.
    ''' </summary>
    Public Event Key_Changed(_key As System.Windows.Forms.Keys)
    Public Event Capture_Start(sender As DORMELIO.mse_control_keylabel)
    Public Event Capture_End(sender As DORMELIO.mse_control_keylabel)

#End Region


#Region "API_CONTROL_KEYBINDIG"

    ''' <summary>
    ''' Skin images filled by SetSkinImages and drawn by OnPaint; they stay Nothing until
    ''' InitClientValues runs.
    ''' </summary>
    Private _mse_control_Background As Drawing.Image = Nothing
    Private _mse_control_ShadowBlack As Drawing.Image = Nothing
    Private _mse_control_ShadowColor As Drawing.Image = Nothing
    Public _mse_lightON As Boolean = False

    ''' <summary>
    ''' The corner images are not assigned in this class; OnPaint draws whatever the host stores in
    ''' these public fields.
    ''' </summary>
    Public _mse_TopRight_Corner As Drawing.Image = Nothing
    Public _mse_TopLeft_Corner As Drawing.Image = Nothing
    Public _mse_BottomRight_Corner As Drawing.Image = Nothing
    Public _mse_BottomLeft_Corner As Drawing.Image = Nothing

    ''' <summary>
    ''' Offsets used by OnPaint to place the 20x20 corner images: the small margin from the top and
    ''' left edges, the large one from the right and bottom edges.
    ''' </summary>
    Private _marginCorner_small As Integer = 6
    Private _marginCorner_large As Integer = 14
    Private _cornerWidth As Integer = 20
    Private _cornerHeight As Integer = 20

    Private Const CS_DROPSHADOW As Integer = &H20000
    Protected Overrides ReadOnly Property CreateParams() As CreateParams
        Get
            Dim cp As CreateParams = MyBase.CreateParams
            ' Adds WS_EX_COMPOSITED, so Windows paints the panel and its child controls together,
            ' bottom to top, with double buffering, which reduces flicker over the transparent
            ' background.
            cp.ExStyle = cp.ExStyle Or &H2000000
            Return cp
        End Get
    End Property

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

            ' A transparent background lets the parent show around the skin image that OnPaint
            ' draws.
            Me.BackColor = Color.Transparent

        Catch ex As Exception

        End Try
    End Sub


    Private Sub SetSkinImages()
        Try

            Dim skin As New Mse_LocalDB.mse_SkinProvider

            Dim opa As New Mse_LocalDB.OpacityFilter
            opa.opacityvalue = 0.2F


            _mse_control_Background = skin.GetBackGround(Mse_LocalDB.mse_BackGround.Background_Tras_Gradiente)
            _mse_control_ShadowBlack = skin.GetSkinWasdShadowBlack()
            ' The coloured hover shadow is built from the light colour in the first settings entry
            ' of the parent form, which must be a mse_Main_1024, then reduced to 0.2 opacity; if
            ' the cast fails the Catch leaves this image Nothing while the background and black
            ' shadow are already set.
            _mse_control_ShadowColor = opa.ExecuteFilter(skin.GetSkinWasdShadowColor(CType(Me.ParentForm, mse_Main_1024).clientUser.mseUserSettings(0).Skin_LightColor))

            opa.Dispose()
            opa = Nothing

            skin.Dispose()
            skin = Nothing

            Me.Invalidate()

        Catch ex As Exception

        End Try
    End Sub

    Protected Overrides Sub OnPaint(ByVal e As System.Windows.Forms.PaintEventArgs)
        Try

            Dim G As Graphics = e.Graphics

            G.SmoothingMode = Drawing2D.SmoothingMode.HighQuality
            G.CompositingQuality = Drawing2D.CompositingQuality.HighSpeed

            ' The drawing area takes the size of the background image, not of the control; before
            ' SetSkinImages has run the image is Nothing, this line throws and the Catch skips all
            ' drawing.
            Dim dRect As New Rectangle(0, 0, _mse_control_Background.Width, _mse_control_Background.Height)

            ' The shadow is drawn first so the background image is layered on top of it; the hover
            ' flag picks the coloured shadow or the black one.
            If _hover AndAlso _mse_control_ShadowColor IsNot Nothing Then
                G.DrawImage(_mse_control_ShadowColor, dRect)
            Else
                G.DrawImage(_mse_control_ShadowBlack, dRect)
            End If

            G.DrawImage(_mse_control_Background, dRect)

            'Corners
            G.DrawImage(_mse_TopLeft_Corner, dRect.Left + _marginCorner_small, dRect.Top + _marginCorner_small, _cornerWidth, _cornerHeight)
            ' Example for a 400x200 background: the top-right corner goes to x = 400 - 20 - 14 =
            ' 366, y = 6, and the bottom-left to x = 6, y = 200 - 20 - 14 = 166.
            G.DrawImage(_mse_TopRight_Corner, dRect.Right - _cornerWidth - _marginCorner_large, dRect.Top + _marginCorner_small, _cornerWidth, _cornerHeight)
            G.DrawImage(_mse_BottomLeft_Corner, dRect.Left + _marginCorner_small, dRect.Bottom - _cornerHeight - _marginCorner_large, _cornerWidth, _cornerHeight)
            G.DrawImage(_mse_BottomRight_Corner, dRect.Right - _cornerWidth - _marginCorner_large, dRect.Bottom - _cornerHeight - _marginCorner_large, _cornerWidth, _cornerHeight)

        Catch ex As Exception
        Finally
            ' Base painting sits in Finally, so the Paint event still fires when the custom
            ' drawing fails.
            MyBase.OnPaint(e)
        End Try
    End Sub

    ''' <summary>
    ''' Entry point for the host: skin images are loaded before the binding values, and the final
    ''' Invalidate repaints with both in place.
    ''' </summary>
    Public Sub InitClientValues()
        Try

            SetSkinImages()
            LoadKeyBinding_wasd()
            Me.Invalidate()

        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' True while LoadKeyBinding_wasd writes stored values into the child controls, so the change
    ''' events those writes trigger are not forwarded to the host as user edits.
    ''' </summary>
    Dim _loading As Boolean = False
    ''' <summary>
    ''' Actualizar el formulario con los valores de las preferencie
    ''' </summary>
    Public Sub LoadKeyBinding_wasd()
        Try

            _loading = True

            ' The direct parent must be a mse_submain_KeyBinding_PUBG; its stored bindings are
            ' copied in, and each picker receives its value and on-state before CheckStateON
            ' applies them.
            Dim data = CType(Me.Parent, mse_submain_KeyBinding_PUBG)._msePUBGKeyBinding
            Me.foward_color.numericValue = data.Foward_Color
            Me.foward_color._stateON = data.Foward_Color_ON
            Me.foward_color.CheckStateON()

            Me.foward_key.key = CType(data.Foward_Key, Keys)

            Me.backward_color.numericValue = data.Backward_Color
            Me.backward_color._stateON = data.Backward_Color_ON
            Me.backward_color.CheckStateON()

            Me.backward_key.key = CType(data.Backward_Key, Keys)

            Me.left_color.numericValue = data.StrafeLeft_Color
            Me.left_color._stateON = data.StrafeLeft_Color_ON
            Me.left_color.CheckStateON()

            Me.left_key.key = CType(data.StrafeLeft_Key, Keys)

            Me.right_color.numericValue = data.StrafeRight_Color
            Me.right_color._stateON = data.StrafeRight_Color_ON
            Me.right_color.CheckStateON()

            Me.right_key.key = CType(data.StrafeRight_Key, Keys)

            _loading = False

        Catch ex As Exception

        Finally
            _loading = False
        End Try
    End Sub

#Region "REGION_USER_ACTIONS"

    ''' <summary>
    ''' Cuando un objeto captura una tecla
    ''' </summary>
    Private Sub keylabel_Capture_Start(sender As mse_control_keylabel) Handles foward_key.Capture_Start, _
        backward_key.Capture_Start, left_key.Capture_Start, right_key.Capture_Start

        Try

            If Not _loading Then RaiseEvent Capture_Start(sender)

            Me.Invalidate()

        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Cuando el objeto deja de capturar una tecla
    ''' </summary>
    Private Sub keylabel_Capture_End(sender As mse_control_keylabel) Handles foward_key.Capture_End, _
        backward_key.Capture_End, left_key.Capture_End, right_key.Capture_End
        Try

            If Not _loading Then RaiseEvent Capture_End(sender)

            ' Ending a capture clears the hover highlight; MouseEnter sets it again when the
            ' cursor next enters the panel.
            _hover = False
            Me.Invalidate()

        Catch ex As Exception

        End Try
    End Sub


    ''' <summary>
    ''' Se emite cada vez que la tecla cambia
    ''' </summary>
    Private Sub control_Key_Changed(_key As Keys) Handles foward_key.Key_Changed, backward_key.Key_Changed, _
                                                            left_key.Key_Changed, right_key.Key_Changed

        Try

            If Not _loading Then RaiseEvent Key_Changed(_key)
            Me.Invalidate()

        Catch ex As Exception

        End Try
    End Sub


    ''' <summary>
    ''' Two-click confirmation driven by the label text: the first click switches it to the
    ''' question, the second applies the colour; leaving the label resets the text, so both clicks
    ''' must happen without leaving it. ToUpper makes the comparison ignore casing.
    ''' </summary>
    Private Sub lbl_clickAll_Click(sender As Object, e As EventArgs) Handles lbl_clickAll.Click
        Try

            If lbl_clickAll.Text.ToUpper = "CLICK TO ALL" Then

                lbl_clickAll.Text = "ARE YOU SURE?"

            ElseIf lbl_clickAll.Text.ToUpper = "ARE YOU SURE?" Then

                For Each item As Object In Me.Controls

                    ' Si el objeto es "mse_small_colorpicker"
                    If GetType(mse_small_colorpicker) Is item.GetType Then

                        If Not item Is sender Then

                            ' Actualizar los valores del "colorpicker"
                            CType(item, mse_small_colorpicker).numericValue = all_color.numericValue
                            CType(item, mse_small_colorpicker)._stateON = all_color._stateON
                            CType(item, mse_small_colorpicker).CheckStateON()

                        End If

                    End If

                Next

                ' Resetting the text means the next copy again needs two clicks.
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

    Dim _hover As Boolean = False

    Private Sub mse_control_Keybinding_wasd_MouseEnter(sender As Object, e As EventArgs) Handles Me.MouseEnter
        Try

            ' MouseLeave keeps _hover set while the cursor is over a child control, so returning
            ' from a child does not replay the sound or repaint.
            If Not _hover Then
                _hover = True


                ' The sound plays only when the first settings entry of the parent form, which
                ' must be a mse_Main_1024, enables interface sounds.
                If DirectCast(Me.ParentForm, DORMELIO.mse_Main_1024).clientUser.mseUserSettings(0).Sound_Interface Then
                    AudioProvider.Sound.PlayResource("hover", False)
                End If


                Me.Invalidate()
            End If

        Catch ex As Exception

        End Try
    End Sub

    Private Sub mse_control_Keybinding_wasd_MouseLeave(sender As Object, e As EventArgs) Handles Me.MouseLeave
        Try

            ' MouseLeave also fires when the cursor moves onto a child control; the cursor
            ' position is converted to client coordinates and tested against the panel so the
            ' highlight stays while it is still inside.
            If Me.DisplayRectangle.Contains(Me.PointToClient(Cursor.Position)) Then Exit Sub

            _hover = False
            Me.Invalidate()

        Catch ex As Exception

        End Try
    End Sub

    Private Sub color_value_changed(ByVal sender As DORMELIO.mse_small_colorpicker) Handles foward_color.Value_Changed, backward_color.Value_Changed, left_color.Value_Changed, right_color.Value_Changed
        Try

            If Not _loading Then RaiseEvent value_changed(sender)

        Catch ex As Exception

        End Try
    End Sub

    Private Sub mse_control_Keybinding_wasd_PUBG_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        Try
            Dim aProp As PropertyInfo = GetType(System.Windows.Forms.Control).GetProperty( _
                                "DoubleBuffered", BindingFlags.NonPublic Or BindingFlags.Instance)
            ' DoubleBuffered is protected on Control, so reflection sets it on each direct child;
            ' nested controls are untouched, and the inner Try lets a failure skip only that
            ' child.
            For Each c As Control In Me.Controls
                Try
                    aProp.SetValue(c, True, Nothing)
                Catch ex As Exception
                End Try
            Next
        Catch
        End Try

    End Sub

#End Region

#End Region

End Class
