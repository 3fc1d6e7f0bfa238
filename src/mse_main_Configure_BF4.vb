''' <summary>
''' Loads a player's classes, weapons, profiles, loadout macros, key bindings, user options and
''' sub-macros from the web service, then presents them through a chain of slide-in animations.
''' Picking a class, from the classes control or initClass, finds that class's profile and macros,
''' slides the selected-class panel out and back in, then hands the macros and weapons to the
''' loadouts container and starts its animation. When the container reports it is done, the first
''' loadout card is selected and the selected-loadout panel slides in. Only after that slide
''' finishes are the keyboard highlights rebuilt from all loaded data and the keyboard shown. Every
''' step reads data fetched earlier, so the Load methods must run before any selection. Each method
''' catches its own exceptions, so a failed request leaves its field at its previous value.
''' </summary>
Public Class mse_main_Configure_BF4

#Region "Properties"

    ''' <summary>
    ''' Declared with no type, so it holds Object and its members are bound at run time. SelectClass
    ''' sets it to the profile whose Class_Id matches the chosen class.
    ''' </summary>
    Dim _selectedprofile
    ''' <summary>
    ''' Late-bound list of the macros whose IdProfile equals the selected profile's Id. It feeds
    ''' both the loadouts container and the macro keys on the keyboard.
    ''' </summary>
    Dim _loadoutmacros

    ''' <summary>
    ''' Web-service results filled by the Load methods. Each stays Nothing until its call succeeds,
    ''' and later steps read these fields directly.
    ''' </summary>
    Public _mseBF4Profiles As MseService.ArrayOfMseBF4ProfileDto
    Public _mseBF4KeyBinding As MseService.mseBF4KeyBindingDto
    Public _mseBF4Macros As MseService.ArrayOfMseBF4MacroDto
    Public _mseBF4Classes As MseService.ArrayOfMseBF4ClassDto
    Public _mseBF4Weapons As MseService.ArrayOfMseBF4WeaponDto
    Public _mseBF4UserOptions As MseService.mseBF4UserOptionDto

    ''' <summary>
    ''' Holds the class last shown. SelectClass compares by reference, so a separate DTO object with
    ''' the same Id still counts as a new class.
    ''' </summary>
    Public _selectedclass As MseService.mseBF4ClassDto = Nothing
    ''' <summary>
    ''' Filled by LoadSubMacros. Their keys join the submacro group in LoadKeyboardControl.
    ''' </summary>
    Public _mseBF4AutoSpotMacro As MseService.mseBF4AutoSpotMacroDto
    Public _mseBF4ReviveMacro As MseService.mseBF4ReviveMacroDto
    Public _mseBF4TurnMacro As MseService.mseBF4TurnMacroDto

    ''' <summary>
    ''' Set only when the user picks a loadout card. The automatic first-card selection after the
    ''' loadouts animation does not update it.
    ''' </summary>
    Public _selectedLoadout As MseService.mseBF4MacroDto = Nothing


    ''' <summary>
    ''' Receives the keyboard control's HighLightedKey value at the end of LoadKeyboardControl.
    ''' </summary>
    Public _HighLightedKey As List(Of mseKeyboard_Key)


    Dim _control_loadout_y1 As Integer = 11
    Dim _control_loadout_y2 As Integer = 127
    Dim _control_loadout_padding As Integer = 14
    Dim _control_loadout_collections As New List(Of mse_control_loadout_BF4)


    Friend WithEvents _local_selectedclass_control As mse_control_selectedclass_BF4

    Private Const CS_DROPSHADOW As Integer = &H20000

    ''' <summary>
    ''' Creation parameters are read when the window handle is created, so the extra extended style
    ''' ORed in here applies from the moment the handle exists.
    ''' </summary>
    Protected Overrides ReadOnly Property CreateParams As CreateParams
        Get
            Dim cp As CreateParams = MyBase.CreateParams

            cp.ExStyle = cp.ExStyle Or &H2000000

            Return cp
        End Get
    End Property

#End Region

    ''' <summary>
    ''' Animation state for the selected-class panel. The end flags are True while idle and set
    ''' False when a slide starts. Each tick restarts the timer only while its flag is still False.
    ''' </summary>
    Dim endAnimationHide_class As Boolean = True
    Dim endAnimationShow_class As Boolean = True
    ''' <summary>
    ''' Step size in pixels per tick. PlayAnimationSelectedClass resets it to 100, and the tick
    ''' handler halves it as the panel nears its target, down to 1.
    ''' </summary>
    Dim _speed_class As Integer = 20
    Dim _animationmode_class As AnimationMode = AnimationMode.show
    ''' <summary>
    ''' Both sliding panels share these X targets. xFinal is the resting position on screen.
    ''' xInitial parks a 285-pixel-wide panel fully past the left edge.
    ''' </summary>
    Dim xFinal As Integer = 10
    Dim xInitial As Integer = -349
    Dim yFinal_class As Integer = 241

    ''' <summary>
    ''' Same scheme for the selected-loadout panel. endAnimationShow_loadout is Public, so it can be
    ''' read from outside this class.
    ''' </summary>
    Dim endAnimationHide_loadout As Boolean = True
    Public endAnimationShow_loadout As Boolean = True
    Dim _speed_loadout As Integer = 20
    Dim _animationmode_loadout As AnimationMode = AnimationMode.show
    Dim yFinal_loadout As Integer = 241

    ''' <summary>
    ''' Every child control is hidden right after being created, so nothing shows until
    ''' EndMainAnimation makes them visible.
    ''' </summary>
    Public Sub New()

        ' Cet appel est requis par le concepteur.
        InitializeComponent()

        Me.SetStyle(CType(0, ControlStyles), True)
        Me.UpdateStyles()


        ' Ajoutez une initialisation quelconque après l'appel InitializeComponent().
        Init_mse_main_devices()

    End Sub


    Private Sub Init_mse_main_devices()
        Try
            ' A transparent back colour lets the parent form's drawing show behind the panels.
            Me.BackColor = Color.Transparent

            ' Only direct children are hidden. Controls nested inside them keep their own Visible
            ' value but cannot show while their parent is hidden.
            For Each c As Control In Me.Controls
                c.Visible = False
            Next

        Catch ex As Exception

        End Try
    End Sub


    ''' <summary>
    ''' Runs the full load once the parent's opening animation ends. Both sliding panels are parked
    ''' at xInitial, so the first PlayAnimation call takes its show branch. Then the data is fetched
    ''' and all children are shown except the keyboard.
    ''' </summary>
    Public Sub EndMainAnimation()

        Try
            Mse_control_selectedclass1.Location = New System.Drawing.Point(xInitial, Mse_control_selectedclass1.Location.Y)
            Mse_control_selectedloadout1.Location = New System.Drawing.Point(xInitial, Mse_control_selectedloadout1.Location.Y)
            ' ParentForm must be an mse_main_1024. Any other parent makes this cast throw, and the
            ' Catch ends the method before anything loads.
            Mse_control_Keyboard1._clientUser = DirectCast(ParentForm, mse_main_1024).clientUser
            ' LoadClasses goes first because it also prepares the child panels. Each Load catches
            ' its own errors, so one failed request does not stop the rest.
            LoadClasses()
            LoadWeapons()
            LoadProfiles()
            LoadMacros()
            LoadKeybinding()
            LoadUserOptions()

            ' The sub-macro DTOs are read only by LoadKeyboardControl, which runs after a loadout
            ' slides in, so loading them last is enough.
            LoadSubMacros()

            For Each c As Control In Me.Controls
                c.Visible = True
            Next

            ' The keyboard is hidden again because the loop above shows every child.
            ' TimerAnimationSelectedLoadout_Tick makes it visible once the key highlights are
            ' rebuilt.
            Mse_control_Keyboard1.Visible = False

        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Performs the same reload as EndMainAnimation, but only when the parent form reports
    ''' endAnimationMain_Next. It leaves every child's visibility unchanged.
    ''' </summary>
    Public Sub InitClientValues()
        Try

            If DirectCast(ParentForm, mse_main_1024).endAnimationMain_Next Then
                Mse_control_selectedclass1.Location = New System.Drawing.Point(xInitial, Mse_control_selectedclass1.Location.Y)
                Mse_control_selectedloadout1.Location = New System.Drawing.Point(xInitial, Mse_control_selectedloadout1.Location.Y)
                Mse_control_Keyboard1._clientUser = DirectCast(ParentForm, mse_main_1024).clientUser

                LoadClasses()
                LoadWeapons()
                LoadProfiles()
                LoadMacros()
                LoadKeybinding()
                LoadUserOptions()

                LoadSubMacros()
            End If


        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Fetches the auto-spot, revive and turn macro settings with one client. If a call throws, the
    ''' fields after it are not updated.
    ''' </summary>
    Private Sub LoadSubMacros()
        Dim ws As MseService.WebServiceSoapClient = Nothing
        Try
            ws = New MseService.WebServiceSoapClient

            _mseBF4AutoSpotMacro = ws.getmseBF4AutoSpotMacro(DirectCast(ParentForm, mse_main_1024).clientUser)
            _mseBF4ReviveMacro = ws.getmseBF4ReviveMacro(DirectCast(ParentForm, mse_main_1024).clientUser)
            _mseBF4TurnMacro = ws.getmseBF4TurnMacro(DirectCast(ParentForm, mse_main_1024).clientUser)
            ws.Close()

        Catch ex As Exception
            If ws IsNot Nothing Then ws.Abort()

        End Try
    End Sub

    ''' <summary>
    ''' Selects the first class returned by the service. With no classes loaded, the index throws
    ''' and nothing is selected.
    ''' </summary>
    Public Sub initClass()
        Try
            SelectClass(_mseBF4Classes(0))

        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' The quality flags are set before MyBase.OnPaint so that Paint handlers draw with them. The
    ''' Finally makes sure base painting still runs if setting them fails.
    ''' </summary>
    Protected Overrides Sub OnPaint(ByVal e As System.Windows.Forms.PaintEventArgs)
        Try
            e.Graphics.SmoothingMode = System.Drawing.Drawing2D.SmoothingMode.HighQuality
            e.Graphics.CompositingQuality = Drawing2D.CompositingQuality.HighSpeed


        Catch ex As Exception

        Finally
            MyBase.OnPaint(e)

        End Try
    End Sub

