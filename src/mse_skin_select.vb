''' <summary>
''' Draws a theme preview as a picture with a title below it, each over a shadow image that becomes
''' tinted while the mouse is over the control or while it is selected. Setting skinLightColor calls
''' SetSkinImages, which loads all six images for the current mseSubscription and tint, then resizes
''' them. Until that first happens the image fields are Nothing, so OnPaint's drawing fails and only
''' the base painting runs. Set mseSubscription before skinLightColor, because changing the
''' subscription alone reloads nothing. The mouse handlers switch the hover flag and play sounds
''' according to the parent form's first user-settings entry.
''' </summary>
Public Class mse_skin_select

    Const CS_DROPSHADOW = 131072
#Region "Values"


    ''' <summary>
    ''' Shared top-left corner for the picture and both of its shadows; SetSkinImages resizes all
    ''' three to 90x30.
    ''' </summary>
    Private _mse_skinImage_location As New Point(3, 3)
    Private _mse_skinImage_size As New Size(90, 30)
    Private _mse_skinImage As Image = Nothing
    Private _mse_skinImage_Shadow As Image = Nothing
    Private _mse_skinImage_ShadowColor As Image = Nothing

    ''' <summary>
    ''' Only Y is read from this location, because OnPaint centres the title horizontally;
    ''' SetSkinImages resizes the title images to 80x18.
    ''' </summary>
    Private _mse_skinTitle_location As New Point(3, 36)
    Private _mse_skinTitle_size As New Size(80, 18)
    Private _mse_skinTitle As Image = Nothing
    Private _mse_skinTitle_Shadow As Image = Nothing
    Private _mse_skinTitle_ShadowColor As Image = Nothing
    Private _mse_skin_GlowColor As Image = Nothing

    Private _SelectionColor As Color = Color.White
#End Region

#Region "initialize"
    Public Sub New()

        ' This call is required by the Windows Form Designer.
        InitializeComponent()
        Me.SetStyle(CType(0, ControlStyles), True)
        Me.UpdateStyles()
        ' Replaces the designer's ControlDarkDark background, so only the drawn images stand out.
        Me.BackColor = Color.Transparent
    End Sub

    ''' <summary>
    ''' Writes the field directly rather than through skinLightColor, so no images are reloaded. Any
    ''' failure, such as no parent form, a parent of another type or no settings entry, is silently
    ''' ignored.
    ''' </summary>
    Private Sub InitClientValues()
        Try
            _skinLightColor = CType(MyBase.ParentForm, mse_Main_1024).clientUser.mseUserSettings(0).Skin_LightColor
        Catch ex As Exception

        End Try

    End Sub

#End Region
#Region "Control"

