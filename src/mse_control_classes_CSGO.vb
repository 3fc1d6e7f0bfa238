Imports Mse_LocalDB
Imports System.Drawing
Imports System.Reflection
Imports DORMELIO.MseService

Public Class mse_control_classes_CSGO
    Sub New()
        ' Dieser Aufruf ist für den Designer erforderlich.
        InitializeComponent()

        ' Fügen Sie Initialisierungen nach dem InitializeComponent()-Aufruf hinzu.
        Me.SetStyle(ControlStyles.DoubleBuffer Or ControlStyles.AllPaintingInWmPaint Or ControlStyles.UserPaint, True)
        Me.UpdateStyles()

        Init_mse_control_classes()
    End Sub

#Region "Init"
    ''' <summary>
    ''' Puts the panel into its default state with the first role row selected, matching the
    ''' designer, which gives lblAssault the DarkRed glow and 12-point font that mark a selection.
    ''' Any exception is swallowed here, as it is in every method of this class.
    ''' </summary>
    Private Sub Init_mse_control_classes()
        Try
            Me.BackColor = Color.Transparent
            SelectedClass = lblAssault

        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Loads the dark-blue background that OnPaint draws first and whose size sets the frame for
    ''' the corner images. It is reached only through InitClientValues.
    ''' </summary>
    Private Sub SetSkinImages()
        Try
            Dim SkinProvider As New Mse_LocalDB.mse_SkinProvider
            _mse_control_Background = SkinProvider.GetBackGround(mse_BackGround.e_background_darkblue)

            SkinProvider.Dispose()
            SkinProvider = Nothing
            Me.Invalidate()

        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Builds three images per role from the six DTOs in mse_classes, so that property must be
    ''' filled first. The host must be an mse_Main_1024 form, whose first user setting supplies the
    ''' light skin colour.
    ''' </summary>
    Public Sub SetClassImages()
        Try
            Dim SkinProvider As New Mse_LocalDB.mse_SkinProvider
            ' Fixed value passed instead of the skin colour, so the selected highlight is built
            ' differently from the hover highlight.
            Dim lighten_color As Integer = 180
            Dim main_color = CType(Me.ParentForm, mse_Main_1024).clientUser.mseUserSettings.Item(0).Skin_LightColor
            ' The shadow and highlight images are 4 pixels larger than the icon, so drawing them 2
            ' pixels up and left in OnPaint frames the 28x28 icon with an even 2-pixel border.
            Dim classSize As New Size(28, 28)
            Dim shadow_size As New Size(32, 32)

            ' Items 0 to 5 are read without further checks. With one to five entries, the indexing
            ' throws, the catch swallows it, and the later images and the default selected
            ' highlight stay as they were.
            If _mse_classes.Count > 0 Then
                _mse_control_ImageAssault = SkinProvider.GetClassImage(_mse_classes.Item(0).mse_image, classSize)
                _mse_control_ImageAssault_Shadow = SkinProvider.GetClassImageShadow(_mse_classes.Item(0).mse_image, main_color, shadow_size)

                _mse_control_ImageMedic = SkinProvider.GetClassImage(_mse_classes.Item(1).mse_image, classSize)
                _mse_control_ImageMedic_Shadow = SkinProvider.GetClassImageShadow(_mse_classes.Item(1).mse_image, main_color, shadow_size)

                _mse_control_ImageSupport = SkinProvider.GetClassImage(_mse_classes.Item(2).mse_image, classSize)
                _mse_control_ImageSupport_Shadow = SkinProvider.GetClassImageShadow(_mse_classes.Item(2).mse_image, main_color, shadow_size)

                _mse_control_ImageSniper = SkinProvider.GetClassImage(_mse_classes.Item(3).mse_image, classSize)
                _mse_control_ImageSniper_Shadow = SkinProvider.GetClassImageShadow(_mse_classes.Item(3).mse_image, main_color, shadow_size)

                _mse_control_ImageTankerPilot = SkinProvider.GetClassImage(_mse_classes.Item(4).mse_image, classSize)
                _mse_control_ImageTankerPilot_Shadow = SkinProvider.GetClassImageShadow(_mse_classes.Item(4).mse_image, main_color, shadow_size)

                _mse_control_ImageElite = SkinProvider.GetClassImage(_mse_classes.Item(5).mse_image, classSize)
                _mse_control_ImageElite_Shadow = SkinProvider.GetClassImageShadow(_mse_classes.Item(5).mse_image, main_color, shadow_size)

                ' Selected variants reuse GetClassImageShadow with lighten_color instead of the
                ' user colour, giving the click highlight a look different from the hover
                ' highlight.
                _mse_control_ImageAssault_Selected = SkinProvider.GetClassImageShadow(_mse_classes.Item(0).mse_image, lighten_color, shadow_size)
                _mse_control_ImageMedic_Selected = SkinProvider.GetClassImageShadow(_mse_classes.Item(1).mse_image, lighten_color, shadow_size)
                _mse_control_ImageSupport_Selected = SkinProvider.GetClassImageShadow(_mse_classes.Item(2).mse_image, lighten_color, shadow_size)
                _mse_control_ImageSniper_Selected = SkinProvider.GetClassImageShadow(_mse_classes.Item(3).mse_image, lighten_color, shadow_size)
                _mse_control_ImageTankerPilot_Selected = SkinProvider.GetClassImageShadow(_mse_classes.Item(4).mse_image, lighten_color, shadow_size)
                _mse_control_ImageElite_Selected = SkinProvider.GetClassImageShadow(_mse_classes.Item(5).mse_image, lighten_color, shadow_size)
            End If

            ' The selected highlight follows the selected label, whose row _selectedPointClass_y
            ' already holds.
            _selectedImageClass = SelectedImage(SelectedClass)
            SkinProvider.Dispose()
            SkinProvider = Nothing
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>The selected glow of a class label.</summary>
    Private Function SelectedImage(_label As Object) As Image
        Select Case _label.Name
            Case lblAssault.Name
                Return _mse_control_ImageAssault_Selected
            Case lblMedic.Name
                Return _mse_control_ImageMedic_Selected
            Case lblSupport.Name
                Return _mse_control_ImageSupport_Selected
            Case lblSniper.Name
                Return _mse_control_ImageSniper_Selected
            Case lblTankerPilot.Name
                Return _mse_control_ImageTankerPilot_Selected
            Case lblEliteCavalry.Name
                Return _mse_control_ImageElite_Selected
        End Select
        Return Nothing
    End Function

