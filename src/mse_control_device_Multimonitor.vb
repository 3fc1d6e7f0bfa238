Imports Mse_LocalDB
Public Class mse_control_device_Multimonitor

    Dim _mse_common_background_Image As Image = Nothing
    Dim _mse_common_mse_Image As Image = Nothing
    Dim _mse_common_live_Image As Image = Nothing
    ''' <summary>
    ''' Main thumbnail anchors chosen by mse_Monitor in SetSkinImages: 1 uses mse_center, 2 uses
    ''' mse_right, 3 uses mse_left.
    ''' </summary>
    Dim mse_center As Point = New Point(205, 52)
    Dim mse_left As Point = New Point(33, 39)
    Dim mse_right As Point = New Point(371, 30)
    ''' <summary>
    ''' Fixed live thumbnail points, five per monitor; SetSkinImages picks one by live_Position and
    ''' live_Monitor, with the primary set serving monitor 1.
    ''' </summary>
    Dim live_topleft_primary As Point = New Point(155, 44)
    Dim live_topright_primary As Point = New Point(305, 44)
    Dim live_center_primary As Point = New Point(234, 72)
    Dim live_bottomleft_primary As Point = New Point(155, 96)
    Dim live_bottomright_primary As Point = New Point(305, 96)


    ''' <summary>
    ''' Secondary points serve live_Monitor 2, with X from 348 to 456 near mse_right; third points
    ''' serve live_Monitor 3, with X from 8 to 112 near mse_left.
    ''' </summary>
    Dim live_topleft_secondary As Point = New Point(348, 41)
    Dim live_topright_secondary As Point = New Point(456, 12)
    Dim live_center_secondary As Point = New Point(396, 62)
    Dim live_bottomleft_secondary As Point = New Point(348, 99)
    Dim live_bottomright_secondary As Point = New Point(456, 96)
    Dim live_topleft_third As Point = New Point(8, 24)
    Dim live_topright_third As Point = New Point(110, 42)
    Dim live_center_third As Point = New Point(66, 68)
    Dim live_bottomleft_third As Point = New Point(8, 104)
    Dim live_bottomright_third As Point = New Point(112, 101)


    ''' <summary>
    ''' Starting positions, kept until SetSkinImages finds a matching case; a monitor number outside
    ''' 1 to 3 keeps whatever was last assigned.
    ''' </summary>
    Dim mse_mainthumb_position As Point = New Point(234, 72)
    Dim mse_livethumb_position As Point = New Point(311, 96)

#Region "BackGround Blur"
    Private Const CS_DROPSHADOW = &H20000
#End Region

#Region "Constructor"
    ''' <summary>
    ''' Field initializers have already set both monitors to 1 and the side to topright, so
    ''' InitClientValues first places the main thumbnail at mse_center and the live one at
    ''' live_topright_primary.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
        SetStyle(CType(0, ControlStyles), True)
        UpdateStyles()
        InitClientValues()
    End Sub
    ''' <summary>
    ''' Every property setter routes here, so any change reloads all three images and reselects both
    ''' positions before repainting.
    ''' </summary>
    Private Sub InitClientValues()
        Try
            BackColor = Color.Transparent
            SetSkinImages()
        Catch ex As Exception

        End Try
    End Sub
#End Region

#Region "BackGround Blur"
    Protected Overrides ReadOnly Property CreateParams As CreateParams
        Get
            Dim cp As CreateParams = MyBase.CreateParams
            cp.ExStyle = cp.ExStyle Or &H2000000
            Return cp
        End Get
    End Property
#End Region

#Region "Controls"
    ''' <summary>
    ''' Three layers back to front: background centred by integer division, then the main and live
    ''' thumbnails at their absolute points; for example a 481x166 background in the default 501x186
    ''' control starts at (10, 10). A Nothing image throws at its DrawImage and skips the later
    ''' layers, while Finally still runs the base call.
    ''' </summary>
    Protected Overrides Sub OnPaint(e As PaintEventArgs)
        Try
            With e.Graphics
                .SmoothingMode = Drawing2D.SmoothingMode.HighQuality
                .CompositingQuality = Drawing2D.CompositingQuality.HighSpeed
                .DrawImage(_mse_common_background_Image, (Width - _mse_common_background_Image.Width) \ 2, (Height - _mse_common_background_Image.Height) \ 2, _mse_common_background_Image.Width, _mse_common_background_Image.Height)

                .DrawImage(_mse_common_mse_Image, mse_mainthumb_position.X, mse_mainthumb_position.Y, _mse_common_mse_Image.Width, _mse_common_mse_Image.Height)

                .DrawImage(_mse_common_live_Image, mse_livethumb_position.X, mse_livethumb_position.Y, _mse_common_live_Image.Width, _mse_common_live_Image.Height)

            End With

        Catch ex As Exception

        Finally
            MyBase.OnPaint(e)
        End Try
    End Sub

