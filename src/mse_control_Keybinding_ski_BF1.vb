Imports System.ComponentModel
Imports Mse_LocalDB
Imports Mse_LocalDB.AudioProvider

Public Class mse_control_Keybinding_ski_BF1

    Public Event value_changed(sender As mse_small_colorpicker)
    ''' <summary>
    ''' Takes the parameters the base class builds and ORs one more extended window style bit into
    ''' them before the window handle is created.
    ''' </summary>
    Protected Overrides ReadOnly Property CreateParams() As CreateParams
        Get
            Dim cp As CreateParams = MyBase.CreateParams
            cp.ExStyle = cp.ExStyle Or &H2000000
            Return cp
        End Get
    End Property
#Region "MEMBER CONTROL"
    'DROP SHADOW
    Private Const CS_DROPSHADOW As Integer = &H20000

    ''' <summary>
    ''' The control's own skin images are built by SetSkinImages and stay Nothing until
    ''' InitClientValues runs, so OnPaint has nothing of its own to draw before then.
    ''' </summary>
    Private _mse_control_Background As Image = Nothing
    Private _mse_control_ShadowBlack As Image = Nothing
    Private _mse_control_ShadowColor As Image = Nothing

    ''' <summary>
    ''' Key_Changed, Capture_Start, Capture_End and value_changed pass on events from the six child
    ''' key labels and colour pickers, except while _loading is True.
    ''' </summary>
    Public Event Key_Changed(_key As Keys)

    Public Event Capture_Start(sender As mse_control_keylabel)
    Public Event Capture_End(sender As mse_control_keylabel)

    Public _mse_lightON As Boolean = False

    Public _mse_TopRight_Corner As Image = Nothing
    Public _mse_TopLeft_Corner As Image = Nothing
    Public _mse_BottomRight_Corner As Image = Nothing
    Public _mse_BottomLeft_Corner As Image = Nothing

    ''' <summary>
    ''' The small margin offsets the corners from the left and top edges. The large margin offsets
    ''' them from the right and bottom edges.
    ''' </summary>
    Private _marginCorner_small As Integer = 6
    Private _marginCorner_large As Integer = 14

    Private _cornerWidth As Integer = 20
    Private _cornerHeight As Integer = 20

    Public Sub New()
        InitializeComponent()

        SetStyle(CType(0, ControlStyles), True)
        UpdateStyles()

        Init_mse_control()
    End Sub

    ''' <summary>
    ''' IMPOSTAZIONI CONTROLLO
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub Init_mse_control()
        Try

            Me.BackColor = Color.Transparent

        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Needs ParentForm to be an mse_Main_1024, because the coloured shadow is tinted with the
    ''' first user setting's Skin_LightColor. If the cast fails, the Catch swallows the error and
    ''' the images keep their previous values.
    ''' </summary>
    Private Sub SetSkinImages()
        Dim _skinprovider As mse_SkinProvider = Nothing
        Dim blackfilter As OpacityFilter = Nothing
        Try
            _skinprovider = New mse_SkinProvider
            blackfilter = New OpacityFilter
            blackfilter.opacityvalue = 0.2

            _mse_control_Background = _skinprovider.GetBackGround(mse_BackGround.BK_edit)
            _mse_control_ShadowBlack = _skinprovider.GetSkinskiShadowBlack()

            ' The coloured shadow goes through a 0.2 opacity filter. The black shadow and the
            ' background are used unchanged.
            _mse_control_ShadowColor = blackfilter.ExecuteFilter(_skinprovider.GetSkinskiShadowColor(CType(ParentForm, mse_Main_1024).clientUser.mseUserSettings(0).Skin_LightColor))

            blackfilter.Dispose()
            blackfilter = Nothing

            _skinprovider.Dispose()
            _skinprovider = Nothing

            Invalidate()
        Catch ex As Exception

        Finally
            If blackfilter IsNot Nothing Then blackfilter.Dispose()
            If _skinprovider IsNot Nothing Then _skinprovider.Dispose()
        End Try
    End Sub
#End Region

#Region "PENNELLO"

    Protected Overrides Sub OnPaint(e As PaintEventArgs)
        Try
            Try
                With e.Graphics
                    .SmoothingMode = Drawing2D.SmoothingMode.HighQuality
                    .CompositingQuality = Drawing2D.CompositingQuality.HighSpeed

                    ' The whole layout is sized from the background image. If that image is still
                    ' Nothing, this line throws and the inner Catch skips all custom drawing, but
                    ' the Finally still runs the base paint.
                    Dim rect As Rectangle = New Rectangle(0, 0, _mse_control_Background.Width, _mse_control_Background.Height)

                    ' The shadow is drawn first and the background on top of it. Hovering swaps
                    ' only the shadow layer.
                    If _hover Then
                        .DrawImage(_mse_control_ShadowColor, rect)
                    Else
                        .DrawImage(_mse_control_ShadowBlack, rect)
                    End If

                    .DrawImage(_mse_control_Background, rect)

                    ' Worked example with a 400-pixel-wide background: the top-left corner sits at
                    ' x 6 and the top-right corner at 400 - 20 - 14 = 366. The bottom corners use
                    ' the same rule on the height.
                    .DrawImage(_mse_TopLeft_Corner, rect.Left + _marginCorner_small, rect.Top + _marginCorner_small, _cornerWidth, _cornerHeight)
                    .DrawImage(_mse_TopRight_Corner, rect.Right - _cornerWidth - _marginCorner_large, rect.Top + _marginCorner_small, _cornerWidth, _cornerHeight)

                    .DrawImage(_mse_BottomLeft_Corner, rect.Left + _marginCorner_small, _
                               rect.Bottom - _cornerHeight - _marginCorner_large, _cornerWidth, _cornerHeight)
                    .DrawImage(_mse_BottomRight_Corner, rect.Right - _cornerWidth - _marginCorner_large, _
                               rect.Bottom - _cornerHeight - _marginCorner_large, _cornerWidth, _cornerHeight)

                End With
            Catch ex As Exception

            End Try
        Finally
            MyBase.OnPaint(e)
        End Try
    End Sub

    ''' <summary>
    ''' Call this once the control sits inside its parent submain and main form. Skins are loaded
    ''' first, then the bindings, then one repaint.
    ''' </summary>
    Public Sub InitClientValues()
        Try
            SetSkinImages()
            LoadKeyBinding_ski()

            Invalidate()

        Catch ex As Exception

        End Try
    End Sub

#End Region

#Region "EVENTI & CONTROLLO"
    ''' <summary>
    ''' Copies colour, on/off state and key for each of the six actions from the parent's BF1
    ''' binding object. Parent must be an mse_submain_KeySubMacro_BF1.
    ''' </summary>
    Public Sub LoadKeyBinding_ski()
        Try
            ' While _loading is True, the child change events these assignments trigger are not
            ' re-raised to this control's listeners.
            _loading = True
            With CType(Parent, mse_submain_KeySubMacro_BF1)._mseBF1KeyBinding

                primary_color.numericValue = .Primary_Color
                ' CheckStateON is called after _stateON is set so the picker shows the new on/off
                ' state.
                primary_color._stateON = .Primary_Color_ON
                primary_color.CheckStateON()
                primary_key.key = .Primary_Key

                secondary_color.numericValue = .Secondary_Color
                secondary_color._stateON = .Secondary_Color_ON
                secondary_color.CheckStateON()
                secondary_key.key = .Secondary_Key

                gadget1_color.numericValue = .GadgetOne_Color
                gadget1_color._stateON = .GadgetOne_Color_ON
                gadget1_color.CheckStateON()
                gadget1_key.key = .GadgetOne_Key

                gadget2_color.numericValue = .GadgetTwo_Color
                gadget2_color._stateON = .GadgetTwo_Color_ON
                gadget2_color.CheckStateON()
                gadget2_key.key = .GadgetTwo_Key

                grenade_color.numericValue = .Grenade_Color
                grenade_color._stateON = .Grenade_Color_ON
                grenade_color.CheckStateON()
                grenade_key.key = .Grenade_Key

                knife_color.numericValue = .Knife_Color
                knife_color._stateON = .Knife_Color_ON
                knife_color.CheckStateON()
                knife_key.key = .Knife_Key
            End With
        Catch ex As Exception

        Finally
            _loading = False
        End Try
    End Sub
    ''' <summary>
    ''' True while the pointer is over the control. It selects the coloured shadow in OnPaint.
    ''' </summary>
    Private _hover As Boolean = False

    Private Sub keylabel_Capture_Start(sender As mse_control_keylabel) Handles knife_key.Capture_Start, gadget2_key.Capture_Start, grenade_key.Capture_Start, gadget1_key.Capture_Start, secondary_key.Capture_Start, primary_key.Capture_Start
        Try

            If Not _loading Then
                RaiseEvent Capture_Start(sender)
            End If
            Invalidate()

        Catch ex As Exception

        End Try
    End Sub

    Private Sub keylabel_Capture_End(sender As mse_control_keylabel) Handles knife_key.Capture_End, gadget2_key.Capture_End, grenade_key.Capture_End, gadget1_key.Capture_End, secondary_key.Capture_End, primary_key.Capture_End
        Try
            If Not _loading Then
                RaiseEvent Capture_End(sender)
            End If

            ' When a key capture finishes, the hover look is cleared, because the pointer may have
            ' left during capture.
            _hover = False
            Invalidate()

        Catch ex As Exception

        End Try
    End Sub

    Private Sub control_Key_Changed(_key As Keys) Handles knife_key.Key_Changed, gadget2_key.Key_Changed, grenade_key.Key_Changed, gadget1_key.Key_Changed, secondary_key.Key_Changed, primary_key.Key_Changed
        Try
            If Not _loading Then
                RaiseEvent Key_Changed(_key)
            End If

            Invalidate()
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' The first click only changes the label to a confirmation prompt. A second click, before the
    ''' pointer leaves, applies all_color to the pickers. Text is compared in upper case.
    ''' </summary>
    Private Sub lbl_clickAll_Click(sender As Object, e As EventArgs) Handles lbl_clickAll.Click
        Try
            If lbl_clickAll.Text.ToUpper = "CLICK TO ALL" Then
                lbl_clickAll.Text = "ARE YOU SURE?"
            ElseIf lbl_clickAll.Text.ToUpper = "ARE YOU SURE?" Then
                For Each ctl In Controls
                    ' The test is an exact type match, so subclasses of the picker are skipped.
                    ' all_color passes the test too and is assigned its own values. The sender is
                    ' the label, so no picker is ever excluded.
                    If GetType(mse_small_colorpicker) Is ctl.GetType Then
                        If ctl IsNot sender Then
                            DirectCast(ctl, mse_small_colorpicker).numericValue = all_color.numericValue
                            DirectCast(ctl, mse_small_colorpicker)._stateON = all_color._stateON
                            DirectCast(ctl, mse_small_colorpicker).CheckStateON()
                        End If
                    End If
                Next
                lbl_clickAll.Text = "CLICK TO ALL"
            End If


        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Leaving the label cancels a pending confirmation.
    ''' </summary>
    Private Sub lbl_clickAll_MouseLeave(sender As Object, e As EventArgs) Handles lbl_clickAll.MouseLeave
        Try
            lbl_clickAll.Text = "CLICK TO ALL"
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' The _hover guard makes the hover sound play only once per entry. The sound plays only if the
    ''' user's Sound_Interface setting is on.
    ''' </summary>
    Private Sub mse_control_Keybinding_wasd_MouseEnter(sender As Object, e As EventArgs) Handles Me.MouseEnter
        Try
            If Not _hover Then
                _hover = True

                If CType(ParentForm, mse_Main_1024).clientUser.mseUserSettings(0).Sound_Interface Then
                    Sound.PlayResource("hover", False)
                End If

                Invalidate()
            End If
        Catch ex As Exception

        End Try
    End Sub

    Private Sub mse_control_Keybinding_wasd_MouseLeave(sender As Object, e As EventArgs) Handles Me.MouseLeave
        Try
            ' MouseLeave also fires when the pointer moves onto a child control. The hover look is
            ' kept while the cursor is still inside the control's area.
            If DisplayRectangle.Contains(PointToClient(Cursor.Position)) Then
                Return
            End If

            _hover = False
            Invalidate()

        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' One handler serves all six per-action pickers. all_color is not wired here, so changing it
    ''' alone raises nothing.
    ''' </summary>
    Private Sub color_value_changed(sender As mse_small_colorpicker) Handles knife_color.Value_Changed, gadget2_color.Value_Changed, grenade_color.Value_Changed, gadget1_color.Value_Changed, secondary_color.Value_Changed, primary_color.Value_Changed
        Try
            If Not _loading Then
                RaiseEvent value_changed(sender)
            End If

        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Uses reflection to turn on the non-public DoubleBuffered property of each direct child.
    ''' Nested controls are not reached.
    ''' </summary>
    Private Sub mse_control_Keybinding_ski_BF1_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            'Doppio Buffering al load del form 
            'ottimizza il refresh dei controlli
            Dim aProp As System.Reflection.PropertyInfo = GetType(System.Windows.Forms.Control).GetProperty( _
            "DoubleBuffered", System.Reflection.BindingFlags.Instance + _
            System.Reflection.BindingFlags.NonPublic)

            For Each Control As Control In Me.Controls
                ' Each child has its own Try, so one failure does not stop the rest.
                Try
                    aProp.SetValue(Control, True, Nothing)

                Catch ex As Exception

                End Try
            Next

        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Shared by all the forwarding handlers. Set only around LoadKeyBinding_ski.
    ''' </summary>
    Dim _loading As Boolean = False
#End Region

End Class
