Imports Mse_LocalDB
Public Class mse_control_device_Singlemonitor

    Dim _mse_common_background_Image As Image = Nothing
    Dim _mse_common_mse_Image As Image = Nothing
    Dim _mse_common_live_Image As Image = Nothing
    Dim _mse_common_notifymessage_Image As Image = Nothing
    Dim _mse_common_notifyicon_Image As Image = Nothing
    ''' <summary>
    ''' Anchor of the main thumbnail; SetSkinImages places the main thumbnail here and derives the
    ''' live thumbnail position from it and both image sizes.
    ''' </summary>
    Dim mse_center As Point = New Point(203, 52)
    Dim mse_mainthumb_position As Point = New Point(234, 72)
    Dim mse_livethumb_position As Point = New Point(311, 96)
    ''' <summary>
    ''' The notification marker positions are assigned only here, so they stay fixed whichever side
    ''' the live thumbnail is on.
    ''' </summary>
    Dim mse_NotifyIcon_position As Point = New Point(330, 113)
    Dim mse_NotifyMessage_position As Point = New Point(311, 100)

#Region "BackGround Blur"
    Private Const CS_DROPSHADOW = &H20000
#End Region

#Region "Constructor"
    ''' <summary>
    ''' Field initializers have already supplied the monitor numbers, side and flags, so
    ''' InitClientValues builds the first layout from those defaults.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
        SetStyle(CType(0, ControlStyles), True)
        UpdateStyles()
        InitClientValues()
    End Sub
    ''' <summary>
    ''' Every property setter routes here, so any change reloads all five images and recomputes both
    ''' thumbnail positions before repainting.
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
    ''' Draws back to front: centred background, main thumbnail, live thumbnail, then the optional
    ''' message and icon on top. A Nothing image throws at its DrawImage and skips every later layer
    ''' for that paint, while Finally still runs the base call.
    ''' </summary>
    Protected Overrides Sub OnPaint(e As PaintEventArgs)
        Try
            With e.Graphics
                .SmoothingMode = Drawing2D.SmoothingMode.HighQuality
                .CompositingQuality = Drawing2D.CompositingQuality.HighSpeed
                .DrawImage(_mse_common_background_Image, (Width - _mse_common_background_Image.Width) \ 2, (Height - _mse_common_background_Image.Height) \ 2, _mse_common_background_Image.Width, _mse_common_background_Image.Height)

                .DrawImage(_mse_common_mse_Image, mse_mainthumb_position.X, mse_mainthumb_position.Y, _mse_common_mse_Image.Width, _mse_common_mse_Image.Height)

                .DrawImage(_mse_common_live_Image, mse_livethumb_position.X, mse_livethumb_position.Y, _mse_common_live_Image.Width, _mse_common_live_Image.Height)

                ' The notify flags are read only here at paint time, though their setters still
                ' trigger a full image reload.
                If _showNotifyMessage = True Then
                    .DrawImage(_mse_common_notifymessage_Image, mse_NotifyMessage_position.X, mse_NotifyMessage_position.Y, _mse_common_notifymessage_Image.Width, _mse_common_notifymessage_Image.Height)
                End If
                If _showNotifyIcon = True Then
                    .DrawImage(_mse_common_notifyicon_Image, mse_NotifyIcon_position.X, mse_NotifyIcon_position.Y, _mse_common_notifyicon_Image.Width, _mse_common_notifyicon_Image.Height)
                End If
            End With

        Catch ex As Exception

        Finally
            MyBase.OnPaint(e)
        End Try
    End Sub

#End Region

#Region "public properties"


    Dim _mse_monitor As Integer = 1
    ''' <summary>
    ''' Passed to GetMultimonitorMSE to pick the main thumbnail image; the main position here is
    ''' always mse_center whatever the monitor number.
    ''' </summary>
    Public Property mse_Monitor As Integer
        Get
            Return _mse_monitor
        End Get
        Set(value As Integer)
            _mse_monitor = value
            InitClientValues()
        End Set
    End Property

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
    ''' Only right and left are handled in SetSkinImages; any other value leaves the live thumbnail
    ''' at its previous position.
    ''' </summary>
    Dim _live_position As mse_config_position = mse_config_position.right
    Public Property live_Position As mse_config_position
        Get
            Return _live_position
        End Get
        Set(value As mse_config_position)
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
    Dim _showNotifyIcon As Boolean = True
    Public Property showNotifyIcon As Boolean
        Get
            Return _showNotifyIcon
        End Get
        Set(value As Boolean)
            _showNotifyIcon = value
            InitClientValues()
        End Set
    End Property
    Dim _showNotifyMessage As Boolean = True
    Public Property showNotifyMessage As Boolean
        Get
            Return _showNotifyMessage
        End Get
        Set(value As Boolean)
            _showNotifyMessage = value
            InitClientValues()
        End Set
    End Property
#End Region

    Private Sub SetSkinImages()
        Try
            Dim _mse_skin As New mse_SkinProvider

            _mse_common_background_Image = _mse_skin.GetSinglemonitorBackground

            _mse_common_mse_Image = _mse_skin.GetMultimonitorMSE(_mse_monitor)

            _mse_common_live_Image = _mse_skin.GetMultimonitorLive(_live_monitor)

            _mse_common_notifymessage_Image = _mse_skin.GetSinglemonitorNotifyMessage()

            _mse_common_notifyicon_Image = _mse_skin.GetSinglemonitorNotifyIcon()

            mse_mainthumb_position = mse_center
            Select Case _live_position
                Case mse_config_position.right
                    ' Because \ binds tighter than -, only a third of the live width is
                    ' subtracted, so the live thumbnail overlaps the main one's right edge by a
                    ' third; Y centres it vertically. With a 120x70 main and 60x30 live image: X =
                    ' 203 + 120 - 20 = 303, Y = 52 + (70 - 30) \ 2 = 72.
                    mse_livethumb_position = New Point((mse_center.X + _mse_common_mse_Image.Width) - _mse_common_live_Image.Width \ 3, mse_center.Y + (_mse_common_mse_Image.Height - _mse_common_live_Image.Height) \ 2)
                Case mse_config_position.left
                    ' Mirror of the right case: the live thumbnail ends a third of its width
                    ' inside the main one's left edge; with the same 60x30 image, X = 203 - 60 +
                    ' 20 = 163.
                    mse_livethumb_position = New Point((mse_center.X - _mse_common_live_Image.Width) + _mse_common_live_Image.Width \ 3, mse_center.Y + (_mse_common_mse_Image.Height - _mse_common_live_Image.Height) \ 2)
            End Select

            ' Released only after all five images and both positions are set; an exception before
            ' this point leaves the fields partly updated and no repaint queued.
            _mse_skin.Dispose()
            _mse_skin = Nothing

            Invalidate()

        Catch ex As Exception

        End Try
    End Sub
End Class
