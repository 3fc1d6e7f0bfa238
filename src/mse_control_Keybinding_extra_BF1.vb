Imports System.ComponentModel

Public Class mse_control_Keybinding_extra_BF1

#Region "PROPERTY"

    ''' <summary>
    ''' Raised only for the three per-action colour pickers, never for all_color, and held back
    ''' while _loading is True.
    ''' </summary>
    Public Event value_changed(ByVal sender As mse_small_colorpicker)

#Region " KEY_CHANGED"

    ''' <summary>
    ''' Relayed from the three key labels. Shadows hides any inherited member of the same name, so
    ''' handlers must be attached to this class.
    ''' </summary>
    Public Shadows Event Key_Changed(_key As Keys)
    Public Shadows Event Capture_Start(ByVal sender As mse_control_keylabel)
    Public Shadows Event Capture_End(ByVal sender As mse_control_keylabel)

#End Region

    ''' <summary>
    ''' Stays Nothing until SetSkinImages runs. Until then OnPaint throws on its first use, the
    ''' exception is swallowed and nothing is drawn.
    ''' </summary>
    Private _mse_control_Background As Image = Nothing
    Private _mse_control_ShadowBlack As Image = Nothing
    Private _mse_control_ShadowColor As Image = Nothing
    Public _mse_lightON As Boolean = False
    ''' <summary>
    ''' OnPaint draws these four corner images, but no code in this class assigns them.
    ''' </summary>
    Public _mse_TopRight_Corner As Image = Nothing
    Public _mse_TopLeft_Corner As Image = Nothing
    Public _mse_BottomRight_Corner As Image = Nothing
    Public _mse_BottomLeft_Corner As Image = Nothing

    ''' <summary>
    ''' Offsets for corner placement. With a 425-pixel-wide background, the top-left corner sits at
    ''' x = 6 and the top-right one at x = 425 - 20 - 14 = 391. The bottom corners sit 34 pixels
    ''' above the bottom edge in the same way.
    ''' </summary>
    Private _marginCorner_small As Integer = 6
    Private _marginCorner_large As Integer = 14
    Private _cornerWidth As Integer = 20
    Private _cornerHeight As Integer = 20

#End Region

#Region "HIDE TITLE MSE_CONTROL"

    ''' <summary>
    ''' ORs an extended window style bit onto the base parameters, so every base style is kept.
    ''' </summary>
    Protected Overrides ReadOnly Property CreateParams As CreateParams
        Get
            Dim cp As CreateParams = MyBase.CreateParams
            cp.ExStyle = cp.ExStyle Or &H2000000
            Return cp
        End Get
    End Property

    Private Const CS_DROPSHADOW As Integer = &H20000

    ''' <summary>
    ''' Set only during LoadKeyBinding_extra, so values pushed into the child controls are not
    ''' relayed as user edits.
    ''' </summary>
    Private _loading As Boolean = False

#End Region

    ''' <summary>
    ''' No skin is loaded here. ParentForm is still Nothing during construction, so InitClientValues
    ''' must be called once the control is hosted.
    ''' </summary>
    Public Sub New()

        InitializeComponent()

        Me.SetStyle(CType(0, ControlStyles), True)
        Me.UpdateStyles()

        Init_mse_control()

    End Sub


#Region "INIT"

    Private Sub Init_mse_control()
        Try

            Me.BackColor = Color.Transparent

        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Needs ParentForm to be an mse_Main_1024. Otherwise the cast or the member access throws, the
    ''' Catch swallows it, and the images stay as they were. The coloured glow is the user's
    ''' Skin_LightColor shadow passed through a 0.2 opacity filter.
    ''' </summary>
    Private Sub SetSkinImages()
        Dim _skin As Mse_LocalDB.mse_SkinProvider = Nothing
        Dim _opacity As Mse_LocalDB.OpacityFilter = Nothing
        Try

            _skin = New Mse_LocalDB.mse_SkinProvider
            _opacity = New Mse_LocalDB.OpacityFilter
            _opacity.opacityvalue = 0.2

            _mse_control_Background = _skin.GetBackGround(Mse_LocalDB.mse_BackGround.mse_BF1_Keybinding_extra)
            _mse_control_ShadowBlack = _skin.GetSkinextraShadowBlack
            _mse_control_ShadowColor = _opacity.ExecuteFilter(_skin.GetSkinextraShadowColor(CType(Me.ParentForm, mse_Main_1024).clientUser.mseUserSettings(0).Skin_LightColor))

            ' The filter and the provider are disposed once the three images have been fetched.
            _opacity.Dispose()
            _opacity = Nothing
            _skin.Dispose()
            _skin = Nothing

            Me.Invalidate()

        Catch ex As Exception
        Finally
            If _opacity IsNot Nothing Then _opacity.Dispose()
            If _skin IsNot Nothing Then _skin.Dispose()
        End Try
    End Sub


