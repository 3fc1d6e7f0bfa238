Imports Mse_LocalDB
Imports DORMELIO.MseService
Imports System.Windows.Forms
Imports System.Drawing.Drawing2D


Public Class mse_control_loadout_BF3


#Disable Warning BC42105 ' Function doesn't return a value on all code paths
#Disable Warning BC42105 ' Function doesn't return a value on all code paths
    ''' <summary>
    ''' Assigning to the property name sets its return value, so the getter always returns the base
    ''' parameters. ORing in &amp;H2000000 keeps the existing extended styles and adds
    ''' WS_EX_COMPOSITED, which makes Windows paint the control and its child labels bottom-to-top
    ''' into one buffer.
    ''' </summary>
    Protected Overrides ReadOnly Property CreateParams() As CreateParams
#Enable Warning BC42105 ' Function doesn't return a value on all code paths
#Enable Warning BC42105 ' Function doesn't return a value on all code paths
        Get
            CreateParams = MyBase.CreateParams
            CreateParams.ExStyle = CreateParams.ExStyle Or &H2000000  ' WS_EX_COMPOSITED 
        End Get
    End Property


    ''' <summary>
    ''' Colour picture of the weapon, plus a black-and-white copy that OnPaint uses while the
    ''' control is disabled.
    ''' </summary>
    Dim _mse_control_weapon_image As Image = Nothing
    Dim _mse_control_weapon_imageBW As Image = Nothing

    Dim _mse_control_Background As Image = Nothing
    ''' <summary>
    ''' Two shadow layers: the black one is drawn normally, and the coloured one is drawn when the
    ''' tile is hovered or selected.
    ''' </summary>
    Dim _mse_control_ShadowBlack As Image = Nothing
    Dim _mse_control_ShadowColor As Image = Nothing


    ''' <summary>
    ''' Corner images are drawn inset from the tile edges by the two margins below.
    ''' </summary>
    Public _mse_TopRight_Corner As Image = Nothing
    Public _mse_TopLeft_Corner As Image = Nothing
    Public _mse_BottomRight_Corner As Image = Nothing
    Public _mse_BottomLeft_Corner As Image = Nothing

    ''' <summary>
    ''' True while the pointer is over the tile. It makes the pointer entering a child label count
    ''' as still hovering, and it stops the sound and key pulse from repeating.
    ''' </summary>
    Private _hover As Boolean = False

    Dim _marginCorner_small As Integer = 6  'default 6  
    Dim _marginCorner_large As Integer = 14 'default 14 

    Private Const CS_DROPSHADOW As Integer = &H20000

    Public Sub New()
        ' This call is required by the designer.
        InitializeComponent()
        ' DoubleBuffer with UserPaint and AllPaintingInWmPaint sends all drawing through OnPaint
        ' into an off-screen buffer, which reduces flicker.
        SetStyle(ControlStyles.DoubleBuffer Or ControlStyles.UserPaint Or ControlStyles.AllPaintingInWmPaint, True) '' prevent Flickering 
        UpdateStyles()
        ' Add any initialization after the InitializeComponent() call.
        Init_mse_control_Loadout()
    End Sub


    Dim first As Boolean = True

    Dim _mse_skin_type As mse_Type_Skin = Me.mse_skin_subscription
    Dim _mse_skin_subscription As mse_Skin_Subscription = mse_Skin_Subscription.pro
    Dim _mse_skin_Custom As New Point(0, 0)
    ''' <summary>
    ''' Passed to the skin provider when the coloured shadow is loaded. It must be set before
    ''' InitClientValues runs, or the shadow keeps the old colour.
    ''' </summary>
    Dim _mse_light_color As Int32 = 0
    Dim _isSelected As Boolean = False

    ''' <summary>
    ''' Both must be assigned before InitClientValues. The weapon list is searched for the macro's
    ''' Primary_Id, and the macro's Loadout_Key labels the tile.
    ''' </summary>
    Public _weapons As ArrayOfMseBF3WeaponDto
    Public _loadoutmacro As mseBF3MacroDto


    Private Sub Init_mse_control_Loadout()

        Try

            Me.BackColor = Color.Transparent

        Catch ex As Exception
            Return
        End Try
    End Sub

    ''' <summary>
    ''' Until SetSkinImages has loaded the skin, the background is Nothing. Reading its Width then
    ''' throws, and the empty Catch ends the paint with nothing drawn.
    ''' </summary>
    Protected Overrides Sub OnPaint(e As PaintEventArgs)

        Try

            With e.Graphics
                .SmoothingMode = Drawing2D.SmoothingMode.HighQuality
                .CompositingQuality = System.Drawing.Drawing2D.CompositingQuality.HighSpeed

                '' Draw Image 
                Dim SrcRect As Rectangle = New Rectangle(0, 0, _mse_control_Background.Width + 20, _mse_control_Background.Height)

                If isSelected = True Or _hover = True Then
                    .DrawImage(_mse_control_ShadowColor, SrcRect)
                Else
                    .DrawImage(_mse_control_ShadowBlack, SrcRect)
                End If

                .DrawImage(_mse_control_Background, SrcRect) ''Background
                ''Draw all corners ' 
                .DrawImage(_mse_TopLeft_Corner, SrcRect.Left + _marginCorner_small, SrcRect.Top + _marginCorner_small, _mse_TopLeft_Corner.Width, _mse_TopLeft_Corner.Height)
                ' The right and bottom corners are measured back from the edge using the large
                ' margin. For example, a 160×110 background gives a 180-wide rectangle, so a
                ' 10-wide top-right corner lands at x = 180 − 10 − 14 = 156.
                .DrawImage(_mse_TopRight_Corner, SrcRect.Right - _mse_TopRight_Corner.Width - _marginCorner_large, SrcRect.Top + _marginCorner_small, _mse_TopRight_Corner.Width, _mse_TopRight_Corner.Height)
                .DrawImage(_mse_BottomLeft_Corner, SrcRect.Left + _marginCorner_small, SrcRect.Bottom - _mse_BottomLeft_Corner.Height - _marginCorner_large, _mse_BottomLeft_Corner.Width, _mse_BottomLeft_Corner.Height)
                .DrawImage(_mse_BottomRight_Corner, SrcRect.Right - _mse_BottomRight_Corner.Width - _marginCorner_large, SrcRect.Bottom - _mse_BottomRight_Corner.Height - _marginCorner_large, _mse_BottomRight_Corner.Width, _mse_BottomRight_Corner.Height)

                '' Draw Image weapon 
                If Not _mse_control_weapon_image Is Nothing Then
                    If Me.Enabled = True Then
                        .DrawImage(_mse_control_weapon_image,
                                    20, 40,
                                    _mse_control_weapon_image.Width,
                                    _mse_control_weapon_image.Height)
                    Else
                        ' The grey copy is drawn with the colour image's width and height, so both
                        ' states take the same 20,40 box.
                        .DrawImage(_mse_control_weapon_imageBW,
                                    20, 40,
                                    _mse_control_weapon_image.Width,
                                    _mse_control_weapon_image.Height)
                    End If
                End If
            End With
        Catch ex As Exception
        Finally

        End Try
    End Sub

    ''' <summary>
    ''' Order matters here. DisplayWeapon fills the name and picture, the labels are set next, and
    ''' then the skin is loaded using mse_light_color. Any exception returns early and skips the
    ''' later steps. For example, a Nothing _loadoutmacro throws when the key label is built, so the
    ''' skin is never loaded.
    ''' </summary>
    Sub InitClientValues()
        Try

            DisplayWeapon()

            If _isSelected Then
                Me.lblWeaponName.GlowColor = Drawing.Color.DarkRed
                Me.lblSelect.GlowColor = Drawing.Color.DarkRed
                Me.lblSelect.Text = "selected"
            Else
                Me.lblWeaponName.GlowColor = Drawing.Color.RoyalBlue
                Me.lblSelect.GlowColor = Drawing.Color.RoyalBlue
                ' The stored key code is shown as its Keys name; for example, 112 becomes "F1".
                Me.lblSelect.Text = CType(_loadoutmacro.Loadout_Key, Keys).ToString
            End If

            SetSkinImages()

            Me.Invalidate()

        Catch ex As Exception
            Return
        End Try
    End Sub

    Private Sub DisplayWeapon()
        Try

            ' Takes the first weapon whose Id matches the macro's primary weapon. If none matches,
            ' the name and picture keep their previous values.
            Dim wp = _weapons.Where(Function(q) q.Id = _loadoutmacro.Primary_Id).Select(Function(q) q).FirstOrDefault
            If wp IsNot Nothing Then
                Me.lblWeaponName.Text = wp.Weapon_Name
                Dim sk As New mse_SkinProvider
                ' The picture is requested at 120×30 to fit the area between the name and the
                ' Select label.
                Me._mse_control_weapon_image = sk.GetLoadoutImage(wp.mse_image, New Size(120, 30))

                Dim bw As New BlackWhiteFilter
                ' The grey copy is made once here, so OnPaint never filters anything.
                Me._mse_control_weapon_imageBW = bw.ExecuteFilter(Me._mse_control_weapon_image)
                bw.Dispose()
                bw = Nothing

                sk.Dispose()
                sk = Nothing
            End If

        Catch ex As Exception
            Return
        End Try


    End Sub

    Private Sub SetSkinImages()
        Try
            Dim _mse_skin_provider As New mse_SkinProvider

            Dim c As New OpacityFilter
            ' At 0.2 opacity the coloured shadow shows only as a faint glow behind the tile.
            c.opacityvalue = 0.2

            _mse_control_Background = _mse_skin_provider.GetBackGround(mse_BackGround.LoadoutBlack)
            _mse_control_ShadowBlack = _mse_skin_provider.GetSkinWeaponLoadoutShadowBlack()

            Me._mse_control_ShadowColor = c.ExecuteFilter(_mse_skin_provider.GetSkinWeaponLoadoutShadowColor(mse_light_color))
            c.Dispose()
            c = Nothing

            _mse_skin_provider.Dispose()
            _mse_skin_provider = Nothing

            Me.first = True

            Me.Invalidate()

        Catch ex As Exception
            Return
        End Try
    End Sub

    Public Property mse_skin_type() As mse_Type_Skin
        Get
            Return _mse_skin_type
        End Get
        Set(ByVal value As mse_Type_Skin)
            _mse_skin_type = value
        End Set
    End Property

    Public Property mse_skin_subscription() As mse_Skin_Subscription
        Get
            Return _mse_skin_subscription
        End Get
        Set(ByVal value As mse_Skin_Subscription)
            _mse_skin_subscription = value
        End Set
    End Property

    Public Property mse_skin_Custom() As Point
        Get
            Return _mse_skin_Custom
        End Get
        Set(ByVal value As Point)
            _mse_skin_Custom = value
        End Set
    End Property

    Public Property mse_light_color() As Int32
        Get
            Return _mse_light_color
        End Get
        Set(ByVal value As Int32)
            _mse_light_color = value
        End Set
    End Property

    ''' <summary>
    ''' The setter repeats the label styling from InitClientValues but has no Try. Setting it to
    ''' False before _loadoutmacro is assigned throws to the caller.
    ''' </summary>
    Public Property isSelected() As Boolean
        Get
            Return _isSelected
        End Get
        Set(ByVal value As Boolean)
            _isSelected = value

            If _isSelected Then
                Me.lblWeaponName.GlowColor = Color.DarkRed
                Me.lblSelect.GlowColor = Color.DarkRed
                Me.lblSelect.Text = "selected"
            Else
                Me.lblWeaponName.GlowColor = Color.RoyalBlue
                Me.lblSelect.GlowColor = Color.RoyalBlue
                Me.lblSelect.Text = CType(Me._loadoutmacro.Loadout_Key, Keys).ToString
            End If

        End Set
    End Property


    Private Sub mse_control_loadout_Load(sender As Object, e As EventArgs) Handles Me.Load

        Try
            ' DoubleBuffered is protected on Control, so reflection is used to turn it on for each
            ' direct child label. Each child has its own Try, so a failure on one label does not
            ' stop the rest.
            Dim DoubleBufferedPropertyInfo = GetType(Control).GetProperty("DoubleBuffered", System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.NonPublic)
            For Each crt As Control In Me.Controls
                Try
                    DoubleBufferedPropertyInfo.SetValue(crt, True, Nothing)
                Catch ex As Exception
                End Try
            Next
        Catch ex As Exception
        End Try
    End Sub

    Private _hk As mseKeyboard_Key = Nothing
    Private Sub mse_control_loadout_MouseEnter(sender As Object, e As EventArgs) Handles Me.MouseEnter
        Try
            ' MouseEnter can fire again when the pointer comes back from a child label. The guard
            ' makes the sound and pulse happen only once per visit.
            If _hover = False Then
                _hover = True

                If Not isSelected Then
                    ' The sound plays only if the first entry in the user's settings has interface
                    ' sounds turned on.
                    If CType(Me.ParentForm, mse_Main_1024).clientUser.mseUserSettings(0).Sound_Interface Then AudioProvider.Sound.PlayResource("hover", False)
                    Me.Invalidate()
                End If


                If isSelected Then
                    Me.lblSelect.Text = "selected"
                Else
                    Me.lblSelect.Text = "select"
                End If

                ' The tile's grandparent must be the configure screen. The first highlighted key
                ' whose code equals the loadout key is kept in _hk so that MouseLeave can stop the
                ' same key.
                With CType(Me.Parent.Parent, mse_main_Configure_BF3).Mse_control_Keyboard1
                    _hk = .HighLightedKey.Where(Function(c) CType(c.msekeyCode, System.Windows.Forms.Keys) = Me._loadoutmacro.Loadout_Key).FirstOrDefault
                    .PulseKey(_hk)
                End With


            End If
        Catch ex As Exception

        End Try
    End Sub

    Private Sub mse_control_loadout_MouseLeave(sender As Object, e As EventArgs) Handles Me.MouseLeave, lblSelect.MouseLeave, lblWeaponName.MouseLeave
        Try

            ' Moving onto a child label raises MouseLeave on the tile even though the pointer is
            ' still inside it. Exiting here keeps the hover state and the pulse running.
            If Me.DisplayRectangle.Contains(Me.PointToClient(System.Windows.Forms.Cursor.Position)) Then
                Exit Sub
            End If

            _hover = False


            If isSelected Then
                Me.lblSelect.Text = "selected"
            Else
                ' Puts back the key name that replaced "select" on entry.
                Me.lblSelect.Text = CType(Me._loadoutmacro.Loadout_Key, Keys).ToString
            End If


            ' The key is unpulsed only if MouseEnter found one. _hk is not cleared, and the next
            ' MouseEnter replaces it.
            If _hk IsNot Nothing Then
                With CType(Me.Parent.Parent, mse_main_Configure_BF3).Mse_control_Keyboard1
                    .unPulseKey(_hk)
                End With
            End If


            Me.Invalidate()

        Catch ex As Exception

        End Try
    End Sub

    Private Sub lblSelect_MouseEnter(sender As Object, e As EventArgs) Handles lblSelect.MouseEnter
        Try
            Me.lblSelect.GlowColor = Drawing.Color.DarkRed

            If CType(Me.ParentForm, mse_Main_1024).clientUser.mseUserSettings(0).Sound_Interface Then AudioProvider.Sound.PlayResource("hover", False)

            Me.Invalidate()

        Catch ex As Exception

        End Try
    End Sub
    Private Sub lblSelect_MouseLeave(sender As Object, e As EventArgs) Handles lblSelect.MouseLeave
        Try
            Me.lblSelect.GlowColor = If(_isSelected, Drawing.Color.DarkRed, Drawing.Color.RoyalBlue)
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Carries the tile's macro, so the screen knows which loadout was picked.
    ''' </summary>
    Public Event Select_Loadout(ByVal value As mseBF3MacroDto)
    Private Sub lblSelect_Click(sender As Object, e As EventArgs) Handles lblSelect.Click

        ' Clicking a tile that is already selected raises nothing.
        If Me.isSelected Then
            Exit Sub
        End If

        RaiseEvent Select_Loadout(Me._loadoutmacro)

    End Sub

End Class
