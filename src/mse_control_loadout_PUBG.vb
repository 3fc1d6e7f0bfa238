Imports Mse_LocalDB
Imports DORMELIO.MseService

''' <summary>
''' Paints a weapon loadout card from cached skin images and raises Select_Loadout for the macro it
''' shows. The owner fills _weapons, _loadoutmacro, mse_light_color and the four public corner
''' images, then calls InitClientValues, which finds the primary weapon, sets the label colours and
''' text, and loads the background and shadows. OnPaint only draws those cached images. The _hover
''' flag picks the coloured shadow and pulses the matching key on the keyboard control two parents
''' up, and _hk remembers that key so leaving the card can stop the pulse.
''' </summary>
Public Class mse_control_loadout_PUBG

    ''' <summary>
    ''' Colour weapon picture and its black-and-white copy, both built in DisplayWeapon; the copy is
    ''' drawn when the control is disabled.
    ''' </summary>
    Private _mse_control_weapon_image As Image = Nothing
    Private _mse_control_weapon_imageBW As Image = Nothing
    Private _mse_control_Background As Image = Nothing
    Private _mse_control_ShadowBlack As Image = Nothing
    Private _mse_control_ShadowColor As Image = Nothing

    ''' <summary>
    ''' Nothing in this class assigns the corner images, so the owner must set all four before
    ''' painting, or OnPaint stops at the first corner it dereferences.
    ''' </summary>
    Public _mse_TopRight_Corner As Image = Nothing
    Public _mse_TopLeft_Corner As Image = Nothing
    Public _mse_BottomRight_Corner As Image = Nothing
    Public _mse_BottomLeft_Corner As Image = Nothing

    Private _hover As Boolean = False
    ''' <summary>
    ''' The small margin insets the left and top edges of the corners and the large one insets the
    ''' right and bottom edges.
    ''' </summary>
    Private _marginCorner_small As Integer = 6
    Private _marginCorner_large As Integer = 14

    Private Const CS_DROPSHADOW = &H20000

    Private first As Boolean = True

    Private _mse_skin_type As mse_Type_Skin = mse_skin_subscription
    Private _mse_skin_subscription As mse_Skin_Subscription = 1
    Private _mse_skin_Custom As Point = New Point(0, 0)
    ''' <summary>
    ''' Passed to the skin provider to choose the coloured hover shadow, so it must be set before
    ''' InitClientValues runs.
    ''' </summary>
    Private _mse_light_color As Integer = 0

    Private _isSelected As Boolean = Nothing
    ''' <summary>
    ''' Public inputs that InitClientValues, the label text and the hover handlers all read; they
    ''' must be assigned before any of these run.
    ''' </summary>
    Public _weapons As ArrayOfMsePUBGWeaponDto
    Public _loadoutmacro As msePUBGMacroDto

    ''' <summary>
    ''' Key pulsed on hover, kept so MouseLeave can unpulse the same key.
    ''' </summary>
    Private _hk As mseKeyboard_Key = Nothing

    Protected Overrides ReadOnly Property CreateParams As CreateParams
        Get
            ' Builds on the base parameters and ORs in one more extended style bit, so the styles
            ' the base class already set are kept.
            Dim cp As CreateParams = MyBase.CreateParams
            cp.ExStyle = cp.ExStyle Or &H2000000
            Return cp
        End Get
    End Property

    Public Sub New()
        InitializeComponent()

        Me.SetStyle(CType(0, ControlStyles), True)
        Me.UpdateStyles()

        'Init my control
        Init_mse_control_Loadout()

    End Sub

    Private Sub Init_mse_control_Loadout()

        Try

            Me.BackColor = Color.Transparent

        Catch ex As Exception

        End Try

    End Sub

    Protected Overrides Sub OnPaint(e As PaintEventArgs)

        Try

            ' Draw order matters: shadow, then background over it, then corners, then weapon, each
            ' layer painted over the one before. If the background is still Nothing, the first
            ' line below throws and the empty Catch leaves the card unpainted.
            Dim g As Graphics = e.Graphics

            g.SmoothingMode = Drawing2D.SmoothingMode.HighQuality
            g.CompositingQuality = Drawing2D.CompositingQuality.HighSpeed

            ' The rectangle is 20 pixels wider than the background, so a background 140 wide gives
            ' a 160 by background-height area, the designer width of the control.
            Dim _rect_shadow_loadout As Rectangle = New Rectangle(0, 0, _mse_control_Background.Width + 20, _mse_control_Background.Height)

            'Shadow Black / semi plat
            If isSelected Or _hover Then
                g.DrawImage(_mse_control_ShadowColor, _rect_shadow_loadout)
            Else
                g.DrawImage(_mse_control_ShadowBlack, _rect_shadow_loadout)
            End If

            'BAckground
            g.DrawImage(_mse_control_Background, _rect_shadow_loadout)

            'Corners
            'Corner Top Left
            g.DrawImage(_mse_TopLeft_Corner, _rect_shadow_loadout.Left + _marginCorner_small, _rect_shadow_loadout.Top + _marginCorner_small, _mse_TopLeft_Corner.Width, _mse_TopLeft_Corner.Height)
            'Corner Top Right
            g.DrawImage(_mse_TopRight_Corner, _rect_shadow_loadout.Right - _mse_TopRight_Corner.Width - _marginCorner_large, _rect_shadow_loadout.Top + _marginCorner_small, _mse_TopRight_Corner.Width, _mse_TopRight_Corner.Height)
            'Corner Bottom Left
            g.DrawImage(_mse_BottomLeft_Corner, _rect_shadow_loadout.Left + _marginCorner_small, _rect_shadow_loadout.Bottom - _mse_BottomLeft_Corner.Height - _marginCorner_large, _mse_BottomLeft_Corner.Width, _mse_BottomLeft_Corner.Height)
            'Corner Bottom Right
            g.DrawImage(_mse_BottomRight_Corner, _rect_shadow_loadout.Right - _mse_BottomRight_Corner.Width - _marginCorner_large, _rect_shadow_loadout.Bottom - _mse_BottomRight_Corner.Height - _marginCorner_large, _mse_BottomRight_Corner.Width, _mse_BottomRight_Corner.Height)

            'draw weapon
            If _mse_control_weapon_image IsNot Nothing Then
                If Me.Enabled Then
                    g.DrawImage(_mse_control_weapon_image, 20, 40, _mse_control_weapon_image.Width, _mse_control_weapon_image.Height)
                Else
                    ' The grey copy is drawn using the colour image's size so both states take the
                    ' same spot at (20, 40).
                    g.DrawImage(_mse_control_weapon_imageBW, 20, 40, _mse_control_weapon_image.Width, _mse_control_weapon_image.Height)
                End If
            End If

        Catch ex As Exception

        Finally

        End Try

    End Sub

    Public Sub InitClientValues()

        Try

            ' Runs before the label code. If _loadoutmacro is Nothing, DisplayWeapon swallows its
            ' own error, but the Loadout_Key read below throws and the outer Catch skips
            ' SetSkinImages.
            DisplayWeapon()

            If _isSelected Then
                lblWeaponName.GlowColor = Color.DarkRed
                lblSelect.GlowColor = Color.DarkRed
                lblSelect.Text = "selected"
            Else
                lblWeaponName.GlowColor = Color.RoyalBlue
                lblSelect.GlowColor = Color.RoyalBlue
                ' The stored key code is shown as its Keys enum name, so 112 shows as "F1".
                lblSelect.Text = CType(_loadoutmacro.Loadout_Key, Keys).ToString
            End If

            SetSkinImages()

            Me.Invalidate()

        Catch ex As Exception

        End Try

    End Sub

    Private Sub DisplayWeapon()

        Try

            ' Matches the macro's Primary_Id against the weapon list. With duplicates
            ' FirstOrDefault takes the first, and with no match the label and images keep their
            ' earlier values.
            Dim q = (From w In _weapons Where w.Id = _loadoutmacro.Primary_Id Select w)

            Dim _targetweapon As msePUBGWeaponDto = q.FirstOrDefault

            If _targetweapon IsNot Nothing Then

                lblWeaponName.Text = _targetweapon.Weapon_Name

                'Image Weapon                
                Dim _provider As New mse_SkinProvider
                ' The picture is scaled to 120 by 30 before the grey copy is made, so both images
                ' share that size.
                _mse_control_weapon_image = _provider.GetLoadoutImage(_targetweapon.mse_image, New Drawing.Size(120, 30))
                Dim _filter As New BlackWhiteFilter
                _mse_control_weapon_imageBW = _filter.ExecuteFilter(_mse_control_weapon_image)
                _filter.Dispose()
                _filter = Nothing
                _provider.Dispose()
                _provider = Nothing

            End If

        Catch ex As Exception

        End Try

    End Sub

    Private Sub SetSkinImages()

        Try

            Dim _provider As New mse_SkinProvider
            Dim _filter As New OpacityFilter
            ' A 0.2 opacity makes the coloured shadow faint, so hover and selection show as a soft
            ' tint behind the background.
            _filter.opacityvalue = 0.2

            'mse_control_loadout
            _mse_control_Background = _provider.GetBackGround(mse_BackGround.mse_Loadout)
            _mse_control_ShadowBlack = _provider.GetSkinWeaponLoadoutShadowBlack

            _mse_control_ShadowColor = _filter.ExecuteFilter(_provider.GetSkinWeaponLoadoutShadowColor(mse_light_color))

            _filter.Dispose()
            _filter = Nothing

            _provider.Dispose()
            _provider = Nothing

            first = True

            Me.Invalidate()

        Catch ex As Exception

        End Try

    End Sub

    Public Property mse_skin_type As mse_Type_Skin
        Get
            Return _mse_skin_type
        End Get
        Set(ByVal value As mse_Type_Skin)
            _mse_skin_type = value
        End Set
    End Property

    ''' <summary>
    ''' These skin values are only stored and returned here; no other code in this class reads them.
    ''' </summary>
    Public Property mse_skin_subscription As mse_Skin_Subscription
        Get
            Return _mse_skin_subscription
        End Get
        Set(ByVal value As mse_Skin_Subscription)
            _mse_skin_subscription = value
        End Set
    End Property

    Public Property mse_skin_Custom As Point
        Get
            Return _mse_skin_Custom
        End Get
        Set(ByVal value As Point)
            _mse_skin_Custom = value
        End Set
    End Property

    Public Property mse_light_color As Integer
        Get
            Return _mse_light_color
        End Get
        Set(ByVal value As Integer)
            _mse_light_color = value
        End Set
    End Property

    Public Property isSelected() As Boolean
        'Specific get procedure
        Get
            Return _isSelected
        End Get
        'Specific set procedure
        Set(ByVal value As Boolean)
            _isSelected = value
            If _isSelected Then
                lblWeaponName.GlowColor = Color.DarkRed
                lblSelect.GlowColor = Color.DarkRed
                lblSelect.Text = "selected"
            Else
                lblWeaponName.GlowColor = Color.RoyalBlue
                lblSelect.GlowColor = Color.RoyalBlue
                lblSelect.Text = CType(_loadoutmacro.Loadout_Key, Keys).ToString
            End If
        End Set
    End Property

    Private Sub mse_control_loadout_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        Try
            'Get the DoubleBuffered property
            Dim doubleBufferPropertyInfo As Reflection.PropertyInfo = GetType(Control).GetProperty(
               "DoubleBuffered", Reflection.BindingFlags.Instance Or
               Reflection.BindingFlags.NonPublic)
            For Each c As Control In Controls
                'Set its value to True, which enables control double buffering to 
                'avoid flicker. 
                Try
                    doubleBufferPropertyInfo.SetValue(c, True, Nothing)
                Catch ex As Exception
                End Try
            Next c
        Catch ex As Exception
        End Try

    End Sub

    Private Sub mse_control_loadout_MouseEnter(sender As Object, e As EventArgs) Handles Me.MouseEnter

        Try

            ' The guard stops re-entry from repeated enter events while the cursor stays over the
            ' card or its labels.
            If Not _hover Then

                _hover = True

                If Not Me.isSelected Then

                    ' The parent form must be mse_Main_1024. If the cast fails, the Catch also
                    ' skips the text change and key pulse below.
                    If CType(Me.ParentForm, mse_Main_1024).clientUser.mseUserSettings(0).Sound_Interface Then
                        AudioProvider.Sound.PlayResource("hover", False)
                    End If

                    Me.Invalidate()

                End If

                If Me.isSelected Then
                    lblSelect.Text = "selected"
                Else
                    lblSelect.Text = "select"
                End If

                ' The card must sit two levels below an mse_main_Configure_PUBG, whose keyboard
                ' holds the keys that can be highlighted.
                Dim _mse_control_Keyboard As mse_control_Keyboard = CType(Me.Parent.Parent, mse_main_Configure_PUBG).Mse_control_Keyboard1

                ' Finds the highlighted key whose code equals this loadout's hotkey. With no match
                ' _hk is Nothing and is passed on as is.
                _hk = (From w In _mse_control_Keyboard.HighLightedKey Where w.msekeyCode = _loadoutmacro.Loadout_Key).FirstOrDefault

                _mse_control_Keyboard.PulseKey(_hk)

                _mse_control_Keyboard = Nothing

            End If

        Catch ex As Exception

        End Try

    End Sub

    Private Sub mse_control_loadout_MouseLeave(sender As Object, e As EventArgs) Handles Me.MouseLeave, lblSelect.MouseLeave, lblWeaponName.MouseLeave

        Try

            ' Returns while the cursor is still inside the card, so moving onto a child label
            ' keeps the hover state and the key pulse.
            If Me.DisplayRectangle.Contains(Me.PointToClient(Cursor.Position)) Then Return
            'faire passer le mouse leave avec les enfant
            _hover = False

            If Me.isSelected Then
                lblSelect.Text = "selected"
            Else
                lblSelect.Text = CType(_loadoutmacro.Loadout_Key, Keys).ToString
            End If

            'faire passer le mouse leave avec les enfant
            If _hk IsNot Nothing Then

                ' Reaches the keyboard through the same two-level parent path as MouseEnter, so
                ' that layout must still hold.
                Dim _mse_control_Keyboard As mse_control_Keyboard = CType(Me.Parent.Parent, mse_main_Configure_PUBG).Mse_control_Keyboard1

                _mse_control_Keyboard.unPulseKey(_hk)

                _mse_control_Keyboard = Nothing

            End If

            Me.Invalidate()

        Catch ex As Exception

        End Try

    End Sub

