Imports System.ServiceModel
Imports System.ComponentModel
Imports Mse_LocalDB

''' <summary>
''' Lays out up to eight loadout tiles in a four-column, two-row grid and slides them into and out
''' of view, one step per timer tick. PlayAnimationLoadouts is the entry point. With no tiles, it
''' builds one tile per entry in _loadoutmacros and starts the show phase. With tiles present, it
''' starts the hide phase, and when that finishes the tick handler removes the tiles and calls
''' PlayAnimationLoadouts again to show a fresh set. Callers should fill _loadoutmacros and _weapons
''' before calling, and each tile's Select_Loadout is re-raised unchanged to the host.
''' </summary>
Public Class mse_container_loadouts_CSGO
    Inherits System.Windows.Forms.UserControl

    Sub New()
        InitializeComponent()
        MyBase.SetStyle(CType(0, System.Windows.Forms.ControlStyles), True)
        MyBase.UpdateStyles()

        Init_mse_control()

    End Sub

    Private Sub Init_mse_control()
        Try
            Me.BackColor = Color.Transparent
        Catch ex As Exception

        End Try
    End Sub

    Const CS_DROPSHADOW As Integer = &H20000
    Protected Overrides ReadOnly Property CreateParams() As CreateParams
        Get
            Dim cp As CreateParams = MyBase.CreateParams
            ' ORs one more extended-window-style bit into the flags the base class supplies, so
            ' the base flags are kept rather than replaced.
            cp.ExStyle = cp.ExStyle Or &H2000000
            Return cp
        End Get
    End Property
    Protected Overrides Sub OnPaint(ByVal e As System.Windows.Forms.PaintEventArgs)
        Try
            With e.Graphics

                ' Paint handlers reached through MyBase.OnPaint draw on this same Graphics object,
                ' so they get these quality settings.
                .SmoothingMode = Drawing2D.SmoothingMode.HighQuality
                .CompositingQuality = Drawing2D.CompositingQuality.HighSpeed

            End With

        Catch ex As Exception

        Finally
            MyBase.OnPaint(e)

        End Try

    End Sub

    ''' <summary>
    ''' Raised once, when the last tile of a show phase reaches its row; the end of a hide phase
    ''' does not raise it.
    ''' </summary>
    Public Event EndAnimation_Loadouts()


    Private Sub TimerAnimationLoadouts_Tick(sender As System.Object, e As System.EventArgs) Handles TimerAnimationLoadouts.Tick
        Try
            ' Stopping first means each tick moves the tiles exactly one step; the timer is
            ' restarted only while the animation is unfinished, and an exception caught below
            ' leaves it stopped.
            TimerAnimationLoadouts.Stop()

            If _animationmode = AnimationMode.show Then
                Dim i As Integer = 0
                'last condition for slow motion
                For Each child In Me.Controls
                    ' Children 0 to 3 form the top row, which drops in from above; later children
                    ' use column i - 4 and row i \ 4 = 1, and rise from below.
                    If i < 4 Then
                        ' Halves the shared speed while the next step would land within one step
                        ' of the row. For example, at speed 40 a tile at y = -50 aiming for 0
                        ' gives -10 > -40, so speed drops to 20; then -30 > -20 fails, and the
                        ' tile moves to -30.
                        While ((child.Location.Y + _speed > ((yfPosition(i \ 4) - _speed))) And _speed <> 1)
                            _speed \= 2
                        End While

                        If child.Location.Y < yfPosition(i \ 4) Then
                            child.Location = New Point(xfPosition(i), (child.Location.Y + _speed))

                        End If
                    Else
                        While ((child.Location.Y - _speed < ((yfPosition(i \ 4) + _speed))) And _speed <> 1)
                            _speed \= 2
                        End While

                        If child.Location.Y > yfPosition(i \ 4) Then
                            child.Location = New Point(xfPosition((i - 4)), (child.Location.Y - _speed))

                        End If
                    End If

                    ' Completion is judged only by the last child reaching its row's y.
                    If (((i = Me.Controls.Count - 1)) And ((child.Location.Y = yfPosition(i \ 4)))) Then
                        endAnimationShow = True


                    End If
                    i += 1
                Next

                If Me.Controls.Count = 0 Then endAnimationShow = True
                If Not endAnimationShow Then

                    TimerAnimationLoadouts.Start()
                Else
                    RaiseEvent EndAnimation_Loadouts()

                End If
            End If
            ' Hide moves the top row up to 20 px above its row, less the tile height, and the
            ' bottom row down to 20 px past its row plus the tile height, using the same halving
            ' brake.
            If _animationmode = AnimationMode.hide Then
                Dim i As Integer = 0
                'last condition for slow motion
                For Each child In Me.Controls
                    If i < 4 Then
                        While (((child.Location.Y - _speed) < ((yfPosition(i \ 4) - child.Height) - _speed)) And _speed <> 1)
                            _speed \= 2
                        End While

                        If child.Location.Y > (yfPosition(i \ 4) - child.Height) - 20 Then
                            child.Location = New Point(xfPosition(i), (child.Location.Y - _speed))

                        End If
                    Else
                        While (((child.Location.Y + _speed) > ((yfPosition(i \ 4) + child.Height) + _speed)) And _speed <> 1)
                            _speed \= 2
                        End While

                        If child.Location.Y < ((yfPosition(i \ 4) + child.Height) + 20) Then
                            child.Location = New Point(xfPosition((i - 4)), (child.Location.Y + _speed))

                        End If
                    End If


                    ' The finish test compares against the exit position of the last tile's row:
                    ' 120 + tile height + 20 for the bottom row.
                    If i = Me.Controls.Count - 1 Then
                        If i < 4 Then
                            If child.Location.Y <= (yfPosition(i \ 4) - child.Height) - 20 Then
                                endAnimationHide = True
                            End If
                        ElseIf child.Location.Y >= (yfPosition(i \ 4) + child.Height) + 20 Then
                            endAnimationHide = True
                        End If
                    End If

                    i += 1
                Next

                If Not endAnimationHide Then

                    TimerAnimationLoadouts.Start()
                Else

                    ' Detaching each tile's handler before removal keeps discarded tiles from
                    ' raising Select_Loadout through this container.
                    For idx As Integer = Me.Controls.Count - 1 To 0 Step -1
                        Dim tile As Control = Me.Controls(idx)

                        RemoveHandler CType(tile, mse_control_loadout_CSGO).Select_Loadout, AddressOf control_Select_Loadout


                        Me.Controls.Remove(tile)
                        tile.Dispose()
                    Next
                    Me.Controls.Clear()

                    ' With no children left, this call takes the show branch and builds tiles from
                    ' the current _loadoutmacros, so a hide always chains into a show.
                    PlayAnimationLoadouts()


                End If
            End If
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Both flags start True, meaning no animation is in progress; each is cleared when its phase
    ''' begins.
    ''' </summary>
    Private endAnimationHide As Boolean = True
    Public endAnimationShow As Boolean = True

    ''' <summary>
    ''' Pixels moved per tick, shared by all tiles: reset to 40 when a phase starts and only halved
    ''' after that, down to 1, so one tile braking slows the rest.
    ''' </summary>
    Private _speed As Integer = 8
    Private _animationmode As AnimationMode = AnimationMode.show

    ''' <summary>
    ''' Left edges of the four columns, indexed by i for the top row and by i - 4 for the bottom
    ''' row.
    ''' </summary>
    Private xfPosition() As Integer = {5, 168, 328, 488}
    ''' <summary>
    ''' Row tops, picked by i \ 4: row 0 at y = 0 and row 1 at y = 120.
    ''' </summary>
    Private yfPosition() As Integer = {0, 120}

    Public Sub PlayAnimationLoadouts()

        Try
            TimerAnimationLoadouts.Interval = 1
            ' Existing tiles mean a set is on screen, so that set is hidden first and the tick
            ' handler rebuilds afterwards.
            If Me.Controls.Count > 0 Then
                _speed = 40
                endAnimationHide = False
                _animationmode = AnimationMode.hide

                ' ParentForm must be an mse_Main_1024; with any other parent, or none, this line
                ' throws and the Catch ends the method before the timer starts.
                If CType(ParentForm, mse_Main_1024).clientUser.mseUserSettings(0).Sound_Interface Then
                    AudioProvider.Sound.PlayResource("LiveShutdownLOW", False)
                End If
            Else
                If CType(ParentForm, mse_Main_1024).clientUser.mseUserSettings(0).Sound_Interface Then
                    AudioProvider.Sound.PlayResource("LiveStartLOW", False)
                End If

                _speed = 40
                endAnimationShow = False
                Dim i As Integer = 0
                ' Only eight grid slots exist; a ninth macro drives i - 4 past xfPosition, and the
                ' exception ends the method before the timer starts.
                For Each macro In _loadoutmacros
                    Dim loadoutControl As New mse_control_loadout_CSGO

                    If i < 4 Then
                        ' Top-row tiles start 39 px beyond a full tile height above their row.
                        loadoutControl.Location = New Point(xfPosition(i), Me.yfPosition(i \ 4) - loadoutControl.Height - 39)
                        Me.Controls.Add(loadoutControl)

                    Else
                        loadoutControl.Location = New Point(xfPosition(i - 4), Me.yfPosition(i \ 4) + loadoutControl.Height + 39)
                        Me.Controls.Add(loadoutControl)

                    End If
                    ' Each tile copies the host window's accent color and corner settings, gets
                    ' the shared weapon list and its own macro, and InitClientValues runs only
                    ' after all of these are set.
                    With loadoutControl
                        .mse_light_color = CType(ParentForm, mse_Main_1024).mse_light_color
                        ._mse_BottomLeft_Corner = CType(ParentForm, mse_Main_1024)._mse_BottomLeft_Corner
                        ._mse_BottomRight_Corner = CType(ParentForm, mse_Main_1024)._mse_BottomRight_Corner
                        ._mse_TopLeft_Corner = CType(ParentForm, mse_Main_1024)._mse_TopLeft_Corner
                        ._mse_TopRight_Corner = CType(ParentForm, mse_Main_1024)._mse_TopRight_Corner
                        ._weapons = _weapons
                        ._loadoutmacro = macro
                        .InitClientValues()


                    End With

                    AddHandler loadoutControl.Select_Loadout, AddressOf control_Select_Loadout


                    Me.Controls.Add(loadoutControl)

                    i += 1
                Next
                _animationmode = AnimationMode.show
                ' Reflection reaches Control's non-public DoubleBuffered property so it can be
                ' switched on for each child tile.
                Dim prop As System.Reflection.PropertyInfo = GetType(System.Windows.Forms.Control).GetProperty("DoubleBuffered", System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.NonPublic)

                For Each widget As Control In Me.Controls
                    Try
                        prop.SetValue(widget, True, Nothing)
                    Catch ex As Exception

                    End Try
                Next
            End If


            TimerAnimationLoadouts.Start()
        Catch ex As Exception

        End Try

    End Sub

    Public _loadoutmacros As List(Of mseService.mseCSGOMacroDto)
    Public _weapons As mseService.ArrayOfMseCSGOWeaponDto

    ''' <summary>
    ''' Relays a tile's chosen macro to the host; every tile built by PlayAnimationLoadouts is wired
    ''' to control_Select_Loadout, which raises it.
    ''' </summary>
    Public Event Select_Loadout(value As mseService.mseCSGOMacroDto)

    Private Sub control_Select_Loadout(value As mseService.mseCSGOMacroDto)
        Try

            RaiseEvent Select_Loadout(value)


        Catch ex As Exception

        End Try
    End Sub

    Private Sub mse_container_loadouts_CSGO_Load(sender As Object, e As EventArgs) Handles Me.Load
        Try
            ' Same reflection step as in PlayAnimationLoadouts, applied to whatever children exist
            ' when the control first loads.
            Dim prop As System.Reflection.PropertyInfo = GetType(System.Windows.Forms.Control).GetProperty("DoubleBuffered", System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.NonPublic)

            For Each widget As Control In Me.Controls
                Try
                    prop.SetValue(widget, True, Nothing)
                Catch ex As Exception

                End Try
            Next
        Catch ex As Exception

        End Try
    End Sub
End Class
