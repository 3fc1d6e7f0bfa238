Imports Mse_LocalDB
Imports Mse_LocalDB.Utils

Imports System.Drawing.Drawing2D
Imports System.Runtime.InteropServices
Imports DORMELIO.MseService

''' <summary>
''' Loadout tile for one macro: set _weapons and _loadoutmacro, then call InitClientValues to fill
''' the name, pictures and skin images. The hover handlers pulse the matching key on the keyboard
''' reached through Parent.Parent, and a click on the Select label raises Select_Loadout.
''' </summary>
Public Class mse_control_loadout_BF4

#Region "attributes"

    Const CS_DROPSHADOW As Integer = &H20000

    Dim first As Boolean = True

    ''' <summary>
    ''' DisplayWeapon searches this list by Id against _loadoutmacro.Primary_Id. Both fields must be
    ''' assigned before InitClientValues or any hover, otherwise the lookups throw and the enclosing
    ''' Try blocks end that step.
    ''' </summary>
    Public _weapons As ArrayOfMseBF4WeaponDto
    ''' <summary>
    ''' Loadout_Key holds an integer key code. It is cast to Keys for label text and compared with
    ''' each keyboard key's msekeyCode.
    ''' </summary>
    Public _loadoutmacro As mseBF4MacroDto

    'pulse keyboard
    Dim _hk As mseKeyboard_Key = Nothing

#End Region

    Protected Overrides ReadOnly Property CreateParams() As CreateParams
        Get
            ' OR-ing onto the base ExStyle keeps every extended style the base class already set.
            Dim Result As CreateParams = MyBase.CreateParams
            Result.ExStyle = Result.ExStyle Or &H2000000
            Return Result
        End Get
    End Property

