Imports System.ServiceModel
Imports System.Drawing.Drawing2D
Imports DORMELIO.MseService
Imports Mse_LocalDB

''' <summary>
''' Skinned panel for the three extra macro bindings; the parent panel supplies the data and
''' receives capture, key and colour events.
''' </summary>
Public Class mse_control_Keybinding_extra_BF4
    Inherits System.Windows.Forms.UserControl

#Region "VARS"

#Region "UserControl_VARS"

    Private _mse_control_Background As Image = Nothing
    Private _mse_control_ShadowBlack As Image = Nothing
    Private _mse_control_ShadowColor As Image = Nothing
    Public _mse_lightON As Boolean = False
    Public _mse_TopRight_Corner As Image = Nothing
    Public _mse_TopLeft_Corner As Image = Nothing
    Public _mse_BottomRight_Corner As Image = Nothing
    Public _mse_BottomLeft_Corner As Image = Nothing
    ''' <summary>
    ''' Top and left corners are inset by the small margin, right and bottom corners by the large
    ''' one (see OnPaint).
    ''' </summary>
    Private _marginCorner_small As Int32 = 6
    Private _marginCorner_large As Int32 = 14
    Private _cornerWidth As Int32 = 20
    Private _cornerHeight As Int32 = 20


    Const CS_DROPSHADOW = &H20000

#End Region

