Imports Mse_LocalDB

''' <summary>
''' Shows the three debug-view bindings (open, modifier and close), each a key label paired with a
''' colour picker, loaded from the parent panel's key-binding record and passed on to the host
''' through this control's own events. InitClientValues must be called once the control sits in its
''' parent and form, because it takes skin images from the form's user settings and then fills the
''' pickers and keys while _loading holds back outgoing events. Mouse enter and leave toggle _hover,
''' which OnPaint reads to choose the coloured or the black shadow. The "click to all" label copies
''' all_color onto every picker after a confirming second click.
''' </summary>
Public Class mse_control_Keybinding_debug_CSGO

#Region "Effects: CSGO color text + rounded corners + shadow"

    '_mse prefix to avoid name collisions in case that Control is inherite
    Private _mse_control_Background As Image = Nothing
    ''' <summary>
    ''' Both shadows are filled by SetSkinImages; the coloured one is built from the user's light
    ''' colour and passed through a 0.2 opacity filter.
    ''' </summary>
    Private _mse_control_ShadowBlack As Image = Nothing
    Private _mse_control_ShadowColor As Image = Nothing
    Public _mse_lightON As Boolean = False
    ''' <summary>
    ''' Corner overlays that OnPaint draws over the background; nothing in this class assigns them.
    ''' </summary>
    Public _mse_TopRight_Corner As Image = Nothing
    Public _mse_TopLeft_Corner As Image = Nothing
    Public _mse_BottomRight_Corner As Image = Nothing
    Public _mse_BottomLeft_Corner As Image = Nothing
    ''' <summary>
    ''' Corner offsets inset from the background's edges: with a 400x200 background the top-right
    ''' corner lands at x = 400 - 20 - 14 = 366, y = 6, and the bottom-left at x = 6, y = 200 - 20 -
    ''' 14 = 166.
    ''' </summary>
    Private _marginCorner_small As Integer = 6
    Private _marginCorner_large As Integer = 14
    Private _cornerWidth As Integer = 20
    Private _cornerHeight As Integer = 20

    Private Const CS_DROPSHADOW As Integer = &H20000

    Protected Overrides ReadOnly Property CreateParams() As CreateParams
        Get
            Dim cp As CreateParams = MyBase.CreateParams
            ' WS_EX_COMPOSITED paints this window and its children bottom to top with double
            ' buffering, which cuts flicker where transparent children sit over the skinned
            ' background.
            cp.ExStyle = cp.ExStyle Or &H2000000    ' WS_EX_COMPOSITED
            Return cp
        End Get
    End Property

    Public Sub New()

        ' Esta llamada es exigida por el diseñador.
        InitializeComponent()

        ' Agregue cualquier inicialización después de la llamada a InitializeComponent().
        Me.SetStyle(CType(0, ControlStyles), True)
        Me.UpdateStyles()

        Init_mse_control()

    End Sub

    Private Sub Init_mse_control()
        Try
            ' Replaces the designer's ControlDarkDark so the parent shows through wherever the
            ' skin images leave gaps.
            Me.BackColor = Color.Transparent
        Catch ex As Exception
        End Try
    End Sub

    Private Sub SetSkinImages()
        Dim skinP As Mse_LocalDB.mse_SkinProvider = Nothing
        Dim opacity_Filter As OpacityFilter = Nothing
        Try
            skinP = New Mse_LocalDB.mse_SkinProvider
            opacity_Filter = New OpacityFilter
            opacity_Filter.opacityvalue = 0.2F
            _mse_control_Background = skinP.GetBackGround(Mse_LocalDB.mse_BackGround.background_sub)
            _mse_control_ShadowBlack = skinP.GetSkinDebugShadowBlack()
            ' Needs ParentForm to be mse_Main_1024 with at least one settings entry; otherwise the
            ' exception is swallowed, the coloured shadow stays Nothing and every later paint
            ' falls through to the Catch.
            _mse_control_ShadowColor = opacity_Filter.ExecuteFilter(skinP.GetSkinDebugShadowColor(CType(Me.ParentForm, mse_Main_1024).clientUser.mseUserSettings(0).Skin_LightColor))
            ' The helpers are disposed once used; the images they returned stay held in the
            ' fields.
            Me.Invalidate()
        Catch ex As Exception
        Finally
            If opacity_Filter IsNot Nothing Then opacity_Filter.Dispose()
            opacity_Filter = Nothing
            If skinP IsNot Nothing Then skinP.Dispose()
            skinP = Nothing
        End Try
    End Sub

    Protected Overrides Sub OnPaint(e As PaintEventArgs)
        Try
            Dim g As Graphics = e.Graphics
            g.SmoothingMode = Drawing2D.SmoothingMode.HighQuality
            g.CompositingQuality = Drawing2D.CompositingQuality.HighSpeed
            ' Sized from the background image rather than the control; while the background is
            ' Nothing this line throws, the Catch skips all skin drawing and only the base paint
            ' runs.
            Dim destRect As New Rectangle(0, 0, _mse_control_Background.Width, _mse_control_Background.Height)
            If _hover Then
                g.DrawImage(_mse_control_ShadowColor, destRect)
            Else
                g.DrawImage(_mse_control_ShadowBlack, destRect)
            End If
            g.DrawImage(_mse_control_Background, destRect)

            g.DrawImage(_mse_TopLeft_Corner, destRect.Left + _marginCorner_small, destRect.Top + _marginCorner_small, _cornerWidth, _cornerHeight)
            g.DrawImage(_mse_TopRight_Corner, destRect.Right - _cornerWidth - _marginCorner_large, destRect.Top + _marginCorner_small, _cornerWidth, _cornerHeight)
            g.DrawImage(_mse_BottomLeft_Corner, destRect.Left + _marginCorner_small, destRect.Bottom - _cornerHeight - _marginCorner_large, _cornerWidth, _cornerHeight)
            g.DrawImage(_mse_BottomRight_Corner, destRect.Right - _cornerWidth - _marginCorner_large, destRect.Bottom - _cornerHeight - _marginCorner_large, _cornerWidth, _cornerHeight)

        Catch ex As Exception
        Finally
            ' In Finally so the Paint event is still raised when skin drawing fails.
            MyBase.OnPaint(e)
        End Try
    End Sub

#End Region

#Region "Interface: KeyBinding Debug"

    Public Sub InitClientValues()
        Try
            ' Skin first, then bindings; SetSkinImages swallows its own errors, so the bindings
            ' still load without a skin.
            Call SetSkinImages()
            Call LoadKeyBinding_Debug()
            Me.Invalidate()
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' While True, the handlers below do not re-raise picker and key events, so pushing stored
    ''' values in is not reported to the host as user edits.
    ''' </summary>
    Private _loading As Boolean = False
    Private Sub LoadKeyBinding_Debug()

        Try
            _loading = True

            ' Needs Parent to be mse_submain_KeyBinding_CSGO; if any step throws, the Finally still
            ' clears _loading, so later picker and key events are re-raised.
            Dim clientKeyBinding As MseService.mseCSGOKeyBindingDto = CType(Me.Parent, mse_submain_KeyBinding_CSGO)._mseCSGOKeyBinding

            open_color.numericValue = clientKeyBinding.Debug_Color
            ' _stateON has to be assigned before CheckStateON, which applies it to the picker.
            open_color._stateON = clientKeyBinding.Debug_Color_ON
            open_color.CheckStateON()
            open_key.key = clientKeyBinding.Debug_Key

            modifier_color.numericValue = clientKeyBinding.Debug_Modifier_Color
            modifier_color._stateON = clientKeyBinding.Debug_Modifier_Color_ON
            modifier_color.CheckStateON()
            modifier_key.key = clientKeyBinding.Debug_Modifier_Key

            close_color.numericValue = clientKeyBinding.Debug_Close_Color
            close_color._stateON = clientKeyBinding.Debug_Close_Color_ON
            close_color.CheckStateON()
            close_key.key = clientKeyBinding.Debug_Close_Key

            _loading = False
        Catch ex As Exception
        Finally
            _loading = False
        End Try

    End Sub

#End Region

#Region "Control: Key Bind events"

    Public Event Capture_End(sender As mse_control_keylabel)
    Private Sub keylabel_Capture_Start(sender As mse_control_keylabel) Handles _
        open_key.Capture_Start,
        modifier_key.Capture_Start,
        close_key.Capture_Start

        Try
            If Not _loading Then RaiseEvent Capture_Start(sender)

            Me.Invalidate()
        Catch ex As Exception
        End Try
    End Sub


    ''' <summary>
    ''' Each handler raises the event of its own name, even though the declarations sit beside the
    ''' opposite handlers.
    ''' </summary>
    Public Event Capture_Start(sender As mse_control_keylabel)
    Private Sub keylabel_Capture_End(sender As mse_control_keylabel) Handles _
        open_key.Capture_End,
        modifier_key.Capture_End,
        close_key.Capture_End

        Try
            If Not _loading Then RaiseEvent Capture_End(sender)

            ' Once a capture ends the shadow goes back to black until the mouse enters again.
            _hover = False

            Me.Invalidate()
        Catch ex As Exception
        End Try
    End Sub

    Public Event Key_Changed(_key As Keys)
    Private Sub control_Key_Changed(_key As Keys) Handles _
        open_key.Key_Changed,
        modifier_key.Key_Changed,
        close_key.Key_Changed

        Try
            If Not _loading Then RaiseEvent Key_Changed(_key)
            Me.Invalidate()
        Catch ex As Exception
        End Try
    End Sub

    Private Sub lbl_clickAll_Click(sender As Object, e As System.EventArgs) Handles lbl_clickAll.Click
        Try
            ' The label's text is the state: the first click asks for confirmation and only a
            ' second click applies the copy.
            If lbl_clickAll.Text.ToUpper = "CLICK TO ALL" Then
                lbl_clickAll.Text = "ARE YOU SURE?"
            ElseIf lbl_clickAll.Text.ToUpper = "ARE YOU SURE?" Then
                ' Only direct children of exactly this type are matched, so all_color is included
                ' too and simply gets its own values back.
                For Each ct As Object In Me.Controls
                    If GetType(mse_small_colorpicker) Is ct.GetType Then
                        If Not ct Is sender Then
                            CType(ct, mse_small_colorpicker).numericValue = all_color.numericValue
                            CType(ct, mse_small_colorpicker)._stateON = all_color._stateON
                            CType(ct, mse_small_colorpicker).CheckStateON()
                        End If
                    End If
                Next
                lbl_clickAll.Text = "CLICK TO ALL"
            End If
        Catch ex As Exception
        End Try
    End Sub

    Private Sub lbl_clickAll_MouseLeave(sender As Object, e As System.EventArgs) Handles lbl_clickAll.MouseLeave
        Try
            ' Moving off the label drops a pending confirmation, so a later single click only asks
            ' again.
            lbl_clickAll.Text = "CLICK TO ALL"
        Catch ex As Exception
        End Try
    End Sub

    Private _hover As Boolean = False
    Private Sub mse_control_Keybinding_debug_MouseEnter(sender As Object, e As System.EventArgs) Handles Me.MouseEnter
        Try
            ' The guard stops repeated enter events from replaying the hover sound and repainting.
            If Not _hover Then
                _hover = True
                If CType(Me.ParentForm, mse_Main_1024).clientUser.mseUserSettings(0).Sound_Interface Then Mse_LocalDB.AudioProvider.Sound.PlayResource("hover", False)
                Me.Invalidate()
            End If
        Catch ex As Exception
        End Try
    End Sub

    Private Sub mse_control_Keybinding_debug_MouseLeave(sender As Object, e As System.EventArgs) Handles MyBase.MouseLeave
        Try
            ' MouseLeave also fires when the pointer moves onto a child control; if the cursor is
            ' still inside the client area the hover highlight is kept.
            If Me.DisplayRectangle.Contains(Me.PointToClient(Cursor.Position)) Then Exit Sub

            _hover = False
            Me.Invalidate()
        Catch ex As Exception
        End Try
    End Sub

    Public Event value_changed(sender As mse_small_colorpicker)
    Private Sub color_value_changed(sender As mse_small_colorpicker) Handles _
        open_color.Value_Changed,
        modifier_color.Value_Changed,
        close_color.Value_Changed

        Try
            If Not _loading Then RaiseEvent value_changed(sender)
        Catch ex As Exception
        End Try
    End Sub

#End Region

    Private Sub mse_control_Keybinding_debug_CSGO_Load(sender As Object, e As EventArgs) Handles Me.Load
        Try
            ' on form OnLoad
            Dim doubleBuffer As System.Reflection.PropertyInfo = GetType(Control).GetProperty("DoubleBuffered", System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.NonPublic)
            ' DoubleBuffered is protected, so reflection sets it on each direct child; the inner
            ' Try lets one failure leave the other children unaffected.
            For Each c As Control In Me.Controls
                Try
                    doubleBuffer.SetValue(c, True, Nothing)
                Catch ex As Exception
                End Try
            Next c
        Catch ex As Exception
        End Try
    End Sub

End Class
