Imports Mse_LocalDB
Imports Mse_LocalDB.AudioProvider
Imports System.ComponentModel
Imports System.ServiceModel
Imports System.Runtime.InteropServices
''' <summary>
''' Shows one loadout macro as a tile. The caller sets _weapons, _loadoutmacro, the four corner
''' images and optionally isSelected, then calls InitClientValues. That call fills the weapon image,
''' the labels and the skin images, which OnPaint needs. The mouse handlers toggle the hover shadow,
''' play sounds and pulse the matching key on the parent's keyboard control.
''' </summary>
Public Class mse_control_loadout_CSGO
    Private Const CS_DROPSHADOW As Integer = &H20000

#Region "variables"
    ''' <summary>
    ''' The color weapon image and its grayscale copy are built together in DisplayWeapon. OnPaint
    ''' picks one by Enabled but always sizes the drawing from the color image.
    ''' </summary>
    Private _mse_control_weapon_image As System.Drawing.Image = Nothing
    Private _mse_control_weapon_imageBW As System.Drawing.Image = Nothing
    ''' <summary>
    ''' Filled by SetSkinImages. OnPaint reads the background's size for its bounds, so nothing is
    ''' drawn until InitClientValues has run.
    ''' </summary>
    Private _mse_control_Background As Image = Nothing
    Private _mse_control_ShadowBlack As Image = Nothing
    Private _mse_control_ShadowColor As Image = Nothing
    ''' <summary>
    ''' These four corner images are never assigned in this class, so the owner must set them before
    ''' the tile paints.
    ''' </summary>
    Public _mse_TopRight_Corner As Image = Nothing
    Public _mse_TopLeft_Corner As Image = Nothing
    Public _mse_BottomRight_Corner As Image = Nothing
    Public _mse_BottomLeft_Corner As Image = Nothing
    ''' <summary>
    ''' Set in MouseEnter and cleared in MouseLeave only once the cursor is really outside. Moving
    ''' onto a child label therefore keeps the hover state.
    ''' </summary>
    Private _hover As Boolean = False
    ''' <summary>
    ''' The small margin offsets corners from the top and left edges, the large one from the right
    ''' and bottom edges.
    ''' </summary>
    Private _marginCorner_small As Integer = 6
    Private _marginCorner_large As Integer = 14
    Private first As Boolean = True

    Private _mse_skin_type As mse_Type_Skin = mse_Type_Skin.mse_skin_subscription
    Private _mse_skin_subscription As mse_Skin_Subscription = mse_Skin_Subscription.DORMELIO
    Private _mse_skin_Custom As Point = New Point(0, 0)
    Private _mse_light_color As Integer = 0
    Private _isSelected As Boolean = False
    ''' <summary>
    ''' The loadout's Primary_Id is looked up in _weapons. Its Loadout_Key is shown as a Keys name
    ''' and matched against keyboard key codes.
    ''' </summary>
    Public _weapons As MseService.ArrayOfMseCSGOWeaponDto
    Public _loadoutmacro As MseService.mseCSGOMacroDto
    ''' <summary>
    ''' Remembers the key pulsed on hover so MouseLeave unpulses that same key.
    ''' </summary>
    Private _hk As mseKeyboard_Key = Nothing

#End Region
    Protected Overrides ReadOnly Property CreateParams() As CreateParams
        Get
            Dim cp As CreateParams = MyBase.CreateParams
            ' Adds WS_EX_COMPOSITED, so Windows paints this control and its children bottom-to-top
            ' with double buffering, which keeps the glowing labels from flickering over the
            ' custom background.
            cp.ExStyle = cp.ExStyle Or &H2000000
            Return cp
        End Get
    End Property

    Public Sub New()

        ' Dieser Aufruf ist für den Designer erforderlich.
        InitializeComponent()
        Me.SetStyle(CType(0, ControlStyles), True)
        Me.UpdateStyles()
        ' Fügen Sie Initialisierungen nach dem InitializeComponent()-Aufruf hinzu.
        Me.Init_mse_control_Loadout()
    End Sub
    Private Sub Init_mse_control_Loadout()

        Try
            Me.BackColor = Color.Transparent
        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' Paints layers in order: shadow, background, four corner ornaments, then the weapon picture
    ''' on top. Any exception, such as images not yet loaded, is caught and the paint ends there.
    ''' </summary>
    Protected Overrides Sub OnPaint(e As PaintEventArgs)

        Try


            With e.Graphics

                .SmoothingMode = Drawing2D.SmoothingMode.HighQuality
                .CompositingQuality = Drawing2D.CompositingQuality.HighSpeed

                ' The rectangle is 20 px wider than the background image, which is stretched to
                ' fill it. For example, a 140x110 background gives a 160x110 rectangle.
                Dim bounds As New Rectangle(0, 0, _mse_control_Background.Width + 20, _mse_control_Background.Height)

                'background
                If (Me.isSelected Or _hover) Then
                    ' The colored shadow marks a selected or hovered tile. Otherwise the black
                    ' shadow is used.
                    .DrawImage(Me._mse_control_ShadowColor, bounds)
                Else
                    .DrawImage(Me._mse_control_ShadowBlack, bounds)
                End If

                .DrawImage(_mse_control_Background, bounds)
                ' With 160x110 bounds and 10x10 corners, the corners land at (6,6), (136,6),
                ' (6,86) and (136,86). 136 is 160-10-14 and 86 is 110-10-14.
                .DrawImage(_mse_TopLeft_Corner, bounds.Left + _marginCorner_small, bounds.Top + _marginCorner_small, _mse_TopLeft_Corner.Width, _mse_TopLeft_Corner.Height)
                .DrawImage(_mse_TopRight_Corner, bounds.Right - _mse_TopRight_Corner.Width - _marginCorner_large, bounds.Top + _marginCorner_small, _mse_TopRight_Corner.Width, _mse_TopRight_Corner.Height)
                .DrawImage(_mse_BottomLeft_Corner, bounds.Left + _marginCorner_small, bounds.Bottom - _mse_BottomLeft_Corner.Height - _marginCorner_large, _mse_BottomLeft_Corner.Width, _mse_BottomLeft_Corner.Height)
                .DrawImage(Me._mse_BottomRight_Corner, bounds.Right - Me._mse_BottomRight_Corner.Width - _marginCorner_large, bounds.Bottom - Me._mse_BottomRight_Corner.Height - _marginCorner_large, Me._mse_BottomRight_Corner.Width, Me._mse_BottomRight_Corner.Height)

                If _mse_control_weapon_image IsNot Nothing Then
                    If Me.Enabled Then
                        ' Drawn at (20,40) at native size. DisplayWeapon requests it at 120x30.
                        .DrawImage(Me._mse_control_weapon_image, 20, 40, Me._mse_control_weapon_image.Width, Me._mse_control_weapon_image.Height)
                    Else

                        .DrawImage(Me._mse_control_weapon_imageBW, 20, 40, Me._mse_control_weapon_image.Width, Me._mse_control_weapon_image.Height)
                    End If

                End If

            End With

        Catch ex As Exception

        Finally

        End Try


    End Sub
    ''' <summary>
    ''' Loads the weapon, sets label glow and text for the selection state, then loads the skin
    ''' images and repaints. _weapons and _loadoutmacro must be set first. The label logic matches
    ''' the isSelected setter.
    ''' </summary>
    Public Sub InitClientValues()


        Try

            Me.DisplayWeapon()
            If Me._isSelected Then
                Me.lblWeaponName.GlowColor = Drawing.Color.DarkRed
                Me.lblSelect.GlowColor = Drawing.Color.DarkRed
                Me.lblSelect.Text = "selected"
            Else
                Me.lblWeaponName.GlowColor = Drawing.Color.RoyalBlue
                Me.lblSelect.GlowColor = Drawing.Color.RoyalBlue
                ' Loadout_Key is cast to the Keys enum, so a value of 112 shows as "F1".
                Me.lblSelect.Text = CType(Me._loadoutmacro.Loadout_Key, System.Windows.Forms.Keys).ToString
            End If

            Me.SetSkinImages()
            Me.Invalidate()
        Catch ex As Exception

        End Try


    End Sub
    Private Sub DisplayWeapon()

        Try

            ' Takes the first weapon whose Id equals Primary_Id. If none matches, the name label
            ' and images keep their previous values.
            Dim _weapon_array = From q In Me._weapons Where q.Id = Me._loadoutmacro.Primary_Id
            Dim _weapon = (From q In _weapon_array
                           Select q).FirstOrDefault

            If _weapon IsNot Nothing Then

                Me.lblWeaponName.Text = _weapon.Weapon_Name
                Dim _ImageProvider As New mse_SkinProvider
                Me._mse_control_weapon_image = _ImageProvider.GetLoadoutImage(_weapon.mse_image, New Size(120, 30))

                Dim _BWFilter = New Mse_LocalDB.BlackWhiteFilter
                ' The grayscale copy is derived from the freshly loaded color image. Both helpers
                ' are disposed once the images exist.
                Me._mse_control_weapon_imageBW = _BWFilter.ExecuteFilter(Me._mse_control_weapon_image)
                _BWFilter.Dispose()
                _BWFilter = Nothing
                _ImageProvider.Dispose()
                _ImageProvider = Nothing

            End If

        Catch ex As Exception
        End Try

    End Sub

    Private Sub SetSkinImages()

        Try


            Dim ImageProvider As mse_SkinProvider = New mse_SkinProvider
            Dim _opacityfilter = New OpacityFilter
            _opacityfilter.opacityvalue = 0.2

            Me._mse_control_Background = ImageProvider.GetBackGround(mse_BackGround.BF4_Loadout)
            Me._mse_control_ShadowBlack = ImageProvider.GetSkinWeaponLoadoutShadowBlack()
            ' The colored shadow depends on mse_light_color and is faded to 20% opacity before it
            ' is stored.
            Me._mse_control_ShadowColor = _opacityfilter.ExecuteFilter(ImageProvider.GetSkinWeaponLoadoutShadowColor(Me.mse_light_color))

            _opacityfilter.Dispose()
            _opacityfilter = Nothing

            ImageProvider.Dispose()
            ImageProvider = Nothing
            Me.first = True
            Me.Invalidate()

        Catch ex As Exception

        End Try


    End Sub
