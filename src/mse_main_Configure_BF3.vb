Imports System.ComponentModel

''' <summary>
''' Holds the panels of a class-and-loadout configuration screen and fills them from a SOAP web
''' service, then runs a chain of timer-driven slide animations that ends with the on-screen
''' keyboard lit up. The Load methods must run before a class is selected, because SelectClass
''' filters the fetched profiles and macros, and LoadKeyboardControl reads the key binding, user
''' options and sub-macro records. Selecting a class slides the class panel in, and on arrival hands
''' the matching loadout macros to the loadout container and starts its animation. When that
''' container reports its animation has ended, the first loadout is selected and the loadout panel
''' slides in. Its arrival builds the highlighted keys, shows the keyboard and reveals the parent's
''' configure menu. Every method swallows its own exceptions, so a failed step simply leaves the
''' fields and controls as they were.
''' </summary>
Public Class mse_main_Configure_BF3

    ''' <summary>
    ''' Untyped, so it holds whatever FirstOrDefault returns in SelectClass (a profile or Nothing),
    ''' and its members are reached through late binding.
    ''' </summary>
    Dim _selectedprofile
    ''' <summary>
    ''' Untyped list of the chosen profile's macros, built in SelectClass and read late-bound by
    ''' LoadKeyboardControl and handed on to the loadout container.
    ''' </summary>
    Dim _loadoutmacros
    ''' <summary>
    ''' Each of these fields is replaced only by its Load method; when a service call throws, the
    ''' field keeps its previous value, which is Nothing before the first successful load.
    ''' </summary>
    Public _mseBF3Profiles As MseService.ArrayOfMseBF3ProfileDto
    Public _mseBF3KeyBinding As MseService.mseBF3KeyBindingDto
    Public _mseBF3Macros As MseService.ArrayOfMseBF3MacroDto
    Public _mseBF3Classes As MseService.ArrayOfMseBF3ClassDto
    Public _mseBF3Weapons As MseService.ArrayOfMseBF3WeaponDto
    Public _mseBF3UserOptions As MseService.mseBF3UserOptionDto

    ''' <summary>
    ''' Compared by reference in SelectClass; starting at Nothing means the first class passed in is
    ''' always treated as a new selection.
    ''' </summary>
    Public _selectedclass As MseService.mseBF3ClassDto = Nothing
    ''' <summary>
    ''' These three sub-macro records come from LoadSubMacros and are read in LoadKeyboardControl,
    ''' where a Nothing record stops the key list part-way.
    ''' </summary>
    Public _mseBF3AutoSpotMacro As MseService.mseBF3AutoSpotMacroDto
    Public _mseBF3ReviveMacro As MseService.mseBF3ReviveMacroDto
    Public _mseBF3TurnMacro As MseService.mseBF3TurnMacroDto

    ''' <summary>
    ''' Set only when the user picks a loadout through Select_Loadout; the automatic choice of the
    ''' first loadout after the container animation does not touch it.
    ''' </summary>
    Public _selectedLoadout As MseService.mseBF3MacroDto = Nothing

    ''' <summary>
    ''' After LoadKeyboardControl, holds the keyboard control's HighLightedKey value, the same value
    ''' given to the two key labels.
    ''' </summary>
    Public _HighLightedKey As List(Of mseKeyboard_Key)

    Dim _control_loadout_y1 As Integer = 11
    Dim _control_loadout_y2 As Integer = 127
    Dim _control_loadout_padding As Integer = 14
    Dim _control_loadout_collections As New List(Of mse_control_loadout_BF3)

    Friend WithEvents _local_selectedclass_control As mse_control_selectedclass_BF3

    Private Const CS_DROPSHADOW As Integer = &H20000

    ' Properties
    Protected Overrides ReadOnly Property CreateParams() As CreateParams
        Get
            ' Starts from the base class parameters so every style it already sets is kept, then
            ' ORs in one extra extended-style bit; the property is read when the window handle is
            ' created.
            Dim cp As CreateParams = MyBase.CreateParams
            cp.ExStyle = (cp.ExStyle Or &H2000000)

            Return cp
        End Get
    End Property
    ' Public
    Public Sub New()

        ' This call is required by the Windows Form Designer.
        InitializeComponent()
        SetStyle(CType(0, ControlStyles), True)
        UpdateStyles()
        ' Add any initialization after the InitializeComponent() call.
        Init_mse_main_devices()

    End Sub
    ''' <summary>
    ''' Runs from the constructor, before any data exists, so every child panel starts hidden;
    ''' EndMainAnimation is what later makes them visible.
    ''' </summary>
    Private Sub Init_mse_main_devices()

        Try

            Me.BackColor = Color.Transparent

            For Each _ctrl As Control In Me.Controls
                ' Only direct children are hidden; controls nested inside them keep their own
                ' Visible state and disappear with their parent.
                _ctrl.Visible = False
            Next


        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' The two flags stay True while the class panel is idle and are set False when a hide or show
    ''' begins; the tick handler restarts the timer only while the relevant flag is still False.
    ''' </summary>
    Dim endAnimationHide_class As Boolean = True
    Dim endAnimationShow_class As Boolean = True
    ''' <summary>
    ''' Reset to 100 at the start of each class animation and only ever halved by the tick handler,
    ''' so each slide begins fast and decelerates.
    ''' </summary>
    Dim _speed_class As Integer = 20
    Dim _animationmode_class As AnimationMode = AnimationMode.show
    ''' <summary>
    ''' xFinal is the on-screen x of both detail panels; xInitial puts them to the left of the
    ''' control, beyond their 285-pixel width, so they are fully out of view.
    ''' </summary>
    Private xFinal As Integer = 10
    Private xInitial As Integer = -349
    Dim yFinal_class As Integer = 241

    ''' <summary>
    ''' Called when the parent form's own animation ends: parks both detail panels off-screen, loads
    ''' all data, then makes the children visible. If the parent form is not an mse_Main_1024, the
    ''' first cast throws and nothing after it runs.
    ''' </summary>
    Public Sub EndMainAnimation()

        Try
            Mse_control_selectedclass1.Location = New Point(xInitial, Mse_control_selectedclass1.Location.Y)
            Mse_control_selectedloadout1.Location = New Point(xInitial, Mse_control_selectedloadout1.Location.Y)
            ' The keyboard needs the client user before LoadKeyboardControl and its own
            ' InitClientValues run, so it is handed over before any loading.
            Mse_control_Keyboard1._clientUser = CType(ParentForm, mse_Main_1024).clientUser

            ' Each Load method has its own Try, so a failed call leaves its field unchanged and
            ' the later loads still run.
            LoadClasses()
            LoadWeapons()
            LoadProfiles()
            LoadMacros()
            LoadKeybinding()
            LoadUserOptions()
            LoadSubMacros()

            With Me
                ' Reverses the hiding done in Init_mse_main_devices for every direct child,
                ' including the keyboard, which the next line hides again.
                For Each _ctrl As Control In Me.Controls
                    _ctrl.Visible = True
                Next
            End With

            ' The keyboard stays hidden until the loadout panel has finished sliding in, when the
            ' loadout timer tick shows it.
            Mse_control_Keyboard1.Visible = False

        Catch ex As Exception

        End Try

    End Sub
    ''' <summary>
    ''' Repeats the positioning and loading of EndMainAnimation without changing visibility, and
    ''' only when the parent form reports endAnimationMain_Next as True; otherwise nothing is
    ''' reloaded.
    ''' </summary>
    Public Sub InitClientValues()

        Try


            ' A parent that is not an mse_Main_1024 makes this cast throw, which is caught, so no
            ' reload happens.
            If CType(ParentForm, mse_Main_1024).endAnimationMain_Next Then

                Mse_control_selectedclass1.Location = New Point(xInitial, Mse_control_selectedclass1.Location.Y)
                Mse_control_selectedloadout1.Location = New Point(xInitial, Mse_control_selectedloadout1.Location.Y)
                Mse_control_Keyboard1._clientUser = CType(ParentForm, mse_Main_1024).clientUser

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
    ''' Uses one client for three sequential calls; if one throws, the calls after it are skipped
    ''' and their fields keep their previous values.
    ''' </summary>
    Private Sub LoadSubMacros()

        Dim _WebService As MseService.WebServiceSoapClient = Nothing
        Try

            _WebService = New MseService.WebServiceSoapClient

            _mseBF3AutoSpotMacro = _WebService.getmseBF3AutoSpotMacro(CType(ParentForm, mse_Main_1024).clientUser)
            _mseBF3ReviveMacro = _WebService.getmseBF3ReviveMacro(CType(ParentForm, mse_Main_1024).clientUser)
            _mseBF3TurnMacro = _WebService.getmseBF3TurnMacro(CType(ParentForm, mse_Main_1024).clientUser)

            _WebService.Close()

        Catch ex As Exception
            If _WebService IsNot Nothing Then _WebService.Abort()

        End Try


    End Sub
    ''' <summary>
    ''' Selects the first class returned by the service; with no classes loaded, the index throws
    ''' and is caught, so no class is selected and no animation starts.
    ''' </summary>
    Public Sub initClass()

        Try

            SelectClass(_mseBF3Classes(0))


        Catch ex As Exception

        End Try

    End Sub
    ''' <summary>
    ''' Sets the drawing quality on the shared Graphics before the base call raises Paint, so
    ''' handlers draw with these settings; Finally makes sure the base paint still runs if setting
    ''' them throws.
    ''' </summary>
    Protected Overrides Sub OnPaint(ByVal e As System.Windows.Forms.PaintEventArgs)
        Try
            e.Graphics.SmoothingMode = Drawing2D.SmoothingMode.HighQuality
            e.Graphics.CompositingQuality = Drawing2D.CompositingQuality.HighSpeed

        Catch ex As Exception

        Finally
            MyBase.OnPaint(e)
        End Try
    End Sub
    ''' <summary>
    ''' Fetches the classes first; if that throws, the corner copying and control initialisation
    ''' below are skipped as well, leaving the three sub-controls uninitialised.
    ''' </summary>
    Public Sub LoadClasses()

        Dim _WebService As MseService.WebServiceSoapClient = Nothing
        Try

            _WebService = New MseService.WebServiceSoapClient

            _mseBF3Classes = _WebService.getmseBF3Class(CType(ParentForm, mse_Main_1024).clientUser)

            _WebService.Close()

            Dim _mainForm As mse_Main_1024 = CType(ParentForm, mse_Main_1024)

            ' The same four corner values from the main form go into each of the three panels
            ' before their InitClientValues runs, so every panel is initialised with the main
            ' form's corners.
            With Mse_control_classes1
                ._mse_BottomLeft_Corner = _mainForm._mse_BottomLeft_Corner
                ._mse_BottomRight_Corner = _mainForm._mse_BottomRight_Corner
                ._mse_TopLeft_Corner = _mainForm._mse_TopLeft_Corner
                ._mse_TopRight_Corner = _mainForm._mse_TopRight_Corner
                .InitClientValues()
            End With
            With Mse_control_selectedloadout1
                ._mse_BottomLeft_Corner = _mainForm._mse_BottomLeft_Corner
                ._mse_BottomRight_Corner = _mainForm._mse_BottomRight_Corner
                ._mse_TopLeft_Corner = _mainForm._mse_TopLeft_Corner
                ._mse_TopRight_Corner = _mainForm._mse_TopRight_Corner
                .InitClientValues()
            End With
            With Mse_control_selectedclass1
                ._mse_BottomLeft_Corner = _mainForm._mse_BottomLeft_Corner
                ._mse_BottomRight_Corner = _mainForm._mse_BottomRight_Corner
                ._mse_TopLeft_Corner = _mainForm._mse_TopLeft_Corner
                ._mse_TopRight_Corner = _mainForm._mse_TopRight_Corner
                .InitClientValues()
            End With

            ' The class list is assigned before SetClassImages, which runs only after the list has
            ' been handed to the classes control.
            Mse_control_classes1.mse_classes = _mseBF3Classes
            Mse_control_classes1.SetClassImages()

        Catch ex As Exception
            If _WebService IsNot Nothing Then _WebService.Abort()

        End Try

    End Sub
    ''' <summary>
    ''' Each of the following Load methods opens a new service client, makes one call for the parent
    ''' form's client user and closes it; a failure leaves the target field unchanged.
    ''' </summary>
    Public Sub LoadWeapons()

        Dim _WebService As MseService.WebServiceSoapClient = Nothing
        Try

            _WebService = New MseService.WebServiceSoapClient

            _mseBF3Weapons = _WebService.getmseBF3Weapon(CType(ParentForm, mse_Main_1024).clientUser)

            _WebService.Close()

        Catch ex As Exception
            If _WebService IsNot Nothing Then _WebService.Abort()

        End Try

    End Sub
    Public Sub LoadProfiles()

        Dim _WebService As MseService.WebServiceSoapClient = Nothing
        Try

            _WebService = New MseService.WebServiceSoapClient

            _mseBF3Profiles = _WebService.getmseBF3Profile(CType(ParentForm, mse_Main_1024).clientUser)

            _WebService.Close()

        Catch ex As Exception
            If _WebService IsNot Nothing Then _WebService.Abort()

        End Try

    End Sub
    Public Sub LoadMacros()

        Dim _WebService As MseService.WebServiceSoapClient = Nothing
        Try

            _WebService = New MseService.WebServiceSoapClient

            _mseBF3Macros = _WebService.getmseBF3Macro(CType(ParentForm, mse_Main_1024).clientUser)


            _WebService.Close()

        Catch ex As Exception
            If _WebService IsNot Nothing Then _WebService.Abort()

        End Try

    End Sub
    Public Sub LoadKeybinding()

        Dim _WebService As MseService.WebServiceSoapClient = Nothing
        Try

            _WebService = New MseService.WebServiceSoapClient

            _mseBF3KeyBinding = _WebService.getmseBF3KeyBinding(CType(ParentForm, mse_Main_1024).clientUser)

            _WebService.Close()

        Catch ex As Exception
            If _WebService IsNot Nothing Then _WebService.Abort()

        End Try

    End Sub
    Public Sub LoadUserOptions()

        Dim _WebService As MseService.WebServiceSoapClient = Nothing
        Try

            _WebService = New MseService.WebServiceSoapClient

            _mseBF3UserOptions = _WebService.getmseBF3UserOption(CType(ParentForm, mse_Main_1024).clientUser)

            _WebService.Close()

        Catch ex As Exception
            If _WebService IsNot Nothing Then _WebService.Abort()

        End Try

    End Sub
    ''' <summary>
    ''' Changes the shown class only when a different class object is passed; passing the currently
    ''' selected object again does nothing apart from stopping a running key animation.
    ''' </summary>
    Public Sub SelectClass(_class As MseService.mseBF3ClassDto)

        Try

            ' If the keyboard's key animation has not finished, its timer is disabled so it does
            ' not keep running while the class changes.
            If Not Mse_control_Keyboard1.endAnimationShowKeys Then
                Mse_control_Keyboard1.TimerAnimationShowKeys.Enabled = False
            End If

            If _class IsNot _selectedclass Then

                ' The first profile whose Class_Id matches wins when several share a class. If
                ' none matches, the result is Nothing, the next line throws on its Id, and the
                ' catch leaves the panel and _selectedclass unchanged.
                _selectedprofile = _mseBF3Profiles.Where(Function(q) q.Class_Id = _class.Id).Select(Function(q) q).FirstOrDefault
                ' ToList fixes the matching macros now, so later changes to _mseBF3Macros do not
                ' alter the loadouts for this selection.
                _loadoutmacros = _mseBF3Macros.Where(Function(q) q.IdProfile = _selectedprofile.Id).Select(Function(q) q).ToList

                With Mse_control_selectedclass1
                    .selectedProfile = _selectedprofile
                    .selectedclass = _class
                End With

                ' The panel already has the new class and profile here, so the show half of the
                ' animation loads the new data.
                PlayAnimationSelectedClass()

                ' Recorded only after the animation starts; if anything above throws, the previous
                ' selection still counts as current.
                _selectedclass = _class

            End If


        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' DoubleBuffered is protected on Control, so reflection is used to switch it on for each
    ''' direct child; the inner Try lets the loop continue past a child that refuses the value.
    ''' </summary>
    Private Sub mse_main_devices_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load

        Try

            ' NonPublic plus Instance binding is what finds the protected instance property on the
            ' Control type.
            Dim pi = GetType(System.Windows.Forms.Control).GetProperty("DoubleBuffered", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic)
            For Each _ctrl As Control In Me.Controls
                Try
                    pi.SetValue(_ctrl, True, Nothing)
                Catch ex As Exception

                End Try
            Next

        Catch ex As Exception

        End Try

    End Sub
    ''' <summary>
    ''' A click on a class in the classes control goes through the same path as initClass.
    ''' </summary>
    Private Sub Mse_control_classes1_Class_Click(_class As MseService.mseBF3ClassDto) Handles Mse_control_classes1.Class_Click


        Try

            SelectClass(_class)

        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' Chooses direction from the panel's current x: a panel sitting exactly at xFinal is hidden
    ''' first, and any other position starts a show. A change of class therefore slides the old
    ''' panel out; the hide's end calls this method again, and the panel slides back in with the new
    ''' class.
    ''' </summary>
    Public Sub PlayAnimationSelectedClass()

        Try


            ' Asks for the shortest interval, so each tick moves the panel one step as soon as the
            ' timer allows.
            TimerAnimationSelectedClass.Interval = 1

            If Mse_control_selectedclass1.Location.X = xFinal Then

                _speed_class = 100
                endAnimationHide_class = False
                ' The loadout panel is moved off-screen at once, with no animation, because it
                ' belongs to the class that is being hidden.
                Mse_control_selectedloadout1.Location = New Point(xInitial, Mse_control_selectedloadout1.Location.Y)
                _animationmode_class = AnimationMode.hide
                ' Turning the light off and invalidating makes the panel redraw in its unlit state
                ' before it starts moving.
                Mse_control_selectedclass1._mse_lightON = False
                Mse_control_selectedclass1.Invalidate()

            Else

                _speed_class = 100
                endAnimationShow_class = False
                ' The panel's contents are reloaded only when it is about to slide in, using the
                ' class and profile that SelectClass just set on it.
                Mse_control_selectedclass1.LoadClass()

                _animationmode_class = AnimationMode.show
            End If

            ' The tick handler stops the timer at each tick and restarts it until the slide ends.
            TimerAnimationSelectedClass.Start()

        Catch ex As Exception

        End Try

    End Sub
    ''' <summary>
    ''' Hands the fetched weapons and the current class's macros to the loadout container; called
    ''' when the class panel has finished sliding in, before the container's own animation starts.
    ''' </summary>
    Public Sub LoadLoadoutMacros()

        Try

            With Mse_container_loadouts1
                ._weapons = _mseBF3Weapons
                ._loadoutmacros = _loadoutmacros
            End With

        Catch ex As Exception

        End Try

    End Sub
    ''' <summary>
    ''' Builds the keyboard's highlight list in a fixed order: one key per class profile, one per
    ''' loadout macro of the current class, then bindings, option macros, sub-macros, action and
    ''' debug keys. Any Nothing record throws at its first use, so keys added before that point
    ''' remain, while later keys and the label hookup at the end are skipped.
    ''' </summary>
    Public Sub LoadKeyboardControl()

        Try

            With Mse_control_Keyboard1

                .InitClientValues()

                ' Every profile adds its class key here, not only the selected one, so all class
                ' keys light up at once.
                For Each _profile As MseService.mseBF3ProfileDto In _mseBF3Profiles

                    Dim _key1 As New mseKeyboard_Key()
                    _key1.msekeyCode = _profile.Class_Key
                    _key1.keycolor = _profile.Class_Color
                    _key1._stateON = _profile.Class_Color_ON
                    _key1.keyType = enumTypeKey.loadout
                    .AddHighLightedKey(_key1)

                Next
                ' The macros are late-bound Objects, so each field is converted explicitly; if no
                ' class has been selected yet the list is Nothing and this loop throws, stopping
                ' the rest of the method.
                For Each _macro As Object In _loadoutmacros

                    Dim _key1 As New mseKeyboard_Key()
                    _key1.msekeyCode = CInt(_macro.Loadout_Key)
                    _key1.keycolor = CInt(_macro.Loadout_Primary_Color)
                    _key1._stateON = CBool(_macro.Loadout_Primary_Color_ON)
                    _key1.keyType = enumTypeKey.macro
                    .AddHighLightedKey(_key1)

                Next

                Dim _key As mseKeyboard_Key

                _key = New mseKeyboard_Key
                ' From here each key is filled from one binding, option or macro record; the type
                ' given to each group is what the keyboard receives to tell the groups apart.
                _key.msekeyCode = _mseBF3KeyBinding.Foward_Key
                _key.keycolor = _mseBF3KeyBinding.Foward_Color
                _key._stateON = _mseBF3KeyBinding.Foward_Color_ON
                _key.keyType = enumTypeKey.wasd
                .AddHighLightedKey(_key)

                _key = New mseKeyboard_Key
                _key.msekeyCode = _mseBF3KeyBinding.Backward_Key
                _key.keycolor = _mseBF3KeyBinding.Backward_Color
                _key._stateON = _mseBF3KeyBinding.Backward_Color_ON
                _key.keyType = enumTypeKey.wasd
                .AddHighLightedKey(_key)

                _key = New mseKeyboard_Key
                _key.msekeyCode = _mseBF3KeyBinding.StrafeLeft_Key
                _key.keycolor = _mseBF3KeyBinding.StrafeLeft_Color
                _key._stateON = _mseBF3KeyBinding.StrafeLeft_Color_ON
                _key.keyType = enumTypeKey.wasd
                .AddHighLightedKey(_key)

                _key = New mseKeyboard_Key
                _key.msekeyCode = _mseBF3KeyBinding.StrafeRight_Key
                _key.keycolor = _mseBF3KeyBinding.StrafeRight_Color
                _key._stateON = _mseBF3KeyBinding.StrafeRight_Color_ON
                _key.keyType = enumTypeKey.wasd
                .AddHighLightedKey(_key)

                _key = New mseKeyboard_Key
                _key.msekeyCode = _mseBF3KeyBinding.Primary_Key
                _key.keycolor = _mseBF3KeyBinding.Primary_Color
                _key._stateON = _mseBF3KeyBinding.Primary_Color_ON
                _key.keyType = enumTypeKey.ski
                .AddHighLightedKey(_key)

                _key = New mseKeyboard_Key
                _key.msekeyCode = _mseBF3KeyBinding.Secondary_Key
                _key.keycolor = _mseBF3KeyBinding.Secondary_Color
                _key._stateON = _mseBF3KeyBinding.Secondary_Color_ON
                _key.keyType = enumTypeKey.ski
                .AddHighLightedKey(_key)

                _key = New mseKeyboard_Key
                _key.msekeyCode = _mseBF3KeyBinding.GadgetOne_Key
                _key.keycolor = _mseBF3KeyBinding.GadgetOne_Color
                _key._stateON = _mseBF3KeyBinding.GadgetOne_Color_ON
                _key.keyType = enumTypeKey.ski
                .AddHighLightedKey(_key)

                _key = New mseKeyboard_Key
                _key.msekeyCode = _mseBF3KeyBinding.GadgetTwo_Key
                _key.keycolor = _mseBF3KeyBinding.GadgetTwo_Color
                _key._stateON = _mseBF3KeyBinding.GadgetTwo_Color_ON
                _key.keyType = enumTypeKey.ski
                .AddHighLightedKey(_key)

                _key = New mseKeyboard_Key
                _key.msekeyCode = _mseBF3KeyBinding.Grenade_Key
                _key.keycolor = _mseBF3KeyBinding.Grenade_Color
                _key._stateON = _mseBF3KeyBinding.Grenade_Color_ON
                _key.keyType = enumTypeKey.ski
                .AddHighLightedKey(_key)

                _key = New mseKeyboard_Key
                _key.msekeyCode = _mseBF3KeyBinding.Knife_Key
                _key.keycolor = _mseBF3KeyBinding.Knife_Color
                _key._stateON = _mseBF3KeyBinding.Knife_Color_ON
                _key.keyType = enumTypeKey.ski
                .AddHighLightedKey(_key)

                _key = New mseKeyboard_Key
                _key.msekeyCode = _mseBF3UserOptions.Macro_Aim_Key
                _key.keycolor = _mseBF3UserOptions.Macro_Aim_Color
                _key._stateON = _mseBF3UserOptions.Macro_Aim_Color_ON
                _key.keyType = enumTypeKey.submacro
                .AddHighLightedKey(_key)

                _key = New mseKeyboard_Key
                _key.msekeyCode = _mseBF3UserOptions.Macro_Autoburst1_Key
                _key.keycolor = _mseBF3UserOptions.Macro_Autoburst1_Color
                _key._stateON = _mseBF3UserOptions.Macro_Autoburst1_Color_ON
                _key.keyType = enumTypeKey.submacro
                .AddHighLightedKey(_key)

                _key = New mseKeyboard_Key
                _key.msekeyCode = _mseBF3UserOptions.Macro_Autoburst2_Key
                _key.keycolor = _mseBF3UserOptions.Macro_Autoburst2_Color
                _key._stateON = _mseBF3UserOptions.Macro_Autoburst2_Color_ON

                _key.keyType = enumTypeKey.submacro
                .AddHighLightedKey(_key)

                _key = New mseKeyboard_Key
                _key.msekeyCode = _mseBF3UserOptions.Macro_Expert_Key
                _key.keycolor = _mseBF3UserOptions.Macro_Expert_Color
                _key._stateON = _mseBF3UserOptions.Macro_Expert_Color_ON
                _key.keyType = enumTypeKey.submacro
                .AddHighLightedKey(_key)

                _key = New mseKeyboard_Key
                _key.msekeyCode = _mseBF3UserOptions.Macro_Normal_Key
                _key.keycolor = _mseBF3UserOptions.Macro_Normal_Color
                _key._stateON = _mseBF3UserOptions.Macro_Normal_Color_ON
                _key.keyType = enumTypeKey.submacro
                .AddHighLightedKey(_key)

                _key = New mseKeyboard_Key
                _key.msekeyCode = _mseBF3UserOptions.Macro_NormalBurst_Key
                _key.keycolor = _mseBF3UserOptions.Macro_NormalBurst_Color
                _key._stateON = _mseBF3UserOptions.Macro_NormalBurst_Color_ON
                _key.keyType = enumTypeKey.submacro
                .AddHighLightedKey(_key)

                _key = New mseKeyboard_Key
                _key.msekeyCode = _mseBF3UserOptions.Macro_OneKeyStart_Key
                _key.keycolor = _mseBF3UserOptions.Macro_OneKeyStart_Color
                _key._stateON = _mseBF3UserOptions.Macro_OneKeyStart_Color_ON
                _key.keyType = enumTypeKey.submacro
                .AddHighLightedKey(_key)

                _key = New mseKeyboard_Key
                _key.msekeyCode = _mseBF3UserOptions.Keyboard_FireButton_Key
                _key.keycolor = _mseBF3UserOptions.Keyboard_FireButton_Color
                _key._stateON = _mseBF3UserOptions.Keyboard_FireButton_Color_ON
                _key.keyType = enumTypeKey.submacro
                .AddHighLightedKey(_key)

                _key = New mseKeyboard_Key
                _key.msekeyCode = _mseBF3AutoSpotMacro.AutoSpot_Key
                _key.keycolor = _mseBF3AutoSpotMacro.Autospot_Color
                _key._stateON = _mseBF3AutoSpotMacro.Autospot_Color_ON
                _key.keyType = enumTypeKey.submacro
                .AddHighLightedKey(_key)

                _key = New mseKeyboard_Key
                _key.msekeyCode = _mseBF3ReviveMacro.Revive_Key
                _key.keycolor = _mseBF3ReviveMacro.Revive_Color
                _key._stateON = _mseBF3ReviveMacro.Revive_Color_ON
                _key.keyType = enumTypeKey.submacro
                .AddHighLightedKey(_key)

                _key = New mseKeyboard_Key
                _key.msekeyCode = _mseBF3TurnMacro.Turn_Key
                _key.keycolor = _mseBF3TurnMacro.Turn_Color
                _key._stateON = _mseBF3TurnMacro.Turn_Color_ON
                _key.keyType = enumTypeKey.submacro
                .AddHighLightedKey(_key)

                _key = New mseKeyboard_Key
                _key.msekeyCode = _mseBF3KeyBinding.Grenade_Key2
                _key.keycolor = _mseBF3KeyBinding.Grenade_Color2
                _key._stateON = _mseBF3KeyBinding.Grenade2_Color_ON
                _key.keyType = enumTypeKey.action
                .AddHighLightedKey(_key)

                _key = New mseKeyboard_Key
                _key.msekeyCode = _mseBF3KeyBinding.Knife_Key2
                _key.keycolor = _mseBF3KeyBinding.Knife_Color2
                _key._stateON = _mseBF3KeyBinding.Knife2_Color_ON
                _key.keyType = enumTypeKey.action
                .AddHighLightedKey(_key)

                _key = New mseKeyboard_Key
                _key.msekeyCode = _mseBF3KeyBinding.Crouch_Key
                _key.keycolor = _mseBF3KeyBinding.Crouch_Color
                _key._stateON = _mseBF3KeyBinding.Crouch_Color_ON
                _key.keyType = enumTypeKey.action
                .AddHighLightedKey(_key)

                _key = New mseKeyboard_Key
                _key.msekeyCode = _mseBF3KeyBinding.Prone_Key
                _key.keycolor = _mseBF3KeyBinding.Prone_Color
                _key._stateON = _mseBF3KeyBinding.Prone_Color_ON
                _key.keyType = enumTypeKey.action
                .AddHighLightedKey(_key)

                _key = New mseKeyboard_Key
                _key.msekeyCode = _mseBF3KeyBinding.Reload_Key
                _key.keycolor = _mseBF3KeyBinding.Reload_Color
                _key._stateON = _mseBF3KeyBinding.Reload_Color_ON
                _key.keyType = enumTypeKey.action
                .AddHighLightedKey(_key)

                _key = New mseKeyboard_Key
                _key.msekeyCode = _mseBF3KeyBinding.FireMode_Key
                _key.keycolor = _mseBF3KeyBinding.FireMode_Color
                _key._stateON = _mseBF3KeyBinding.FireMode_Color_ON
                _key.keyType = enumTypeKey.action
                .AddHighLightedKey(_key)

                _key = New mseKeyboard_Key
                _key.msekeyCode = _mseBF3KeyBinding.GasMask_Key
                _key.keycolor = _mseBF3KeyBinding.GasMask_Color
                _key._stateON = _mseBF3KeyBinding.GasMask_Color_ON
                _key.keyType = enumTypeKey.action
                .AddHighLightedKey(_key)

                _key = New mseKeyboard_Key
                _key.msekeyCode = _mseBF3KeyBinding.EAction_Key
                _key.keycolor = _mseBF3KeyBinding.EAction_Color
                _key._stateON = _mseBF3KeyBinding.EAction_Color_ON
                _key.keyType = enumTypeKey.action
                .AddHighLightedKey(_key)

                _key = New mseKeyboard_Key
                _key.msekeyCode = _mseBF3KeyBinding.ScoreBoard_Key
                _key.keycolor = _mseBF3KeyBinding.ScoreBoard_Color
                _key._stateON = _mseBF3KeyBinding.Scoreboard_Color_ON
                _key.keyType = enumTypeKey.action
                .AddHighLightedKey(_key)

                _key = New mseKeyboard_Key
                _key.msekeyCode = _mseBF3KeyBinding.Menu_Key
                _key.keycolor = _mseBF3KeyBinding.Menu_Color
                _key._stateON = _mseBF3KeyBinding.Menu_Color_ON
                _key.keyType = enumTypeKey.action
                .AddHighLightedKey(_key)

                _key = New mseKeyboard_Key
                _key.msekeyCode = _mseBF3KeyBinding.MapZoom_Key
                _key.keycolor = _mseBF3KeyBinding.MapZoom_Color
                _key._stateON = _mseBF3KeyBinding.MapZoom_Color_ON
                _key.keyType = enumTypeKey.action
                .AddHighLightedKey(_key)

                _key = New mseKeyboard_Key
                _key.msekeyCode = _mseBF3KeyBinding.FullMap_Key
                _key.keycolor = _mseBF3KeyBinding.FullMap_Color
                _key._stateON = _mseBF3KeyBinding.FullMap_Color_ON
                _key.keyType = enumTypeKey.action
                .AddHighLightedKey(_key)

                _key = New mseKeyboard_Key
                _key.msekeyCode = _mseBF3KeyBinding.SteadyScope_Key
                _key.keycolor = _mseBF3KeyBinding.SteadyScope_Color
                _key._stateON = _mseBF3KeyBinding.SteadyScope_Color_ON
                _key.keyType = enumTypeKey.action
                .AddHighLightedKey(_key)

                _key = New mseKeyboard_Key
                _key.msekeyCode = _mseBF3KeyBinding.Jump_Key
                _key.keycolor = _mseBF3KeyBinding.Jump_Color
                _key._stateON = _mseBF3KeyBinding.Jump_Color_ON
                _key.keyType = enumTypeKey.action
                .AddHighLightedKey(_key)

                _key = New mseKeyboard_Key
                _key.msekeyCode = _mseBF3KeyBinding.Debug_Key
                _key.keycolor = _mseBF3KeyBinding.Debug_Color
                _key._stateON = _mseBF3KeyBinding.Debug_Color_ON
                _key.keyType = enumTypeKey.debug
                .AddHighLightedKey(_key)

                _key = New mseKeyboard_Key
                _key.msekeyCode = _mseBF3KeyBinding.Debug_Modifier_Key
                _key.keycolor = _mseBF3KeyBinding.Debug_Modifier_Color
                _key._stateON = _mseBF3KeyBinding.Debug_Modifier_Color_ON
                _key.keyType = enumTypeKey.debug
                .AddHighLightedKey(_key)

                _key = New mseKeyboard_Key
                _key.msekeyCode = _mseBF3KeyBinding.Debug_Close_Key
                _key.keycolor = _mseBF3KeyBinding.Debug_Close_Color
                _key._stateON = _mseBF3KeyBinding.Debug_Close_Color_ON
                _key.keyType = enumTypeKey.debug
                .AddHighLightedKey(_key)

                ' Copies the keyboard's finished highlight list onto this control and into both
                ' key labels, so the class and loadout labels work from the same key set as the
                ' keyboard.
                _HighLightedKey = .HighLightedKey

                Mse_control_selectedclass1.lbl_class_key._KeyHighlighted = .HighLightedKey
                Mse_control_selectedloadout1.lbl_loadout_key._KeyHighlighted = .HighLightedKey

            End With

        Catch ex As Exception

        End Try

    End Sub

#Region "Class Details Controls Events"

    ''' <summary>
    ''' Stopping the timer first keeps a slow tick from overlapping the next; the timer is started
    ''' again at the end only while the current slide is unfinished.
    ''' </summary>
    Private Sub TimerAnimationSelectedClass_Tick(sender As Object, e As EventArgs) Handles TimerAnimationSelectedClass.Tick

        Try

            TimerAnimationSelectedClass.Stop()

            ' *** PROCESS ANIMATION ******************************
            If _animationmode_class = AnimationMode.show Then
                ' Halves the step until one more step stops at least one step short of xFinal, or
                ' the step is 1. From -349 at 100: -249, -149, -99, -49, -24, -12, -6, 0, 3, 6,
                ' then steps of 1 to land exactly on 10.
                While Me.Mse_control_selectedclass1.Location.X + _speed_class > xFinal - _speed_class And Not _speed_class = 1
                    _speed_class \= 2
                End While
                ' Below xFinal the panel moves one step; once it reaches xFinal the else branch
                ' finishes the show and the flag stops further ticks.
                If Mse_control_selectedclass1.Location.X < xFinal Then
                    Mse_control_selectedclass1.Location = New Point(Mse_control_selectedclass1.Location.X + _speed_class, Mse_control_selectedclass1.Location.Y)
                Else
                    Mse_control_selectedclass1._mse_lightON = True
                    Mse_control_selectedclass1.Invalidate()

                    ' The loadout container gets this class's macros only after the panel has
                    ' arrived; its animation's end event then picks the first loadout.
                    LoadLoadoutMacros()
                    Mse_container_loadouts1.PlayAnimationLoadouts()
                    endAnimationShow_class = True
                End If
                If Not endAnimationShow_class Then
                    TimerAnimationSelectedClass.Start()
                End If
            ElseIf _animationmode_class = AnimationMode.hide Then
                ' Mirror image of the show case: the step halves as the panel nears xInitial, so
                ' it ends exactly at -349 instead of passing it.
                While Me.Mse_control_selectedclass1.Location.X - _speed_class < xInitial + _speed_class And Not _speed_class = 1
                    _speed_class \= 2
                End While
                If Mse_control_selectedclass1.Location.X > xInitial Then
                    Mse_control_selectedclass1.Location = New Point(Mse_control_selectedclass1.Location.X - _speed_class, Mse_control_selectedclass1.Location.Y)
                Else
                    ' Marks the hide as done and immediately calls PlayAnimationSelectedClass,
                    ' which sees x is no longer xFinal and starts the show; that call has already
                    ' restarted the timer.
                    endAnimationHide_class = True
                    PlayAnimationSelectedClass()
                End If
                If Not endAnimationHide_class Then
                    TimerAnimationSelectedClass.Start()
                End If
            End If

        Catch ex As Exception

        End Try

    End Sub

#End Region

#Region "Loadout Container Events"

    ''' <summary>
    ''' Raised when the loadout container's animation ends: marks its first control as selected and
    ''' shows that macro. An empty container makes Controls(0) throw, which is caught, so no loadout
    ''' panel or keyboard appears.
    ''' </summary>
    Private Sub Mse_container_loadouts1_EndAnimation_Loadouts() Handles Mse_container_loadouts1.EndAnimation_Loadouts

        Try

            ' Assumes every child of the container is a loadout control; only the first one is
            ' marked, and the others keep their current selected state.
            CType(Me.Mse_container_loadouts1.Controls(0), mse_control_loadout_BF3).isSelected = True
            Mse_control_selectedloadout1._loadoutmacro = CType(Me.Mse_container_loadouts1.Controls(0), mse_control_loadout_BF3)._loadoutmacro
            Mse_control_selectedloadout1._mse_lightON = False
            Mse_control_selectedloadout1.Invalidate()

            PlayAnimationSelectedLoadout()

        Catch ex As Exception

        End Try

    End Sub
    ''' <summary>
    ''' Marks only the container control whose macro Id equals the chosen macro's Id, redraws each
    ''' one, then shows the chosen macro in the loadout panel.
    ''' </summary>
    Private Sub Mse_container_loadouts1_Select_Loadout(value As MseService.mseBF3MacroDto) Handles Mse_container_loadouts1.Select_Loadout

        Try

            For Each Loadout In Me.Mse_container_loadouts1.Controls
                ' Each control is invalidated so its selected or unselected look is repainted at
                ' once.
                CType(Loadout, mse_control_loadout_BF3).isSelected = If(CType(Loadout, mse_control_loadout_BF3)._loadoutmacro.Id = value.Id, True, False)
                CType(Loadout, mse_control_loadout_BF3).Invalidate()
            Next

            Mse_control_selectedloadout1._loadoutmacro = value

            _selectedLoadout = value

            ' If the panel is already shown, this slides it out and back in with the new macro, in
            ' the same way as a class change.
            PlayAnimationSelectedLoadout()

        Catch ex As Exception

        End Try

    End Sub