#Region "initialisation"
    Public Sub New()

        ' This call is required by the designer.
        InitializeComponent()

        ' With UserPaint and AllPaintingInWmPaint, all drawing happens in OnPaint, and
        ' ResizeRedraw repaints the whole tile on every resize.
        Me.SetStyle(ControlStyles.AllPaintingInWmPaint Or ControlStyles.ResizeRedraw Or ControlStyles.UserPaint, True)
        Me.UpdateStyles()

        ' Add any initialization after the InitializeComponent() call.
        Init_mse_control_Loadout()

    End Sub

    Private Sub Init_mse_control_Loadout()
        Try
            ' Replaces the designer's ControlDarkDark, so the parent shows through wherever the
            ' skin images leave gaps.
            Me.BackColor = Color.Transparent
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Layers are drawn back to front: shadow, background, four corners, weapon. The shadow is
    ''' coloured when the tile is selected or hovered and black otherwise. If an image is still
    ''' Nothing before SetSkinImages, the exception skips the rest of the custom drawing.
    ''' </summary>
    Protected Overrides Sub OnPaint(ByVal e As PaintEventArgs)
        Try
            Try
                Dim g As Graphics = e.Graphics
                g.SmoothingMode = SmoothingMode.HighQuality
                g.CompositingQuality = CompositingQuality.HighSpeed

                'background
                Dim r As New Rectangle(0, 0, _mse_control_Background.Width + 20, _mse_control_Background.Height)
                If isSelected = True Or _hover = True Then
                    g.DrawImage(_mse_control_ShadowColor, r)
                Else
                    g.DrawImage(_mse_control_ShadowBlack, r)
                End If

                ' The background is drawn into r, which is 20 px wider than the image. A 140 px
                ' wide background therefore fills 160 px, the designer width of the tile.
                g.DrawImage(_mse_control_Background, r)

                ' Draw the Corners
                g.DrawImage(_mse_TopLeft_Corner, r.Left + _marginCorner_small, r.Top + _marginCorner_small, _mse_TopLeft_Corner.Width, _mse_TopLeft_Corner.Height)
                ' Right and bottom corners are inset by the large margin (14), left and top by the
                ' small one (6). With r 160 wide and a 10 px corner, the top-right corner starts
                ' at x = 160 - 10 - 14 = 136.
                g.DrawImage(_mse_TopRight_Corner, r.Right - _mse_TopRight_Corner.Width - _marginCorner_large, r.Top + _marginCorner_small, _mse_TopRight_Corner.Width, _mse_TopRight_Corner.Height)
                g.DrawImage(_mse_BottomLeft_Corner, r.Left + _marginCorner_small, r.Bottom - _mse_BottomLeft_Corner.Height - _marginCorner_large, _mse_BottomLeft_Corner.Width, _mse_BottomLeft_Corner.Height)
                g.DrawImage(_mse_BottomRight_Corner, r.Right - _mse_BottomRight_Corner.Width - _marginCorner_large, r.Bottom - _mse_BottomRight_Corner.Height - _marginCorner_large, _mse_BottomRight_Corner.Width, _mse_BottomRight_Corner.Height)

                'weapon

                If _mse_control_weapon_image IsNot Nothing Then
                    If Me.Enabled = True Then
                        g.DrawImage(_mse_control_weapon_image, 20, 40, _mse_control_weapon_image.Width, _mse_control_weapon_image.Height)
                    Else
                        ' The grey copy is drawn with the colour image's size, so both variants
                        ' occupy the same box at (20, 40).
                        g.DrawImage(_mse_control_weapon_imageBW, 20, 40, _mse_control_weapon_image.Width, _mse_control_weapon_image.Height)
                    End If
                End If


            Catch ex As Exception

            End Try
        Finally
            ' In the Finally block, so base painting and the Paint event still run when custom
            ' drawing fails.
            MyBase.OnPaint(e)
        End Try

    End Sub

    ''' <summary>
    ''' Loads the weapon first so the name and pictures exist, then applies the same label state as
    ''' the isSelected setter. Next it loads the background and shadows, and finally requests a
    ''' repaint.
    ''' </summary>
    Public Sub InitClientValues()
        Try

            DisplayWeapon()

            If _isSelected = True Then
                lblWeaponName.GlowColor = Color.DarkRed
                lblSelect.GlowColor = Color.DarkRed
                lblSelect.Text = "selected"
            Else
                lblWeaponName.GlowColor = Color.RoyalBlue
                lblSelect.GlowColor = Color.RoyalBlue

                ' Casting to Keys shows the enum name, e.g. 49 becomes "D1". A code with no Keys
                ' member shows as its number.
                lblSelect.Text = CType(_loadoutmacro.Loadout_Key, Keys).ToString

            End If
            SetSkinImages()

            Me.Invalidate()

        Catch ex As Exception

        End Try
    End Sub

    Private Sub DisplayWeapon()
        Try

            ' FirstOrDefault gives Nothing when no weapon matches Primary_Id. The tile then keeps
            ' the designer text "weapon name" and draws no picture.
            Dim weapon = _weapons.Where(Function(q) q.Id = _loadoutmacro.Primary_Id).Select(Function(q) q).FirstOrDefault

            If weapon IsNot Nothing Then

                Me.lblWeaponName.Text = weapon.Weapon_Name

                'weapon
                Dim prov As New Mse_LocalDB.mse_SkinProvider
                ' Requested at 120×30 and drawn at (20, 40), so it spans x 20–140 below the name
                ' label.
                Me._mse_control_weapon_image = prov.GetLoadoutImage(weapon.mse_image, New Size(120, 30))

                'Grey 
                Dim colorfilter = New Mse_LocalDB.BlackWhiteFilter
                ' The grey version is built once here, so OnPaint only chooses between two ready
                ' images.
                Me._mse_control_weapon_imageBW = colorfilter.ExecuteFilter(Me._mse_control_weapon_image)
                colorfilter.Dispose()
                colorfilter = Nothing

                prov.Dispose()
                prov = Nothing

            End If

        Catch ex As Exception

        End Try
    End Sub
#End Region

