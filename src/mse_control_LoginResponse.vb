''' <summary>
''' Panel that paints a skinned background and four corner images behind designer-made labels, fills
''' the reply label from an assigned user and reports the back click with that same user.
''' </summary>
Public Class mse_control_LoginResponse

#Region "Variables"
    'Skin
    Dim _mse_control_Background As Image = Nothing
    ''' <summary>
    ''' Corner and shadow images are loaded by SetSkinImages and are only read in OnPaint; each one
    ''' is resized to 20 by 20 pixels before use.
    ''' </summary>
    Dim _mse_TopRight_Corner As Image = Nothing
    Dim _mse_TopLeft_Corner As Image = Nothing
    Dim _mse_BottomRight_Corner As Image = Nothing
    Dim _mse_BottomLeft_Corner As Image = Nothing
    Dim _mse_TopRight_CornerShadow As Image = Nothing
    Dim _mse_TopLeft_CornerShadow As Image = Nothing
    Dim _mse_BottomRight_CornerShadow As Image = Nothing
    Dim _mse_BottomLeft_CornerShadow As Image = Nothing
    ''' <summary>
    ''' Pixel inset that moves the shadow images in from the control's edges, so they sit inside the
    ''' corners rather than flush with them.
    ''' </summary>
    Dim _marginCornerShadow As Integer = 4
    Const CS_DROPSHADOW = &H20000
    'Client variables
    Dim _clientuser As MseService.mseUserDto

    'Skin Variable
    Dim _Opacity As Single = 0.1F
    Public Property mse_skin_type As Mse_LocalDB.mse_Type_Skin = mse_skin_subscription
    Public Property mse_skin_subscription As Mse_LocalDB.mse_Skin_Subscription = Mse_LocalDB.mse_Skin_Subscription.op
    Public Property mse_skin_Custom As Point = New Point(0, 0)
#End Region

