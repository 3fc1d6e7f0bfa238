Imports System.Drawing.Drawing2D
Imports System.ComponentModel
''' <summary>
''' Shows one saved loadout macro held in _loadoutmacro and lets the user edit its key and primary
''' color. The control must sit inside an mse_main_Configure_BF3 that is itself on an mse_Main_1024
''' form, because almost every method casts Parent or ParentForm to reach the weapon list, the
''' on-screen keyboard and the current user. InitClientValues is the entry point: it loads the skin
''' images and then copies the macro into the child controls while _loading suppresses their change
''' events. A color edit only reveals Save, while a key change is sent to the service at once. Both
''' save paths reload the parent's keyboard on success, and hovering pulses the matching keyboard
''' key, which _hk remembers so it can be unpulsed later.
''' </summary>
Public Class mse_control_selectedloadout_BF3

    'mse LightColor and Neutral Background
    Private _mse_control_Background As Image = Nothing
    ''' <summary>
    ''' OnPaint draws this black shadow when _mse_lightON is False and the colored shadow below when
    ''' it is True.
    ''' </summary>
    Private _mse_control_ShadowBlack As Image = Nothing
    Private _mse_control_ShadowColor As Image = Nothing
    ''' <summary>
    ''' Public and set from outside; it only chooses which shadow image OnPaint draws.
    ''' </summary>
    Public _mse_lightON As Boolean = False

    ''' <summary>
    ''' Corner images are assigned from outside. OnPaint draws all four unconditionally, so any one
    ''' still Nothing throws, and the swallowed exception ends drawing at that point for that paint.
    ''' </summary>
    Public _mse_TopRight_Corner As Image = Nothing
    Public _mse_TopLeft_Corner As Image = Nothing
    Public _mse_BottomRight_Corner As Image = Nothing
    Public _mse_BottomLeft_Corner As Image = Nothing

    ''' <summary>
    ''' The small margin offsets corners from the left and top edges, and the large one offsets them
    ''' from the right and bottom edges.
    ''' </summary>
    Dim _marginCorner_small As Integer = 6
    Dim _marginCorner_large As Integer = 14

    Private Const CS_DROPSHADOW As Integer = 131072 'Drop shadow effect
    ''' <summary>
    ''' True only while DisplayLoadout pushes stored values into the child controls, so their change
    ''' events neither show Save nor send a save.
    ''' </summary>
    Private _loading As Boolean = False
    ''' <summary>
    ''' Must be set before InitClientValues. Both save paths change this object in place and then
    ''' send it.
    ''' </summary>
    Public _loadoutmacro As MseService.mseBF3MacroDto
    ''' <summary>
    ''' The keyboard key pulsed on hover, which may be Nothing when no highlighted key matches. It
    ''' is kept so that leaving the panel or starting a key capture can unpulse the same key.
    ''' </summary>
    Private _hk As mseKeyboard_Key = Nothing
    ''' <summary>
    ''' Stops repeated MouseEnter events from pulsing again and replaying the sound. It is cleared
    ''' only on a real leave or when a key capture ends.
    ''' </summary>
    Private _hover As Boolean = False
    ''' <summary>
    ''' The Save button's designer text, shown again once a save succeeds after an ERROR.
    ''' </summary>
    Private _saveText As String = Nothing

    Public Sub New()

        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        ' Cette ligne de code améliore les performances de dessin en activant un tampon double
        Me.SetStyle(0, True)
        Me.UpdateStyles()
        ' Initialisation du controle mse
        Init_mse_control()

    End Sub

#Region "init & state mse_control --------------------------------------------------------"

    Protected Overrides ReadOnly Property CreateParams As CreateParams
        Get
            Dim cp As CreateParams = MyBase.CreateParams
            ' &H2000000 is WS_EX_COMPOSITED, which makes Windows paint this control and its
            ' children double-buffered, bottom to top, so the overlapping transparent labels do
            ' not flicker.
            cp.ExStyle = cp.ExStyle Or &H2000000
            Return cp
        End Get
    End Property

    ''' <summary>
    ''' Initialisation du controle mse
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub Init_mse_control()
        Try
            ' A transparent background lets the parent show around the skin images that OnPaint
            ' draws.
            Me.BackColor = Color.Transparent
            button_save.Visible = False
            _saveText = button_save.Text
        Catch ex As Exception
        End Try
    End Sub