#End Region
#Region "Form_Events"

    Private Sub mse_skincustom_selector_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        Try
            If True Then
                Me.BackColor = Color.Transparent
                Dim propInfo As Reflection.PropertyInfo = GetType(Control).GetProperty("DoubleBuffered", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
            End If
        Catch ex As Exception

        End Try
    End Sub

#End Region

#Region "Paint"
    Protected Overrides ReadOnly Property CreateParams As System.Windows.Forms.CreateParams
        Get
            Dim cp As CreateParams = MyBase.CreateParams
            ' Adds WS_EX_COMPOSITED, so Windows paints this window and its children bottom-up into
            ' an off-screen buffer, which reduces flicker when the glow switches on or off.
            cp.ExStyle = cp.ExStyle Or &H2000000
            Return cp
        End Get
    End Property


    ''' <summary>
    ''' Paints in layers: the shadow or tinted shadow, then the picture on top at the same point,
    ''' then the title shadow and the title. Any exception, such as an image not yet loaded, skips
    ''' the remaining layers, but base painting still runs in Finally.
    ''' </summary>
    Protected Overrides Sub OnPaint(ByVal e As System.Windows.Forms.PaintEventArgs)
        Try
            Dim G As Graphics = e.Graphics : G.SmoothingMode = Drawing2D.SmoothingMode.HighQuality : G.CompositingQuality = Drawing2D.CompositingQuality.HighSpeed
            If _hoverControl Or _isSelected Then
                G.DrawImage(_mse_skinImage_ShadowColor, _mse_skinImage_location.X, _mse_skinImage_location.Y, _mse_skinImage_ShadowColor.Width, _mse_skinImage_ShadowColor.Height)

            Else
                G.DrawImage(_mse_skinImage_Shadow, _mse_skinImage_location.X, _mse_skinImage_location.Y, _mse_skinImage_Shadow.Width, _mse_skinImage_Shadow.Height)
            End If
            G.DrawImage(_mse_skinImage, _mse_skinImage_location.X, _mse_skinImage_location.Y, _mse_skinImage.Width, _mse_skinImage.Height)
            If _hoverControl Or _isSelected Then
                ' All three title layers use the plain shadow's width for centring, so they share
                ' one left edge. For example, a width of 96 and a title width of 80 give (96 - 80)
                ' \ 2 = 8.
                G.DrawImage(_mse_skinTitle_ShadowColor, (Me.Width - _mse_skinTitle_Shadow.Width) \ 2, _mse_skinTitle_location.Y, _mse_skinTitle_ShadowColor.Width, _mse_skinTitle_ShadowColor.Height)
            Else
                G.DrawImage(_mse_skinTitle_Shadow, (Me.Width - _mse_skinTitle_Shadow.Width) \ 2, _mse_skinTitle_location.Y, _mse_skinTitle_Shadow.Width, _mse_skinTitle_Shadow.Height)
            End If

            G.DrawImage(_mse_skinTitle, (Me.Width - _mse_skinTitle_Shadow.Width) \ 2, _mse_skinTitle_location.Y, _mse_skinTitle.Width, _mse_skinTitle.Height)
        Catch ex As Exception
        Finally
            MyBase.OnPaint(e)
        End Try
    End Sub

#End Region

#Region "Sub_Properties"

    Private _isSelected As Boolean = False
    ''' <summary>
    ''' The owner sets this flag; a click does not change it. Setting it repaints, so the tinted
    ''' shadows show or hide at once.
    ''' </summary>
    Property isSelected() As Boolean
        Get
            Return _isSelected
        End Get
        Set(ByVal value As Boolean)
            _isSelected = value
            Invalidate()
        End Set
    End Property

    Private _mseSubscription As Integer = 1
    ''' <summary>
    ''' Cast to mse_Skin_Subscription when images load. A new value only takes effect on the next
    ''' skinLightColor assignment.
    ''' </summary>
    Property mseSubscription() As Integer
        Get
            Return _mseSubscription
        End Get
        Set(ByVal value As Integer)
            _mseSubscription = value
        End Set
    End Property
    Private _skinLightColor As Integer = 0
    ''' <summary>
    ''' Every assignment reloads and resizes all six images, even when the value has not changed.
    ''' </summary>
    Public Property skinLightColor() As Integer
        Get
            Return _skinLightColor
        End Get
        Set(ByVal value As Integer)
            _skinLightColor = value
            SetSkinImages()
        End Set
    End Property
#End Region
#Region "Sub_GraphicalSets"

    ''' <summary>
    ''' Loads the picture, the title and their plain and tinted shadows from the provider, then
    ''' scales the picture set to _mse_skinImage_size and the title set to _mse_skinTitle_size. If
    ''' anything throws, the remaining steps are skipped: some fields keep their old images and no
    ''' repaint is requested.
    ''' </summary>
    Private Sub SetSkinImages()
        Try
            Dim oldImages() As Image = {_mse_skinImage, _mse_skinImage_Shadow, _mse_skinImage_ShadowColor, _mse_skinTitle, _mse_skinTitle_Shadow, _mse_skinTitle_ShadowColor}
            Dim SkinProvider As New Mse_LocalDB.mse_SkinProvider
            _mse_skinImage = SkinProvider.GetSkinImage(CType(_mseSubscription, Mse_LocalDB.mse_Skin_Subscription))
            _mse_skinImage_Shadow = SkinProvider.GetSkinImageShadow(CType(_mseSubscription, Mse_LocalDB.mse_Skin_Subscription))
            _mse_skinImage_ShadowColor = SkinProvider.GetSkinImageShadowColor(CType(_mseSubscription, Mse_LocalDB.mse_Skin_Subscription), _skinLightColor)
            _mse_skinTitle = SkinProvider.GetSkinTitle(CType(_mseSubscription, Mse_LocalDB.mse_Skin_Subscription))
            _mse_skinTitle_Shadow = SkinProvider.GetSkinTitleShadow(CType(_mseSubscription, Mse_LocalDB.mse_Skin_Subscription))
            _mse_skinTitle_ShadowColor = SkinProvider.GetSkinTitleShadowColor(CType(_mseSubscription, Mse_LocalDB.mse_Skin_Subscription), _skinLightColor)
            ' Hue is the tint plus 180 degrees, the opposite hue at full saturation and value.
            _SelectionColor = SkinProvider.ColorFromHSV(_skinLightColor + 180, 1, 1)
            Dim resizeFilter As New Mse_LocalDB.ResizeFilter
            resizeFilter.Width = _mse_skinImage_size.Width
            resizeFilter.Height = _mse_skinImage_size.Height
            _mse_skinImage = ResizeAndRelease(resizeFilter, _mse_skinImage)
            _mse_skinImage_Shadow = ResizeAndRelease(resizeFilter, _mse_skinImage_Shadow)
            _mse_skinImage_ShadowColor = ResizeAndRelease(resizeFilter, _mse_skinImage_ShadowColor)
            resizeFilter.Width = _mse_skinTitle_size.Width
            resizeFilter.Height = _mse_skinTitle_size.Height
            _mse_skinTitle = ResizeAndRelease(resizeFilter, _mse_skinTitle)
            _mse_skinTitle_Shadow = ResizeAndRelease(resizeFilter, _mse_skinTitle_Shadow)
            _mse_skinTitle_ShadowColor = ResizeAndRelease(resizeFilter, _mse_skinTitle_ShadowColor)
            resizeFilter.Dispose()
            resizeFilter = Nothing
            SkinProvider.Dispose()
            SkinProvider = Nothing
            For Each oldImage As Image In oldImages
                If oldImage IsNot Nothing Then oldImage.Dispose()
            Next
            Invalidate()
        Catch ex As Exception

        End Try

    End Sub

    Private Function ResizeAndRelease(filter As Mse_LocalDB.ResizeFilter, source As Image) As Image
        Dim result As Image = filter.ExecuteFilter(source)
        If source IsNot Nothing AndAlso result IsNot source Then source.Dispose()
        Return result
    End Function
#End Region

#Region "Mouse_Events"
    ''' <summary>
    ''' Read by OnPaint together with _isSelected to choose the tinted shadows.
    ''' </summary>
    Private _hoverControl As Boolean = False
    Private Sub mse_skin_select_MouseEnter(sender As Object, e As EventArgs) Handles MyBase.MouseEnter
        Try
            ' The parent form is cast before _hoverControl is set, so if the cast or settings
            ' lookup throws, the hover highlight is skipped as well as the sound.
            If CType(MyBase.ParentForm, mse_Main_1024).clientUser.mseUserSettings(0).Sound_Interface = True Then Mse_LocalDB.AudioProvider.Sound.PlayResource("hover", False)
            _hoverControl = True
            Invalidate()
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Clears the hover state with no sound; a selected control stays tinted.
    ''' </summary>
    Private Sub mse_skin_select_MouseLeave(sender As Object, e As EventArgs) Handles MyBase.MouseLeave
        Try
            _hoverControl = False
            Invalidate()
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Only plays the click sound; any selection change is left to the owner through isSelected.
    ''' </summary>
    Private Sub mse_skin_select_MouseDown(sender As Object, e As MouseEventArgs) Handles MyBase.MouseDown
        Try
            If CType(MyBase.ParentForm, mse_Main_1024).clientUser.mseUserSettings(0).Sound_Interface = True Then Mse_LocalDB.AudioProvider.Sound.PlayResource("click", False)
        Catch ex As Exception

        End Try
    End Sub
#End Region
End Class
