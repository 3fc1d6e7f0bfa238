Imports System.ServiceModel
Imports System.ComponentModel
Imports System.Reflection
Imports Mse_LocalDB.AudioProvider

Public Class mse_container_loadouts_BF4
    Inherits UserControl

#Region "PROPERTY OVERRIDE CreateParams "

    Const CS_DROPSHADOW As Integer = &H20000

    Protected Overrides ReadOnly Property CreateParams As CreateParams
        Get
            Dim cp As CreateParams
            cp = MyBase.CreateParams
            ' Adds the Win32 extended style WS_EX_COMPOSITED (0x02000000) to the window. Windows
            ' then paints this control and all its children together, double-buffered, which
            ' reduces flicker while the cards slide.
            cp.ExStyle = cp.ExStyle Or &H2000000
            Return cp
        End Get
    End Property
#End Region

#Region "DECLARE VARIABLE"
    ''' <summary>
    ''' The hide and show flags start True, meaning idle. PlayAnimationLoadouts sets one of them to
    ''' False, and the timer tick sets it back to True once the last card has reached its end
    ''' position.
    ''' </summary>
    Dim endAnimationHide As Boolean = True
    Public endAnimationShow As Boolean = True
    ''' <summary>
    ''' Step size in pixels per tick, shared by every card. PlayAnimationLoadouts resets it to 40,
    ''' and the tick halves it as cards near their target. It never grows again within one
    ''' animation, so the first card to slow down also slows the rest.
    ''' </summary>
    Dim _speed As Integer = 8
    Dim _animationmode As AnimationMode = AnimationMode.show
    ''' <summary>
    ''' X positions of the four columns. Card i uses column i for the top row and column i - 4 for
    ''' the bottom row.
    ''' </summary>
    Dim xfPosition As Integer() = {5, 168, 328, 488}
    ''' <summary>
    ''' Resting Y of each row, chosen by i \ 4. For example, card 5 gives 5 \ 4 = 1, so it rests at
    ''' x = 168, y = 120.
    ''' </summary>
    Dim yfPosition As Integer() = {0, 0 + 120}
    Public _loadoutmacros As List(Of MseService.mseBF4MacroDto)
    Public _weapons As MseService.ArrayOfMseBF4WeaponDto

#End Region

#Region "CONSTRUCTOR && INIT"
 
    Public Sub New()
        ' Chiamata richiesta da Progettazione componenti.
        InitializeComponent()
        ' Aggiungere le eventuali istruzioni di inizializzazione dopo la chiamata a InitializeComponent().
        SetStyle(ControlStyles.AllPaintingInWmPaint Or ControlStyles.OptimizedDoubleBuffer, True)
        UpdateStyles()
        Init_mse_control()
    End Sub


    ''' <summary>
    ''' Any failure while setting the transparent background is swallowed, so construction always
    ''' completes.
    ''' </summary>
    Private Sub Init_mse_control()
        Try
            Me.BackColor = Color.Transparent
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
            MyBase.OnPaint(e)
        End Try


    End Sub


#End Region

