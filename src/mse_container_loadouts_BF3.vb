Imports System.Security.Cryptography
Imports System.ComponentModel
Imports System.Windows.Forms.ControlPaint
Imports System.Windows.Forms.VisualStyles.VisualStyleElement
Imports System.Reflection
Imports Microsoft.Win32
Imports Mse_LocalDB.AudioProvider
Imports DORMELIO.MseService

''' <summary>
''' Lays out up to eight loadout cards in two rows of four and animates them with one timer that
''' moves every card by a shared step on each tick. PlayAnimationLoadouts picks the direction. With
''' cards present it starts a hide, and when the hide ends the tick clears the cards and calls it
''' again, which builds fresh cards from _loadoutmacros and _weapons and starts a show. The tick
''' raises EndAnimation_Loadouts when the show ends, and each card's Select_Loadout is forwarded to
''' the host.
''' </summary>
Public Class mse_container_loadouts_BF3


#Region " Animation "

    ''' <summary>
    ''' Set False when a hide starts; the tick keeps restarting the timer until this turns True.
    ''' </summary>
    Private endAnimationHide As Boolean = True
    ''' <summary>
    ''' Set False when a show starts and True once the last card sits on its row; public so the host
    ''' can read it.
    ''' </summary>
    Public endAnimationShow As Boolean = True

    ''' <summary>
    ''' Step in pixels shared by all cards. PlayAnimationLoadouts resets it to 40 and the tick only
    ''' halves it, never below 1, so motion slows near the target.
    ''' </summary>
    Dim _speed As Integer = 8
    Dim _animationmode As AnimationMode = AnimationMode.show


    ''' <summary>
    ''' Card X by column and card Y by row (index \ 4): cards 0-3 use the first row, and cards 4-7
    ''' use the second row with column i - 4.
    ''' </summary>
    Dim xfPosition As Integer() = {5, 168, 328, 488}
    Dim yfPosition As Integer() = {0, 120}

    Private Sub TimerAnimationLoadouts_Tick(sender As Object, e As EventArgs) Handles TimerAnimationLoadouts.Tick
        Try
            ' Stopped while cards move so ticks cannot pile up; it is restarted below only while
            ' the animation is unfinished.
            TimerAnimationLoadouts.Stop()

            'SHOW
            If _animationmode = AnimationMode.show Then
                Dim i As Integer = 0
                For Each _control In Controls

                    ' Top-row cards move down to their row. The step halves while one more step
                    ' would come within a step of the target. For example, a card at -50 with step
                    ' 40 gives -10 > -40, so the step becomes 20; then -30 > -20 fails, and the
                    ' card moves to -30.
                    If i < 4 Then
                        'GOING DOWN
                        While _control.Location.Y + _speed > yfPosition(i \ 4) - _speed And Not _speed = 1
                            _speed \= 2
                        End While

                        If _control.Location.Y < yfPosition(i \ 4) Then _control.Location = New Point(xfPosition(i), _control.Location.Y + _speed)
                    Else
                        'GOING UP
                        While _control.Location.Y - _speed < yfPosition(i \ 4) + _speed And Not _speed = 1
                            _speed \= 2
                        End While
                        If _control.Location.Y > yfPosition(i \ 4) Then _control.Location = New Point(xfPosition(i - 4), _control.Location.Y - _speed)
                    End If

                    ' Only the last card is checked, so the show ends when that card lands exactly
                    ' on its row.
                    If i = Controls.Count - 1 And
                        _control.Location.Y = yfPosition(i \ 4) Then
                        endAnimationShow = True
                    End If

                    i += 1
                Next
                ' While the show is unfinished the timer runs again; once it is done the host is
                ' told the cards are in place.
                If Controls.Count = 0 Then endAnimationShow = True
                If Not endAnimationShow Then
                    TimerAnimationLoadouts.Start()
                Else
                    RaiseEvent EndAnimation_Loadouts()
                End If
            End If

            'HIDE
            If _animationmode = AnimationMode.hide Then
                Dim i As Integer = 0
                For Each _control In Controls

                    ' Hide mirrors show: top-row cards rise until they sit their height plus 20
                    ' above their row, and bottom-row cards drop by the same margin below theirs.
                    If i < 4 Then
                        'GOING UP
                        While _control.Location.Y - _speed < yfPosition(i \ 4) - _control.Height - 20 + _speed And Not _speed = 1
                            _speed \= 2
                        End While
                        If _control.Location.Y > yfPosition(i \ 4) - _control.Height - 20 Then _control.Location = New Point(xfPosition(i), _control.Location.Y - _speed)
                    Else
                        'GOING DOWN
                        While _control.Location.Y + _speed > yfPosition(i \ 4) + _control.Height + 20 - _speed And Not _speed = 1
                            _speed \= 2
                        End While
                        If _control.Location.Y < yfPosition(i \ 4) + _control.Height + 20 Then _control.Location = New Point(xfPosition(i - 4), _control.Location.Y + _speed)
                    End If

                    ' The hide ends only when the last card reaches exactly its height plus 20
                    ' beyond its row: above it for the top row, below it for the bottom row.
                    If i = Controls.Count - 1 Then
                        If _control.Location.Y = If(i < 4, yfPosition(i \ 4) - _control.Height - 20, yfPosition(i \ 4) + _control.Height + 20) Then
                            endAnimationHide = True
                        End If
                    End If
                    i += 1
                Next
                If Not endAnimationHide Then
                    TimerAnimationLoadouts.Start()
                Else

                    'rimuovo controlli loadout
                    Dim cards(Controls.Count - 1) As Control
                    Controls.CopyTo(cards, 0)
                    For Each control As Control In cards
                        ' Handlers are detached before removal so discarded cards no longer
                        ' forward selections.
                        RemoveHandler CType(control, mse_control_loadout_BF3).Select_Loadout, AddressOf control_Select_Loadout
                        Controls.Remove(control)
                        control.Dispose()
                    Next
                    Controls.Clear()

                    ' With no cards left, this call builds the new set and starts the show,
                    ' chaining hide into show.
                    PlayAnimationLoadouts()

                End If
            End If

        Catch ex As Exception
        End Try
    End Sub


    ''' <summary>
    ''' Entry point for both directions: cards present means hide, and no cards means build and
    ''' show. Any exception, such as a ParentForm that is not mse_Main_1024, is swallowed, and then
    ''' the timer is not started.
    ''' </summary>
    Public Sub PlayAnimationLoadouts()
        Try
            TimerAnimationLoadouts.Interval = 1

            If Controls.Count > 0 Then
                _speed = 40
                endAnimationHide = False
                _animationmode = AnimationMode.hide
                If CType(ParentForm, mse_Main_1024).clientUser.mseUserSettings(0).Sound_Interface Then Sound.PlayResource("LiveShutdownLOW", False)
            Else
                If CType(ParentForm, mse_Main_1024).clientUser.mseUserSettings(0).Sound_Interface Then Sound.PlayResource("LiveStartLOW", False)
                _speed = 40
                endAnimationShow = False
                Dim i As Integer = 0
                ' Each card starts 39 px past the outer side of its row, above for the top row and
                ' below for the bottom row, so the show slides it in. The layout has eight slots,
                ' and a ninth macro indexes past xfPosition, ending the method through the catch.
                For Each loadoutmacro In _loadoutmacros
                    Dim control As New mse_control_loadout_BF3
                    If i < 4 Then
                        control.Location = New Point(xfPosition(i), yfPosition(i \ 4) - control.Height - 39)
                        Controls.Add(control)
                    Else
                        control.Location = New Point(xfPosition(i - 4), yfPosition(i \ 4) + control.Height + 39)
                        Controls.Add(control)
                    End If

                    With control
                        ' Cards copy the host form's light colour and corner settings so they
                        ' match its look.
                        .mse_light_color = CType(ParentForm, mse_Main_1024).mse_light_color
                        ._mse_BottomLeft_Corner = CType(ParentForm, mse_Main_1024)._mse_BottomLeft_Corner
                        ._mse_BottomRight_Corner = CType(ParentForm, mse_Main_1024)._mse_BottomRight_Corner
                        ._mse_TopLeft_Corner = CType(ParentForm, mse_Main_1024)._mse_TopLeft_Corner
                        ._mse_TopRight_Corner = CType(ParentForm, mse_Main_1024)._mse_TopRight_Corner

                        ._weapons = _weapons
                        ._loadoutmacro = loadoutmacro
                        .InitClientValues()
                    End With

                    AddHandler control.Select_Loadout, AddressOf control_Select_Loadout
                    Controls.Add(control)
                    i += 1
                Next
                _animationmode = AnimationMode.show
                ' DoubleBuffered is protected on Control, so it is set through reflection on every
                ' card to reduce flicker while cards move.
                Dim property_DoubleBuffered = GetType(Control).GetProperty("DoubleBuffered", BindingFlags.NonPublic Or BindingFlags.Instance)
                For Each control As Control In Controls
                    Try
                        property_DoubleBuffered.SetValue(control, True, Nothing)
                    Catch ex As Exception
                    End Try
                Next
            End If
            TimerAnimationLoadouts.Start()
        Catch ex As Exception
        End Try
    End Sub


