Imports System.ComponentModel
Imports System.Reflection

''' <summary>
''' Each public event is raised only from the change handlers below, and each handler checks
''' _loading first, so values copied in from stored options are not reported back to the listener.
''' </summary>
Public Class mse_control_Keybinding_extra2_BF1

#Region "COMMON CONTROL IMG_PROCESSING MSE"
    ''' <summary>
    ''' Variable contains background image
    ''' </summary>
    Private _mse_control_Background As Image = Nothing

    ''' <summary>
    ''' Variable contains  custom shadow with static black color
    ''' </summary>
    Private _mse_control_ShadowBlack As Image = Nothing

    ''' <summary>
    ''' Variable contains shadow with custom color light
    ''' </summary>
    Private _mse_control_ShadowColor As Image = Nothing

    ''' <summary>
    ''' Setting up light preference user
    ''' </summary>
    Public _mse_lightON As Boolean = False

    ''' <summary>
    ''' the general margin of the corners on the page
    ''' </summary>
    Public _mse_TopRight_Corner As Image = Nothing 'gold
    Public _mse_TopLeft_Corner As Image = Nothing 'gold
    Public _mse_BottomRight_Corner As Image = Nothing
    Public _mse_BottomLeft_Corner As Image = Nothing
    ''' <summary>
    ''' The small margin insets the left and top edges of each corner image and the large margin
    ''' insets the right and bottom edges. With 20 by 20 corners on a 425 by 250 background, the
    ''' top-right corner lands at x = 425 - 20 - 14 = 391, y = 6, and the bottom-left corner at x =
    ''' 6, y = 250 - 20 - 14 = 216.
    ''' </summary>
    Private _marginCorner_small As Integer = 6
    Private _marginCorner_large As Integer = 14
    Private _cornerWidth As Integer = 20
    Private _cornerHeight As Integer = 20

    ''' <summary>
    ''' Window class style constant for a drop shadow.
    ''' </summary>
    Private Const CS_DROPSHADOW = &H20000

    ''' <summary>
    ''' Gets the required creation parameters when the control handle is created.
    ''' </summary>
    Protected Overrides ReadOnly Property CreateParams() As CreateParams
        Get
            ' Windows XP or higher required
            Dim cp As CreateParams = MyBase.CreateParams
            ' ORs one extended window style into the base parameters; CreateParams is read when
            ' the handle is created, so the flag applies from creation onward.
            cp.ExStyle = cp.ExStyle Or &H2000000
            Return cp
        End Get
    End Property
#End Region

    ''' <summary>
    ''' Set while LoadKeyBinding_extra2 copies stored values into the child controls, so the change
    ''' handlers swallow any events those assignments cause instead of re-raising them.
    ''' </summary>
    Private _loading As Boolean = False
    ''' <summary>
    ''' representing the event of the state change of the control.
    ''' </summary>
    Public Event value_changed(ByVal sender As mse_small_colorpicker)

    ''' <summary>
    ''' representing the event of the change of value of the KEY.
    ''' </summary>
    Public Event Key_Changed(ByVal _key As Keys)

    ''' <summary>
    ''' representing the event of the capture start of the KEY.
    ''' </summary>
    Public Event Capture_Start(ByVal sender As mse_control_keylabel)

    ''' <summary>
    ''' representing the event of the capture END of the KEY.
    ''' </summary>
    Public Event Capture_End(ByVal sender As mse_control_keylabel)

    ''' <summary>
    ''' Constructor
    ''' </summary>
    Public Sub New()
        ' This call is required by the designer.
        InitializeComponent()

        SetStyle(ControlStyles.DoubleBuffer Or ControlStyles.AllPaintingInWmPaint Or ControlStyles.ResizeRedraw Or ControlStyles.OptimizedDoubleBuffer Or ControlStyles.UserPaint, True)
        UpdateStyles()
        ' Makes the background transparent after InitializeComponent, replacing the designer's
        ' ControlDarkDark so the painted skin shows behind the children.
        Init_mse_control()


    End Sub

    ''' <summary>
    ''' Initialize component color and background appearance
    ''' </summary>
    Private Sub Init_mse_control()
        Try
            BackColor = Color.Transparent

        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Load Skin images
    ''' </summary>
    Private Sub SetSkinImages()
        ' The light colour lookup assumes ParentForm is mse_Main_1024. If the control is not yet
        ' on that form, or any fetch fails, the exception is swallowed and fields not yet assigned
        ' keep their old value, which OnPaint then meets.
        Dim prov_skin As Mse_LocalDB.mse_SkinProvider = Nothing
        Dim opaview As Mse_LocalDB.OpacityFilter = Nothing
        Try
            'RETRIVE SKINS IMAGES
            prov_skin = New Mse_LocalDB.mse_SkinProvider
            opaview = New Mse_LocalDB.OpacityFilter
            ' The coloured shadow is built from the light colour of the first user settings entry
            ' and passed through a 0.2 opacity filter, so the hover glow is faint. The black
            ' shadow is used unfiltered.
            opaview.opacityvalue = 0.2F

            _mse_control_Background = prov_skin.GetBackGround(Mse_LocalDB.mse_BackGround.extra2)
            _mse_control_ShadowBlack = prov_skin.GetSkinextra2ShadowBlack()
            _mse_control_ShadowColor = opaview.ExecuteFilter(prov_skin.GetSkinextra2ShadowColor(CType(ParentForm, mse_Main_1024).clientUser.mseUserSettings(0).Skin_LightColor))
            ' The filter and the provider are disposed right after use; only the returned images
            ' are kept in fields.
            opaview.Dispose()
            opaview = Nothing

            prov_skin.Dispose()
            prov_skin = Nothing
            Invalidate()
        Catch ex As Exception

        Finally
            If opaview IsNot Nothing Then opaview.Dispose()
            If prov_skin IsNot Nothing Then prov_skin.Dispose()
        End Try

    End Sub

    ''' <summary>
    ''' Override class for personalized paint control
    ''' </summary>
    Protected Overrides Sub OnPaint(ByVal e As System.Windows.Forms.PaintEventArgs)
        ' Layers are drawn in order: shadow first, background over it, corners last. Each layer
        ' overlays the one before it.
        Try
            Try
                With e.Graphics
                    .SmoothingMode = Drawing2D.SmoothingMode.HighQuality
                    .CompositingQuality = Drawing2D.CompositingQuality.HighSpeed
                    ' All layers use the background image's size, not the control's, anchored at
                    ' the origin. If the background is still Nothing this line throws, the inner
                    ' Catch drops the whole custom drawing, and only the base paint runs.
                    Dim rect As New Rectangle(0, 0, _mse_control_Background.Width, _mse_control_Background.Height)
                    ' _hover picks the coloured shadow while the cursor is over the panel and the
                    ' black one otherwise. The mouse handlers below flip it and invalidate.
                    If _hover Then
                        .DrawImage(_mse_control_ShadowColor, rect)
                    Else
                        .DrawImage(_mse_control_ShadowBlack, rect)
                    End If

                    .DrawImage(_mse_control_Background, rect)

                    'top left:
                    .DrawImage(_mse_TopLeft_Corner, rect.Left + _marginCorner_small, rect.Top + _marginCorner_small, _cornerWidth, _cornerHeight)

                    'top right:
                    .DrawImage(_mse_TopRight_Corner, rect.Right - _cornerWidth - _marginCorner_large, rect.Top + _marginCorner_small, _cornerWidth, _cornerHeight)

                    'bottom left:
                    .DrawImage(_mse_BottomLeft_Corner, rect.Left + _marginCorner_small, rect.Bottom - _cornerHeight - _marginCorner_large, _cornerWidth, _cornerHeight)

                    'bottom right:
                    .DrawImage(_mse_BottomRight_Corner, rect.Right - _cornerWidth - _marginCorner_large, rect.Bottom - _cornerHeight - _marginCorner_large, _cornerWidth, _cornerHeight)

                End With
            Catch ex As Exception

            End Try
        Finally
            ' Placed in Finally so the base paint and Paint subscribers still run when the custom
            ' drawing fails.
            MyBase.OnPaint(e)
        End Try
    End Sub

    ''' <summary>
    ''' Init client value user loading position and Skins images
    ''' </summary>
    Public Sub InitClientValues()
        ' Must run after the control sits in an mse_submain_KeySubMacro_BF1 parent on an
        ' mse_Main_1024 form, since both steps cast Parent and ParentForm. Each step swallows its
        ' own failures, so a skin failure does not stop the bindings from loading.
        Try
            SetSkinImages()
            LoadKeyBinding_extra2()

            Invalidate()
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Load the user's keys and colors into the controls
    ''' </summary>
    Public Sub LoadKeyBinding_extra2()
        Try
            _loading = True
            ' Stored key values are cast straight to Keys; colours are copied as numbers with a
            ' separate on/off flag.
            With CType(Parent, mse_submain_KeySubMacro_BF1)._mseBF1UserOptions
                'keys
                keyboardfire_color.numericValue = .Keyboard_FireButton_Color
                ' _stateON is assigned before CheckStateON, which is called only after both the
                ' value and the state are set.
                keyboardfire_color._stateON = .Keyboard_FireButton_Color_ON
                keyboardfire_color.CheckStateON()
                keyboardfire_key.key = CType(.Keyboard_FireButton_Key, Keys)
                ' The mouse fire key is not read from the options. It follows the handedness flag
                ' of the first device: LButton when that flag is set, RButton otherwise. Its label
                ' is read-only in the designer.
                If CType(ParentForm, mse_Main_1024).clientUser.mseUserDevices(0).Mouse_isLeftHandled Then
                    mousefire_key.key = Keys.LButton
                Else
                    mousefire_key.key = Keys.RButton
                End If

                'rapid press color
                onekeystart_color.numericValue = .Macro_OneKeyStart_Color
                onekeystart_color._stateON = .Macro_OneKeyStart_Color_ON
                onekeystart_color.CheckStateON()

                'rapid press key
                onekeystart_key.key = CType(.Macro_OneKeyStart_Key, Keys)

            End With
            ' Cleared at the end so later user edits reach the listeners again.
            _loading = False
        Catch ex As Exception

        Finally
            _loading = False
        End Try
    End Sub

#Region "KEYBOARD AND MOUSE EVENT"
    ''' <summary>
    ''' Only the two editable key labels are wired here; mousefire_key is not subscribed.
    ''' </summary>
    Private Sub keylabel_Capture_Start(ByVal sender As mse_control_keylabel) Handles onekeystart_key.Capture_Start, keyboardfire_key.Capture_Start

        Try
            If Not _loading Then

                RaiseEvent Capture_Start(sender)
            End If
            ' Repaints whether or not the event was forwarded.
            Invalidate()
        Catch ex As Exception

        End Try

    End Sub


    Private Sub keylabel_Capture_End(ByVal sender As mse_control_keylabel) Handles onekeystart_key.Capture_End, keyboardfire_key.Capture_End
        Try
            If Not _loading Then

                RaiseEvent Capture_End(sender)
            End If
            ' Ending a capture drops the hover glow wherever the cursor is; the next MouseEnter
            ' restores it.
            _hover = False
            Invalidate()
        Catch ex As Exception

        End Try

    End Sub

    Private Sub control_Key_Changed(ByVal _key As Keys) Handles keyboardfire_key.Key_Changed, onekeystart_key.Key_Changed
        Try
            If Not _loading Then

                RaiseEvent Key_Changed(_key)
            End If
            Invalidate()
        Catch ex As Exception

        End Try

    End Sub