#End Region


#Region "DESIGN"

    ''' <summary>
    ''' Layers the drawing in order: the glow or black shadow chosen by _hover, then the background
    ''' over it, then four corners. The area comes from the background image size, not the control
    ''' size. The Finally makes base painting run even when the drawing fails.
    ''' </summary>
    Protected Overrides Sub OnPaint(e As PaintEventArgs)
        Try

            Dim g = e.Graphics
            g.SmoothingMode = Drawing2D.SmoothingMode.HighQuality
            g.CompositingQuality = Drawing2D.CompositingQuality.HighSpeed

            Dim mainRec As New Rectangle(0, 0, _mse_control_Background.Width, _mse_control_Background.Height)

            If _hover Then
                g.DrawImage(_mse_control_ShadowColor, mainRec)
            Else
                g.DrawImage(_mse_control_ShadowBlack, mainRec)
            End If

            g.DrawImage(_mse_control_Background, mainRec)

            g.DrawImage(_mse_TopLeft_Corner, mainRec.Left + _marginCorner_small, mainRec.Top + _marginCorner_small, _cornerWidth, _cornerHeight)
            g.DrawImage(_mse_TopRight_Corner, mainRec.Right - _cornerWidth - _marginCorner_large, mainRec.Top + _marginCorner_small, _cornerWidth, _cornerHeight)
            g.DrawImage(_mse_BottomLeft_Corner, mainRec.Left + _marginCorner_small, mainRec.Bottom - _cornerHeight - _marginCorner_large, _cornerWidth, _cornerHeight)
            g.DrawImage(_mse_BottomRight_Corner, mainRec.Right - _cornerWidth - _marginCorner_large, mainRec.Bottom - _cornerHeight - _marginCorner_large, _cornerWidth, _cornerHeight)


        Catch ex As Exception
        Finally
            MyBase.OnPaint(e)
        End Try
    End Sub


#Region " INIT CLIENT VALUES"

    ''' <summary>
    ''' Loads the skin first, then the saved values. It depends on both ParentForm and Parent being
    ''' set.
    ''' </summary>
    Public Sub InitClientValues()
        Try

            'carica skin
            SetSkinImages()

            LoadKeyBinding_extra()

            Me.Invalidate()

        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Parent must be an mse_submain_KeySubMacro_BF1, since its three macro objects supply each
    ''' action's colour, colour-on state and key.
    ''' </summary>
    Public Sub LoadKeyBinding_extra()
        Try

            ' Suppresses relaying of value_changed, Key_Changed and the capture events while the
            ' controls are filled.
            _loading = True

            Dim _bf1_autospot = CType(Me.Parent, mse_submain_KeySubMacro_BF1)._mseBF1AutoSpotMacro
            Dim _bf1_revive = CType(Me.Parent, mse_submain_KeySubMacro_BF1)._mseBF1ReviveMacro
            Dim _bf1_turn = CType(Me.Parent, mse_submain_KeySubMacro_BF1)._mseBF1TurnMacro


            autospot_color.numericValue = _bf1_autospot.Autospot_Color
            autospot_color._stateON = _bf1_autospot.Autospot_Color_ON
            ' CheckStateON is called only after _stateON is assigned. lbl_clickAll_Click uses the
            ' same order.
            autospot_color.CheckStateON()
            autospot_key.key = _bf1_autospot.AutoSpot_Key

            revive_color.numericValue = _bf1_revive.Revive_Color
            revive_color._stateON = _bf1_revive.Revive_Color_ON
            revive_color.CheckStateON()
            revive_key.key = _bf1_revive.Revive_Key

            turn_color.numericValue = _bf1_turn.Turn_Color
            turn_color._stateON = _bf1_turn.Turn_Color_ON
            turn_color.CheckStateON()
            turn_key.key = _bf1_turn.Turn_Key

            _loading = False

        Catch ex As Exception
        Finally
            _loading = False
        End Try
    End Sub

#End Region

#End Region


#Region "KEYLABEL ACTION"

    ''' <summary>
    ''' One handler serves all three key labels. The sender tells the listener which label is
    ''' capturing.
    ''' </summary>
    Private Sub keylabel_Capture_Start(sender As mse_control_keylabel) Handles turn_key.Capture_Start, revive_key.Capture_Start, autospot_key.Capture_Start
        Try

            If Not _loading Then RaiseEvent Capture_Start(sender)

            Me.Invalidate()

        Catch ex As Exception
        End Try
    End Sub

    Private Sub keylabel_Capture_End(sender As mse_control_keylabel) Handles turn_key.Capture_End, revive_key.Capture_End, autospot_key.Capture_End
        Try

            If Not _loading Then RaiseEvent Capture_End(sender)

            ' Clearing _hover after a capture makes the next paint use the black shadow instead of
            ' the glow.
            _hover = False
            Me.Invalidate()

        Catch ex As Exception
        End Try
    End Sub

    Private Sub control_Key_Changed(_key As Keys) Handles turn_key.Key_Changed, revive_key.Key_Changed, autospot_key.Key_Changed
        Try

            If Not _loading Then RaiseEvent Key_Changed(_key)

            Me.Invalidate()

        Catch ex As Exception
        End Try
    End Sub


    ''' <summary>
    ''' A two-click confirm. The first click turns the label text into a question. The second copies
    ''' all_color's value and on-state to every direct child whose type is exactly
    ''' mse_small_colorpicker, then restores the text.
    ''' </summary>
    Private Sub lbl_clickAll_Click(sender As Object, e As EventArgs) Handles lbl_clickAll.Click
        Try
            ' ToUpper makes the text match independent of case.
            If lbl_clickAll.Text.ToUpper = "CLICK TO ALL" Then
                lbl_clickAll.Text = "ARE YOU SURE?"
            ElseIf lbl_clickAll.Text.ToUpper = "ARE YOU SURE?" Then
                For Each colorBox As Object In Me.Controls
                    If GetType(mse_small_colorpicker) Is colorBox.GetType() Then
                        If Not colorBox Is sender Then
                            CType(colorBox, mse_small_colorpicker).numericValue = all_color.numericValue
                            CType(colorBox, mse_small_colorpicker)._stateON = all_color._stateON
                            CType(colorBox, mse_small_colorpicker).CheckStateON()
                        End If
                    End If
                Next
                lbl_clickAll.Text = "CLICK TO ALL"
            End If
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Leaving the label between the two clicks cancels the pending confirmation.
    ''' </summary>
    Private Sub lbl_clickAll_MouseLeave(sender As Object, e As EventArgs) Handles lbl_clickAll.MouseLeave
        Try
            lbl_clickAll.Text = "CLICK TO ALL"
        Catch ex As Exception
        End Try
    End Sub

#End Region


#Region " MOUSE ENTER/LEAVE "
    ''' <summary>
    ''' Read by OnPaint to choose between the coloured glow and the black shadow.
    ''' </summary>
    Private _hover As Boolean = False

    Private Sub mse_control_Keybinding_wasd_MouseEnter(sender As Object, e As EventArgs) Handles Me.MouseEnter
        Try

            ' The guard makes re-entry while already hovering play no sound and force no repaint.
            ' The sound plays only when the user's Sound_Interface setting is on.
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

            ' MouseLeave also fires when the pointer moves onto a child control. Checking that the
            ' cursor is still inside keeps the glow on in that case.
            If Me.DisplayRectangle.Contains(Me.PointToClient(Cursor.Position)) Then Exit Sub
            _hover = False
            Me.Invalidate()

        Catch ex As Exception
        End Try
    End Sub

#End Region


    ''' <summary>
    ''' all_color is not handled here, so its changes reach listeners only through the copy in
    ''' lbl_clickAll_Click.
    ''' </summary>
    Private Sub color_value_changed(sender As mse_small_colorpicker) Handles turn_color.Value_Changed, revive_color.Value_Changed, autospot_color.Value_Changed
        Try
            If Not _loading Then RaiseEvent value_changed(sender)
        Catch ex As Exception
        End Try
    End Sub

    Private Sub mse_control_Keybinding_extra_BF1_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try

            ' DoubleBuffered is protected on Control, so reflection sets it on each direct child.
            ' A failure on one child is ignored and the loop continues.
            Dim doubleBufferPropertyInfo = GetType(Control).GetProperty("DoubleBuffered", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic)
            For Each ctl As Control In Me.Controls
                Try : doubleBufferPropertyInfo.SetValue(ctl, True, Nothing)
                Catch ex As Exception : End Try
            Next

        Catch ex As Exception
        End Try
    End Sub

End Class
