Imports Mse_LocalDB
Imports Mse_LocalDB.BasicFilter
Imports System.Drawing
Imports System.Drawing.Drawing2D
Imports System.Windows.Forms.VisualStyles


Imports System.Windows.Forms

''' <summary>
''' Draws one loadout as a skinned card and reports a click on its Select label. The host assigns
''' _weapons, _loadoutmacro and the four public corner images, then calls InitClientValues. That
''' call resolves the primary weapon, builds colour and grayscale images of it, loads the skin
''' images and repaints. OnPaint layers a shadow, the background, the corners and the weapon image.
''' Mouse enter and leave toggle _hover, swap the Select label text and pulse or unpulse the
''' loadout's key on a keyboard control found through Parent.Parent. Until the skin images exist,
''' the paint code throws and the catch leaves the card blank.
''' </summary>
Public Class mse_control_loadout_BF1
    Inherits UserControl
 
#Region "GLOBAL VAR - SHADOW IMAGE - CORNER IMAGES"
    ''' <summary>
    ''' Set by DisplayWeapon and drawn only when not Nothing; its size is also used when the
    ''' grayscale copy is drawn.
    ''' </summary>
    Private _mse_control_weapon_image As Image = Nothing
    ''' <summary>
    ''' Grayscale copy made by BlackWhiteFilter from the colour image, drawn when the control is
    ''' disabled.
    ''' </summary>
    Private _mse_control_weapon_imageBW As Image = Nothing

    ''' <summary>
    ''' Also sets the canvas size in OnPaint, so nothing is drawn until SetSkinImages has assigned
    ''' it.
    ''' </summary>
    Private _mse_control_Background As System.Drawing.Image = Nothing
    Private _mse_control_ShadowBlack As System.Drawing.Image = Nothing
    ''' <summary>
    ''' Tinted shadow at 0.2 opacity, drawn instead of the black one while hovered or selected.
    ''' </summary>
    Private _mse_control_ShadowColor As System.Drawing.Image = Nothing

    ''' <summary>
    ''' Public and never assigned here, so the host must set all four corner images before painting.
    ''' Otherwise DrawImage throws, the catch ends the paint, and the weapon image is never drawn.
    ''' </summary>
    Public _mse_TopRight_Corner As System.Drawing.Image = Nothing
    Public _mse_TopLeft_Corner As System.Drawing.Image = Nothing
    Public _mse_BottomRight_Corner As System.Drawing.Image = Nothing
    Public _mse_BottomLeft_Corner As System.Drawing.Image = Nothing

    ''' <summary>
    ''' Set on MouseEnter and cleared only when the cursor has really left, so a repeated enter
    ''' neither replays the sound nor pulses the key again.
    ''' </summary>
    Private _hover As Boolean = False


    ''' <summary>
    ''' The small margin insets the left and top corners and the large margin insets the right and
    ''' bottom ones. With a 140-wide background the canvas right edge is 160, so a 10-wide top-right
    ''' corner lands at 160 - 10 - 14 = 136.
    ''' </summary>
    Private _marginCorner_small As Integer = 6
    Private _marginCorner_large As Integer = 14

#End Region

#Region "DOUBLE BUFFER PROP"
    Private Const CS_DROPSHADOW = &H20000
    Private first As Boolean = True

    Protected Overrides ReadOnly Property CreateParams() As CreateParams
        Get
            Dim cp As CreateParams = MyBase.CreateParams
            ' Adds WS_EX_COMPOSITED, so Windows paints this window and its children bottom-to-top
            ' into one buffer, which cuts flicker between the card and its labels.
            cp.ExStyle = cp.ExStyle Or &H2000000
            Return cp
        End Get
    End Property
#End Region

#Region "OFFICIAL WEB-SKIN PROPS"
    ''' <summary>
    ''' The skin fields are stored for the host through the properties below; only the light colour
    ''' is read here, by SetSkinImages.
    ''' </summary>
    Private _mse_skin_type As Mse_LocalDB.mse_Type_Skin = mse_skin_subscription
    Private _mse_skin_subscription As Mse_LocalDB.mse_Skin_Subscription = mse_Skin_Subscription.mse_skin_standard
    Private _mse_skin_Custom As Point = New Point(0, 0)
    Private _mse_light_color As Integer = 0
#End Region


#Region "PERSONALIZED VAR"
    Private _isSelected As Boolean = False
    ''' <summary>
    ''' Both fields must be set before InitClientValues. Weapons are matched on Primary_Id, and
    ''' Loadout_Key is cast to Keys for the label text, so a value of 65 shows "A".
    ''' </summary>
    Public _weapons As MseService.ArrayOfMseBF1WeaponDto
    Public _loadoutmacro As MseService.mseBF1MacroDto
#End Region

#Region "MOUSE HOVER EFFECT - HIGH LIGHTED KEY"
    ''' <summary>
    ''' Key found on MouseEnter and kept so MouseLeave unpulses the same key; it is Nothing when no
    ''' key matched.
    ''' </summary>
    Private _hk As mseKeyboard_Key = Nothing
#End Region

#Region "INIT CONTROL PROC"
    Public Sub New()
        
        ' Cet appel est requis par le concepteur.
        InitializeComponent()

        ' Ajoutez une initialisation quelconque après l'appel InitializeComponent().
        Me.SetStyle(CType(0, ControlStyles), True)
        Me.UpdateStyles()

        ' Replaces the designer's ControlDarkDark back colour with Transparent.
        Init_mse_control_Loadout()

    End Sub

    Private Sub Init_mse_control_Loadout()
        Try

            Me.BackColor = Color.Transparent

        Catch ex As Exception

        End Try
    End Sub
#End Region

#Region "PAINTING IMAGES"
    Protected Overrides Sub OnPaint(e As PaintEventArgs)
        Try


            Dim g As System.Drawing.Graphics = e.Graphics
            g.SmoothingMode = Drawing2D.SmoothingMode.HighQuality
            g.CompositingQuality = Drawing2D.CompositingQuality.HighSpeed

            ' Built from the background image, not from the control's size: 20 pixels wider, same
            ' height.
            Dim canvas As System.Drawing.Rectangle = New Rectangle(0, 0, _mse_control_Background.Width + 20, _mse_control_Background.Height)

            ' Draw order matters because each image covers the one before it: shadow, then
            ' background, then corners, then weapon.
            If isSelected Or _hover Then
                g.DrawImage(_mse_control_ShadowColor, canvas)
            Else
                g.DrawImage(_mse_control_ShadowBlack, canvas)
            End If

            g.DrawImage(_mse_control_Background, canvas)

            g.DrawImage(_mse_TopLeft_Corner, canvas.Left + _marginCorner_small, canvas.Top + _marginCorner_small, _mse_TopLeft_Corner.Width, _mse_TopLeft_Corner.Height)
            g.DrawImage(_mse_TopRight_Corner, canvas.Right - _mse_TopRight_Corner.Width - _marginCorner_large, canvas.Top + _marginCorner_small, _mse_TopRight_Corner.Width, _mse_TopRight_Corner.Height)

            g.DrawImage(_mse_BottomLeft_Corner, canvas.Left + _marginCorner_small, canvas.Bottom - _mse_BottomLeft_Corner.Height - _marginCorner_large, _mse_BottomLeft_Corner.Width, _mse_BottomLeft_Corner.Height)
            g.DrawImage(_mse_BottomRight_Corner, canvas.Right - _mse_BottomRight_Corner.Width - _marginCorner_large, canvas.Bottom - _mse_BottomRight_Corner.Height - _marginCorner_large, _mse_BottomRight_Corner.Width, _mse_BottomRight_Corner.Height)


            If _mse_control_weapon_image IsNot Nothing Then
                If Me.Enabled Then
                    ' Fixed at (20, 40), between the name label and the Select label, at the
                    ' image's own size.
                    g.DrawImage(_mse_control_weapon_image, 20, 40, _mse_control_weapon_image.Width, _mse_control_weapon_image.Height)
                Else
                    ' Uses the colour image's dimensions for the grayscale copy.
                    g.DrawImage(_mse_control_weapon_imageBW, 20, 40, _mse_control_weapon_image.Width, _mse_control_weapon_image.Height)
                End If

            End If

        Catch ex As Exception

        Finally

        End Try

    End Sub
#End Region

#Region "SET MSE-CONTROL AS AN OFFICIAL WEB-SKIN"

    ''' <summary>
    ''' INIT CLIENT VALUES
    ''' </summary>
    Public Sub InitClientValues()

        Try

            ' Runs first so the name and weapon images exist before the skin images are loaded and
            ' the card is invalidated.
            DisplayWeapon()

            If _isSelected Then
                lblWeaponName.GlowColor = System.Drawing.Color.DarkRed
                lblSelect.GlowColor = System.Drawing.Color.DarkRed
                lblSelect.Text = "selected"
            Else
                lblWeaponName.GlowColor = System.Drawing.Color.RoyalBlue
                lblSelect.GlowColor = System.Drawing.Color.RoyalBlue
                ' If _loadoutmacro is Nothing this throws, the catch swallows it and SetSkinImages
                ' never runs, so the card stays blank.
                lblSelect.Text = CType(_loadoutmacro.Loadout_Key, System.Windows.Forms.Keys).ToString()
            End If

            SetSkinImages()

            Me.Invalidate()

        Catch ex As Exception

        End Try

    End Sub

    Private Sub DisplayWeapon()

        Try


            ' Picks the first weapon whose Id equals Primary_Id; with duplicate Ids the first
            ' wins. With no match the result is Nothing, and the label and images keep their
            ' previous values.
            Dim weapon As MseService.mseBF1WeaponDto = _weapons.Where(
                Function(q)
                    Return q.Id = _loadoutmacro.Primary_Id
                End Function).[Select](
                Function(q)
                    Return q
                End Function).FirstOrDefault()
            If weapon IsNot Nothing Then
                lblWeaponName.Text = weapon.Weapon_Name


                Dim SkinProvider As mse_SkinProvider = New mse_SkinProvider()
                _mse_control_weapon_image = SkinProvider.GetLoadoutImage(weapon.mse_image, New Size(120, 30))

                Dim bwf As Mse_LocalDB.BlackWhiteFilter = New BlackWhiteFilter()
                ' The grayscale copy derives from the freshly built colour image; the filter and
                ' provider are disposed but the images they returned are kept.
                _mse_control_weapon_imageBW = bwf.ExecuteFilter(_mse_control_weapon_image)

                bwf.Dispose()
                bwf = Nothing

                SkinProvider.Dispose()
                SkinProvider = Nothing

            End If

        Catch ex As Exception

        End Try
    End Sub

    Private Sub SetSkinImages()
        Try

            Dim SkinProvider As New mse_SkinProvider
            Dim opacFilter As OpacityFilter = New OpacityFilter
            ' Only the colour shadow passes through this filter; the background and black shadow
            ' are used as returned.
            opacFilter.opacityvalue = 0.2
            _mse_control_Background = SkinProvider.GetBackGround(mse_BackGround.mse_background_gunmetal)


            _mse_control_ShadowBlack = SkinProvider.GetSkinWeaponLoadoutShadowBlack()
            ' The tint comes from mse_light_color, so set that property before InitClientValues.
            _mse_control_ShadowColor = opacFilter.ExecuteFilter(SkinProvider.GetSkinWeaponLoadoutShadowColor(mse_light_color))

            opacFilter.Dispose()
            opacFilter = Nothing

            SkinProvider.Dispose()
            SkinProvider = Nothing

            first = True

            Me.Invalidate()


        Catch ex As Exception

        End Try
    End Sub

    Public Property mse_skin_type() As Mse_LocalDB.mse_Type_Skin
        Get
            Return _mse_skin_type
        End Get
        Set(ByVal value As Mse_LocalDB.mse_Type_Skin)
            _mse_skin_type = value
        End Set
    End Property
    Public Property mse_skin_subscription() As Mse_LocalDB.mse_Skin_Subscription
        Get
            Return _mse_skin_subscription
        End Get
        Set(ByVal value As Mse_LocalDB.mse_Skin_Subscription)
            _mse_skin_subscription = value
        End Set
    End Property
    Public Property mse_skin_Custom() As System.Drawing.Point
        Get
            Return _mse_skin_Custom
        End Get
        Set(ByVal value As System.Drawing.Point)
            _mse_skin_Custom = value
        End Set
    End Property
    Public Property mse_light_color() As Integer
        Get
            Return _mse_light_color
        End Get
        Set(ByVal value As Integer)
            _mse_light_color = value
        End Set
    End Property