#Region "properties"


    Public Property mse_skin_type As Mse_LocalDB.mse_Type_Skin
        Get
            Return Me._mse_skin_type
        End Get
        Set(value As Mse_LocalDB.mse_Type_Skin)
            Me._mse_skin_type = value
        End Set
    End Property

    Public Property mse_skin_subscription As Mse_LocalDB.mse_Skin_Subscription
        Get
            Return Me._mse_skin_subscription
        End Get
        Set(value As Mse_LocalDB.mse_Skin_Subscription)
            Me._mse_skin_subscription = value
        End Set
    End Property

    Public Property mse_skin_Custom As Point
        Get
            Return _mse_skin_Custom
        End Get
        Set(value As Point)
            Me._mse_skin_Custom = value
        End Set
    End Property

    Public Property mse_light_color As Integer
        Get
            Return Me._mse_light_color
        End Get
        Set(value As Integer)
            Me._mse_light_color = value
        End Set
    End Property

    ''' <summary>
    ''' The setter updates glow colors and label text at once but does not invalidate, so the shadow
    ''' changes on the next repaint.
    ''' </summary>
    Public Property isSelected As Boolean
        Get
            Return Me._isSelected
        End Get
        Set(value As Boolean)
            Me._isSelected = value

            If Me._isSelected Then
                Me.lblWeaponName.GlowColor = Drawing.Color.DarkRed
                Me.lblSelect.GlowColor = Drawing.Color.DarkRed
                Me.lblSelect.Text = "selected"
            Else
                Me.lblWeaponName.GlowColor = Drawing.Color.RoyalBlue
                Me.lblSelect.GlowColor = Drawing.Color.RoyalBlue
                ' This needs _loadoutmacro. Setting isSelected to False before it is assigned
                ' throws from the setter.
                Me.lblSelect.Text = CType(Me._loadoutmacro.Loadout_Key, System.Windows.Forms.Keys).ToString
            End If
        End Set
    End Property