#Region "Keybinding_VARS"
    ''' Loading Bit Marker
    Private _loading As Boolean = False
    ''' <summary>
    ''' Chooses which shadow image OnPaint draws under the background: the coloured one while true,
    ''' the black one otherwise.
    ''' </summary>
    Private _hover As Boolean = False
#End Region

#End Region

#Region "Init"

    Protected Overrides ReadOnly Property CreateParams() As CreateParams
        Get
            ' Takes the base parameters and adds one extended window style bit; this runs each
            ' time the window handle is created.
            Dim cp As CreateParams = MyBase.CreateParams
            cp.ExStyle = cp.ExStyle Or &H2000000
            Return cp
        End Get
    End Property
    Public Sub New()
        'Standard Initialisierung
        InitializeComponent()

        Me.SetStyle(CType(0, ControlStyles), True)
        Me.UpdateStyles()

        Init_mse_control()

    End Sub
    Private Sub Init_mse_control()
        Try

            ' Replaces the designer's ControlDarkDark back colour, so anything not covered by the
            ' skin images shows the parent through.
            Me.BackColor = Color.Transparent

        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Needs a ParentForm of type mse_Main_1024 with at least one settings entry, so it only works
    ''' after the control is placed on that form; otherwise the cast or index fails and the catch
    ''' leaves the images unchanged.
    ''' </summary>
    Private Sub SetSkinImages()
        Try
            Dim skin As New Mse_LocalDB.mse_SkinProvider
            Dim localfilter As New Mse_LocalDB.OpacityFilter
            localfilter.opacityvalue = 0.2F

            _mse_control_Background = skin.GetBackGround(mse_BackGround.submain)
            _mse_control_ShadowBlack = skin.GetSkinextraShadowBlack()
            ' The coloured shadow is built from the user's light colour, then passed through the
            ' filter set to 0.2 opacity.
            _mse_control_ShadowColor = localfilter.ExecuteFilter(skin.GetSkinextraShadowColor(CType(Me.ParentForm, mse_Main_1024).clientUser.mseUserSettings(0).Skin_LightColor))

            localfilter.Dispose()
            localfilter = Nothing

            skin.Dispose()
            skin = Nothing

            Me.Invalidate()

        Catch ex As Exception

        End Try


    End Sub

    Protected Overrides Sub OnPaint(e As System.Windows.Forms.PaintEventArgs)
        Try
            Dim g As Graphics = e.Graphics
            g.SmoothingMode = SmoothingMode.HighQuality
            g.CompositingQuality = CompositingQuality.HighSpeed

            ' The drawing area comes from the background image's size, not the control's. If
            ' SetSkinImages has not run, this line throws, the catch swallows it and only base
            ' painting happens.
            Dim realrect As New Rectangle(0, 0, _mse_control_Background.Width, _mse_control_Background.Height)

            'background
            If _hover Then
                g.DrawImage(_mse_control_ShadowColor, realrect)

            Else
                g.DrawImage(_mse_control_ShadowBlack, realrect)

            End If
            g.DrawImage(_mse_control_Background, realrect)

            'BorderCorners
            g.DrawImage(_mse_TopLeft_Corner, realrect.Left + _marginCorner_small, realrect.Top + _marginCorner_small, _cornerWidth, _cornerHeight)
            ' Right and bottom corners sit the corner size plus the large margin in from the edge:
            ' with a 425x250 background the top-right corner is drawn at x = 425-20-14 = 391, y =
            ' 6, and the bottom-left at x = 6, y = 250-20-14 = 216.
            g.DrawImage(_mse_TopRight_Corner, realrect.Right - _cornerWidth - _marginCorner_large, realrect.Top + _marginCorner_small, _cornerWidth, _cornerHeight)
            g.DrawImage(_mse_BottomLeft_Corner, realrect.Left + _marginCorner_small, realrect.Bottom - _cornerHeight - _marginCorner_large, _cornerWidth, _cornerHeight)
            g.DrawImage(_mse_BottomRight_Corner, realrect.Right - _cornerWidth - _marginCorner_large, realrect.Bottom - _cornerHeight - _marginCorner_large, _cornerWidth, _cornerHeight)

        Catch ex As Exception

        Finally
            MyBase.OnPaint(e)
        End Try
    End Sub
    ''' <summary>
    ''' Entry point for the owner: skin images first, then the stored bindings, then a repaint.
    ''' </summary>
    Public Sub InitClientValues()
        Try
            SetSkinImages()

            LoadKeyBinding_extra()

            Me.Invalidate()

        Catch ex As Exception

        End Try
    End Sub

#End Region

#Region "Edit Skin values"

#End Region

#Region "Livecycle keybind changing"
    Public Sub LoadKeyBinding_extra()
        Try

            ' While true, the capture, key and value handlers below do not raise their events, so
            ' loading stored values is not reported upward as user edits.
            _loading = True

            ' The control must be hosted directly in an mse_submain_KeySubMacro_BF4, which owns
            ' the three macro objects.
            Dim autospot As mseBF4AutoSpotMacroDto = CType(Me.Parent, mse_submain_KeySubMacro_BF4)._mseBF4AutoSpotMacro
            Dim revive_ As mseBF4ReviveMacroDto = CType(Me.Parent, mse_submain_KeySubMacro_BF4)._mseBF4ReviveMacro
            Dim turn_ As mseBF4TurnMacroDto = CType(Me.Parent, mse_submain_KeySubMacro_BF4)._mseBF4TurnMacro


            autospot_color.numericValue = autospot.Autospot_Color
            autospot_color._stateON = autospot.Autospot_Color_ON
            ' Called only after both numericValue and _stateON are assigned, so it sees the loaded
            ' pair.
            autospot_color.CheckStateON()

            ' The stored key number is cast straight to the Keys enumeration.
            autospot_key.key = CType(autospot.AutoSpot_Key, Keys)


            revive_color.numericValue = revive_.Revive_Color
            revive_color._stateON = revive_.Revive_Color_ON
            revive_color.CheckStateON()

            revive_key.key = CType(revive_.Revive_Key, Keys)

            turn_color.numericValue = turn_.Turn_Color
            turn_color._stateON = turn_.Turn_Color_ON
            turn_color.CheckStateON()

            turn_key.key = CType(turn_.Turn_Key, Keys)

        Catch ex As Exception

        Finally
            _loading = False
        End Try
    End Sub
#End Region

#Region "Captureing (starting/ending)"
    Public Event Capture_Start(ByVal sender As mse_control_keylabel)

    Private Sub keylabel_Capture_Start(ByVal sender As mse_control_keylabel) Handles turn_key.Capture_Start, revive_key.Capture_Start, autospot_key.Capture_Start
        Try
            If _loading = False Then
                RaiseEvent Capture_Start(sender)
            End If

            ' Repaints even during loading, when the event is suppressed.
            Me.Invalidate()
        Catch ex As Exception

        End Try
    End Sub
    Public Event Capture_End(ByVal sender As mse_control_keylabel)

    Private Sub keylabel_Capture_End(ByVal sender As mse_control_keylabel) Handles turn_key.Capture_End, revive_key.Capture_End, autospot_key.Capture_End
        Try
            If _loading = False Then
                RaiseEvent Capture_End(sender)
            End If

            ' Ending a capture drops the hover highlight, so the shadow goes back to black.
            _hover = False

            Me.Invalidate()
        Catch ex As Exception

        End Try
    End Sub


#End Region

#Region "Keybinding Changing"

    Public Event Key_Changed(ByVal _key As Windows.Forms.Keys)

    Private Sub control_Key_Changed(ByVal _key As Windows.Forms.Keys) Handles turn_key.Key_Changed, revive_key.Key_Changed, autospot_key.Key_Changed
        Try

            If _loading = False Then RaiseEvent Key_Changed(_key)

            Me.Invalidate()

        Catch ex As Exception

        End Try
    End Sub

    Private Sub lbl_clickAll_Click(sender As Object, e As EventArgs) Handles lbl_clickAll.Click
        Try
            ' Two-step confirmation: the first click only changes the text to ask for
            ' confirmation; the copy happens on the second click.
            If lbl_clickAll.Text.ToUpper = "CLICK TO ALL" Then lbl_clickAll.Text = "ARE YOU SURE?" : Exit Sub
            If lbl_clickAll.Text.ToUpper = "ARE YOU SURE?" Then

                For Each ctrl In Me.Controls

                    ' Exact type match, so only direct children that are precisely
                    ' mse_small_colorpicker are changed; all_color is itself one of them and is
                    ' assigned its own values.
                    If ctrl.GetType Is GetType(mse_small_colorpicker) Then
                        If ctrl Is sender Then Continue For
                        CType(ctrl, mse_small_colorpicker).numericValue = all_color.numericValue
                        CType(ctrl, mse_small_colorpicker)._stateON = all_color._stateON
                        CType(ctrl, mse_small_colorpicker).CheckStateON()
                    End If
                Next
                lbl_clickAll.Text = "CLICK TO ALL"
                Exit Sub
            End If
        Catch ex As Exception

        End Try
    End Sub

    Private Sub lbl_clickAll_MouseLeave(sender As Object, e As EventArgs) Handles lbl_clickAll.MouseLeave
        Try
            ' Leaving the label cancels a pending confirmation, so a later single click cannot
            ' copy the colour.
            lbl_clickAll.Text = "CLICK TO ALL"
        Catch ex As Exception

        End Try
    End Sub

#End Region

#Region "Mouse Events"

    Private Sub mse_control_Keybinding_wasd_MouseEnter(sender As Object, e As EventArgs) Handles Me.MouseEnter
        Try
            ' The sound plays only when _hover changes from false to true, so moving between the
            ' panel and its children does not replay it.
            If Not _hover Then
                _hover = True
                ' Plays the hover sound only when the user's Sound_Interface setting is on; this
                ' needs the same mse_Main_1024 parent form as SetSkinImages.
                If CType(Me.ParentForm, mse_Main_1024).clientUser.mseUserSettings(0).Sound_Interface Then Mse_LocalDB.AudioProvider.Sound.PlayResource("hover", False)
                Me.Invalidate()
            End If
        Catch ex As Exception

        End Try
    End Sub

    Private Sub mse_control_Keybinding_wasd_MouseLeave(sender As Object, e As EventArgs) Handles Me.MouseLeave
        Try
            ' Windows Forms raises MouseLeave when the cursor moves onto a child control; this
            ' check keeps the highlight while the cursor is still inside the panel.
            If Me.DisplayRectangle.Contains(Me.PointToClient(Cursor.Position)) Then Exit Sub
            _hover = False
            Me.Invalidate()
        Catch ex As Exception

        End Try
    End Sub
#End Region

#Region "Values"

    Public Event value_changed(ByVal sender As mse_small_colorpicker)

    Private Sub color_value_changed(ByVal sender As mse_small_colorpicker) Handles turn_color.Value_Changed, revive_color.Value_Changed, autospot_color.Value_Changed
        Try

            ' Forwards the picker itself, so the listener can tell which of the three colours
            ' changed.
            If _loading = False Then RaiseEvent value_changed(sender)

        Catch ex As Exception

        End Try
    End Sub


#End Region

#Region "Auto DoubleBuffered to the children"

    Private Sub mse_control_Keybinding_extra_BF4_Load(sender As Object, e As EventArgs) Handles Me.Load
        Try

            ' DoubleBuffered is not public on Control, so it is reached through reflection.
            Dim doubleBufferPropertyInfo As Reflection.PropertyInfo = GetType(Control).GetProperty("DoubleBuffered", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic)

            ' Only direct children are covered; controls nested inside them are not.
            For Each ctrl As Control In Me.Controls
                ' Each child has its own Try, so a failure on one does not stop the rest.
                Try
                    doubleBufferPropertyInfo.SetValue(ctrl, True, Nothing)
                Catch ex As Exception

                End Try
            Next

        Catch ex As Exception

        End Try
    End Sub

#End Region

End Class
