Imports System.ComponentModel
''' <summary>
''' Hosts six rows, each a colour picker and a key label, and passes their changes up through this
''' control's own events. InitClientValues must run once the control sits in its parent panel and
''' main form: it loads the skin images, then copies the saved options into the rows. The _loading
''' flag keeps the child events raised during that copy from being passed on. A two-click label
''' copies all_color's value to every picker, and the hover state picks which shadow image OnPaint
''' draws and plays a sound on entry.
''' </summary>
Public Class mse_control_Keybinding_submacros_BF3


#Region "PROPERTIES"

    'Colorizer
    Private _mse_control_Background As Image = Nothing
    ''' <summary>
    ''' OnPaint draws the black shadow normally and the colour shadow while _hover is True.
    ''' </summary>
    Private _mse_control_ShadowBlack As Image = Nothing
    Private _mse_control_ShadowColor As Image = Nothing
    Public _mse_lightON As Boolean = False
    ''' <summary>
    ''' Nothing in this class assigns the corner images. OnPaint draws them last, so if one is
    ''' Nothing the exception skips only the corners drawn after it.
    ''' </summary>
    Public _mse_TopRight_Corner As Image = Nothing
    Public _mse_TopLeft_Corner As Image = Nothing
    Public _mse_BottomRight_Corner As Image = Nothing
    Public _mse_BottomLeft_Corner As Image = Nothing
    ''' <summary>
    ''' The small margin offsets corners from the left and top edges, and the large one from the
    ''' right and bottom. For a 425-wide background the right corners start at x = 425 - 20 - 14 =
    ''' 391.
    ''' </summary>
    Private _marginCorner_small As Integer = 6
    Private _marginCorner_large As Integer = 14
    Private _cornerWidth As Integer = 20
    Private _cornerHeight As Integer = 20

    ''' <summary>
    ''' True while LoadKeyBinding_submacros writes saved values, so the child events those writes
    ''' cause are not passed on. It is cleared when the load ends, even if an exception stops it
    ''' partway.
    ''' </summary>
    Private _loading As Boolean = False


#End Region

#Region "EVENTS"

    ''' <summary>
    ''' These events pass on the matching events of the six pickers and key labels. Each sends the
    ''' child that changed, or the new key.
    ''' </summary>
    Event value_changed(sender As mse_small_colorpicker)
    Event Key_Changed(_key As Keys)
    Event Capture_Start(sender As mse_control_keylabel)
    Event Capture_End(sender As mse_control_keylabel)

#End Region

#Region "MSE FORM FUNCTIONS"

    Private Const CS_DROPSHADOW As Integer = &H20000

    ''' <summary>
    ''' DoubleBuffering to avoid flickering on winforms
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Protected Overrides ReadOnly Property CreateParams() As CreateParams
        Get
            Dim cp As CreateParams = MyBase.CreateParams
            ' Adds WS_EX_COMPOSITED, so Windows paints this control and its children bottom to top
            ' into one buffer.
            cp.ExStyle = cp.ExStyle Or &H2000000
            Return cp
        End Get
    End Property


    Private _hover As Boolean = False

    Public Sub New()

        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        SetStyle(CType(0, ControlStyles), True)
        UpdateStyles()
        Init_mse_control()
    End Sub


#Region "VISUAL HOVER"

    Private Sub Init_mse_control()
        'Set Control Colors
        Try
            BackColor = Color.Transparent
        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' The background and black shadow are set before ParentForm is cast to mse_Main_1024. If that
    ''' cast fails, those two are kept, the colour shadow stays Nothing and no repaint is requested.
    ''' </summary>
    Private Sub SetSkinImages()
        Try

            Dim skinprovider As New Mse_LocalDB.mse_SkinProvider
            Dim colorizer As New Mse_LocalDB.OpacityFilter
            colorizer.opacityvalue = 0.2
            _mse_control_Background = skinprovider.GetBackGround(Mse_LocalDB.mse_BackGround.MainBG_2b)
            _mse_control_ShadowBlack = skinprovider.GetSkinsubmacrosShadowBlack
            ' The colour shadow is tinted from the first user settings entry's Skin_LightColor,
            ' then passed through an opacity filter at 0.2.
            _mse_control_ShadowColor = colorizer.ExecuteFilter(skinprovider.GetSkinsubmacrosShadowColor(DirectCast(ParentForm, mse_Main_1024).clientUser.mseUserSettings(0).Skin_LightColor))
            colorizer.Dispose()
            colorizer = Nothing
            skinprovider.Dispose()
            skinprovider = Nothing
            Invalidate()
        Catch ex As Exception

        End Try
    End Sub

    Protected Overrides Sub OnPaint(e As PaintEventArgs)
        Try
            With e.Graphics
                .SmoothingMode = Drawing2D.SmoothingMode.HighQuality
                .CompositingQuality = Drawing2D.CompositingQuality.HighSpeed
                ' The drawing area comes from the background image's size, not the control's. If
                ' SetSkinImages has not run, the image is Nothing, nothing is drawn, and only the
                ' base paint runs.
                Dim mainRect As New Rectangle(0, 0, _mse_control_Background.Width, _mse_control_Background.Height)
                If _hover Then
                    ' The shadow is drawn first so the background image lies on top of it.
                    .DrawImage(_mse_control_ShadowColor, mainRect)
                Else
                    .DrawImage(_mse_control_ShadowBlack, mainRect)
                End If
                .DrawImage(_mse_control_Background, mainRect)

                .DrawImage(_mse_TopLeft_Corner, mainRect.Left + _marginCorner_small, mainRect.Top + _marginCorner_small, _cornerWidth, _cornerHeight)
                .DrawImage(_mse_TopRight_Corner, mainRect.Right - _cornerWidth - _marginCorner_large, mainRect.Top + _marginCorner_small, _cornerWidth, _cornerHeight)
                .DrawImage(_mse_BottomLeft_Corner, mainRect.Left + _marginCorner_small, mainRect.Bottom - _cornerHeight - _marginCorner_large, _cornerWidth, _cornerHeight)
                .DrawImage(_mse_BottomRight_Corner, mainRect.Right - _cornerWidth - _marginCorner_large, mainRect.Bottom - _cornerHeight - _marginCorner_large, _cornerWidth, _cornerHeight)
            End With
        Catch ex As Exception

        Finally
            MyBase.OnPaint(e)
        End Try
    End Sub

#End Region


#End Region

#Region "MSE CUSTOM FUNCTIONS"

    ''' <summary>
    ''' Skins load first, so the first repaint already has its images, then the saved values.
    ''' </summary>
    Public Sub InitClientValues()
        Try
            SetSkinImages()
            LoadKeyBinding_submacros()
            Me.Invalidate()
        Catch ex As Exception

        End Try
    End Sub

    Public Sub LoadKeyBinding_submacros()
        Try
            _loading = True
            ' Parent must be the mse_submain_KeySubMacro_BF3 panel. Otherwise the cast throws, the
            ' catch skips the whole load, and _loading is then cleared.
            Dim userkeys = DirectCast(Parent, mse_submain_KeySubMacro_BF3)._mseBF3UserOptions
            normal_color.numericValue = userkeys.Macro_Normal_Color
            ' _stateON is set directly and then CheckStateON is called. Click-to-all uses the same
            ' pair of steps.
            normal_color._stateON = userkeys.Macro_Normal_Color_ON
            normal_color.CheckStateON()
            normal_key.key = userkeys.Macro_Normal_Key
            bursted_color.numericValue = userkeys.Macro_NormalBurst_Color
            bursted_color._stateON = userkeys.Macro_NormalBurst_Color_ON
            bursted_color.CheckStateON()
            bursted_key.key = userkeys.Macro_NormalBurst_Key

            Autoburst1_color.numericValue = userkeys.Macro_Autoburst1_Color
            Autoburst1_color._stateON = userkeys.Macro_Autoburst1_Color_ON
            Autoburst1_color.CheckStateON()
            Autoburst1_key.key = userkeys.Macro_Autoburst1_Key

            Autoburst2_color.numericValue = userkeys.Macro_Autoburst2_Color
            Autoburst2_color._stateON = userkeys.Macro_Autoburst2_Color_ON
            Autoburst2_color.CheckStateON()
            Autoburst2_key.key = userkeys.Macro_Autoburst2_Key
            ExpertMacro_Color.numericValue = userkeys.Macro_Expert_Color
            ExpertMacro_Color._stateON = userkeys.Macro_Expert_Color_ON
            ExpertMacro_Color.CheckStateON()
            ExpertMacro_Key.key = userkeys.Macro_Expert_Key
            AimMacro_Color.numericValue = userkeys.Macro_Aim_Color
            AimMacro_Color._stateON = userkeys.Macro_Aim_Color_ON
            AimMacro_Color.CheckStateON()
            AimMacro_Key.key = userkeys.Macro_Aim_Key
        Catch ex As Exception

        Finally
            _loading = False
        End Try
    End Sub

    Private Sub keylabel_Capture_Start(sender As mse_control_keylabel) Handles ExpertMacro_Key.Capture_Start, Autoburst2_key.Capture_Start, AimMacro_Key.Capture_Start, bursted_key.Capture_Start, normal_key.Capture_Start, Autoburst1_key.Capture_Start
        Try
            ' Only forwarding is suppressed during a load; the repaint always happens.
            If Not _loading Then RaiseEvent Capture_Start(sender)
            Invalidate()
        Catch ex As Exception

        End Try
    End Sub

    Private Sub keylabel_Capture_End(sender As mse_control_keylabel) Handles ExpertMacro_Key.Capture_End, Autoburst2_key.Capture_End, AimMacro_Key.Capture_End, bursted_key.Capture_End, normal_key.Capture_End, Autoburst1_key.Capture_End
        Try
            If Not _loading Then RaiseEvent Capture_End(sender)
            ' Ending a capture clears _hover, so the black shadow returns even if the pointer is
            ' still over the control.
            _hover = False
            Invalidate()
        Catch ex As Exception

        End Try
    End Sub

    Private Sub control_Key_Changed(_key As System.Windows.Forms.Keys) Handles ExpertMacro_Key.Key_Changed, Autoburst2_key.Key_Changed, AimMacro_Key.Key_Changed, bursted_key.Key_Changed, normal_key.Key_Changed, Autoburst1_key.Key_Changed
        Try
            If Not _loading Then RaiseEvent Key_Changed(_key)
            Invalidate()
        Catch ex As Exception

        End Try
    End Sub

    Private Sub lbl_clickAll_Click(sender As Object, e As EventArgs) Handles lbl_clickAll.Click
        Try
            ' Two-step confirm: the first click changes the text to a question, and only a click
            ' while it shows applies the colour. MouseLeave resets the text, so leaving the label
            ' cancels.
            If lbl_clickAll.Text.ToUpper = "CLICK TO ALL" Then
                lbl_clickAll.Text = "ARE YOU SURE?"
            ElseIf lbl_clickAll.Text.ToUpper = "ARE YOU SURE?" Then

                ' Only direct children with exactly the type mse_small_colorpicker are matched.
                ' all_color is one of them, so it is given its own values. The sender is the
                ' label, so the sender test never skips a picker.
                For Each submacrocolor As Object In Me.Controls
                    If GetType(mse_small_colorpicker) Is submacrocolor.GetType Then
                        If Not submacrocolor Is sender Then
                            DirectCast(submacrocolor, mse_small_colorpicker).numericValue = all_color.numericValue
                            DirectCast(submacrocolor, mse_small_colorpicker)._stateON = all_color._stateON
                            DirectCast(submacrocolor, mse_small_colorpicker).CheckStateON()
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

    ''' <summary>
    ''' The guard plays the hover sound once per entry, and only when Sound_Interface is on in the
    ''' first user settings entry.
    ''' </summary>
    Private Sub mse_control_Keybinding_wasd_MouseEnter(sender As Object, e As EventArgs) Handles MyBase.MouseEnter
        Try
            If Not _hover Then
                _hover = True
                If DirectCast(ParentForm, mse_Main_1024).clientUser.mseUserSettings(0).Sound_Interface Then
                    Mse_LocalDB.AudioProvider.Sound.PlayResource("hover", False)
                End If
                Invalidate()
            End If
        Catch ex As Exception

        End Try
    End Sub

    Private Sub mse_control_Keybinding_wasd_MouseLeave(sender As Object, e As EventArgs) Handles MyBase.MouseLeave
        Try
            ' MouseLeave also fires when the pointer moves onto a child control. The cursor,
            ' converted to client coordinates, is checked so the hover state stays while it is
            ' still inside.
            If DisplayRectangle.Contains(PointToClient(Cursor.Position)) Then Exit Sub
            _hover = False
            Invalidate()
        Catch ex As Exception

        End Try
    End Sub

    Private Sub color_value_changed(sender As mse_small_colorpicker) Handles normal_color.Value_Changed, Autoburst2_color.Value_Changed, AimMacro_Color.Value_Changed, bursted_color.Value_Changed, Autoburst1_color.Value_Changed, ExpertMacro_Color.Value_Changed
        Try
            ' Skipped during a load, so copying saved colours raises no value_changed.
            If Not _loading Then RaiseEvent value_changed(sender)
        Catch ex As Exception

        End Try
    End Sub

    Private Sub mse_control_Keybinding_submacros_BF3_Load(sender As Object, e As EventArgs) Handles Me.Load
        Try
            ' DoubleBuffered is protected, so reflection sets it on each direct child. Nested
            ' children are not reached, and the inner Try lets the loop go on after one control
            ' fails.
            Dim doubleBufferPropertyInfo = GetType(Control).GetProperty("DoubleBuffered", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic)
            For Each ctrl As Control In Me.Controls
                Try
                    'double buffer all controls
                    doubleBufferPropertyInfo.SetValue(ctrl, True, Nothing)
                Catch ex As Exception
                    'not critical if code fails
                End Try
            Next
        Catch ex As Exception

        End Try
    End Sub

#End Region

End Class