#End Region

    ''' <summary>
    ''' DoubleBuffered is protected on Control, so it is set through reflection on each child label.
    ''' Each child has its own Try, so one failure does not stop the rest.
    ''' </summary>
    Private Sub mse_control_loadout_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        Try
            'Create a PropertyInfo object
            Dim pi As System.Reflection.PropertyInfo = GetType(Control).GetProperty("DoubleBuffered", System.Reflection.BindingFlags.NonPublic Or System.Reflection.BindingFlags.Instance)
            'Use the PropertyInfo to set the DoubleBuffered property of each child control
            For Each ctrl As Control In Me.Controls
                Try
                    pi.SetValue(ctrl, True, Nothing)
                Catch ex As Exception

                End Try

            Next
        Catch ex As Exception

        End Try


    End Sub

    Private Sub mse_control_loadout_MouseEnter(sender As Object, e As EventArgs) Handles MyBase.MouseEnter

        Try

            ' Entering again after moving over a child label finds _hover still set, so the sound
            ' and the key pulse are not repeated.
            If Me._hover Then Exit Sub
            Me._hover = True
            If Not Me.isSelected Then

                ' The sound plays only when the first user settings entry enables interface
                ' sounds. ParentForm must be mse_Main_1024. If the cast fails, the Catch skips the
                ' label text and key pulse as well.
                If CType(Me.ParentForm, mse_Main_1024).clientUser.mseUserSettings(0).Sound_Interface Then PlayResource("hover", False)
                ' A selected tile already shows the colored shadow, so it is repainted only when
                ' not selected.
                Me.Invalidate()
            End If

            If Me.isSelected Then
                Me.lblSelect.Text = "selected"
            Else

                Me.lblSelect.Text = "select"
            End If

            'pulse Key
            With CType(Me.Parent.Parent, mse_main_Configure_CSGO).Mse_control_Keyboard1

                ' Parent.Parent must be mse_main_Configure_CSGO. The pulsed key is the highlighted
                ' keyboard key whose code equals this loadout's Loadout_Key.
                Me._hk = (From c As mseKeyboard_Key In .HighLightedKey
                            Where c.msekeyCode = Me._loadoutmacro.Loadout_Key
                            Select c).FirstOrDefault

                .PulseKey(Me._hk)

            End With


        Catch ex As Exception

        End Try

    End Sub

    Private Sub mse_control_loadout_MouseLeave(sender As Object, e As EventArgs) Handles MyBase.MouseLeave, lblSelect.MouseLeave, lblWeaponName.MouseLeave
        Try


            ' MouseLeave also fires when the cursor moves onto a child label. If the cursor is
            ' still inside the tile, hover state and the pulse are kept.
            If Me.DisplayRectangle.Contains(Me.PointToClient(System.Windows.Forms.Cursor.Position)) Then Exit Sub
            Me._hover = False

            If Me.isSelected Then
                Me.lblSelect.Text = "selected"
            Else

                Me.lblSelect.Text = CType(Me._loadoutmacro.Loadout_Key, System.Windows.Forms.Keys).ToString
            End If

            ' Only a key found on enter is unpulsed.
            If Me._hk IsNot Nothing Then
                With CType(Me.Parent.Parent, mse_main_Configure_CSGO).Mse_control_Keyboard1
                    .unPulseKey(Me._hk)
                End With

            End If

            Me.Invalidate()
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Hovering the Select label gives it a red glow and plays the hover sound under the same
    ''' settings check as the tile.
    ''' </summary>
    Private Sub lblSelect_MouseEnter(sender As Object, e As EventArgs) Handles lblSelect.MouseEnter

        Try

            Me.lblSelect.GlowColor = Drawing.Color.DarkRed
            If CType(Me.ParentForm, mse_Main_1024).clientUser.mseUserSettings(0).Sound_Interface Then PlayResource("hover", False)
            Me.Invalidate()
        Catch ex As Exception

        End Try

    End Sub


    Private Sub lblSelect_MouseLeave(sender As Object, e As EventArgs) Handles lblSelect.MouseLeave

        Try
            Me.lblSelect.GlowColor = If(Me.isSelected, Drawing.Color.DarkRed, Drawing.Color.RoyalBlue)
        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' Carries this tile's loadout macro. The tile does not mark itself selected; isSelected
    ''' changes only through its property.
    ''' </summary>
    Public Event Select_Loadout(ByVal value As MseService.mseCSGOMacroDto)
    Private Sub lblSelect_Click(sender As Object, e As EventArgs) Handles lblSelect.Click

        ' Clicking an already selected tile raises nothing.
        If Me.isSelected Then Exit Sub
        RaiseEvent Select_Loadout(Me._loadoutmacro)

    End Sub
End Class