#Region "Client"

    ''' <summary>
    ''' Fetches the classes and copies the main form's four corner values into the three panels,
    ''' running InitClientValues on each. Then it hands the classes to the classes control and calls
    ''' SetClassImages.
    ''' </summary>
    Public Sub LoadClasses()
        Dim ws As MseService.WebServiceSoapClient = Nothing
        Try

            ws = New MseService.WebServiceSoapClient

            _mseBF4Classes = ws.getmseBF4Class(DirectCast(ParentForm, mse_main_1024).clientUser)

            ws.Close()

            Dim mainForm As mse_main_1024 = DirectCast(ParentForm, mse_main_1024)

            With Mse_control_classes1
                ._mse_BottomLeft_Corner = mainForm._mse_BottomLeft_Corner
                ._mse_BottomRight_Corner = mainForm._mse_BottomRight_Corner
                ._mse_TopLeft_Corner = mainForm._mse_TopLeft_Corner
                ._mse_TopRight_Corner = mainForm._mse_TopRight_Corner
                .InitClientValues()

            End With
            With Mse_control_selectedloadout1
                ._mse_BottomLeft_Corner = mainForm._mse_BottomLeft_Corner
                ._mse_BottomRight_Corner = mainForm._mse_BottomRight_Corner
                ._mse_TopLeft_Corner = mainForm._mse_TopLeft_Corner
                ._mse_TopRight_Corner = mainForm._mse_TopRight_Corner
                .InitClientValues()
            End With

            With Mse_control_selectedclass1
                ._mse_BottomLeft_Corner = mainForm._mse_BottomLeft_Corner
                ._mse_BottomRight_Corner = mainForm._mse_BottomRight_Corner
                ._mse_TopLeft_Corner = mainForm._mse_TopLeft_Corner
                ._mse_TopRight_Corner = mainForm._mse_TopRight_Corner
                .InitClientValues()
            End With


            Mse_control_classes1.mse_classes = _mseBF4Classes
            Mse_control_classes1.SetClassImages()


        Catch ex As Exception
            If ws IsNot Nothing Then ws.Abort()

        End Try
    End Sub


    ''' <summary>
    ''' Weapons are not used until a class finishes sliding in. At that point LoadLoadoutMacros
    ''' passes them to the loadouts container.
    ''' </summary>
    Public Sub LoadWeapons()
        Dim ws As MseService.WebServiceSoapClient = Nothing
        Try

            ws = New MseService.WebServiceSoapClient
            _mseBF4Weapons = ws.getmseBF4Weapon(DirectCast(ParentForm, mse_main_1024).clientUser)
            ws.Close()

        Catch ex As Exception
            If ws IsNot Nothing Then ws.Abort()

        End Try
    End Sub

    ''' <summary>
    ''' Profiles link classes to loadout macros. SelectClass finds the profile by Class_Id, and
    ''' LoadKeyboardControl adds each profile's class key.
    ''' </summary>
    Public Sub LoadProfiles()
        Dim ws As MseService.WebServiceSoapClient = Nothing
        Try

            ws = New MseService.WebServiceSoapClient
            _mseBF4Profiles = ws.getmseBF4Profile(DirectCast(ParentForm, mse_main_1024).clientUser)
            ws.Close()


        Catch ex As Exception
            If ws IsNot Nothing Then ws.Abort()

        End Try

    End Sub

    ''' <summary>
    ''' Holds all loadout macros for the user. SelectClass narrows them to the chosen profile by
    ''' IdProfile.
    ''' </summary>
    Public Sub LoadMacros()
        Dim ws As MseService.WebServiceSoapClient = Nothing
        Try

            ws = New MseService.WebServiceSoapClient
            _mseBF4Macros = ws.getmseBF4Macro(DirectCast(ParentForm, mse_main_1024).clientUser)
            ws.Close()

        Catch ex As Exception
            If ws IsNot Nothing Then ws.Abort()

        End Try
    End Sub

    ''' <summary>
    ''' One key-binding record holds every movement, skill, action and debug key, each with its
    ''' colour and on state. LoadKeyboardControl reads them.
    ''' </summary>
    Public Sub LoadKeybinding()
        Dim ws As MseService.WebServiceSoapClient = Nothing
        Try

            ws = New MseService.WebServiceSoapClient
            _mseBF4KeyBinding = ws.getmseBF4KeyBinding(DirectCast(ParentForm, mse_main_1024).clientUser)
            ws.Close()

        Catch ex As Exception
            If ws IsNot Nothing Then ws.Abort()

        End Try
    End Sub

    ''' <summary>
    ''' User options supply the aim, burst, expert, normal, one-key-start and fire-button keys for
    ''' the submacro group.
    ''' </summary>
    Public Sub LoadUserOptions()
        Dim ws As MseService.WebServiceSoapClient = Nothing
        Try
            ws = New MseService.WebServiceSoapClient
            _mseBF4UserOptions = ws.getmseBF4UserOption(DirectCast(ParentForm, mse_main_1024).clientUser)
            ws.Close()

        Catch ex As Exception
            If ws IsNot Nothing Then ws.Abort()

        End Try
    End Sub

    ''' <summary>
    ''' Handles a class change. It cuts short any running key animation, resolves the class's
    ''' profile and macros, passes them to the selected-class panel and starts the slide.
    ''' </summary>
    Public Sub SelectClass(_class As MseService.mseBF4ClassDto)
        Try

            ' If the keyboard is still animating its keys, its timer is stopped so the animation
            ' does not run on while the class changes.
            If Mse_control_Keyboard1.endAnimationShowKeys = False Then
                Mse_control_Keyboard1.TimerAnimationShowKeys.Enabled = False
            End If


            ' Reference comparison: choosing the class already shown does nothing, so a second
            ' click does not restart the slide.
            If _class IsNot _selectedclass Then

                ' FirstOrDefault takes the first profile for the class. If none matches, it yields
                ' Nothing and reading Id on the next line throws, so the Catch leaves
                ' _selectedclass and the panels unchanged.
                _selectedprofile = (From q In _mseBF4Profiles Where q.Class_Id = _class.Id Select q).FirstOrDefault
                ' ToList materialises the filtered macros now, so later changes to
                ' _selectedprofile do not alter this list.
                _loadoutmacros = (From q In _mseBF4Macros Where q.IdProfile = _selectedprofile.Id Select q).ToList

                With Mse_control_selectedclass1
                    .selectedProfile = _selectedprofile
                    .selectedclass = _class
                End With

                ' The slide uses the values just given to the panel. _selectedclass is updated
                ' only after the animation has been started.
                PlayAnimationSelectedClass()

                _selectedclass = _class
            End If


        Catch ex As Exception

        End Try
    End Sub

#End Region

    ''' <summary>
    ''' Control.DoubleBuffered is protected, so reflection with NonPublic is used to switch it on
    ''' for each direct child. Each child has its own Try, so one failure does not skip the others.
    ''' Nested controls are not touched.
    ''' </summary>
    Private Sub mse_main_devices_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try

            Dim dbProp As System.Reflection.PropertyInfo = GetType(Control).GetProperty("DoubleBuffered", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic)

            For Each c As Control In Controls
                Try
                    dbProp.SetValue(c, True, Nothing)
                Catch ex As Exception

                End Try
            Next

        Catch ex As Exception

        End Try
    End Sub

