Imports System.ComponentModel

Public Class mse_control_selectedclass_CSGO : Inherits UserControl
#Region "Graphics"
    Const CS_DROPSHADOW As Integer = &H20000
    Protected Overrides ReadOnly Property CreateParams() As CreateParams
        Get
            Dim cp As CreateParams = MyBase.CreateParams
            ' Sets an extra extended window style bit on top of whatever the base control
            ' requests; the base value is kept by OR-ing rather than replacing it.
            cp.ExStyle = cp.ExStyle Or &H2000000
            Return cp
        End Get
    End Property
    ''' <summary>
    ''' Class icon in colour and its grayscale copy; OnPaint picks the colour one while the control
    ''' is Enabled and the grayscale one otherwise.
    ''' </summary>
    Dim _mse_class_Image As Image = Nothing
    Dim _mse_class_ImageBW As Image = Nothing
    Dim _mse_class_Image_Shadow As Image = Nothing
    Dim _mse_class_Image_ShadowBW As Image = Nothing
    ''' <summary>
    ''' Top-left position of the class icon; OnPaint adds 2 to Y, so the icon is drawn at (76, 6).
    ''' </summary>
    Private _mse_class_point As New Point(76, 4)
    Dim _mse_control_Background As Image = Nothing
    Dim _mse_control_ShadowBlack As Image = Nothing
    Dim _mse_control_ShadowColor As Image = Nothing
    ''' <summary>
    ''' Chooses which shadow OnPaint draws under the background: the tinted one when True, the black
    ''' one when False.
    ''' </summary>
    Public _mse_lightON As Boolean = False
    ''' <summary>
    ''' Corner images are public and are not loaded in this class, so they must be assigned from
    ''' outside before OnPaint can finish drawing.
    ''' </summary>
    Public _mse_TopRight_Corner As Image = Nothing
    Public _mse_TopLeft_Corner As Image = Nothing
    Public _mse_BottomRight_Corner As Image = Nothing
    Public _mse_BottomLeft_Corner As Image = Nothing
    ''' <summary>
    ''' Corners sit 6 pixels in from the left and top edges and 14 pixels in from the right and
    ''' bottom; e.g. on a 285-wide background a 10-wide top-right corner starts at x = 285 - 10 - 14
    ''' = 261.
    ''' </summary>
    Private _marginCorner_small As Integer = 6
    Private _marginCorner_large As Integer = 14


#End Region
#Region " DECLARATIONS"
    Dim _selectedProfile As MseService.mseCSGOProfileDto
    Dim _selectedclass As MseService.mseCSGOClassDto
    ''' <summary>
    ''' True while LoadClass copies profile values into the child controls, so the change handlers
    ''' can tell programmatic updates from user edits and keep the Save button hidden.
    ''' </summary>
    Dim _loading As Boolean = False
    ''' <summary>
    ''' Keyboard key currently pulsed for this class; set on mouse enter and used later to stop the
    ''' pulse on leave or when key capture starts.
    ''' </summary>
    Private _hk As mseKeyboard_Key = Nothing
    ''' <summary>
    ''' Guards against pulsing the key again while the pointer is still considered inside the
    ''' control.
    ''' </summary>
    Private _hover As Boolean = False
    ''' <summary>
    ''' The Save button's designer text, shown again once a save succeeds after an ERROR.
    ''' </summary>
    Private _saveText As String = Nothing
#End Region
#Region " CONSTRUCTORS"
    Public Sub New()


        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.''
        Me.SetStyle(ControlStyles.DoubleBuffer Or _
                    ControlStyles.UserPaint Or _
                    ControlStyles.AllPaintingInWmPaint, True)
        Me.UpdateStyles()

        ' Runs after InitializeComponent so the designer-created Save button exists before it is
        ' hidden.
        Init_mse_control_classes()
    End Sub
#End Region
#Region " INITIALIZATION"
    Private Sub Init_mse_control_classes()
        ' Initialization
        Try
            Me.BackColor = Color.Transparent
            button_save.Visible = False
            _saveText = button_save.Text
        Catch ex As Exception

        End Try


    End Sub
#End Region
#Region " INITCLIENTVALUES"
    ''' <summary>
    ''' Loads the background and the two shadow images; the tinted shadow uses the skin light colour
    ''' from the first user settings entry of the parent mse_Main_1024 form, so this needs the
    ''' control to already be on that form.
    ''' </summary>
    Private Sub SetSkinImages()
        Try

            Dim _provider As New Mse_LocalDB.mse_SkinProvider
            Dim _fltrop As New Mse_LocalDB.OpacityFilter()
            ' The tinted shadow is faded to 0.2 opacity before it is stored.
            _fltrop.opacityvalue = 0.2

            _mse_control_Background = _provider.GetBackGround(Mse_LocalDB.mse_BackGround.KeyboardControl)
            _mse_control_ShadowBlack = _provider.GetSkinSelectedClassShadowBlack()
            _mse_control_ShadowColor = _fltrop.ExecuteFilter(_provider.GetSkinSelectedClassShadowColor(CType(Me.ParentForm(), mse_Main_1024).clientUser.mseUserSettings(0).Skin_LightColor))
            _fltrop.Dispose()
            _fltrop = Nothing
            _provider.Dispose()
            _provider = Nothing
            Me.Invalidate()
        Catch ex As Exception

        End Try
    End Sub
