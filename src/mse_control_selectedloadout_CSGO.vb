Imports Mse_LocalDB
Imports DORMELIO.MseService
''' <summary>
''' Panel for one loadout record: the caller assigns _loadoutmacro and then calls InitClientValues,
''' and the control must sit directly inside a mse_main_Configure_CSGO whose ParentForm is a
''' mse_Main_1024, because most methods cast Parent and ParentForm to those types. Every handler
''' swallows its exceptions, so a wrong parent or a failed service call leaves the panel quietly
''' unchanged.
''' </summary>
Public Class mse_control_selectedloadout_CSGO

#Region "Properties"


    ''' <summary>
    ''' The three skin images stay Nothing until SetSkinImages runs; until then OnPaint throws on
    ''' the first image access and only the base paint happens.
    ''' </summary>
    Private _mse_control_Background As Image = Nothing
    Private _mse_control_ShadowBlack As Image = Nothing
    Private _mse_control_ShadowColor As Image = Nothing
    ''' <summary>
    ''' Picks which shadow OnPaint draws: the coloured one when True, the black one when False.
    ''' </summary>
    Public _mse_lightON As Boolean = False
    ''' <summary>
    ''' The four corner images are public and are not assigned anywhere in this class; OnPaint needs
    ''' all four, or it stops at the first missing corner.
    ''' </summary>
    Public _mse_TopRight_Corner As Image = Nothing
    Public _mse_TopLeft_Corner As Image = Nothing
    Public _mse_BottomRight_Corner As Image = Nothing
    Public _mse_BottomLeft_Corner As Image = Nothing

    ''' <summary>
    ''' The corners sit 6 pixels in from the left and top edges but 14 in from the right and bottom.
    ''' </summary>
    Private _marginCorner_small As Integer = 6
    Private _marginCorner_large As Integer = 14

    Private Const CS_DROPSHADOW As Integer = &H20000
    ''' <summary>
    ''' True while DisplayLoadout pushes stored values into the child controls, so their change
    ''' events do not show Save or trigger a save.
    ''' </summary>
    Private _loading As Boolean = False
    ''' <summary>
    ''' Shared record that DisplayLoadout reads and that SaveLoadout and Key_Changed modify and send
    ''' to the service.
    ''' </summary>
    Public _loadoutmacro As mseCSGOMacroDto
    ''' <summary>
    ''' Keyboard key found on mouse enter; MouseLeave and Capture_Start use it to stop the pulse.
    ''' </summary>
    Private _hk As mseKeyboard_Key = Nothing
    ''' <summary>
    ''' Keeps repeated MouseEnter events from pulsing the key and playing the sound again until a
    ''' real leave or a capture end resets it.
    ''' </summary>
    Private _hover As Boolean = False
    Private _saveText As String

#End Region

#Region "Initialize"

    Protected Overrides ReadOnly Property CreateParams As CreateParams
        Get
            Dim cp As CreateParams = MyBase.CreateParams
            ' ORs an extra extended window style into the parameters the control's window handle
            ' is created with.
            cp.ExStyle = cp.ExStyle Or &H2000000
            Return cp
        End Get
    End Property

    Public Sub New()
        '/// Nothing but required by designer
        InitializeComponent()
        SetStyle(ControlStyles.OptimizedDoubleBuffer Or ControlStyles.SupportsTransparentBackColor, True)
        UpdateStyles()
        Init_mse_control()
    End Sub

    Private Sub Init_mse_control()

        Try
            ' Overrides the designer's dark background, so the painted skin and the parent show
            ' through.
            Me.BackColor = Color.Transparent
            button_save.Visible = False
            _saveText = button_save.Text
        Catch ex As Exception

        End Try

    End Sub

    Private Sub SetSkinImages()
        Try
            Dim skin As New mse_SkinProvider
            Dim o As New OpacityFilter
            o.opacityvalue = 0.2
            _mse_control_Background = skin.GetBackGround(mse_BackGround.mse_Background_WindowsMessage)
            _mse_control_ShadowBlack = skin.GetSkinSelectedLoadoutShadowBlack
            ' The coloured shadow is built from the Skin_LightColor of the user's first settings
            ' entry and faded to 0.2 opacity by the filter.
            _mse_control_ShadowColor = o.ExecuteFilter(skin.GetSkinSelectedLoadoutShadowColor(CType(ParentForm, mse_Main_1024).clientUser.mseUserSettings(0).Skin_LightColor))
            o.Dispose()
            o = Nothing
            skin.Dispose()
            skin = Nothing
            Invalidate()
        Catch ex As Exception
        End Try
    End Sub
#End Region

