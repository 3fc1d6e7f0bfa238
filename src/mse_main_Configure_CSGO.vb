''' <summary>
''' Runs the settings screen's whole show sequence, from loading data to revealing the on-screen
''' keyboard. The parent form's client user is used to fetch classes, weapons, profiles, macros, key
''' bindings, options and two sub-macros from the web service into public fields. Choosing a class
''' picks its first profile and that profile's macros, then slides the class panel out and back in
''' on one timer. When the class panel arrives, the loadout container animates and raises an event.
''' The handler selects its first loadout and slides the loadout panel in on a second timer. When
''' that panel arrives, every bound key is pushed to the keyboard control and the keyboard is shown.
''' The control must sit on an mse_Main_1024 form, because most steps cast ParentForm to that type.
''' </summary>
Public Class mse_main_Configure_CSGO

    ''' <summary>
    ''' Declared without a type, so it is an Object and its members (such as Id) are resolved at run
    ''' time; SelectClass fills it with the chosen class's profile, or Nothing when none matches.
    ''' </summary>
    Private _selectedprofile
    ''' <summary>
    ''' Also an untyped Object; SelectClass sets it to the macros of the selected profile, and
    ''' LoadLoadoutMacros and LoadKeyboardControl read it.
    ''' </summary>
    Private _loadoutmacros

    ''' <summary>
    ''' Each of these DTO fields is filled by its own loader and keeps its old value when the
    ''' service call fails, so later steps may read data from an earlier load or Nothing.
    ''' </summary>
    Public _mseCSGOProfiles As MseService.ArrayOfMseCSGOProfileDto
    Public _mseCSGOKeyBinding As MseService.mseCSGOKeyBindingDto
    Public _mseCSGOMacros As MseService.ArrayOfMseCSGOMacroDto
    Public _mseCSGOClasses As MseService.ArrayOfMseCSGOClassDto
    Public _mseCSGOWeapons As MseService.ArrayOfMseCSGOWeaponDto
    Public _mseCSGOUserOptions As MseService.mseCSGOUserOptionDto
    Public _selectedclass As MseService.mseCSGOClassDto = Nothing
    Public _mseCSGOBunnyhopMacro As MseService.mseCSGOBunnyHopDto
    Public _mseCSGOTurnMacro As MseService.mseCSGOTurnMacroDto
    Public _selectedLoadout As MseService.mseCSGOMacroDto = Nothing
    ''' <summary>
    ''' Set only at the end of LoadKeyboardControl, from the keyboard control's HighLightedKey after
    ''' every bound key has been added.
    ''' </summary>
    Public _HighLightedKey As List(Of mseKeyboard_Key)

    Private _control_loadout_y1 As Integer = 11
    Private _control_loadout_y2 As Integer = 127
    Private _control_loadout_padding As Integer = 14
    Private _control_loadout_collections As List(Of mse_control_loadout_CSGO) = New List(Of mse_control_loadout_CSGO)


    Friend WithEvents _local_selectedclass_control As mse_control_selectedclass_CSGO

    Private Const CS_DROPSHADOW As Integer = &H20000

    ''' <summary>
    ''' Adds an extended window style bit to the parameters Windows uses when it creates this
    ''' control's handle, so it takes effect only at handle creation.
    ''' </summary>
    Protected Overrides ReadOnly Property CreateParams() As CreateParams
        Get
            Dim cp As CreateParams = MyBase.CreateParams
            cp.ExStyle = cp.ExStyle Or &H2000000
            Return cp
        End Get
    End Property

    ''' <summary>
    ''' All child controls are hidden at construction; EndMainAnimation makes them visible again
    ''' once data has been loaded.
    ''' </summary>
    Public Sub New()

        InitializeComponent()
        SetStyle(CType(0, ControlStyles), True)
        UpdateStyles()
        Init_mse_main_devices()
    End Sub

    ''' <summary>
    ''' The loop covers only direct children, and any exception is swallowed so construction always
    ''' completes.
    ''' </summary>
    Private Sub Init_mse_main_devices()
        Try
            Me.BackColor = Color.Transparent

            For Each _control As Control In Me.Controls
                _control.Visible = False
            Next

        Catch ex As Exception
            Dim ex2 As Exception = ex
        End Try
    End Sub

    ''' <summary>
    ''' Resets both side panels to the off-screen start X, loads every data set, then shows the
    ''' children but leaves the keyboard hidden. The keyboard appears only when the loadout panel
    ''' finishes sliding in.
    ''' </summary>
    Public Sub EndMainAnimation()
        Try
            ' Both panels start at xInitial (-349), so the first PlayAnimationSelectedClass and
            ' PlayAnimationSelectedLoadout take the show branch rather than the hide branch.
            Me.Mse_control_selectedclass1.location = New Point(xInitial, Mse_control_selectedclass1.location.Y)
            Me.Mse_control_selectedloadout1.location = New Point(xInitial, Mse_control_selectedloadout1.location.Y)
            ' The keyboard needs the client user before LoadKeyboardControl calls its
            ' InitClientValues.
            Me.Mse_control_Keyboard1._clientUser = CType(Me.ParentForm, mse_Main_1024).clientUser

            ' LoadClasses runs first because it also initialises the three child panels.
            ' LoadKeyboardControl later dereferences the key binding, user options and sub-macro
            ' DTOs, so a failed load here makes it stop at the first missing DTO.
            Me.LoadClasses()
            Me.LoadWeapons()
            Me.LoadProfiles()
            Me.LoadMacros()
            Me.LoadKeybinding()
            Me.LoadUserOptions()
            Me.LoadSubMacros()

            For Each _control As Control In Me.Controls
                _control.Visible = True
            Next

            ' Overrides the loop above for the keyboard alone, so it stays hidden until the
            ' loadout animation ends.
            Me.Mse_control_Keyboard1.Visible = False
        Catch ex As Exception
            Dim ex2 As Exception = ex
        End Try
    End Sub

    ''' <summary>
    ''' Performs the same reset and load sequence as EndMainAnimation, but only when the parent
    ''' form's endAnimationMain_Next is True. It does not touch the children's visibility.
    ''' </summary>
    Public Sub InitClientValues()
        Try
            If (CType(Me.ParentForm, mse_Main_1024).endAnimationMain_Next) Then
                Me.Mse_control_selectedclass1.location = New Point(xInitial, Mse_control_selectedclass1.location.Y)
                Me.Mse_control_selectedloadout1.location = New Point(xInitial, Mse_control_selectedloadout1.location.Y)
                Me.Mse_control_Keyboard1._clientUser = CType(Me.ParentForm, mse_Main_1024).clientUser

                Me.LoadClasses()
                Me.LoadWeapons()
                Me.LoadProfiles()
                Me.LoadMacros()
                Me.LoadKeybinding()
                Me.LoadUserOptions()
                Me.LoadSubMacros()

            End If
        Catch ex As Exception
            Dim _ex As Exception = ex
        End Try

    End Sub

    ''' <summary>
    ''' Fetches the bunny-hop and turn sub-macro DTOs, both needed near the end of
    ''' LoadKeyboardControl. One service client serves both calls and is closed afterwards.
    ''' </summary>
    Private Sub LoadSubMacros()
        Dim _svr As MseService.WebServiceSoapClient = Nothing
        Try
            ' If either call throws, Close is skipped and the two fields keep whatever they held
            ' before.
            _svr = New MseService.WebServiceSoapClient
            _mseCSGOBunnyhopMacro = _svr.getmseCSGOBunnyHopMacro(CType(Me.ParentForm, mse_Main_1024).clientUser)
            _mseCSGOTurnMacro = _svr.getmseCSGOTurnMacro(CType(Me.ParentForm, mse_Main_1024).clientUser)
            _svr.Close()
        Catch ex As Exception
            If _svr IsNot Nothing Then _svr.Abort()
            Dim _ex As Exception = ex
        End Try

    End Sub

    ''' <summary>
    ''' Selects the first class in the loaded list; an empty or unloaded list throws and is caught,
    ''' so nothing is selected.
    ''' </summary>
    Public Sub initClass()
        Try
            SelectClass(Me._mseCSGOClasses.Item(0))
        Catch ex As Exception
            Dim _ex As Exception = ex
        End Try

    End Sub

#Region "+ Loaders"

    ''' <summary>
    ''' Sets the rendering quality on the Graphics before the base paint runs; the Finally makes
    ''' sure base painting always happens.
    ''' </summary>
    Protected Overrides Sub OnPaint(ByVal e As PaintEventArgs)
        Try
            With e.Graphics
                .SmoothingMode = System.Drawing.Drawing2D.SmoothingMode.HighQuality
                .CompositingQuality = Drawing2D.CompositingQuality.HighSpeed
            End With
        Catch ex As Exception
            Dim _ex As Exception
            _ex = ex
        Finally
            MyBase.OnPaint(e)
        End Try

    End Sub


    ''' <summary>
    ''' Fetches the class list, gives the parent form's four corner images to the classes, loadout
    ''' and class panels, and calls each panel's InitClientValues. Only then does it hand the
    ''' classes to the classes control and set their images.
    ''' </summary>
    Public Sub LoadClasses()
        Dim _svr As MseService.WebServiceSoapClient = Nothing
        Try
            ' A new SOAP client is created per call and closed right after. An exception skips
            ' Close and leaves _mseCSGOClasses unchanged, and the catch at the end also skips all
            ' the panel set-up below.
            _svr = New MseService.WebServiceSoapClient
            _mseCSGOClasses = _svr.getmseCSGOClass(CType(Me.ParentForm, mse_Main_1024).clientUser)
            _svr.Close()

            'Classes control
            Dim _main As mse_Main_1024 = CType(Me.ParentForm, mse_Main_1024)
            With Me.Mse_control_classes1
                ._mse_BottomLeft_Corner = _main._mse_BottomLeft_Corner
                ._mse_BottomRight_Corner = _main._mse_BottomRight_Corner
                ._mse_TopLeft_Corner = _main._mse_TopLeft_Corner
                ._mse_TopRight_Corner = _main._mse_TopRight_Corner
                .InitClientValues()
            End With
            With Me.Mse_control_selectedloadout1
                ._mse_BottomLeft_Corner = _main._mse_BottomLeft_Corner
                ._mse_BottomRight_Corner = _main._mse_BottomRight_Corner
                ._mse_TopLeft_Corner = _main._mse_TopLeft_Corner
                ._mse_TopRight_Corner = _main._mse_TopRight_Corner
                .InitClientValues()
            End With
            With Me.Mse_control_selectedclass1
                ._mse_BottomLeft_Corner = _main._mse_BottomLeft_Corner
                ._mse_BottomRight_Corner = _main._mse_BottomRight_Corner
                ._mse_TopLeft_Corner = _main._mse_TopLeft_Corner
                ._mse_TopRight_Corner = _main._mse_TopRight_Corner
                .InitClientValues()
            End With
            ' Assigned after the panels are initialised so that SetClassImages works on the
            ' freshly fetched list.
            Me.Mse_control_classes1.mse_classes = _mseCSGOClasses
            Me.Mse_control_classes1.SetClassImages()
        Catch ex As Exception
            If _svr IsNot Nothing Then _svr.Abort()
            Dim _ex As Exception = ex
        End Try
    End Sub

    ''' <summary>
    ''' Same pattern as LoadClasses without the UI work: fetch with the client user, close, and keep
    ''' the old value on failure. LoadLoadoutMacros passes this list to the loadout container.
    ''' </summary>
    Public Sub LoadWeapons()
        Dim _svr As MseService.WebServiceSoapClient = Nothing
        Try
            _svr = New MseService.WebServiceSoapClient
            _mseCSGOWeapons = _svr.getmseCSGOWeapon(CType(Me.ParentForm, mse_Main_1024).clientUser)
            _svr.Close()
        Catch ex As Exception
            If _svr IsNot Nothing Then _svr.Abort()
            Dim _ex As Exception = ex
        End Try

    End Sub

    ''' <summary>
    ''' Profiles supply the per-class lookup in SelectClass and the class keys in
    ''' LoadKeyboardControl.
    ''' </summary>
    Public Sub LoadProfiles()
        Dim _svr As MseService.WebServiceSoapClient = Nothing
        Try
            _svr = New MseService.WebServiceSoapClient
            _mseCSGOProfiles = _svr.getmseCSGOProfile(CType(Me.ParentForm, mse_Main_1024).clientUser)
            _svr.Close()
        Catch ex As Exception
            If _svr IsNot Nothing Then _svr.Abort()
            Dim _ex As Exception = ex
        End Try

    End Sub

    ''' <summary>
    ''' SelectClass filters this full macro list down to the selected profile's loadouts.
    ''' </summary>
    Public Sub LoadMacros()
        Dim _svr As MseService.WebServiceSoapClient = Nothing
        Try
            _svr = New MseService.WebServiceSoapClient
            _mseCSGOMacros = _svr.getmseCSGOMacro(CType(Me.ParentForm, mse_Main_1024).clientUser)
            _svr.Close()
        Catch ex As Exception
            If _svr IsNot Nothing Then _svr.Abort()
            Dim _ex As Exception = ex
        End Try

    End Sub

    ''' <summary>
    ''' A single DTO holding movement, weapon, action and debug key bindings; LoadKeyboardControl
    ''' reads it field by field.
    ''' </summary>
    Public Sub LoadKeybinding()
        Dim _svr As MseService.WebServiceSoapClient = Nothing
        Try
            _svr = New MseService.WebServiceSoapClient
            _mseCSGOKeyBinding = _svr.getmseCSGOKeyBinding(CType(Me.ParentForm, mse_Main_1024).clientUser)
            _svr.Close()
        Catch ex As Exception
            If _svr IsNot Nothing Then _svr.Abort()
            Dim _ex As Exception = ex
        End Try

    End Sub

    ''' <summary>
    ''' A single DTO holding the sub-macro and fire-button bindings used by LoadKeyboardControl.
    ''' </summary>
    Public Sub LoadUserOptions()
        Dim _svr As MseService.WebServiceSoapClient = Nothing
        Try
            _svr = New MseService.WebServiceSoapClient
            _mseCSGOUserOptions = _svr.getmseCSGOUserOption(CType(Me.ParentForm, mse_Main_1024).clientUser)
            _svr.Close()
        Catch ex As Exception
            If _svr IsNot Nothing Then _svr.Abort()
            Dim _ex As Exception = ex
        End Try

    End Sub

