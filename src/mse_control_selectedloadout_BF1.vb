''' <summary>
''' Shows one loadout record held in _loadoutmacro and writes edits back through the web service.
''' _loadoutmacro must be set and the control placed in a mse_main_Configure_BF1 inside a
''' mse_Main_1024 before InitClientValues runs, because the skin and loadout code cast Parent and
''' ParentForm to those types. InitClientValues loads the skin images, then copies the record into
''' the key label and colour picker. Colour edits reveal the save button, while a key change is
''' saved at once; on success both paths reload the parent's keyboard. Hovering pulses the matching
''' on-screen key, and every handler swallows its own exceptions.
''' </summary>
Public Class mse_control_selectedloadout_BF1

#Region "Window Effect Methods"

    Private _mse_control_Background As Image = Nothing
    Private _mse_control_ShadowBlack As Image = Nothing
    ''' <summary>
    ''' Light-colour shadow, drawn instead of the black one while _mse_lightON is True.
    ''' </summary>
    Private _mse_control_ShadowColor As Image = Nothing
    Public _mse_lightON As Boolean = False
    Const CS_DROPSHADOW = &H20000

    ''' <summary>
    ''' OnPaint draws these four corners, but nothing in this class assigns them.
    ''' </summary>
    Public _mse_TopRight_Corner As Image = Nothing
    Public _mse_TopLeft_Corner As Image = Nothing
    Public _mse_BottomRight_Corner As Image = Nothing
    Public _mse_BottomLeft_Corner As Image = Nothing
    ''' <summary>
    ''' The small margin insets the left and top corners; the large margin insets the right and
    ''' bottom ones.
    ''' </summary>
    Private _marginCorner_small As Integer = 6
    Private _marginCorner_large As Integer = 14

#End Region

#Region "Property"

    ''' <summary>
    ''' True while DisplayLoadout fills the child controls, so their change events neither show the
    ''' save button nor upload the record.
    ''' </summary>
    Private _loading As Boolean = False
    Public _loadoutmacro As MseService.mseBF1MacroDto
    Private _saveText As String = Nothing

#End Region

#Region "Window"
    Protected Overrides ReadOnly Property CreateParams As System.Windows.Forms.CreateParams
        Get
            Dim cp As CreateParams = MyBase.CreateParams
            ' Adds WS_EX_COMPOSITED, so Windows paints this control and its children bottom-to-top
            ' in one double-buffered pass.
            cp.ExStyle = cp.ExStyle Or &H2000000
            Return cp
        End Get
    End Property
#End Region

#Region "Initialization mse control"
    Public Sub New()

        ' Cet appel est requis par le concepteur.
        InitializeComponent()

        ' Ajoutez une initialisation quelconque après l'appel InitializeComponent().
        Me.SetStyle(ControlStyles.DoubleBuffer Or ControlStyles.AllPaintingInWmPaint Or ControlStyles.UserPaint, True)
        Me.UpdateStyles()

        Init_mse_control()
    End Sub
    Private Sub Init_mse_control()
        Try
            Me.BackColor = Color.Transparent
            ' The save button stays hidden until the user changes the colour.
            button_save.Visible = False
            _saveText = button_save.Text
        Catch ex As Exception

        End Try
    End Sub
#End Region

#Region "Painting"
    Private Sub SetSkinImages()
        Try

            Dim _mse_SkinProvider As New Mse_LocalDB.mse_SkinProvider
            Dim _opacity As New Mse_LocalDB.OpacityFilter With {.opacityvalue = 0.2}
            _mse_control_Background = _mse_SkinProvider.GetBackGround(Mse_LocalDB.mse_BackGround.Menus)
            _mse_control_ShadowBlack = _mse_SkinProvider.GetSkinSelectedLoadoutShadowBlack()
            ' The ParentForm cast fails unless the control already sits in a mse_Main_1024; the
            ' swallowed exception then leaves the images Nothing. The colour shadow comes from the
            ' first user setting's Skin_LightColor and is passed through the 0.2 opacity filter.
            _mse_control_ShadowColor = _opacity.ExecuteFilter(_mse_SkinProvider.GetSkinSelectedLoadoutShadowColor(DirectCast(Me.ParentForm, mse_Main_1024).clientUser.mseUserSettings.Item(0).Skin_LightColor))
            _opacity.Dispose()
            _opacity = Nothing
            _mse_SkinProvider.Dispose()
            _mse_SkinProvider = Nothing
            Me.Invalidate()
        Catch ex As Exception

        End Try
    End Sub
    Protected Overrides Sub OnPaint(e As System.Windows.Forms.PaintEventArgs)
        Try
            Dim g As Graphics = e.Graphics
            g.SmoothingMode = Drawing2D.SmoothingMode.HighQuality
            g.CompositingQuality = Drawing2D.CompositingQuality.HighSpeed

            ' The rectangle takes the background image's size, not the control's. With a 285x130
            ' image and a 20x20 corner, the top-right corner lands at x = 285 - 20 - 14 = 251, y =
            ' 6.
            Dim _mse_rectangle As New Rectangle(0, 0, _mse_control_Background.Width, _mse_control_Background.Height)

            ' The shadow is drawn first so the background image covers it.
            If _mse_lightON Then
                g.DrawImage(_mse_control_ShadowColor, _mse_rectangle)
            Else
                g.DrawImage(_mse_control_ShadowBlack, _mse_rectangle)
            End If
            g.DrawImage(_mse_control_Background, _mse_rectangle)
            g.DrawImage(_mse_TopLeft_Corner, _mse_rectangle.Left + _marginCorner_small, _mse_rectangle.Top + _marginCorner_small, _mse_TopLeft_Corner.Width, _mse_TopLeft_Corner.Height)
            g.DrawImage(_mse_TopRight_Corner, _mse_rectangle.Right - _mse_TopRight_Corner.Width - _marginCorner_large, _mse_rectangle.Top + _marginCorner_small, _mse_TopRight_Corner.Width, _mse_TopRight_Corner.Height)
            g.DrawImage(_mse_BottomLeft_Corner, _mse_rectangle.Left + _marginCorner_small, _mse_rectangle.Bottom - _mse_BottomLeft_Corner.Height - _marginCorner_large, _mse_BottomLeft_Corner.Width, _mse_BottomLeft_Corner.Height)
            g.DrawImage(_mse_BottomRight_Corner, _mse_rectangle.Right - _mse_BottomRight_Corner.Width - _marginCorner_large, _mse_rectangle.Bottom - _mse_BottomRight_Corner.Height - _marginCorner_large, _mse_BottomRight_Corner.Width, _mse_BottomRight_Corner.Height)
        Catch ex As Exception

        Finally
            ' Runs even when an image is still Nothing and drawing throws, so child controls are
            ' painted before InitClientValues.
            MyBase.OnPaint(e)
        End Try
    End Sub
#End Region

#Region "InitClientValues"
    Public Sub InitClientValues()
        Try

            SetSkinImages()

            ' Runs after SetSkinImages, though it does not use the images.
            DisplayLoadout()

            Me.Invalidate()


        Catch ex As Exception

        End Try
    End Sub
#End Region

#Region "display loadout"
    Private Sub DisplayLoadout()
        Try

            _loading = True

            ' The weapon is looked up in the parent's _mseBF1Weapons by Primary_Id; when none
            ' matches, the designer text "weapon name" stays.
            Dim _primaryweapon As MseService.mseBF1WeaponDto = (From q In DirectCast(Me.Parent, mse_main_Configure_BF1)._mseBF1Weapons Where q.Id = _loadoutmacro.Primary_Id Select q).FirstOrDefault
            If _primaryweapon IsNot Nothing Then lbl_weapon_name.Text = _primaryweapon.Weapon_Name


            lbl_loadout_key.key = _loadoutmacro.Loadout_Key

            lbl_loadout_color.numericValue = _loadoutmacro.Loadout_Primary_Color
            lbl_loadout_color._stateON = _loadoutmacro.Loadout_Primary_Color_ON
            ' Applies the on/off state just assigned through the public _stateON field.
            lbl_loadout_color.CheckStateON()

            _loading = False

        Catch ex As Exception

        End Try
    End Sub
#End Region

#Region "Configure"
    Private Sub lblConfigure_MouseLeave(sender As Object, e As EventArgs) Handles lblConfigure.MouseLeave
        Try
            ' Puts back the designer glow colour; the MouseEnter handler for this label only plays
            ' a sound.
            lblConfigure.GlowColor = Color.RoyalBlue
        Catch ex As Exception

        End Try
    End Sub
#End Region

#Region ""
    Private Sub lbl_loadout_color_Value_Changed() Handles lbl_loadout_color.Value_Changed
        Try
            ' Ignores the change events raised while DisplayLoadout sets numericValue.
            If Not _loading Then
                button_save.Visible = True
            End If

        Catch ex As Exception

        End Try
    End Sub

#End Region

#Region "save"

    Private Sub button_save_Click(sender As Object, e As EventArgs) Handles button_save.Click
        Try
            SaveLoadout()
        Catch ex As Exception

        End Try
    End Sub
    Private Sub SaveLoadout()
        Dim _service As MseService.WebServiceSoapClient = Nothing
        Try

            ' The control values are copied into the shared record before the upload, so
            ' _loadoutmacro keeps the edits even if the service call fails.
            _loadoutmacro.Loadout_Key = lbl_loadout_key.key
            _loadoutmacro.Loadout_Primary_Color = lbl_loadout_color.numericValue
            _loadoutmacro.Loadout_Primary_Color_ON = lbl_loadout_color._stateON

            _service = New MseService.WebServiceSoapClient()
            If _service.UpdatemseBF1Macro(DirectCast(Me.ParentForm, mse_Main_1024).clientUser, _loadoutmacro) Then
                button_save.Visible = False
                button_save.Text = _saveText
                ' On success, the parent rebuilds its keyboard control so it shows the new key and
                ' colour, then plays its show-keys animation.
                DirectCast(Me.Parent, mse_main_Configure_BF1).LoadKeyboardControl()
                DirectCast(Me.Parent, mse_main_Configure_BF1).Mse_control_Keyboard1.PlayAnimationShowKeys()
            Else
                button_save.Visible = True
                ' On failure, the button stays visible with its caption changed to ERROR, so the
                ' user can click it again.
                button_save.Text = "ERROR"
            End If
            _service.Close()
        Catch ex As Exception
            If _service IsNot Nothing Then _service.Abort()
            button_save.Visible = True
            button_save.Text = "ERROR"
        End Try
    End Sub
#End Region

#Region "Hover"

    Private _hk As mseKeyboard_Key = Nothing
    ''' <summary>
    ''' Stops repeated MouseEnter events from pulsing the key and playing the sound again until a
    ''' real leave resets it.
    ''' </summary>
    Private _hover As Boolean = False
    Private Sub mse_control_selectedloadout_MouseEnter(sender As Object, e As EventArgs) Handles Me.MouseEnter
        Try

            If Not _hover Then
                _hover = True
                With DirectCast(Me.Parent, mse_main_Configure_BF1).Mse_control_Keyboard1
                    ' Finds the highlighted keyboard key whose code equals the loadout key; _hk
                    ' stays Nothing when none matches.
                    _hk = .HighLightedKey.Where(Function(x) x.msekeyCode = _loadoutmacro.Loadout_Key).FirstOrDefault

                    .PulseKey(_hk)

                    If DirectCast(Me.ParentForm, mse_Main_1024).clientUser.mseUserSettings.Item(0).Sound_Interface Then Mse_LocalDB.AudioProvider.Sound.PlayResource("hover", False)

                End With
            End If
        Catch ex As Exception

        End Try
    End Sub
    Private Sub mse_control_selectedloadout_MouseLeave(sender As Object, e As EventArgs) Handles Me.MouseLeave
        Try
            ' MouseLeave also fires when the cursor moves onto a child control, so the pulse is
            ' kept while the cursor is still inside this control.
            If Me.DisplayRectangle.Contains(Me.PointToClient(Cursor.Position)) Then Exit Sub
            _hover = False
            If _hk IsNot Nothing Then
                With DirectCast(Me.Parent, mse_main_Configure_BF1).Mse_control_Keyboard1
                    .unPulseKey(_hk)
                End With
            End If
        Catch ex As Exception

        End Try
    End Sub
#End Region

#Region "key event"

    Private Sub lbl_loadout_key_MouseEnter(sender As Object, e As EventArgs) Handles lblConfigure.MouseEnter, button_save.MouseEnter
        Try
            If DirectCast(Me.ParentForm, mse_Main_1024).clientUser.mseUserSettings.Item(0).Sound_Interface Then Mse_LocalDB.AudioProvider.Sound.PlayResource("hover", False)
        Catch ex As Exception

        End Try
    End Sub
    Private Sub key_Capture_End(sender As mse_control_keylabel) Handles lbl_loadout_key.Capture_End
        Try
            With DirectCast(Me.Parent, mse_main_Configure_BF1)
                .Mse_control_Keyboard1.Visible = True
                ' Clears the hover flag so the next MouseEnter pulses the key again, which may now
                ' be a newly captured one.
                _hover = False
            End With
        Catch ex As Exception

        End Try
    End Sub

    Private Sub key_Capture_Start(sender As mse_control_keylabel) Handles lbl_loadout_key.Capture_Start
        Try
            With DirectCast(Me.Parent, mse_main_Configure_BF1)
                ' The on-screen keyboard is hidden and its pulse stopped while the key label
                ' captures a new key.
                .Mse_control_Keyboard1.Visible = False
                .Mse_control_Keyboard1.unPulseKey(_hk)
            End With
        Catch ex As Exception

        End Try
    End Sub

    Private Sub Key_Changed(_key As Keys) Handles lbl_loadout_key.Key_Changed
        Dim _service As MseService.WebServiceSoapClient = Nothing
        Try
            If Not _loading Then

                ' A new key is uploaded at once without the save button, together with the current
                ' colour value and colour on/off state.
                _loadoutmacro.Loadout_Key = lbl_loadout_key.key
                _loadoutmacro.Loadout_Primary_Color = lbl_loadout_color.numericValue
                _loadoutmacro.Loadout_Primary_Color_ON = lbl_loadout_color._stateON
                _service = New MseService.WebServiceSoapClient()
                If _service.UpdatemseBF1Macro(DirectCast(Me.ParentForm, mse_Main_1024).clientUser, _loadoutmacro) Then
                    button_save.Visible = False
                    button_save.Text = _saveText
                    DirectCast(Me.Parent, mse_main_Configure_BF1).LoadKeyboardControl()
                    DirectCast(Me.Parent, mse_main_Configure_BF1).Mse_control_Keyboard1.PlayAnimationShowKeys()
                Else
                    button_save.Visible = True
                    button_save.Text = "ERROR"
                End If

                _service.Close()
            End If

        Catch ex As Exception
            If _service IsNot Nothing Then _service.Abort()
            button_save.Visible = True
            button_save.Text = "ERROR"
        End Try
    End Sub
#End Region

    Private Sub mse_control_selectedloadout_BF1_Load(sender As Object, e As EventArgs) Handles Me.Load
        Try
            ' DoubleBuffered is protected on Control, so reflection sets it on each direct child.
            ' Controls nested deeper are not reached.
            Dim aProperty = GetType(Control).GetProperty("DoubleBuffered", System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.NonPublic)

            For Each ctl As Control In Me.Controls
                ' The per-control Try lets the loop go on if setting the property fails on one
                ' child.
                Try
                    aProperty.SetValue(ctl, True, Nothing)
                Catch ex As Exception
                End Try
            Next
        Catch ex As Exception

        End Try
    End Sub
End Class