#End Region


    Private Sub lbl_clickAll_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lbl_clickAll.Click
        Try
            ' Two-click confirmation held in the label text itself: the first click only changes
            ' the text, and the second applies the colour. Both texts are compared after
            ' upper-casing.
            If lbl_clickAll.Text.ToUpper = "CLICK TO ALL" Then
                lbl_clickAll.Text = "ARE YOU SURE?"
            ElseIf lbl_clickAll.Text.ToUpper = "ARE YOU SURE?" Then
                ' Only direct children whose runtime type is exactly mse_small_colorpicker are
                ' changed. The sender is the label, so every picker, including all_color itself
                ' and the disabled mousefire_color, receives the value and on/off state of
                ' all_color.
                For Each _ctrl As Object In Controls
                    If GetType(mse_small_colorpicker) Is _ctrl.GetType Then
                        If _ctrl IsNot sender Then
                            CType(_ctrl, mse_small_colorpicker).numericValue = all_color.numericValue
                            CType(_ctrl, mse_small_colorpicker)._stateON = all_color._stateON
                            CType(_ctrl, mse_small_colorpicker).CheckStateON()
                        End If

                    End If
                Next
                ' Resetting the text returns to the first step, so another bulk apply needs two
                ' more clicks.
                lbl_clickAll.Text = "CLICK TO ALL"
            End If
        Catch ex As Exception

        End Try
    End Sub

    Private Sub lbl_clickAll_MouseLeave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lbl_clickAll.MouseLeave
        Try
            ' Moving off the label cancels a pending confirmation.
            lbl_clickAll.Text = "CLICK TO ALL"
        Catch ex As Exception

        End Try
    End Sub

