Imports Mse_LocalDB

Public Class mse_control_Keybinding_ski_CSGO

#Region "variables"
    Private Const CS_DROPSHADOW = &H20000
    Public Event value_changed(sender As mse_small_colorpicker)
    Public Event Key_Changed(_key As Windows.Forms.Keys)
    Public Event Capture_Start(sender As mse_control_keylabel)
    Public Event Capture_End(sender As mse_control_keylabel)

    ''' <summary>
    ''' Filled by SetSkinImages. Until InitClientValues has run they stay Nothing, so OnPaint's
    ''' first DrawImage throws, the catch swallows it, and only the base painting runs.
    ''' </summary>
    Private _mse_control_Background As System.Drawing.Image = Nothing
    Private _mse_control_ShadowBlack As System.Drawing.Image = Nothing
    Private _mse_control_ShadowColor As System.Drawing.Image = Nothing
    Public _mse_lightON As Boolean = False

    ''' <summary>
    ''' Nothing in this class assigns the four corner images. OnPaint draws each one at a fixed
    ''' offset inside the background rectangle.
    ''' </summary>
    Public _mse_TopRight_Corner As Image = Nothing
    Public _mse_TopLeft_Corner As Image = Nothing
    Public _mse_BottomRight_Corner As Image = Nothing
    Public _mse_BottomLeft_Corner As Image = Nothing
    ''' <summary>
    ''' Worked example for a 425x250 background: the top-left corner is drawn at (6,6), the
    ''' top-right at (425-20-14, 6) = (391,6), the bottom-left at (6, 250-20-14) = (6,216) and the
    ''' bottom-right at (391,216).
    ''' </summary>
    Private _marginCorner_small As Integer = 6
    Private _marginCorner_large As Integer = 14
    Private _cornerWidth As Integer = 20
    Private _cornerHeight As Integer = 20

    Protected Overrides ReadOnly Property CreateParams() As CreateParams
        Get
            ' Necesario para la transparencia
            Dim _cp = MyBase.CreateParams
            ' The Or keeps every extended style from the base class and adds one bit. The value is
            ' read when the window handle is created.
            _cp.ExStyle = _cp.ExStyle Or &H2000000
            Return _cp
        End Get
    End Property

    ''' <summary>
    ''' Stays True while LoadKeyBinding_ski pushes stored settings into the children. The forwarding
    ''' handlers check it, so loading is never reported to the host as a user change.
    ''' </summary>
    Private _loading As Boolean = False
    ''' <summary>
    ''' Chooses the coloured shadow (True) or the black shadow (False) in OnPaint.
    ''' </summary>
    Private _hover As Boolean = False
#End Region


