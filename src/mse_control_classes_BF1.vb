Imports System.Drawing.Drawing2D
Imports System.ComponentModel
Imports DORMELIO.MseService
Imports System.Reflection

''' <summary>
''' A vertical picker of six soldier classes that draws its own background, corner art, class icons
''' and hover and selection overlays behind transparent labels. Clicking a label raises Class_Click
''' with the matching class data. Before it can paint, the host has to set mse_classes, call
''' SetClassImages and call InitClientValues.
''' </summary>
Public Class mse_control_classes_BF1
    '/////////////////////////////////////////////////////////////
    'DEPENDENCIES
    '-
    'PaintEventArgs
    'AudioProvider
    'SkinProvider
    '/////////////////////////////////////////////////////////////

    '/////////////////////////////////////////////////////////////
    'Local Variables
    '-
    'Graphics Objects
    Private _mse_control_Background As Image = Nothing
    ''' <summary>
    ''' The two shadow fields are not read anywhere in this class.
    ''' </summary>
    Private _mse_control_ShadowBlack As Image = Nothing
    Private _mse_control_ShadowColor As Image = Nothing
    ''' <summary>
    ''' The four corner images are drawn in OnPaint, but nothing in this class assigns them, so they
    ''' have to be set from outside before the control is shown.
    ''' </summary>
    Public _mse_TopRight_Corner As Image = Nothing
    Public _mse_TopLeft_Corner As Image = Nothing
    Public _mse_BottomRight_Corner As Image = Nothing
    Public _mse_BottomLeft_Corner As Image = Nothing
    ''' <summary>
    ''' Corners are inset 6 pixels from the left and top edges, and 14 pixels plus their own size
    ''' from the right and bottom edges.
    ''' </summary>
    Private _marginCorner_small As Integer = 6
    Private _marginCorner_large As Integer = 14
    'Control Objets
    Private _selectedImageClass As Image = Nothing
    ''' <summary>
    ''' The hover overlay and the selection overlay are drawn at the same x as the icons, at the y
    ''' of their row.
    ''' </summary>
    Private _hoverImageClass As Image = Nothing
    ''' <summary>
    ''' Both start at 21, the Assault row, which matches Assault being selected at startup.
    ''' </summary>
    Private _selectedPointClass_y As Integer = 21
    Private _hoverPointClass_y As Integer = 21
    ''' <summary>
    ''' SelectedClass is never Nothing after construction, and the click handler depends on that
    ''' when it deselects the previous label.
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
    ''' The icons are 24 pixels wide and start at x 34, so they end at 58, clear of the labels that
    ''' start at 67.
    ''' </summary>
    Private _imagesclasses_x As Integer = 34
    ''' <summary>
    ''' Each row's y matches the top of its label from the designer (Assault's label is at 20), so
    ''' every icon lines up with its text.
    ''' </summary>
    Private _imagesclasses_y_assult As Integer = 21
    Private _imagesclasses_y_medic As Integer = 48
    Private _imagesclasses_y_support As Integer = 76
    Private _imagesclasses_y_sniper As Integer = 104
    Private _imagesclasses_y_tankerpilot As Integer = 132
    Private _imagesclasses_y_elite As Integer = 170
    '-
    'Events
    Public Event Class_Click(_class As mseBF1ClassDto)
    '/////////////////////////////////////////////////////////////

    '/////////////////////////////////////////////////////////////
    'Overriden Properties and Methods
    '-
    'Control Properties
    Private Const CS_DROPSHADOW As Integer = &H20000
    ''' <summary>
    ''' Takes the window parameters the base control would use and ORs one extra extended-style bit
    ''' into them. Because they are read when the window handle is created, the bit applies from the
    ''' first paint.
    ''' </summary>
    Protected Overrides ReadOnly Property CreateParams() As CreateParams
        Get
            Dim cp As CreateParams = MyBase.CreateParams
            cp.ExStyle = cp.ExStyle Or &H2000000
            Return cp
        End Get
    End Property
    '-
    'Constructor
    Sub New()

        ' As this call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        Me.SetStyle(CType(0, ControlStyles), True)
        Me.UpdateStyles()

        ' This has to run after InitializeComponent, because it refers to labels that are created
        ' there.
        Init_mse_control_classes() 'Inits

    End Sub
    '-
    'Initial settings for the control
    Private Sub Init_mse_control_classes()
        Try

            ' Replaces the designer's dark back colour so that only the painted background shows.
            Me.BackColor = Color.Transparent

            ' Matches the designer, which gives lblAssault the selected look (DarkRed glow, 12pt
            ' font).
            SelectedClass = lblAssault

        Catch ex As Exception

        End Try
    End Sub
    '-
    'Set background images according to skin
    Private Sub SetSkinImages()
        Try
            ' A skin provider is created and disposed on every call rather than kept for the life
            ' of the control.
            Dim _sp As New mse_LocalDB.mse_SkinProvider

            ' The background is drawn at its own size. It is not stretched to fit the control.
            _mse_control_Background = _sp.GetBackGround(mse_LocalDB.mse_BackGround.BF1)

            _sp.Dispose()
            _sp = Nothing

            Me.Invalidate()
        Catch ex As Exception

        End Try
    End Sub
    '-
    'Set class images
    Public Sub SetClassImages()
        Dim _sp As mse_LocalDB.mse_SkinProvider = Nothing
        Try
            _sp = New mse_LocalDB.mse_SkinProvider
            ' The selected overlays use this fixed value as the second argument to
            ' GetClassImageShadow. The hover shadows use the user's Skin_LightColor setting
            ' instead.
            Dim colorSelected As Integer = 180
            ' Requires a parent form of type mse_Main_1024 with at least one user settings entry.
            ' Otherwise the cast or the Item(0) throws, the exception is swallowed and no images
            ' are loaded.
            Dim colorHover As Integer = CType(Me.ParentForm, mse_Main_1024).clientUser.mseUserSettings.Item(0).Skin_LightColor
            ' Icons are 24x24. Shadows and selected variants are 26x26 and drawn at the same
            ' point, so they stick out 2 pixels to the right and bottom.
            Dim imageSize As New Size(24, 24)
            Dim imageShadowSize As New Size(26, 26)

            ' Items 0 to 5 are taken by position as Assault, Medic, Support, Sniper, Tanker Pilot
            ' and Elite. An empty list skips the loading. A list with fewer than six items throws
            ' partway through, leaving only the earlier images set.
            If Not _mse_classes.Count = 0 Then
                _mse_control_ImageAssault = _sp.GetClassImage(_mse_classes.Item(0).mse_image, imageSize)
                _mse_control_ImageAssault_Shadow = _sp.GetClassImageShadow(_mse_classes.Item(0).mse_image, colorHover, imageShadowSize)

                _mse_control_ImageMedic = _sp.GetClassImage(_mse_classes.Item(1).mse_image, imageSize)
                _mse_control_ImageMedic_Shadow = _sp.GetClassImageShadow(_mse_classes.Item(1).mse_image, colorHover, imageShadowSize)

                _mse_control_ImageSupport = _sp.GetClassImage(_mse_classes.Item(2).mse_image, imageSize)
                _mse_control_ImageSupport_Shadow = _sp.GetClassImageShadow(_mse_classes.Item(2).mse_image, colorHover, imageShadowSize)

                _mse_control_ImageSniper = _sp.GetClassImage(_mse_classes.Item(3).mse_image, imageSize)
                _mse_control_ImageSniper_Shadow = _sp.GetClassImageShadow(_mse_classes.Item(3).mse_image, colorHover, imageShadowSize)

                _mse_control_ImageTankerPilot = _sp.GetClassImage(_mse_classes.Item(4).mse_image, imageSize)
                _mse_control_ImageTankerPilot_Shadow = _sp.GetClassImageShadow(_mse_classes.Item(4).mse_image, colorHover, imageShadowSize)

                _mse_control_ImageElite = _sp.GetClassImage(_mse_classes.Item(5).mse_image, imageSize)
                _mse_control_ImageElite_Shadow = _sp.GetClassImageShadow(_mse_classes.Item(5).mse_image, colorHover, imageShadowSize)


                _mse_control_ImageAssault_Selected = _sp.GetClassImageShadow(_mse_classes.Item(0).mse_image, colorSelected, imageShadowSize)
                _mse_control_ImageMedic_Selected = _sp.GetClassImageShadow(_mse_classes.Item(1).mse_image, colorSelected, imageShadowSize)
                _mse_control_ImageSupport_Selected = _sp.GetClassImageShadow(_mse_classes.Item(2).mse_image, colorSelected, imageShadowSize)
                _mse_control_ImageSniper_Selected = _sp.GetClassImageShadow(_mse_classes.Item(3).mse_image, colorSelected, imageShadowSize)
                _mse_control_ImageTankerPilot_Selected = _sp.GetClassImageShadow(_mse_classes.Item(4).mse_image, colorSelected, imageShadowSize)
                _mse_control_ImageElite_Selected = _sp.GetClassImageShadow(_mse_classes.Item(5).mse_image, colorSelected, imageShadowSize)

            End If

            ' The drawn selection follows the selected label whenever the class images are
            ' reloaded.
            _selectedImageClass = SelectedImage(SelectedClass)

            _sp.Dispose()
            _sp = Nothing
        Catch ex As Exception

        Finally
            If Not _sp Is Nothing Then
                _sp.Dispose()
                _sp = Nothing
            End If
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
    '-
    'Painting the control
    Protected Overrides Sub OnPaint(ByVal e As PaintEventArgs)
        ' The drawing order matters: background, then corners, then the selection and hover
        ' overlays, then the icons on top so the overlays show as halos behind them. If any image
        ' is Nothing the draw throws, everything after it is skipped, and the base paint still
        ' runs in Finally.
        Try
            Dim graph As Graphics = e.Graphics
            ' High quality smoothing is set together with high speed compositing.
            graph.SmoothingMode = SmoothingMode.HighQuality
            graph.CompositingQuality = CompositingQuality.HighSpeed

            'Backgroun Rect
            Dim bgBmpRect As New Rectangle(0, 0, _mse_control_Background.Width, _mse_control_Background.Height)

            'Draw Background
            graph.DrawImage(_mse_control_Background, bgBmpRect)

            'Draw Corners
            graph.DrawImage(_mse_TopLeft_Corner, bgBmpRect.Left + _marginCorner_small, bgBmpRect.Top + _marginCorner_small, _mse_TopLeft_Corner.Width, _mse_TopLeft_Corner.Height)
            ' Worked example: a 185-pixel-wide background with a 20-pixel corner puts the
            ' top-right corner at x 185 - 20 - 14 = 151, y 6.
            graph.DrawImage(_mse_TopRight_Corner, bgBmpRect.Right - _mse_TopRight_Corner.Width - _marginCorner_large, bgBmpRect.Top + _marginCorner_small, _mse_TopRight_Corner.Width, _mse_TopRight_Corner.Height)
            graph.DrawImage(_mse_BottomLeft_Corner, bgBmpRect.Left + _marginCorner_small, bgBmpRect.Bottom - _mse_BottomLeft_Corner.Height - _marginCorner_large, _mse_BottomLeft_Corner.Width, _mse_BottomLeft_Corner.Height)
            graph.DrawImage(_mse_BottomRight_Corner, bgBmpRect.Right - _mse_BottomRight_Corner.Width - _marginCorner_large, bgBmpRect.Bottom - _mse_BottomRight_Corner.Height - _marginCorner_large, _mse_BottomRight_Corner.Width, _mse_BottomRight_Corner.Height)

            'Selected Effect
            If Not _selectedImageClass Is Nothing Then
                ' Drawn before the hover overlay, so when both are set the hover overlay appears
                ' above the selection overlay.
                graph.DrawImage(_selectedImageClass, _imagesclasses_x, _selectedPointClass_y)
            End If

            'Hover Effect
            If Not _hoverImageClass Is Nothing Then
                graph.DrawImage(_hoverImageClass, _imagesclasses_x, _hoverPointClass_y)
            End If

            'DRAW CLASS IMAGE
            '------------------------------
            'Draw IMAGE ASSAULT
            graph.DrawImage(_mse_control_ImageAssault, _imagesclasses_x, _imagesclasses_y_assult)

            'Draw IMAGE MEDIC
            graph.DrawImage(_mse_control_ImageMedic, _imagesclasses_x, _imagesclasses_y_medic)

            'Draw IMAGE SUPPORT
            graph.DrawImage(_mse_control_ImageSupport, _imagesclasses_x, _imagesclasses_y_support)

            'Draw IMAGE SNIPER
            graph.DrawImage(_mse_control_ImageSniper, _imagesclasses_x, _imagesclasses_y_sniper)

            'Draw IMAGE TANKER PILOT
            graph.DrawImage(_mse_control_ImageTankerPilot, _imagesclasses_x, _imagesclasses_y_tankerpilot)

            'Draw IMAGE ELITE CALVALRY
            graph.DrawImage(_mse_control_ImageElite, _imagesclasses_x, _imagesclasses_y_elite)

        Catch ex As Exception

        Finally
            MyBase.OnPaint(e)
        End Try
    End Sub
    '-
    'Initalize all client devpendant values
    Public Sub InitClientValues()
        ' Reloads the skin background, which then repaints the control.
        Try
            Call SetSkinImages()
            Me.Invalidate()
        Catch ex As Exception

        End Try
    End Sub
    '-
    'Class_ctl
    Private _mse_classes As MseService.ArrayOfMseBF1ClassDto
    ''' <summary>
    ''' Must hold at least six classes, in row order, before SetClassImages runs or the mouse
    ''' handlers fire. The handlers index it directly by position.
    ''' </summary>
    Public Property mse_classes() As MseService.ArrayOfMseBF1ClassDto
        Get
            Return _mse_classes
        End Get
        Set(ByVal value As MseService.ArrayOfMseBF1ClassDto)
            _mse_classes = value
        End Set
    End Property
    '-
    'Highlighted keyboard key
    Private _hk As mseKeyboard_Key = Nothing
    '-
    'Mouse Enter
    Private Sub lblAssault_MouseEnter(sender As Object, e As EventArgs) Handles lblAssault.MouseEnter, lblMedic.MouseEnter, lblSupport.MouseEnter, lblSniper.MouseEnter, lblTankerPilot.MouseEnter, lblEliteCavalry.MouseEnter
        ' One handler serves all six labels. The sender's Name picks the row.
        Try
            'chek hover object and define binded hk
            Dim _currentClass As mseBF1ClassDto = Nothing


            ' Late-bound access to Name. A sender that is not one of the six labels leaves
            ' _currentClass as Nothing, so no key is pulsed.
            Select Case sender.name
                Case lblAssault.Name
                    _hoverImageClass = _mse_control_ImageAssault_Shadow
                    _hoverPointClass_y = _imagesclasses_y_assult
                    _currentClass = _mse_classes.Item(0)
                Case lblMedic.Name
                    _hoverImageClass = _mse_control_ImageMedic_Shadow
                    _hoverPointClass_y = _imagesclasses_y_medic
                    _currentClass = _mse_classes.Item(1)
                Case lblSupport.Name
                    _hoverImageClass = _mse_control_ImageSupport_Shadow
                    _hoverPointClass_y = _imagesclasses_y_support
                    _currentClass = _mse_classes.Item(2)
                Case lblSniper.Name
                    _hoverImageClass = _mse_control_ImageSniper_Shadow
                    _hoverPointClass_y = _imagesclasses_y_sniper
                    _currentClass = _mse_classes.Item(3)
                Case lblTankerPilot.Name
                    _hoverImageClass = _mse_control_ImageTankerPilot_Shadow
                    _hoverPointClass_y = _imagesclasses_y_tankerpilot
                    _currentClass = _mse_classes.Item(4)
                Case lblEliteCavalry.Name
                    _hoverImageClass = _mse_control_ImageElite_Shadow
                    _hoverPointClass_y = _imagesclasses_y_elite
                    _currentClass = _mse_classes.Item(5)
            End Select

            If Not _currentClass Is Nothing Then
                ' Requires the direct parent to be mse_main_Configure_BF1, whose keyboard control
                ' and profile list are used here.
                With CType(Me.Parent, mse_main_Configure_BF1).Mse_control_Keyboard1
                    'select profile and keyboard key
                    Dim _active_profile As mseBF1ProfileDto = CType(Me.Parent, mse_main_Configure_BF1)._mseBF1Profiles.Where(Function(q) q.Class_Id = _currentClass.Id).Select(Function(q) q).FirstOrDefault
                    ' Finds the on-screen key whose code equals the profile's Class_Key. It is
                    ' kept in _hk so that MouseLeave can stop pulsing the same key. If no profile
                    ' matches the class, this line throws and the glow and sound below are
                    ' skipped.
                    _hk = .HighLightedKey.Where(Function(c) c.msekeyCode = _active_profile.Class_Key).FirstOrDefault

                    'hilight keyoards key
                    .PulseKey(_hk)
                End With
            End If

            'Glow and play sound
            If Not sender Is SelectedClass Then
                ' Only labels that are not selected get the hover glow, so the selected label
                ' keeps DarkRed.
                CType(sender, mseLabel).GlowColor = Color.RoyalBlue
                HoverClass = CType(sender, mseLabel)
                Me.Invalidate()

                'Sound
                If CType(Me.ParentForm, mse_Main_1024).clientUser.mseUserSettings.Item(0).Sound_Interface = True Then
                    ' The hover sound plays only when the user's Sound_Interface setting is True.
                    Call mse_LocalDB.AudioProvider.Sound.PlayResource("hover", False)
                End If

            Else
                _hoverImageClass = Nothing
            End If
        Catch ex As Exception

        End Try
    End Sub
    '-
    'Mouse Leave
    Private Sub lblAssault_MouseLeave(sender As Object, e As EventArgs) Handles lblAssault.MouseLeave, lblMedic.MouseLeave, lblSupport.MouseLeave, lblSniper.MouseLeave, lblTankerPilot.MouseLeave, lblEliteCavalry.MouseLeave
        Try
            ' Leaving the selected label keeps its glow; entering it set no hover overlay.
            If Not sender Is SelectedClass Then
                CType(sender, mseLabel).GlowColor = Color.LightSteelBlue
                _hoverImageClass = Nothing
                HoverClass = Nothing
                Me.Invalidate()
            End If

            'un Hilight hot key
            If Not _hk Is Nothing Then
                ' Stops pulsing the key from the last hover. _hk is not cleared afterwards, so a
                ' later leave un-pulses that key again.
                With CType(Me.Parent, mse_main_Configure_BF1).Mse_control_Keyboard1
                    .unPulseKey(_hk)
                End With
            End If

        Catch ex As Exception

        End Try
    End Sub
    '-
    'ALL controls fixing
    Private Sub mse_control_classes_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Turns on double buffering for every direct child control to reduce flicker behind the
        ' transparent labels.
        Try

            ' DoubleBuffered is a protected member of Control, so it is reached through reflection
            ' with non-public instance binding.
            Dim aProp As PropertyInfo = GetType(Control).GetProperty("DoubleBuffered", BindingFlags.NonPublic Or BindingFlags.Instance)

            Dim ctrl As Control

            For Each ctrl In Me.Controls

                ' Each child has its own Try, so one failure does not stop the rest of the loop.
                Try
                    aProp.SetValue(ctrl, True, Nothing)
                Catch ex As Exception

                End Try

            Next

        Catch ex As Exception

        End Try
    End Sub
    '-
    'Control Click
    Private Sub lblAssault_Click(sender As Object, e As EventArgs) Handles lblAssault.Click, lblMedic.Click, lblSupport.Click, lblSniper.Click, lblTankerPilot.Click, lblEliteCavalry.Click
        Try
            ' Clicks are ignored until the parent's loadout animation has finished.
            If CType(Me.Parent, mse_main_Configure_BF1).endAnimationShow_loadout = True Then
                ' Clicking the label that is already selected does nothing: no repaint, no sound,
                ' no event.
                If Not sender Is SelectedClass Then
                    'deselect last 
                    SelectedClass.GlowColor = Color.LightSteelBlue
                    ' Resets the previous label to the unselected look, keeping its font family.
                    SelectedClass.Font = New Font(SelectedClass.Font.Name, 10)

                    'set new selected class
                    CType(sender, mseLabel).GlowColor = Color.DarkRed
                    ' SelectedClass still points at the old label here. This only works because
                    ' all six labels share one font family.
                    CType(sender, mseLabel).Font = New Font(SelectedClass.Font.Name, 12)
                    ' Updated before the overlay switch, so later hover events treat the new label
                    ' as selected.
                    SelectedClass = sender

                    'set local value
                    Dim _asendclassclick As Object = Nothing

                    ' The same name-to-index mapping as in MouseEnter. Index n of mse_classes must
                    ' be the class for that row.
                    Select Case sender.name
                        Case lblAssault.Name
                            _selectedPointClass_y = _imagesclasses_y_assult
                            _asendclassclick = _mse_classes.Item(0)
                        Case lblMedic.Name
                            _selectedPointClass_y = _imagesclasses_y_medic
                            _asendclassclick = _mse_classes.Item(1)
                        Case lblSupport.Name
                            _selectedPointClass_y = _imagesclasses_y_support
                            _asendclassclick = _mse_classes.Item(2)
                        Case lblSniper.Name
                            _selectedPointClass_y = _imagesclasses_y_sniper
                            _asendclassclick = _mse_classes.Item(3)
                        Case lblTankerPilot.Name
                            _selectedPointClass_y = _imagesclasses_y_tankerpilot
                            _asendclassclick = _mse_classes.Item(4)
                        Case lblEliteCavalry.Name
                            _selectedPointClass_y = _imagesclasses_y_elite
                            _asendclassclick = _mse_classes.Item(5)
                    End Select
                    _selectedImageClass = SelectedImage(sender)


                    ' The clicked row now shows its selected overlay, so the hover overlay is
                    ' cleared to keep it from being drawn on top.
                    _hoverImageClass = Nothing
                    HoverClass = Nothing


                    Me.Invalidate()

                    'Sound
                    If CType(Me.ParentForm, mse_Main_1024).clientUser.mseUserSettings.Item(0).Sound_Interface = True Then
                        ' The click sound plays only when Sound_Interface is True. Class_Click is
                        ' raised afterwards either way, with the class item for the clicked row.
                        Call mse_LocalDB.AudioProvider.Sound.PlayResource("click", False)
                    End If

                    'raise click event
                    RaiseEvent Class_Click(_asendclassclick)
                End If
            End If

        Catch ex As Exception

        End Try
    End Sub

End Class
