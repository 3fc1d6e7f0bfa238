Imports System.ComponentModel
Imports DORMELIO.MseService
Imports System.Drawing.Drawing2D
Imports System.Runtime.InteropServices
Imports Mse_LocalDB
Imports Mse_LocalDB.AudioProvider
Imports System.Drawing.Text
''' <summary>
''' Shows the four movement keys and their lighting colours on a skinned panel and forwards edits
''' from the child controls to whatever hosts the panel. InitClientValues must be called once the
''' control sits inside an mse_submain_KeyBinding_BF3 on an mse_Main_1024 form: it first loads the
''' skin images from the user's settings, then copies the saved binding into the key labels and
''' colour pickers. The _loading flag silences the forwarded events during that copy, so only user
''' edits reach listeners. The _hover flag, set by mouse entry and cleared on leave or when a key
''' capture ends, picks which shadow image OnPaint draws.
''' </summary>
Public Class mse_control_Keybinding_wasd_BF3
#Region "Variables"
#Region "GraphicEngine"
    ''' <summary>
    ''' Its size, not the control's, sets the paint area; until SetSkinImages assigns it, OnPaint's
    ''' Try ends early and only the base paint runs.
    ''' </summary>
    Dim _mse_control_Background As Image = Nothing
    Dim _mse_control_ShadowBlack As Image = Nothing
    Dim _mse_control_ShadowColor As Image = Nothing
    ''' <summary>
    ''' Nothing in this class assigns the corner images; OnPaint draws them at fixed offsets from
    ''' the background's edges.
    ''' </summary>
    Public _mse_lightON As Boolean = False
    Public _mse_TopRight_Corner As Image = Nothing
    Public _mse_TopLeft_Corner As Image = Nothing
    Public _mse_BottomRight_Corner As Image = Nothing
    Public _mse_BottomLeft_Corner As Image = Nothing
    ''' <summary>
    ''' Corners sit 6 px in from the left and top edges and 14 px in from the right and bottom
    ''' edges; for a 400x200 background the top-right corner lands at x = 400 - 20 - 14 = 366 and
    ''' the bottom corners at y = 200 - 20 - 14 = 166.
    ''' </summary>
    Dim _marginCorner_small As Integer = 6
    Dim _marginCorner_large As Integer = 14
    Dim _cornerWidth As Integer = 20
    Dim _cornerHeight As Integer = 20
#End Region
#Region "Variables General"
    Private Const CS_DROPSHADOW As Integer = &H20000
    ''' <summary>
    ''' True while LoadKeyBinding_wasd writes stored values, so the child-control handlers do not
    ''' re-raise them as user changes.
    ''' </summary>
    Dim _loading As Boolean = False
    Dim _hover As Boolean = False