#Region "Do no touch : Standard Code"

    ''' <summary>
    ''' Windows reads this when the control's window handle is created, so changing the style bit
    ''' has no effect on a handle that already exists.
    ''' </summary>
    Protected Overrides ReadOnly Property CreateParams As CreateParams
        Get
            Dim cp As CreateParams = MyBase.CreateParams
            cp.ExStyle = cp.ExStyle Or &H2000000
            Return cp
        End Get
    End Property

    Public Sub New()
        'Standard Settings (Do no touch)
        InitializeComponent()
        Me.SetStyle(CType(0, ControlStyles), True)
        Me.UpdateStyles()
        'Custom Settings 
        Init_mse_control_LoginResponse()
    End Sub

    ''' <summary>
    ''' Runs from the constructor, before any caller can set the skin properties, so the first skin
    ''' always comes from their default values. Any exception is swallowed, which leaves the image
    ''' fields Nothing.
    ''' </summary>
    Private Sub Init_mse_control_LoginResponse()
        Try
            Me.BackColor = Color.Transparent
            SetSkinImages()
        Catch ex As Exception
        End Try
    End Sub


    'SKIN LIGHTBOX
    Private Sub SetSkinImages()
        Try

            Dim _skin As New Mse_LocalDB.mse_SkinProvider
            ' A default provider is built first and replaced only for the OP or Custom skin type;
            ' any other type keeps the default provider.
            If mse_skin_type = Mse_LocalDB.mse_Type_Skin.OP Then _skin = New Mse_LocalDB.mse_SkinProvider(mse_skin_subscription)
            If mse_skin_type = Mse_LocalDB.mse_Type_Skin.Custom Then _skin = New Mse_LocalDB.mse_SkinProvider(mse_skin_Custom)


            'SKIN Filters
            Dim opacity As New Mse_LocalDB.OpacityFilter
            opacity.opacityvalue = Me.Opacity

            'SKINS
            _mse_control_Background = _skin.GetBackGround(Mse_LocalDB.mse_BackGround.Default_3)
            _mse_TopRight_Corner = _skin.GetSkinCorner(Mse_LocalDB.mse_CornerOrientation.TopRight)
            _mse_TopLeft_Corner = _skin.GetSkinCorner(Mse_LocalDB.mse_CornerOrientation.TopLeft)
            _mse_BottomRight_Corner = _skin.GetSkinCorner(Mse_LocalDB.mse_CornerOrientation.BottomRight)
            _mse_BottomLeft_Corner = _skin.GetSkinCorner(Mse_LocalDB.mse_CornerOrientation.BottomLeft)

            _mse_TopRight_CornerShadow = _skin.GetCornerShadow(Mse_LocalDB.mse_Orientation.Right)
            _mse_TopLeft_CornerShadow = _skin.GetCornerShadow(Mse_LocalDB.mse_Orientation.Left)
            _mse_BottomRight_CornerShadow = _skin.GetCornerShadow(Mse_LocalDB.mse_Orientation.Bottom)
            _mse_BottomLeft_CornerShadow = _skin.GetCornerShadow(Mse_LocalDB.mse_Orientation.Top)

            Dim resize As New Mse_LocalDB.ResizeFilter

            ' Both values come out as 20, so every corner and shadow ends up 20 by 20 pixels. On
            ' the 269 by 175 control the top-right corner is drawn at x 249, and the bottom-right
            ' shadow at (245, 151).
            resize.Width = New Size(20, 20).Width
            resize.Height = New Size(20, 20).Height

            _mse_TopRight_Corner = resize.ExecuteFilter(_mse_TopRight_Corner)
            _mse_TopLeft_Corner = resize.ExecuteFilter(_mse_TopLeft_Corner)
            _mse_BottomRight_Corner = resize.ExecuteFilter(_mse_BottomRight_Corner)
            _mse_BottomLeft_Corner = resize.ExecuteFilter(_mse_BottomLeft_Corner)

            _mse_TopRight_CornerShadow = resize.ExecuteFilter(_mse_TopRight_CornerShadow)
            _mse_TopLeft_CornerShadow = resize.ExecuteFilter(_mse_TopLeft_CornerShadow)
            _mse_BottomRight_CornerShadow = resize.ExecuteFilter(_mse_BottomRight_CornerShadow)
            _mse_BottomLeft_CornerShadow = resize.ExecuteFilter(_mse_BottomLeft_CornerShadow)

            ' The helper objects are released here, while the filtered images stay in the fields
            ' for OnPaint to use.
            resize.Dispose()
            _skin.Dispose()
            opacity.Dispose()

            _skin = Nothing
            opacity = Nothing
            resize = Nothing
            ' Invalidate forces a repaint, so a skin rebuilt after the control is already shown
            ' appears without waiting for another paint.
            Me.Invalidate()
        Catch : End Try
    End Sub

    Protected Overrides Sub OnPaint(e As System.Windows.Forms.PaintEventArgs)
        ' If a skin image is Nothing, DrawImage throws and the rest of the drawing is skipped. The
        ' Finally block still runs the base OnPaint, so the Paint event is raised either way.
        Try
            Dim g As Graphics = e.Graphics
            g.SmoothingMode = Drawing2D.SmoothingMode.HighQuality
            g.CompositingQuality = Drawing2D.CompositingQuality.HighSpeed
            g.DrawImage(_mse_control_Background, 0, 0, Me.Width, Me.Height)
            '@ Draw corners
            'SHADOWS
            g.DrawImage(_mse_TopRight_CornerShadow, (Me.Width - _mse_TopRight_CornerShadow.Width - _marginCornerShadow), _marginCornerShadow, _mse_TopRight_CornerShadow.Width, _mse_TopRight_CornerShadow.Height)
            ' The top-left shadow is inset by the margin on both axes, like the other three.
            g.DrawImage(_mse_TopLeft_CornerShadow, (0 + _marginCornerShadow), (0 + _marginCornerShadow), _mse_TopLeft_CornerShadow.Width, _mse_TopLeft_CornerShadow.Height)
            g.DrawImage(_mse_BottomLeft_CornerShadow, _marginCornerShadow, Me.Height - _mse_BottomLeft_CornerShadow.Height - _marginCornerShadow, _mse_BottomLeft_CornerShadow.Width, _mse_BottomLeft_CornerShadow.Height)
            g.DrawImage(_mse_BottomRight_CornerShadow, (Me.Width - _mse_BottomRight_CornerShadow.Width - _marginCornerShadow), (Me.Height - _mse_BottomRight_CornerShadow.Height - _marginCornerShadow), _mse_BottomRight_CornerShadow.Width, _mse_BottomRight_CornerShadow.Height)

            'CORNERS
            g.DrawImage(_mse_TopRight_Corner, Me.Width - _mse_TopRight_Corner.Width, 0, _mse_TopRight_Corner.Width, _mse_TopRight_Corner.Height)
            g.DrawImage(_mse_TopLeft_Corner, 0, 0, _mse_TopLeft_Corner.Width, _mse_TopLeft_Corner.Height)
            g.DrawImage(_mse_BottomLeft_Corner, 0, Me.Height - _mse_BottomLeft_Corner.Height, _mse_BottomLeft_Corner.Width, _mse_BottomLeft_Corner.Height)
            g.DrawImage(_mse_BottomRight_Corner, Me.Width - _mse_BottomRight_Corner.Width, Me.Height - _mse_BottomRight_Corner.Height, _mse_BottomRight_Corner.Width, _mse_BottomRight_Corner.Height)

        Catch : Finally : MyBase.OnPaint(e) : End Try
    End Sub


#End Region

#Region "PUBLIC METHODS "

    ''' <summary>
    ''' Assigning a user immediately refreshes the labels and the action button through
    ''' InitClientValues.
    ''' </summary>
    Public Property clientUser() As MseService.mseUserDto
        Get
            Return _clientuser
        End Get
        Set(ByVal value As MseService.mseUserDto)
            _clientuser = value
            InitClientValues()
        End Set
    End Property

    Sub InitClientValues()
        Try
            ' When the user is Nothing, the labels and button keep whatever they last showed.
            If clientUser Is Nothing = False Then

                mse_label_Server_Response.Text = clientUser.Response_Server
                ' The reply text is compared exactly and case-sensitively, so only these literal
                ' strings pick a layout.
                If clientUser.Response_Server = "Hardware Locked!" Then
                    mse_button_action.Visible = True
                ElseIf clientUser.Response_Server = "Activaction Success!" Then
                    ' The new font keeps the font family but uses the default style at size 12.
                    ' Neither this font nor the TopCenter alignment is reset by the other
                    ' branches, so they remain for any later reply.
                    mse_label_Server_Response.Font = New Font(mse_label_Server_Response.Font.FontFamily, 12)
                    mse_label_Server_Response.TextAlign = ContentAlignment.TopCenter
                    mse_button_action.Visible = False
                    ' The note is appended after the reply text set above, so the label shows the
                    ' server message first, followed by two line breaks and the hint.
                    mse_label_Server_Response.Text += vbCrLf & vbCrLf & "Check your mail" & vbCrLf & "for the password."
                Else
                    mse_button_action.Visible = False
                End If

            End If
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Public entry point for rebuilding the skin after the skin type, subscription or custom point
    ''' has changed, since changing those properties alone does not reload any images.
    ''' </summary>
    Public Sub SetSkinImage()
        Try
            SetSkinImages()
        Catch ex As Exception

        End Try
    End Sub


    Public Property Opacity As Single
        Get
            Return _Opacity
        End Get
        Set(ByVal value As Single)
            ' Every assignment reloads and resizes all nine images, even when the value is
            ' unchanged.
            _Opacity = value
            SetSkinImages()
        End Set
    End Property

#End Region

#Region "Action Events"

    ''' <summary>
    ''' The stored user goes to the host screen and is Nothing if clientUser was never assigned.
    ''' </summary>
    Public Event Back_click(ByVal _clientUser As MseService.mseUserDto)

    Private Sub mse_button_back_Click(sender As Object, e As EventArgs) Handles mse_button_back.Click
        Try
            RaiseEvent Back_click(_clientuser)
        Catch : End Try
    End Sub

#End Region

#Region "Special Prop Handler (Interacting with Controls)"

    Private Sub mse_control_LoginResponse_Load(sender As Object, e As EventArgs) Handles Me.Load
        Try
            ' DoubleBuffered is not public on Control, so it is reached through reflection. Only
            ' direct children are changed; controls nested inside them keep their own setting.
            Dim doubleBufferPropertyInfo = GetType(Control).GetProperty("DoubleBuffered", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic)
            For Each control As Control In Me.Controls
                Try
                    ' Each control gets its own Try, so a failure on one child does not stop the
                    ' rest from being switched.
                    doubleBufferPropertyInfo.SetValue(control, True, Nothing)
                Catch ex As Exception
                End Try
            Next
        Catch ex As Exception
        End Try
    End Sub
#End Region

End Class
