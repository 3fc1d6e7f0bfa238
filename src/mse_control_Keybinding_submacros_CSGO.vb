Imports System.ComponentModel

Public Class mse_control_Keybinding_submacros_CSGO
#Region "PROPERTYS"
    ''' <summary>
    ''' Filled by SetSkinImages. OnPaint sizes its drawing rectangle from this image, so until it is
    ''' set the Width access throws inside OnPaint's Try and the panel draws none of its own skin.
    ''' </summary>
    Private _mse_control_Background As Image = Nothing
    Private _mse_control_ShadowBlack As Image = Nothing
    Private _mse_control_ShadowColor As Image = Nothing
    Public _mse_lightON As Boolean = False
    ''' <summary>
    ''' These corner images are public and are not assigned in this class. OnPaint draws each one at
    ''' a fixed 20 by 20 size.
    ''' </summary>
    Public _mse_TopRight_Corner As Image = Nothing
    Public _mse_TopLeft_Corner As Image = Nothing
    Public _mse_BottomRight_Corner As Image = Nothing
    Public _mse_BottomLeft_Corner As Image = Nothing
    ''' <summary>
    ''' Corner placement: with a 425 by 250 background, the top-right corner goes at x = 425 - 20 -
    ''' 14 = 391, y = 6, and the bottom-left at x = 6, y = 250 - 20 - 14 = 216.
    ''' </summary>
    Private _marginCorner_small As Integer = 6
    Private _marginCorner_large As Integer = 14
    Private _cornerWidth As Integer = 20
    Private _cornerHeight As Integer = 20
    Private Const CS_DROPSHADOW As Integer = &H20000

    Protected Overrides ReadOnly Property CreateParams As CreateParams
        Get
            ' The extra style bit is combined with Or, so the extended styles set by the base
            ' class are kept.
            Dim cp As CreateParams = MyBase.CreateParams
            cp.ExStyle = cp.ExStyle Or &H2000000
            Return cp
        End Get
    End Property
#End Region

#Region "EVENTS"
    Public Event value_changed(sender As mse_small_colorpicker)
    Public Event Key_Changed(_key As Keys)
    Public Event Capture_Start(sender As mse_control_keylabel)
    Public Event Capture_End(sender As mse_control_keylabel)
#End Region

#Region "MSE_CONTROL_VARS"
    ''' <summary>
    ''' True while LoadKeyBinding_submacros pushes stored options into the child controls, so the
    ''' child events this triggers are not re-raised to listeners as user changes.
    ''' </summary>
    Private _loading As Boolean = False
    ''' <summary>
    ''' Chooses the coloured shadow over the black one in OnPaint. MouseEnter sets it, and
    ''' MouseLeave or the end of a key capture clears it.
    ''' </summary>
    Private _hover As Boolean = False
#End Region

#Region "CONSTRUCTOR"
    Public Sub New()
        InitializeComponent()
        ' InitializeComponent runs first so the child controls exist before styles and the
        ' transparent back colour are applied.
        SetStyle(CType(0, ControlStyles), True)
        UpdateStyles()
        Init_mse_control()
    End Sub
#End Region

