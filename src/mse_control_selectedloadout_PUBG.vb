Imports System.Drawing.Drawing2D
Public Class mse_control_selectedloadout_PUBG
    ''' <summary>
    ''' Skin images loaded by SetSkinImages and drawn by OnPaint; they stay Nothing until
    ''' InitClientValues runs.
    ''' </summary>
    Dim _mse_control_Background As Image = Nothing
    Dim _mse_control_ShadowBlack As Image = Nothing
    Dim _mse_control_ShadowColor As Image = Nothing

    ''' <summary>
    ''' _mse_lightON picks which shadow OnPaint draws: the coloured one when True, the black one
    ''' otherwise. The four corner images are public and are not loaded here, so they must be
    ''' assigned from outside before painting, or OnPaint stops at the first corner and only the
    ''' base paint runs.
    ''' </summary>
    Public _mse_lightON As Boolean = False
    Public _mse_TopRight_Corner As Image = Nothing
    Public _mse_TopLeft_Corner As Image = Nothing
    Public _mse_BottomRight_Corner As Image = Nothing
    Public _mse_BottomLeft_Corner As Image = Nothing

    ''' <summary>
    ''' Corners are inset by the small margin from the left and top edges and by the large margin
    ''' from the right and bottom. For example, a 20 px wide top-right corner on a 285 px wide
    ''' background is drawn at x = 285 - 20 - 14 = 251.
    ''' </summary>
    Dim _marginCorner_small As Integer = 6
    Dim _marginCorner_large As Integer = 14

    Private Const CS_DROPSHADOW = &H20000


    ''' <summary>
    ''' True while DisplayLoadout pushes stored values into the child controls, so their change
    ''' events do not show Save or send an update to the service.
    ''' </summary>
    Private _loading As Boolean = False
    Private _saveText As String = Nothing

    ''' <summary>
    ''' Must be assigned before InitClientValues. DisplayLoadout reads it, and both save paths write
    ''' the edited values back into it and send it.
    ''' </summary>
    Public _loadoutmacro As MseService.msePUBGMacroDto

    ''' <summary>
    ''' _hk is the keyboard key pulsed on hover and may be Nothing. _hover makes MouseEnter pulse
    ''' and play the sound only once per real visit.
    ''' </summary>
    Private _hk As mseKeyboard_Key = Nothing
    Private _hover As Boolean = False

    Protected Overrides ReadOnly Property CreateParams() As CreateParams
        Get
            Dim cp As CreateParams = MyBase.CreateParams
            ' Adds WS_EX_COMPOSITED so the control and its children are painted together
            ' off-screen, which reduces flicker with the transparent layered labels.
            cp.ExStyle = cp.ExStyle Or &H2000000
            Return cp
        End Get
    End Property


    Sub New()
        ' This call is required by the designer.
        InitializeComponent()
        ' Add any initialization after the InitializeComponent() call.
        Me.SetStyle(CType(0, ControlStyles), True)
        Me.UpdateStyles()
        Init_mse_control()
    End Sub

    Private Sub Init_mse_control()
        Try
            Me.BackColor = Color.Transparent
            _saveText = button_save.Text
            button_save.Visible = False
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Expects ParentForm to be mse_Main_1024 with at least one user settings entry, whose
    ''' Skin_LightColor picks the coloured shadow. Only that shadow goes through the 0.2 opacity
    ''' filter. The provider and filter are disposed once the images are taken.
    ''' </summary>
    Private Sub SetSkinImages()
        Try
            Dim _iSkin As New Mse_LocalDB.mse_SkinProvider()
            Dim _filter As New Mse_LocalDB.OpacityFilter
            _filter.opacityvalue = 0.2F
            _mse_control_Background = _iSkin.GetBackGround(Mse_LocalDB.mse_BackGround.skin_loadout_img)
            _mse_control_ShadowBlack = _iSkin.GetSkinSelectedLoadoutShadowBlack()
            _mse_control_ShadowColor = _filter.ExecuteFilter(_iSkin.GetSkinSelectedLoadoutShadowColor(DirectCast(Me.ParentForm, mse_Main_1024).clientUser.mseUserSettings.Item(0).Skin_LightColor))
            _filter.Dispose()
            _filter = Nothing
            _iSkin.Dispose()
            _iSkin = Nothing
            Me.Invalidate()
        Catch ex As Exception

        End Try
    End Sub

    Protected Overrides Sub OnPaint(ByVal e As PaintEventArgs)
        Try
            Dim g As Graphics = e.Graphics
            g.SmoothingMode = SmoothingMode.HighQuality
            g.CompositingQuality = CompositingQuality.HighSpeed
            ' The drawing area is sized from the background image, not from the control, so the
            ' image fixes where the corners land.
            Dim _rectangle As New Rectangle(0, 0, _mse_control_Background.Width, _mse_control_Background.Height)
            If _mse_lightON = True Then
                g.DrawImage(_mse_control_ShadowColor, _rectangle)
            Else
                ' The shadow is drawn first so the background image is layered on top of it.
                g.DrawImage(_mse_control_ShadowBlack, _rectangle)
            End If
            g.DrawImage(_mse_control_Background, _rectangle)

            g.DrawImage(_mse_TopLeft_Corner, _rectangle.Left + _marginCorner_small, _rectangle.Top + _marginCorner_small, _mse_TopLeft_Corner.Width, _mse_TopLeft_Corner.Height)
            g.DrawImage(_mse_TopRight_Corner, _rectangle.Right - _mse_TopRight_Corner.Width - _marginCorner_large, _rectangle.Top + _marginCorner_small, _mse_TopRight_Corner.Width, _mse_TopRight_Corner.Height)
            g.DrawImage(_mse_BottomLeft_Corner, _rectangle.Left + _marginCorner_small, _rectangle.Bottom - _mse_BottomLeft_Corner.Height - _marginCorner_large, _mse_BottomLeft_Corner.Width, _mse_BottomLeft_Corner.Height)
            g.DrawImage(_mse_BottomRight_Corner, _rectangle.Right - _mse_BottomRight_Corner.Width - _marginCorner_large, _rectangle.Bottom - _mse_BottomRight_Corner.Height - _marginCorner_large, _mse_BottomRight_Corner.Width, _mse_BottomRight_Corner.Height)


        Catch ex As Exception

        Finally
            MyBase.OnPaint(e)
        End Try

    End Sub

    ''' <summary>
    ''' Order matters: the skin images must exist before the control repaints, and DisplayLoadout
    ''' needs the control already placed on its configure parent.
    ''' </summary>
    Public Sub InitClientValues()
        Try
            SetSkinImages()

            DisplayLoadout()

            Me.Invalidate()
        Catch ex As Exception

        End Try
    End Sub


    Private Sub DisplayLoadout()
        Try
            _loading = True
            ' Parent must be mse_main_Configure_PUBG. The weapon is matched by Primary_Id. When
            ' none matches, the name label keeps its previous text.
            Dim _pw = (From q In DirectCast(Parent, mse_main_Configure_PUBG)._msePUBGWeapons Where q.Id = _loadoutmacro.Primary_Id).Select(Function(q) q).FirstOrDefault
            If _pw IsNot Nothing Then
                Me.lbl_weapon_name.Text = _pw.Weapon_Name
            End If
            Me.lbl_loadout_key.key = _loadoutmacro.Loadout_Key
            Me.lbl_loadout_color.numericValue = _loadoutmacro.Loadout_Primary_Color
            Me.lbl_loadout_color._stateON = _loadoutmacro.Loadout_Primary_Color_ON
            Me.lbl_loadout_color.CheckStateON()


            _loading = False
        Catch ex As Exception

        End Try
    End Sub

    Private Sub lblConfigure_MouseLeave(sender As Object, e As EventArgs) Handles lblConfigure.MouseLeave
        Try
            Me.lblConfigure.GlowColor = Color.RoyalBlue
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Only user edits show Save; values set while loading are ignored.
    ''' </summary>
    Private Sub lbl_loadout_color_Value_Changed() Handles lbl_loadout_color.Value_Changed
        Try
            If Not _loading Then
                Me.button_save.Visible = True
            End If
        Catch ex As Exception

        End Try
    End Sub

    Private Sub button_save_Click(sender As Object, e As EventArgs) Handles button_save.Click
        Try
            SaveLoadout()
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Copies key, colour and colour on-state into the DTO and sends it through the SOAP client. On
    ''' True it hides Save, rebuilds the parent keyboard and replays its key animation. On False it
    ''' keeps Save visible with the text "ERROR".
    ''' </summary>
    Private Sub SaveLoadout()
        Dim _service As MseService.WebServiceSoapClient = Nothing
        Try
            _loadoutmacro.Loadout_Key = CInt(Me.lbl_loadout_key.key)
            _loadoutmacro.Loadout_Primary_Color = Me.lbl_loadout_color.numericValue
            _loadoutmacro.Loadout_Primary_Color_ON = Me.lbl_loadout_color._stateON
            ' A new client is created for each save and closed after the call.
            _service = New MseService.WebServiceSoapClient
            If _service.UpdatemsePUBGMacro(DirectCast(Me.ParentForm, mse_Main_1024).clientUser, _loadoutmacro) Then
                Me.button_save.Visible = False
                Me.button_save.Text = _saveText
                DirectCast(Parent, mse_main_Configure_PUBG).LoadKeyboardControl()
                DirectCast(Parent, mse_main_Configure_PUBG).Mse_control_Keyboard1.PlayAnimationShowKeys()
            Else
                Me.button_save.Visible = True
                Me.button_save.Text = "ERROR"
            End If
            _service.Close()
        Catch ex As Exception
            If _service IsNot Nothing Then _service.Abort()
            Me.button_save.Visible = True
            Me.button_save.Text = "ERROR"
        End Try
    End Sub

    Private Sub mse_control_selectedloadout_MouseEnter(sender As Object, e As EventArgs) Handles Me.MouseEnter
        Try
            If Not _hover Then
                _hover = True
                With DirectCast(Me.Parent, mse_main_Configure_PUBG).Mse_control_Keyboard1
                    ' Finds the highlighted keyboard key whose code equals the stored Loadout_Key.
                    ' When no key matches, _hk is Nothing.
                    _hk = (From a1 In .HighLightedKey Where CType(a1.msekeyCode, Integer) = Me._loadoutmacro.Loadout_Key).FirstOrDefault
                    .PulseKey(_hk)

                    If DirectCast(Me.ParentForm, mse_Main_1024).clientUser.mseUserSettings(0).Sound_Interface = True Then
                        Mse_LocalDB.AudioProvider.Sound.PlayResource("hover", False)
                    End If
                End With

            End If
        Catch ex As Exception

        End Try
    End Sub

    Private Sub mse_control_selectedloadout_MouseLeave(sender As Object, e As EventArgs) Handles Me.MouseLeave
        Try
            ' MouseLeave also fires when the cursor moves onto a child label, so hover ends only
            ' when the cursor is really outside the control's area.
            If Not Me.DisplayRectangle.Contains(Me.PointToClient(Cursor.Position)) Then
                _hover = False
                If _hk IsNot Nothing Then
                    DirectCast(Me.Parent, mse_main_Configure_PUBG).Mse_control_Keyboard1.unPulseKey(_hk)
                End If
            End If
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Plays the hover sound for the Configure and Save labels when interface sounds are on in the
    ''' first user settings entry.
    ''' </summary>
    Private Sub lbl_loadout_key_MouseEnter(sender As Object, e As EventArgs) Handles lblConfigure.MouseEnter, button_save.MouseEnter
        Try
            If DirectCast(Me.ParentForm, mse_Main_1024).clientUser.mseUserSettings(0).Sound_Interface = True Then
                Mse_LocalDB.AudioProvider.Sound.PlayResource("hover", False)
            End If
        Catch ex As Exception

        End Try
    End Sub

    Private Sub key_Capture_End(sender As mse_control_keylabel) Handles lbl_loadout_key.Capture_End
        Try
            Dim _parent = DirectCast(Me.Parent, mse_main_Configure_PUBG)
            ' After capture ends the keyboard is shown again, and clearing _hover lets the next
            ' MouseEnter pulse the new key.
            _parent.Mse_control_Keyboard1.Visible = True
            _hover = False
        Catch ex As Exception

        End Try
    End Sub

    Private Sub key_Capture_Start(sender As mse_control_keylabel) Handles lbl_loadout_key.Capture_Start
        Try
            Dim _parent = DirectCast(Me.Parent, mse_main_Configure_PUBG)
            ' The keyboard is hidden during key capture and the pulse on the old key is removed.
            _parent.Mse_control_Keyboard1.Visible = False
            _parent.Mse_control_Keyboard1.unPulseKey(_hk)
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' A key change is sent at once, unlike a colour change, which waits for Save. The colour
    ''' and its on-state are sent as the colour label currently holds them.
    ''' </summary>
    Private Sub Key_Changed(_key As Keys) Handles lbl_loadout_key.Key_Changed
        Dim _service As MseService.WebServiceSoapClient = Nothing
        Try
            If Not _loading Then
                _loadoutmacro.Loadout_Key = CInt(Me.lbl_loadout_key.key)
                _loadoutmacro.Loadout_Primary_Color = Me.lbl_loadout_color.numericValue
                _loadoutmacro.Loadout_Primary_Color_ON = Me.lbl_loadout_color._stateON
                _service = New MseService.WebServiceSoapClient
                If _service.UpdatemsePUBGMacro(DirectCast(Me.ParentForm, mse_Main_1024).clientUser, _loadoutmacro) Then
                    Me.button_save.Visible = False
                    Me.button_save.Text = _saveText
                    DirectCast(Me.Parent, mse_main_Configure_PUBG).LoadKeyboardControl()
                    DirectCast(Me.Parent, mse_main_Configure_PUBG).Mse_control_Keyboard1.PlayAnimationShowKeys()
                Else
                    Me.button_save.Visible = True
                    Me.button_save.Text = "ERROR"
                End If
                _service.Close()

            End If
        Catch ex As Exception
            If _service IsNot Nothing Then _service.Abort()
            Me.button_save.Visible = True
            Me.button_save.Text = "ERROR"
        End Try
    End Sub

    Private Sub mse_control_selectedloadout_PUBG_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            ' DoubleBuffered is protected on Control, so reflection is used to set it on each
            ' direct child. The inner Try lets the remaining children be set even when one fails.
            Dim doubleBuffered As Reflection.PropertyInfo = GetType(Control).GetProperty("DoubleBuffered", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic)
            For Each ctrl As Control In Me.Controls
                Try
                    doubleBuffered.SetValue(ctrl, True, Nothing)
                Catch ex As Exception

                End Try
            Next
        Catch ex As Exception

        End Try

    End Sub

End Class
