Option Explicit On

Imports System.Reflection
Imports Mse_LocalDB
Imports DORMELIO.MseService

''' <summary>
''' Builds a grid of game tiles from mseGames plus a sliding go-live panel, and relays the user's
''' choices to the parent window. InitClientValues must run after mseGames is set and while the
''' control sits on an mse_Main_1024 form, because it reads the user settings from there. Tile
''' events come back into this control, which marks a single tile as live, retargets the go-live
''' panel and raises GoLive or ConfigureGame. The arrow and the tiles' open-live request share one
''' timer-driven slide, and EndAnimationGoLive lets only one slide run at a time. A click on the
''' go-live panel raises StartLive.
''' </summary>
Public Class mse_main_database
    Public Sub New()

        ' Chiamata richiesta dalla finestra di progettazione.
        InitializeComponent()

        ' Aggiungere le eventuali istruzioni di inizializzazione dopo la chiamata a InitializeComponent().
        Me.SetStyle(CType(0, ControlStyles), True)
        Me.UpdateStyles()

        Init_mse_main_database()
    End Sub


    ''' <summary>
    ''' Tile layout: the first row starts here and the second row at Y 267, with each tile 136
    ''' pixels to the right of the one before it.
    ''' </summary>
    Private _gameFirstLocation As Point = New Point(4, 1)
    Private _gameSecondLocation As Point = New Point(4, 267)
    Private _marginGames As Integer = 136
    Private _hover As Boolean = False
    Private OrientationLive As MoveDirection = MoveDirection.upTodown
    Private _hidePosition As Integer = 0
    Private _showPosition As Integer = 0

    Const CS_DROPSHADOW = &H20000

    Protected Overrides ReadOnly Property CreateParams() As CreateParams
        Get
            ' Adds an extended window style bit to whatever the base class supplies, so every
            ' handle created for this control carries it.
            Dim cp As CreateParams = MyBase.CreateParams
            cp.ExStyle = cp.ExStyle Or &H2000000
            Return cp
        End Get
    End Property

#Region "Init Form"
    Private Sub Init_mse_main_database()
        Try
            ' Replaces the designer's ControlDarkDark background; any exception here is swallowed,
            ' so construction never fails at this step.
            Me.BackColor = Color.Transparent
            SetSkinImages()

        Catch ex As Exception

        End Try
    End Sub


    Private Sub SetSkinImages()
        Try

        Catch ex As Exception

        End Try
    End Sub

    Protected Overrides Sub OnPaint(e As PaintEventArgs)
        ' Only sets rendering quality on the shared Graphics; the Finally makes sure base painting
        ' still runs even if setting a mode throws.
        Try
            Dim CurrentGraphic As Graphics = e.Graphics
            CurrentGraphic.SmoothingMode = Drawing2D.SmoothingMode.HighQuality
            CurrentGraphic.CompositingQuality = Drawing2D.CompositingQuality.HighSpeed

        Catch ex As Exception

        Finally
            MyBase.OnPaint(e)
        End Try
    End Sub

    Private _mseGames As ArrayOfMseGameDto
    Public Property mseGames As ArrayOfMseGameDto
        Get
            Return _mseGames
        End Get
        Set(value As ArrayOfMseGameDto)
            _mseGames = value
        End Set
    End Property


#End Region

#Region "Init Object"
    Friend WithEvents _controlGame As mse_control_game_database
#End Region

#Region "public Functions"


    ''' <summary>
    ''' Nothing escapes this method: any failure, such as a parent that is not mse_Main_1024, no
    ''' user settings, or mseGames being Nothing or empty, is swallowed and leaves whatever tiles
    ''' were already added.
    ''' </summary>
    Public Sub InitClientValues()

        Try

            With LiveArrow 'MAIN ARROW CONTROL
                .Orientation = 0
                .SetSkinImages()
            End With


            ' Y offsets of the go-live panel inside its 100-pixel-high container: 0 shows it fully
            ' and 80 leaves only its top 20 pixels visible, so the panel starts hidden.
            _showPosition = 0
            _hidePosition = 80
            _local_golive = New mse_control_GoLive(CType(ParentForm, mse_Main_1024).clientUser.mseUserSettings(0).Skin_Subscription)
            _local_golive.Location = New Point(0, _hidePosition)
            _local_golive.mse_light_color = CType(ParentForm, mse_Main_1024).clientUser.mseUserSettings(0).Skin_LightColor

            Dim index As Integer = 0
            Dim row As Integer = 0
            Dim mseGameGoLive As mseGameDto = Nothing
            ' DoubleBuffered is protected on Control, so reflection is the way to switch it on for
            ' each tile from outside.
            Dim doubleBufferPropertyInfo = GetType(Control).GetProperty(
        "DoubleBuffered", BindingFlags.NonPublic Or BindingFlags.Instance)

            ' Each tile gets its own handlers through AddHandler; the WithEvents field ends up
            ' holding only the last tile created.
            For Each _game As mseGameDto In _mseGames
                _controlGame = New mse_control_game_database
                AddHandler _controlGame.mse_GoLive, AddressOf _controlGame_mse_GoLive
                AddHandler _controlGame.mse_Configure, AddressOf _controlGame_mse_Configure
                AddHandler _controlGame.mse_OpenLive, AddressOf _controlGame_mse_OpenLive
                With _controlGame

                    .mseGame = _game
                    .Skin_LightColor = CType(ParentForm, mse_Main_1024).clientUser.mseUserSettings(0).Skin_LightColor
                    .isEnabled = _game.isEnabled
                    ' The tile whose Id matches the saved Live_IdGame is marked live and
                    ' remembered for the go-live panel; if several match, the last one wins.
                    If (_game.Id) = CType(ParentForm, mse_Main_1024).clientUser.mseUserSettings(0).Live_IdGame Then
                        .isLive = True
                        .AddButtons()
                        mseGameGoLive = _game
                    End If


                    ' Tiles with index 0 to 6 go in the top row, and the rest go in the second
                    ' row, where row restarts at 0. Example: index 3 lands at X 4+136*3 = 412, Y
                    ' 1; index 9 is third in row two, at X 4+136*2 = 276, Y 267.
                    If index < 7 Then
                        .Location = New Point(_gameFirstLocation.X + (_marginGames * index), _gameFirstLocation.Y)

                    ElseIf index = 7 Then
                        .Location = New Point(_gameSecondLocation.X + (_marginGames * row), _gameSecondLocation.Y)
                        row += 1
                    ElseIf index > 7 Then
                        .Location = New Point(_gameSecondLocation.X + (_marginGames * row), _gameSecondLocation.Y)
                        row += 1
                    End If
                    .Visible = True
                End With

                doubleBufferPropertyInfo.SetValue(_controlGame, True, Nothing)
                Me.Controls.Add(_controlGame)


                index += 1
            Next
            ' Falls back to the first game when none is live; an empty collection makes this index
            ' throw, so the go-live panel is never added.
            If mseGameGoLive Is Nothing Then mseGameGoLive = _mseGames(0)
            _local_golive.mseGameNameShort = mseGameGoLive.GameNameShort
            _local_golive.mseGame = mseGameGoLive
            mse_golive_container.Controls.Add(_local_golive)
            mseGameGoLive = Nothing
        Catch ex As Exception

        End Try
    End Sub