#End Region

#Region "Events"
    Private Const CS_DROPSHADOW = &H20000
    ''' <summary>
    ''' Adds the extended window style &amp;H2000000 (WS_EX_COMPOSITED), so Windows paints this
    ''' control and its child labels together from bottom to top with double buffering. This reduces
    ''' flicker from the glowing labels over the drawn images.
    ''' </summary>
    Protected Overrides ReadOnly Property CreateParams() As CreateParams
        Get
            Dim ret_params As CreateParams = MyBase.CreateParams
            ret_params.ExStyle = ret_params.ExStyle Or &H2000000
            Return ret_params
        End Get
    End Property

#End Region

#Region "Attributes"

#Region "Common"
    'Standart:
    Private _mse_control_Background As Image = Nothing
    ''' <summary>
    ''' The paint code never reads these two shadow fields.
    ''' </summary>
    Private _mse_control_ShadowBlack As Image = Nothing
    Private _mse_control_ShadowColor As Image = Nothing

    ''' <summary>
    ''' The four corner images are public and are drawn in every paint pass. They must be assigned
    ''' from outside before painting, or the draw call throws and the rest of that pass is skipped.
    ''' </summary>
    Public _mse_TopRight_Corner As Image = Nothing
    Public _mse_TopLeft_Corner As Image = Nothing
    Public _mse_BottomRight_Corner As Image = Nothing
    Public _mse_BottomLeft_Corner As Image = Nothing

    ''' <summary>
    ''' Corners are inset 6 pixels from the left and top edges and 14 pixels from the right and
    ''' bottom. For example, a 185-pixel-wide background with a 20-pixel corner puts the top-right
    ''' corner at x = 185 - 20 - 14 = 151.
    ''' </summary>
    Private _marginCorner_small As Integer = 6
    Private _marginCorner_large As Integer = 14
#End Region

#Region "Class"
    ''' <summary>
    ''' Highlights drawn behind the icons. The selected one stays until another row is clicked; the
    ''' hover one is cleared on mouse leave or on click.
    ''' </summary>
    Private _selectedImageClass As Image = Nothing
    Private _hoverImageClass As Image = Nothing
    Private _selectedPointClass_y As Integer = 10
    Private _hoverPointClass_y As Integer = 10
    ''' <summary>
    ''' SelectedClass must never be Nothing, because the click handler restyles it without a check.
    ''' Init_mse_control_classes sets it before any event can fire.
    ''' </summary>
    Private SelectedClass As mseLabel
    Private HoverClass As mseLabel

    Private _mse_control_ImageAssault As Image = Nothing
    Private _mse_control_ImageAssault_Shadow As Image = Nothing
    Private _mse_control_ImageMedic As Image = Nothing
    Private _mse_control_ImageMedic_Shadow As Image = Nothing
    Private _mse_control_ImageSupport As Image = Nothing
    Private _mse_control_ImageSupport_Shadow As Image = Nothing
    Private _mse_control_ImageSniper As Image = Nothing
    Private _mse_control_ImageSniper_Shadow As Image = Nothing
    Private _mse_control_ImageTankerPilot As Image = Nothing
    Private _mse_control_ImageTankerPilot_Shadow As Image = Nothing
    Private _mse_control_ImageElite As Image = Nothing
    Private _mse_control_ImageElite_Shadow As Image = Nothing

    Private _mse_control_ImageAssault_Selected As Image = Nothing
    Private _mse_control_ImageMedic_Selected As Image = Nothing
    Private _mse_control_ImageSupport_Selected As Image = Nothing
    Private _mse_control_ImageSniper_Selected As Image = Nothing
    Private _mse_control_ImageTankerPilot_Selected As Image = Nothing
    Private _mse_control_ImageElite_Selected As Image = Nothing

    ''' <summary>
    ''' Icons sit in a column at x = 36, just left of the labels at x = 67.
    ''' </summary>
    Private _imagesclasses_x As Integer = 36

    ''' <summary>
    ''' These row positions repeat the designer's label Y locations (10, 45, ... 185), spaced 35
    ''' pixels apart. If a label is moved in the designer, its matching value here must change too.
    ''' </summary>
    Private _imagesclasses_y_assult As Integer = 10
    Private _imagesclasses_y_medic As Integer = 45
    Private _imagesclasses_y_support As Integer = 80
    Private _imagesclasses_y_sniper As Integer = 115
    Private _imagesclasses_y_tankerpilot As Integer = 150
    Private _imagesclasses_y_elite As Integer = 185