#Region "Class"

    ''' <summary>
    ''' Clicks in the classes control go through SelectClass, so the same duplicate check and
    ''' animation apply.
    ''' </summary>
    Private Sub Mse_control_classes1_Class_Click(_class As MseService.mseBF4ClassDto) Handles Mse_control_classes1.Class_Click
        Try

            SelectClass(_class)

        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Toggles the selected-class panel. At xFinal it starts a slide out; anywhere else it reloads
    ''' the panel and starts a slide in. When the slide out ends, the tick handler calls this again,
    ''' so a class change plays as hide, reload, show.
    ''' </summary>
    Public Sub PlayAnimationSelectedClass()

        Try


            ' 1 ms is the smallest interval the timer accepts. The real spacing between ticks
            ' depends on the Windows Forms timer's resolution.
            TimerAnimationSelectedClass.Interval = 1

            If Mse_control_selectedclass1.Location.X = xFinal Then 'hide
                _speed_class = 100
                endAnimationHide_class = False

                ' Parks the loadout panel off screen at once, so its next
                ' PlayAnimationSelectedLoadout call takes the show branch for the new class's
                ' first loadout.
                Mse_control_selectedloadout1.Location = New System.Drawing.Point(xInitial, Mse_control_selectedloadout1.Location.Y)

                _animationmode_class = AnimationMode.hide

                ' The panel's light is turned off and the panel repainted before it moves away.
                Mse_control_selectedclass1._mse_lightON = False
                Mse_control_selectedclass1.Invalidate()
            Else
                _speed_class = 100
                endAnimationShow_class = False


                ' LoadClass runs before the slide in, so the panel arrives already showing the
                ' profile and class set by SelectClass.
                Mse_control_selectedclass1.LoadClass()

                _animationmode_class = AnimationMode.show

            End If


            TimerAnimationSelectedClass.Start()


        Catch ex As Exception

        End Try
    End Sub

#End Region

#Region "Loadouts"

    ''' <summary>
    ''' Gives the loadouts container the weapons and the current class's macros. It is called when
    ''' the class panel finishes sliding in, just before the container's own animation starts.
    ''' </summary>
    Public Sub LoadLoadoutMacros()
        Try

            With Mse_container_loadouts1
                ._weapons = _mseBF4Weapons
                ._loadoutmacros = _loadoutmacros
            End With


        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Rebuilds the keyboard highlights from all loaded data, after InitClientValues on the
    ''' keyboard. It adds one key per profile class and one per loadout macro. Then it adds the
    ''' bindings grouped as wasd, ski, submacro, action and debug, each with its colour and on
    ''' state.
    ''' </summary>
    Public Sub LoadKeyboardControl()
        Try

            With Mse_control_Keyboard1

                .InitClientValues()
                AddHighLightedKeys(Mse_control_Keyboard1, _mseBF4Profiles, _loadoutmacros, _mseBF4KeyBinding, _mseBF4UserOptions, _mseBF4AutoSpotMacro, _mseBF4ReviveMacro, _mseBF4TurnMacro)

                ' Once every key is added, the keyboard's list is kept here and handed to the key
                ' labels of the class and loadout panels.
                _HighLightedKey = .HighLightedKey

                'selectedloadout
                Mse_control_selectedclass1.lbl_class_key._KeyHighlighted = .HighLightedKey
                Mse_control_selectedloadout1.lbl_loadout_key._KeyHighlighted = .HighLightedKey

            End With


        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Adds to the keyboard one key per profile class and one per loadout macro, then the
    ''' bindings grouped as wasd, ski, submacro, action and debug, each with its colour and on
    ''' state. The live window's keyboard shows the same keys.
    ''' </summary>
    Public Shared Sub AddHighLightedKeys(ByVal _keyboard As mse_control_Keyboard, ByVal _mseBF4Profiles As MseService.ArrayOfMseBF4ProfileDto, ByVal _loadoutmacros As Object,
                                         ByVal _mseBF4KeyBinding As MseService.mseBF4KeyBindingDto, ByVal _mseBF4UserOptions As MseService.mseBF4UserOptionDto,
                                         ByVal _mseBF4AutoSpotMacro As MseService.mseBF4AutoSpotMacroDto, ByVal _mseBF4ReviveMacro As MseService.mseBF4ReviveMacroDto,
                                         ByVal _mseBF4TurnMacro As MseService.mseBF4TurnMacroDto)
        Dim mseKeyboard As mseKeyboard_Key

        With _keyboard

                ' Class keys from every profile are added, not only the selected class, and they
                ' are tagged as loadout.
                For Each p In _mseBF4Profiles
                    mseKeyboard = New mseKeyboard_Key

                    ' Keys are stored as integer codes and cast to the Windows Forms Keys enum, so
                    ' a stored 87 becomes Keys.W.
                    mseKeyboard.msekeyCode = CType(p.Class_Key, System.Windows.Forms.Keys)
                    mseKeyboard.keycolor = p.Class_Color
                    mseKeyboard._stateON = p.Class_Color_ON
                    mseKeyboard.keyType = enumTypeKey.loadout

                    .AddHighLightedKey(mseKeyboard)
                Next

                ' Loadout keys come only from _loadoutmacros, so they change with the selected
                ' class. They are tagged as macro.
                For Each l In _loadoutmacros
                    mseKeyboard = New mseKeyboard_Key

                    mseKeyboard.msekeyCode = CType(l.Loadout_Key, System.Windows.Forms.Keys)
                    ' CInt converts the primary colour value to Integer before it is stored.
                    mseKeyboard.keycolor = CInt(l.Loadout_Primary_Color)
                    mseKeyboard._stateON = l.Loadout_Primary_Color_ON
                    mseKeyboard.keyType = enumTypeKey.macro
                    .AddHighLightedKey(mseKeyboard)

                Next

                'general

                mseKeyboard = New mseKeyboard_Key
                ' From here on each DTO is read directly. If one of them is Nothing, the first
                ' access throws and the Catch ends the method, so the keys after it and the
                ' assignments at the end are skipped.
                mseKeyboard.msekeyCode = _mseBF4KeyBinding.Foward_Key
                mseKeyboard.keycolor = _mseBF4KeyBinding.Foward_Color
                mseKeyboard._stateON = _mseBF4KeyBinding.Foward_Color_ON
                mseKeyboard.keyType = enumTypeKey.wasd
                .AddHighLightedKey(mseKeyboard)


                mseKeyboard = New mseKeyboard_Key
                mseKeyboard.msekeyCode = _mseBF4KeyBinding.Backward_Key
                mseKeyboard.keycolor = _mseBF4KeyBinding.Backward_Color
                mseKeyboard._stateON = _mseBF4KeyBinding.Backward_Color_ON
                mseKeyboard.keyType = enumTypeKey.wasd
                .AddHighLightedKey(mseKeyboard)

                mseKeyboard = New mseKeyboard_Key
                mseKeyboard.msekeyCode = _mseBF4KeyBinding.StrafeLeft_Key
                mseKeyboard.keycolor = _mseBF4KeyBinding.StrafeLeft_Color
                mseKeyboard._stateON = _mseBF4KeyBinding.StrafeLeft_Color_ON
                mseKeyboard.keyType = enumTypeKey.wasd
                .AddHighLightedKey(mseKeyboard)

                mseKeyboard = New mseKeyboard_Key
                mseKeyboard.msekeyCode = _mseBF4KeyBinding.StrafeRight_Key
                mseKeyboard.keycolor = _mseBF4KeyBinding.StrafeRight_Color
                mseKeyboard._stateON = _mseBF4KeyBinding.StrafeRight_Color_ON
                mseKeyboard.keyType = enumTypeKey.wasd
                .AddHighLightedKey(mseKeyboard)

                '/Skills

                mseKeyboard = New mseKeyboard_Key
                mseKeyboard.msekeyCode = _mseBF4KeyBinding.Primary_Key
                mseKeyboard.keycolor = _mseBF4KeyBinding.Primary_Color
                mseKeyboard._stateON = _mseBF4KeyBinding.Primary_Color_ON
                mseKeyboard.keyType = enumTypeKey.ski
                .AddHighLightedKey(mseKeyboard)

                mseKeyboard = New mseKeyboard_Key
                mseKeyboard.msekeyCode = _mseBF4KeyBinding.Secondary_Key
                mseKeyboard.keycolor = _mseBF4KeyBinding.Secondary_Color
                mseKeyboard._stateON = _mseBF4KeyBinding.Secondary_Color_ON
                mseKeyboard.keyType = enumTypeKey.ski
                .AddHighLightedKey(mseKeyboard)

                mseKeyboard = New mseKeyboard_Key
                mseKeyboard.msekeyCode = _mseBF4KeyBinding.GadgetOne_Key
                mseKeyboard.keycolor = _mseBF4KeyBinding.GadgetOne_Color
                mseKeyboard._stateON = _mseBF4KeyBinding.GadgetOne_Color_ON
                mseKeyboard.keyType = enumTypeKey.ski
                .AddHighLightedKey(mseKeyboard)

                mseKeyboard = New mseKeyboard_Key
                mseKeyboard.msekeyCode = _mseBF4KeyBinding.GadgetTwo_Key
                mseKeyboard.keycolor = _mseBF4KeyBinding.GadgetTwo_Color
                mseKeyboard._stateON = _mseBF4KeyBinding.GadgetTwo_Color_ON
                mseKeyboard.keyType = enumTypeKey.ski
                .AddHighLightedKey(mseKeyboard)

                mseKeyboard = New mseKeyboard_Key
                mseKeyboard.msekeyCode = _mseBF4KeyBinding.Grenade_Key
                mseKeyboard.keycolor = _mseBF4KeyBinding.Grenade_Color
                mseKeyboard._stateON = _mseBF4KeyBinding.Grenade_Color_ON
                mseKeyboard.keyType = enumTypeKey.ski
                .AddHighLightedKey(mseKeyboard)

                mseKeyboard = New mseKeyboard_Key
                mseKeyboard.msekeyCode = _mseBF4KeyBinding.Knife_Key
                mseKeyboard.keycolor = _mseBF4KeyBinding.Knife_Color
                mseKeyboard._stateON = _mseBF4KeyBinding.Knife_Color_ON
                mseKeyboard.keyType = enumTypeKey.ski
                .AddHighLightedKey(mseKeyboard)


                '/sub macros

                mseKeyboard = New mseKeyboard_Key
                ' Sub-macro keys come first from the user options, then from the three sub-macro
                ' DTOs loaded by LoadSubMacros.
                mseKeyboard.msekeyCode = _mseBF4UserOptions.Macro_Aim_Key
                mseKeyboard.keycolor = _mseBF4UserOptions.Macro_Aim_Color
                mseKeyboard._stateON = _mseBF4UserOptions.Macro_Aim_Color_ON
                mseKeyboard.keyType = enumTypeKey.submacro
                .AddHighLightedKey(mseKeyboard)

                mseKeyboard = New mseKeyboard_Key
                mseKeyboard.msekeyCode = _mseBF4UserOptions.Macro_Autoburst1_Key
                mseKeyboard.keycolor = _mseBF4UserOptions.Macro_Autoburst1_Color
                mseKeyboard._stateON = _mseBF4UserOptions.Macro_Autoburst1_Color_ON
                mseKeyboard.keyType = enumTypeKey.submacro
                .AddHighLightedKey(mseKeyboard)

                mseKeyboard = New mseKeyboard_Key
                mseKeyboard.msekeyCode = _mseBF4UserOptions.Macro_Autoburst2_Key
                mseKeyboard.keycolor = _mseBF4UserOptions.Macro_Autoburst2_Color
                mseKeyboard._stateON = _mseBF4UserOptions.Macro_Autoburst2_Color_ON
                mseKeyboard.keyType = enumTypeKey.submacro
                .AddHighLightedKey(mseKeyboard)

                mseKeyboard = New mseKeyboard_Key
                mseKeyboard.msekeyCode = _mseBF4UserOptions.Macro_Expert_Key
                mseKeyboard.keycolor = _mseBF4UserOptions.Macro_Expert_Color
                mseKeyboard._stateON = _mseBF4UserOptions.Macro_Expert_Color_ON
                mseKeyboard.keyType = enumTypeKey.submacro
                .AddHighLightedKey(mseKeyboard)

                mseKeyboard = New mseKeyboard_Key
                mseKeyboard.msekeyCode = _mseBF4UserOptions.Macro_Normal_Key
                mseKeyboard.keycolor = _mseBF4UserOptions.Macro_Normal_Color
                mseKeyboard._stateON = _mseBF4UserOptions.Macro_Normal_Color_ON
                mseKeyboard.keyType = enumTypeKey.submacro
                .AddHighLightedKey(mseKeyboard)

                mseKeyboard = New mseKeyboard_Key
                mseKeyboard.msekeyCode = _mseBF4UserOptions.Macro_NormalBurst_Key
                mseKeyboard.keycolor = _mseBF4UserOptions.Macro_NormalBurst_Color
                mseKeyboard._stateON = _mseBF4UserOptions.Macro_NormalBurst_Color_ON
                mseKeyboard.keyType = enumTypeKey.submacro
                .AddHighLightedKey(mseKeyboard)

                mseKeyboard = New mseKeyboard_Key
                mseKeyboard.msekeyCode = _mseBF4UserOptions.Macro_OneKeyStart_Key
                mseKeyboard.keycolor = _mseBF4UserOptions.Macro_OneKeyStart_Color
                mseKeyboard._stateON = _mseBF4UserOptions.Macro_OneKeyStart_Color_ON
                mseKeyboard.keyType = enumTypeKey.submacro
                .AddHighLightedKey(mseKeyboard)

                mseKeyboard = New mseKeyboard_Key
                mseKeyboard.msekeyCode = _mseBF4UserOptions.Keyboard_FireButton_Key
                mseKeyboard.keycolor = _mseBF4UserOptions.Keyboard_FireButton_Color
                mseKeyboard._stateON = _mseBF4UserOptions.Keyboard_FireButton_Color_ON
                mseKeyboard.keyType = enumTypeKey.submacro
                .AddHighLightedKey(mseKeyboard)


                mseKeyboard = New mseKeyboard_Key
                mseKeyboard.msekeyCode = _mseBF4AutoSpotMacro.AutoSpot_Key
                mseKeyboard.keycolor = _mseBF4AutoSpotMacro.Autospot_Color
                mseKeyboard._stateON = _mseBF4AutoSpotMacro.Autospot_Color_ON
                mseKeyboard.keyType = enumTypeKey.submacro
                .AddHighLightedKey(mseKeyboard)

                mseKeyboard = New mseKeyboard_Key
                mseKeyboard.msekeyCode = _mseBF4ReviveMacro.Revive_Key
                mseKeyboard.keycolor = _mseBF4ReviveMacro.Revive_Color
                mseKeyboard._stateON = _mseBF4ReviveMacro.Revive_Color_ON
                mseKeyboard.keyType = enumTypeKey.submacro
                .AddHighLightedKey(mseKeyboard)


                mseKeyboard = New mseKeyboard_Key
                mseKeyboard.msekeyCode = _mseBF4TurnMacro.Turn_Key
                mseKeyboard.keycolor = _mseBF4TurnMacro.Turn_Color
                mseKeyboard._stateON = _mseBF4TurnMacro.Turn_Color_ON
                mseKeyboard.keyType = enumTypeKey.submacro
                .AddHighLightedKey(mseKeyboard)

                '/action
                mseKeyboard = New mseKeyboard_Key
                ' The second grenade and knife bindings are grouped as action, separate from the
                ' first bindings in the skill group.
                mseKeyboard.msekeyCode = _mseBF4KeyBinding.Grenade_Key2
                mseKeyboard.keycolor = _mseBF4KeyBinding.Grenade_Color2
                mseKeyboard._stateON = _mseBF4KeyBinding.Grenade2_Color_ON
                mseKeyboard.keyType = enumTypeKey.action
                .AddHighLightedKey(mseKeyboard)

                mseKeyboard = New mseKeyboard_Key
                mseKeyboard.msekeyCode = _mseBF4KeyBinding.Knife_Key2
                mseKeyboard.keycolor = _mseBF4KeyBinding.Knife_Color2
                mseKeyboard._stateON = _mseBF4KeyBinding.Knife2_Color_ON
                mseKeyboard.keyType = enumTypeKey.action
                .AddHighLightedKey(mseKeyboard)

                mseKeyboard = New mseKeyboard_Key
                mseKeyboard.msekeyCode = _mseBF4KeyBinding.Crouch_Key
                mseKeyboard.keycolor = _mseBF4KeyBinding.Crouch_Color
                mseKeyboard._stateON = _mseBF4KeyBinding.Crouch_Color_ON
                mseKeyboard.keyType = enumTypeKey.action
                .AddHighLightedKey(mseKeyboard)

                mseKeyboard = New mseKeyboard_Key
                mseKeyboard.msekeyCode = _mseBF4KeyBinding.Prone_Key
                mseKeyboard.keycolor = _mseBF4KeyBinding.Prone_Color
                mseKeyboard._stateON = _mseBF4KeyBinding.Prone_Color_ON
                mseKeyboard.keyType = enumTypeKey.action
                .AddHighLightedKey(mseKeyboard)

                mseKeyboard = New mseKeyboard_Key
                mseKeyboard.msekeyCode = _mseBF4KeyBinding.Reload_Key
                mseKeyboard.keycolor = _mseBF4KeyBinding.Reload_Color
                mseKeyboard._stateON = _mseBF4KeyBinding.Reload_Color_ON
                mseKeyboard.keyType = enumTypeKey.action
                .AddHighLightedKey(mseKeyboard)

                mseKeyboard = New mseKeyboard_Key
                mseKeyboard.msekeyCode = _mseBF4KeyBinding.FireMode_Key
                mseKeyboard.keycolor = _mseBF4KeyBinding.FireMode_Color
                mseKeyboard._stateON = _mseBF4KeyBinding.FireMode_Color_ON
                mseKeyboard.keyType = enumTypeKey.action
                .AddHighLightedKey(mseKeyboard)

                mseKeyboard = New mseKeyboard_Key
                mseKeyboard.msekeyCode = _mseBF4KeyBinding.GasMask_Key
                mseKeyboard.keycolor = _mseBF4KeyBinding.GasMask_Color
                mseKeyboard._stateON = _mseBF4KeyBinding.GasMask_Color_ON
                mseKeyboard.keyType = enumTypeKey.action
                .AddHighLightedKey(mseKeyboard)

                mseKeyboard = New mseKeyboard_Key
                mseKeyboard.msekeyCode = _mseBF4KeyBinding.EAction_Key
                mseKeyboard.keycolor = _mseBF4KeyBinding.EAction_Color
                mseKeyboard._stateON = _mseBF4KeyBinding.EAction_Color_ON
                mseKeyboard.keyType = enumTypeKey.action
                .AddHighLightedKey(mseKeyboard)

                mseKeyboard = New mseKeyboard_Key
                mseKeyboard.msekeyCode = _mseBF4KeyBinding.ScoreBoard_Key
                mseKeyboard.keycolor = _mseBF4KeyBinding.ScoreBoard_Color
                mseKeyboard._stateON = _mseBF4KeyBinding.Scoreboard_Color_ON
                mseKeyboard.keyType = enumTypeKey.action
                .AddHighLightedKey(mseKeyboard)

                mseKeyboard = New mseKeyboard_Key
                mseKeyboard.msekeyCode = _mseBF4KeyBinding.Menu_Key
                mseKeyboard.keycolor = _mseBF4KeyBinding.Menu_Color
                mseKeyboard._stateON = _mseBF4KeyBinding.Menu_Color_ON
                mseKeyboard.keyType = enumTypeKey.action
                .AddHighLightedKey(mseKeyboard)

                mseKeyboard = New mseKeyboard_Key
                mseKeyboard.msekeyCode = _mseBF4KeyBinding.MapZoom_Key
                mseKeyboard.keycolor = _mseBF4KeyBinding.MapZoom_Color
                mseKeyboard._stateON = _mseBF4KeyBinding.MapZoom_Color_ON
                mseKeyboard.keyType = enumTypeKey.action
                .AddHighLightedKey(mseKeyboard)

                mseKeyboard = New mseKeyboard_Key
                mseKeyboard.msekeyCode = _mseBF4KeyBinding.FullMap_Key
                mseKeyboard.keycolor = _mseBF4KeyBinding.FullMap_Color
                mseKeyboard._stateON = _mseBF4KeyBinding.FullMap_Color_ON
                mseKeyboard.keyType = enumTypeKey.action
                .AddHighLightedKey(mseKeyboard)

                mseKeyboard = New mseKeyboard_Key
                mseKeyboard.msekeyCode = _mseBF4KeyBinding.SteadyScope_Key
                mseKeyboard.keycolor = _mseBF4KeyBinding.SteadyScope_Color
                mseKeyboard._stateON = _mseBF4KeyBinding.SteadyScope_Color_ON
                mseKeyboard.keyType = enumTypeKey.action
                .AddHighLightedKey(mseKeyboard)

                mseKeyboard = New mseKeyboard_Key
                mseKeyboard.msekeyCode = _mseBF4KeyBinding.Jump_Key
                mseKeyboard.keycolor = _mseBF4KeyBinding.Jump_Color
                mseKeyboard._stateON = _mseBF4KeyBinding.Jump_Color_ON
                mseKeyboard.keyType = enumTypeKey.action
                .AddHighLightedKey(mseKeyboard)

                'debug

                mseKeyboard = New mseKeyboard_Key
                mseKeyboard.msekeyCode = _mseBF4KeyBinding.Debug_Key
                mseKeyboard.keycolor = _mseBF4KeyBinding.Debug_Color
                mseKeyboard._stateON = _mseBF4KeyBinding.Debug_Color_ON
                mseKeyboard.keyType = enumTypeKey.debug
                .AddHighLightedKey(mseKeyboard)


                mseKeyboard = New mseKeyboard_Key
                mseKeyboard.msekeyCode = _mseBF4KeyBinding.Debug_Modifier_Key
                mseKeyboard.keycolor = _mseBF4KeyBinding.Debug_Modifier_Color
                mseKeyboard._stateON = _mseBF4KeyBinding.Debug_Modifier_Color_ON
                mseKeyboard.keyType = enumTypeKey.debug
                .AddHighLightedKey(mseKeyboard)

                mseKeyboard = New mseKeyboard_Key
                mseKeyboard.msekeyCode = _mseBF4KeyBinding.Debug_Close_Key
                mseKeyboard.keycolor = _mseBF4KeyBinding.Debug_Close_Color
                mseKeyboard._stateON = _mseBF4KeyBinding.Debug_Close_Color_ON
                mseKeyboard.keyType = enumTypeKey.debug
                .AddHighLightedKey(mseKeyboard)

        End With
    End Sub


    ''' <summary>
    ''' Each tick stops the timer, moves the class panel one step and restarts the timer only while
    ''' its end flag is False. This means steps never overlap and the timer stays off once the panel
    ''' lands.
    ''' </summary>
    Private Sub TimerAnimationSelectedClass_Tick(sender As Object, e As EventArgs) Handles TimerAnimationSelectedClass.Tick

        Try

            TimerAnimationSelectedClass.Stop()

            If _animationmode_class = AnimationMode.show Then
                ' Halves the step while two more steps would pass xFinal (X + 2*speed > xFinal).
                ' From -349 at speed 100 the panel moves to -249 and -149. The step then falls
                ' through 50, 25, 12, 6, 3, 2 and 1, landing exactly on 10. Assigning back to
                ' Integer rounds the halves, so 25/2 gives 12 and 3/2 gives 2.
                While Mse_control_selectedclass1.Location.X + _speed_class > xFinal - _speed_class And _speed_class <> 1
                    _speed_class /= 2
                End While
                ' At or past xFinal the slide is over. The light comes on, the loadouts are handed
                ' over and the container's animation starts; its end event later selects the first
                ' loadout.
                If Mse_control_selectedclass1.Location.X < xFinal Then
                    Mse_control_selectedclass1.Location = New Point(Mse_control_selectedclass1.Location.X + _speed_class, Mse_control_selectedclass1.Location.Y)
                Else
                    Mse_control_selectedclass1._mse_lightON = True
                    Mse_control_selectedclass1.Invalidate()

                    LoadLoadoutMacros()
                    Mse_container_loadouts1.PlayAnimationLoadouts()

                    endAnimationShow_class = True
                End If

                If endAnimationShow_class = False Then TimerAnimationSelectedClass.Start()


            ElseIf _animationmode_class = AnimationMode.hide Then

                ' Mirrors the show case: the step halves while two more steps would pass xInitial.
                ' From 10 the panel moves to -90 and -190 in steps of 100, then narrows through
                ' 50, 25, 12, 6, 3, 2 and 1 to stop on -349.
                While Mse_control_selectedclass1.Location.X - _speed_class < xInitial + _speed_class And _speed_class <> 1
                    _speed_class /= 2
                End While
                ' On reaching xInitial the hide is over and PlayAnimationSelectedClass is called
                ' again. Since X is no longer xFinal, it takes the show branch and reloads the
                ' panel for the new class.
                If Mse_control_selectedclass1.Location.X > xInitial Then
                    Mse_control_selectedclass1.Location = New Point(Mse_control_selectedclass1.Location.X - _speed_class, Mse_control_selectedclass1.Location.Y)
                Else
                    endAnimationHide_class = True

                    PlayAnimationSelectedClass()


                End If

                If endAnimationHide_class = False Then TimerAnimationSelectedClass.Start()
            End If


        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' Raised by the loadouts container when its animation ends. The first card is marked selected
    ''' and its macro given to the loadout panel, which then slides in. With no cards, Item(0)
    ''' throws and the panel stays where it is.
    ''' </summary>
    Private Sub Mse_container_loadouts1_EndAnimation_Loadouts() Handles Mse_container_loadouts1.EndAnimation_Loadouts

        Try

            'select the first cell
            DirectCast(Mse_container_loadouts1.Controls.Item(0), mse_control_loadout_BF4).isSelected = True
            Mse_control_selectedloadout1._loadoutmacro = DirectCast(Mse_container_loadouts1.Controls.Item(0), mse_control_loadout_BF4)._loadoutmacro

            ' The light is switched off before the slide; the tick handler turns it back on when
            ' the panel is in place.
            Mse_control_selectedloadout1._mse_lightON = False
            Mse_control_selectedloadout1.Invalidate()
            PlayAnimationSelectedLoadout()

        Catch ex As Exception

        End Try
    End Sub