#End Region

    'EVENTI
    Public Event EndAnimation_Loadouts()
    Public Event Select_Loadout(value As mseBF3MacroDto)

#Region "MyEvents"
    ''' <summary>
    ''' Relays a card's selection to the host unchanged.
    ''' </summary>
    Private Sub control_Select_Loadout(value As mseBF3MacroDto)
        Try
            RaiseEvent Select_Loadout(value)
        Catch ex As Exception
        End Try
    End Sub
#End Region

    'VARIABILI
    Public _loadoutmacros As List(Of mseBF3MacroDto)
    Public _weapons As ArrayOfMseBF3WeaponDto

#Region "CONSTRUCTOR"
    Private Const CS_DROPSHADOW As Integer = &H20000

    Protected Overrides ReadOnly Property CreateParams As CreateParams
        Get
            ' WS_EX_COMPOSITED makes Windows paint this control and its children together in one
            ' buffered pass, which avoids flicker while cards overlap and move.
            Dim cp As CreateParams = MyBase.CreateParams
            ' WS_EX_COMPOSITED
            cp.ExStyle = cp.ExStyle Or &H2000000
            Return cp
        End Get
    End Property

    Public Sub New()

        InitializeComponent()
        SetStyle(0, True)
        UpdateStyles()
        Init_mse_control()
    End Sub

    Private Sub Init_mse_control()
        Try
            ' A transparent background lets the host show through between the cards.
            BackColor = Color.Transparent
        Catch ex As Exception
        End Try
    End Sub

    Protected Overrides Sub OnPaint(e As PaintEventArgs)
        Try
            With e.Graphics
                .SmoothingMode = Drawing2D.SmoothingMode.HighQuality
                .CompositingQuality = Drawing2D.CompositingQuality.HighSpeed
            End With
        Catch ex As Exception
        Finally
            ' Base painting runs in Finally so the control still paints if setting the quality
            ' throws.
            MyBase.OnPaint(e)
        End Try
    End Sub

    Private Sub mse_container_loadouts_BF3_Load(sender As Object, e As EventArgs) Handles Me.Load
        Try
            ' Applies the same reflection-based double buffering to any children present at load.
            Dim property_DoubleBuffered = GetType(Control).GetProperty("DoubleBuffered", BindingFlags.NonPublic Or BindingFlags.Instance)
            For Each control As Control In Controls
                Try
                    property_DoubleBuffered.SetValue(control, True, Nothing)
                Catch ex As Exception
                End Try
            Next
        Catch ex As Exception
        End Try
    End Sub
#End Region

End Class