#Region "MSE_function"
    Private Sub Init_mse_control()
        Try
            BackColor = Color.Transparent
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Requires ParentForm to be an mse_Main_1024, because the coloured shadow is built from the
    ''' first user setting's Skin_LightColor. If that cast fails, the background and black shadow
    ''' are already loaded, but the coloured shadow and the repaint are skipped.
    ''' </summary>
    Private Sub SetSkinImages()
        Try
            Dim _provider As New Mse_LocalDB.mse_SkinProvider
            ' The coloured shadow is passed through this opacity filter at 0.2. The filter and the
            ' provider are disposed only after all three images have been fetched.
            Dim _opac As New Mse_LocalDB.OpacityFilter With {.opacityvalue = 0.2F}
            _mse_control_Background = _provider.GetBackGround(Mse_LocalDB.mse_BackGround.BackGround_CSGO)
            _mse_control_ShadowBlack = _provider.GetSkinsubmacrosShadowBlack
            _mse_control_ShadowColor = _opac.ExecuteFilter(_provider.GetSkinsubmacrosShadowColor(CType(ParentForm, mse_Main_1024).clientUser.mseUserSettings(0).Skin_LightColor))
            _opac.Dispose()
            _opac = Nothing
            _provider.Dispose()
            _provider = Nothing
            Invalidate()
        Catch ex As Exception
        End Try
    End Sub

    Protected Overrides Sub OnPaint(e As System.Windows.Forms.PaintEventArgs)
        Try
            With e.Graphics
                .SmoothingMode = Drawing2D.SmoothingMode.HighQuality
                .CompositingQuality = Drawing2D.CompositingQuality.HighSpeed
                Dim rectangle As New Rectangle(0, 0, _mse_control_Background.Width, _mse_control_Background.Height)
                ' Draw order is shadow first, then the background over it, then the four corners,
                ' so later images cover earlier ones.
                If _hover Then
                    .DrawImage(_mse_control_ShadowColor, rectangle)
                Else
                    .DrawImage(_mse_control_ShadowBlack, rectangle)
                End If
                .DrawImage(_mse_control_Background, rectangle)
                .DrawImage(_mse_TopLeft_Corner, rectangle.Left + _marginCorner_small, rectangle.Top + _marginCorner_small, _cornerWidth, _cornerHeight)
                .DrawImage(_mse_TopRight_Corner, rectangle.Right - _cornerWidth - _marginCorner_large, rectangle.Top + _marginCorner_small, _cornerWidth, _cornerHeight)
                .DrawImage(_mse_BottomLeft_Corner, rectangle.Left + _marginCorner_small, rectangle.Bottom - _cornerHeight - _marginCorner_large, _cornerWidth, _cornerHeight)
                .DrawImage(_mse_BottomRight_Corner, rectangle.Right - _cornerWidth - _marginCorner_large, rectangle.Bottom - _cornerHeight - _marginCorner_large, _cornerWidth, _cornerHeight)
            End With
        Catch ex As Exception
        Finally
            ' In Finally, so the base painting and any Paint handlers still run when skin drawing
            ' throws.
            MyBase.OnPaint(e)
        End Try
    End Sub
#End Region

#Region "MSE_SUB_FUNCTION"
    ''' <summary>
    ''' Call this once the control sits in its parent form and parent control, since both
    ''' SetSkinImages and LoadKeyBinding_submacros cast those to concrete types.
    ''' </summary>
    Public Sub InitClientValues()
        Try
            SetSkinImages()
            LoadKeyBinding_submacros()
            Invalidate()
        Catch ex As Exception
        End Try
    End Sub

    Public Sub LoadKeyBinding_submacros()
        Try
            _loading = True
            ' Parent must be an mse_submain_KeySubMacro_CSGO; all six entries read their colour,
            ' on-state and key from its options object.
            Dim options As MseService.mseCSGOUserOptionDto = CType(Parent, mse_submain_KeySubMacro_CSGO)._mseCSGOUserOptions

            ' Each entry follows the same order: numeric colour value, then the on flag, and
            ' CheckStateON only after both are assigned, then the key.
            normal_color.numericValue = options.Macro_Normal_Color
            normal_color._stateON = options.Macro_Normal_Color_ON
            normal_color.CheckStateON()
            normal_key.key = options.Macro_Normal_Key

            bursted_color.numericValue = options.Macro_NormalBurst_Color
            bursted_color._stateON = options.Macro_NormalBurst_Color_ON
            bursted_color.CheckStateON()
            bursted_key.key = options.Macro_NormalBurst_Key

            Autoburst1_color.numericValue = options.Macro_Autoburst1_Color
            Autoburst1_color._stateON = options.Macro_Autoburst1_Color_ON
            Autoburst1_color.CheckStateON()
            Autoburst1_key.key = options.Macro_Autoburst1_Key

            Autoburst2_color.numericValue = options.Macro_Autoburst2_Color
            Autoburst2_color._stateON = options.Macro_Autoburst2_Color_ON
            Autoburst2_color.CheckStateON()
            Autoburst2_key.key = options.Macro_Autoburst2_Key

            ExpertMacro_Color.numericValue = options.Macro_Expert_Color
            ExpertMacro_Color._stateON = options.Macro_Expert_Color_ON
            ExpertMacro_Color.CheckStateON()
            ExpertMacro_Key.key = options.Macro_Expert_Key

            AimMacro_Color.numericValue = options.Macro_Aim_Color
            AimMacro_Color._stateON = options.Macro_Aim_Color_ON
            AimMacro_Color.CheckStateON()
            AimMacro_Key.key = options.Macro_Aim_Key
        Catch ex As Exception
        Finally
            _loading = False
        End Try
    End Sub

    ''' <summary>
    ''' Capture and key events from all six key labels share these handlers and are forwarded with
    ''' the original sender or key. The repaint happens even while loading.
    ''' </summary>
    Private Sub keylabel_Capture_Start(sender As mse_control_keylabel) Handles Autoburst2_key.Capture_Start, AimMacro_Key.Capture_Start, Autoburst1_key.Capture_Start, bursted_key.Capture_Start, normal_key.Capture_Start, ExpertMacro_Key.Capture_Start
        Try
            If _loading = False Then
                RaiseEvent Capture_Start(sender)
            End If
            Invalidate()
        Catch ex As Exception
        End Try
    End Sub

    Private Sub keylabel_Capture_End(sender As mse_control_keylabel) Handles Autoburst2_key.Capture_End, AimMacro_Key.Capture_End, Autoburst1_key.Capture_End, bursted_key.Capture_End, normal_key.Capture_End, ExpertMacro_Key.Capture_End
        Try
            If _loading = False Then
                RaiseEvent Capture_End(sender)
            End If
            ' Clears hover no matter where the cursor is, so the frame goes back to the black
            ' shadow once a capture finishes.
            _hover = False
            Invalidate()
        Catch ex As Exception
        End Try
    End Sub

    Private Sub control_Key_Changed(_key As Keys) Handles Autoburst2_key.Key_Changed, AimMacro_Key.Key_Changed, Autoburst1_key.Key_Changed, bursted_key.Key_Changed, normal_key.Key_Changed, ExpertMacro_Key.Key_Changed
        Try
            If _loading = False Then
                RaiseEvent Key_Changed(_key)
            End If
            Invalidate()
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Two-step confirmation: the first click only changes the label text, and the second click
    ''' applies the colour. MouseLeave resets the text, so both clicks must happen without the
    ''' cursor leaving the label. ToUpper makes the comparison ignore the casing of Text.
    ''' </summary>
    Private Sub lbl_clickAll_Click(sender As Object, e As EventArgs) Handles lbl_clickAll.Click
        Try
            If lbl_clickAll.Text.ToUpper = "CLICK TO ALL" Then
                lbl_clickAll.Text = "ARE YOU SURE?"
            ElseIf lbl_clickAll.Text.ToUpper = "ARE YOU SURE?" Then
                For Each _cntrl As Object In Controls
                    ' This is an exact type match, so only direct children whose type is exactly
                    ' mse_small_colorpicker are updated. Here sender is the label, so every such
                    ' picker, all_color included, is assigned.
                    If _cntrl.GetType Is GetType(mse_small_colorpicker) Then
                        If _cntrl IsNot sender Then
                            CType(_cntrl, mse_small_colorpicker).numericValue = all_color.numericValue
                            CType(_cntrl, mse_small_colorpicker)._stateON = all_color._stateON
                            CType(_cntrl, mse_small_colorpicker).CheckStateON()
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
            ' The guard stops the hover sound from replaying when the cursor comes back from a
            ' child control. In that case MouseLeave returned early and left _hover True.
            If _hover = False Then
                _hover = True
                ' The sound plays only when the first user setting's Sound_Interface is on. This
                ' again needs ParentForm to be an mse_Main_1024.
                If CType(ParentForm, mse_Main_1024).clientUser.mseUserSettings(0).Sound_Interface Then
                    Mse_LocalDB.AudioProvider.Sound.PlayResource("hover", False)
                End If
                Invalidate()
            End If
        Catch ex As Exception
        End Try
    End Sub

    Private Sub mse_control_Keybinding_wasd_MouseLeave(sender As Object, e As EventArgs) Handles MyBase.MouseLeave
        Try
            ' MouseLeave also fires when the cursor moves onto a child control. This check keeps
            ' the hover state while the cursor is still inside the display rectangle.
            If DisplayRectangle.Contains(PointToClient(Cursor.Position)) Then Exit Sub
            _hover = False
            Invalidate()
        Catch ex As Exception
        End Try
    End Sub

    Private Sub color_value_changed(sender As mse_small_colorpicker) Handles Autoburst2_color.Value_Changed, AimMacro_Color.Value_Changed, Autoburst1_color.Value_Changed, bursted_color.Value_Changed, normal_color.Value_Changed, ExpertMacro_Color.Value_Changed
        Try
            ' Colour changes are forwarded with the picker as sender, so a listener can tell which
            ' entry changed.
            If _loading = False Then
                RaiseEvent value_changed(sender)
            End If
        Catch ex As Exception
        End Try
    End Sub

    Private Sub mse_control_Keybinding_submacros_CSGO_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            Dim dp As Reflection.PropertyInfo
            ' DoubleBuffered is a non-public property on Control, so it is set through reflection.
            ' This reaches only direct children, and the inner Try keeps one failing child from
            ' stopping the rest.
            dp = GetType(Control).GetProperty("DoubleBuffered", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic)
            For Each cnt As Control In Controls
                Try
                    dp.SetValue(cnt, True, Nothing)
                Catch ex As Exception
                End Try
            Next
        Catch ex As Exception
        End Try
    End Sub
#End Region
End Class