#End Region

#Region "Loadout Property Controls Events"

    ''' <summary>
    ''' Loadout counterparts of the class animation flags and speed; endAnimationShow_loadout is
    ''' public, so other code can read whether the loadout panel has finished arriving.
    ''' </summary>
    Dim endAnimationHide_loadout As Boolean = True
    Public endAnimationShow_loadout As Boolean = True
    Dim _speed_loadout As Integer = 20
    Dim _animationmode_loadout As AnimationMode = AnimationMode.show

    Dim yFinal_loadout As Integer = 241

    ''' <summary>
    ''' Same direction rule as the class animation: at xFinal the panel hides, at any other x it
    ''' prepares the new macro and shows. The hide does not invalidate the panel, so its unlit look
    ''' shows only at its next repaint.
    ''' </summary>
    Public Sub PlayAnimationSelectedLoadout()

        Try

            TimerAnimationSelectedLoadout.Interval = 1

            If Mse_control_selectedloadout1.Location.X = xFinal Then

                _speed_loadout = 100
                endAnimationHide_loadout = False
                _animationmode_loadout = AnimationMode.hide
                Mse_control_selectedloadout1._mse_lightON = False

            Else

                ' Reads the first user-settings entry; if there is none, this throws before the
                ' timer starts, so the panel never slides in.
                If CType(ParentForm, mse_Main_1024).clientUser.mseUserSettings(0).Sound_Interface Then
                    Mse_LocalDB.AudioProvider.Sound.PlayResource("ArrowClickFXLow", False, False)
                End If

                _speed_loadout = 100
                endAnimationShow_loadout = False
                Mse_control_selectedloadout1.InitClientValues()
                ' The keyboard's selected key and hover label are set before the slide so they
                ' already match the macro when the keyboard appears. The label text is the Keys
                ' enum name of the code, for example 65 shows as A, and a code with no name shows
                ' as its number.
                Mse_control_Keyboard1._selectedKey = Mse_control_selectedloadout1._loadoutmacro.Loadout_Key
                Mse_control_Keyboard1.lblKey_Hover.Text = CType(Mse_control_selectedloadout1._loadoutmacro.Loadout_Key, System.Windows.Forms.Keys).ToString
                Mse_control_Keyboard1.lbl_key_type.Text = enumTypeKey.macro.ToString
                _animationmode_loadout = AnimationMode.show

            End If

            TimerAnimationSelectedLoadout.Start()

        Catch ex As Exception

        End Try

    End Sub
    ''' <summary>
    ''' Same stepping and halving as the class tick, using the loadout panel and speed; from
    ''' xInitial at 100 it passes through the same positions and stops exactly on 10.
    ''' </summary>
    Private Sub TimerAnimationSelectedLoadout_Tick(sender As Object, e As EventArgs) Handles TimerAnimationSelectedLoadout.Tick

        Try

            TimerAnimationSelectedLoadout.Stop()

            ' *** PROCESS ANIMATION ******************************
            If _animationmode_loadout = AnimationMode.show Then
                While Me.Mse_control_selectedloadout1.Location.X + _speed_loadout > xFinal - _speed_loadout And Not _speed_loadout = 1
                    _speed_loadout \= 2
                End While
                If Mse_control_selectedloadout1.Location.X < xFinal Then
                    Mse_control_selectedloadout1.Location = New Point(Mse_control_selectedloadout1.Location.X + _speed_loadout, Mse_control_selectedloadout1.Location.Y)
                Else
                    Mse_control_selectedloadout1._mse_lightON = True
                    Mse_control_selectedloadout1.Invalidate()
                    endAnimationShow_loadout = True
                    ' The keyboard is filled and shown only when the loadout panel has fully
                    ' arrived; the parent's configure menu is then made visible as the last step
                    ' of the whole chain.
                    LoadKeyboardControl()
                    Mse_control_Keyboard1.PlayAnimationShowKeys()
                    Mse_control_Keyboard1.Visible = True
                    CType(ParentForm, mse_Main_1024)._local_subMenu_Configure_BF3.mnuConfigure.Visible = True

                End If
                If Not endAnimationShow_loadout Then
                    TimerAnimationSelectedLoadout.Start()
                End If
            ElseIf _animationmode_loadout = AnimationMode.hide Then
                ' Mirror of the show case toward xInitial; the step halves near the edge, so the
                ' panel stops exactly at -349.
                While Me.Mse_control_selectedloadout1.Location.X - _speed_loadout < xInitial + _speed_loadout And Not _speed_loadout = 1
                    _speed_loadout \= 2
                End While
                If Mse_control_selectedloadout1.Location.X > xInitial Then
                    Mse_control_selectedloadout1.Location = New Point(Mse_control_selectedloadout1.Location.X - _speed_loadout, Mse_control_selectedloadout1.Location.Y)
                Else
                    endAnimationHide_loadout = True
                    ' As with classes, reaching the off-screen position immediately starts the
                    ' show for the macro that was just put on the panel.
                    PlayAnimationSelectedLoadout()
                End If
                If Not endAnimationHide_loadout Then
                    TimerAnimationSelectedLoadout.Start()
                End If
            End If

        Catch ex As Exception

        End Try

    End Sub

#End Region

End Class
