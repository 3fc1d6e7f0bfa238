Imports System.Reflection
Imports Mse_LocalDB

''' <summary>
''' Shows one loadout held in _loadoutmacro and draws its own skinned frame. It only works when its
''' Parent is an mse_main_Configure_BF4 and its ParentForm is an mse_Main_1024, because almost every
''' handler casts to them. _loadoutmacro must be assigned, and the control placed in its parent,
''' before InitClientValues is called.
''' </summary>
Public Class mse_control_selectedloadout_BF4
    Inherits System.Windows.Forms.UserControl

    ''' <summary>
    ''' These three images start as Nothing and are filled only by SetSkinImages. Until then OnPaint
    ''' throws at the first image access, the exception is swallowed, and only the base painting
    ''' happens.
    ''' </summary>
    Private _mse_control_Background As Image = Nothing
    Private _mse_control_ShadowBlack As Image = Nothing
    Private _mse_control_ShadowColor As Image = Nothing

    ''' <summary>
    ''' Chooses which shadow OnPaint draws under the background: the colored one when True, the
    ''' black one when False.
    ''' </summary>
    Public _mse_lightON As Boolean = False

    ''' <summary>
    ''' These corner images are never assigned in this class, so the code that creates the control
    ''' must set all four. OnPaint reads their Width and Height, so a Nothing corner stops the
    ''' remaining corners from being drawn.
    ''' </summary>
    Public _mse_TopRight_Corner As Image = Nothing
    Public _mse_TopLeft_Corner As Image = Nothing
    Public _mse_BottomRight_Corner As Image = Nothing
    Public _mse_BottomLeft_Corner As Image = Nothing

    ''' <summary>
    ''' The left and top edges are inset by the small margin, and the right and bottom edges by the
    ''' large one. For example, with a 285-pixel-wide background and a 20-pixel top-right corner,
    ''' that corner is drawn at x = 285 - 20 - 14 = 251 and y = 6.
    ''' </summary>
    Private _marginCorner_small As Integer = 6
    Private _marginCorner_large As Integer = 14

    Private Const CS_DROPSHADOW As Integer = &H20000

    ''' <summary>
    ''' Kept True while DisplayLoadout pushes stored values into the child controls, so that the
    ''' change events those assignments raise neither show Save nor call the service.
    ''' </summary>
    Private _loading As Boolean = False

    ''' <summary>
    ''' SaveLoadout and Key_Changed update this object in place and then send it to the service.
    ''' </summary>
    Public _loadoutmacro As MseService.mseBF4MacroDto

    ''' <summary>
    ''' _hk is the keyboard key pulsed while the pointer is over the panel. _hover keeps repeated
    ''' MouseEnter events from pulsing it again or replaying the sound.
    ''' </summary>
    Private _hk As mseKeyboard_Key = Nothing
    Private _hover As Boolean = False
    ''' <summary>
    ''' The Save button's designer text, shown again once a save succeeds after an ERROR.
    ''' </summary>
    Private _saveText As String = Nothing

    Protected Overrides ReadOnly Property CreateParams() As CreateParams
        Get
            ' Adds an extended window style bit to the styles the base class already returns.
            Dim cp As CreateParams = MyBase.CreateParams
            cp.ExStyle = cp.ExStyle Or &H2000000
            Return cp
        End Get
    End Property

    Public Sub New()
        Me.InitializeComponent()
        Me.SetStyle(ControlStyles.AllPaintingInWmPaint Or ControlStyles.DoubleBuffer, True)
        Me.UpdateStyles()
        Call Init_mse_control()
    End Sub
    ''' <summary>
    ''' Save stays hidden until the color is edited or a save fails.
    ''' </summary>
    Private Sub Init_mse_control()
        Try
            Me.BackColor = Color.Transparent
            button_save.Visible = False
            _saveText = button_save.Text
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Needs ParentForm to be an mse_Main_1024 whose user has at least one settings entry, since
    ''' that entry's light color picks the colored shadow. The colored shadow is passed through the
    ''' opacity filter at 0.2. Any failure is swallowed and leaves the images as they were.
    ''' </summary>
    Private Sub SetSkinImages()
        Try
            Dim _skinProvider As New Mse_LocalDB.mse_SkinProvider
            Dim _of As New Mse_LocalDB.OpacityFilter
            _of.opacityvalue = 0.2

            _mse_control_Background = _skinProvider.GetBackGround(Mse_LocalDB.mse_BackGround.mainForm)
            _mse_control_ShadowBlack = _skinProvider.GetSkinSelectedLoadoutShadowBlack
            _mse_control_ShadowColor = _of.ExecuteFilter(_skinProvider.GetSkinSelectedLoadoutShadowColor(CType(Me.ParentForm, mse_Main_1024).clientUser.mseUserSettings(0).Skin_LightColor))

            _of.Dispose() : _of = Nothing
            _skinProvider.Dispose() : _skinProvider = Nothing
            Me.Invalidate()
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Draws in this order: the shadow, then the background over it, then the four corners on top.
    ''' Errors are swallowed, and the Finally block ensures the base OnPaint always runs so the
    ''' child controls still paint.
    ''' </summary>
    Protected Overrides Sub OnPaint(e As System.Windows.Forms.PaintEventArgs)
        Try
            Dim g As Graphics
            g = e.Graphics

            g.SmoothingMode = Drawing2D.SmoothingMode.HighQuality
            g.CompositingQuality = Drawing2D.CompositingQuality.HighSpeed


            ' The drawing area is sized from the background image, not from the control's own
            ' size.
            Dim _rect As New Rectangle(0, 0, _mse_control_Background.Width, _mse_control_Background.Height)

            If Me._mse_lightON = True Then
                g.DrawImage(_mse_control_ShadowColor, _rect)
            Else
                g.DrawImage(_mse_control_ShadowBlack, _rect)
            End If
            g.DrawImage(_mse_control_Background, _rect)

            g.DrawImage(_mse_TopLeft_Corner, _rect.Left + _marginCorner_small, _rect.Top + _marginCorner_small, _mse_TopLeft_Corner.Width, _mse_TopLeft_Corner.Height)
            g.DrawImage(_mse_TopRight_Corner, _rect.Right - _mse_TopRight_Corner.Width - _marginCorner_large, _rect.Top + _marginCorner_small, _mse_TopRight_Corner.Width, _mse_TopRight_Corner.Height)

            g.DrawImage(_mse_BottomLeft_Corner, _rect.Left + _marginCorner_small, _rect.Bottom - _mse_BottomLeft_Corner.Height - _marginCorner_large, _mse_BottomLeft_Corner.Width, _mse_BottomLeft_Corner.Height)
            g.DrawImage(_mse_BottomRight_Corner, _rect.Right - _mse_BottomRight_Corner.Width - _marginCorner_large, _rect.Bottom - _mse_BottomRight_Corner.Height - _marginCorner_large, _mse_BottomRight_Corner.Width, _mse_BottomRight_Corner.Height)

        Catch ex As Exception

        Finally
            MyBase.OnPaint(e)
        End Try
    End Sub
    ''' <summary>
    ''' The order matters: the skins need ParentForm, and DisplayLoadout needs Parent and
    ''' _loadoutmacro.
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

            ' Finds the primary weapon in the parent's list by Id. If nothing matches, the name
            ' label keeps its previous text.
            Dim _mseBF4WeaponDto = (From q In CType(Me.Parent, mse_main_Configure_BF4)._mseBF4Weapons
                                     Where q.Id = _loadoutmacro.Primary_Id
                                     Select q).FirstOrDefault

            If Not _mseBF4WeaponDto Is Nothing Then
                lbl_weapon_name.Text = _mseBF4WeaponDto.Weapon_Name
            End If
            ' Assigning the key and the color here raises their change events, which is why
            ' _loading is True at this point.
            lbl_loadout_key.key = _loadoutmacro.Loadout_Key

            lbl_loadout_color.numericValue = _loadoutmacro.Loadout_Primary_Color
            lbl_loadout_color._stateON = _loadoutmacro.Loadout_Primary_Color_ON
            ' Applies the on/off state just assigned to _stateON.
            lbl_loadout_color.CheckStateON()

            _loading = False
        Catch ex As Exception

        End Try
    End Sub

    Private Sub lblConfigure_MouseLeave(sender As Object, e As EventArgs) Handles lblConfigure.MouseLeave
        Try
            lblConfigure.GlowColor = Color.RoyalBlue
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' A color change only reveals Save; the color is not sent until Save is clicked. A key change,
    ''' by contrast, is sent at once by Key_Changed.
    ''' </summary>
    Private Sub lbl_loadout_color_Value_Changed() Handles lbl_loadout_color.Value_Changed
        Try
            If _loading = False Then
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
    ''' Copies the key, the color value and its on/off state into the loadout and sends it. On
    ''' success Save is hidden and the parent rebuilds and animates its keyboard. On failure Save
    ''' stays visible and reads "ERROR".
    ''' </summary>
    Private Sub SaveLoadout()
        Dim mseWS As MseService.WebServiceSoapClient = Nothing
        Try
            _loadoutmacro.Loadout_Key = lbl_loadout_key.key
            _loadoutmacro.Loadout_Primary_Color = lbl_loadout_color.numericValue
            _loadoutmacro.Loadout_Primary_Color_ON = lbl_loadout_color._stateON

            mseWS = New MseService.WebServiceSoapClient
            If mseWS.UpdatemseBF4Macro(CType(Me.ParentForm, mse_Main_1024).clientUser, _loadoutmacro) = True Then
                button_save.Visible = False
                button_save.Text = _saveText
                CType(Me.Parent, mse_main_Configure_BF4).LoadKeyboardControl()
                CType(Me.Parent, mse_main_Configure_BF4).Mse_control_Keyboard1.PlayAnimationShowKeys()
            Else
                button_save.Visible = True
                button_save.Text = "ERROR"
            End If
            mseWS.Close()

        Catch ex As Exception
            If mseWS IsNot Nothing Then mseWS.Abort()
            button_save.Visible = True
            button_save.Text = "ERROR"
        End Try
    End Sub

    ''' <summary>
    ''' Finds the highlighted keyboard key whose code equals the loadout key, pulses it and plays
    ''' the hover sound if interface sounds are enabled.
    ''' </summary>
    Private Sub mse_control_selectedloadout_MouseEnter(sender As Object, e As EventArgs) Handles Me.MouseEnter
        Try
            If _hover = False Then
                _hover = True
                With CType(Me.Parent, mse_main_Configure_BF4).Mse_control_Keyboard1
                    _hk = (From c In .HighLightedKey
                          Where CInt(c.msekeyCode) = _loadoutmacro.Loadout_Key).FirstOrDefault
                    .PulseKey(_hk)

                    If CType(Me.ParentForm, mse_Main_1024).clientUser.mseUserSettings(0).Sound_Interface = True Then
                        AudioProvider.Sound.PlayResource("hover", False)
                    End If

                End With
            End If
        Catch ex As Exception

        End Try
    End Sub

    Private Sub mse_control_selectedloadout_MouseLeave(sender As Object, e As EventArgs) Handles Me.MouseLeave
        Try
            ' MouseLeave also fires when the pointer moves onto a child control. Checking the
            ' cursor position keeps the pulse active until the pointer really leaves the panel.
            If Not Me.DisplayRectangle.Contains(Me.PointToClient(System.Windows.Forms.Cursor.Position)) Then
                _hover = False
                If Not _hk Is Nothing Then
                    With CType(Me.Parent, mse_main_Configure_BF4).Mse_control_Keyboard1
                        .unPulseKey(_hk)
                    End With
                End If
            End If

        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Despite its name, this plays the hover sound for the Configure and Save labels.
    ''' </summary>
    Private Sub lbl_loadout_key_MouseEnter(sender As Object, e As EventArgs) Handles lblConfigure.MouseEnter, button_save.MouseEnter
        Try
            If CType(Me.ParentForm, mse_Main_1024).clientUser.mseUserSettings(0).Sound_Interface = True Then
                AudioProvider.Sound.PlayResource("hover", False)
            End If
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Shows the keyboard again and clears _hover, so the next MouseEnter pulses the key again.
    ''' </summary>
    Private Sub key_Capture_End(sender As DORMELIO.mse_control_keylabel) Handles lbl_loadout_key.Capture_End
        Try
            CType(Me.Parent, mse_main_Configure_BF4).Mse_control_Keyboard1.Visible = True
            _hover = False
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Hides the keyboard and stops the pulse while a new key is being captured.
    ''' </summary>
    Private Sub key_Capture_Start(sender As DORMELIO.mse_control_keylabel) Handles lbl_loadout_key.Capture_Start
        Try
            With CType(Me.Parent, mse_main_Configure_BF4)
                .Mse_control_Keyboard1.Visible = False
                .Mse_control_Keyboard1.unPulseKey(_hk)
            End With
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Unlike a color change, a key change is saved immediately. The key, the color value and its
    ''' on/off state are copied before the call; the success and failure handling matches SaveLoadout.
    ''' </summary>
    Private Sub Key_Changed(_key As System.Windows.Forms.Keys) Handles lbl_loadout_key.Key_Changed
        Dim mseWS As MseService.WebServiceSoapClient = Nothing
        Try
            If _loading = False Then
                _loadoutmacro.Loadout_Key = lbl_loadout_key.key
                _loadoutmacro.Loadout_Primary_Color = lbl_loadout_color.numericValue
                _loadoutmacro.Loadout_Primary_Color_ON = lbl_loadout_color._stateON

                mseWS = New MseService.WebServiceSoapClient
                If mseWS.UpdatemseBF4Macro(CType(Me.ParentForm, mse_Main_1024).clientUser, _loadoutmacro) = True Then
                    button_save.Visible = False
                    button_save.Text = _saveText
                    CType(Me.Parent, mse_main_Configure_BF4).LoadKeyboardControl()
                    CType(Me.Parent, mse_main_Configure_BF4).Mse_control_Keyboard1.PlayAnimationShowKeys()
                Else
                    button_save.Visible = True
                    button_save.Text = "ERROR"
                End If
                mseWS.Close()

            End If

        Catch ex As Exception
            If mseWS IsNot Nothing Then mseWS.Abort()
            button_save.Visible = True
            button_save.Text = "ERROR"
        End Try
    End Sub

    ''' <summary>
    ''' Sets the non-public DoubleBuffered property through reflection. It applies only to the
    ''' direct child controls, and each one has its own Try so that a failure does not stop the
    ''' rest.
    ''' </summary>
    Private Sub mse_control_selectedloadout_BF4_Load(sender As Object, e As EventArgs) Handles Me.Load
        Try
            'Try to set DoubleBuffered to true for all controls programmatically through Reflection and save UI (no flickering)
            Dim aProp As PropertyInfo = GetType(Control).GetProperty("DoubleBuffered", BindingFlags.NonPublic Or BindingFlags.Instance)

            For Each ctl As Control In Me.Controls
                Try
                    aProp.SetValue(ctl, True, Nothing)
                Catch ex As Exception
                End Try
            Next

        Catch ex As Exception

        End Try
    End Sub

End Class