#End Region

#Region "public properties"


    ''' <summary>
    ''' Expected as 1 to 3: it selects both the main image from the skin provider and the main
    ''' anchor; any other value leaves the main position unchanged.
    ''' </summary>
    Dim _mse_monitor As Integer = 1
    Public Property mse_Monitor As Integer
        Get
            Return _mse_monitor
        End Get
        Set(value As Integer)
            _mse_monitor = value
            InitClientValues()
        End Set
    End Property

    ''' <summary>
    ''' Also expected as 1 to 3; it picks the live image and the inner case under each position in
    ''' SetSkinImages.
    ''' </summary>
    Dim _live_monitor As Integer = 1
    Public Property live_Monitor As Integer
        Get
            Return _live_monitor
        End Get
        Set(value As Integer)
            _live_monitor = value
            InitClientValues()
        End Set
    End Property
    ''' <summary>
    ''' Values other than the five handled in SetSkinImages leave the live point unchanged.
    ''' </summary>
    Dim _live_position As mse_screen_position = mse_screen_position.topright
    Public Property live_Position As mse_screen_position
        Get
            Return _live_position
        End Get
        Set(value As mse_screen_position)
            _live_position = value
            InitClientValues()
        End Set
    End Property
    Dim _deviceImage As String = "mse_device_keyboard_generic"
    Public Property deviceImage As String
        Get
            Return _deviceImage
        End Get
        Set(value As String)
            _deviceImage = value
            InitClientValues()
        End Set
    End Property
#End Region

    ''' <summary>
    ''' Unlike the single-screen control, positions here come from fixed lookup points and not from
    ''' image sizes, so a differently sized skin image is not re-centred.
    ''' </summary>
    Private Sub SetSkinImages()
        Dim _mse_skin As mse_SkinProvider = Nothing
        Try
            _mse_skin = New mse_SkinProvider

            _mse_common_background_Image = _mse_skin.GetMultimonitorBackground

            _mse_common_mse_Image = _mse_skin.GetMultimonitorMSE(_mse_monitor)

            _mse_common_live_Image = _mse_skin.GetMultimonitorLive(_live_monitor)

            Select Case _mse_monitor
                Case 1
                    mse_mainthumb_position = mse_center
                Case 2
                    mse_mainthumb_position = mse_right
                Case 3
                    mse_mainthumb_position = mse_left
            End Select

            ' The outer case chooses the corner or centre, the inner case the monitor; for example
            ' bottomleft on live_Monitor 3 gives live_bottomleft_third, (8, 104).
            Select Case _live_position
                Case mse_screen_position.topleft
                    Select Case _live_monitor
                        Case 1
                            mse_livethumb_position = live_topleft_primary
                        Case 2
                            mse_livethumb_position = live_topleft_secondary
                        Case 3
                            mse_livethumb_position = live_topleft_third
                    End Select
                Case mse_screen_position.topright
                    Select Case _live_monitor
                        Case 1
                            mse_livethumb_position = live_topright_primary
                        Case 2
                            mse_livethumb_position = live_topright_secondary
                        Case 3
                            mse_livethumb_position = live_topright_third

                    End Select
                Case mse_screen_position.bottomleft
                    Select Case _live_monitor
                        Case 1
                            mse_livethumb_position = live_bottomleft_primary
                        Case 2
                            mse_livethumb_position = live_bottomleft_secondary
                        Case 3
                            mse_livethumb_position = live_bottomleft_third
                    End Select
                Case mse_screen_position.bottomright
                    Select Case _live_monitor
                        Case 1
                            mse_livethumb_position = live_bottomright_primary
                        Case 2
                            mse_livethumb_position = live_bottomright_secondary
                        Case 3
                            mse_livethumb_position = live_bottomright_third
                    End Select
                Case mse_screen_position.center
                    Select Case _live_monitor
                        Case 1
                            mse_livethumb_position = live_center_primary
                        Case 2
                            mse_livethumb_position = live_center_secondary
                        Case 3
                            mse_livethumb_position = live_center_third
                    End Select
            End Select

            ' Released here once all images and positions are set, or in Finally if an exception
            ' comes first; an exception before this point leaves the fields partly updated and no repaint queued.
            _mse_skin.Dispose()
            _mse_skin = Nothing

            Invalidate()

        Catch ex As Exception

        Finally
            If _mse_skin IsNot Nothing Then
                _mse_skin.Dispose()
                _mse_skin = Nothing
            End If
        End Try
    End Sub
End Class