#End Region

#Region "PROPERTY SELECT"
    Public Property isSelected() As Boolean
        Get
            Return _isSelected
        End Get
        Set(ByVal value As Boolean)
            _isSelected = value
            ' Uses the same label rules as InitClientValues. OnPaint's shadow also reads this
            ' flag, but only shows the change on the next repaint.
            If _isSelected Then
                lblWeaponName.GlowColor = System.Drawing.Color.DarkRed
                lblSelect.GlowColor = System.Drawing.Color.DarkRed
                lblSelect.Text = "selected"
            Else
                lblWeaponName.GlowColor = System.Drawing.Color.RoyalBlue
                lblSelect.GlowColor = System.Drawing.Color.RoyalBlue
                lblSelect.Text = CType(_loadoutmacro.Loadout_Key, System.Windows.Forms.Keys).ToString()

            End If

        End Set
    End Property
#End Region

#Region "ENABLED DOUBLE BUFFER"
    Private Sub mse_control_loadout_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            ' DoubleBuffered is protected, so reflection sets it on each child label; the inner
            ' Try lets one failing child skip without stopping the rest.
            Dim pi As Reflection.PropertyInfo = GetType(Control).GetProperty("DoubleBuffered", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
            For Each cControl As Control In Me.Controls
                Try
                    pi.SetValue(cControl, True, Nothing)
                Catch ex As Exception
                End Try
            Next
        Catch ex As Exception
            ' note if this fails it only results in invalidate flicker 
        End Try
    End Sub
#End Region


#Region "MOUSE EVENT - PERSONO - LED COLORS - GLOW COLOR"
    Private Sub mse_control_loadout_MouseEnter(sender As Object, e As EventArgs) Handles MyBase.MouseEnter
        Try

            If Not _hover Then
                _hover = True

                If Not isSelected Then
                    ' Sound plays only for an unselected card, and only if the first user setting
                    ' of the main form allows interface sounds.
                    If CType(Me.ParentForm, mse_Main_1024).clientUser.mseUserSettings(0).Sound_Interface Then AudioProvider.Sound.PlayResource("hover", False)
                    Me.Invalidate()

                End If

                If isSelected Then
                    lblSelect.Text = "selected"
                Else
                    ' While hovered, an unselected card shows "select" in place of its key name;
                    ' MouseLeave restores the key name.
                    lblSelect.Text = "select"

                End If

                Dim kbd As mse_control_Keyboard
                ' Assumes the card sits two levels below the configure screen; any other parent
                ' makes this cast throw after _hover is already set.
                kbd = CType(Me.Parent.Parent, mse_main_Configure_BF1).Mse_control_Keyboard1

                ' Matches on the integer key code; if nothing matches, Nothing is still passed to
                ' PulseKey.
                _hk = kbd.HighLightedKey.Where(Function(c) CInt(c.msekeyCode) = _loadoutmacro.Loadout_Key).FirstOrDefault
                kbd.PulseKey(_hk)

                kbd = Nothing

            End If

        Catch ex As Exception

        End Try

    End Sub

    Private Sub mse_control_loadout_MouseLeave(sender As Object, e As EventArgs) Handles MyBase.MouseLeave, lblWeaponName.MouseLeave
        Try
            ' MouseLeave also fires when the cursor moves onto a child label. Returning while the
            ' cursor is still inside keeps the hover state, text and pulse alive over lblSelect.
            If Me.DisplayRectangle.Contains(Me.PointToClient(Cursor.Position)) Then Return

            _hover = False


            If isSelected Then
                lblSelect.Text = "selected"
            Else
                lblSelect.Text = CType(_loadoutmacro.Loadout_Key, System.Windows.Forms.Keys).ToString()
            End If

            ' Unpulse only when MouseEnter found a key to pulse.
            If _hk IsNot Nothing Then
                Dim kbd As mse_control_Keyboard
                kbd = CType(Me.Parent.Parent, mse_main_Configure_BF1).Mse_control_Keyboard1

                kbd.unPulseKey(_hk)
                kbd = Nothing
            End If


            Me.Invalidate()


        Catch ex As Exception

        End Try
    End Sub

    Private Sub lblSelect_MouseEnter(sender As Object, e As EventArgs) Handles lblSelect.MouseEnter
        Try

            ' Highlights the label and replays the hover sound when the cursor moves from the card
            ' onto it; MouseLeave below restores the selection's colour.
            lblSelect.GlowColor = System.Drawing.Color.DarkRed
            If CType(Me.ParentForm, mse_Main_1024).clientUser.mseUserSettings(0).Sound_Interface Then AudioProvider.Sound.PlayResource("hover", False)
            Me.Invalidate()

        Catch ex As Exception

        End Try

    End Sub

    Private Sub lblSelect_MouseLeave(sender As Object, e As EventArgs) Handles lblSelect.MouseLeave
        Try
            lblSelect.GlowColor = If(_isSelected, System.Drawing.Color.DarkRed, System.Drawing.Color.RoyalBlue)
            mse_control_loadout_MouseLeave(sender, e)
        Catch ex As Exception

        End Try
    End Sub

#End Region

#Region "SELECT LOADOUT"
    ''' <summary>
    ''' Carries this card's loadout macro; the handler decides what happens and can mark the card
    ''' selected through isSelected.
    ''' </summary>
    Public Event Select_Loadout(ByVal value As MseService.mseBF1MacroDto)

    Private Sub lblSelect_Click(sender As Object, e As EventArgs) Handles lblSelect.Click
        ' Clicking a card that is already selected raises nothing.
        If Not isSelected Then
            RaiseEvent Select_Loadout(Me._loadoutmacro)
        End If

    End Sub
#End Region

End Class