#Region "Paint"

    Protected Overrides Sub OnPaint(ByVal e As System.Windows.Forms.PaintEventArgs)
        Try
            Dim g = e.Graphics
            g.SmoothingMode = Drawing2D.SmoothingMode.HighQuality
            g.CompositingQuality = Drawing2D.CompositingQuality.HighSpeed
            ' The drawing area comes from the background image's size, not the control's, so every
            ' shadow and corner position depends on that image.
            Dim rect = New Rectangle(0, 0, _mse_control_Background.Width, _mse_control_Background.Height)
            ' The shadow is drawn before the background so the background is layered over it.
            If _mse_lightON Then
                g.DrawImage(_mse_control_ShadowColor, rect)
            Else
                g.DrawImage(_mse_control_ShadowBlack, rect)
            End If
            g.DrawImage(_mse_control_Background, rect)


            g.DrawImage(_mse_TopLeft_Corner, rect.Left + _marginCorner_small, rect.Top + _marginCorner_small, _mse_TopLeft_Corner.Width, _mse_TopLeft_Corner.Height)
            ' Example: on a 285-pixel-wide background, a corner 20 pixels wide lands at x = 285 −
            ' 20 − 14 = 251.
            g.DrawImage(_mse_TopRight_Corner, rect.Right - _mse_TopRight_Corner.Width - _marginCorner_large, rect.Top + _marginCorner_small, _mse_TopRight_Corner.Width, _mse_TopRight_Corner.Height)
            g.DrawImage(_mse_BottomLeft_Corner, rect.Left + _marginCorner_small, rect.Bottom - _mse_BottomLeft_Corner.Height - _marginCorner_large, _mse_BottomLeft_Corner.Width, _mse_BottomLeft_Corner.Height)
            g.DrawImage(_mse_BottomRight_Corner, rect.Right - _mse_BottomRight_Corner.Width - _marginCorner_large, rect.Bottom - _mse_BottomRight_Corner.Height - _marginCorner_large, _mse_BottomRight_Corner.Width, _mse_BottomRight_Corner.Height)

        Catch ex As Exception

        Finally
            ' Placed in Finally so the base painting and the Paint event still happen when skin
            ' drawing fails.
            MyBase.OnPaint(e)
        End Try
    End Sub

#End Region

#Region "LoadData"
    ''' <summary>
    ''' Public entry point after _loadoutmacro is set: the skin is loaded first, then the record's
    ''' values are shown.
    ''' </summary>
    Public Sub InitClientValues()
        Try

            SetSkinImages()
            DisplayLoadout()
            Invalidate()
        Catch ex As Exception
        End Try
    End Sub


    Private Sub DisplayLoadout()
        Try
            _loading = True
            ' Looks up the weapon whose Id equals the loadout's Primary_Id in the parent's weapon
            ' list.
            Dim x = From q In CType(Parent, mse_main_Configure_CSGO)._mseCSGOWeapons Where q.Id = _loadoutmacro.Primary_Id
            Dim t = x.FirstOrDefault
            ' With no match, the label keeps its previous text, initially "weapon name".
            If Not t Is Nothing Then
                lbl_weapon_name.Text = t.Weapon_Name
            End If

            ' The key is stored as an integer and cast back to a Keys value for the key label.
            lbl_loadout_key.key = CType(_loadoutmacro.Loadout_Key, Keys)
            lbl_loadout_color.numericValue = _loadoutmacro.Loadout_Primary_Color
            lbl_loadout_color._stateON = _loadoutmacro.Loadout_Primary_Color_ON
            lbl_loadout_color.CheckStateON()

            ' If an earlier step throws, this line is skipped and _loading stays True, so later
            ' edits neither show Save nor auto-save.
            _loading = False
        Catch ex As Exception

        End Try
    End Sub


#End Region

#Region "Mouse Event"


    Private Sub lblConfigure_MouseLeave(sender As Object, e As EventArgs) Handles lblConfigure.MouseLeave
        Try
            lblConfigure.GlowColor = Color.RoyalBlue
        Catch ex As Exception

        End Try
    End Sub

#End Region