#End Region

#Region "+ Subs & Functions : SelectClass"

    ''' <summary>
    ''' Starts the class change only when a different class object is passed. The comparison is by
    ''' reference, so a class object re-fetched by LoadClasses counts as new even if it has the same
    ''' data.
    ''' </summary>
    Public Sub SelectClass(ByVal _class As MseService.mseCSGOClassDto)
        Try
            'LOADOUTS
            If Not Me.Mse_control_Keyboard1.endAnimationShowKeys Then
                Me.Mse_control_Keyboard1.TimerAnimationShowKeys.Enabled = False
            End If
            If Not _class Is _selectedclass Then
                ' Takes the first profile whose Class_Id equals the class Id. With no match it is
                ' Nothing, the Id lookup on the next line throws, and the catch leaves
                ' _selectedclass and the panels unchanged.
                Me._selectedprofile = (From _profile As MseService.mseCSGOProfileDto In Me._mseCSGOProfiles Where _profile.Class_Id = _class.Id Select _profile).FirstOrDefault
                ' The loadouts are the macros whose IdProfile equals the chosen profile's Id,
                ' possibly an empty list.
                Me._loadoutmacros = (From _macros As MseService.mseCSGOMacroDto In Me._mseCSGOMacros Where _macros.IdProfile = Me._selectedprofile.Id Select _macros).ToList
                With Me.Mse_control_selectedclass1
                    .selectedProfile = CType(Me._selectedprofile, MseService.mseCSGOProfileDto)
                    .selectedclass = _class
                End With
                ' The class panel receives its new profile and class before the animation starts.
                ' In the show branch the animation calls LoadClass, which reads them.
                Me.PlayAnimationSelectedClass()
                ' Recorded after the animation starts, so clicking the same class again while it
                ' runs is ignored by the reference check.
                Me._selectedclass = _class
            End If


        Catch ex As Exception
            Dim _ex As Exception = ex
        End Try

    End Sub


#End Region


    ''' <summary>
    ''' Sets the protected DoubleBuffered property on each direct child through reflection, since it
    ''' cannot be set from outside the child's class.
    ''' </summary>
    Private Sub mse_main_devices_Load(sender As Object, e As EventArgs) Handles Me.Load
        Try
            Dim doubleBuffered As Reflection.PropertyInfo = GetType(Control).GetProperty(
          "DoubleBuffered",
          Reflection.BindingFlags.Instance Or
          Reflection.BindingFlags.NonPublic)
            For Each ctrl As Control In Me.Controls
                Try
                    ' The try is per control, so one child that refuses the property does not stop
                    ' the rest.
                    doubleBuffered.SetValue(ctrl, True, Nothing)
                Catch ex As Exception
                    Dim ex2 As Exception = ex
                End Try
            Next
        Catch ex As Exception
            Dim _ex As Exception = ex
        End Try

    End Sub

    ''' <summary>
    ''' Clicks in the classes control pass straight to SelectClass, so repeat clicks on the current
    ''' class do nothing.
    ''' </summary>
    Private Sub Mse_control_classes1_Class_Click(_class As MseService.mseCSGOClassDto) Handles Mse_control_classes1.Class_Click
        Try
            SelectClass(_class)
        Catch ex As Exception
            Dim _ex As Exception = ex
        End Try

    End Sub

#Region "Animation Selected Class"
    ''' <summary>
    ''' Each flag is False while its phase of the class animation runs and True once that phase
    ''' ends.
    ''' </summary>
    Private endAnimationHide_class As Boolean = True
    Private endAnimationShow_class As Boolean = True
    Private _speed_class As Integer = 20
    ''' <summary>
    ''' Set by PlayAnimationSelectedClass and read by the tick handler to decide the direction of
    ''' travel.
    ''' </summary>
    Private _animationmode_class As AnimationMode = AnimationMode.show
    ''' <summary>
    ''' xFinal (10) is the on-screen X and xInitial (-349) the off-screen X; both the class and
    ''' loadout panels use these two values.
    ''' </summary>
    Private xFinal As Integer = 10
    Private xInitial As Integer = -349
    Private yFinal_class As Integer = 241

    ''' <summary>
    ''' Picks a direction from the panel's X position: exactly at xFinal means it is on screen and
    ''' must hide, any other X means show. Either way the step starts at 100 pixels.
    ''' </summary>
    Public Sub PlayAnimationSelectedClass()
        Try
            ' One millisecond asks the timer to fire as often as it can; the real rate is set by
            ' the system timer resolution.
            Me.TimerAnimationSelectedClass.Interval = 1
            If (Me.Mse_control_selectedclass1.location.X = Me.xFinal) Then 'hidding animation if position on screen is at the left of screen
                Me._speed_class = 100
                Me.endAnimationHide_class = False
                ' While the class panel slides out, the loadout panel jumps off screen, so the
                ' next loadout animation starts with a show.
                Me.Mse_control_selectedloadout1.location = New Point(xInitial, Mse_control_selectedloadout1.location.Y)
                Me._animationmode_class = AnimationMode.hide
                Me.Mse_control_selectedclass1._mse_lightON = False
                Me.Mse_control_selectedclass1.Invalidate()
            Else 'showing animation if the position on the screen is hide
                Me._speed_class = 100
                Me.endAnimationShow_class = False
                ' In the show branch LoadClass runs before the panel moves, so the panel is filled
                ' with the class and profile set in SelectClass while still off screen.
                Me.Mse_control_selectedclass1.LoadClass()
                Me._animationmode_class = AnimationMode.show
            End If
            Me.TimerAnimationSelectedClass.Start()
        Catch ex As Exception
            Dim _ex As Exception = ex
        End Try

    End Sub

    ''' <summary>
    ''' Moves the class panel one step per tick, halving the step as it nears the target so it stops
    ''' exactly on it. When hiding ends it calls PlayAnimationSelectedClass again, which then takes
    ''' the show branch, so a class change always slides out and then back in.
    ''' </summary>
    Private Sub TimerAnimationSelectedClass_Tick(sender As Object, e As EventArgs) Handles TimerAnimationSelectedClass.Tick
        Try
            ' The timer stops before any work and restarts only if the phase is unfinished, so
            ' ticks never overlap.
            Me.TimerAnimationSelectedClass.Stop()
            If (Me._animationmode_class = AnimationMode.show) Then 'show show
                ' The step is halved until X plus two steps fits within xFinal, or the step
                ' reaches 1. From -349 with step 100, the panel moves to -249 and -149; then the
                ' step drops to 50 (-99, -49), 25 (-24), 12 (-12), 6 (-6, 0), 3 (3, 6) and 1 (7,
                ' 8, 9, 10).
                While Not (Me.Mse_control_selectedclass1.Location.X + Me._speed_class <= (Me.xFinal - Me._speed_class) Or (Me._speed_class = 1))
                    Me._speed_class \= 2
                End While
                ' Arriving exactly at 10 is guaranteed, because the last steps are 1 pixel each.
                If (Me.Mse_control_selectedclass1.location.X < xFinal) Then
                    Me.Mse_control_selectedclass1.location = New Point(Me.Mse_control_selectedclass1.location.X + Me._speed_class, Me.Mse_control_selectedclass1.location.Y)
                Else
                    ' On arrival the panel is lit and repainted, and the chosen loadouts are
                    ' handed to the container before it starts animating them.
                    Me.Mse_control_selectedclass1._mse_lightON = True
                    Me.Mse_control_selectedclass1.Invalidate()

                    ' The container needs the weapons and loadout macros before
                    ' PlayAnimationLoadouts; its EndAnimation_Loadouts event later continues the
                    ' sequence.
                    Me.LoadLoadoutMacros()
                    Me.Mse_container_loadouts1.PlayAnimationLoadouts()

                    Me.endAnimationShow_class = True
                End If

                If (Not Me.endAnimationShow_class) Then
                    Me.TimerAnimationSelectedClass.Start()
                End If
            ElseIf (Me._animationmode_class = AnimationMode.hide) Then 'show hide
                ' This is the mirror of the show rule: the step is halved until X minus two steps
                ' stays at or above xInitial, or the step is 1. From 10 the panel moves to -90 and
                ' -190, and the steps then shrink until it reaches -349 by single pixels.
                While Not (Me.Mse_control_selectedclass1.Location.X - Me._speed_class >= (Me.xInitial + Me._speed_class) Or (Me._speed_class = 1))
                    Me._speed_class \= 2
                End While
                If (Me.Mse_control_selectedclass1.location.X > xInitial) Then
                    Me.Mse_control_selectedclass1.location = New Point(Me.Mse_control_selectedclass1.location.X - Me._speed_class, Me.Mse_control_selectedclass1.location.Y)
                Else
                    ' The flag is set before PlayAnimationSelectedClass runs, and X is now
                    ' xInitial rather than xFinal, so that call starts the show phase and restarts
                    ' the timer.
                    Me.endAnimationHide_class = True
                    Me.PlayAnimationSelectedClass()
                End If

                If (Not Me.endAnimationHide_class) Then
                    Me.TimerAnimationSelectedClass.Start()
                End If
            End If
        Catch ex As Exception
            Dim _ex As Exception = ex
        End Try
    End Sub