#End Region
#End Region
#Region "Subs&Functions"
    Protected Overrides ReadOnly Property CreateParams As CreateParams
        Get
            Dim cp As CreateParams = MyBase.CreateParams
            ' WS_EX_COMPOSITED makes Windows paint this control and its children bottom-to-top
            ' through one buffer, which cuts flicker over the transparent skin.
            cp.ExStyle = cp.ExStyle Or &H2000000
            Return cp
        End Get
    End Property
    Sub New()
        InitializeComponent()
        Me.SetStyle(0, True)
        Me.UpdateStyles()
        Init_mse_control()
    End Sub
    Private Sub Init_mse_control()
        Try
            ' Transparent so the parent shows around the skinned image; any failure is ignored.
            Me.BackColor = Color.Transparent
        Catch ex As Exception

        End Try
    End Sub

    Private Sub SetSkinImages()
        Try
            Dim skin As New mse_SkinProvider
            Dim opacity As New OpacityFilter
            opacity.opacityvalue = 0.2F
            _mse_control_Background = skin.GetBackGround(mse_BackGround.background_wasd)
            _mse_control_ShadowBlack = skin.GetSkinWasdShadowBlack
            ' The hover shadow is tinted from the first user setting's Skin_LightColor and faded
            ' to 20% opacity; the cast needs ParentForm to be mse_Main_1024, otherwise the catch
            ' leaves the images unchanged.
            _mse_control_ShadowColor = opacity.ExecuteFilter(skin.GetSkinWasdShadowColor(CType(Me.ParentForm, mse_Main_1024).clientUser.mseUserSettings(0).Skin_LightColor))
            opacity.Dispose()
            opacity = Nothing
            skin.Dispose()
            skin = Nothing
            Me.Invalidate()
        Catch ex As Exception

        End Try
    End Sub
    Protected Overrides Sub OnPaint(e As System.Windows.Forms.PaintEventArgs)
        Try
            Dim graph As Graphics = e.Graphics
            graph.SmoothingMode = SmoothingMode.HighQuality
            graph.CompositingQuality = CompositingQuality.HighSpeed
            Dim Area As New Rectangle(0, 0, _mse_control_Background.Width, _mse_control_Background.Height)
            ' The shadow is drawn before the background so the background covers all but its
            ' edges.
            If _hover Then
                graph.DrawImage(_mse_control_ShadowColor, Area)
            Else
                graph.DrawImage(_mse_control_ShadowBlack, Area)
            End If
            graph.DrawImage(_mse_control_Background, Area)
            graph.DrawImage(_mse_TopLeft_Corner, Area.Left + _marginCorner_small, Area.Top + _marginCorner_small, _cornerWidth, _cornerHeight)
            graph.DrawImage(_mse_TopRight_Corner, Area.Right - _cornerWidth - _marginCorner_large, Area.Top + _marginCorner_small, _cornerWidth, _cornerHeight)
            graph.DrawImage(_mse_BottomLeft_Corner, Area.Left + _marginCorner_small, Area.Bottom - _cornerHeight - _marginCorner_large, _cornerWidth, _cornerHeight)
            graph.DrawImage(_mse_BottomRight_Corner, Area.Right - _cornerWidth - _marginCorner_large, Area.Bottom - _cornerHeight - _marginCorner_large, _cornerWidth, _cornerHeight)
        Catch ex As Exception
        Finally
            ' In Finally so the base paint and Paint handlers still run when an image is missing.
            MyBase.OnPaint(e)
        End Try
    End Sub
    ''' <summary>
    ''' Skin images come first because they need the parent form, then the key and colour values
    ''' from the parent panel.
    ''' </summary>
    Public Sub InitClientValues()
        Try
            SetSkinImages()
            LoadKeyBinding_wasd()
            Me.Invalidate()
        Catch ex As Exception
        End Try
    End Sub
    Public Sub LoadKeyBinding_wasd()
        Try
            _loading = True
            ' Reads the binding from the direct parent, which must be mse_submain_KeyBinding_BF3.
            Dim Binding As mseBF3KeyBindingDto = CType(Me.Parent, mse_submain_KeyBinding_BF3)._mseBF3KeyBinding
            foward_color.numericValue = Binding.Foward_Color
            foward_color._stateON = Binding.Foward_Color_ON
            ' Called after _stateON is set so the picker redraws in its on or off look.
            foward_color.CheckStateON()
            foward_key.key = Binding.Foward_Key
            backward_color.numericValue = Binding.Backward_Color
            backward_color._stateON = Binding.Backward_Color_ON
            backward_color.CheckStateON()
            backward_key.key = Binding.Backward_Key
            left_color.numericValue = Binding.StrafeLeft_Color
            left_color._stateON = Binding.StrafeLeft_Color_ON
            left_color.CheckStateON()
            left_key.key = Binding.StrafeLeft_Key
            right_color.numericValue = Binding.StrafeRight_Color
            right_color._stateON = Binding.StrafeRight_Color_ON
            right_color.CheckStateON()
            right_key.key = Binding.StrafeRight_Key
        Catch ex As Exception

        Finally
            _loading = False
        End Try
    End Sub
    Private Sub keylabel_Capture_Start(sender As mse_control_keylabel) Handles right_key.Capture_Start, left_key.Capture_Start, backward_key.Capture_Start, foward_key.Capture_Start
        Try
            If Not _loading Then RaiseEvent Capture_Start(sender)
            Me.Invalidate()
        Catch ex As Exception

        End Try
    End Sub
    Private Sub keylabel_Capture_End(sender As mse_control_keylabel) Handles right_key.Capture_End, left_key.Capture_End, backward_key.Capture_End, foward_key.Capture_End
        Try
            If Not _loading Then RaiseEvent Capture_End(sender)
            ' A finished capture also drops the hover highlight, since the pointer may have left
            ' during capture.
            _hover = False
            Me.Invalidate()
        Catch ex As Exception

        End Try
    End Sub
    Private Sub control_Key_Changed(_key As System.Windows.Forms.Keys) Handles right_key.Key_Changed, left_key.Key_Changed, backward_key.Key_Changed, foward_key.Key_Changed
        Try
            If Not _loading Then RaiseEvent Key_Changed(_key)
            Me.Invalidate()
        Catch ex As Exception

        End Try
    End Sub
    Private Sub lbl_clickAll_Click(sender As Object, e As EventArgs) Handles lbl_clickAll.Click
        Try
            ' Two clicks are needed: the first changes the text to a prompt, the second copies
            ' all_color to the pickers and restores the text; leaving the label resets it in
            ' between.
            If lbl_clickAll.Text.ToUpper = "CLICK TO ALL" Then
                lbl_clickAll.Text = "ARE YOU SURE?"
            ElseIf lbl_clickAll.Text.ToUpper = "ARE YOU SURE?" Then
                For Each c As Object In Me.Controls
                    ' An exact type match, so each mse_small_colorpicker among the direct
                    ' children, all_color included, takes all_color's value and on-state.
                    If GetType(mse_small_colorpicker) Is c.GetType Then
                        If Not c Is sender Then
                            CType(c, mse_small_colorpicker).numericValue = all_color.numericValue
                            CType(c, mse_small_colorpicker)._stateON = all_color._stateON
                            CType(c, mse_small_colorpicker).CheckStateON()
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
    Private Sub mse_control_Keybinding_wasd_MouseEnter(sender As Object, e As EventArgs) Handles Me.MouseEnter
        Try
            ' The guard makes the hover sound play once per entry, and only when interface sounds
            ' are on.
            If Not _hover Then
                _hover = True
                If CType(Me.ParentForm, mse_Main_1024).clientUser.mseUserSettings(0).Sound_Interface Then Sound.PlayResource("hover", False)
                Me.Invalidate()
            End If
        Catch ex As Exception

        End Try
    End Sub
    Private Sub mse_control_Keybinding_wasd_MouseLeave(sender As Object, e As EventArgs) Handles Me.MouseLeave
        Try
            ' MouseLeave also fires when the pointer moves onto a child control; if it is still
            ' within the panel, the hover stays.
            If Me.DisplayRectangle.Contains(PointToClient(Cursor.Position)) Then Exit Sub
            _hover = False
            Me.Invalidate()
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Only the four row pickers are wired here, so all_color's own changes are not forwarded.
    ''' </summary>
    Private Sub color_value_changed(sender As mse_small_colorpicker) Handles right_color.Value_Changed, left_color.Value_Changed, backward_color.Value_Changed, foward_color.Value_Changed
        Try
            If Not _loading Then RaiseEvent value_changed(sender)
        Catch ex As Exception

        End Try
    End Sub
    Private Sub mse_control_Keybinding_wasd_BF3_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            ' DoubleBuffered is protected on Control, so reflection sets it on each child; the
            ' inner Try lets one failure skip just that child.
            Dim propertyInfo As Reflection.PropertyInfo = GetType(Control).GetProperty("DoubleBuffered", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
            For Each cntrl As Control In Me.Controls
                Try
                    propertyInfo.SetValue(cntrl, True, Nothing)
                Catch ex As Exception

                End Try
            Next
        Catch ex As Exception

        End Try
    End Sub
#End Region

#Region "Events"
    ''' <summary>
    ''' Raised by the forwarding handlers above, and only when _loading is False.
    ''' </summary>
    Public Event value_changed(sender As mse_small_colorpicker)
    Public Event Key_Changed(_key As Keys)
    Public Event Capture_Start(sender As mse_control_keylabel)
    Public Event Capture_End(sender As mse_control_keylabel)

#End Region

End Class