#Region "Constructors"
    ''' <summary>
    ''' InitializeComponent must run first, because every handler below and Init_mse_control work on
    ''' the children it creates.
    ''' </summary>
    Public Sub New()

        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        SetStyle(CType(0, ControlStyles), True)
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
    ''' Needs ParentForm to be mse_Main_1024 with at least one mseUserSettings entry. If the cast or
    ''' index fails, the catch leaves the previous images in place.
    ''' </summary>
    Private Sub SetSkinImages()
        Try

            Dim _mse_SkinProvider As New mse_SkinProvider()
            Dim _mse_DarkFilter As New OpacityFilter
            _mse_DarkFilter.opacityvalue = 0.2F

            _mse_control_Background = _mse_SkinProvider.GetBackGround(mse_BackGround.frame_mse_02)
            _mse_control_ShadowBlack = _mse_SkinProvider.GetSkinskiShadowBlack()
            ' The coloured shadow is built from the user's Skin_LightColor and passed through the
            ' filter at 0.2 opacity before it is stored.
            _mse_control_ShadowColor = _mse_DarkFilter.ExecuteFilter(_mse_SkinProvider.GetSkinskiShadowColor(CType(Me.ParentForm, mse_Main_1024).clientUser.mseUserSettings(0).Skin_LightColor))
            _mse_DarkFilter.Dispose() : _mse_DarkFilter = Nothing
            _mse_SkinProvider.Dispose() : _mse_SkinProvider = Nothing

            Invalidate()
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Painting order is shadow, then background on top of it, then the four corners. The rectangle
    ''' takes the background image's size, not the control's size.
    ''' </summary>
    Protected Overrides Sub OnPaint(ByVal e As System.Windows.Forms.PaintEventArgs)

        Try
            Dim _graphics As Graphics = e.Graphics
            _graphics.SmoothingMode = Drawing2D.SmoothingMode.HighQuality
            _graphics.CompositingQuality = Drawing2D.CompositingQuality.HighSpeed
            Dim _mainRec As Rectangle = New Rectangle(0, 0, _mse_control_Background.Width, _mse_control_Background.Height)

            If _hover Then
                _graphics.DrawImage(_mse_control_ShadowColor, _mainRec)
            Else
                _graphics.DrawImage(_mse_control_ShadowBlack, _mainRec)
            End If

            _graphics.DrawImage(_mse_control_Background, _mainRec)

            _graphics.DrawImage(_mse_TopLeft_Corner, _mainRec.Left + _marginCorner_small, _mainRec.Top + _marginCorner_small, _cornerWidth, _cornerHeight)
            _graphics.DrawImage(_mse_TopRight_Corner, _mainRec.Right - _cornerWidth - _marginCorner_large, _mainRec.Top + _marginCorner_small, _cornerWidth, _cornerHeight)
            _graphics.DrawImage(_mse_BottomLeft_Corner, _mainRec.Left + _marginCorner_small, _mainRec.Bottom - _cornerHeight - _marginCorner_large, _cornerWidth, _cornerHeight)
            _graphics.DrawImage(_mse_BottomRight_Corner, _mainRec.Right - _cornerWidth - _marginCorner_large, _mainRec.Bottom - _cornerHeight - _marginCorner_large, _cornerWidth, _cornerHeight)


        Catch ex As Exception

        Finally

            ' Runs even when drawing fails, so handlers of the Paint event still get called.
            MyBase.OnPaint(e)
        End Try
    End Sub

    ''' <summary>
    ''' Entry point for the host. Call it only after the control sits in an
    ''' mse_submain_KeySubMacro_CSGO inside an mse_Main_1024, since both steps cast their parents.
    ''' </summary>
    Public Sub InitClientValues()
        Try
            SetSkinImages()

            LoadKeyBinding_ski()
            Invalidate()
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' For each slot the order is value, then on-state, then CheckStateON so the picker shows the
    ''' state it was given. Each stored key integer is cast to Keys.
    ''' </summary>
    Public Sub LoadKeyBinding_ski()
        Try
            _loading = True
            Dim _settings = CType(Me.Parent, mse_submain_KeySubMacro_CSGO)._mseCSGOKeyBinding

            primary_color.numericValue = _settings.Primary_Color
            primary_color._stateON = _settings.Primary_Color_ON
            primary_color.CheckStateON()
            primary_key.key = CType(_settings.Primary_Key, Keys)
            secondary_color.numericValue = _settings.Secondary_Color
            secondary_color._stateON = _settings.Secondary_Color_ON
            secondary_color.CheckStateON()
            secondary_key.key = CType(_settings.Secondary_Key, Keys)
            grenade_color.numericValue = _settings.Grenade_Color
            grenade_color._stateON = _settings.Grenade_Color_ON
            grenade_color.CheckStateON()
            grenade_key.key = CType(_settings.Grenade_Key, Keys)
            knife_color.numericValue = _settings.Knife_Color
            knife_color._stateON = _settings.Knife_Color_ON
            knife_color.CheckStateON()
            knife_key.key = CType(_settings.Knife_Key, Keys)


            _loading = False
        Catch ex As Exception
            _loading = False


        End Try


    End Sub

    ''' <summary>
    ''' The repaint happens even during loading. Only the outward event is suppressed.
    ''' </summary>
    Private Sub keylabel_Capture_Start(sender As mse_control_keylabel) Handles primary_key.Capture_Start, secondary_key.Capture_Start, grenade_key.Capture_Start, knife_key.Capture_Start
        Try
            If Not _loading Then

                RaiseEvent Capture_Start(sender)

            End If
            Invalidate()
        Catch ex As Exception
        End Try
    End Sub

    Private Sub keylabel_Capture_End(sender As mse_control_keylabel) Handles primary_key.Capture_End, secondary_key.Capture_End, grenade_key.Capture_End, knife_key.Capture_End
        Try
            If Not _loading Then
                RaiseEvent Capture_End(sender)
            End If
            ' Ending a capture drops the hover shadow back to black whatever the cursor position.
            _hover = False
            Invalidate()
        Catch ex As Exception
        End Try
    End Sub

    Private Sub control_Key_Changed(_key As Keys) Handles primary_key.Key_Changed, secondary_key.Key_Changed, grenade_key.Key_Changed, knife_key.Key_Changed
        Try
            If Not _loading Then
                RaiseEvent Key_Changed(_key)
            End If

            Invalidate()
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Two-click confirmation. The first click only changes the text, and the second copies
    ''' all_color's value and on-state. Leaving the label between clicks resets the text, so both
    ''' clicks must happen while the cursor stays on the label.
    ''' </summary>
    Private Sub lbl_clickAll_Click(sender As Object, e As System.EventArgs) Handles lbl_clickAll.Click
        Try

            If lbl_clickAll.Text.ToUpper = "CLICK TO ALL" Then
                lbl_clickAll.Text = "ARE YOU SURE?"
            ElseIf lbl_clickAll.Text.ToUpper = "ARE YOU SURE?" Then

                For Each _control In Me.Controls
                    ' The type test is an exact match, so a subclass of mse_small_colorpicker
                    ' would be skipped. all_color is itself a picker child, so it is reassigned
                    ' its own values.
                    If _control.GetType Is GetType(mse_small_colorpicker) Then
                        If _control IsNot sender Then
                            CType(_control, mse_small_colorpicker).numericValue = all_color.numericValue
                            CType(_control, mse_small_colorpicker)._stateON = all_color._stateON
                            CType(_control, mse_small_colorpicker).CheckStateON()
                        End If
                    End If
                Next
                lbl_clickAll.Text = "CLICK TO ALL"
            End If
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Cancels a pending confirmation.
    ''' </summary>
    Private Sub lbl_clickAll_MouseLeave(sender As Object, e As System.EventArgs) Handles lbl_clickAll.MouseLeave
        Try
            lbl_clickAll.Text = "CLICK TO ALL"
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' MouseEnter also fires when the cursor returns from a child control. Because _hover is still
    ''' True then, the hover sound and repaint do not repeat.
    ''' </summary>
    Private Sub mse_control_Keybinding_wasd_MouseEnter(sender As Object, e As System.EventArgs) Handles Me.MouseEnter
        Try
            If Not _hover Then
                _hover = True
                ' Plays the hover sound only when Sound_Interface is enabled in the user's
                ' settings.
                If CType(Me.ParentForm, mse_Main_1024).clientUser.mseUserSettings(0).Sound_Interface Then
                    AudioProvider.Sound.PlayResource("hover", False)
                End If

                Invalidate()
            End If
        Catch ex As Exception

        End Try
    End Sub

    Private Sub mse_control_Keybinding_wasd_MouseLeave(sender As Object, e As System.EventArgs) Handles Me.MouseLeave
        Try
            ' MouseLeave also fires when the cursor moves onto a child. While the cursor is still
            ' inside the control's area, the hover state is kept.
            If Me.DisplayRectangle.Contains(Me.PointToClient(Cursor.Position)) Then
                Return
            End If

            _hover = False
            Invalidate()
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' The sender picker is passed on, so the host can tell which slot changed. Key_Changed, by
    ''' contrast, carries only the new key.
    ''' </summary>
    Private Sub color_value_changed(sender As mse_small_colorpicker) Handles primary_color.Value_Changed,
        secondary_color.Value_Changed,
        grenade_color.Value_Changed,
        knife_color.Value_Changed

        Try
            If Not _loading Then
                RaiseEvent value_changed(sender)
            End If

        Catch ex As Exception
        End Try
    End Sub

    Private Sub mse_control_Keybinding_ski_CSGO_Load(sender As Object, e As EventArgs) Handles Me.Load
        Try
            ' DoubleBuffered is protected on Control, so it is found by reflection as a non-public
            ' instance property.
            Dim property_info = GetType(Control).GetProperty("DoubleBuffered", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic)
            ' Only direct children are covered. Each has its own try, so one failure does not stop
            ' the rest.
            For Each c As Control In Controls
                Try
                    property_info.SetValue(c, True, Nothing)
                Catch ex As Exception

                End Try
            Next
        Catch ex As Exception

        End Try
    End Sub

#End Region
End Class
