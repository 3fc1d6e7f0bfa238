Imports System.ComponentModel
Imports System.Reflection

''' <summary>
''' Slides a set of loadout cards, built from _loadoutmacros and _weapons, into a four-column,
''' two-row grid, and slides them back out before rebuilding. PlayAnimationLoadouts is the entry
''' point. If cards are present it arms a hide pass; otherwise it creates one
''' mse_control_loadout_BF1 per macro off-screen and arms a show pass. Either way it starts the
''' timer. Each tick moves every card one step and restarts the timer until the last card arrives. A
''' finished hide clears the cards and calls PlayAnimationLoadouts again, so one call swaps old
''' cards for new ones. Card selections are re-raised as Select_Loadout.
''' </summary>
Public Class mse_container_loadouts_BF1

    Private Const CS_DROPSHADOW As Integer = &H20000

    Protected Overrides ReadOnly Property CreateParams() As CreateParams
        Get
            Dim cp = MyBase.CreateParams
            ' Adds an extended window style bit to the parameters used when the window handle is
            ' created, so it takes effect only from handle creation.
            cp.ExStyle = cp.ExStyle Or &H2000000
            Return cp
        End Get
    End Property
    ''' <summary>
    ''' Completion flags for each pass. PlayAnimationLoadouts clears one and the tick sets it back
    ''' to True. endAnimationShow is public, so other code can read whether the show has finished.
    ''' </summary>
    Private endAnimationHide As Boolean = True
    Public endAnimationShow As Boolean = True
    ''' <summary>
    ''' Step in pixels shared by all cards. It is reset to 40 for each pass and only ever halved by
    ''' the tick, down to 1.
    ''' </summary>
    Private _speed As Integer = 8
    Private _animationmode As AnimationMode = AnimationMode.show
    ''' <summary>
    ''' Column left edges and row tops. Card i uses column i for the first four and i - 4 after
    ''' that, and row i \ 4, so the tables lay out eight cards.
    ''' </summary>
    Private xfPosition() As Integer = {5, 168, 328, 488}
    Private yfPosition() As Integer = {0, 120}
    Public _loadoutmacros As List(Of MseService.mseBF1MacroDto)
    Public _weapons As MseService.ArrayOfMseBF1WeaponDto

    Sub New()
        InitializeComponent()
        SetStyle(ControlStyles.DoubleBuffer Or ControlStyles.AllPaintingInWmPaint, True)
        UpdateStyles()

        Init_mse_control()
    End Sub
    Private Sub Init_mse_control()
        Try
            BackColor = Color.Transparent
        Catch ex As Exception
        End Try
    End Sub

    Protected Overrides Sub OnPaint(e As PaintEventArgs)
        Try
            Try
                Dim gr As Graphics = e.Graphics
                gr.SmoothingMode = Drawing2D.SmoothingMode.HighQuality
                gr.CompositingQuality = Drawing2D.CompositingQuality.HighSpeed
            Catch ex As Exception
            End Try
        Finally
            MyBase.OnPaint(e)
        End Try
    End Sub
#Region "EventArgs"
    Public Event EndAnimation_Loadouts()
#End Region

    Private Sub TimerAnimationLoadouts_Tick(sender As Object, e As EventArgs) Handles TimerAnimationLoadouts.Tick
        Try

            ' Stopping first and restarting only when unfinished keeps ticks from stacking at the
            ' 1 ms interval.
            TimerAnimationLoadouts.Stop()
            If _animationmode = AnimationMode.show Then
                Dim i As Integer = 0
                For Each ctrl In Controls
                    If i < 4 Then
                        ' Halves the step while the card is within two steps of its row, so it
                        ' eases in. Example: with speed 40, Y = -30 and target 0, the test -30 >
                        ' -80 gives 20, then -30 > -40 gives 10, and the card moves to -20.
                        While ctrl.Location.Y + _speed > yfPosition(i \ 4) - _speed And _speed <> 1
                            _speed \= 2
                        End While
                        If ctrl.Location.Y < yfPosition(i \ 4) Then ctrl.Location = New Point(xfPosition(i), ctrl.Location.Y + _speed)
                    Else
                        ' Bottom-row cards start below their row and move up; the mirrored test
                        ' eases them onto the row top.
                        While ctrl.Location.Y - _speed < yfPosition(i \ 4) + _speed And _speed <> 1
                            _speed \= 2
                        End While
                        If ctrl.Location.Y > yfPosition(i \ 4) Then ctrl.Location = New Point(xfPosition(i - 4), ctrl.Location.Y - _speed)
                    End If
                    ' Completion is judged by the last card alone landing exactly on its row.
                    If i = Controls.Count - 1 And ctrl.Location.Y = yfPosition(i \ 4) Then endAnimationShow = True
                    i += 1
                Next
                If Controls.Count = 0 Then endAnimationShow = True
                If endAnimationShow = False Then
                    TimerAnimationLoadouts.Start()
                Else
                    RaiseEvent EndAnimation_Loadouts()
                End If
            End If

            If _animationmode = AnimationMode.hide Then
                Dim i As Integer = 0
                For Each ctrl In Controls
                    If i < 4 Then
                        ' Hiding moves the top row up and the bottom row down until each card is a
                        ' card height plus 20 pixels beyond its row.
                        While ctrl.Location.Y - _speed < yfPosition(i \ 4) - ctrl.Height - _speed And _speed <> 1
                            _speed \= 2
                        End While
                        If ctrl.Location.Y > yfPosition(i \ 4) - ctrl.Height - 20 Then ctrl.Location = New Point(xfPosition(i), ctrl.Location.Y - _speed)
                    Else
                        While ctrl.Location.Y + _speed > yfPosition(i \ 4) + ctrl.Height + _speed And _speed <> 1
                            _speed \= 2
                        End While
                        If ctrl.Location.Y < yfPosition(i \ 4) + ctrl.Height + 20 Then ctrl.Location = New Point(xfPosition(i - 4), ctrl.Location.Y + _speed)
                    End If
                    ' For example, a bottom card of height 100 finishes at 120 + 100 + 20 = 240.
                    If i = Controls.Count - 1 Then If If(i < 4, ctrl.Location.Y <= yfPosition(i \ 4) - ctrl.Height - 20, ctrl.Location.Y >= yfPosition(i \ 4) + ctrl.Height + 20) Then endAnimationHide = True
                    i += 1
                Next
                If endAnimationHide = False Then
                    TimerAnimationLoadouts.Start()
                Else
                    ' Unhooks each card's selection event before removing it.
                    ' PlayAnimationLoadouts then finds no controls and takes the show branch.
                    Dim cards(Controls.Count - 1) As Control
                    Controls.CopyTo(cards, 0)
                    For Each card In cards
                        RemoveHandler DirectCast(card, mse_control_loadout_BF1).Select_Loadout, AddressOf control_Select_Loadout
                        Controls.Remove(card)
                        card.Dispose()
                    Next
                    Controls.Clear()
                    PlayAnimationLoadouts()
                End If
            End If
        Catch ex As Exception
        End Try
    End Sub

    Public Sub PlayAnimationLoadouts()
        Try
            TimerAnimationLoadouts.Interval = 1
            If Controls.Count > 0 Then
                _speed = 40
                endAnimationHide = False
                _animationmode = AnimationMode.hide
                ' The sound setting is read from the parent form, so the control must sit on an
                ' mse_Main_1024. Otherwise the cast throws, the catch ends the call and the timer
                ' never starts.
                If DirectCast(ParentForm, mse_Main_1024).clientUser.mseUserSettings(0).Sound_Interface = True Then Mse_LocalDB.AudioProvider.Sound.PlayResource("LiveShutdownLOW", False)
            Else
                If DirectCast(ParentForm, mse_Main_1024).clientUser.mseUserSettings(0).Sound_Interface = True Then Mse_LocalDB.AudioProvider.Sound.PlayResource("LiveStartLOW", False)
                _speed = 40
                endAnimationShow = False
                Dim i As Integer = 0
                For Each macro In _loadoutmacros
                    Dim card As New mse_control_loadout_BF1
                    If i < 4 Then
                        ' Cards start 39 pixels beyond a card height outside their row. A top card
                        ' of height 100 starts at 0 - 100 - 39 = -139.
                        card.Location = New Point(xfPosition(i), yfPosition(i \ 4) - card.Height - 39)
                        Me.Controls.Add(card)
                    Else
                        card.Location = New Point(xfPosition(i - 4), yfPosition(i \ 4) + card.Height + 39)
                        Me.Controls.Add(card)
                    End If
                    With card
                        ' Each card copies the parent form's colour and corner settings and
                        ' receives the shared weapon list and its own macro before
                        ' InitClientValues.
                        .mse_light_color = DirectCast(ParentForm, mse_Main_1024).mse_light_color
                        ._mse_BottomLeft_Corner = DirectCast(ParentForm, mse_Main_1024)._mse_BottomLeft_Corner
                        ._mse_BottomRight_Corner = DirectCast(ParentForm, mse_Main_1024)._mse_BottomRight_Corner
                        ._mse_TopLeft_Corner = DirectCast(ParentForm, mse_Main_1024)._mse_TopLeft_Corner
                        ._mse_TopRight_Corner = DirectCast(ParentForm, mse_Main_1024)._mse_TopRight_Corner
                        ._weapons = _weapons
                        ._loadoutmacro = macro
                        .InitClientValues()
                    End With
                    AddHandler card.Select_Loadout, AddressOf control_Select_Loadout
                    Me.Controls.Add(card)
                    i += 1
                Next

                _animationmode = AnimationMode.show

                ' DoubleBuffered is protected on Control, so it is set through reflection; a
                ' failure on any one card is ignored.
                Dim prop As PropertyInfo = GetType(Control).GetProperty("DoubleBuffered", BindingFlags.NonPublic Or BindingFlags.Instance)
                For Each ctrl As Control In Controls
                    Try
                        prop.SetValue(ctrl, True, Nothing)
                    Catch ex As Exception
                    End Try
                Next ctrl
            End If
            TimerAnimationLoadouts.Start()
        Catch ex As Exception
        End Try
    End Sub
#Region "EventArgs"
    Public Event Select_Loadout(ByVal value As MseService.mseBF1MacroDto)
#End Region
    ''' <summary>
    ''' Passes a card's chosen macro on to this container's subscribers.
    ''' </summary>
    Private Sub control_Select_Loadout(ByVal value As MseService.mseBF1MacroDto)
        Try
            RaiseEvent Select_Loadout(value)
        Catch ex As Exception
        End Try
    End Sub

    Private Sub mse_container_loadouts_BF1_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            Dim prop As PropertyInfo = GetType(Control).GetProperty("DoubleBuffered", BindingFlags.NonPublic Or BindingFlags.Instance)
            For Each ctrl As Control In Controls
                Try
                    prop.SetValue(ctrl, True, Nothing)
                Catch ex As Exception
                End Try
            Next ctrl
        Catch ex As Exception
        End Try
    End Sub
End Class