#Region "Change data"


    ''' <summary>
    ''' A colour change only reveals the Save button; the colour is not sent until Save is clicked.
    ''' </summary>
    Private Sub lbl_loadout_color_Value_Changed() Handles lbl_loadout_color.Value_Changed
        Try
            If Not _loading Then
                button_save.Text = _saveText
                button_save.Visible = True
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
    ''' Copies key, colour and colour state into the record and sends it; success hides Save and
    ''' rebuilds and animates the parent's keyboard, while a False result shows "ERROR" on the
    ''' still-visible button.
    ''' </summary>
    Private Sub SaveLoadout()
        Dim client As WebServiceSoapClient = Nothing
        Try
            _loadoutmacro.Loadout_Key = CInt(lbl_loadout_key.key)
            _loadoutmacro.Loadout_Primary_Color = lbl_loadout_color.numericValue
            _loadoutmacro.Loadout_Primary_Color_ON = lbl_loadout_color._stateON
            client = New WebServiceSoapClient
            If client.UpdatemseCSGOMacro(CType(ParentForm, mse_Main_1024).clientUser, _loadoutmacro) Then
                button_save.Visible = False
                CType(Parent, mse_main_Configure_CSGO).LoadKeyboardControl()
                CType(Parent, mse_main_Configure_CSGO).Mse_control_Keyboard1.PlayAnimationShowKeys()
            Else
                button_save.Visible = True
                button_save.Text = "ERROR"
            End If

            ' Reached only when the call did not throw; on an exception the client is aborted in Catch.
            client.Close()
        Catch ex As Exception
            If client IsNot Nothing Then client.Abort()
            button_save.Visible = True
            button_save.Text = "ERROR"
        End Try
    End Sub

#End Region

#Region "Keyboard link"

    Private Sub mse_control_selectedloadout_MouseEnter(sender As Object, e As EventArgs) Handles Me.MouseEnter
        Try
            If Not _hover Then


                _hover = True
                With CType(Parent, mse_main_Configure_CSGO).Mse_control_Keyboard1
                    ' Finds the highlighted keyboard key whose code equals the loadout key; with
                    ' no match _hk becomes Nothing.
                    _hk = (From q In .HighLightedKey Where CInt(q.msekeyCode) = _loadoutmacro.Loadout_Key).FirstOrDefault
                    .PulseKey(_hk)
                    If (CType(ParentForm, mse_Main_1024).clientUser.mseUserSettings(0).Sound_Interface) Then AudioProvider.Sound.PlayResource("hover", False)
                End With
            End If
        Catch ex As Exception

        End Try
    End Sub

    Private Sub mse_control_selectedloadout_MouseLeave(sender As Object, e As EventArgs) Handles Me.MouseLeave

        Try
            ' MouseLeave also fires when the cursor moves onto a child control; while the cursor
            ' is still inside the panel, the pulse is kept.
            If Me.DisplayRectangle.Contains(Me.PointToClient(Cursor.Position)) Then Exit Sub

            _hover = False
            If Not _hk Is Nothing Then
                With CType(Parent, mse_main_Configure_CSGO).Mse_control_Keyboard1
                    .unPulseKey(_hk)
                End With
            End If

        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Despite its name, this handles entering the Configure label and the Save button, and only
    ''' plays the hover sound when interface sounds are enabled.
    ''' </summary>
    Private Sub lbl_loadout_key_MouseEnter(sender As Object, e As EventArgs) Handles lblConfigure.MouseEnter, button_save.MouseEnter
        Try
            If (CType(ParentForm, mse_Main_1024).clientUser.mseUserSettings(0).Sound_Interface) Then AudioProvider.Sound.PlayResource("hover", False)
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Shows the keyboard again and clears _hover, so the next mouse enter pulses the new key.
    ''' </summary>
    Private Sub key_Capture_End(sender As mse_control_keylabel) Handles lbl_loadout_key.Capture_End
        Try

            With CType(Parent, mse_main_Configure_CSGO)
                .Mse_control_Keyboard1.Visible = True
            End With
            _hover = False
        Catch ex As Exception

        End Try
    End Sub

    Private Sub key_Capture_Start(sender As mse_control_keylabel) Handles lbl_loadout_key.Capture_Start
        Try

            With CType(Parent, mse_main_Configure_CSGO)
                ' Hides the keyboard and stops the pulse while a new key is being captured.
                .Mse_control_Keyboard1.Visible = False
                .Mse_control_Keyboard1.unPulseKey(_hk)
            End With
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' A new key is saved at once, with the colour value and its on/off state.
    ''' </summary>
    Private Sub Key_Changed(_key As Keys) Handles lbl_loadout_key.Key_Changed

        Dim client As WebServiceSoapClient = Nothing
        Try
            If Not _loading Then
                _loadoutmacro.Loadout_Key = CInt(lbl_loadout_key.key)
                _loadoutmacro.Loadout_Primary_Color = lbl_loadout_color.numericValue
                _loadoutmacro.Loadout_Primary_Color_ON = lbl_loadout_color._stateON

                client = New WebServiceSoapClient
                If client.UpdatemseCSGOMacro(CType(ParentForm, mse_Main_1024).clientUser, _loadoutmacro) Then
                    button_save.Visible = False
                    CType(Parent, mse_main_Configure_CSGO).LoadKeyboardControl()
                    CType(Parent, mse_main_Configure_CSGO).Mse_control_Keyboard1.PlayAnimationShowKeys()
                Else
                    button_save.Visible = True
                    button_save.Text = "ERROR"
                End If

                client.Close()
            End If

        Catch ex As Exception
            If client IsNot Nothing Then client.Abort()
            button_save.Visible = True
            button_save.Text = "ERROR"
        End Try
    End Sub


#End Region


    Private Sub mse_control_selectedloadout_CSGO_Load(sender As Object, e As EventArgs) Handles Me.Load

        Try


            ' DoubleBuffered is protected, so reflection is used to switch it on for each direct
            ' child control; a failure on one child does not stop the rest.
            Dim pi = GetType(Control).GetProperty("DoubleBuffered", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
            For Each ctl As Control In Me.Controls
                Try
                    pi.SetValue(ctl, True, Nothing)
                Catch ex As Exception

                End Try
            Next ctl
        Catch ex As Exception

        End Try
    End Sub

End Class
