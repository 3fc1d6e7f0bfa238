Imports Mse_LocalDB.AudioProvider
Imports DORMELIO.MseService
Imports System.Drawing.Drawing2D
Imports System.Reflection
Imports System.ComponentModel

''' <summary>
''' Shows a two-row panel of loadout cards, one per entry in _loadoutmacros, that slide in from
''' above and below and slide out the same way. PlayAnimationLoadouts either builds the cards and
''' switches to show mode or, if cards already exist, switches to hide mode. The timer's Tick then
''' moves the cards one step per tick and restarts itself until the last card reaches its target.
''' When a hide finishes, the cards are removed and PlayAnimationLoadouts runs again, so one call
''' replaces the old cards with new ones. A card's Select_Loadout is passed on through this panel's
''' own Select_Loadout event.
''' </summary>
Public Class mse_container_loadouts_PUBG
    Inherits UserControl
    Private endAnimationHide As Boolean = True
    Public endAnimationShow As Boolean = True
    ''' <summary>
    ''' Step in pixels per tick, shared by every card; PlayAnimationLoadouts sets it to 40 and the
    ''' tick only halves it, never below 1, as cards near their targets.
    ''' </summary>
    Private _speed As Integer = 8
    Private _animationmode As AnimationMode = AnimationMode.show

    ''' <summary>
    ''' X of the four columns; card i uses column i when i is below 4 and column i - 4 otherwise, so
    ''' positions exist for eight cards.
    ''' </summary>
    Private xfPosition() As Integer = {5, 168, 328, 488}
    ''' <summary>
    ''' Y of the two rows; a card's row is its index integer-divided by 4, so cards 0 to 3 go in row
    ''' 0 and cards 4 to 7 in row 1.
    ''' </summary>
    Private yfPosition() As Integer = {0, 120}
    ''' <summary>
    ''' Must be set before PlayAnimationLoadouts builds cards; each entry becomes one card, in list
    ''' order.
    ''' </summary>
    Public _loadoutmacros As List(Of DORMELIO.MseService.msePUBGMacroDto)
    Public _weapons As ArrayOfMsePUBGWeaponDto
    Private Const CS_DROPSHADOW As Integer = &H20000
    Protected Overrides ReadOnly Property CreateParams() As CreateParams
        Get
            Dim cp As CreateParams = MyBase.CreateParams
            ' Adds WS_EX_COMPOSITED, so Windows paints this control and its children together with
            ' double buffering, which reduces flicker while the cards move.
            cp.ExStyle = cp.ExStyle Or &H2000000
            Return cp
        End Get
    End Property
    Public Sub New()
        MyBase.New()
        InitializeComponent()
        Me.SetStyle(CType(0, ControlStyles), True)
        Me.UpdateStyles()
        Init_mse_control()
    End Sub
    Private Sub Init_mse_control()
        Try
            'Initialize mse_control
            Me.BackColor = Color.Transparent
        Catch ex As Exception
            Dim dx = ex
        End Try
    End Sub
    Protected Overrides Sub OnPaint(ByVal e As System.Windows.Forms.PaintEventArgs)
        Try
            ' Set before the base call so Paint handlers drawing on e.Graphics get these settings.
            With e.Graphics
                .SmoothingMode = SmoothingMode.HighQuality
                .CompositingQuality = CompositingQuality.HighSpeed
            End With
        Catch ex As Exception
            Dim ex1 = ex
        Finally
            MyBase.OnPaint(e)
        End Try
    End Sub

    Public Event EndAnimation_Loadouts()
    Private Sub TimerAnimationLoadouts_Tick(sender As Object, e As EventArgs) Handles TimerAnimationLoadouts.Tick
        Try
            ' Stopped first so no further tick fires while this one moves the cards; it is started
            ' again only while the animation is unfinished. Any exception skips the restart and
            ' leaves the cards where they are.
            TimerAnimationLoadouts.Stop()
            'Boardwindow Enter
            If _animationmode = AnimationMode.show Then
                Dim i As Integer = 0
                For Each ctl As Object In Me.Controls

                    ' Top-row cards start above row 0 and move down. The shared speed is halved
                    ' while one more step would come within one step of the row. With speed 40, a
                    ' card at -59 gives -59 + 40 > 0 - 40, so the speed drops to 20 and the card
                    ' moves to -39. At -39 it drops to 10, and so on, until steps of 1 land
                    ' exactly on 0.
                    If i < 4 Then
                        'Shiftspeed to fit
                        Do While ctl.Location.Y + _speed > (yfPosition(i \ 4) - _speed) And _speed <> 1
                            _speed \= 2
                        Loop
                        If ctl.Location.Y < yfPosition(i \ 4) Then
                            ctl.Location = New System.Drawing.Point(xfPosition(i), ctl.Location.Y + _speed)
                        End If
                    Else
                        'Shiftspeed to fit
                        Do While ctl.Location.Y - _speed < (yfPosition(i \ 4) + _speed) And _speed <> 1
                            _speed \= 2
                        Loop
                        ' Bottom-row cards mirror the top row: they start below row 1 and move up
                        ' until their Y reaches 120.
                        If ctl.Location.Y > yfPosition(i \ 4) Then
                            ctl.Location = New System.Drawing.Point(xfPosition(i - 4), ctl.Location.Y - _speed)
                        End If

                    End If
                    'check if last connector reached start position

                    If i = Me.Controls.Count - 1 And ctl.Location.Y = yfPosition(i \ 4) Then
                        ' Only the last card is checked. Every card starts the same distance from
                        ' its row and all share one speed, so they arrive on the same tick.
                        endAnimationShow = True
                    End If

                    i += 1
                Next
                If Me.Controls.Count = 0 Then endAnimationShow = True
                If endAnimationShow = False Then
                    TimerAnimationLoadouts.Start()
                Else
                    ' Tells listeners the cards have settled.
                    RaiseEvent EndAnimation_Loadouts()
                End If

            End If
            'Boardwindow exit
            If _animationmode = AnimationMode.hide Then

                Dim i As Integer = 0
                For Each ctl As Object In Me.Controls

                    ' Hide mode moves top-row cards up and bottom-row cards down until each is a
                    ' card height plus 20 pixels past its row, halving the shared speed on its own
                    ' test.
                    If i < 4 Then
                        'Shiftspeed to fit
                        Do While ctl.Location.Y - _speed < (yfPosition(i \ 4) - ctl.Height - _speed) And _speed <> 1
                            _speed \= 2
                        Loop
                        If ctl.Location.Y > (yfPosition(i \ 4) - ctl.Height - 20) Then
                            ctl.Location = New System.Drawing.Point(xfPosition(i), ctl.Location.Y - _speed)
                        End If
                    Else
                        'Shiftspeed to fit
                        Do While ctl.Location.Y + _speed > ((yfPosition(i \ 4) + ctl.Height + _speed)) And _speed <> 1
                            _speed \= 2
                        Loop
                        If ctl.Location.Y < (yfPosition(i \ 4) + ctl.Height + 20) Then
                            ctl.Location = New System.Drawing.Point(xfPosition(i - 4), ctl.Location.Y + _speed)
                        End If
                    End If

                    'check if last connector reached end position
                    If i = Me.Controls.Count - 1 Then
                        If If(i < 4, ctl.Location.Y <= yfPosition(i \ 4) - ctl.Height - 20, ctl.Location.Y >= yfPosition(i \ 4) + ctl.Height + 20) Then
                            endAnimationHide = True
                        End If
                    End If
                    i += 1
                Next
                If endAnimationHide = False Then
                    TimerAnimationLoadouts.Start()
                Else
                    ' Once the cards are hidden, each card's handler is detached before the card
                    ' is removed, so discarded cards no longer reach this panel's Select_Loadout.
                    ' PlayAnimationLoadouts then runs with no children and builds the new set.
                    For Each ctl As Object In Me.Controls.Cast(Of Control)().ToArray()
                        RemoveHandler CType(ctl, mse_control_loadout_PUBG).Select_Loadout, AddressOf control_Select_Loadout
                        Me.Controls.Remove(CType(ctl, Control))
                        CType(ctl, Control).Dispose()
                    Next
                    Me.Controls.Clear()
                    'Init new Window
                    PlayAnimationLoadouts()

                End If
            End If
        Catch ex As Exception
            Dim dx = ex
        End Try
    End Sub

    Public Sub PlayAnimationLoadouts()
        Try
            ' An interval of 1 ms asks for ticks as fast as the Windows Forms timer allows.
            TimerAnimationLoadouts.Interval = 1
            ' Existing cards are hidden first, and the tick handler calls back here once they are
            ' gone. ParentForm must be an mse_Main_1024, because the sound setting and theme
            ' values are read from it; otherwise the cast throws and nothing starts.
            If Me.Controls.Count > 0 Then
                _speed = 40
                endAnimationHide = False
                _animationmode = AnimationMode.hide
                If CType(Me.ParentForm, mse_Main_1024).clientUser.mseUserSettings(0).Sound_Interface Then
                    Sound.PlayResource("LiveShutdownLOW", False)
                End If
            Else
                If CType(Me.ParentForm, mse_Main_1024).clientUser.mseUserSettings(0).Sound_Interface Then
                    Sound.PlayResource("LiveStartLOW", False)
                End If
                _speed = 40
                endAnimationShow = False
                Dim i As Integer = 0
                For Each macro In _loadoutmacros
                    Dim newloadout As New mse_control_loadout_PUBG
                    If i < 4 Then
                        ' Each card starts its own height plus 39 pixels outside its row, above
                        ' row 0 or below row 1, so it begins out of place and travels that
                        ' distance.
                        newloadout.Location = New System.Drawing.Point(xfPosition(i), yfPosition(i \ 4) - newloadout.Height - 39)
                        Me.Controls.Add(newloadout)
                    Else
                        newloadout.Location = New System.Drawing.Point(xfPosition(i - 4), yfPosition(i \ 4) + newloadout.Height + 39)
                        Me.Controls.Add(newloadout)
                    End If
                    With newloadout
                        .mse_light_color = CType(Me.ParentForm, mse_Main_1024).mse_light_color
                        ._mse_BottomLeft_Corner = CType(Me.ParentForm, mse_Main_1024)._mse_BottomLeft_Corner
                        ._mse_BottomRight_Corner = CType(Me.ParentForm, mse_Main_1024)._mse_BottomRight_Corner
                        ._mse_TopLeft_Corner = CType(Me.ParentForm, mse_Main_1024)._mse_TopLeft_Corner
                        ._mse_TopRight_Corner = CType(Me.ParentForm, mse_Main_1024)._mse_TopRight_Corner
                        ' _weapons and the macro are assigned before InitClientValues is called.
                        ._weapons = _weapons
                        ._loadoutmacro = macro
                        .InitClientValues()
                    End With
                    ' Detached in the tick handler when the cards are hidden.
                    AddHandler newloadout.Select_Loadout, AddressOf control_Select_Loadout
                    Me.Controls.Add(newloadout)
                    i += 1
                Next
                _animationmode = AnimationMode.show
                'Decrease Gui lags
                Dim doubleBuffered As PropertyInfo = GetType(Control).GetProperty("DoubleBuffered", BindingFlags.Instance Or BindingFlags.NonPublic)
                For Each c As Control In Me.Controls
                    Try
                        doubleBuffered.SetValue(c, True, Nothing)
                    Catch ex As Exception
                        Dim dx = ex
                    End Try
                Next
            End If

            ' Starts the tick loop for whichever mode was chosen above.
            TimerAnimationLoadouts.Start()
        Catch ex As Exception
            Dim ex1 = ex
        End Try
    End Sub
    Public Event Select_Loadout(ByVal value As DORMELIO.MseService.msePUBGMacroDto)
    ''' <summary>
    ''' Relays a card's choice as this panel's own event, so callers subscribe once rather than once
    ''' per card.
    ''' </summary>
    Private Sub control_Select_Loadout(value As DORMELIO.MseService.msePUBGMacroDto)
        Try
            RaiseEvent Select_Loadout(value)
        Catch ex As Exception
            Dim _ex = ex
        End Try
    End Sub

    ''' <summary>
    ''' Applies the same reflection-based double buffering to any child controls present when the
    ''' control loads.
    ''' </summary>
    Private Sub mse_container_loadouts_PUBG_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            'Decrease Gui lags
            Dim doubleBuffered As PropertyInfo = GetType(Control).GetProperty("DoubleBuffered", BindingFlags.Instance Or BindingFlags.NonPublic)
            For Each c As Control In Me.Controls
                Try
                    doubleBuffered.SetValue(c, True, Nothing)
                Catch ex As Exception
                    Dim dx = ex
                End Try
            Next
        Catch ex As Exception
            Dim _ex = ex
        End Try
    End Sub

End Class