#Region "Selection Event"

    ''' <summary>
    ''' Carries this card's macro to the listener, which is responsible for marking the chosen card
    ''' selected, because the click handler does not set isSelected.
    ''' </summary>
    Public Event Select_Loadout(value As msePUBGMacroDto)

    Private Sub lblSelect_MouseEnter(sender As Object, e As EventArgs) Handles lblSelect.MouseEnter
        Try
            lblSelect.GlowColor = Color.DarkRed
            ' Unlike the card's own hover, this sound plays even when the card is already
            ' selected.
            If CType(Me.ParentForm, mse_Main_1024).clientUser.mseUserSettings(0).Sound_Interface Then
                AudioProvider.Sound.PlayResource("hover", False)
            End If
            Me.Invalidate()
        Catch ex As Exception
        End Try
    End Sub

    Private Sub lblSelect_MouseLeave(sender As Object, e As EventArgs) Handles lblSelect.MouseLeave
        Try
            ' Restores the glow colour that matches the selection state.
            lblSelect.GlowColor = If(_isSelected, Color.DarkRed, Color.RoyalBlue)
        Catch ex As Exception
        End Try
    End Sub

    Private Sub lblSelect_Click(sender As Object, e As EventArgs) Handles lblSelect.Click

        ' A selected card ignores clicks, so the event fires only when the choice changes.
        If Not Me.isSelected Then
            RaiseEvent Select_Loadout(_loadoutmacro)
        End If

    End Sub

#End Region

End Class