#End Region

#End Region

#Region "Paint"
    ''' <summary>
    ''' Draws in layers: background, corners, selected highlight, hover highlight, then the six
    ''' icons. Later layers paint over earlier ones, so both highlights sit behind the icons.
    ''' </summary>
    Protected Overrides Sub OnPaint(ByVal e As PaintEventArgs)
        Try

            With e.Graphics

                .SmoothingMode = Drawing2D.SmoothingMode.HighQuality
                .CompositingQuality = Drawing2D.CompositingQuality.HighSpeed
                'Background
                Dim rect As New Rectangle(0, 0, _mse_control_Background.Width, _mse_control_Background.Height)
                ' The background is drawn at its own size, not the control's size, and the corner
                ' positions below are measured from this rectangle.
                .DrawImage(_mse_control_Background, rect)

                'Corners
                .DrawImage(_mse_TopLeft_Corner, rect.Left + _marginCorner_small, rect.Top + _marginCorner_small, _mse_TopLeft_Corner.Width, _mse_TopLeft_Corner.Height)
                .DrawImage(_mse_TopRight_Corner, rect.Right - _mse_TopRight_Corner.Width - _marginCorner_large, rect.Top + _marginCorner_small, _mse_TopRight_Corner.Width, _mse_TopRight_Corner.Height)
                .DrawImage(_mse_BottomLeft_Corner, rect.Left + _marginCorner_small, rect.Bottom - _mse_BottomLeft_Corner.Height - _marginCorner_large, _mse_BottomLeft_Corner.Width, _mse_BottomLeft_Corner.Height)
                .DrawImage(_mse_BottomRight_Corner, rect.Right - _mse_BottomRight_Corner.Width - _marginCorner_large, rect.Bottom - _mse_BottomRight_Corner.Height - _marginCorner_large, _mse_BottomRight_Corner.Width, _mse_BottomRight_Corner.Height)

                If Not _selectedImageClass Is Nothing Then
                    ' With the first row selected, the highlight is drawn at (34, 8) and covers up
                    ' to (66, 40), framing the icon drawn at (36, 10) to (64, 38).
                    .DrawImage(_selectedImageClass, _imagesclasses_x - 2, _selectedPointClass_y - 2)
                End If

                If Not _hoverImageClass Is Nothing Then
                    .DrawImage(_hoverImageClass, _imagesclasses_x - 2, _hoverPointClass_y - 2)
                End If

                ' The icons have no null check. If an image is missing, the draw throws and the
                ' catch skips every layer after it, but the base paint in Finally still runs.
                .DrawImage(_mse_control_ImageAssault, _imagesclasses_x, _imagesclasses_y_assult)
                .DrawImage(_mse_control_ImageMedic, _imagesclasses_x, _imagesclasses_y_medic)
                .DrawImage(_mse_control_ImageSupport, _imagesclasses_x, _imagesclasses_y_support)
                .DrawImage(_mse_control_ImageSniper, _imagesclasses_x, _imagesclasses_y_sniper)
                .DrawImage(_mse_control_ImageTankerPilot, _imagesclasses_x, _imagesclasses_y_tankerpilot)
                .DrawImage(_mse_control_ImageElite, _imagesclasses_x, _imagesclasses_y_elite)


            End With

        Catch ex As Exception

        Finally
            MyBase.OnPaint(e)
        End Try
    End Sub

