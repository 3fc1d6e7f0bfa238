Imports Mse_LocalDB
Public Class mse_control_game_database
    '///////////////////////////////////////////////////////////////////////////////////////////////
    ' Declarations
    '///////////////////////////////////////////////////////////////////////////////////////////////
    Private _mse_game_cover As System.Drawing.Image = Nothing
    Private _mse_shadowblack As System.Drawing.Image = Nothing
    Private _mse_shadowcolor As System.Drawing.Image = Nothing
    Private _marginCover As New Point(9, 49)
    Private _sizeCover As New Size(100, 150)
    Private _sizeShadow As New Size(126, 176)

    Private _hover As Boolean = False
    Friend WithEvents _configureButton As New mseLabel
    Friend WithEvents _liveButton As New mseLabel
    Const CS_DROPSHADOW = &H20000
    '****************************************************************************
    ' Background Properties
    '****************************************************************************
    Dim _Skin_LightColor As Integer = 0
    Public Property Skin_LightColor() As Integer
        Get
            Return _Skin_LightColor
        End Get
        Set(ByVal value As Integer)
            _Skin_LightColor = value
        End Set
    End Property


    '****************************************************************************
    ' MseGame Property
    '****************************************************************************
    Private _msegame As DORMELIO.MseService.mseGameDto
    Public Property mseGame() As DORMELIO.MseService.mseGameDto
        Get
            Return _msegame
        End Get
        Set(ByVal value As DORMELIO.MseService.mseGameDto)
            _msegame = value
            InitClientValues()
        End Set
    End Property

    '****************************************************************************
    ' Get/Set Client User Values
    '****************************************************************************
    Private Sub InitClientValues()
        Try
            mse_game_title.Text = _msegame.GameName
        Catch ex As Exception
        End Try
    End Sub
    '****************************************************************************
    ' GameData active
    '****************************************************************************
    Private _isEnabled As Boolean = False
    Public Property isEnabled() As Boolean
        Get
            Return _isEnabled
        End Get
        Set(ByVal value As Boolean)
            _isEnabled = value
            SetSkinImages()
        End Set
    End Property
    '****************************************************************************
    ' if Game is in use
    '****************************************************************************
    Private _isLive As Boolean = False
    Public Property isLive() As Boolean
        Get
            Return _isLive
        End Get
        Set(ByVal value As Boolean)
            _isLive = value
            If _liveButton Is Nothing = False Then
                If _isLive = True Then
                    _liveButton.Text = "is Live !"
                Else
                    _liveButton.Text = "Set Live !"
                    If _hover = True Then
                        _hover = False

                        _marginCover.X += 2
                        _marginCover.Y += 2

                        Invalidate()
                        mse_game_title.Glow = 9
                    End If
                    Me.Controls.Remove(_configureButton)
                    Me.Controls.Remove(_liveButton)

                    _configureButton.Dispose()
                    _liveButton.Dispose()

                    _configureButton = Nothing
                    _liveButton = Nothing
                End If

            End If
            Invalidate()
        End Set
    End Property
    '****************************************************************************
    '****************************************************************************
    ' EVENTS
    '****************************************************************************
    '****************************************************************************
    Public Event mse_Configure(ByVal _game As DORMELIO.MseService.mseGameDto)
    Public Event mse_GoLive(ByVal sender As mse_control_game_database, ByVal idGame As Integer)
    Public Event mse_OpenLive()

    Public Sub New()

        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.

        Me.SetStyle(CType(0, ControlStyles), True)
        Me.UpdateStyles()
        ' END Controlstyles
        Init_mse_game_database()

    End Sub

    Private Sub Init_mse_game_database()
        Try
            BackColor = Color.Transparent
        Catch ex As Exception
        End Try
    End Sub
    Private Sub InitButtons()
        If _liveButton Is Nothing = False Then
            _liveButton.Cursor = Cursors.Hand
            _liveButton.Font = New System.Drawing.Font("Vermin Vibes", 9.0!)
            _liveButton.ForeColor = System.Drawing.Color.White
            _liveButton.Location = New System.Drawing.Point(23, 225)
            _liveButton.Name = "mse_livebutton"
            _liveButton.Size = New System.Drawing.Size(80, 20)
            _liveButton.TabIndex = 12
            If _isLive = True Then
                _liveButton.Text = "is Live !"
            Else
                _liveButton.Text = "Set Live !"
            End If

        End If
        If _configureButton Is Nothing = False Then
            _configureButton.CausesValidation = False
            _configureButton.Cursor = Cursors.Hand
            _configureButton.Font = New System.Drawing.Font("Vermin Vibes", 9.0!)
            _configureButton.ForeColor = System.Drawing.Color.White
            _configureButton.GlowColor = System.Drawing.Color.DarkRed
            _configureButton.Location = New System.Drawing.Point(23, 205)
            _configureButton.Name = "mse_configurebutton"
            _configureButton.Size = New System.Drawing.Size(80, 20)
            _configureButton.TabIndex = 12
            _configureButton.Text = "configure"
        End If
    End Sub

    Private Sub SetSkinImages()
        Try
            Dim mse_skinstd As New mse_SkinProvider
            _mse_game_cover = mse_skinstd.GetGameCover(_msegame.Skin_Cover, isEnabled)
            _mse_shadowblack = mse_skinstd.GetGameCoverShadow()
            _mse_shadowcolor = mse_skinstd.GetGameCoverShadow(_Skin_LightColor)
            mse_skinstd.Dispose()
            mse_skinstd = Nothing
            Invalidate()
        Catch ex As Exception
        End Try
    End Sub
    Protected Overrides Sub OnPaint(ByVal e As System.Windows.Forms.PaintEventArgs)
        Try
            Dim g As Graphics = e.Graphics
            With g
                .SmoothingMode = Drawing2D.SmoothingMode.HighQuality
                .CompositingQuality = Drawing2D.CompositingQuality.HighSpeed
                If (_hover Or isLive) And isEnabled Then
                    .DrawImage(_mse_shadowcolor, 0, 40, _sizeShadow.Width, _sizeShadow.Height)
                Else
                    .DrawImage(_mse_shadowblack, 0, 40, _sizeShadow.Width, _sizeShadow.Height)
                End If
                .DrawImage(_mse_game_cover, _marginCover.X, _marginCover.Y, _sizeCover.Width, _sizeCover.Height)
            End With
        Catch ex As Exception
        Finally
            MyBase.OnPaint(e)
        End Try

    End Sub
    Protected Overrides ReadOnly Property CreateParams() As CreateParams
        Get
            Dim cp As CreateParams = MyBase.CreateParams
            cp.ExStyle = cp.ExStyle Or &H2000000
            Return cp
        End Get
    End Property
    '****************************************************************************
    '****************************************************************************
    ' EVENT ZONE
    '****************************************************************************
    '****************************************************************************
    Private Sub _configureButton_Click(ByVal sender As Object, ByVal e As EventArgs) Handles _configureButton.Click
        Try
            If CType(Me.ParentForm, mse_Main_1024).clientUser.mseUserSettings(0).Sound_Interface = True Then
                AudioProvider.Sound.PlayResource("click", False)
            End If
            RaiseEvent mse_Configure(mseGame)
        Catch ex As Exception

        End Try
    End Sub
    Private Sub _goliveButton_Click(ByVal sender As Object, ByVal e As EventArgs) Handles _liveButton.Click
        Try
            If _isLive = False Then
                If CType(Me.ParentForm, mse_Main_1024).clientUser.mseUserSettings(0).Sound_Interface = True Then
                    AudioProvider.Sound.PlayResource("click", False)
                End If
                isLive = True
                RaiseEvent mse_GoLive(Me, mseGame.Id)
            Else
                RaiseEvent mse_OpenLive()
            End If

        Catch ex As Exception

        End Try
    End Sub

    Private Sub mse_configure_MouseEnter(sender As Object, e As EventArgs) Handles _configureButton.MouseEnter, _liveButton.MouseEnter
        Try
            If _isEnabled = False Then Exit Sub
            _hover = True
            If CType(Me.ParentForm, mse_Main_1024).clientUser.mseUserSettings(0).Sound_Interface = True Then
                AudioProvider.Sound.PlayResource("hover", False)
            End If
            CType(sender, mseLabel).Font = New System.Drawing.Font(CType(sender, mseLabel).Font.Name, 10.0!)
        Catch ex As Exception
        End Try
    End Sub

    Private Sub mse_control_game_database_MouseMove(sender As Object, e As MouseEventArgs) Handles Me.MouseMove
        Try
            If _hover = True Then Exit Sub
            If _isEnabled = False Then Exit Sub
            If isLive = True Then Exit Sub
            If CType(Me.ParentForm, mse_Main_1024).endAnimationMain_Next = False Then Exit Sub
            If Me.Controls.Contains(Me._configureButton) Then Exit Sub
            If CType(Me.ParentForm, mse_Main_1024).clientUser.mseUserSettings(0).Sound_Interface = True Then
                AudioProvider.Sound.PlayResource("hover", False)
            End If
            _hover = True
            AddButtons()
        Catch ex As Exception
        End Try
    End Sub

    Private Sub mse_golive_MouseLeave(sender As Object, e As EventArgs) Handles _configureButton.MouseLeave, _liveButton.MouseLeave
        Try
            If _isEnabled = False Then Exit Sub
            CType(sender, mseLabel).Font = New System.Drawing.Font(CType(sender, mseLabel).Font.Name, 9.0!)
        Catch ex As Exception
        End Try
    End Sub

    Private Sub mse_control_game_database_MouseEnter(sender As Object, e As EventArgs) Handles Me.MouseEnter
        Try
            If _isEnabled = False Then Exit Sub
            If isLive = True Then Exit Sub
            If CType(Me.ParentForm, mse_Main_1024).endAnimationMain_Next = False Then Exit Sub
            If Me.Controls.Contains(Me._configureButton) = True Then Exit Sub

            If CType(Me.ParentForm, mse_Main_1024).clientUser.mseUserSettings(0).Sound_Interface = True Then
                AudioProvider.Sound.PlayResource("hover", False)
            End If

            _hover = True
            AddButtons()
        Catch ex As Exception
        End Try
    End Sub

    Private Sub mse_control_game_database_MouseLeave(sender As Object, e As EventArgs) Handles Me.MouseLeave
        Try
            If _isEnabled = False Then Exit Sub
            If Me.DisplayRectangle.Contains(PointToClient(Cursor.Position)) Then
                Exit Sub
            End If
            If isLive = True Then Exit Sub
            If _hover = True Then


                _hover = False

                _marginCover.X += 2
                _marginCover.Y += 2

                Invalidate()
                mse_game_title.Glow = 9
            End If
            Me.Controls.Remove(_configureButton)
            Me.Controls.Remove(_liveButton)

            _configureButton.Dispose()
            _liveButton.Dispose()

            _configureButton = Nothing
            _liveButton = Nothing
        Catch ex As Exception
        End Try
    End Sub
    Sub AddButtons()
        Try
            If _isEnabled = False Then Exit Sub
            _configureButton = New mseLabel
            _liveButton = New mseLabel
            InitButtons()

            Me.Controls.Add(_configureButton)
            Me.Controls.Add(_liveButton)

            _marginCover.X -= 2
            _marginCover.Y -= 2

            Invalidate()
            mse_game_title.Glow = 12

        Catch ex As Exception
        End Try
    End Sub
    Private Sub mse_control_game_database_Load(sender As Object, e As EventArgs) Handles Me.Load
        Try
            Dim propertyInfo As Reflection.PropertyInfo = GetType(Control).GetProperty("DoubleBuffered", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic)

            For Each c As Control In Me.Controls
                Try
                    propertyInfo.SetValue(c, True, Nothing)
                Catch ex As Exception
                End Try

            Next
        Catch ex As Exception
        End Try
    End Sub
End Class
