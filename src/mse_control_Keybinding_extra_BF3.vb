Imports Mse_LocalDB
Imports Mse_LocalDB.AudioProvider
Imports System.ComponentModel
Imports System.Reflection

''' <summary>
''' Shows the key and colour settings of three extra actions, reads them from the parent panel's
''' macro objects, and passes edits on as its own events. InitClientValues must run once the control
''' sits inside that parent and its main form: it fetches the skin images from the form's user
''' settings, then fills the pickers and key labels. While values are filled in, _loading holds back
''' the forwarded events so loading is not taken for user edits. Painting layers a hover-dependent
''' shadow, the background and four corner images, and the mouse handlers switch _hover.
''' </summary>
Public Class mse_control_Keybinding_extra_BF3

#Region "VARIABLES"
    ''' <summary>
    ''' Raised only for changes made outside of loading; sender is the picker that changed.
    ''' </summary>
    Public Event value_changed(ByVal sender As mse_small_colorpicker)
    Public Event Key_Changed(ByVal _key As Keys)
    Public Event Capture_Start(ByVal sender As mse_control_keylabel)
    Public Event Capture_End(ByVal sender As mse_control_keylabel)
#End Region

#Region "SKIN & CONTROL"
    Private _mse_control_Background As Image = Nothing
    Private _mse_control_ShadowBlack As Image = Nothing
    Private _mse_control_ShadowColor As Image = Nothing
    Public _mse_lightON As Boolean = False

#Region "CORNERS(3.0)"
    Public _mse_TopRight_Corner As Image = Nothing
    Public _mse_TopLeft_Corner As Image = Nothing
    Public _mse_BottomRight_Corner As Image = Nothing
    Public _mse_BottomLeft_Corner As Image = Nothing
    Private _marginCorner_small As Integer = 6
    Private _marginCorner_large As Integer = 14
    Private _cornerWidth As Integer = 20
    Private _cornerHeight As Integer = 20
#End Region

#End Region

#Region "UTILITIES"
    Private Const CS_DROPSHADOW As Int32 = &H20000

    Protected Overrides ReadOnly Property CreateParams As CreateParams
        Get
            Dim cp As CreateParams = MyBase.CreateParams
            cp.ExStyle = cp.ExStyle Or &H2000000
            Return cp
        End Get
    End Property

    ''' <summary>
    ''' Set by LoadKeyBinding_extra while it writes values; every forwarding handler checks it
    ''' before raising its event.
    ''' </summary>
    Private _loading As Boolean = False
    ''' <summary>
    ''' Picks the shadow image in OnPaint; MouseEnter sets it, and MouseLeave and Capture_End clear
    ''' it.
    ''' </summary>
    Private _hover As Boolean = False
#End Region

    Public Sub New()
        InitializeComponent()
        Me.SetStyle(ControlStyles.UserPaint Or
                 ControlStyles.AllPaintingInWmPaint Or
                 ControlStyles.OptimizedDoubleBuffer, True)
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
            Dim p As New mse_SkinProvider
            Dim f As New OpacityFilter
            ' The coloured shadow is drawn at 0.2 opacity.
            f.opacityvalue = 0.2
            _mse_control_Background = p.GetBackGround(mse_BackGround.Keybindings)
            _mse_control_ShadowBlack = p.GetSkinextraShadowBlack()
            ' The cast needs ParentForm to be mse_Main_1024; otherwise the exception is swallowed
            ' and the images stay Nothing, so OnPaint fails before drawing and only base painting
            ' runs.
            _mse_control_ShadowColor = f.ExecuteFilter(p.GetSkinextraShadowColor(DirectCast(ParentForm, mse_Main_1024).clientUser.mseUserSettings(0).Skin_LightColor))
            f.Dispose()
            f = Nothing
            p.Dispose()
            p = Nothing
            Invalidate()
        Catch ex As Exception
        End Try
    End Sub

#Region "PAINT"
    Protected Overrides Sub OnPaint(ByVal e As System.Windows.Forms.PaintEventArgs)
        Try
            Dim g As Graphics = e.Graphics

            g.SmoothingMode = Drawing2D.SmoothingMode.HighQuality
            g.CompositingQuality = Drawing2D.CompositingQuality.HighSpeed
            ' The size comes from the background image, not the control, so every layer is drawn
            ' at that size from the top-left corner.
            Dim rect As New Rectangle(0, 0, _mse_control_Background.Width, _mse_control_Background.Height)

            ' The shadow is drawn first so that the background covers all but its edges.
            If _hover Then
                g.DrawImage(_mse_control_ShadowColor, rect)
            Else
                g.DrawImage(_mse_control_ShadowBlack, rect)
            End If

            g.DrawImage(_mse_control_Background, rect)

            'corners
            g.DrawImage(_mse_TopLeft_Corner, rect.Left + _marginCorner_small, rect.Top + _marginCorner_small, _cornerWidth, _cornerHeight)
            ' Right and bottom corners use the large margin and left and top ones the small
            ' margin; for a background 425 wide, this corner starts at x = 425 - 20 - 14 = 391.
            g.DrawImage(_mse_TopRight_Corner, rect.Right - _cornerWidth - _marginCorner_large, rect.Top + _marginCorner_small, _cornerWidth, _cornerHeight)
            g.DrawImage(_mse_BottomLeft_Corner, rect.Left + _marginCorner_small, rect.Bottom - _cornerHeight - _marginCorner_large, _cornerWidth, _cornerHeight)
            g.DrawImage(_mse_BottomRight_Corner, rect.Right - _cornerWidth - _marginCorner_large, rect.Bottom - _cornerHeight - _marginCorner_large, _cornerWidth, _cornerHeight)
        Catch ex As Exception
        Finally
            ' Sitting in Finally, base painting and Paint subscribers still run when the skin
            ' drawing throws.
            MyBase.OnPaint(e)
        End Try
    End Sub
#End Region

    ''' <summary>
    ''' Skin images load before the values, and one repaint shows both.
    ''' </summary>
    Public Sub InitClientValues()
        Try
            SetSkinImages()
            LoadKeyBinding_extra()
            Invalidate()
        Catch ex As Exception
        End Try
    End Sub

    Public Sub LoadKeyBinding_extra()
        Try
            'Rauscherkennung unterdrücken
            _loading = True

            ' Parent must be mse_submain_KeySubMacro_BF3. If any cast or read here throws, the
            ' remaining values are skipped and Finally still resets _loading.
            Dim autospot As MseService.mseBF3AutoSpotMacroDto = DirectCast(Me.Parent, mse_submain_KeySubMacro_BF3)._mseBF3AutoSpotMacro
            Dim revive As MseService.mseBF3ReviveMacroDto = DirectCast(Me.Parent, mse_submain_KeySubMacro_BF3)._mseBF3ReviveMacro
            Dim turn As MseService.mseBF3TurnMacroDto = DirectCast(Me.Parent, mse_submain_KeySubMacro_BF3)._mseBF3TurnMacro

            With Me
                .autospot_color.numericValue = autospot.Autospot_Color
                ' The on/off state is written straight into the field; CheckStateON then applies
                ' it to the picker.
                .autospot_color._stateON = autospot.Autospot_Color_ON
                .autospot_color.CheckStateON()
                ' The stored integer key code is cast to the Keys enum.
                .autospot_key.key = CType(autospot.AutoSpot_Key, Keys)

                .revive_color.numericValue = revive.Revive_Color
                .revive_color._stateON = revive.Revive_Color_ON
                .revive_color.CheckStateON()
                .revive_key.key = CType(revive.Revive_Key, Keys)

                .turn_color.numericValue = turn.Turn_Color
                .turn_color._stateON = turn.Turn_Color_ON
                .turn_color.CheckStateON()
                .turn_key.key = CType(turn.Turn_Key, Keys)
            End With
        Catch ex As Exception
        Finally
            'Rauscherkennung enablen
            _loading = False
        End Try
    End Sub