#Region "COMMON MSE MOUSE EVENT"
    Private _hover As Boolean = False

    Private Sub mse_control_Keybinding_wasd_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.MouseEnter
        Try
            ' Keeps the hover sound from replaying while _hover is already set, for instance when
            ' the cursor comes back from a child control.
            If _hover Then Return
            _hover = True
            ' Plays the sound only when the first user settings entry enables interface sounds.
            If CType(ParentForm, mse_Main_1024).clientUser.mseUserSettings(0).Sound_Interface Then Mse_LocalDB.AudioProvider.Sound.PlayResource("hover", False)
            Invalidate()
        Catch ex As Exception

        End Try
    End Sub

    Private Sub mse_control_Keybinding_wasd_MouseLeave(sender As Object, e As EventArgs) Handles Me.MouseLeave
        Try
            ' MouseLeave also fires when the cursor moves onto a child control. If the cursor is
            ' still within the display rectangle of the panel, the glow is kept.
            If DisplayRectangle.Contains(PointToClient(Cursor.Position)) Then Exit Sub 'if mouse from borders margins
            _hover = False
            Invalidate()
        Catch ex As Exception

        End Try
    End Sub

#End Region

    Private Sub color_value_changed(ByVal sender As mse_small_colorpicker) Handles keyboardfire_color.Value_Changed, onekeystart_color.Value_Changed
        Try

            ' Only keyboardfire_color and onekeystart_color are wired; changes to all_color or
            ' mousefire_color are not reported from here.
            If Not _loading Then

                RaiseEvent value_changed(sender)
            End If
        Catch ex As Exception

        End Try

    End Sub

    Private Sub mse_control_Keybinding_extra2_BF1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            ' DoubleBuffered is protected on Control, so it is reached by reflection and set on
            ' each direct child. A child that rejects it is skipped without stopping the loop.
            Dim Info As PropertyInfo = GetType(Control).GetProperty("DoubleBuffered", BindingFlags.Instance Or BindingFlags.NonPublic)
            For Each item As Control In Controls
                Try
                    Info.SetValue(item, True, Nothing)
                Catch
                End Try
            Next
        Catch
        End Try
    End Sub
End Class
