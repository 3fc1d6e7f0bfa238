Imports System.Drawing.Drawing2D
Imports Mse_LocalDB
Imports DORMELIO.MseService
''' <summary>
''' Shows a skinned panel that holds three key labels and three colour pickers, each label paired
''' with a picker, and passes their edits on as its own events. The host must place it directly
''' inside an mse_submain_KeyBinding_BF4 on an mse_Main_1024 form and then call InitClientValues,
''' which loads the skin images and fills the child controls from the stored BF4 bindings. While
''' that load runs, _loading is True and the child events are not forwarded. The _hover flag, set by
''' the mouse and key-capture handlers, chooses the shadow image that OnPaint draws.
''' </summary>
Public Class mse_control_Keybinding_debug_BF4
    Inherits UserControl

#Region "_Event"

    ''' <summary>
    ''' Raised with the picker whose colour changed, so the host can tell which of the three
    ''' bindings to update.
    ''' </summary>
    Public Event value_changed(sender As mse_small_colorpicker)
    ''' <summary>
    ''' Carries only the new key, not which of the three labels produced it.
    ''' </summary>
    Public Event Key_Changed(_key As Keys)
    Public Event Capture_Start(sender As mse_control_keylabel)
    Public Event Capture_End(sender As mse_control_keylabel)


#End Region

#Region "_Var"
    Private _mse_control_Background As Image = Nothing
    Private _mse_control_ShadowBlack As Image = Nothing
    Private _mse_control_ShadowColor As Image = Nothing
    ''' <summary>
    ''' Nothing in this class assigns the corner images, so the host must set them before painting
    ''' or OnPaint stops at the first corner.
    ''' </summary>
    Public _mse_lightON As Boolean = False
    Public _mse_TopRight_Corner As Image = Nothing
    Public _mse_TopLeft_Corner As Image = Nothing
    Public _mse_BottomRight_Corner As Image = Nothing
    Public _mse_BottomLeft_Corner As Image = Nothing
    ''' <summary>
    ''' The corners sit 6 pixels in from the top and left edges but 14 from the right and bottom, as
    ''' OnPaint computes.
    ''' </summary>
    Private _marginCorner_small As Integer = 6
    Private _marginCorner_large As Integer = 14
    Private _cornerWidth As Integer = 20
    Private _cornerHeight As Integer = 20
    Private Const CS_DROPSHADOW As Integer = &H20000
    ''' <summary>
    ''' True only while LoadKeyBinding_Debug writes stored values into the children, so that writing
    ''' them is not reported back as a user edit.
    ''' </summary>
    Private _loading As Boolean = False
    ''' <summary>
    ''' When True, OnPaint draws the coloured shadow instead of the black one.
    ''' </summary>
    Private _hover As Boolean = False

#End Region

#Region "_CreateParams"

#Region "_ClassStyle Dropshadow (Paint Background only)"
    Protected Overrides ReadOnly Property CreateParams() As CreateParams
        Get
            Dim cp As CreateParams = MyBase.CreateParams
            ' Adds one extended window style bit while keeping every flag the base class set.
            cp.ExStyle = cp.ExStyle Or &H2000000
            Return cp
        End Get
    End Property
#End Region

#End Region

#Region "_Init"

    Public Sub New()
        InitializeComponent()
        Me.SetStyle(CType(0, ControlStyles), True)
        Me.UpdateStyles()
        Init_mse_control()
    End Sub

    Private Sub Init_mse_control()
        Try
            'Set startup value
            Me.BackColor = Color.Transparent
        Catch ex As Exception
        End Try
    End Sub

    Private Sub SetSkinImages()
        Try
            Dim _skinprovider As New mse_SkinProvider
            Dim _opacityFilter As New Mse_LocalDB.OpacityFilter
            _opacityFilter.opacityvalue = 0.2
            _mse_control_Background = _skinprovider.GetBackGround(mse_BackGround.debug)
            _mse_control_ShadowBlack = _skinprovider.GetSkinDebugShadowBlack
            ' The coloured shadow comes from the user's skin light colour and is drawn at 0.2
            ' opacity. If ParentForm is not an mse_Main_1024, the cast throws and the catch leaves
            ' this image unset.
            _mse_control_ShadowColor = _opacityFilter.ExecuteFilter(_skinprovider.GetSkinDebugShadowColor(CType(ParentForm, mse_Main_1024).clientUser.mseUserSettings(0).Skin_LightColor))
            _opacityFilter.Dispose()
            _opacityFilter = Nothing
            _skinprovider.Dispose()
            _skinprovider = Nothing
            Invalidate()
        Catch ex As Exception
        End Try
    End Sub

