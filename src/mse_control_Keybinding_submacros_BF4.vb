Imports Corale.Colore.Core
Imports Corale.Colore.Razer
Imports Corale.Colore.Razer.Keyboard
Imports DORMELIO.MseService
Imports System.ServiceModel
Imports Mse_LocalDB
''' <summary>
''' Shows six rows, each pairing a colour picker with a key label for one sub-macro, and paints a
''' skinned background whose shadow switches between a black and a tinted image while the pointer is
''' over the panel. After the panel is placed in its screen, InitClientValues loads the skin images
''' and then copies stored colours, on-states and keys from the parent's option object into the
''' rows. While that copy runs, the _loading flag stops the child controls' change and capture
''' events from being forwarded. At all other times each of those events is re-raised as one of this
''' panel's own events. A two-step label copies the top picker's value to every picker.
''' </summary>
Public Class mse_control_Keybinding_submacros_BF4

#Region " UI Code "
    ''' <summary>
    ''' Filled by SetSkinImages; until then these stay Nothing, and OnPaint's inner Try swallows the
    ''' resulting draw failure, so the panel shows no skin.
    ''' </summary>
    Private _mse_control_Background As Image = Nothing
    Private _mse_control_ShadowBlack As Image = Nothing
    Private _mse_control_ShadowColor As Image = Nothing

    'LED light ON/OFF
    Public _mse_lightON As Boolean = False

    ''' <summary>
    ''' Public so a caller can assign the corner images; OnPaint draws them in the order top-left,
    ''' top-right, bottom-left, bottom-right, and a Nothing corner ends drawing at that point.
    ''' </summary>
    Public _mse_TopRight_Corner As Image = Nothing
    Public _mse_TopLeft_Corner As Image = Nothing
    Public _mse_BottomRight_Corner As Image = Nothing
    Public _mse_BottomLeft_Corner As Image = Nothing

    ''' <summary>
    ''' Corners are inset 6 pixels from the left and top edges but 14 pixels from the right and
    ''' bottom edges.
    ''' </summary>
    Private _marginCorner_small As Integer = 6
    Private _marginCorner_large As Integer = 14
    Private _cornerWidth As Integer = 20
    Private _cornerHeight As Integer = 20

    Private Const CS_DROPSHADOW As Integer = &H20000

    Protected Overrides ReadOnly Property CreateParams() As System.Windows.Forms.CreateParams
        Get
            Dim cp As CreateParams = MyBase.CreateParams
            ' WS_EX_COMPOSITED makes Windows paint this window and its children bottom to top in
            ' one double-buffered pass, which keeps the transparent children from flickering over
            ' the skin.
            cp.ExStyle = cp.ExStyle Or &H2000000 ' WS_EX_COMPOSITED
            Return cp
        End Get
    End Property

    Public Sub New()
        Me.InitializeComponent()
        Me.SetStyle(ControlStyles.AllPaintingInWmPaint Or ControlStyles.ResizeRedraw Or ControlStyles.SupportsTransparentBackColor Or ControlStyles.UserPaint, True)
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
            Dim skinProvider As New mse_SkinProvider()
            Dim controlOpacityFilter As New OpacityFilter
            controlOpacityFilter.opacityvalue = 0.2
            _mse_control_Background = skinProvider.GetBackGround(mse_BackGround.submacrosbackground)
            _mse_control_ShadowBlack = skinProvider.GetSkinsubmacrosShadowBlack()
            ' The casts require the panel to sit on an mse_Main_1024 form; otherwise the exception
            ' is swallowed and all three images stay Nothing. The tinted shadow uses the light
            ' colour of the first user-settings entry and is faded by the 0.2 opacity filter.
            _mse_control_ShadowColor = controlOpacityFilter.ExecuteFilter(skinProvider.GetSkinsubmacrosShadowColor(CType(Me.ParentForm, mse_Main_1024).clientUser.mseUserSettings(0).Skin_LightColor))
            controlOpacityFilter.Dispose()
            controlOpacityFilter = Nothing
            skinProvider.Dispose()
            skinProvider = Nothing
            Me.Invalidate()
        Catch ex As Exception

        End Try
    End Sub


    'Disegna il controllo
    Protected Overrides Sub OnPaint(ByVal e As System.Windows.Forms.PaintEventArgs)
        Try
            With e.Graphics
                Try
                    .SmoothingMode = Drawing2D.SmoothingMode.HighQuality

                    'Draw Background & Border with Skin's Images
                    .CompositingQuality = Drawing2D.CompositingQuality.HighSpeed
                    ' The rectangle takes the background image's size, not the control's. For a
                    ' 425×250 image the top-right corner lands at x = 425 − 20 − 14 = 391, y = 6,
                    ' and the bottom-left at x = 6, y = 250 − 20 − 14 = 216.
                    Dim backgroundControlRect As New Rectangle(0, 0, _mse_control_Background.Width, _mse_control_Background.Height)
                    ' The shadow is drawn first so the background image is laid over it; only the
                    ' part the background leaves uncovered shows the black or tinted shadow.
                    If _hover Then
                        .DrawImage(_mse_control_ShadowColor, backgroundControlRect)
                    Else
                        .DrawImage(_mse_control_ShadowBlack, backgroundControlRect)
                    End If
                    .DrawImage(_mse_control_Background, backgroundControlRect)

                    .DrawImage(_mse_TopLeft_Corner, backgroundControlRect.Left + _marginCorner_small, backgroundControlRect.Top + _marginCorner_small, _cornerWidth, _cornerHeight)
                    .DrawImage(_mse_TopRight_Corner, backgroundControlRect.Right - _cornerWidth - _marginCorner_large, backgroundControlRect.Top + _marginCorner_small, _cornerWidth, _cornerHeight)
                    .DrawImage(_mse_BottomLeft_Corner, backgroundControlRect.Left + _marginCorner_small, backgroundControlRect.Bottom - _cornerHeight - _marginCorner_large, _cornerWidth, _cornerHeight)
                    .DrawImage(_mse_BottomRight_Corner, backgroundControlRect.Right - _cornerWidth - _marginCorner_large, backgroundControlRect.Bottom - _cornerHeight - _marginCorner_large, _cornerWidth, _cornerHeight)

                Catch ex As Exception

                End Try

            End With
        Finally
            ' In Finally so the base paint and any Paint handlers still run even when skin drawing
            ' fails.
            MyBase.OnPaint(e)
        End Try
    End Sub

#End Region

    Public Sub InitClientValues()
        Try
            ' Order matters: skin images first, then values, then a repaint. Both steps read
            ' through Parent or ParentForm, so this must be called only after the panel has been
            ' added to its screen.
            SetSkinImages()
            LoadKeyBinding_submacros()
            Me.Invalidate()

        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' True only while LoadKeyBinding_submacros pushes stored values, so the handlers below do not
    ''' report them as user changes.
    ''' </summary>
    Dim _loading As Boolean = False
    Public Sub LoadKeyBinding_submacros()
        Try
            _loading = True
            ' Parent must be an mse_submain_KeySubMacro_BF4; its _mseBF4UserOptions supplies every
            ' colour, on-state and key below.
            Dim mseBF4UserOptions As mseBF4UserOptionDto = CType(Parent, mse_submain_KeySubMacro_BF4)._mseBF4UserOptions


            normal_color.numericValue = mseBF4UserOptions.Macro_Normal_Color
            normal_color._stateON = mseBF4UserOptions.Macro_Normal_Color_ON
            ' CheckStateON is called after _stateON is assigned, so the picker reflects the loaded
            ' on/off state.
            normal_color.CheckStateON()
            normal_key.key = mseBF4UserOptions.Macro_Normal_Key

            bursted_color.numericValue = mseBF4UserOptions.Macro_NormalBurst_Color
            bursted_color._stateON = mseBF4UserOptions.Macro_NormalBurst_Color_ON
            bursted_color.CheckStateON()
            bursted_key.key = mseBF4UserOptions.Macro_NormalBurst_Key

            Autoburst1_color.numericValue = mseBF4UserOptions.Macro_Autoburst1_Color
            Autoburst1_color._stateON = mseBF4UserOptions.Macro_Autoburst1_Color_ON
            Autoburst1_color.CheckStateON()
            Autoburst1_key.key = mseBF4UserOptions.Macro_Autoburst1_Key

            Autoburst2_color.numericValue = mseBF4UserOptions.Macro_Autoburst2_Color
            Autoburst2_color._stateON = mseBF4UserOptions.Macro_Autoburst2_Color_ON
            Autoburst2_color.CheckStateON()
            Autoburst2_key.key = mseBF4UserOptions.Macro_Autoburst2_Key


            ExpertMacro_Color.numericValue = mseBF4UserOptions.Macro_Expert_Color
            ExpertMacro_Color._stateON = mseBF4UserOptions.Macro_Expert_Color_ON
            ExpertMacro_Color.CheckStateON()
            ExpertMacro_Key.key = mseBF4UserOptions.Macro_Expert_Key

            AimMacro_Color.numericValue = mseBF4UserOptions.Macro_Aim_Color
            AimMacro_Color._stateON = mseBF4UserOptions.Macro_Aim_Color_ON
            AimMacro_Color.CheckStateON()

            AimMacro_Key.key = mseBF4UserOptions.Macro_Aim_Key

        Catch ex As Exception

        Finally
            _loading = False
        End Try
    End Sub

    Private _hover As Boolean = False
    Private Sub mse_control_Keybinding_wasd_MouseEnter(sender As Object, e As EventArgs) Handles MyBase.MouseEnter
        Try
            ' MouseEnter also fires when the pointer comes back from a child control; the guard
            ' keeps the hover sound from replaying while the pointer never left the panel.
            If _hover = False Then
                _hover = True
                If CType(Me.ParentForm, mse_Main_1024).clientUser.mseUserSettings(0).Sound_Interface Then
                    AudioProvider.Sound.PlayResource("hover", False)
                End If

                Me.Invalidate()
            End If
        Catch ex As Exception

        End Try
    End Sub

    Private Sub mse_control_Keybinding_wasd_MouseLeave(sender As Object, e As EventArgs) Handles MyBase.MouseLeave
        Try
            ' MouseLeave fires when the pointer moves onto a child, so hover is cleared only when
            ' the cursor is really outside the client area.
            If Not Me.DisplayRectangle.Contains(Me.PointToClient(Cursor.Position)) Then
                _hover = False
                Me.Invalidate()
            End If

        Catch ex As Exception

        End Try
    End Sub


#Region "Events"
    Public Event value_changed(sender As mse_small_colorpicker)
    ''' <summary>
    ''' Carries only the new key, not the label that changed, so listeners cannot tell which row it
    ''' came from.
    ''' </summary>
    Public Event Key_Changed(_key As Keys)
    Public Event Capture_Start(sender As mse_control_keylabel)
    Public Event Capture_End(sender As mse_control_keylabel)


    Private Sub lbl_clickAll_Click(sender As Object, e As EventArgs) Handles lbl_clickAll.Click
        Try

            ' The first click only arms the label; a second click on the same label applies the
            ' colour. Leaving the label in between resets it, so both clicks must happen without
            ' leaving it.
            If lbl_clickAll.Text.ToUpper = "CLICK TO ALL" Then
                lbl_clickAll.Text = "ARE YOU SURE?"
            ElseIf lbl_clickAll.Text.ToUpper = "ARE YOU SURE?" Then
                For Each obj As Object In Me.Controls
                    ' Exact type comparison, so only controls whose type is exactly
                    ' mse_small_colorpicker receive all_color's value and on-state.
                    If obj.GetType Is GetType(mse_small_colorpicker) Then
                        If Not obj Is sender Then
                            Dim colorPicker As mse_small_colorpicker = CType(obj, mse_small_colorpicker)
                            colorPicker.numericValue = all_color.numericValue
                            colorPicker._stateON = all_color._stateON
                            colorPicker.CheckStateON()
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

    Private Sub color_value_changed(sender As mse_small_colorpicker) Handles Autoburst2_color.Value_Changed, AimMacro_Color.Value_Changed, Autoburst1_color.Value_Changed, bursted_color.Value_Changed, normal_color.Value_Changed, ExpertMacro_Color.Value_Changed
        Try
            ' Picker changes made while _loading is True are dropped here, so the parent sees only
            ' changes made after loading.
            If Not _loading Then
                RaiseEvent value_changed(sender)
            End If
        Catch ex As Exception

        End Try
    End Sub

    Private Sub keylabel_Capture_Start(sender As mse_control_keylabel) Handles Autoburst2_key.Capture_Start, AimMacro_Key.Capture_Start, Autoburst1_key.Capture_Start, bursted_key.Capture_Start, normal_key.Capture_Start, ExpertMacro_Key.Capture_Start
        Try
            If Not _loading Then
                RaiseEvent Capture_Start(sender)
            End If
            ' Repaints even when the event is not forwarded.
            Me.Invalidate()
        Catch ex As Exception

        End Try
    End Sub

    Private Sub keylabel_Capture_End(sender As mse_control_keylabel) Handles Autoburst2_key.Capture_End, AimMacro_Key.Capture_End, Autoburst1_key.Capture_End, bursted_key.Capture_End, normal_key.Capture_End, ExpertMacro_Key.Capture_End
        Try
            If Not _loading Then
                RaiseEvent Capture_End(sender)
            End If
            ' Capture ends with the black shadow restored, whatever the pointer position.
            _hover = False
            Me.Invalidate()
        Catch ex As Exception

        End Try
    End Sub

    Private Sub control_Key_Changed(_key As Keys) Handles Autoburst2_key.Key_Changed, AimMacro_Key.Key_Changed, Autoburst1_key.Key_Changed, bursted_key.Key_Changed, normal_key.Key_Changed, ExpertMacro_Key.Key_Changed
        Try
            If Not _loading Then
                RaiseEvent Key_Changed(_key)
            End If
            Me.Invalidate()
        Catch ex As Exception

        End Try
    End Sub

    Private Sub mse_control_Keybinding_submacros_BF4_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try

            ' DoubleBuffered is protected on Control, so it is set through reflection on each
            ' direct child; nested controls are not reached.
            Dim dbProperty As Reflection.PropertyInfo = GetType(Control).GetProperty("DoubleBuffered", System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.NonPublic)
            For Each ctl As Control In Me.Controls
                ' Per-control Try so one failing child does not stop the rest of the loop.
                Try
                    dbProperty.SetValue(ctl, True, Nothing)
                Catch ex As Exception

                End Try
            Next
        Catch ex As Exception

        End Try
    End Sub
#End Region

End Class