#Region "ANIMATION"
    Public Event EndAnimation_Loadouts()
    ''' <summary>
    ''' The timer is stopped at the start of each tick and restarted at the end only if the
    ''' animation is unfinished. Each tick moves every card one step.
    ''' </summary>
    Private Sub TimerAnimationLoadouts_Tick(sender As Object, e As EventArgs) Handles TimerAnimationLoadouts.Tick
        Try
            TimerAnimationLoadouts.Stop()

            If _animationmode = AnimationMode.show Then
                Dim i As Integer = 0
                For Each currentControl In Me.Controls

                    If i < 4 Then
                        ' Halves the step while twice the step would pass the target, stopping at
                        ' 1. Trace for target 0: from y = -10, 40 becomes 20, then 10, then 5, and
                        ' the card moves to -5. Next, 5 becomes 2, moving it to -3. Then the step
                        ' is 1, giving -2, -1, 0.
                        Do While (currentControl.Location.Y + _speed > yfPosition(i \ 4) - _speed) And (_speed <> 1)
                            _speed \= 2
                        Loop
                        ' Top-row cards start above the panel and move down. The guard stops them
                        ' exactly at the row Y.
                        If currentControl.Location.Y < yfPosition(i \ 4) Then currentControl.Location = New System.Drawing.Point(xfPosition(i), currentControl.Location.Y + _speed)
                    Else
                        Do While (currentControl.Location.Y - _speed < yfPosition(i \ 4) + _speed) And (_speed <> 1)
                            _speed \= 2
                        Loop
                        ' Bottom-row cards start below the panel and move up to 120.
                        If currentControl.Location.Y > yfPosition(i \ 4) Then currentControl.Location = New System.Drawing.Point(xfPosition(i - 4), currentControl.Location.Y - _speed)
                    End If

                    ' Completion is judged only by the last card in Controls reaching its row Y.
                    If (i = Me.Controls.Count - 1) And (currentControl.Location.Y = yfPosition(i \ 4)) Then endAnimationShow = True
                    i += 1
                Next

                If Me.Controls.Count = 0 Then endAnimationShow = True
                If endAnimationShow = False Then
                    TimerAnimationLoadouts.Start()
                Else
                    RaiseEvent EndAnimation_Loadouts()
                End If

            End If

            If _animationmode = AnimationMode.hide Then
                Dim i As Integer = 0

                For Each currentControl In Me.Controls

                    If i < 4 Then
                        ' During hide, top-row cards move up until they are more than their own
                        ' height plus 20 above the row. Bottom-row cards move down by the same
                        ' margin.
                        Do While (currentControl.Location.Y - _speed < yfPosition(i \ 4) - currentControl.Height - _speed) And (_speed <> 1)
                            _speed \= 2
                        Loop
                        If currentControl.Location.Y > yfPosition(i \ 4) - currentControl.Height - 20 Then currentControl.Location = New System.Drawing.Point(xfPosition(i), currentControl.Location.Y - _speed)
                    Else
                        Do While (currentControl.Location.Y + _speed > yfPosition(i \ 4) + currentControl.Height + _speed) And (_speed <> 1)
                            _speed \= 2
                        Loop
                        If currentControl.Location.Y < yfPosition(i \ 4) + currentControl.Height + 20 Then currentControl.Location = New System.Drawing.Point(xfPosition(i - 4), currentControl.Location.Y + _speed)
                    End If

                    If (i = Me.Controls.Count - 1) Then
                        ' Hiding ends once the last card is its height + 20 beyond its row: above
                        ' it for the top row, below it for the bottom row.
                        If If(i < 4, currentControl.Location.Y <= yfPosition(i \ 4) - currentControl.Height - 20, currentControl.Location.Y >= yfPosition(i \ 4) + currentControl.Height + 20) Then
                            endAnimationHide = True
                        End If
                    End If

                    i += 1
                Next

                If endAnimationHide = False Then
                    TimerAnimationLoadouts.Start()
                Else
                    ' The handlers are detached before the cards are removed, so removed cards no
                    ' longer reach control_Select_Loadout. Clear then empties whatever remains.
                    For Each _control In Me.Controls
                        RemoveHandler CType(_control, mse_control_loadout_BF4).Select_Loadout, AddressOf control_Select_Loadout
                        Me.Controls.Remove(CType(_control, Control))

                    Next
                    Me.Controls.Clear()
                    ' With the panel now empty, this call takes the build-and-show branch. Calling
                    ' PlayAnimationLoadouts while cards are shown therefore slides the old cards
                    ' out and then slides the new ones in.
                    PlayAnimationLoadouts()
                End If


            End If

        Catch ex As Exception

        End Try


    End Sub

    ''' <summary>
    ''' Single entry point for the animation. With cards present it starts a hide; with none it
    ''' builds one card per entry in _loadoutmacros and starts a show.
    ''' </summary>
    Sub PlayAnimationLoadouts()
        Try

            TimerAnimationLoadouts.Interval = 1
            If Me.Controls.Count > 0 Then

                _speed = 40
                endAnimationHide = False
                _animationmode = AnimationMode.hide
                ' Assumes the parent form is mse_Main_1024 and reads its first settings entry. Any
                ' failed cast or lookup falls into the empty Catch, so no animation starts.
                If CType(ParentForm, mse_Main_1024).clientUser.mseUserSettings(0).Sound_Interface Then Sound.PlayResource("LiveShutdownLOW", False)

            Else
                If CType(ParentForm, mse_Main_1024).clientUser.mseUserSettings(0).Sound_Interface Then Sound.PlayResource("LiveStartLOW", False)

                _speed = 40
                endAnimationShow = False

                Dim i As Integer = 0
                For Each _loadoutmacro In _loadoutmacros
                    Dim mse_control_loadout As New mse_control_loadout_BF4

                    If i < 4 Then
                        ' New cards start off-screen: the top row one card height plus 39 above
                        ' its row, the bottom row the same distance below its row. From there the
                        ' show animation slides them into place.
                        mse_control_loadout.Location = New System.Drawing.Point(xfPosition(i), yfPosition(i \ 4) - mse_control_loadout.Height - 39)
                        Me.Controls.Add(mse_control_loadout)
                    Else
                        mse_control_loadout.Location = New System.Drawing.Point(xfPosition(i - 4), yfPosition(i \ 4) + mse_control_loadout.Height + 39)
                        Me.Controls.Add(mse_control_loadout)
                    End If

                    With mse_control_loadout
                        ' Each card copies the parent form's light colour and corner values, then
                        ' receives the shared weapons list and its own macro before
                        ' InitClientValues.
                        .mse_light_color = CType(ParentForm, mse_Main_1024).mse_light_color
                        ._mse_BottomLeft_Corner = CType(ParentForm, mse_Main_1024)._mse_BottomLeft_Corner
                        ._mse_BottomRight_Corner = CType(ParentForm, mse_Main_1024)._mse_BottomRight_Corner
                        ._mse_TopLeft_Corner = CType(ParentForm, mse_Main_1024)._mse_TopLeft_Corner
                        ._mse_TopRight_Corner = CType(ParentForm, mse_Main_1024)._mse_TopRight_Corner
                        ._weapons = _weapons
                        ._loadoutmacro = _loadoutmacro
                        .InitClientValues()

                    End With

                    AddHandler mse_control_loadout.Select_Loadout, AddressOf control_Select_Loadout

                    Me.Controls.Add(mse_control_loadout)
                    i += 1
                Next
                _animationmode = AnimationMode.show

                ' DoubleBuffered is protected on Control, so reflection is used to turn it on for
                ' each new card. Any card that rejects it is skipped.
                Dim pi As PropertyInfo = GetType(Control).GetProperty("DoubleBuffered", BindingFlags.Instance Or BindingFlags.NonPublic)

                For Each control As Control In Me.Controls
                    Try
                        pi.SetValue(control, True, Nothing)
                    Catch ex As Exception

                    End Try
                Next
            End If

            ' The timer starts in both branches, and the first tick performs the first step.
            TimerAnimationLoadouts.Start()

        Catch ex As Exception

        End Try
    End Sub

#End Region

#Region "EVENTS"

    Public Event Select_Loadout(ByVal value As MseService.mseBF4MacroDto)
    ''' <summary>
    ''' Forwards the macro chosen on any card to this panel's own Select_Loadout event, so the host
    ''' subscribes once.
    ''' </summary>
    Private Sub control_Select_Loadout(ByVal value As MseService.mseBF4MacroDto)
        Try
            RaiseEvent Select_Loadout(value)
        Catch ex As Exception

        End Try

    End Sub

#End Region

    ''' <summary>
    ''' Applies the same reflective double buffering to any children that exist when the control
    ''' first loads.
    ''' </summary>
    Private Sub mse_container_loadouts_BF4_Load(sender As Object, e As EventArgs) Handles Me.Load
        Try
            Dim pi As PropertyInfo = GetType(Control).GetProperty("DoubleBuffered", BindingFlags.Instance Or BindingFlags.NonPublic)

            For Each control As Control In Me.Controls
                Try
                    pi.SetValue(control, True, Nothing)
                Catch ex As Exception

                End Try
            Next
        Catch ex As Exception

        End Try
    End Sub
End Class