#Region "imagedrawing"
    ''' <summary>
    ''' Set only by DisplayWeapon. OnPaint skips the weapon while this is Nothing.
    ''' </summary>
    Dim _mse_control_weapon_image As Image = Nothing
    Dim _mse_control_weapon_imageBW As Image = Nothing

    'background
    Dim _mse_control_Background As Image = Nothing
    Dim _mse_control_ShadowBlack As Image = Nothing
    Dim _mse_control_ShadowColor As Image = Nothing

    'corners
    Public _mse_TopRight_Corner As Image = Nothing
    Public _mse_TopLeft_Corner As Image = Nothing
    Public _mse_BottomRight_Corner As Image = Nothing
    Public _mse_BottomLeft_Corner As Image = Nothing

    'margin
    Private _marginCorner_small As Integer = 6
    ''' <summary>
    ''' OnPaint uses the small margin for left and top corner offsets and the large margin for right
    ''' and bottom ones.
    ''' </summary>
    Private _marginCorner_large As Integer = 14
#End Region

#Region "skinning"
    Private Sub SetSkinImages()
        Try

            Dim prov As New Mse_LocalDB.mse_SkinProvider

            'shadowimages
            Dim filter As New Mse_LocalDB.OpacityFilter
            ' The 0.2 opacity is applied only to the coloured shadow. The black shadow is used as
            ' the provider returns it.
            filter.opacityvalue = 0.2

            Me._mse_control_Background = prov.GetBackGround(mse_BackGround.BF4_Loadout)
            Me._mse_control_ShadowBlack = prov.GetSkinWeaponLoadoutShadowBlack()
            ' mse_light_color picks the shadow tint. A new value takes effect only at the next
            ' SetSkinImages, which InitClientValues calls.
            Me._mse_control_ShadowColor = filter.ExecuteFilter(prov.GetSkinWeaponLoadoutShadowColor(mse_light_color))

            filter.Dispose()
            filter = Nothing

            prov.Dispose()
            prov = Nothing

            first = True
            Me.Invalidate()

        Catch ex As Exception

        End Try
    End Sub

#Region " Properties "
    Private _mse_skin_type As Mse_LocalDB.mse_Type_Skin = mse_skin_subscription
    ''' <summary>
    ''' These skin property setters only store the value. None of them reloads images or repaints.
    ''' </summary>
    Public Property mse_skin_type() As Mse_LocalDB.mse_Type_Skin
        Get
            Return Me._mse_skin_type
        End Get
        Set(ByVal nval As Mse_LocalDB.mse_Type_Skin)
            Me._mse_skin_type = nval
        End Set
    End Property

    Private _mse_skin_subscription As Mse_LocalDB.mse_Skin_Subscription = Mse_LocalDB.mse_Skin_Subscription.Black
    Public Property mse_skin_subscription() As Mse_LocalDB.mse_Skin_Subscription
        Get
            Return Me._mse_skin_subscription
        End Get
        Set(ByVal nval As Mse_LocalDB.mse_Skin_Subscription)
            Me._mse_skin_subscription = nval
        End Set
    End Property

    Private _mse_skin_Custom As Point = New Point(0, 0)
    Public Property mse_skin_Custom() As Point
        Get
            Return Me._mse_skin_Custom
        End Get
        Set(ByVal nval As Point)
            Me._mse_skin_Custom = nval
        End Set
    End Property

    Private _mse_light_color As Integer = 0
    Public Property mse_light_color() As Integer
        Get
            Return Me._mse_light_color
        End Get
        Set(ByVal nval As Integer)
            Me._mse_light_color = nval
        End Set
    End Property
#End Region

#End Region