#End Region

#Region "_Paint"

    ''' <summary>
    ''' Draws at the background image's own size rather than the control's size. If any image is
    ''' still Nothing, DrawImage throws and the catch skips the rest, but the base paint still runs.
    ''' </summary>
    Protected Overrides Sub OnPaint(e As System.Windows.Forms.PaintEventArgs)

        Try
            Dim g = e.Graphics 'Set Graphic containter
            g.SmoothingMode = SmoothingMode.HighQuality
            g.CompositingQuality = CompositingQuality.HighSpeed
            Dim rect As New Rectangle(0, 0, _mse_control_Background.Width, _mse_control_Background.Height)
            If _hover Then
                g.DrawImage(_mse_control_ShadowColor, rect)
            Else
                g.DrawImage(_mse_control_ShadowBlack, rect)
            End If
            g.DrawImage(_mse_control_Background, rect)

            g.DrawImage(_mse_TopLeft_Corner, rect.Left + _marginCorner_small, rect.Top + _marginCorner_small, _cornerWidth, _cornerHeight)
            ' For a 400-wide background, the top-right corner lands at x = 400 - 20 - 14 = 366, y
            ' = 6.
            g.DrawImage(_mse_TopRight_Corner, rect.Right - _cornerWidth - _marginCorner_large, rect.Top + _marginCorner_small, _cornerWidth, _cornerHeight)

            g.DrawImage(_mse_BottomLeft_Corner, rect.Left + _marginCorner_small, rect.Bottom - _cornerHeight - _marginCorner_large, _cornerWidth, _cornerHeight)
            g.DrawImage(_mse_BottomRight_Corner, rect.Right - _cornerWidth - _marginCorner_large, rect.Bottom - _cornerHeight - _marginCorner_large, _cornerWidth, _cornerHeight)

        Catch ex As Exception
        Finally
            MyBase.OnPaint(e)
        End Try

    End Sub

#End Region