#End Region

#Region "+ Subs & Functions : SelectLoadouts"
    ''' <summary>
    ''' Passes the current weapons and the selected profile's loadout macros to the loadout
    ''' container. It runs just before the container's animation, which uses them.
    ''' </summary>
    Public Sub LoadLoadoutMacros()
        Try
            With Me.Mse_container_loadouts1
                ._weapons = Me._mseCSGOWeapons
                ._loadoutmacros = Me._loadoutmacros
            End With


        Catch ex As Exception
            Dim _ex As Exception = ex
        End Try
    End Sub

    ''' <summary>
    ''' Runs when the loadout container finishes its animation. It marks the first loadout control
    ''' as selected and sends its macro to the loadout panel before sliding that panel.
    ''' </summary>
    Private Sub Mse_container_loadouts1_EndAnimation_Loadouts() Handles Mse_container_loadouts1.EndAnimation_Loadouts
        Try
            ' Assumes the container's first child is a loadout control. With no loadouts, the
            ' index throws, the catch ends the handler and the loadout panel and keyboard never
            ' appear.
            CType(Me.Mse_container_loadouts1.Controls(0), mse_control_loadout_CSGO).isSelected = True
            ' _selectedLoadout is not updated here; only Select_Loadout sets it.
            Me.Mse_control_selectedloadout1._loadoutmacro = CType(Me.Mse_container_loadouts1.Controls(0), mse_control_loadout_CSGO)._loadoutmacro
            Me.Mse_control_selectedloadout1._mse_lightON = False
            Me.Mse_control_selectedloadout1.Invalidate()

            Me.PlayAnimationSelectedLoadout()
        Catch ex As Exception
            Dim _ex As Exception = ex

        End Try
    End Sub

    ''' <summary>
    ''' Handles a loadout picked in the container: it marks only the matching control as selected,
    ''' stores the macro and replays the loadout panel animation.
    ''' </summary>
    Private Sub Mse_container_loadouts1_Select_Loadout(value As MseService.mseCSGOMacroDto) Handles Mse_container_loadouts1.Select_Loadout
        Try
            For Each _control As Object In Me.Mse_container_loadouts1.Controls
                ' Matching is by macro Id, so each control is re-flagged and repainted. Every
                ' child is cast to the loadout control type.
                CType(_control, mse_control_loadout_CSGO).isSelected = CType(_control, mse_control_loadout_CSGO)._loadoutmacro.Id = value.Id
                CType(_control, mse_control_loadout_CSGO).Invalidate()
            Next


            Me.Mse_control_selectedloadout1._loadoutmacro = value
            Me._selectedLoadout = value

            ' If the panel is already at xFinal this first slides it out, then back in with the
            ' new macro.
            Me.PlayAnimationSelectedLoadout()
        Catch ex As Exception
            Dim _ex As Exception = ex

        End Try
    End Sub