#Region "selection"
    Dim _isSelected As Boolean = False
    ''' <summary>
    ''' The setter changes label glow and text at once but does not invalidate, so the shadow colour
    ''' follows on the next paint. Deselecting reads _loadoutmacro.Loadout_Key, so the macro must
    ''' already be set.
    ''' </summary>
    Property isSelected() As Boolean
        Get
            Return _isSelected
        End Get
        Set(value As Boolean)
            _isSelected = value

            If _isSelected = True Then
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

#End Region

#Region "Extend"
    Private Sub mse_control_loadout_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            ' DoubleBuffered is protected on Control, so reflection with NonPublic | Instance sets
            ' it on each child label. The inner Try lets one failing child not stop the rest.
            Dim prop As Reflection.PropertyInfo = GetType(Control).GetProperty("DoubleBuffered", System.Reflection.BindingFlags.NonPublic Or System.Reflection.BindingFlags.Instance)
            For Each ctrl As Control In Me.Controls
                Try
                    prop.SetValue(ctrl, True, Nothing)
                Catch ex As Exception

                End Try

            Next
        Catch ex As Exception

        End Try
    End Sub

    'design
    Dim _hover As Boolean = False
    Private Sub mse_control_loadout_MouseEnter(sender As Object, e As EventArgs) Handles MyBase.MouseEnter
        Try
            ' Returning from the child label raises MouseEnter again while _hover is still true,
            ' and this guard stops the sound and pulse from repeating.
            If Not _hover Then

                _hover = True

                'sound
                If Not _isSelected Then

                    ' The host form must be mse_Main_1024. Otherwise the conversion throws and the
                    ' rest of the handler, including the key pulse, is skipped.
                    Dim _main_form As mse_Main_1024 = Me.ParentForm
                    If _main_form.clientUser.mseUserSettings(0).Sound_Interface Then
                        Mse_LocalDB.AudioProvider.Sound.PlayResource("hover", False)
                    End If
                    ' Only an unselected tile is repainted here, because a selected tile already
                    ' draws the coloured shadow.
                    Me.Invalidate()
                End If

                'keys
                If _isSelected Then
                    lblSelect.Text = "selected"
                Else
                    ' While hovered, the label reads "select" instead of the key name shown at
                    ' rest.
                    lblSelect.Text = "select"
                End If

                'pulse keyboard
                Dim kboard As mse_control_Keyboard = CType(Me.Parent.Parent, mse_main_Configure_BF4).Mse_control_Keyboard1
                ' Finds the keyboard key whose code equals Loadout_Key, or Nothing if none
                ' matches. It is kept in _hk so MouseLeave unpulses the same key.
                _hk = kboard.HighLightedKey.Where(Function(c) CType(c.msekeyCode, Integer) = _loadoutmacro.Loadout_Key).FirstOrDefault
                kboard.PulseKey(_hk)
                kboard = Nothing

            End If
        Catch ex As Exception

        End Try
    End Sub

    Private Sub mse_control_loadout_MouseLeave(sender As Object, e As EventArgs) Handles MyBase.MouseLeave, lblSelect.MouseLeave, lblWeaponName.MouseLeave
        Try
            ' MouseLeave also fires when the cursor moves onto a child label. Checking the cursor
            ' against DisplayRectangle keeps the hover state in that case, so only a real exit
            ' resets it.
            If Not Me.DisplayRectangle.Contains(Me.PointToClient(Control.MousePosition)) Then

                _hover = False

                If _isSelected Then
                    lblSelect.Text = "selected"
                Else
                    lblSelect.Text = CType(_loadoutmacro.Loadout_Key, Keys).ToString
                End If

                'uPulse Keyboards
                If _hk IsNot Nothing Then
                    ' Uses the same Parent.Parent path as MouseEnter. The tile must sit in a
                    ' container placed directly inside mse_main_Configure_BF4.
                    Dim kboard As mse_control_Keyboard = CType(Me.Parent.Parent, mse_main_Configure_BF4).Mse_control_Keyboard1
                    kboard.unPulseKey(_hk)
                    kboard = Nothing

                End If

                Me.Invalidate()

            End If
        Catch ex As Exception

        End Try
    End Sub

    Private Sub lblSelect_MouseEnter(sender As Object, e As EventArgs) Handles lblSelect.MouseEnter
        Try
            ' Unlike entering the tile, entering the label plays the sound whether or not the tile
            ' is selected.
            lblSelect.GlowColor = Color.DarkRed

            Dim _main_form As mse_Main_1024 = Me.ParentForm
            If _main_form.clientUser.mseUserSettings(0).Sound_Interface Then
                Mse_LocalDB.AudioProvider.Sound.PlayResource("hover", False)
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

#End Region

#Region "events"
    ''' <summary>
    ''' Carries this tile's macro. The tile does not set isSelected itself; the handler decides
    ''' that.
    ''' </summary>
    Public Event Select_Loadout(ByVal value As mseBF4MacroDto)

    Private Sub lblSelect_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblSelect.Click
        ' A click on an already selected tile raises nothing.
        If Not _isSelected Then
            RaiseEvent Select_Loadout(_loadoutmacro)
        End If
    End Sub

#End Region

End Class