#Region "EVENTS"
#Region "KEYLABEL EVENTS"
    Private Sub keylabel_Capture_Start(ByVal sender As mse_control_keylabel) Handles autospot_key.Capture_Start, turn_key.Capture_Start, revive_key.Capture_Start
        Try
            ' The repaint happens even while loading; only the event is held back.
            If Not _loading Then RaiseEvent Capture_Start(sender)
            Invalidate()
        Catch ex As Exception
        End Try
    End Sub

    Private Sub keylabel_Capture_End(ByVal sender As mse_control_keylabel) Handles autospot_key.Capture_End, turn_key.Capture_End, revive_key.Capture_End
        Try
            If Not _loading Then RaiseEvent Capture_End(sender)
            ' Ending a capture also drops the hover shadow, even if the pointer is still over the
            ' panel.
            _hover = False
            Invalidate()
        Catch ex As Exception
        End Try
    End Sub

    Private Sub control_Key_Changed(_key As Keys) Handles revive_key.Key_Changed, autospot_key.Key_Changed, turn_key.Key_Changed
        Try
            If Not _loading Then RaiseEvent Key_Changed(_key)
            Invalidate()
        Catch ex As Exception
        End Try
    End Sub
#End Region

    Private Sub lbl_clickAll_Click(sender As Object, e As EventArgs) Handles lbl_clickAll.Click
        Try
            ' Two-click confirmation: the first click switches the text to a prompt, the second
            ' copies the colour, and MouseLeave resets the prompt. ToUpper makes the comparison
            ' ignore case.
            If lbl_clickAll.Text.ToUpper = "CLICK TO ALL" Then
                lbl_clickAll.Text = "ARE YOU SURE?"
            ElseIf lbl_clickAll.Text.ToUpper = "ARE YOU SURE?" Then
                ' Only direct children whose type is exactly mse_small_colorpicker match, so
                ' subclasses are skipped. sender is the label, so all_color also matches and is
                ' given its own values.
                For Each ctrl As Object In Me.Controls
                    Dim t As Type = ctrl.GetType
                    If GetType(mse_small_colorpicker) Is t Then
                        If ctrl IsNot sender Then
                            DirectCast(ctrl, mse_small_colorpicker).numericValue = all_color.numericValue
                            DirectCast(ctrl, mse_small_colorpicker)._stateON = all_color._stateON
                            DirectCast(ctrl, mse_small_colorpicker).CheckStateON()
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

    Private Sub mse_control_Keybinding_wasd_MouseEnter(sender As Object, e As EventArgs) Handles MyBase.MouseEnter
        Try
            If _hover = False Then
                _hover = True
                ' The hover sound plays only on the change into hover, and only when the user's
                ' Sound_Interface setting is on.
                If DirectCast(Me.ParentForm, mse_Main_1024).clientUser.mseUserSettings(0).Sound_Interface = True Then Sound.PlayResource("hover", False)
                Invalidate()
            End If
        Catch ex As Exception
        End Try
    End Sub

    Private Sub mse_control_Keybinding_wasd_MouseLeave(sender As Object, e As EventArgs) Handles MyBase.MouseLeave
        Try
            ' MouseLeave also fires when the pointer moves onto a child control; this check keeps
            ' the hover state while the cursor is still inside the panel.
            If DisplayRectangle.Contains(PointToClient(Cursor.Position)) Then
                Return
            Else
                _hover = False
                Invalidate()
            End If
        Catch ex As Exception
        End Try
    End Sub

    Private Sub color_value_changed(ByVal sender As mse_small_colorpicker) Handles turn_color.Value_Changed, revive_color.Value_Changed, autospot_color.Value_Changed
        Try
            If Not _loading Then RaiseEvent value_changed(sender)
        Catch ex As Exception
        End Try
    End Sub

    Private Sub mse_control_Keybinding_extra_BF3_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            ' DoubleBuffered is protected on Control, so reflection is needed to set it on each
            ' direct child; a child that throws is skipped by the inner catch.
            Dim doubleBuffered As PropertyInfo = GetType(Control).GetProperty("DoubleBuffered", BindingFlags.Instance Or BindingFlags.NonPublic)
            For Each c As Control In Me.Controls
                Try
                    doubleBuffered.SetValue(c, True, Nothing)
                Catch ex As Exception
                End Try
            Next
        Catch ex As Exception
        End Try
    End Sub
#End Region
End Class