#End Region

#Region "Animation Selected Loadout"
    ''' <summary>
    ''' These mirror the class animation fields but drive the loadout panel;
    ''' endAnimationShow_loadout is Public so code outside this class can read it.
    ''' </summary>
    Private endAnimationHide_loadout As Boolean = True
    Public endAnimationShow_loadout As Boolean = True
    Private _speed_loadout As Integer = 20
    Private _animationmode_loadout As AnimationMode = AnimationMode.show
    Private yFinal_loadout As Integer = 241
    ''' <summary>
    ''' Chooses hide when the loadout panel sits exactly at xFinal, otherwise show. Show also
    ''' refreshes the panel and points the keyboard at the loadout's key before the panel moves.
    ''' </summary>
    Public Sub PlayAnimationSelectedLoadout()

        Try
            Me.TimerAnimationSelectedLoadout.Interval = 1
            ' The hide branch turns the panel's light off but does not repaint it here.
            If (Me.Mse_control_selectedloadout1.Location.X = Me.xFinal) Then 'hidding animation if position on screen is at the left of screen
                Me._speed_loadout = 100
                Me.endAnimationHide_loadout = False
                Me._animationmode_loadout = AnimationMode.hide

                Me.Mse_control_selectedloadout1._mse_lightON = False

            Else 'showing animation if the position on the screen is hide
                ' Reads the first entry of the user's settings list. If that list is empty, the
                ' access throws and the catch returns before the timer starts, so the panel stays
                ' put.
                If CType(Me.ParentForm, mse_Main_1024).clientUser.mseUserSettings.Item(0).Sound_Interface Then
                    Mse_LocalDB.AudioProvider.Sound.PlayResource("ArrowClickFXLow", False, False)
                End If
                Me._speed_loadout = 100
                Me.endAnimationShow_loadout = False

                ' The panel is refreshed from the _loadoutmacro set by the caller before it slides
                ' into view.
                Me.Mse_control_selectedloadout1.InitClientValues()

                ' Loadout_Key holds an integer key code cast to Keys without checking. For
                ' example, 65 becomes Keys.A and the hover label shows "A".
                Me.Mse_control_Keyboard1._selectedKey = CType(Me.Mse_control_selectedloadout1._loadoutmacro.Loadout_Key, Keys)
                Me.Mse_control_Keyboard1.lblKey_Hover.Text = CType(Me.Mse_control_selectedloadout1._loadoutmacro.Loadout_Key, Keys).ToString()
                Me.Mse_control_Keyboard1.lbl_key_type.Text = enumTypeKey.macro.ToString
                Me._animationmode_loadout = AnimationMode.show
            End If
            ' Both branches start the same timer; the tick handler reads _animationmode_loadout to
            ' pick the direction.
            Me.TimerAnimationSelectedLoadout.Start()
        Catch ex As Exception
            Dim _ex As Exception = ex
        End Try

    End Sub

    ''' <summary>
    ''' Uses the same step-halving motion as the class tick handler, with the loadout panel's own
    ''' speed and flags. Finishing the show phase fills and reveals the keyboard, and finishing the
    ''' hide phase restarts PlayAnimationSelectedLoadout in show mode.
    ''' </summary>
    Private Sub TimerAnimationSelectedLoadout_Tick(sender As Object, e As EventArgs) Handles TimerAnimationSelectedLoadout.Tick
        Try
            Me.TimerAnimationSelectedLoadout.Stop()
            If (Me._animationmode_loadout = AnimationMode.show) Then 'show show
                ' From -349 the positions follow the class trace exactly (-249, -149, -99, ... 9,
                ' 10), because both panels share xInitial and xFinal.
                While Not (Me.Mse_control_selectedloadout1.Location.X + Me._speed_loadout <= (Me.xFinal - Me._speed_loadout) Or (Me._speed_loadout = 1))
                    Me._speed_loadout \= 2
                End While
                If (Me.Mse_control_selectedloadout1.location.X < Me.xFinal) Then
                    Me.Mse_control_selectedloadout1.location = New Point(Me.Mse_control_selectedloadout1.location.X + Me._speed_loadout, Me.Mse_control_selectedloadout1.location.Y)
                Else
                    Me.Mse_control_selectedloadout1._mse_lightON = True
                    Me.Mse_control_selectedloadout1.Invalidate()

                    ' The flag is set before the keyboard work below. If LoadKeyboardControl fails
                    ' part way, the animation still counts as finished.
                    Me.endAnimationShow_loadout = True
                    ' The keys are loaded before PlayAnimationShowKeys and before the keyboard is
                    ' made visible, so its reveal animation starts with the full set.
                    LoadKeyboardControl()
                    Me.Mse_control_Keyboard1.PlayAnimationShowKeys()
                    Me.Mse_control_Keyboard1.Visible = True
                    ' The parent form's configure menu appears only once a loadout has finished
                    ' sliding in.
                    CType(Me.ParentForm, mse_Main_1024)._local_subMenu_Configure_CSGO.mnuConfigure.Visible = True
                End If

                If (Not Me.endAnimationShow_loadout) Then
                    Me.TimerAnimationSelectedLoadout.Start()
                End If
            ElseIf (Me._animationmode_loadout = AnimationMode.hide) Then 'show hide
                ' Same bound as the class hide phase, walking from 10 down to -349.
                While Not (Me.Mse_control_selectedloadout1.Location.X - Me._speed_loadout >= (Me.xInitial + Me._speed_loadout) Or (Me._speed_loadout = 1))
                    Me._speed_loadout \= 2
                End While
                If (Me.Mse_control_selectedloadout1.location.X > xInitial) Then
                    Me.Mse_control_selectedloadout1.location = New Point(Me.Mse_control_selectedloadout1.location.X - Me._speed_loadout, Me.Mse_control_selectedloadout1.location.Y)
                Else
                    ' X is now xInitial, so the PlayAnimationSelectedLoadout call below takes the
                    ' show branch.
                    Me.endAnimationHide_loadout = True
                    Me.PlayAnimationSelectedLoadout()
                End If

                If (Not Me.endAnimationHide_loadout) Then
                    Me.TimerAnimationSelectedLoadout.Start()
                End If
            End If
        Catch ex As Exception
            Dim _ex As Exception = ex
        End Try
    End Sub
#End Region

#Region "Load Keyboard"
    ''' <summary>
    ''' Builds one highlighted key for every binding and adds it to the keyboard in a fixed order:
    ''' profile class keys, the selected loadout macros, movement, weapon slots, sub-macros, actions
    ''' and debug keys. Each key carries a Keys code, a colour, an on-state flag and a category. Any
    ''' missing DTO throws at its first use, and the catch then skips every later key and the final
    ''' hand-off.
    ''' </summary>
    Public Sub LoadKeyboardControl()
        Try
            With Me.Mse_control_Keyboard1
                ' Called before any keys are added, and every AddHighLightedKey call goes to this
                ' keyboard control.
                Call .InitClientValues()
                AddHighLightedKeys(Me.Mse_control_Keyboard1, Me._mseCSGOProfiles, Me._loadoutmacros, Me._mseCSGOKeyBinding, Me._mseCSGOUserOptions, Me._mseCSGOBunnyhopMacro, Me._mseCSGOTurnMacro)

                ' Runs only when every key was added. It then hands the keyboard's HighLightedKey to
                ' this control and to the key labels on the class and loadout panels.
                Me._HighLightedKey = .HighLightedKey
                Me.mse_control_selectedclass1.lbl_class_key._KeyHighlighted = .HighLightedKey
                Me.Mse_control_selectedloadout1.lbl_loadout_key._KeyHighlighted = .HighLightedKey

            End With

        Catch ex As Exception
            Dim _ex As Exception = ex
        End Try
    End Sub

    ''' <summary>
    ''' Hands the keys in that order to _target.AddHighLightedKey: the keyboard here and in the live
    ''' window's key window, and the Sub Macros page.
    ''' </summary>
    Public Shared Sub AddHighLightedKeys(ByVal _target As Object, ByVal _mseCSGOProfiles As MseService.ArrayOfMseCSGOProfileDto, ByVal _loadoutmacros As Object,
                                         ByVal _mseCSGOKeyBinding As MseService.mseCSGOKeyBindingDto, ByVal _mseCSGOUserOptions As MseService.mseCSGOUserOptionDto,
                                         ByVal _mseCSGOBunnyhopMacro As MseService.mseCSGOBunnyHopDto, ByVal _mseCSGOTurnMacro As MseService.mseCSGOTurnMacroDto)
        With _target
                Dim _tKey As mseKeyboard_Key
                ' Every profile is included, not only the selected one, and each class key is
                ' tagged with the loadout category.
                For Each profile_key In _mseCSGOProfiles
                    _tKey = New mseKeyboard_Key
                    _tKey.msekeyCode = CType(profile_key.Class_Key, Keys)
                    _tKey.keycolor = profile_key.Class_Color
                    _tKey._stateON = profile_key.Class_Color_ON
                    _tKey.keyType = enumTypeKey.loadout
                    Call .AddHighLightedKey(_tKey)
                Next

                ' The loadout macros given; this page gives the selected profile's, since
                ' SelectClass filtered _loadoutmacros to that profile.
                For Each macro In _loadoutmacros
                    _tKey = New mseKeyboard_Key
                    _tKey.msekeyCode = CType(macro.Loadout_Key, Keys)
                    _tKey.keycolor = macro.Loadout_Primary_Color
                    _tKey._stateON = macro.Loadout_Primary_Color_ON
                    _tKey.keyType = enumTypeKey.macro
                    Call .AddHighLightedKey(_tKey)
                Next

                'wsad
                _tKey = New mseKeyboard_Key
                ' The four movement bindings are tagged wasd. Foward_Key is a field of the service
                ' DTO, used as it stands.
                _tKey.msekeyCode = CType(_mseCSGOKeyBinding.Foward_Key, Keys)
                _tKey.keycolor = _mseCSGOKeyBinding.Foward_Color
                _tKey._stateON = _mseCSGOKeyBinding.Foward_Color_ON
                _tKey.keyType = enumTypeKey.wasd
                Call .AddHighLightedKey(_tKey)

                _tKey = New mseKeyboard_Key
                _tKey.msekeyCode = CType(_mseCSGOKeyBinding.Backward_Key, Keys)
                _tKey.keycolor = _mseCSGOKeyBinding.Backward_Color
                _tKey._stateON = _mseCSGOKeyBinding.Backward_Color_ON
                _tKey.keyType = enumTypeKey.wasd
                Call .AddHighLightedKey(_tKey)

                _tKey = New mseKeyboard_Key
                _tKey.msekeyCode = CType(_mseCSGOKeyBinding.StrafeLeft_Key, Keys)
                _tKey.keycolor = _mseCSGOKeyBinding.StrafeLeft_Color
                _tKey._stateON = _mseCSGOKeyBinding.StrafeLeft_Color_ON
                _tKey.keyType = enumTypeKey.wasd
                Call .AddHighLightedKey(_tKey)

                _tKey = New mseKeyboard_Key
                _tKey.msekeyCode = CType(_mseCSGOKeyBinding.StrafeRight_Key, Keys)
                _tKey.keycolor = _mseCSGOKeyBinding.StrafeRight_Color
                _tKey._stateON = _mseCSGOKeyBinding.StrafeRight_Color_ON
                _tKey.keyType = enumTypeKey.wasd
                Call .AddHighLightedKey(_tKey)

                'ski
                _tKey = New mseKeyboard_Key
                ' The primary, secondary, grenade and knife bindings are tagged ski.
                _tKey.msekeyCode = CType(_mseCSGOKeyBinding.Primary_Key, Keys)
                _tKey.keycolor = _mseCSGOKeyBinding.Primary_Color
                _tKey._stateON = _mseCSGOKeyBinding.Primary_Color_ON
                _tKey.keyType = enumTypeKey.ski
                Call .AddHighLightedKey(_tKey)

                _tKey = New mseKeyboard_Key
                _tKey.msekeyCode = CType(_mseCSGOKeyBinding.Secondary_Key, Keys)
                _tKey.keycolor = _mseCSGOKeyBinding.Secondary_Color
                _tKey._stateON = _mseCSGOKeyBinding.Secondary_Color_ON
                _tKey.keyType = enumTypeKey.ski
                Call .AddHighLightedKey(_tKey)

                _tKey = New mseKeyboard_Key
                _tKey.msekeyCode = CType(_mseCSGOKeyBinding.Grenade_Key, Keys)
                _tKey.keycolor = _mseCSGOKeyBinding.Grenade_Color
                _tKey._stateON = _mseCSGOKeyBinding.Grenade_Color_ON
                _tKey.keyType = enumTypeKey.ski
                Call .AddHighLightedKey(_tKey)

                _tKey = New mseKeyboard_Key
                _tKey.msekeyCode = CType(_mseCSGOKeyBinding.Knife_Key, Keys)
                _tKey.keycolor = _mseCSGOKeyBinding.Knife_Color
                _tKey._stateON = _mseCSGOKeyBinding.Knife_Color_ON
                _tKey.keyType = enumTypeKey.ski
                Call .AddHighLightedKey(_tKey)

                'submacros
                _tKey = New mseKeyboard_Key
                ' These sub-macro and fire-button keys come from the user options DTO. The
                ' bunny-hop and turn keys below come from the DTOs filled by LoadSubMacros.
                _tKey.msekeyCode = CType(_mseCSGOUserOptions.Macro_Aim_Key, Keys)
                _tKey.keycolor = _mseCSGOUserOptions.Macro_Aim_Color
                _tKey._stateON = _mseCSGOUserOptions.Macro_Aim_Color_ON
                _tKey.keyType = enumTypeKey.submacro
                Call .AddHighLightedKey(_tKey)

                _tKey = New mseKeyboard_Key
                _tKey.msekeyCode = CType(_mseCSGOUserOptions.Macro_Autoburst1_Key, Keys)
                _tKey.keycolor = _mseCSGOUserOptions.Macro_Autoburst1_Color
                _tKey._stateON = _mseCSGOUserOptions.Macro_Autoburst1_Color_ON
                _tKey.keyType = enumTypeKey.submacro
                Call .AddHighLightedKey(_tKey)

                _tKey = New mseKeyboard_Key
                _tKey.msekeyCode = CType(_mseCSGOUserOptions.Macro_Autoburst2_Key, Keys)
                _tKey.keycolor = _mseCSGOUserOptions.Macro_Autoburst2_Color
                _tKey._stateON = _mseCSGOUserOptions.Macro_Autoburst2_Color_ON
                _tKey.keyType = enumTypeKey.submacro
                Call .AddHighLightedKey(_tKey)

                _tKey = New mseKeyboard_Key
                _tKey.msekeyCode = CType(_mseCSGOUserOptions.Macro_Expert_Key, Keys)
                _tKey.keycolor = _mseCSGOUserOptions.Macro_Expert_Color
                _tKey._stateON = _mseCSGOUserOptions.Macro_Expert_Color_ON
                _tKey.keyType = enumTypeKey.submacro
                Call .AddHighLightedKey(_tKey)

                _tKey = New mseKeyboard_Key
                _tKey.msekeyCode = CType(_mseCSGOUserOptions.Macro_Normal_Key, Keys)
                _tKey.keycolor = _mseCSGOUserOptions.Macro_Normal_Color
                _tKey._stateON = _mseCSGOUserOptions.Macro_Normal_Color_ON
                _tKey.keyType = enumTypeKey.submacro
                Call .AddHighLightedKey(_tKey)

                _tKey = New mseKeyboard_Key
                _tKey.msekeyCode = CType(_mseCSGOUserOptions.Macro_NormalBurst_Key, Keys)
                _tKey.keycolor = _mseCSGOUserOptions.Macro_NormalBurst_Color
                _tKey._stateON = _mseCSGOUserOptions.Macro_NormalBurst_Color_ON
                _tKey.keyType = enumTypeKey.submacro
                Call .AddHighLightedKey(_tKey)

                _tKey = New mseKeyboard_Key
                _tKey.msekeyCode = CType(_mseCSGOUserOptions.Macro_OneKeyStart_Key, Keys)
                _tKey.keycolor = _mseCSGOUserOptions.Macro_OneKeyStart_Color
                _tKey._stateON = _mseCSGOUserOptions.Macro_OneKeyStart_Color_ON
                _tKey.keyType = enumTypeKey.submacro
                Call .AddHighLightedKey(_tKey)

                _tKey = New mseKeyboard_Key
                _tKey.msekeyCode = CType(_mseCSGOUserOptions.Keyboard_FireButton_Key, Keys)
                _tKey.keycolor = _mseCSGOUserOptions.Keyboard_FireButton_Color
                _tKey._stateON = _mseCSGOUserOptions.Keyboard_FireButton_Color_ON
                _tKey.keyType = enumTypeKey.submacro
                Call .AddHighLightedKey(_tKey)

                ' If LoadSubMacros failed, this DTO is Nothing, and both this key and every key
                ' after it are skipped.
                _tKey = New mseKeyboard_Key
                _tKey.msekeyCode = CType(_mseCSGOBunnyhopMacro.BunnyHop_Key, Keys)
                _tKey.keycolor = _mseCSGOBunnyhopMacro.BunnyHop_Color
                _tKey._stateON = _mseCSGOBunnyhopMacro.BunnyHop_Color_ON
                _tKey.keyType = enumTypeKey.submacro
                Call .AddHighLightedKey(_tKey)

                _tKey = New mseKeyboard_Key
                _tKey.msekeyCode = CType(_mseCSGOTurnMacro.Turn_Key, Keys)
                _tKey.keycolor = _mseCSGOTurnMacro.Turn_Color
                _tKey._stateON = _mseCSGOTurnMacro.Turn_Color_ON
                _tKey.keyType = enumTypeKey.submacro
                Call .AddHighLightedKey(_tKey)

                'actions
                _tKey = New mseKeyboard_Key
                ' Crouch, reload, E action, scoreboard, menu, switch, walk and jump are tagged
                ' action.
                _tKey.msekeyCode = CType(_mseCSGOKeyBinding.Crouch_Key, Keys)
                _tKey.keycolor = _mseCSGOKeyBinding.Crouch_Color
                _tKey._stateON = _mseCSGOKeyBinding.Crouch_Color_ON
                _tKey.keyType = enumTypeKey.action
                Call .AddHighLightedKey(_tKey)

                _tKey = New mseKeyboard_Key
                _tKey.msekeyCode = CType(_mseCSGOKeyBinding.Reload_Key, Keys)
                _tKey.keycolor = _mseCSGOKeyBinding.Reload_Color
                _tKey._stateON = _mseCSGOKeyBinding.Reload_Color_ON
                _tKey.keyType = enumTypeKey.action
                Call .AddHighLightedKey(_tKey)

                _tKey = New mseKeyboard_Key
                _tKey.msekeyCode = CType(_mseCSGOKeyBinding.EAction_Key, Keys)
                _tKey.keycolor = _mseCSGOKeyBinding.EAction_Color
                _tKey._stateON = _mseCSGOKeyBinding.EAction_Color_ON
                _tKey.keyType = enumTypeKey.action
                Call .AddHighLightedKey(_tKey)

                _tKey = New mseKeyboard_Key
                _tKey.msekeyCode = CType(_mseCSGOKeyBinding.ScoreBoard_Key, Keys)
                _tKey.keycolor = _mseCSGOKeyBinding.ScoreBoard_Color
                _tKey._stateON = _mseCSGOKeyBinding.Scoreboard_Color_ON
                _tKey.keyType = enumTypeKey.action
                Call .AddHighLightedKey(_tKey)

                _tKey = New mseKeyboard_Key
                _tKey.msekeyCode = CType(_mseCSGOKeyBinding.Menu_Key, Keys)
                _tKey.keycolor = _mseCSGOKeyBinding.Menu_Color
                _tKey._stateON = _mseCSGOKeyBinding.Menu_Color_ON
                _tKey.keyType = enumTypeKey.action
                Call .AddHighLightedKey(_tKey)

                _tKey = New mseKeyboard_Key
                _tKey.msekeyCode = CType(_mseCSGOKeyBinding.Switch_Key, Keys)
                _tKey.keycolor = _mseCSGOKeyBinding.Switch_Color
                _tKey._stateON = _mseCSGOKeyBinding.Switch_Color_ON
                _tKey.keyType = enumTypeKey.action
                Call .AddHighLightedKey(_tKey)

                _tKey = New mseKeyboard_Key
                _tKey.msekeyCode = CType(_mseCSGOKeyBinding.Walk_Key, Keys)
                _tKey.keycolor = _mseCSGOKeyBinding.Walk_Color
                _tKey._stateON = _mseCSGOKeyBinding.Walk_Color_ON
                _tKey.keyType = enumTypeKey.action
                Call .AddHighLightedKey(_tKey)

                _tKey = New mseKeyboard_Key
                _tKey.msekeyCode = CType(_mseCSGOKeyBinding.Jump_Key, Keys)
                _tKey.keycolor = _mseCSGOKeyBinding.Jump_Color
                _tKey._stateON = _mseCSGOKeyBinding.Jump_Color_ON
                _tKey.keyType = enumTypeKey.action
                Call .AddHighLightedKey(_tKey)
                'debug
                _tKey = New mseKeyboard_Key
                ' The debug key, its modifier and its close key are tagged debug.
                _tKey.msekeyCode = CType(_mseCSGOKeyBinding.Debug_Key, Keys)
                _tKey.keycolor = _mseCSGOKeyBinding.Debug_Color
                _tKey._stateON = _mseCSGOKeyBinding.Debug_Color_ON
                _tKey.keyType = enumTypeKey.debug
                Call .AddHighLightedKey(_tKey)

                _tKey = New mseKeyboard_Key
                _tKey.msekeyCode = CType(_mseCSGOKeyBinding.Debug_Modifier_Key, Keys)
                _tKey.keycolor = _mseCSGOKeyBinding.Debug_Modifier_Color
                _tKey._stateON = _mseCSGOKeyBinding.Debug_Modifier_Color_ON
                _tKey.keyType = enumTypeKey.debug
                Call .AddHighLightedKey(_tKey)

                _tKey = New mseKeyboard_Key
                _tKey.msekeyCode = CType(_mseCSGOKeyBinding.Debug_Close_Key, Keys)
                _tKey.keycolor = _mseCSGOKeyBinding.Debug_Close_Color
                _tKey._stateON = _mseCSGOKeyBinding.Debug_Close_Color_ON
                _tKey.keyType = enumTypeKey.debug
                Call .AddHighLightedKey(_tKey)

        End With
    End Sub

#End Region
End Class