#Region "_Ini Init"

    ''' <summary>
    ''' Must run after the control is parented, because both helpers cast Parent or ParentForm.
    ''' </summary>
    Public Sub InitClientValues()
        Try
            SetSkinImages()
            LoadKeyBinding_Debug()
            Invalidate()
        Catch ex As Exception
        End Try
    End Sub

    Private Sub LoadKeyBinding_Debug()
        Try
            _loading = True
            ' The direct Parent must be an mse_submain_KeyBinding_BF4; if it is not, the cast
            ' throws and no value is loaded.
            With CType(Parent, mse_submain_KeyBinding_BF4)._mseBF4KeyBinding
                open_color.numericValue = .Debug_Color
                ' _stateON is set before CheckStateON so that the picker applies the stored on or
                ' off state rather than its previous one.
                open_color._stateON = .Debug_Color_ON
                open_color.CheckStateON()
                ' Stored key values are plain numbers that are cast back to Keys.
                open_key.key = CType(.Debug_Key, Keys)
                modifier_color.numericValue = .Debug_Modifier_Color
                modifier_color._stateON = .Debug_Modifier_Color_ON
                modifier_color.CheckStateON()
                modifier_key.key = CType(.Debug_Modifier_Key, Keys)
                close_color.numericValue = .Debug_Close_Color
                close_color._stateON = .Debug_Close_Color_ON
                close_color.CheckStateON()
                close_key.key = CType(.Debug_Close_Key, Keys)
            End With
        Catch ex As Exception
        Finally
            _loading = False
        End Try
    End Sub

#End Region

#Region "_Handlers"

#Region "_key_capture"
    Private Sub keylabel_Capture_Start(sender As mse_control_keylabel) Handles open_key.Capture_Start, modifier_key.Capture_Start, close_key.Capture_Start
        Try
            If Not _loading Then
                RaiseEvent Capture_Start(sender)
            End If
            Invalidate()
        Catch ex As Exception
        End Try
    End Sub

    Private Sub keylabel_Capture_End(sender As mse_control_keylabel) Handles open_key.Capture_End, modifier_key.Capture_End, close_key.Capture_End
        Try
            If Not _loading Then
                RaiseEvent Capture_End(sender)
            End If
            ' Capture can end with the cursor elsewhere, so the hover glow is cleared here.
            _hover = False
            Invalidate()
        Catch ex As Exception
        End Try
    End Sub
#End Region

    Private Sub control_Key_Changed(_key As Keys) Handles open_key.Key_Changed, modifier_key.Key_Changed, close_key.Key_Changed
        Try
            'Write Value
            If Not _loading Then
                RaiseEvent Key_Changed(_key)
            End If
            Invalidate()
        Catch ex As Exception
        End Try
    End Sub

    Private Sub lbl_clickAll_Click(sender As Object, e As EventArgs) Handles lbl_clickAll.Click
        Try
            ' Two clicks are needed. The first arms the label and the second applies the colour,
            ' and the text is compared in upper case.
            If lbl_clickAll.Text.ToUpper = "CLICK TO ALL" Then
                lbl_clickAll.Text = "ARE YOU SURE?"
            ElseIf lbl_clickAll.Text.ToUpper = "ARE YOU SURE?" Then
                ' Only direct children whose type is exactly mse_small_colorpicker match, so
                ' all_color is updated too. Each gets all_color's value and on state.
                For Each ct In Me.Controls
                    If ct.GetType Is GetType(mse_small_colorpicker) Then
                        If Not ct Is sender Then
                            CType(ct, mse_small_colorpicker).numericValue = all_color.numericValue
                            CType(ct, mse_small_colorpicker)._stateON = all_color._stateON
                            CType(ct, mse_small_colorpicker).CheckStateON()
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
            ' Leaving the label disarms it, so the confirming click must come without moving away.
            lbl_clickAll.Text = "CLICK TO ALL"
        Catch ex As Exception
        End Try
    End Sub

#End Region

#Region "_MouseHover"

    Private Sub mse_control_Keybinding_debug_MouseEnter(sender As Object, e As EventArgs) Handles Me.MouseEnter
        Try
            ' The check makes the sound play once per entry rather than on every MouseEnter.
            If Not _hover Then
                _hover = True
                'Play Skin Hover sound
                If CType(Me.ParentForm, mse_Main_1024).clientUser.mseUserSettings(0).Sound_Interface Then AudioProvider.Sound.PlayResource("hover", False)
                Invalidate()
            End If
        Catch ex As Exception
        End Try

    End Sub

    Private Sub mse_control_Keybinding_debug_MouseLeave(sender As Object, e As EventArgs) Handles Me.MouseLeave
        Try
            ' MouseLeave also fires when the cursor moves onto a child control, so the glow is
            ' kept while the cursor is still inside the panel.
            If Not Me.DisplayRectangle.Contains(Me.PointToClient(Cursor.Position)) Then
                _hover = False
                Invalidate()
            End If
        Catch ex As Exception
        End Try
    End Sub

#End Region

    Private Sub color_value_changed(sender As mse_small_colorpicker) Handles open_color.Value_Changed, modifier_color.Value_Changed, close_color.Value_Changed
        Try
            If Not _loading Then
                RaiseEvent value_changed(sender)
            End If
        Catch ex As Exception
        End Try
    End Sub

    Private Sub mse_control_Keybinding_debug_BF4_Load(sender As Object, e As EventArgs) Handles Me.Load
        Try
            ' DoubleBuffered is non-public on Control, so it is set through reflection. Only
            ' direct children are covered, and a failure on one child does not stop the rest.
            Dim _dbprop = GetType(Control).GetProperty("DoubleBuffered", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic)
            For Each _cntr As Control In Me.Controls
                Try
                    _dbprop.SetValue(_cntr, True, Nothing)
                Catch ex As Exception
                End Try
            Next
        Catch ex As Exception
        End Try
    End Sub
End Class
