Imports Mse_LocalDB.clientsocket_dto
Imports Mse_LocalDB.dbTypes

''' <summary>
''' Hosts six loadout slots, each a colour picker plus a key label, and forwards their changes to
''' the host. Child events are swallowed while _loading is set, so values pushed in by
''' LoadKeyBinding_ski are not reported back as user edits.
''' </summary>
Public Class mse_control_Keybinding_ski_BF3
    Public Event value_changed(sender As mse_small_colorpicker)
    ''' <summary>
    ''' Carries only the new key value, not the label that changed, so a listener cannot tell from
    ''' this event which slot was rebound.
    ''' </summary>
    Public Event Key_Changed(_key As Keys)
    Public Event Capture_Start(sender As mse_control_keylabel)
    Public Event Capture_End(sender As mse_control_keylabel)


    Protected Overrides ReadOnly Property CreateParams() As CreateParams
        Get
            Dim cp As CreateParams = MyBase.CreateParams
            ' &H2000000 is WS_EX_COMPOSITED, which paints the control and its children together in
            ' one bottom-to-top pass and reduces flicker behind the transparent child controls.
            cp.ExStyle = cp.ExStyle Or &H2000000
            Return cp
        End Get
    End Property

#Region "Properties_and_Var"

    Private _mse_control_Background As Image = Nothing
    Private _mse_control_ShadowBlack As Image = Nothing
    Private _mse_control_ShadowColor As Image = Nothing
    ''' <summary>
    ''' The four public corner images below are never assigned in this class, yet OnPaint draws all
    ''' of them.
    ''' </summary>
    Public _mse_lightON As Boolean = False
    Public _mse_TopRight_Corner As Image = Nothing
    Public _mse_TopLeft_Corner As Image = Nothing
    Public _mse_BottomRight_Corner As Image = Nothing
    Public _mse_BottomLeft_Corner As Image = Nothing
    ''' <summary>
    ''' The small margin offsets the corners from the left and top edges, and the large one from the
    ''' right and bottom edges.
    ''' </summary>
    Private _marginCorner_small As Integer = 6
    Private _marginCorner_large As Integer = 14
    Private _cornerWidth As Integer = 20
    Private _cornerHeight As Integer = 20
    Private Const CS_DROPSHADOW As Integer = 131072
    ''' <summary>
    ''' Stays True while LoadKeyBinding_ski copies stored values into the children; every forwarding
    ''' handler checks it before raising.
    ''' </summary>
    Private _loading As Boolean = False
    ''' <summary>
    ''' Selects the coloured shadow over the black one in OnPaint; it is set on mouse enter and
    ''' cleared on a real leave or at the end of a key capture.
    ''' </summary>
    Private _hover As Boolean = False

#End Region

    Public Sub New()

        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.

        Me.SetStyle(CType(0, ControlStyles), True)
        Me.UpdateStyles()

        ' Clears the background to Transparent so the skin images drawn in OnPaint show behind the
        ' children.
        Init_mse_control()

    End Sub

    Private Sub Init_mse_control()
        Try

            Me.BackColor = Color.Transparent

        Catch ex As Exception

        End Try
    End Sub

    Private Sub SetSkinImages()

        Dim mySkinProvider As Mse_LocalDB.mse_SkinProvider = Nothing
        Dim myFilter As Mse_LocalDB.OpacityFilter = Nothing

        Try

            mySkinProvider = New Mse_LocalDB.mse_SkinProvider
            myFilter = New Mse_LocalDB.OpacityFilter()
            ' The coloured shadow is drawn at 20% opacity, so the hover glow stays faint.
            myFilter.opacityvalue = 0.2F

            _mse_control_Background = mySkinProvider.GetBackGround(Mse_LocalDB.mse_BackGround.Keybinding_small_vertical)
            _mse_control_ShadowBlack = mySkinProvider.GetSkinskiShadowBlack
            ' The light colour comes from the first user-settings entry of the parent form, so
            ' this only works once the control sits on an mse_Main_1024 form.
            _mse_control_ShadowColor = myFilter.ExecuteFilter(mySkinProvider.GetSkinskiShadowColor(DirectCast(Me.ParentForm, mse_Main_1024).clientUser.mseUserSettings(0).Skin_LightColor))

            myFilter.Dispose()
            myFilter = Nothing
            mySkinProvider.Dispose()
            mySkinProvider = Nothing

            Me.Invalidate()

        Catch ex As Exception

        Finally
            If myFilter IsNot Nothing Then myFilter.Dispose()
            If mySkinProvider IsNot Nothing Then mySkinProvider.Dispose()
        End Try

    End Sub

    Protected Overrides Sub OnPaint(ByVal e As System.Windows.Forms.PaintEventArgs)

        Try

            Dim g As Graphics = e.Graphics
            g.SmoothingMode = Drawing2D.SmoothingMode.HighQuality
            g.CompositingQuality = Drawing2D.CompositingQuality.HighSpeed
            ' The drawing area is sized from the background image, not from the control. For
            ' example, with a 425x250 background the top-right corner is drawn at x = 425 - 20 -
            ' 14 = 391 and the bottom corners at y = 250 - 20 - 14 = 216.
            Dim rect As Rectangle = New Rectangle(0, 0, _mse_control_Background.Width, _mse_control_Background.Height)

            ' The shadow is drawn first so the background image covers it except where its edges
            ' show through.
            If _hover Then
                g.DrawImage(_mse_control_ShadowColor, rect)
            Else
                g.DrawImage(_mse_control_ShadowBlack, rect)
            End If

            'Background
            g.DrawImage(_mse_control_Background, rect)

            'Corners
            g.DrawImage(_mse_TopLeft_Corner, rect.Left + _marginCorner_small, rect.Top + _marginCorner_small, _cornerWidth, _cornerHeight)
            g.DrawImage(_mse_TopRight_Corner, rect.Right - _cornerWidth - _marginCorner_large, rect.Top + _marginCorner_small, _cornerWidth, _cornerHeight)
            g.DrawImage(_mse_BottomLeft_Corner, rect.Left + _marginCorner_small, rect.Bottom - _cornerHeight - _marginCorner_large, _cornerWidth, _cornerHeight)
            g.DrawImage(_mse_BottomRight_Corner, rect.Right - _cornerWidth - _marginCorner_large, rect.Bottom - _cornerHeight - _marginCorner_large, _cornerWidth, _cornerHeight)

        Catch ex As Exception

        Finally
            ' Runs even when drawing fails, so the base painting and the Paint event still happen.
            MyBase.OnPaint(e)
        End Try

    End Sub

    ''' <summary>
    ''' Entry point for the host. Skin images need the parent form and the stored bindings need the
    ''' parent panel, so it must run after the control has been placed in both.
    ''' </summary>
    Public Sub InitClientValues()

        Try

            SetSkinImages()
            LoadKeyBinding_ski()
            Me.Invalidate()

        Catch ex As Exception

        End Try

    End Sub

    Public Sub LoadKeyBinding_ski()
        Try

            _loading = True

            ' The stored bindings are read straight from the parent panel, which must be an
            ' mse_submain_KeySubMacro_BF3.
            Dim _temp_mseKeyBindingSki As MseService.mseBF3KeyBindingDto = DirectCast(Me.Parent, mse_submain_KeySubMacro_BF3)._mseBF3KeyBinding

            ' For each slot the order is value, on/off state, then CheckStateON, so the picker
            ' refreshes its on/off display after both are set.
            primary_color.numericValue = _temp_mseKeyBindingSki.Primary_Color
            primary_color._stateON = _temp_mseKeyBindingSki.Primary_Color_ON
            primary_color.CheckStateON()
            ' The stored integer is cast straight to Keys with no range check.
            primary_key.key = CType(_temp_mseKeyBindingSki.Primary_Key, Keys)

            secondary_color.numericValue = _temp_mseKeyBindingSki.Secondary_Color
            secondary_color._stateON = _temp_mseKeyBindingSki.Secondary_Color_ON
            secondary_color.CheckStateON()
            secondary_key.key = CType(_temp_mseKeyBindingSki.Secondary_Key, Keys)

            gadget1_color.numericValue = _temp_mseKeyBindingSki.GadgetOne_Color
            gadget1_color._stateON = _temp_mseKeyBindingSki.GadgetOne_Color_ON
            gadget1_color.CheckStateON()
            gadget1_key.key = CType(_temp_mseKeyBindingSki.GadgetOne_Key, Keys)

            gadget2_color.numericValue = _temp_mseKeyBindingSki.GadgetTwo_Color
            gadget2_color._stateON = _temp_mseKeyBindingSki.GadgetTwo_Color_ON
            gadget2_color.CheckStateON()
            gadget2_key.key = CType(_temp_mseKeyBindingSki.GadgetTwo_Key, Keys)

            grenade_color.numericValue = _temp_mseKeyBindingSki.Grenade_Color
            grenade_color._stateON = _temp_mseKeyBindingSki.Grenade_Color_ON
            grenade_color.CheckStateON()
            grenade_key.key = CType(_temp_mseKeyBindingSki.Grenade_Key, Keys)

            knife_color.numericValue = _temp_mseKeyBindingSki.Knife_Color
            knife_color._stateON = _temp_mseKeyBindingSki.Knife_Color_ON
            knife_color.CheckStateON()
            knife_key.key = CType(_temp_mseKeyBindingSki.Knife_Key, Keys)

            _loading = False

        Catch ex As Exception

        Finally
            _loading = False
        End Try
    End Sub

    Private Sub keylabel_Capture_Start(sender As mse_control_keylabel) Handles knife_key.Capture_Start, gadget2_key.Capture_Start, grenade_key.Capture_Start, gadget1_key.Capture_Start, secondary_key.Capture_Start, primary_key.Capture_Start
        Try

            If _loading = False Then
                RaiseEvent Capture_Start(sender)
            End If

            ' Repaints whether or not the event was forwarded.
            Me.Invalidate()

        Catch ex As Exception

        End Try
    End Sub

    Private Sub keylabel_Capture_End(sender As mse_control_keylabel) Handles knife_key.Capture_End, gadget2_key.Capture_End, grenade_key.Capture_End, gadget1_key.Capture_End, secondary_key.Capture_End, primary_key.Capture_End
        Try

            If _loading = False Then
                RaiseEvent Capture_End(sender)
            End If

            ' Ends any hover glow after a capture, because the mouse may have left during capture
            ' without the leave handler clearing it.
            _hover = False
            Me.Invalidate()

        Catch ex As Exception

        End Try
    End Sub

    Private Sub control_Key_Changed(_key As System.Windows.Forms.Keys) Handles knife_key.Key_Changed, gadget2_key.Key_Changed, grenade_key.Key_Changed, gadget1_key.Key_Changed, secondary_key.Key_Changed, primary_key.Key_Changed
        Try

            If _loading = False Then
                RaiseEvent Key_Changed(_key)
            End If

            Me.Invalidate()

        Catch ex As Exception

        End Try
    End Sub

    Private Sub lbl_clickAll_Click(sender As Object, e As EventArgs) Handles lbl_clickAll.Click
        Try

            ' Two-click confirmation: the first click only changes the caption, and the second
            ' click, while it reads "ARE YOU SURE?", applies the colour. The comparison uses
            ' ToUpper, so the caption's case does not matter.
            If lbl_clickAll.Text.ToUpper = "CLICK TO ALL" Then
                lbl_clickAll.Text = "ARE YOU SURE?"
            ElseIf lbl_clickAll.Text.ToUpper = "ARE YOU SURE?" Then
                For Each _control As Control In Me.Controls
                    ' The exact type match skips subclasses. all_color itself also matches and is
                    ' simply reassigned its own values.
                    If _control.GetType Is GetType(mse_small_colorpicker) Then

                        If Not _control Is sender Then
                            ' Each changed picker may raise Value_Changed, which
                            ' color_value_changed forwards to the host because _loading is False
                            ' here.
                            DirectCast(_control, mse_small_colorpicker).numericValue = all_color.numericValue
                            DirectCast(_control, mse_small_colorpicker)._stateON = all_color._stateON
                            DirectCast(_control, mse_small_colorpicker).CheckStateON()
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
            ' Leaving the label cancels a pending confirmation, so a later click starts over at
            ' the first step.
            lbl_clickAll.Text = "CLICK TO ALL"
        Catch ex As Exception

        End Try
    End Sub

    Private Sub mse_control_Keybinding_wasd_MouseEnter(sender As Object, e As EventArgs) Handles MyBase.MouseEnter
        Try

            If _hover = False Then
                _hover = True

                ' The hover sound plays only once per entry, because the _hover check above blocks
                ' repeats.
                If DirectCast(Me.ParentForm, mse_Main_1024).clientUser.mseUserSettings(0).Sound_Interface Then
                    Mse_LocalDB.AudioProvider.Sound.PlayResource("hover", False)
                End If

                Me.Invalidate()
            End If

        Catch ex As Exception

        End Try
    End Sub

    Private Sub mse_control_Keybinding_wasd_MouseLeave(sender As Object, e As EventArgs) Handles MyBase.MouseLeave
        Try

            ' MouseLeave also fires when the cursor moves onto a child control, so the hover is
            ' cleared only when the cursor is truly outside the panel.
            If Not Me.DisplayRectangle.Contains(Me.PointToClient(Cursor.Position)) Then
                _hover = False
                Me.Invalidate()
            End If

        Catch ex As Exception

        End Try
    End Sub

    Private Sub color_value_changed(sender As mse_small_colorpicker) Handles knife_color.Value_Changed, gadget2_color.Value_Changed, grenade_color.Value_Changed, gadget1_color.Value_Changed, secondary_color.Value_Changed, primary_color.Value_Changed
        Try

            If _loading = False Then
                RaiseEvent value_changed(sender)
            End If

        Catch ex As Exception

        End Try
    End Sub

    Private Sub mse_control_Keybinding_ski_BF3_Load(sender As Object, e As EventArgs) Handles Me.Load
        Try

            ' DoubleBuffered is a protected property of Control, so it is reached through
            ' reflection with NonPublic binding flags to turn it on for children.
            Dim _propertyInfo As Reflection.PropertyInfo = GetType(Control).GetProperty("DoubleBuffered", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic)

            ' Only direct children are covered; controls nested inside them keep their own
            ' setting.
            For Each ctl As Control In Me.Controls
                ' Each child has its own Try, so one failure does not stop the remaining children
                ' from being set.
                Try
                    _propertyInfo.SetValue(ctl, True, Nothing)
                Catch ex As Exception

                End Try

            Next

        Catch ex As Exception

        End Try
    End Sub
End Class