#End Region
#Region " PAINTING"

    ''' <summary>
    ''' Draws shadow, background, the four corners and then the class icon, all sized from the
    ''' background image; if any image is still Nothing the exception is swallowed and only the base
    ''' painting in Finally runs.
    ''' </summary>
    Protected Overrides Sub OnPaint(e As System.Windows.Forms.PaintEventArgs)
        Try
            Dim _g As Graphics = e.Graphics
            _g.SmoothingMode = Drawing2D.SmoothingMode.HighQuality
            _g.CompositingQuality = Drawing2D.CompositingQuality.HighSpeed
            Dim rctd As New Rectangle(0, 0, _mse_control_Background.Width, _mse_control_Background.Height)
            If _mse_lightON Then
                _g.DrawImage(_mse_control_ShadowColor, rctd)
            Else
                _g.DrawImage(_mse_control_ShadowBlack, rctd)
            End If
            _g.DrawImage(_mse_control_Background, rctd)

            _g.DrawImage(_mse_TopLeft_Corner, rctd.Left + _marginCorner_small, rctd.Top + _marginCorner_small, _mse_TopLeft_Corner.Width, _mse_TopLeft_Corner.Height)
            _g.DrawImage(_mse_TopRight_Corner, rctd.Right - _mse_TopRight_Corner.Width - _marginCorner_large, rctd.Top + _marginCorner_small, _mse_TopRight_Corner.Width, _mse_TopRight_Corner.Height)
            _g.DrawImage(_mse_BottomLeft_Corner, rctd.Left + _marginCorner_small, rctd.Bottom - _mse_BottomLeft_Corner.Height - _marginCorner_large, _mse_BottomLeft_Corner.Width, _mse_BottomLeft_Corner.Height)
            _g.DrawImage(_mse_BottomRight_Corner, rctd.Right - _mse_BottomRight_Corner.Width - _marginCorner_large, rctd.Bottom - _mse_BottomRight_Corner.Height - _marginCorner_large, _mse_BottomRight_Corner.Width, _mse_BottomRight_Corner.Height)

            If _mse_class_Image IsNot Nothing Then
                If Me.Enabled Then
                    _g.DrawImage(_mse_class_Image, _mse_class_point.X, _mse_class_point.Y + 2)
                Else
                    _g.DrawImage(_mse_class_ImageBW, _mse_class_point.X, _mse_class_point.Y + 2)
                End If
            End If

        Catch ex As Exception
        Finally
            MyBase.OnPaint(e)
        End Try

    End Sub
#End Region
#Region " PUBLIC"

    ''' <summary>
    ''' Public entry point for the parent to load skin images once the control sits on its form,
    ''' then repaint.
    ''' </summary>
    Public Sub InitClientValues()
        Try
            SetSkinImages()
            Me.Invalidate()
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Builds the 24x24 class icon and a 30x30 tinted shadow from the selected class's image, plus
    ''' grayscale copies of both; requires selectedclass to be set and the parent form to be
    ''' mse_Main_1024.
    ''' </summary>
    Private Sub SetClassImage()
        Try
            Dim _skin As New Mse_LocalDB.mse_SkinProvider()
            Dim _fltrBW As New Mse_LocalDB.BlackWhiteFilter()

            '--Normal 24x24 Shadow 30x30
            Dim _sizeImage As New Size(24, 24)
            Dim _sizeimageshadow As New Size(30, 30)

            _mse_class_Image = _skin.GetClassImage(_selectedclass.mse_image, _sizeImage)
            _mse_class_ImageBW = _fltrBW.MakeGrayscale(_mse_class_Image)

            _mse_class_Image_Shadow = _skin.GetClassImageShadow(_selectedclass.mse_image, CType(Me.ParentForm(), mse_Main_1024).clientUser.mseUserSettings(0).Skin_LightColor, _sizeimageshadow)
            _mse_class_Image_ShadowBW = _fltrBW.MakeGrayscale(_mse_class_Image_Shadow)
            _fltrBW.Dispose()
            _skin.Dispose()
            _fltrBW = Nothing
            _skin = Nothing
        Catch ex As Exception
        End Try

    End Sub
    ''' <summary>
    ''' Must be assigned before the control's Load event, because LoadClass reads it then.
    ''' </summary>
    Property selectedProfile As MseService.mseCSGOProfileDto
        Get
            Return _selectedProfile
        End Get
        Set(value As MseService.mseCSGOProfileDto)
            _selectedProfile = value
        End Set
    End Property
    Property selectedclass As MseService.mseCSGOClassDto
        Get
            Return _selectedclass
        End Get
        Set(value As MseService.mseCSGOClassDto)
            _selectedclass = value
        End Set
    End Property

#End Region

#Region " SELECTED WEAPON "

    ''' <summary>
    ''' DoubleBuffered is a protected property, so reflection is used to switch it on for each child
    ''' control; a child that rejects it is skipped without stopping the loop.
    ''' </summary>
    Private Sub mse_control_classes_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        Try
            Dim _oInvokeProperty = GetType(Control).GetProperty("DoubleBuffered", _
                            Reflection.BindingFlags.NonPublic Or _
                            Reflection.BindingFlags.Instance)
            For Each _oControl As Control In Controls
                Try
                    _oInvokeProperty.SetValue(_oControl, True, Nothing)
                Catch ex As Exception
                End Try
            Next


            LoadClass()
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Fills the child controls from selectedclass and selectedProfile, and can be called again to
    ''' refresh them.
    ''' </summary>
    Sub LoadClass()
        Try
            ' Set before any control value changes so the TextChanged and Value_Changed handlers
            ' fired by the assignments below leave the Save button hidden.
            _loading = True
            SetClassImage()

            lbl_class_name.Text = _selectedclass.Class_Name

            lbl_class_key.key = CType(_selectedProfile.Class_Key, Windows.Forms.Keys)
            lbl_class_color.numericValue = _selectedProfile.Class_Color
            lbl_class_color._stateON = _selectedProfile.Class_Color_ON
            ' Called after _stateON is assigned so the colour picker reflects the loaded on/off
            ' state.
            lbl_class_color.CheckStateON()

            ' The option labels hold "True" or "False" text; assigning them also triggers
            ' Boolean_Value_TextChanged, which sets their glow colour.
            lbl_class_ski.Text = _selectedProfile.Class_SKI.ToString()
            lbl_class_smwi.Text = _selectedProfile.Class_SMWI.ToString()
            Me.Invalidate()
            _loading = False

        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Only user changes to the colour show the Save button; changes made during LoadClass are
    ''' ignored.
    ''' </summary>
    Private Sub lbl_class_color_Value_Changed() Handles lbl_class_color.Value_Changed
        Try
            If _loading = False Then

                button_save.Visible = True
            End If
        Catch ex As Exception

        End Try
    End Sub
    Private Sub button_save_Click(sender As System.Object, e As System.EventArgs) Handles button_save.Click
        Try
            SaveClass()

        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Copies every edited value back into the selected profile, sends it to the web service, and
    ''' on success hides Save and asks the parent to reload profiles and redraw the keyboard; a
    ''' False reply leaves Save visible with the text "ERROR".
    ''' </summary>
    Private Sub SaveClass()
        Dim Service As MseService.WebServiceSoapClient = Nothing
        Try
            _selectedProfile.Class_Color = lbl_class_color.numericValue
            _selectedProfile.Class_Key = lbl_class_key.key
            _selectedProfile.Class_SKI = lbl_class_ski.Text
            _selectedProfile.Class_SMWI = lbl_class_smwi.Text
            _selectedProfile.Class_Color_ON = lbl_class_color._stateON

            Service = New MseService.WebServiceSoapClient
            If Service.UpdatemseCSGOProfile(CType(Me.ParentForm(), mse_Main_1024).clientUser, _selectedProfile) Then
                button_save.Visible = False
                button_save.Text = _saveText
                CType(Me.Parent, mse_main_Configure_CSGO).LoadProfiles()
                CType(Me.Parent, mse_main_Configure_CSGO).LoadKeyboardControl()
                CType(Me.Parent, mse_main_Configure_CSGO).Mse_control_Keyboard1.PlayAnimationShowKeys()
            Else
                button_save.Visible = True
                button_save.Text = "ERROR"
            End If
            Service.Close()

        Catch ex As Exception
            If Service IsNot Nothing Then Service.Abort()
            button_save.Visible = True
            button_save.Text = "ERROR"
        End Try

    End Sub

    ''' <summary>
    ''' Finds the on-screen keyboard key whose code equals this class's key and pulses it;
    ''' FirstOrDefault gives Nothing when no highlighted key matches.
    ''' </summary>
    Private Sub mse_control_selectedclass_MouseEnter(sender As Object, e As EventArgs) Handles Me.MouseEnter
        Try
            If Not _hover Then
                _hover = True
                With CType(Me.Parent, mse_main_Configure_CSGO).Mse_control_Keyboard1
                    _hk = (From k As mseKeyboard_Key In .HighLightedKey Where k.msekeyCode = _selectedProfile.Class_Key).FirstOrDefault
                    .PulseKey(_hk)
                    If CType(Me.ParentForm(), mse_Main_1024).clientUser.mseUserSettings(0).Sound_Interface Then Mse_LocalDB.AudioProvider.Sound.PlayResource("hover", False)
                End With

            End If
        Catch ex As Exception

        End Try
    End Sub

    Private Sub mse_control_selectedclass_MouseLeave(sender As Object, e As EventArgs) Handles Me.MouseLeave
        Try
            ' Moving onto a child label raises MouseLeave on this control, so the leave is ignored
            ' while the cursor is still within the control's area.
            If Me.DisplayRectangle.Contains(Me.PointToClient(Windows.Forms.Cursor.Position)) Then Exit Sub
            _hover = False
            If _hk IsNot Nothing Then
                With CType(Me.Parent, mse_main_Configure_CSGO).Mse_control_Keyboard1
                    .unPulseKey(_hk)
                End With
            End If
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Plays the hover sound for the Save button and the two option labels when interface sounds
    ''' are enabled in the user settings.
    ''' </summary>
    Private Sub lbl_class_key_MouseEnter(sender As Object, e As EventArgs) Handles button_save.MouseEnter, lbl_class_smwi.MouseEnter, lbl_class_ski.MouseEnter
        Try
            If CType(Me.ParentForm(), mse_Main_1024).clientUser.mseUserSettings(0).Sound_Interface Then Mse_LocalDB.AudioProvider.Sound.PlayResource("hover", False)
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Toggles an option label: the result is True only when the current text is "false", ignoring
    ''' case; e.g. "True" becomes "False" and "False" becomes "True".
    ''' </summary>
    Private Sub Push_value_Click(sender As Object, e As EventArgs) Handles lbl_class_ski.Click, lbl_class_smwi.Click
        Try
            If CType(Me.ParentForm(), mse_Main_1024).clientUser.mseUserSettings(0).Sound_Interface Then Mse_LocalDB.AudioProvider.Sound.PlayResource("click", False)

            Dim l As mseLabel = CType(sender, mseLabel)
            Dim _value = l.Text.ToLower
            Dim _bo As Boolean = False
            _bo = _value = _bo.ToString.ToLower
            ' Setting Text raises Boolean_Value_TextChanged, which recolours the label.
            l.Text = _bo.ToString
            button_save.Visible = True
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Text "true" in any case glows green and anything else glows red, so the colour always
    ''' follows the label text.
    ''' </summary>
    Private Sub Boolean_Value_TextChanged(sender As Object, e As EventArgs) Handles lbl_class_ski.TextChanged, lbl_class_smwi.TextChanged
        Try
            Dim l As mseLabel = CType(sender, mseLabel)
            If l.Text.ToLower = "true" Then
                l.GlowColor = Color.DarkGreen
            Else
                l.GlowColor = Color.DarkRed
            End If
            If Not _loading Then button_save.Visible = True
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Hides the on-screen keyboard and stops the class key pulse while a new key is being
    ''' captured.
    ''' </summary>
    Private Sub key_Capture_Start(sender As mse_control_keylabel) Handles lbl_class_key.Capture_Start
        Try
            With CType(Me.Parent, mse_main_Configure_CSGO)
                .Mse_control_Keyboard1.Visible = False
                .Mse_control_Keyboard1.unPulseKey(_hk)
            End With
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Shows the keyboard again and clears _hover so the next mouse enter pulses the newly assigned
    ''' key.
    ''' </summary>
    Private Sub key_Capture_End(sender As mse_control_keylabel) Handles lbl_class_key.Capture_End
        Try
            With CType(Me.Parent, mse_main_Configure_CSGO)
                .Mse_control_Keyboard1.Visible = True
                _hover = False
            End With

        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Saves at once when the key changes, without waiting for the Save button; unlike SaveClass it
    ''' does not reload the parent's profiles, only the keyboard display.
    ''' </summary>
    Private Sub Key_Changed(_key As Keys) Handles lbl_class_key.Key_Changed
        Dim Service As MseService.WebServiceSoapClient = Nothing
        Try
            If _loading = False Then
                _selectedProfile.Class_Color = lbl_class_color.numericValue
                _selectedProfile.Class_Key = lbl_class_key.key
                _selectedProfile.Class_SKI = lbl_class_ski.Text
                _selectedProfile.Class_SMWI = lbl_class_smwi.Text
                _selectedProfile.Class_Color_ON = lbl_class_color._stateON
                Service = New MseService.WebServiceSoapClient
                If Service.UpdatemseCSGOProfile(CType(Me.ParentForm(), mse_Main_1024).clientUser, _selectedProfile) Then
                    button_save.Visible = False
                    button_save.Text = _saveText
                    CType(Me.Parent, mse_main_Configure_CSGO).LoadKeyboardControl()
                    CType(Me.Parent, mse_main_Configure_CSGO).Mse_control_Keyboard1.PlayAnimationShowKeys()
                Else
                    button_save.Visible = True
                    button_save.Text = "ERROR"
                End If
                Service.Close()
            End If
        Catch ex As Exception
            If Service IsNot Nothing Then Service.Abort()
            button_save.Visible = True
            button_save.Text = "ERROR"
        End Try
    End Sub
#End Region

    Private Sub lbl_class_color_Value_Changed(sender As mse_small_colorpicker) Handles lbl_class_color.Value_Changed

    End Sub
End Class