#End Region

#Region "Skin management -----------------------------------------------------------------"
    Private Sub SetSkinImages()
        Try
            Dim skin As New Mse_LocalDB.mse_SkinProvider
            Dim _filter As New Mse_LocalDB.OpacityFilter
            _filter.opacityvalue = 0.2 'from 0 (invisible) to 1 (non modified)

            _mse_control_Background = skin.GetBackGround(Mse_LocalDB.mse_BackGround.mse_Loadout_BF3)
            _mse_control_ShadowBlack = skin.GetSkinSelectedLoadoutShadowBlack
            ' The light color comes from the first settings entry of the owning mse_Main_1024
            ' form. Before the control is on that form the cast fails, the Catch swallows the
            ' error, and the later images stay Nothing.
            _mse_control_ShadowColor = _filter.ExecuteFilter(skin.GetSkinSelectedLoadoutShadowColor(CType(ParentForm, mse_Main_1024).clientUser.mseUserSettings(0).Skin_LightColor))

            ' Only the helpers are disposed; the images they returned are kept for painting.
            _filter.Dispose()
            _filter = Nothing
            skin.Dispose()
            skin = Nothing
            Invalidate()
        Catch ex As Exception
        End Try
    End Sub
#End Region

#Region "PAINTING -----------------------------------------------------------------------"
    Protected Overrides Sub OnPaint(ByVal e As System.Windows.Forms.PaintEventArgs)
        Try
            With e.Graphics
                .SmoothingMode = Drawing2D.SmoothingMode.HighQuality
                .CompositingQuality = Drawing2D.CompositingQuality.HighSpeed
                ' The drawing area is sized from the background image, not from the control. The
                ' shadow is drawn first, the background over it and the corners on top, so a
                ' missing background image stops all skin drawing while Finally still runs the
                ' base paint.
                Dim rect As New Rectangle(0, 0, _mse_control_Background.Width, _mse_control_Background.Height)
                If _mse_lightON Then
                    .DrawImage(_mse_control_ShadowColor, rect)
                Else
                    .DrawImage(_mse_control_ShadowBlack, rect)
                End If

                .DrawImage(_mse_control_Background, rect)

                .DrawImage(_mse_TopLeft_Corner, rect.Left + _marginCorner_small, rect.Top + _marginCorner_small, _mse_TopLeft_Corner.Width, _mse_TopLeft_Corner.Height)
                ' Example with a 285-pixel-wide background and a 20-pixel corner: x = 285 - 20 -
                ' 14 = 251 and y = 0 + 6 = 6.
                .DrawImage(_mse_TopRight_Corner, rect.Right - _mse_TopRight_Corner.Width - _marginCorner_large, rect.Top + _marginCorner_small, _mse_TopRight_Corner.Width, _mse_TopRight_Corner.Height)
                .DrawImage(_mse_BottomLeft_Corner, rect.Left + _marginCorner_small, rect.Bottom - _mse_BottomLeft_Corner.Height - _marginCorner_large, _mse_BottomLeft_Corner.Width, _mse_BottomLeft_Corner.Height)
                .DrawImage(_mse_BottomRight_Corner, rect.Right - _mse_BottomRight_Corner.Width - _marginCorner_large, rect.Bottom - _mse_BottomRight_Corner.Height - _marginCorner_large, _mse_BottomRight_Corner.Width, _mse_BottomRight_Corner.Height)
            End With
        Catch
        Finally
            MyBase.OnPaint(e)
        End Try
    End Sub
#End Region