#End Region

#Region "Public Functions"
    ''' <summary>
    ''' Called by the host once the client data is available. It loads the background and repaints;
    ''' the role images come separately from SetClassImages.
    ''' </summary>
    Public Sub InitClientValues()
        Try
            SetSkinImages()
            Me.Invalidate()

        Catch ex As Exception

        End Try
    End Sub
#End Region

#Region "Properties"

    Private _mse_classes As ArrayOfMseCSGOClassDto
    ''' <summary>
    ''' A plain store with no repaint. Readers index it by position 0 to 5, and each position must
    ''' match the label order from top to bottom.
    ''' </summary>
    Public Property mse_classes As ArrayOfMseCSGOClassDto
        Get
            Return _mse_classes
        End Get
        Set(ByVal value As ArrayOfMseCSGOClassDto)
            _mse_classes = value
        End Set
    End Property

#End Region

#Region "Navigation Mouse"
    ''' <summary>
    ''' Handles hover for all six labels. It picks the role by the sender's Name, sets up the hover
    ''' highlight, and asks the parent's keyboard control to pulse the key bound to that role. The
    ''' host must be an mse_main_Configure_CSGO.
    ''' </summary>
    Private Sub lblAssault_MouseEnter(sender As Object, e As EventArgs) Handles lblEliteCavalry.MouseEnter, lblTankerPilot.MouseEnter, lblSniper.MouseEnter, lblSupport.MouseEnter, lblMedic.MouseEnter, lblAssault.MouseEnter
        Try
            Dim _classtype_temp As mseCSGOClassDto = Nothing
            'Set Class Image
            Select Case sender.name
                Case lblAssault.Name
                    _hoverImageClass = _mse_control_ImageAssault_Shadow
                    _hoverPointClass_y = _imagesclasses_y_assult
                    _classtype_temp = Me.mse_classes(0)
                Case lblMedic.Name
                    _hoverImageClass = _mse_control_ImageMedic_Shadow
                    _hoverPointClass_y = _imagesclasses_y_medic
                    _classtype_temp = Me.mse_classes(1)
                Case lblSupport.Name
                    _hoverImageClass = _mse_control_ImageSupport_Shadow
                    _hoverPointClass_y = _imagesclasses_y_support
                    _classtype_temp = Me.mse_classes(2)
                Case lblSniper.Name
                    _hoverImageClass = _mse_control_ImageSniper_Shadow
                    _hoverPointClass_y = _imagesclasses_y_sniper
                    _classtype_temp = Me.mse_classes(3)
                Case lblTankerPilot.Name
                    _hoverImageClass = _mse_control_ImageTankerPilot_Shadow
                    _hoverPointClass_y = _imagesclasses_y_tankerpilot
                    _classtype_temp = Me.mse_classes(4)
                Case lblEliteCavalry.Name
                    _hoverImageClass = _mse_control_ImageElite_Shadow
                    _hoverPointClass_y = _imagesclasses_y_elite
                    _classtype_temp = Me.mse_classes(5)
            End Select

            If Not _classtype_temp Is Nothing Then
                With CType(Me.Parent, mse_main_Configure_CSGO).Mse_control_Keyboard1
                    ' Finds the parent's profile entry for this role's Id. If no entry matches,
                    ' reading Class_Key on the next line throws, and the catch then also skips the
                    ' glow and sound below.
                    Dim _class_temp = CType(Me.Parent, mse_main_Configure_CSGO)._mseCSGOProfiles.Where(Function(x) x.Class_Id = _classtype_temp.Id).Select(Function(q) q).FirstOrDefault
                    ' The matched key is kept in _hk so that MouseLeave can stop pulsing the same
                    ' key.
                    _hk = .HighLightedKey.Where(Function(c) CInt(c.msekeyCode) = _class_temp.Class_Key).FirstOrDefault
                    .PulseKey(_hk)
                End With
            End If

            ' Hovering the selected row still pulses its key, but it keeps its DarkRed glow and
            ' plays no sound.
            If Not sender Is SelectedClass Then
                CType(sender, mseLabel).GlowColor = Color.RoyalBlue
                HoverClass = CType(sender, mseLabel)

                Me.Invalidate()

                ' The sound plays only when the first user setting has interface sounds switched
                ' on.
                If CType(Me.ParentForm, mse_Main_1024).clientUser.mseUserSettings(0).Sound_Interface = True Then
                    AudioProvider.Sound.PlayResource("hover", False)
                End If
            Else
                _hoverImageClass = Nothing
            End If

        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Undoes the hover effect. The glow and highlight reset only for rows that are not selected.
    ''' The key pulse is stopped whenever a key was stored.
    ''' </summary>
    Private Sub lblAssault_MouseLeave(sender As Object, e As EventArgs) Handles lblEliteCavalry.MouseLeave, lblTankerPilot.MouseLeave, lblSniper.MouseLeave, lblSupport.MouseLeave, lblMedic.MouseLeave, lblAssault.MouseLeave
        Try
            If Not sender Is SelectedClass Then
                CType(sender, mseLabel).GlowColor = Color.LightSteelBlue
                _hoverImageClass = Nothing
                HoverClass = Nothing
                Me.Invalidate()
            End If

            If Not _hk Is Nothing Then
                With CType(Me.Parent, mse_main_Configure_CSGO).Mse_control_Keyboard1
                    .unPulseKey(_hk)
                End With
            End If

        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Holds the keyboard key between a hover start and its end. It is set in MouseEnter and is
    ''' never cleared here.
    ''' </summary>
    Private _hk As mseKeyboard_Key = Nothing

#End Region

#Region "Navigation Click"

    ''' <summary>
    ''' Turns on the protected DoubleBuffered property of every child label through reflection. Each
    ''' label has its own try block, so one failure does not stop the rest.
    ''' </summary>
    Private Sub mse_control_classes_Load(sender As Object, e As EventArgs) Handles Me.Load
        Try
            Dim pi As PropertyInfo = GetType(Control).GetProperty("DoubleBuffered", BindingFlags.Instance Or BindingFlags.NonPublic)
            For Each ctrl As Control In Me.Controls
                Try
                    pi.SetValue(ctrl, True, Nothing)
                Catch ex As Exception

                End Try
            Next
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Handles clicks on all six labels. It moves the selection styling, the highlight and its
    ''' position, then raises Class_Click with the chosen role's DTO.
    ''' </summary>
    Private Sub lblAssault_Click(sender As Object, e As EventArgs) Handles lblEliteCavalry.Click, lblTankerPilot.Click, lblSniper.Click, lblSupport.Click, lblMedic.Click, lblAssault.Click
        Try
            ' Clicks are ignored until the parent reports that its loadout animation has ended.
            If Not CType(Me.Parent, mse_main_Configure_CSGO).endAnimationShow_loadout = True Then
                Exit Sub
            End If

            ' Clicking the row that is already selected does nothing: no sound and no event.
            If Not sender Is SelectedClass Then
                'Reset old selected class
                SelectedClass.GlowColor = Color.LightSteelBlue
                SelectedClass.Font = New Font(SelectedClass.Font.Name, 10)

                'Set new selected class
                CType(sender, mseLabel).GlowColor = Color.DarkRed
                ' SelectedClass still points to the old label at this point, so the new font takes
                ' the old label's font family at 12 points. Reassigning SelectedClass first would
                ' change nothing here only because all labels share one family.
                CType(sender, mseLabel).Font = New Font(SelectedClass.Font.Name, 12)

                SelectedClass = CType(sender, mseLabel)

                Dim _class_temp = Nothing

                'Set Class Image
                Select Case sender.name
                    Case lblAssault.Name
                        _selectedPointClass_y = _imagesclasses_y_assult
                        _class_temp = Me.mse_classes(0)
                    Case lblMedic.Name
                        _selectedPointClass_y = _imagesclasses_y_medic
                        _class_temp = Me.mse_classes(1)
                    Case lblSupport.Name
                        _selectedPointClass_y = _imagesclasses_y_support
                        _class_temp = Me.mse_classes(2)
                    Case lblSniper.Name
                        _selectedPointClass_y = _imagesclasses_y_sniper
                        _class_temp = Me.mse_classes(3)
                    Case lblTankerPilot.Name
                        _selectedPointClass_y = _imagesclasses_y_tankerpilot
                        _class_temp = Me.mse_classes(4)
                    Case lblEliteCavalry.Name
                        _selectedPointClass_y = _imagesclasses_y_elite
                        _class_temp = Me.mse_classes(5)
                End Select
                _selectedImageClass = SelectedImage(sender)

                ' The hover highlight is dropped because the selected highlight now marks this
                ' row, and without this both would be drawn over each other.
                _hoverImageClass = Nothing
                HoverClass = Nothing
                Me.Invalidate()
                If CType(Me.ParentForm, mse_Main_1024).clientUser.mseUserSettings(0).Sound_Interface = True Then
                    AudioProvider.Sound.PlayResource("click", False)
                End If


                'Raise Events
                RaiseEvent Class_Click(_class_temp)

            End If
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Carries the selected role's DTO, taken from mse_classes at the clicked row's index, to the
    ''' parent screen.
    ''' </summary>
    Public Event Class_Click(_class As mseCSGOClassDto)

#End Region

End Class
