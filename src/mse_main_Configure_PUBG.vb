Imports System.Runtime.InteropServices
Imports System.ServiceModel
Imports System.ComponentModel

''' <summary>
''' Holds the configuration screen together. It loads class, weapon, profile, loadout-macro,
''' key-binding, user-option and sub-macro data from the web service and reacts to class and loadout
''' picks. Each pick runs a chain of slides: the selected-class panel, then the loadouts container,
''' then the selected-loadout panel, then the on-screen keyboard filled with the bound keys. The
''' parent form must be mse_Main_1024, because nearly every method casts ParentForm to it for the
''' client user and the shared corner images. Every method catches and discards exceptions, so a
''' failing step stops there and leaves earlier state in place.
''' </summary>
Public Class mse_main_Configure_PUBG
    Inherits System.Windows.Forms.UserControl

    REM ---------Class local variable
    Private _selectedprofile, _loadoutmacros
    ''' <summary>
    ''' The Load methods replace these fields as whole objects. SelectClass reads the profiles and
    ''' macros. LoadKeyboardControl reads the key binding, user options and both sub-macro objects,
    ''' so those loads must have finished before a selection animates.
    ''' </summary>
    Public _msePUBGProfiles As MseService.ArrayOfMsePUBGProfileDto
    Public _msePUBGKeyBinding As MseService.msePUBGKeyBindingDto
    Public _msePUBGMacros As MseService.ArrayOfMsePUBGMacroDto
    Public _msePUBGClasses As MseService.ArrayOfMsePUBGClassDto
    Public _msePUBGWeapons As MseService.ArrayOfMsePUBGWeaponDto
    Public _msePUBGUserOptions As MseService.msePUBGUserOptionDto
    ''' <summary>
    ''' SelectClass compares this by reference to skip a repeat pick of the same class object. It
    ''' starts as Nothing, so the first selection always animates.
    ''' </summary>
    Public _selectedclass As MseService.msePUBGClassDto = Nothing
    Public _msePUBGBunnyhopMacro As MseService.msePUBGBunnyHopDto
    Public _msePUBGTurnMacro As MseService.msePUBGTurnMacroDto
    ''' <summary>
    ''' Set by the Select_Loadout handler. The automatic first-loadout pick in EndAnimation_Loadouts
    ''' does not change it.
    ''' </summary>
    Public _selectedLoadout As MseService.msePUBGMacroDto = Nothing
    ''' <summary>
    ''' Copied from the keyboard control at the end of LoadKeyboardControl, after every bound key
    ''' has been added.
    ''' </summary>
    Public _HighLightedKey As List(Of mseKeyboard_Key)
    Dim _control_loadout_y1 As Integer = 11
    Dim _control_loadout_y2 As Integer = 127
    Dim _control_loadout_padding As Integer = 14
    Dim _control_loadout_collections As New List(Of mse_control_loadout_PUBG)
    Friend WithEvents _local_selectedclass_control As mse_control_selectedclass_PUBG

    Private Const CS_DROPSHADOW As Integer = &H20000
    ''' <summary>
    ''' Both flags are True while idle. Starting a slide sets one False, and the tick handler
    ''' restarts the timer until that flag is True again.
    ''' </summary>
    Dim endAnimationHide_class As Boolean = True
    Dim endAnimationShow_class As Boolean = True

    ''' <summary>
    ''' Takes the base creation parameters and ORs one extra extended-style bit into ExStyle. The Or
    ''' keeps every style the base class already set, and the window handle is created with the
    ''' combined value.
    ''' </summary>
    Protected Overrides ReadOnly Property CreateParams As CreateParams
        Get
            Dim p As CreateParams = MyBase.CreateParams
            p.ExStyle = p.ExStyle Or &H2000000
            Return p
        End Get
    End Property

#Region "Start up and initialize Items procedures"
    ''' <summary>
    ''' Pixels moved per tick by the selected-class panel. It is set to 100 when a slide starts and
    ''' halved with integer division as the panel nears its target, so the last steps are one pixel.
    ''' </summary>
    Private _speed_class As Integer = 20
    ''' <summary>
    ''' Direction of the class slide, read by the tick handler and set by
    ''' PlayAnimationSelectedClass.
    ''' </summary>
    Dim _animationmode_class As AnimationMode = AnimationMode.show
    ''' <summary>
    ''' xFinal and xInitial are the on-screen and parked X positions for both the selected-class and
    ''' selected-loadout panels. Both panels are 285 wide in the designer, so at -349 their right
    ''' edge sits at -64, fully left of this control.
    ''' </summary>
    Dim xFinal As Integer = 10
    Dim xInitial As Integer = -349
    Dim yFinal_class As Integer = 241

    ''' <summary>
    ''' InitializeComponent creates the child controls, and Init_mse_main_devices then hides them
    ''' all. Nothing shows until EndMainAnimation makes the children visible.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
        Me.SetStyle(CType(0, ControlStyles), True)
        Me.UpdateStyles()
        Init_mse_main_devices()
    End Sub

    ''' <summary>
    ''' Makes the background transparent and hides every direct child control.
    ''' </summary>
    Private Sub Init_mse_main_devices()
        Try
            Me.BackColor = Color.Transparent

            For Each ctl As Control In Controls
                ctl.Visible = False
            Next
        Catch ex As Exception

        End Try

    End Sub
    ''' <summary>
    ''' Runs after the parent's main animation has ended. Both selected panels are parked at
    ''' xInitial, so their first slide takes the show branch. The client user goes to the keyboard,
    ''' all service data is loaded, and every child is shown except the keyboard, which appears only
    ''' when a loadout panel finishes sliding in.
    ''' </summary>
    Public Sub EndMainAnimation()

        Try
            Mse_control_selectedclass1.Location = New System.Drawing.Point(xInitial, Mse_control_selectedclass1.Location.Y)
            Mse_control_selectedloadout1.Location = New System.Drawing.Point(xInitial, Mse_control_selectedloadout1.Location.Y)

            Mse_control_Keyboard1._clientUser = CType(Me.ParentForm, mse_Main_1024).clientUser

            ' LoadClasses runs first because it also gives the child panels their corner images
            ' and class list. The other loads only fill fields that SelectClass and
            ' LoadKeyboardControl read later. Each load catches its own exceptions, so one failure
            ' does not stop the ones after it.
            LoadClasses()
            LoadWeapons()
            LoadProfiles()
            LoadMacros()
            LoadKeybinding()
            LoadUserOptions()
            LoadSubMacros()

            ' An exception before this point, such as the ParentForm cast failing, skips this loop
            ' and leaves every child hidden.
            For Each ctl As Control In Controls
                ctl.Visible = True
            Next

            Mse_control_Keyboard1.Visible = False
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Does the same parking and reloading as EndMainAnimation, but only when the parent reports
    ''' endAnimationMain_Next. It leaves child visibility as it is.
    ''' </summary>
    Public Sub InitClientValues()
        Try
            If CType(Me.ParentForm, mse_Main_1024).endAnimationMain_Next Then
                Mse_control_selectedclass1.Location = New System.Drawing.Point(xInitial, Mse_control_selectedclass1.Location.Y)
                Mse_control_selectedloadout1.Location = New System.Drawing.Point(xInitial, Mse_control_selectedloadout1.Location.Y)

                Mse_control_Keyboard1._clientUser = CType(Me.ParentForm, mse_Main_1024).clientUser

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
    ''' Fetches the bunny-hop and turn macro objects for the client user. LoadKeyboardControl reads
    ''' one highlighted key from each.
    ''' </summary>
    Private Sub LoadSubMacros()
        Dim _proxy As MseService.WebServiceSoapClient = Nothing
        Try
            _proxy = New MseService.WebServiceSoapClient

            _msePUBGBunnyhopMacro = _proxy.getmsePUBGBunnyHopMacro(CType(Me.ParentForm, mse_Main_1024).clientUser)
            _msePUBGTurnMacro = _proxy.getmsePUBGTurnMacro(CType(Me.ParentForm, mse_Main_1024).clientUser)
            _proxy.Close()
        Catch ex As Exception
            If _proxy IsNot Nothing Then _proxy.Abort()

        End Try
    End Sub
#End Region

    ''' <summary>
    ''' Selects the first loaded class. If the list is Nothing or empty, the indexing throws and
    ''' nothing is selected.
    ''' </summary>
    Public Sub initClass()
        Try
            SelectClass(_msePUBGClasses(0))
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Sets the paint quality options on the Graphics object. The Finally makes sure base painting
    ''' runs even if setting them throws.
    ''' </summary>
    Protected Overrides Sub OnPaint(ByVal e As PaintEventArgs)

        Try
            Dim g2d As Graphics = e.Graphics
            g2d.SmoothingMode = Drawing2D.SmoothingMode.HighQuality
            g2d.CompositingQuality = Drawing2D.CompositingQuality.HighSpeed

        Catch ex As Exception

        Finally
            MyBase.OnPaint(e)
        End Try
    End Sub
    ''' <summary>
    ''' Fetches the class list, then copies the parent form's four corner images into the class list
    ''' panel, the selected-loadout panel and the selected-class panel. Each panel's
    ''' InitClientValues is called after its corners are set.
    ''' </summary>
    Public Sub LoadClasses()
        Dim _proxy As MseService.WebServiceSoapClient = Nothing
        Try

            _proxy = New MseService.WebServiceSoapClient

            _msePUBGClasses = _proxy.getmsePUBGClass(CType(Me.ParentForm, mse_Main_1024).clientUser)
            _proxy.Close()

            Dim _mainForm As mse_Main_1024 = CType(Me.ParentForm, mse_Main_1024)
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

            ' The class list is handed over only after the panels are set up, and SetClassImages
            ' runs last so it sees the new list. If the service call fails, all of this is
            ' skipped.
            Mse_control_classes1.mse_classes = _msePUBGClasses
            Mse_control_classes1.SetClassImages()

        Catch ex As Exception
            If _proxy IsNot Nothing Then _proxy.Abort()

        End Try
    End Sub
    ''' <summary>
    ''' Each loader opens a new service client, fetches one data set for the client user into its
    ''' field, and closes the client. On an exception the field keeps whatever it held before.
    ''' </summary>
    Public Sub LoadWeapons()
        Dim _proxy As MseService.WebServiceSoapClient = Nothing
        Try
            _proxy = New MseService.WebServiceSoapClient

            _msePUBGWeapons = _proxy.getmsePUBGWeapon(CType(Me.ParentForm, mse_Main_1024).clientUser)
            _proxy.Close()
        Catch ex As Exception
            If _proxy IsNot Nothing Then _proxy.Abort()

        End Try
    End Sub
    ''' <summary>
    ''' SelectClass matches profiles to classes by Class_Id, and LoadKeyboardControl highlights
    ''' every profile's class key.
    ''' </summary>
    Public Sub LoadProfiles()
        Dim _proxy As MseService.WebServiceSoapClient = Nothing
        Try
            _proxy = New MseService.WebServiceSoapClient

            _msePUBGProfiles = _proxy.getmsePUBGProfile(CType(Me.ParentForm, mse_Main_1024).clientUser)
            _proxy.Close()
        Catch ex As Exception
            If _proxy IsNot Nothing Then _proxy.Abort()

        End Try
    End Sub
    ''' <summary>
    ''' Holds the loadout macros of every profile. SelectClass filters them by IdProfile for the
    ''' chosen class.
    ''' </summary>
    Public Sub LoadMacros()
        Dim _proxy As MseService.WebServiceSoapClient = Nothing
        Try
            _proxy = New MseService.WebServiceSoapClient

            _msePUBGMacros = _proxy.getmsePUBGMacro(CType(Me.ParentForm, mse_Main_1024).clientUser)
            _proxy.Close()
        Catch ex As Exception
            If _proxy IsNot Nothing Then _proxy.Abort()

        End Try
    End Sub
    ''' <summary>
    ''' Supplies the movement, gear, action and debug keys that LoadKeyboardControl highlights.
    ''' </summary>
    Public Sub LoadKeybinding()
        Dim _proxy As MseService.WebServiceSoapClient = Nothing
        Try
            _proxy = New MseService.WebServiceSoapClient

            _msePUBGKeyBinding = _proxy.getmsePUBGKeyBinding(CType(Me.ParentForm, mse_Main_1024).clientUser)

            _proxy.Close()
        Catch ex As Exception
            If _proxy IsNot Nothing Then _proxy.Abort()

        End Try
    End Sub
    ''' <summary>
    ''' Supplies the aim, burst, mode, one-key-start and fire-button keys that are highlighted as
    ''' sub-macros.
    ''' </summary>
    Public Sub LoadUserOptions()
        Dim _proxy As MseService.WebServiceSoapClient = Nothing
        Try
            _proxy = New MseService.WebServiceSoapClient

            _msePUBGUserOptions = _proxy.getmsePUBGUserOption(CType(Me.ParentForm, mse_Main_1024).clientUser)

            _proxy.Close()
        Catch ex As Exception
            If _proxy IsNot Nothing Then _proxy.Abort()

        End Try
    End Sub
    ''' <summary>
    ''' Looks up the class's profile and that profile's loadout macros, gives them to the
    ''' selected-class panel and starts the class slide. The rest of the chain (loadouts, selected
    ''' loadout, keyboard) follows from the end of that slide. A class with no matching data throws
    ''' and leaves the current selection unchanged.
    ''' </summary>
    Public Sub SelectClass(ByVal _class As MseService.msePUBGClassDto)
        Try
            ' If the keyboard's key animation has not finished, its timer is disabled so that it
            ' stops where it is while the class changes.
            If Mse_control_Keyboard1.endAnimationShowKeys = False Then
                Mse_control_Keyboard1.TimerAnimationShowKeys.Enabled = False
            End If

            ' Reference comparison: clicking the class object that is already selected does
            ' nothing. A different object with equal contents still triggers a reselect.
            If _class IsNot _selectedclass Then

                ' _selectedprofile is declared without a type, so it is Object and .Id is resolved
                ' late. FirstOrDefault gives Nothing when no profile has this class Id; reading
                ' .Id then throws, and the catch exits before the panel or _selectedclass change.
                _selectedprofile = (From q In _msePUBGProfiles Where q.Class_Id = _class.Id Select q).FirstOrDefault

                ' Stored for LoadLoadoutMacros and LoadKeyboardControl, which run only after the
                ' class panel finishes sliding in.
                _loadoutmacros = (From q In _msePUBGMacros Where q.IdProfile = _selectedprofile.Id Select q).ToList

                With Mse_control_selectedclass1
                    .selectedProfile = _selectedprofile
                    .selectedclass = _class
                End With

                PlayAnimationSelectedClass()
                _selectedclass = _class
            End If
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' DoubleBuffered is a protected property, so it is set through reflection on each direct
    ''' child; nested controls are not reached. The inner Try lets one failing control be skipped
    ''' without stopping the others.
    ''' </summary>
    Private Sub mse_main_devices_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            Dim doubleBufferPropertyInfo As Reflection.PropertyInfo = GetType(Control).GetProperty("DoubleBuffered", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic)
            For Each ctrl As Control In Controls
                Try
                    doubleBufferPropertyInfo.SetValue(ctrl, True, Nothing)
                Catch ex As Exception

                End Try
            Next
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Forwards a click in the class list to SelectClass, which ignores a repeat pick of the
    ''' current class.
    ''' </summary>
    Private Sub Mse_control_classes1_Class_Click(ByVal _class As MseService.msePUBGClassDto) Handles Mse_control_classes1.Class_Click
        Try
            SelectClass(_class)
        Catch ex As Exception

        End Try
    End Sub
#Region "Fade In Out Selected Class Control Locations"
    ''' <summary>
    ''' Starts the class slide with a speed of 100, choosing the direction from where the panel is.
    ''' From xFinal the panel slides out; when that ends, the tick handler calls this method again,
    ''' which then finds the panel away from xFinal and slides it back in. A class change is
    ''' therefore an out-then-in pair.
    ''' </summary>
    Public Sub PlayAnimationSelectedClass()
        Try

            TimerAnimationSelectedClass.Interval = 1
            ' Only an exact xFinal counts as shown. A call while the panel is mid-slide or parked
            ' takes the show branch.
            If Mse_control_selectedclass1.Location.X = xFinal Then

                _speed_class = 100
                endAnimationHide_class = False
                ' The loadout panel jumps off-screen at once instead of sliding. It returns only
                ' after the new class's loadouts have animated.
                Mse_control_selectedloadout1.Location = New System.Drawing.Point(xInitial, Mse_control_selectedloadout1.Location.Y)

                _animationmode_class = AnimationMode.hide
                Mse_control_selectedclass1._mse_lightON = False
                Mse_control_selectedclass1.Invalidate()
            Else

                _speed_class = 100
                endAnimationShow_class = False
                ' The panel's content is loaded before it slides in, so it arrives showing the new
                ' class. Its light stays off until the tick handler finishes the slide.
                Mse_control_selectedclass1.LoadClass()

                _animationmode_class = AnimationMode.show
            End If
            TimerAnimationSelectedClass.Start()
        Catch ex As Exception

        End Try
    End Sub
#End Region
    ''' <summary>
    ''' Gives the loadouts container the weapon list and the selected profile's loadout macros. The
    ''' class tick handler calls this just before PlayAnimationLoadouts.
    ''' </summary>
    Public Sub LoadLoadoutMacros()
        Try
            With Mse_container_loadouts1
                ._weapons = _msePUBGWeapons
                ._loadoutmacros = _loadoutmacros
            End With
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Calls the keyboard's InitClientValues, then adds one highlighted key per binding, each
    ''' tagged with its category type. At the end it shares the keyboard's HighLightedKey list with
    ''' this control and the two key labels. Any object that failed to load is Nothing, and
    ''' dereferencing it throws; the keys added before that point stay and the final assignments are
    ''' skipped.
    ''' </summary>
    Public Sub LoadKeyboardControl()

        Try
            With Mse_control_Keyboard1
                .InitClientValues()
                AddHighLightedKeys(Mse_control_Keyboard1, _msePUBGProfiles, _loadoutmacros, _msePUBGKeyBinding, _msePUBGUserOptions, _msePUBGBunnyhopMacro, _msePUBGTurnMacro)

                ' Read after every key has been added, so the field and both labels get the
                ' complete highlight set.
                _HighLightedKey = .HighLightedKey

                Mse_control_selectedclass1.lbl_class_key._KeyHighlighted = .HighLightedKey
                Mse_control_selectedloadout1.lbl_loadout_key._KeyHighlighted = .HighLightedKey
            End With
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Hands every bound PUBG key to _target.AddHighLightedKey, each tagged with its category type:
    ''' the on-screen keyboard here and in the live window's key window, and the key-binding page.
    ''' </summary>
    Public Shared Sub AddHighLightedKeys(ByVal _target As Object, ByVal _msePUBGProfiles As MseService.ArrayOfMsePUBGProfileDto, ByVal _loadoutmacros As Object,
                                         ByVal _msePUBGKeyBinding As MseService.msePUBGKeyBindingDto, ByVal _msePUBGUserOptions As MseService.msePUBGUserOptionDto,
                                         ByVal _msePUBGBunnyhopMacro As MseService.msePUBGBunnyHopDto, ByVal _msePUBGTurnMacro As MseService.msePUBGTurnMacroDto)
            With _target
                ' Covers every profile, not only the selected one, so every class key is
                ' highlighted under the loadout type.
                For Each _profile As MseService.msePUBGProfileDto In _msePUBGProfiles

                    Dim _mseKeyboard_Key As New mseKeyboard_Key
                    With _mseKeyboard_Key
                        .msekeyCode = _profile.Class_Key
                        .keycolor = _profile.Class_Color
                        ._stateON = _profile.Class_Color_ON
                        .keyType = enumTypeKey.loadout
                    End With
                    .AddHighLightedKey(_mseKeyboard_Key)

                Next

                ' Covers only the selected profile's loadouts, from SelectClass. _loadoutmacros is
                ' an Object, so the loop is late-bound; if no selection has succeeded it is
                ' Nothing and the loop throws.
                For Each _macro In _loadoutmacros
                    Dim _mseKeyboard_Key As New mseKeyboard_Key
                    With _mseKeyboard_Key
                        .msekeyCode = _macro.Loadout_Key
                        .keycolor = _macro.Loadout_Primary_Color
                        ._stateON = _macro.Loadout_Primary_Color_ON
                        .keyType = enumTypeKey.macro
                    End With
                    .AddHighLightedKey(_mseKeyboard_Key)

                Next

                'WASD
                Dim _mseKeyboard_wasd_Key As New mseKeyboard_Key
                ' The four movement keys all take the wasd type, whatever keys they are actually
                ' bound to.
                With _mseKeyboard_wasd_Key
                    .msekeyCode = _msePUBGKeyBinding.Foward_Key
                    .keycolor = _msePUBGKeyBinding.Foward_Color
                    ._stateON = _msePUBGKeyBinding.Foward_Color_ON
                    .keyType = enumTypeKey.wasd
                End With
                .AddHighLightedKey(_mseKeyboard_wasd_Key)

                _mseKeyboard_wasd_Key = New mseKeyboard_Key
                With _mseKeyboard_wasd_Key
                    .msekeyCode = _msePUBGKeyBinding.Backward_Key
                    .keycolor = _msePUBGKeyBinding.Backward_Color
                    ._stateON = _msePUBGKeyBinding.Backward_Color_ON
                    .keyType = enumTypeKey.wasd
                End With
                .AddHighLightedKey(_mseKeyboard_wasd_Key)

                _mseKeyboard_wasd_Key = New mseKeyboard_Key
                With _mseKeyboard_wasd_Key
                    .msekeyCode = _msePUBGKeyBinding.StrafeLeft_Key
                    .keycolor = _msePUBGKeyBinding.StrafeLeft_Color
                    ._stateON = _msePUBGKeyBinding.StrafeLeft_Color_ON
                    .keyType = enumTypeKey.wasd
                End With
                .AddHighLightedKey(_mseKeyboard_wasd_Key)

                _mseKeyboard_wasd_Key = New mseKeyboard_Key
                With _mseKeyboard_wasd_Key
                    .msekeyCode = _msePUBGKeyBinding.StrafeRight_Key
                    .keycolor = _msePUBGKeyBinding.StrafeRight_Color
                    ._stateON = _msePUBGKeyBinding.StrafeRight_Color_ON
                    .keyType = enumTypeKey.wasd
                End With
                .AddHighLightedKey(_mseKeyboard_wasd_Key)

                'Gear
                Dim _mseKeyboard_gear As New mseKeyboard_Key
                ' The five weapon and equipment keys take the type named ski.
                With _mseKeyboard_gear
                    .msekeyCode = _msePUBGKeyBinding.Primary_Key
                    .keycolor = _msePUBGKeyBinding.Primary_Color
                    ._stateON = _msePUBGKeyBinding.Primary_Color_ON
                    .keyType = enumTypeKey.ski
                End With
                .AddHighLightedKey(_mseKeyboard_gear)

                _mseKeyboard_gear = New mseKeyboard_Key
                With _mseKeyboard_gear
                    .msekeyCode = _msePUBGKeyBinding.Secondary_Key
                    .keycolor = _msePUBGKeyBinding.Secondary_Color
                    ._stateON = _msePUBGKeyBinding.Secondary_Color_ON
                    .keyType = enumTypeKey.ski
                End With
                .AddHighLightedKey(_mseKeyboard_gear)

                _mseKeyboard_gear = New mseKeyboard_Key
                With _mseKeyboard_gear
                    .msekeyCode = _msePUBGKeyBinding.SideArm_Key
                    .keycolor = _msePUBGKeyBinding.SideArm_Color
                    ._stateON = _msePUBGKeyBinding.SideArm_Color_ON
                    .keyType = enumTypeKey.ski
                End With
                .AddHighLightedKey(_mseKeyboard_gear)

                _mseKeyboard_gear = New mseKeyboard_Key
                With _mseKeyboard_gear
                    .msekeyCode = _msePUBGKeyBinding.Knife_Key
                    .keycolor = _msePUBGKeyBinding.Knife_Color
                    ._stateON = _msePUBGKeyBinding.Knife_Color_ON
                    .keyType = enumTypeKey.ski
                End With
                .AddHighLightedKey(_mseKeyboard_gear)

                _mseKeyboard_gear = New mseKeyboard_Key
                With _mseKeyboard_gear
                    .msekeyCode = _msePUBGKeyBinding.Grenade_Key
                    .keycolor = _msePUBGKeyBinding.Grenade_Color
                    ._stateON = _msePUBGKeyBinding.Grenade_Color_ON
                    .keyType = enumTypeKey.ski
                End With
                .AddHighLightedKey(_mseKeyboard_gear)

                'sub macro
                Dim _mseKeyboards_Key As New mseKeyboard_Key
                ' The user-option keys, including the keyboard fire button, are all typed as
                ' sub-macros.
                With _mseKeyboards_Key
                    .msekeyCode = _msePUBGUserOptions.Macro_Aim_Key
                    .keycolor = _msePUBGUserOptions.Macro_Aim_Color
                    ._stateON = _msePUBGUserOptions.Macro_Aim_Color_ON
                    .keyType = enumTypeKey.submacro
                End With
                .AddHighLightedKey(_mseKeyboards_Key)

                Dim _mseKeyboards_subKey As New mseKeyboard_Key
                With _mseKeyboards_subKey
                    .msekeyCode = _msePUBGUserOptions.Macro_Autoburst1_Key
                    .keycolor = _msePUBGUserOptions.Macro_Autoburst1_Color
                    ._stateON = _msePUBGUserOptions.Macro_Autoburst1_Color_ON
                    .keyType = enumTypeKey.submacro
                End With
                .AddHighLightedKey(_mseKeyboards_subKey)

                _mseKeyboards_subKey = New mseKeyboard_Key
                With _mseKeyboards_subKey
                    .msekeyCode = _msePUBGUserOptions.Macro_Autoburst2_Key
                    .keycolor = _msePUBGUserOptions.Macro_Autoburst2_Color
                    ._stateON = _msePUBGUserOptions.Macro_Autoburst2_Color_ON
                    .keyType = enumTypeKey.submacro
                End With
                .AddHighLightedKey(_mseKeyboards_subKey)

                _mseKeyboards_subKey = New mseKeyboard_Key
                With _mseKeyboards_subKey
                    .msekeyCode = _msePUBGUserOptions.Macro_Expert_Key
                    .keycolor = _msePUBGUserOptions.Macro_Expert_Color
                    ._stateON = _msePUBGUserOptions.Macro_Expert_Color_ON
                    .keyType = enumTypeKey.submacro
                End With
                .AddHighLightedKey(_mseKeyboards_subKey)

                _mseKeyboards_subKey = New mseKeyboard_Key
                With _mseKeyboards_subKey
                    .msekeyCode = _msePUBGUserOptions.Macro_Normal_Key
                    .keycolor = _msePUBGUserOptions.Macro_Normal_Color
                    ._stateON = _msePUBGUserOptions.Macro_Normal_Color_ON
                    .keyType = enumTypeKey.submacro
                End With
                .AddHighLightedKey(_mseKeyboards_subKey)

                _mseKeyboards_subKey = New mseKeyboard_Key
                With _mseKeyboards_subKey
                    .msekeyCode = _msePUBGUserOptions.Macro_NormalBurst_Key
                    .keycolor = _msePUBGUserOptions.Macro_NormalBurst_Color
                    ._stateON = _msePUBGUserOptions.Macro_NormalBurst_Color_ON
                    .keyType = enumTypeKey.submacro
                End With
                .AddHighLightedKey(_mseKeyboards_subKey)

                _mseKeyboards_subKey = New mseKeyboard_Key
                With _mseKeyboards_subKey
                    .msekeyCode = _msePUBGUserOptions.Macro_OneKeyStart_Key
                    .keycolor = _msePUBGUserOptions.Macro_OneKeyStart_Color
                    ._stateON = _msePUBGUserOptions.Macro_OneKeyStart_Color_ON
                    .keyType = enumTypeKey.submacro
                End With
                .AddHighLightedKey(_mseKeyboards_subKey)

                _mseKeyboards_subKey = New mseKeyboard_Key
                With _mseKeyboards_subKey
                    .msekeyCode = _msePUBGUserOptions.Keyboard_FireButton_Key
                    .keycolor = _msePUBGUserOptions.Keyboard_FireButton_Color
                    ._stateON = _msePUBGUserOptions.Keyboard_FireButton_Color_ON
                    .keyType = enumTypeKey.submacro
                End With
                .AddHighLightedKey(_mseKeyboards_subKey)

                'bunnyhop
                Dim _mseKeyboards_bunnyHopKey As New mseKeyboard_Key
                ' Reads the object from LoadSubMacros. If that call failed, the field is Nothing
                ' and the keys from here on are not added.
                With _mseKeyboards_bunnyHopKey
                    .msekeyCode = _msePUBGBunnyhopMacro.BunnyHop_Key
                    .keycolor = _msePUBGBunnyhopMacro.BunnyHop_Color
                    ._stateON = _msePUBGBunnyhopMacro.BunnyHop_Color_ON
                    .keyType = enumTypeKey.submacro
                End With
                .AddHighLightedKey(_mseKeyboards_bunnyHopKey)

                ' turn macros
                Dim _mseKeyboards_turnKey As New mseKeyboard_Key
                ' The turn macro's key is also typed as a sub-macro.
                With _mseKeyboards_turnKey
                    .msekeyCode = _msePUBGTurnMacro.Turn_Key
                    .keycolor = _msePUBGTurnMacro.Turn_Color
                    ._stateON = _msePUBGTurnMacro.Turn_Color_ON
                    .keyType = enumTypeKey.submacro
                End With
                .AddHighLightedKey(_mseKeyboards_turnKey)

                'Actions
                Dim _mseKeyboard_actions As New mseKeyboard_Key
                ' The eight in-game action keys take the action type.
                With _mseKeyboard_actions
                    .msekeyCode = _msePUBGKeyBinding.Crouch_Key
                    .keycolor = _msePUBGKeyBinding.Crouch_Color
                    ._stateON = _msePUBGKeyBinding.Crouch_Color_ON
                    .keyType = enumTypeKey.action
                End With
                .AddHighLightedKey(_mseKeyboard_actions)

                _mseKeyboard_actions = New mseKeyboard_Key
                With _mseKeyboard_actions
                    .msekeyCode = _msePUBGKeyBinding.Prone_Key
                    .keycolor = _msePUBGKeyBinding.Prone_Color
                    ._stateON = _msePUBGKeyBinding.Prone_Color_ON
                    .keyType = enumTypeKey.action
                End With
                .AddHighLightedKey(_mseKeyboard_actions)

                _mseKeyboard_actions = New mseKeyboard_Key
                With _mseKeyboard_actions
                    .msekeyCode = _msePUBGKeyBinding.Reload_Key
                    .keycolor = _msePUBGKeyBinding.Reload_Color
                    ._stateON = _msePUBGKeyBinding.Reload_Color_ON
                    .keyType = enumTypeKey.action
                End With
                .AddHighLightedKey(_mseKeyboard_actions)

                _mseKeyboard_actions = New mseKeyboard_Key
                With _mseKeyboard_actions
                    .msekeyCode = _msePUBGKeyBinding.EAction_Key
                    .keycolor = _msePUBGKeyBinding.EAction_Color
                    ._stateON = _msePUBGKeyBinding.EAction_Color_ON
                    .keyType = enumTypeKey.action
                End With
                .AddHighLightedKey(_mseKeyboard_actions)

                _mseKeyboard_actions = New mseKeyboard_Key
                With _mseKeyboard_actions
                    .msekeyCode = _msePUBGKeyBinding.ScoreBoard_Key
                    .keycolor = _msePUBGKeyBinding.ScoreBoard_Color
                    ._stateON = _msePUBGKeyBinding.Scoreboard_Color_ON
                    .keyType = enumTypeKey.action
                End With
                .AddHighLightedKey(_mseKeyboard_actions)

                _mseKeyboard_actions = New mseKeyboard_Key
                With _mseKeyboard_actions
                    .msekeyCode = _msePUBGKeyBinding.Menu_Key
                    .keycolor = _msePUBGKeyBinding.Menu_Color
                    ._stateON = _msePUBGKeyBinding.Menu_Color_ON
                    .keyType = enumTypeKey.action
                End With
                .AddHighLightedKey(_mseKeyboard_actions)

                _mseKeyboard_actions = New mseKeyboard_Key
                With _mseKeyboard_actions
                    .msekeyCode = _msePUBGKeyBinding.FireMode_Key
                    .keycolor = _msePUBGKeyBinding.FireMode_Color
                    ._stateON = _msePUBGKeyBinding.FireMode_Color_ON
                    .keyType = enumTypeKey.action
                End With
                .AddHighLightedKey(_mseKeyboard_actions)

                _mseKeyboard_actions = New mseKeyboard_Key
                With _mseKeyboard_actions
                    .msekeyCode = _msePUBGKeyBinding.Walk_Key
                    .keycolor = _msePUBGKeyBinding.Walk_Color
                    ._stateON = _msePUBGKeyBinding.Walk_Color_ON
                    .keyType = enumTypeKey.action
                End With
                .AddHighLightedKey(_mseKeyboard_actions)

                _mseKeyboard_actions = New mseKeyboard_Key
                With _mseKeyboard_actions
                    .msekeyCode = _msePUBGKeyBinding.Jump_Key
                    .keycolor = _msePUBGKeyBinding.Jump_Color
                    ._stateON = _msePUBGKeyBinding.Jump_Color_ON
                    .keyType = enumTypeKey.action
                End With
                .AddHighLightedKey(_mseKeyboard_actions)

                'Debug
                Dim _mseKeyboard_debug As New mseKeyboard_Key
                ' The debug key, its modifier and its close key take the debug type.
                With _mseKeyboard_debug
                    .msekeyCode = _msePUBGKeyBinding.Debug_Key
                    .keycolor = _msePUBGKeyBinding.Debug_Color
                    ._stateON = _msePUBGKeyBinding.Debug_Color_ON
                    .keyType = enumTypeKey.debug
                End With
                .AddHighLightedKey(_mseKeyboard_debug)

                _mseKeyboard_actions = New mseKeyboard_Key
                With _mseKeyboard_actions
                    .msekeyCode = _msePUBGKeyBinding.Debug_Modifier_Key
                    .keycolor = _msePUBGKeyBinding.Debug_Modifier_Color
                    ._stateON = _msePUBGKeyBinding.Debug_Modifier_Color_ON
                    .keyType = enumTypeKey.debug
                End With
                .AddHighLightedKey(_mseKeyboard_actions)

                _mseKeyboard_actions = New mseKeyboard_Key
                With _mseKeyboard_actions
                    .msekeyCode = _msePUBGKeyBinding.Debug_Close_Key
                    .keycolor = _msePUBGKeyBinding.Debug_Close_Color
                    ._stateON = _msePUBGKeyBinding.Debug_Close_Color_ON
                    .keyType = enumTypeKey.debug
                End With
                .AddHighLightedKey(_mseKeyboard_actions)
            End With
    End Sub
#Region "Fade In Out Selected Class Location"
    ''' <summary>
    ''' Stops the timer at the start of each tick and restarts it at the end while the slide is
    ''' unfinished, so each tick finishes its move before the next one is scheduled. Show moves
    ''' right towards xFinal; hide moves left towards xInitial.
    ''' </summary>
    Private Sub TimerAnimationSelectedClass_Tick(sender As Object, e As EventArgs) Handles TimerAnimationSelectedClass.Tick
        Try
            TimerAnimationSelectedClass.Stop()

            If _animationmode_class = AnimationMode.show Then

                ' Halves the step until a full step would no longer come within one step of the
                ' target. From -349 at speed 100 the panel goes to -249 and -149. At -149,
                ' -149+100=-49 is past 10-100=-90, so the speed drops to 50. Continuing this way
                ' the panel reaches 7 with a step of 1, then moves 8, 9, 10, and lands exactly on
                ' xFinal.
                While (Mse_control_selectedclass1.Location.X + _speed_class > xFinal - _speed_class) And Not _speed_class = 1
                    _speed_class \= 2
                End While

                If Mse_control_selectedclass1.Location.X < xFinal Then
                    Mse_control_selectedclass1.Location = New System.Drawing.Point(Mse_control_selectedclass1.Location.X + _speed_class, Mse_control_selectedclass1.Location.Y)
                Else

                    ' At the target the panel lights up, the loadouts are handed over and the
                    ' container starts its own animation. Its EndAnimation_Loadouts event
                    ' continues the chain.
                    Mse_control_selectedclass1._mse_lightON = True
                    Mse_control_selectedclass1.Invalidate()

                    LoadLoadoutMacros()
                    Mse_container_loadouts1.PlayAnimationLoadouts()

                    endAnimationShow_class = True
                End If

                If endAnimationShow_class = False Then
                    TimerAnimationSelectedClass.Start()
                End If

            ElseIf _animationmode_class = AnimationMode.hide Then
                ' The same easing in reverse. From 10 the panel moves to -90 and -190; then
                ' -190-100=-290 falls below -349+100=-249, so the speed halves. It settles at step
                ' 1 and reaches -349 exactly.
                While (Mse_control_selectedclass1.Location.X - _speed_class < xInitial + _speed_class) And Not _speed_class = 1
                    _speed_class \= 2
                End While

                If Mse_control_selectedclass1.Location.X > xInitial Then
                    Mse_control_selectedclass1.Location = New System.Drawing.Point(Mse_control_selectedclass1.Location.X - _speed_class, Mse_control_selectedclass1.Location.Y)
                Else

                    ' Once fully hidden, the flag is set before calling
                    ' PlayAnimationSelectedClass, which sees the panel away from xFinal and starts
                    ' the show slide. The test below then does not start the timer a second time.
                    endAnimationHide_class = True
                    PlayAnimationSelectedClass()
                End If

                If endAnimationHide_class = False Then
                    TimerAnimationSelectedClass.Start()
                End If
            End If

        Catch ex As Exception

        End Try
    End Sub
#End Region
#Region "Mse_container_loadouts1"

    ''' <summary>
    ''' After the loadouts container finishes animating, its first child is marked selected and its
    ''' macro is shown in the selected-loadout panel with the light off. Then the loadout slide
    ''' starts.
    ''' </summary>
    Private Sub Mse_container_loadouts1_EndAnimation_Loadouts() Handles Mse_container_loadouts1.EndAnimation_Loadouts
        Try
            ' If the container has no children, Controls(0) throws and the loadout panel stays
            ' hidden.
            CType(Mse_container_loadouts1.Controls(0), mse_control_loadout_PUBG).isSelected = True
            Mse_control_selectedloadout1._loadoutmacro = CType(Mse_container_loadouts1.Controls(0), mse_control_loadout_PUBG)._loadoutmacro
            Mse_control_selectedloadout1._mse_lightON = False
            Mse_control_selectedloadout1.Invalidate()

            PlayAnimationSelectedLoadout()
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Handles a loadout picked by the user. Only the child whose macro Id equals the picked one
    ''' stays selected, and every child is repainted. The panel then slides out and back in with the
    ''' new macro.
    ''' </summary>
    Private Sub Mse_container_loadouts1_Select_Loadout(value As MseService.msePUBGMacroDto) Handles Mse_container_loadouts1.Select_Loadout
        Try
            For Each _loadout In Mse_container_loadouts1.Controls
                ' Matching is by Id rather than by reference, so an equal macro from a different
                ' object still selects the right child.
                CType(_loadout, mse_control_loadout_PUBG).isSelected = CType(_loadout, mse_control_loadout_PUBG)._loadoutmacro.Id = value.Id

                CType(_loadout, mse_control_loadout_PUBG).Invalidate()
            Next

            Mse_control_selectedloadout1._loadoutmacro = value
            _selectedLoadout = value

            PlayAnimationSelectedLoadout()
        Catch ex As Exception

        End Try
    End Sub

#End Region
#Region "Fade In Out Selected Loadout Location"
    ''' <summary>
    ''' The loadout slide uses the same idle-True flags, speed easing and direction switch as the
    ''' class slide.
    ''' </summary>
    Dim endAnimationHide_loadout As Boolean = True
    Public endAnimationShow_loadout As Boolean = True
    Private _speed_loadout As Integer = 20
    Dim _animationmode_loadout As AnimationMode = AnimationMode.show
    Dim yFinal_loadout As Integer = 241

    ''' <summary>
    ''' Same direction rule as the class slide: from xFinal it hides with the light off; from
    ''' anywhere else it shows. The show branch may play an interface sound, reloads the panel's
    ''' content and points the keyboard's selected key and labels at the loadout's key.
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

                ' Only the first user settings entry decides the sound. An empty settings list
                ' throws here, and the show slide does not start.
                If CType(Me.ParentForm, mse_Main_1024).clientUser.mseUserSettings(0).Sound_Interface Then
                    Mse_LocalDB.AudioProvider.Sound.PlayResource("ArrowClickFXLow", False, False)
                End If

                _speed_loadout = 100
                endAnimationShow_loadout = False

                Mse_control_selectedloadout1.InitClientValues()

                Mse_control_Keyboard1._selectedKey = Mse_control_selectedloadout1._loadoutmacro.Loadout_Key
                ' The key code is cast to the Keys enum for display, so 112 shows as F1. A code
                ' with no Keys name shows as its number.
                Mse_control_Keyboard1.lblKey_Hover.Text = CType(Mse_control_selectedloadout1._loadoutmacro.Loadout_Key, Keys).ToString
                Mse_control_Keyboard1.lbl_key_type.Text = enumTypeKey.macro.ToString

                _animationmode_loadout = AnimationMode.show
            End If
            TimerAnimationSelectedLoadout.Start()
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Same stop-and-restart easing as the class tick handler. Finishing a show slide is the last
    ''' link of the chain: the keyboard is filled and revealed, and the parent's configure menu is
    ''' made visible.
    ''' </summary>
    Private Sub TimerAnimationSelectedLoadout_Tick(sender As Object, e As EventArgs) Handles TimerAnimationSelectedLoadout.Tick
        Try
            TimerAnimationSelectedLoadout.Stop()

            If _animationmode_loadout = AnimationMode.show Then

                While (Mse_control_selectedloadout1.Location.X + _speed_loadout > xFinal - _speed_loadout) And Not _speed_loadout = 1
                    _speed_loadout \= 2
                End While

                If Mse_control_selectedloadout1.Location.X < xFinal Then
                    Mse_control_selectedloadout1.Location = New System.Drawing.Point(Mse_control_selectedloadout1.Location.X + _speed_loadout, Mse_control_selectedloadout1.Location.Y)
                Else

                    Mse_control_selectedloadout1._mse_lightON = True
                    Mse_control_selectedloadout1.Invalidate()
                    endAnimationShow_loadout = True

                    ' Highlights are rebuilt only here, after the loadout panel is fully in place,
                    ' so the keyboard always reflects the class and loadout just selected.
                    LoadKeyboardControl()
                    Mse_control_Keyboard1.PlayAnimationShowKeys()

                    Mse_control_Keyboard1.Visible = True
                    CType(Me.ParentForm, mse_Main_1024)._local_subMenu_Configure_PUBG.mnuConfigure.Visible = True

                End If

                If endAnimationShow_loadout = False Then
                    TimerAnimationSelectedLoadout.Start()
                End If

            ElseIf _animationmode_loadout = AnimationMode.hide Then
                While (Mse_control_selectedloadout1.Location.X - _speed_loadout < xInitial + _speed_loadout) And Not _speed_loadout = 1
                    _speed_loadout \= 2
                End While

                If Mse_control_selectedloadout1.Location.X > xInitial Then
                    Mse_control_selectedloadout1.Location = New System.Drawing.Point(Mse_control_selectedloadout1.Location.X - _speed_loadout, Mse_control_selectedloadout1.Location.Y)
                Else

                    ' The flag is set before the show slide is restarted, so the test below does
                    ' not start the timer twice. The new loadout then slides in with the macro
                    ' assigned before the hide began.
                    endAnimationHide_loadout = True
                    PlayAnimationSelectedLoadout()
                End If

                If endAnimationHide_loadout = False Then
                    TimerAnimationSelectedLoadout.Start()
                End If
            End If

        Catch ex As Exception

        End Try
    End Sub
#End Region

End Class