#End Region


    ''' <summary>
    ''' Same toggle as the class panel. At xFinal it slides out; otherwise it prepares the panel and
    ''' keyboard labels and slides in. The tick handler calls it again after a slide out, so a new
    ''' loadout plays as hide then show.
    ''' </summary>
    Public Sub PlayAnimationSelectedLoadout()

        Try

            TimerAnimationSelectedLoadout.Interval = 1

            If Mse_control_selectedloadout1.Location.X = xFinal Then 'hide
                _speed_loadout = 100
                endAnimationHide_loadout = False

                _animationmode_loadout = AnimationMode.hide

                Mse_control_selectedloadout1._mse_lightON = False
            Else
                ' The click sound plays only when the first entry of the user's settings enables
                ' interface sounds.
                If DirectCast(ParentForm, mse_main_1024).clientUser.mseUserSettings(0).Sound_Interface Then Mse_LocalDB.AudioProvider.Sound.PlayResource("ArrowClickFXLow", False, False)
                _speed_loadout = 100
                endAnimationShow_loadout = False

                Mse_control_selectedloadout1.InitClientValues()

                ' The keyboard's selected key and hover label follow the loadout key, so a stored
                ' code of 82 shows as "R", and the type label reads "macro".
                Mse_control_Keyboard1._selectedKey = CType(Mse_control_selectedloadout1._loadoutmacro.Loadout_Key, System.Windows.Forms.Keys)
                Mse_control_Keyboard1.lblKey_Hover.Text = CType(Mse_control_selectedloadout1._loadoutmacro.Loadout_Key, System.Windows.Forms.Keys).ToString
                Mse_control_Keyboard1.lbl_key_type.Text = enumTypeKey.macro.ToString

                _animationmode_loadout = AnimationMode.show

            End If


            TimerAnimationSelectedLoadout.Start()


        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Marks only the card whose macro Id matches as selected, and repaints every card so the
    ''' previous one loses its highlight. The panel gets the new macro before the animation starts,
    ''' so the show half uses it.
    ''' </summary>
    Private Sub Mse_container_loadouts1_Select_Loadout(value As MseService.mseBF4MacroDto) Handles Mse_container_loadouts1.Select_Loadout
        Try

            For Each c In Mse_container_loadouts1.Controls
                DirectCast(c, mse_control_loadout_BF4).isSelected = DirectCast(c, mse_control_loadout_BF4)._loadoutmacro.Id = value.Id
                DirectCast(c, mse_control_loadout_BF4).Invalidate()
            Next

            Mse_control_selectedloadout1._loadoutmacro = value
            _selectedLoadout = value
            PlayAnimationSelectedLoadout()

        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Uses the same stepping as the class timer. When the loadout panel lands, the keyboard
    ''' highlights are rebuilt and its key animation starts. Both the keyboard and the parent form's
    ''' configure menu then become visible.
    ''' </summary>
    Private Sub TimerAnimationSelectedLoadout_Tick(sender As Object, e As EventArgs) Handles TimerAnimationSelectedLoadout.Tick
        Try

            TimerAnimationSelectedLoadout.Stop()

            If _animationmode_loadout = AnimationMode.show Then
                While Mse_control_selectedloadout1.Location.X + _speed_loadout > xFinal - _speed_loadout And _speed_loadout <> 1
                    _speed_loadout /= 2
                End While
                If Mse_control_selectedloadout1.Location.X < xFinal Then
                    Mse_control_selectedloadout1.Location = New Point(Mse_control_selectedloadout1.Location.X + _speed_loadout, Mse_control_selectedloadout1.Location.Y)
                Else
                    Mse_control_selectedloadout1._mse_lightON = True
                    Mse_control_selectedloadout1.Invalidate()

                    endAnimationShow_loadout = True

                    ' Rebuilding here, after every loadout slide-in, picks up the current class's
                    ' _loadoutmacros for the macro keys.
                    LoadKeyboardControl()

                    Mse_control_Keyboard1.PlayAnimationShowKeys()
                    Mse_control_Keyboard1.Visible = True
                    DirectCast(ParentForm, mse_main_1024)._local_subMenu_Configure_BF4.mnuConfigure.Visible = True
                End If

                If endAnimationShow_loadout = False Then TimerAnimationSelectedLoadout.Start()
            ElseIf _animationmode_loadout = AnimationMode.hide Then
                ' Uses the same halving rule as the class panel, stopping exactly on xInitial.
                While Mse_control_selectedloadout1.Location.X - _speed_loadout < xInitial + _speed_loadout And _speed_loadout <> 1
                    _speed_loadout /= 2
                End While
                If Mse_control_selectedloadout1.Location.X > xInitial Then
                    Mse_control_selectedloadout1.Location = New Point(Mse_control_selectedloadout1.Location.X - _speed_loadout, Mse_control_selectedloadout1.Location.Y)
                Else
                    endAnimationHide_loadout = True

                    ' Calling back after the hide starts the show half for the loadout just set by
                    ' Select_Loadout.
                    PlayAnimationSelectedLoadout()
                End If

                If endAnimationHide_loadout = False Then TimerAnimationSelectedLoadout.Start()
            End If


        Catch ex As Exception

        End Try
    End Sub

End Class