#End Region

#Region "Properties"



    Private _mse_skin_subscription As mse_Skin_Subscription = mse_Skin_Subscription.LightEdition
    Public Property mse_skin_subscription As mse_Skin_Subscription
        Get
            Return _mse_skin_subscription
        End Get
        Set(value As mse_Skin_Subscription)
            _mse_skin_subscription = value
        End Set
    End Property

    Private _Opacity As Single = 0.1
    Public Property Opacity As Single
        Get
            Return _Opacity
        End Get
        Set(value As Single)
            _Opacity = value
        End Set
    End Property

#End Region


#Region "Events Child control Handler"

    Public Event GoLive(sender As mse_control_game_database, idGame As Integer)
    ''' <summary>
    ''' Checks every child but acts only on exact mse_control_game_database instances, setting
    ''' isLive True on the sender and False on all other tiles, so exactly one tile is live
    ''' afterwards. The go-live panel is retargeted before the parent window is told.
    ''' </summary>
    Private Sub _controlGame_mse_GoLive(sender As mse_control_game_database, idGame As Integer)
        Try
            For Each control As Control In Me.Controls
                If control.GetType = GetType(mse_control_game_database) Then

                    CType(control, mse_control_game_database).isLive = (sender Is control)

                End If
            Next
            _local_golive.mseGameNameShort = sender.mseGame.GameNameShort
            _local_golive.mseGame = sender.mseGame

            RaiseEvent GoLive(sender, idGame)

        Catch ex As Exception

        End Try
    End Sub

    Public Event ConfigureGame(_game As mseGameDto)
    Private Sub _controlGame_mse_Configure(_game As mseGameDto)
        Try
            RaiseEvent ConfigureGame(_game)
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Ignored while a slide is running; otherwise it slides the panel in whichever direction the
    ''' arrow shows, so on an open panel it closes it.
    ''' </summary>
    Private Sub _controlGame_mse_OpenLive()
        Try
            If EndAnimationGoLive Then PlayAnimationGoLive()
        Catch ex As Exception

        End Try
    End Sub


#End Region
#Region "animation go live"
    Friend WithEvents _local_golive As mse_control_GoLive
    Dim EndAnimationGoLive As Boolean = True ' Se True non esiste nessuna animazione in corso , posso lanciare una richiest
    ''' <summary>
    ''' Pixels moved per tick. PlayAnimationGoLive resets it to 10 and the tick only ever halves it,
    ''' so each slide slows down as it nears its end.
    ''' </summary>
    Dim speedGoLive As Integer = 20

    ''' <summary>
    ''' Turns on DoubleBuffered only for the direct children present at Load, trying each one
    ''' separately so that one failure doesn't stop the rest; tiles added later get it in
    ''' InitClientValues.
    ''' </summary>
    Private Sub mse_main_database_Load(sender As Object, e As EventArgs) Handles Me.Load

        Try

            Dim doubleBufferPropertyInfo = GetType(Control).GetProperty(
            "DoubleBuffered", BindingFlags.NonPublic Or BindingFlags.Instance)

            For Each c As Control In Me.Controls
                Try
                    doubleBufferPropertyInfo.SetValue(c, True, Nothing)
                Catch ex As Exception

                End Try
            Next

        Catch ex As Exception

        End Try
    End Sub


    ''' <summary>
    ''' Horizon orientation means the panel is hidden and will slide up, so the start sound plays;
    ''' Vertical means it will slide down, with the shutdown sound. Sounds play only when
    ''' Sound_Interface is set.
    ''' </summary>
    Public Sub PlayAnimationGoLive()
        Try

            Select Case LiveArrow.Orientation
                Case mse_Orientation.system_Horizon
                    If CType(ParentForm, mse_Main_1024).clientUser.mseUserSettings(0).Sound_Interface Then
                        Mse_LocalDB.AudioProvider.Sound.PlayResource("LiveStartLOW", False)
                    End If

                Case mse_Orientation.system_Vertical
                    If CType(ParentForm, mse_Main_1024).clientUser.mseUserSettings(0).Sound_Interface Then
                        Mse_LocalDB.AudioProvider.Sound.PlayResource("LiveShutdownLOW", False)
                    End If
            End Select

            ' EndAnimationGoLive is cleared before the timer starts, which blocks new requests
            ' until a tick reaches the end position.
            speedGoLive = 10
            EndAnimationGoLive = False
            TimerAnimationGoLive.Interval = 1
            TimerAnimationGoLive.Start()

        Catch ex As Exception

        End Try
    End Sub

    Private Sub TimerAnimationGoLive_Tick(sender As Object, e As EventArgs) Handles TimerAnimationGoLive.Tick
        Try
            ' The timer stays stopped during the tick and restarts at the end only while the slide
            ' is unfinished, so ticks never pile up.
            TimerAnimationGoLive.Stop()


            If LiveArrow.Orientation = mse_Orientation.system_Horizon Then

                ' Halves the step until moving no longer brings the panel within one step of the
                ' target, or until the step is 1; the halved value carries over to later ticks.
                ' Showing from Y 80 with step 10 gives 70, 60 and so on down to 10, then step 5 (Y
                ' 5), step 2 (Y 3), then step 1 (Y 2, 1, 0).
                Do Until _local_golive.Location.Y - speedGoLive >= _showPosition + speedGoLive Or speedGoLive = 1
                    speedGoLive \= 2
                Loop

                If _local_golive.Location.Y > _showPosition Then
                    _local_golive.Location = New Point(0, _local_golive.Location.Y - speedGoLive)
                Else
                    ' At the target the arrow's image and orientation flip so the next request
                    ' slides the other way, and the slide is marked finished.
                    LiveArrow.resetImage()
                    LiveArrow.Orientation = mse_Orientation.system_Vertical
                    LiveArrow.SetSkinImages()
                    EndAnimationGoLive = True
                End If


            Else

                ' Mirror of the showing case: steps down toward _hidePosition 80, slowing the same
                ' way.
                Do Until _local_golive.Location.Y + speedGoLive <= _hidePosition - speedGoLive Or speedGoLive = 1
                    speedGoLive \= 2
                Loop

                If _local_golive.Location.Y < _hidePosition Then
                    _local_golive.Location = New Point(0, _local_golive.Location.Y + speedGoLive)
                Else
                    LiveArrow.resetImage()
                    LiveArrow.Orientation = mse_Orientation.system_Horizon
                    LiveArrow.SetSkinImages()
                    EndAnimationGoLive = True
                End If
            End If

            If Not EndAnimationGoLive Then
                TimerAnimationGoLive.Start()
            End If

        Catch ex As Exception

        End Try
    End Sub


    ''' <summary>
    ''' Arrow clicks during a slide are ignored.
    ''' </summary>
    Private Sub Mse_control_arrow1_Click(sender As Object, e As EventArgs) Handles LiveArrow.Click
        Try
            If EndAnimationGoLive Then
                PlayAnimationGoLive()
            End If
        Catch ex As Exception

        End Try
    End Sub


    Public Event StartLive(_game As mseGameDto)
    ''' <summary>
    ''' Passes the game chosen on the go-live panel to the parent window as StartLive.
    ''' </summary>
    Private Sub _local_golive_mouse_click(sender As mse_control_GoLive, _game As mseGameDto) Handles _local_golive.mouse_click
        Try
            RaiseEvent StartLive(_game)
        Catch ex As Exception

        End Try
    End Sub
#End Region

End Class
