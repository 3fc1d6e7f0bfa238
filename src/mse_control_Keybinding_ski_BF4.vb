Imports DORMELIO.MseService
Imports Mse_LocalDB
''' <summary>
''' Hosts six loadout slots, each pairing a colour picker with a key label, and paints a skinned
''' frame behind them. InitClientValues must run once the control sits in its parent panel on the
''' main form. It loads the skin images from the main form's user settings and the slot values from
''' the parent panel's binding object. The _loading flag stops that load from surfacing as change
''' events. Child key, capture and colour events are re-raised through this control's own events,
''' and _hover chooses which shadow the paint pass draws.
''' </summary>
Public Class mse_control_Keybinding_ski_BF4



    ''' <summary>
    ''' Forwarded from the child pickers and key labels by the handlers below, and never raised
    ''' while _loading is True.
    ''' </summary>
    Public Event value_changed(ByVal sender As mse_small_colorpicker)
    Public Event Key_Changed(ByVal _key As System.Windows.Forms.Keys)
    Public Event Capture_Start(ByVal sender As mse_control_keylabel)
    Public Event Capture_End(ByVal sender As mse_control_keylabel)
    ''' <summary>
    ''' Filled by SetSkinImages. Until then OnPaint fails on the Nothing background, swallows the
    ''' error and draws none of its own layers.
    ''' </summary>
    Dim _mse_control_Background As Image = Nothing
    Dim _mse_control_ShadowBlack As Image = Nothing
    Dim _mse_control_ShadowColor As Image = Nothing
    Public _mse_lightON As Boolean = False

    ''' <summary>
    ''' Drawn at the four corners by OnPaint. This class never assigns them, so code outside it must
    ''' set them before the frame can paint.
    ''' </summary>
    Public _mse_TopRight_Corner As Image = Nothing
    Public _mse_TopLeft_Corner As Image = Nothing
    Public _mse_BottomRight_Corner As Image = Nothing
    Public _mse_BottomLeft_Corner As Image = Nothing

    ''' <summary>
    ''' Corner insets: the left and top edges use the small margin, the right and bottom edges the
    ''' large one, and each corner image is scaled to 20 by 20.
    ''' </summary>
    Dim _marginCorner_small As Integer = 6
    Dim _marginCorner_large As Integer = 14
    Dim _cornerWidth As Integer = 20
    Dim _cornerHeight As Integer = 20

    Private Const CS_DROPSHADOW = &H20000


    ''' <summary>
    ''' _loading mutes the forwarded events while LoadKeyBinding_ski writes values, and _hover
    ''' remembers that the pointer is over the panel so the hover sound plays once per entry.
    ''' </summary>
    Private _loading As Boolean = False
    Private _hover As Boolean = False

    Protected Overrides ReadOnly Property CreateParams() As System.Windows.Forms.CreateParams
        Get
            Dim cp As CreateParams = MyBase.CreateParams
            ' Adds WS_EX_COMPOSITED, so Windows paints this control and its children in one
            ' double-buffered pass, which reduces flicker under the transparent children.
            cp.ExStyle = cp.ExStyle Or &H2000000
            Return cp
        End Get
    End Property

    Public Sub New()

        ' Appel requis par le concepteur.
        InitializeComponent()

        ' Ajoutez une initialisation quelconque après l'appel InitializeComponent().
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
    ''' Needs ParentForm to be an mse_Main_1024. If the cast fails, the exception is swallowed and
    ''' the images keep their previous values.
    ''' </summary>
    Private Sub SetSkinImages()
        Try
            Dim _skin As New mse_SkinProvider
            Dim _op As New OpacityFilter
            _op.opacityvalue = 0.2

            _mse_control_Background = _skin.GetBackGround(mse_BackGround.Background_04)
            _mse_control_ShadowBlack = _skin.GetSkinskiShadowBlack
            ' The coloured shadow is tinted with the light colour from the first user-settings
            ' entry and filtered to 0.2 opacity, so the hover glow stays faint.
            _mse_control_ShadowColor = _op.ExecuteFilter(_skin.GetSkinskiShadowColor(CType(ParentForm, mse_Main_1024).clientUser.mseUserSettings(0).Skin_LightColor))

            _op.Dispose()
            _op = Nothing
            _skin.Dispose()
            _skin = Nothing
            Me.Invalidate()
        Catch ex As Exception
        End Try
    End Sub

    Protected Overrides Sub OnPaint(ByVal e As System.Windows.Forms.PaintEventArgs)

        Try

            Dim g As Graphics = e.Graphics

            g.SmoothingMode = Drawing2D.SmoothingMode.HighQuality
            g.CompositingQuality = Drawing2D.CompositingQuality.HighSpeed

            ' Every layer is scaled into a rectangle the size of the background image, not the
            ' control, so the skin image decides the painted area.
            Dim rectSource As New Rectangle(0, 0, _mse_control_Background.Width,
                                            _mse_control_Background.Height)


            ' The shadow goes down first and the background is drawn over it, so only the shadow's
            ' uncovered parts show.
            If _hover Then
                g.DrawImage(_mse_control_ShadowColor, rectSource)
            Else
                g.DrawImage(_mse_control_ShadowBlack, rectSource)
            End If

            g.DrawImage(_mse_control_Background, rectSource)


            ' For a 425 by 250 background, the top-left corner sits at (6, 6), the top-right at x
            ' = 425 − 20 − 14 = 391, and the bottom row at y = 250 − 20 − 14 = 216.
            g.DrawImage(_mse_TopLeft_Corner, rectSource.Left + _marginCorner_small, rectSource.Top + _marginCorner_small, _cornerWidth, _cornerHeight)
            g.DrawImage(_mse_TopRight_Corner, rectSource.Right - _cornerWidth - _marginCorner_large, rectSource.Top + _marginCorner_small, _cornerWidth, _cornerHeight)

            g.DrawImage(_mse_BottomLeft_Corner, rectSource.Left + _marginCorner_small, rectSource.Bottom - _cornerHeight - _marginCorner_large, _cornerWidth, _cornerHeight)
            g.DrawImage(_mse_BottomRight_Corner, rectSource.Right - _cornerWidth - _marginCorner_large, rectSource.Bottom - _cornerHeight - _marginCorner_large, _cornerWidth, _cornerHeight)


        Catch ex As Exception

        Finally
            ' Placed in Finally so base painting and any Paint handlers still run when a layer is
            ' missing.
            MyBase.OnPaint(e)
        End Try

    End Sub

    ''' <summary>
    ''' The skin is loaded before the bindings, and the redraw comes last so the new images appear.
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
            ' Requires Parent to be an mse_submain_KeySubMacro_BF4 holding the binding object.
            Dim _mKeyBinding As mseBF4KeyBindingDto = (CType(Me.Parent, mse_submain_KeySubMacro_BF4))._mseBF4KeyBinding

            ' Each slot gets its numeric colour and on-flag before CheckStateON is called, and
            ' then its key.
            primary_color.numericValue = _mKeyBinding.Primary_Color
            primary_color._stateON = _mKeyBinding.Primary_Color_ON
            primary_color.CheckStateON()
            primary_key.key = _mKeyBinding.Primary_Key

            secondary_color.numericValue = _mKeyBinding.Secondary_Color
            secondary_color._stateON = _mKeyBinding.Secondary_Color_ON
            secondary_color.CheckStateON()
            secondary_key.key = _mKeyBinding.Secondary_Key

            gadget1_color.numericValue = _mKeyBinding.GadgetOne_Color
            gadget1_color._stateON = _mKeyBinding.GadgetOne_Color_ON
            gadget1_color.CheckStateON()
            gadget1_key.key = _mKeyBinding.GadgetOne_Key

            gadget2_color.numericValue = _mKeyBinding.GadgetTwo_Color
            gadget2_color._stateON = _mKeyBinding.GadgetTwo_Color_ON
            gadget2_color.CheckStateON()
            gadget2_key.key = _mKeyBinding.GadgetTwo_Key

            grenade_color.numericValue = _mKeyBinding.Grenade_Color
            grenade_color._stateON = _mKeyBinding.Grenade_Color_ON
            grenade_color.CheckStateON()
            grenade_key.key = _mKeyBinding.Grenade_Key

            knife_color.numericValue = _mKeyBinding.Knife_Color
            knife_color._stateON = _mKeyBinding.Knife_Color_ON
            knife_color.CheckStateON()
            knife_key.key = _mKeyBinding.Knife_Key

        Catch ex As Exception
        Finally
            _loading = False
        End Try
    End Sub

    Private Sub keylabel_Capture_Start(sender As mse_control_keylabel) Handles knife_key.Capture_Start, gadget2_key.Capture_Start, grenade_key.Capture_Start, gadget1_key.Capture_Start, secondary_key.Capture_Start, primary_key.Capture_Start
        Try
            If Not _loading Then
                RaiseEvent Capture_Start(sender)

            End If
            ' Redraws even when the event was muted during loading.
            Me.Invalidate()
        Catch ex As Exception

        End Try
    End Sub

    Private Sub keylabel_Capture_End(sender As mse_control_keylabel) Handles knife_key.Capture_End, gadget2_key.Capture_End, grenade_key.Capture_End, gadget1_key.Capture_End, secondary_key.Capture_End, primary_key.Capture_End
        Try
            If Not _loading Then
                RaiseEvent Capture_End(sender)
            End If
            ' Ending a capture also clears the hover shadow.
            _hover = False
            Me.Invalidate()
        Catch ex As Exception

        End Try
    End Sub

    Private Sub control_Key_Changed(ByVal _key As System.Windows.Forms.Keys) Handles knife_key.Key_Changed, gadget2_key.Key_Changed, grenade_key.Key_Changed, gadget1_key.Key_Changed, secondary_key.Key_Changed, primary_key.Key_Changed
        Try
            If Not _loading Then
                RaiseEvent Key_Changed(_key)
            End If
            Me.Invalidate()
        Catch ex As Exception

        End Try
    End Sub

    Private Sub lbl_clickAll_Click(sender As Object, e As EventArgs) Handles lbl_clickAll.Click
        Try
            ' A two-click confirmation held in the label text: the first click asks, and only a
            ' second click before the pointer leaves applies the colour.
            If lbl_clickAll.Text.ToUpper = "CLICK TO ALL" Then
                lbl_clickAll.Text = "ARE YOU SURE?"
            ElseIf lbl_clickAll.Text.ToUpper = "ARE YOU SURE?" Then
                For Each ctrl As Object In Me.Controls
                    ' An exact type match, so subclasses of the picker are skipped. all_color is
                    ' also in Controls and is assigned its own values.
                    If GetType(mse_small_colorpicker) Is ctrl.GetType Then
                        If ctrl IsNot sender Then
                            CType(ctrl, mse_small_colorpicker).numericValue = all_color.numericValue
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
            ' Leaving the label cancels a pending confirmation.
            lbl_clickAll.Text = "CLICK TO ALL"
        Catch ex As Exception
        End Try
    End Sub

    Private Sub mse_control_Keybinding_wasd_MouseEnter(sender As Object, e As EventArgs) Handles Me.MouseEnter
        Try
            If Not _hover Then
                _hover = True
                ' The hover sound plays only when the interface-sound setting of the first user
                ' entry is on.
                If CType(Me.ParentForm, mse_Main_1024).clientUser.mseUserSettings(0).Sound_Interface Then AudioProvider.Sound.PlayResource("hover", False)
                Me.Invalidate()
            End If
        Catch ex As Exception

        End Try
    End Sub

    Private Sub mse_control_Keybinding_wasd_MouseLeave(sender As Object, e As EventArgs) Handles Me.MouseLeave
        Try
            ' WinForms raises MouseLeave when the pointer moves onto a child control. While the
            ' cursor is still inside, the hover state is kept.
            If Me.DisplayRectangle.Contains(Me.PointToClient(Cursor.Position)) Then
                Return
            End If
            _hover = False
            Me.Invalidate()
        Catch ex As Exception

        End Try
    End Sub

    Private Sub color_value_changed(sender As mse_small_colorpicker) Handles knife_color.Value_Changed, gadget2_color.Value_Changed, grenade_color.Value_Changed, gadget1_color.Value_Changed, secondary_color.Value_Changed, primary_color.Value_Changed
        Try
            If Not _loading Then
                RaiseEvent value_changed(sender)
            End If
        Catch ex As Exception

        End Try
    End Sub

    Private Sub mse_control_Keybinding_ski_BF4_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            ' DoubleBuffered is protected on Control, so reflection switches it on for each direct
            ' child. A child that refuses is skipped.
            Dim doubleBufferPropertyInfo = GetType(Control).GetProperty("DoubleBuffered", System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.NonPublic)
            For Each c As Control In Me.Controls
                Try
                    doubleBufferPropertyInfo.SetValue(c, True, Nothing)
                Catch ex As Exception
                End Try
            Next
        Catch ex As Exception

        End Try
    End Sub

End Class