#Region "FUNCTIONS --------------------------------------------------------------------"
    Public Sub InitClientValues()
        Try
            ' Skin images are loaded before the values are displayed, and both steps need the
            ' control to be parented already.
            SetSkinImages()
            DisplayLoadout()
            Invalidate()
        Catch
        End Try
    End Sub
    Private Sub DisplayLoadout()
        Try
            _loading = True
            'weapon name: display only the name of the primary weapon. can't change the main weapon from inside configure.
            Dim wname = (From q In CType(Parent, mse_main_Configure_BF3)._mseBF3Weapons
                        Where q.Id = _loadoutmacro.Primary_Id
                        Select q).FirstOrDefault
            ' If no weapon in the parent's list matches Primary_Id, the label keeps its previous
            ' text, which at first is the designer's "weapon name".
            If Not wname Is Nothing Then
                lbl_weapon_name.Text = wname.Weapon_Name
            End If
            lbl_loadout_key.key = _loadoutmacro.Loadout_Key
            lbl_loadout_color.numericValue = _loadoutmacro.Loadout_Primary_Color
            ' The ON flag is written straight to the picker, and CheckStateON is then called to
            ' apply it.
            lbl_loadout_color._stateON = _loadoutmacro.Loadout_Primary_Color_ON
            lbl_loadout_color.CheckStateON()
            _loading = False
        Catch
        End Try
    End Sub

    Private Sub lblConfigure_MouseLeave(sender As Object, e As EventArgs) Handles lblConfigure.MouseLeave
        Try
            ' Puts the glow back to the designer's RoyalBlue.
            lblConfigure.GlowColor = Color.RoyalBlue
        Catch
        End Try
    End Sub
    Private Sub lbl_loadout_color_Value_Changed() Handles lbl_loadout_color.Value_Changed
        Try
            If Not _loading Then
                ' Only edits made by the user, not the values loaded by DisplayLoadout, reveal
                ' Save.
                button_save.Visible = True
            End If
        Catch
        End Try
    End Sub
    Private Sub button_save_Click(sender As Object, e As EventArgs) Handles button_save.Click
        Try
            SaveLoadout()
        Catch
        End Try
    End Sub
    Private Sub SaveLoadout()
        Dim mseclient As MseService.WebServiceSoapClient = Nothing
        Try
            ' The key, color value and ON flag are copied from the controls back into the macro
            ' before it is sent.
            _loadoutmacro.Loadout_Key = lbl_loadout_key.key
            _loadoutmacro.Loadout_Primary_Color = lbl_loadout_color.numericValue
            _loadoutmacro.Loadout_Primary_Color_ON = lbl_loadout_color._stateON
            mseclient = New MseService.WebServiceSoapClient
            ' On success Save is hidden and the parent's keyboard is rebuilt and animated, so the
            ' new binding appears. On failure Save stays visible with the text "ERROR", so the
            ' user can click it again.
            If mseclient.UpdatemseBF3Macro(CType(ParentForm, mse_Main_1024).clientUser, _loadoutmacro) Then
                button_save.Visible = False
                button_save.Text = _saveText
                CType(Parent, mse_main_Configure_BF3).LoadKeyboardControl()
                CType(Parent, mse_main_Configure_BF3).Mse_control_Keyboard1.PlayAnimationShowKeys()
            Else
                button_save.Visible = True
                button_save.Text = "ERROR"
            End If
            ' This line is reached on either result. If the call throws, the Catch skips it.
            mseclient.Close()
        Catch
            If mseclient IsNot Nothing Then mseclient.Abort()
            button_save.Visible = True
            button_save.Text = "ERROR"
        End Try
    End Sub

    Private Sub mse_control_selectedloadout_MouseEnter(sender As Object, e As EventArgs) Handles MyBase.MouseEnter
        Try
            If Not _hover Then
                _hover = True
                ' The first highlighted key whose code equals the loadout key is pulsed; when none
                ' matches, Nothing is passed to PulseKey.
                With CType(Parent, mse_main_Configure_BF3).Mse_control_Keyboard1
                    _hk = (From c In .HighLightedKey
                              Where c.msekeyCode = _loadoutmacro.Loadout_Key
                              Select c).FirstOrDefault
                    .PulseKey(_hk)
                    ' The hover sound plays only when the user's interface-sound setting is on.
                    If CType(ParentForm, mse_Main_1024).clientUser.mseUserSettings(0).Sound_Interface Then
                        Mse_LocalDB.AudioProvider.Sound.PlayResource("hover", False)
                    End If
                End With
            End If
        Catch
        End Try
    End Sub

    Private Sub mse_control_selectedloadout_MouseLeave(sender As Object, e As EventArgs) Handles MyBase.MouseLeave
        Try
            ' MouseLeave also fires when the pointer moves onto a child label. While the pointer
            ' is still inside the panel, nothing changes and the pulse stays on.
            If DisplayRectangle.Contains(PointToClient(MousePosition)) Then Exit Sub
            _hover = False
            If Not _hk Is Nothing Then
                With CType(Parent, mse_main_Configure_BF3).Mse_control_Keyboard1
                    .unPulseKey(_hk)
                End With
            End If
        Catch
        End Try
    End Sub

    Private Sub lbl_loadout_key_MouseEnter(sender As Object, e As EventArgs) Handles lblConfigure.MouseEnter, button_save.MouseEnter
        Try
            ' Gives the Configure and Save labels the same hover sound as the panel.
            If CType(ParentForm, mse_Main_1024).clientUser.mseUserSettings(0).Sound_Interface Then
                Mse_LocalDB.AudioProvider.Sound.PlayResource("hover", False)
            End If
        Catch
        End Try
    End Sub
    Private Sub key_Capture_End(sender As mse_control_keylabel) Handles lbl_loadout_key.Capture_End
        Try
            With CType(Parent, mse_main_Configure_BF3)
                .Mse_control_Keyboard1.Visible = True
                ' Clearing _hover makes the next MouseEnter pulse the key again, now with the
                ' newly captured key.
                _hover = False
            End With
        Catch
        End Try
    End Sub

    Private Sub key_Capture_Start(sender As mse_control_keylabel) Handles lbl_loadout_key.Capture_Start
        Try
            With CType(Parent, mse_main_Configure_BF3)
                ' The keyboard is hidden during capture and the old key's pulse is stopped;
                ' Capture_End shows the keyboard again.
                .Mse_control_Keyboard1.Visible = False
                .Mse_control_Keyboard1.unPulseKey(_hk)
            End With
        Catch
        End Try
    End Sub

    Private Sub Key_Changed(_key As Keys) Handles lbl_loadout_key.Key_Changed
        Dim mseclient As MseService.WebServiceSoapClient = Nothing
        Try
            ' The guard stops DisplayLoadout's own key assignment from sending a save. A key the
            ' user picks is saved at once, with the same success and error handling as
            ' SaveLoadout.
            If Not _loading Then
                _loadoutmacro.Loadout_Key = lbl_loadout_key.key
                _loadoutmacro.Loadout_Primary_Color = lbl_loadout_color.numericValue
                _loadoutmacro.Loadout_Primary_Color_ON = lbl_loadout_color._stateON
                mseclient = New MseService.WebServiceSoapClient
                If mseclient.UpdatemseBF3Macro(CType(ParentForm, mse_Main_1024).clientUser, _loadoutmacro) Then
                    button_save.Visible = False
                    button_save.Text = _saveText
                    CType(Parent, mse_main_Configure_BF3).LoadKeyboardControl()
                    CType(Parent, mse_main_Configure_BF3).Mse_control_Keyboard1.PlayAnimationShowKeys()
                Else
                    button_save.Visible = True
                    button_save.Text = "ERROR"
                End If
                mseclient.Close()
            End If
        Catch
            If mseclient IsNot Nothing Then mseclient.Abort()
            button_save.Visible = True
            button_save.Text = "ERROR"
        End Try
    End Sub

    Private Sub mse_control_selectedloadout_BF3_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            ' DoubleBuffered is protected, so reflection is used to switch it on for each direct
            ' child. The inner Try lets one failing child not stop the rest.
            Dim doubleBufferPropertyInfo = GetType(Control).GetProperty("DoubleBuffered", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic)
            For Each c As Control In Me.Controls
                Try
                    doubleBufferPropertyInfo.SetValue(c, True, Nothing)
                Catch ex As Exception

                End Try
            Next
        Catch

        End Try


    End Sub

#End Region

End Class
