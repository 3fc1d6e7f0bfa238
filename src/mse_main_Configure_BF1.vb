Imports DORMELIO.MseService
Imports Mse_LocalDB

Public Class mse_main_Configure_BF1

	''' <summary>
	''' Declared without an As clause, so this field is Object and member access on it, such as the
	''' Id read in SelectClass, is late-bound. It holds the profile whose Class_Id matches the class
	''' chosen in SelectClass.
	''' </summary>
	Private _selectedprofile
	''' <summary>
	''' Also Object. SelectClass fills it with the macros whose IdProfile matches the selected
	''' profile. LoadLoadoutMacros and LoadKeyboardControl read it, so it always reflects the most
	''' recent class selection.
	''' </summary>
	Private _loadoutmacros

    ''' <summary>
    ''' The DTO fields below are filled by the Load* methods from the web service. They are Public,
    ''' and later steps read them without checking for Nothing, so the loaders must run before
    ''' SelectClass and LoadKeyboardControl.
    ''' </summary>
    Public _mseBF1Profiles As ArrayOfMseBF1ProfileDto
    Public _mseBF1KeyBinding As mseBF1KeyBindingDto
    Public _mseBF1Macros As ArrayOfMseBF1MacroDto
    Public _mseBF1Classes As ArrayOfMseBF1ClassDto
    Public _mseBF1Weapons As ArrayOfMseBF1WeaponDto
    Public _mseBF1UserOptions As mseBF1UserOptionDto

	''' <summary>
	''' Last class passed to SelectClass. The method compares it by reference to skip reselecting
	''' the same object.
	''' </summary>
	Public _selectedclass As mseBF1ClassDto = Nothing
	Public _selectedLoadout As mseBF1MacroDto = Nothing

    ''' <summary>
    ''' The three sub-macro DTOs are filled together by LoadSubMacros. LoadKeyboardControl reads
    ''' them for their key, colour and on-state.
    ''' </summary>
    Public _mseBF1AutoSpotMacro As mseBF1AutoSpotMacroDto
    Public _mseBF1ReviveMacro As mseBF1ReviveMacroDto
    Public _mseBF1TurnMacro As mseBF1TurnMacroDto

	'Loadout Global Container
	Private _control_loadout_y1 As Integer = 11
	Private _control_loadout_y2 As Integer = 127
	Private _control_loadout_padding As Integer = 14
	Private _control_loadout_collections As New List(Of mse_control_loadout_BF1)

	Friend WithEvents _local_selectedclass_control As mse_control_selectedclass_BF1

	Private Const CS_DROPSHADOW As Integer = &H20000

	''' <summary>
	''' Windows reads CreateParams when the window handle is created. ORing the extra bit into
	''' ExStyle here therefore affects only handles created after this override is in place.
	''' </summary>
	Protected Overrides ReadOnly Property CreateParams() As CreateParams
		Get
			Dim CP As CreateParams = MyBase.CreateParams
			CP.ExStyle = CP.ExStyle Or &H2000000
			Return CP
		End Get
	End Property

	''' <summary>
	''' InitializeComponent must run before Init_mse_main_devices, because the children must already
	''' be in Me.Controls to be hidden.
	''' </summary>
	Public Sub New()

		' This call is required by the designer.
		InitializeComponent()

		' Add any initialization after the InitializeComponent() call.
		Me.SetStyle(CType(0, ControlStyles), True)
		Me.UpdateStyles()

		'initialise les classes
		Init_mse_main_devices()

	End Sub

	''' <summary>
	''' Starts every child control hidden. The screen stays blank until EndMainAnimation loads the
	''' data and makes the children visible again.
	''' </summary>
	Private Sub Init_mse_main_devices()
		Try
			Me.BackColor = Color.Transparent

			For Each ctrl As Control In Me.Controls
				ctrl.Visible = False
			Next

		Catch ex As Exception

		End Try
	End Sub

	''' <summary>
	''' Parks both side panels at xInitial, off the left edge. A later PlayAnimationSelectedClass
	''' then finds X different from xFinal and takes the show branch. ParentForm must be an
	''' mse_Main_1024, or the DirectCast raises and the Catch skips all loading.
	''' </summary>
	Public Sub EndMainAnimation()
		Try

			'Caracteristique de l'utilisateur
			Me.Mse_control_selectedclass1.Location = New Point(xInitial, (Mse_control_selectedclass1.Location.Y))
			Me.Mse_control_selectedloadout1.Location = New Point(xInitial, Mse_control_selectedloadout1.Location.Y)
			Me.Mse_control_Keyboard1._clientUser = DirectCast(Me.ParentForm, mse_Main_1024).clientUser

			'Load device : Class / Weapons / Skis
			LoadClasses()
			LoadWeapons()
			LoadProfiles()
			LoadMacros()
			LoadKeybinding()
			LoadUserOptions()
			LoadSubMacros()

			' All children are revealed, but the keyboard is hidden again at once. It only appears
			' when the selected-loadout slide finishes in TimerAnimationSelectedLoadout_Tick.
			For Each c As Control In Me.Controls
				c.Visible = True
			Next
			Me.Mse_control_Keyboard1.Visible = False

		Catch ex As Exception

		End Try
	End Sub

	''' <summary>
	''' Runs the same positioning and loading as EndMainAnimation, but returns at once unless the
	''' parent's endAnimationMain_Next is True. It leaves child visibility untouched.
	''' </summary>
	Public Sub InitClientValues()
		Try

			'init control
			If Not DirectCast(Me.ParentForm, mse_Main_1024).endAnimationMain_Next Then
				Exit Sub
			End If

			'Caracteristique de l'utilisateur
			Me.Mse_control_selectedclass1.Location = New Point(xInitial, (Mse_control_selectedclass1.Location.Y))
			Me.Mse_control_selectedloadout1.Location = New Point(xInitial, Mse_control_selectedloadout1.Location.Y)
			Me.Mse_control_Keyboard1._clientUser = DirectCast(Me.ParentForm, mse_Main_1024).clientUser

			'Load device : Class / Weapons / Skis
			LoadClasses()
			LoadWeapons()
			LoadProfiles()
			LoadMacros()
			LoadKeybinding()
			LoadUserOptions()
			LoadSubMacros()

		Catch ex As Exception

		End Try
	End Sub

	''' <summary>
	''' Opens one service client for all three calls and closes it afterwards. If any call raises,
	''' the Catch skips the rest, and the fields not yet set keep their previous values.
	''' </summary>
	Private Sub LoadSubMacros()
		Dim ws As WebServiceSoapClient = Nothing
		Try

			ws = New WebServiceSoapClient()
			_mseBF1AutoSpotMacro = ws.getmseBF1AutoSpotMacro(DirectCast(Me.ParentForm, mse_Main_1024).clientUser)
			_mseBF1ReviveMacro = ws.getmseBF1ReviveMacro(DirectCast(Me.ParentForm, mse_Main_1024).clientUser)
			_mseBF1TurnMacro = ws.getmseBF1TurnMacro(DirectCast(Me.ParentForm, mse_Main_1024).clientUser)
			ws.Close()

		Catch ex As Exception
			If ws IsNot Nothing Then ws.Abort()
		End Try
	End Sub

	''' <summary>
	''' Selects the first loaded class. If _mseBF1Classes is Nothing or empty, the index raises and
	''' the Catch swallows it, so nothing is selected.
	''' </summary>
	Public Sub initClass()
		Try

			SelectClass(_mseBF1Classes(0))

		Catch ex As Exception

		End Try
	End Sub

	'Optimisation graphique
	Protected Overrides Sub OnPaint(e As PaintEventArgs)

		' Only the quality settings are wrapped. The Finally makes sure MyBase.OnPaint, which
		' raises the Paint event, runs even if setting them fails.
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

	'LOADERS
	Public Sub LoadClasses()
		Dim ws As WebServiceSoapClient = Nothing
		Try

			' Each loader creates its own client and closes it after a single call. On a service
			' error the Catch leaves the field at its previous value, or Nothing on first load.
			ws = New WebServiceSoapClient()
			_mseBF1Classes = ws.getmseBF1Class(DirectCast(Me.ParentForm, mse_Main_1024).clientUser)
			ws.Close()

			'propagate corners values
			Dim _parent As mse_Main_1024 = DirectCast(Me.ParentForm, mse_Main_1024)
			' The corner images are copied to each child before its InitClientValues, so they are
			' available when the child initialises.
			With Me.Mse_control_classes1
				._mse_BottomLeft_Corner = _parent._mse_BottomLeft_Corner
				._mse_BottomRight_Corner = _parent._mse_BottomRight_Corner
				._mse_TopLeft_Corner = _parent._mse_TopLeft_Corner
				._mse_TopRight_Corner = _parent._mse_TopRight_Corner
				.InitClientValues()
			End With

			With Me.Mse_control_selectedloadout1
				._mse_BottomLeft_Corner = _parent._mse_BottomLeft_Corner
				._mse_BottomRight_Corner = _parent._mse_BottomRight_Corner
				._mse_TopLeft_Corner = _parent._mse_TopLeft_Corner
				._mse_TopRight_Corner = _parent._mse_TopRight_Corner
				.InitClientValues()
			End With

			With Me.Mse_control_selectedclass1
				._mse_BottomLeft_Corner = _parent._mse_BottomLeft_Corner
				._mse_BottomRight_Corner = _parent._mse_BottomRight_Corner
				._mse_TopLeft_Corner = _parent._mse_TopLeft_Corner
				._mse_TopRight_Corner = _parent._mse_TopRight_Corner
				.InitClientValues()
			End With

			'create correct class element
			Me.Mse_control_classes1.mse_classes = _mseBF1Classes
			Me.Mse_control_classes1.SetClassImages()

		Catch ex As Exception
			If ws IsNot Nothing Then ws.Abort()
		End Try
	End Sub
	Public Sub LoadWeapons()
		Dim ws As WebServiceSoapClient = Nothing
		Try

			ws = New WebServiceSoapClient()
			_mseBF1Weapons = ws.getmseBF1Weapon(DirectCast(Me.ParentForm, mse_Main_1024).clientUser)
			ws.Close()

		Catch ex As Exception
			If ws IsNot Nothing Then ws.Abort()
		End Try
	End Sub
	Public Sub LoadProfiles()
		Dim ws As WebServiceSoapClient = Nothing
		Try

			ws = New WebServiceSoapClient()
			_mseBF1Profiles = ws.getmseBF1Profile(DirectCast(Me.ParentForm, mse_Main_1024).clientUser)
			ws.Close()

		Catch ex As Exception
			If ws IsNot Nothing Then ws.Abort()
		End Try
	End Sub
	Public Sub LoadMacros()
		Dim ws As WebServiceSoapClient = Nothing
		Try

			ws = New WebServiceSoapClient()
			_mseBF1Macros = ws.getmseBF1Macro(DirectCast(Me.ParentForm, mse_Main_1024).clientUser)
			ws.Close()

		Catch ex As Exception
			If ws IsNot Nothing Then ws.Abort()
		End Try
	End Sub
	Public Sub LoadKeybinding()
		Dim ws As WebServiceSoapClient = Nothing
		Try

			ws = New WebServiceSoapClient()
			_mseBF1KeyBinding = ws.getmseBF1KeyBinding(DirectCast(Me.ParentForm, mse_Main_1024).clientUser)
			ws.Close()

		Catch ex As Exception
			If ws IsNot Nothing Then ws.Abort()
		End Try
	End Sub
	Public Sub LoadUserOptions()
		Dim ws As WebServiceSoapClient = Nothing
		Try

			ws = New WebServiceSoapClient()
			_mseBF1UserOptions = ws.getmseBF1UserOption(DirectCast(Me.ParentForm, mse_Main_1024).clientUser)
			ws.Close()

		Catch ex As Exception
			If ws IsNot Nothing Then ws.Abort()
		End Try
	End Sub

	''' <summary>
	''' Drives the whole selection chain. It finds the class's profile and loadout macros, gives the
	''' class panel its data, and starts the slide. The end of the slide then loads the loadouts,
	''' which in turn bring up the selected loadout and finally the keyboard.
	''' </summary>
	Public Sub SelectClass(_class As mseBF1ClassDto)
		Try

			'PREMPTIVE
			If Not Mse_control_Keyboard1.endAnimationShowKeys Then
				' Stops a key-highlight animation that is still running, so it does not keep
				' animating keys of the previous class while the new one loads.
				Mse_control_Keyboard1.TimerAnimationShowKeys.Enabled = False 'stop all keyboard animations
			End If

			' This is a reference check, so clicking the same object does nothing. After
			' LoadClasses replaces the array, the same class arrives as a new object and is
			' selected again.
			If _class Is _selectedclass Then Exit Sub

			'load the selected profile
			Me._selectedprofile = _mseBF1Profiles.Where(Function(q) q.Class_Id = _class.Id).Select(Function(q) q).FirstOrDefault
			' If no profile matches the class, _selectedprofile is Nothing and reading its Id
			' raises. The Catch then returns before the panel is updated, and _selectedclass keeps
			' its old value.
			Me._loadoutmacros = _mseBF1Macros.Where(Function(q) q.IdProfile = _selectedprofile.Id).Select(Function(q) q).ToList

			'load control
			With Me.Mse_control_selectedclass1
				.selectedProfile = _selectedprofile
				.selectedclass = _class
			End With

			'play animations
			PlayAnimationSelectedClass()

			'update local var
			Me._selectedclass = _class

		Catch ex As Exception

		End Try
	End Sub


	Private Sub mse_main_devices_Load(sender As Object, e As EventArgs) Handles Me.Load
		Try

			' DoubleBuffered is protected on Control, so it is reached through reflection with
			' NonPublic and Instance. Only direct children of this control are covered, not
			' controls nested inside them.
			Dim _getDoubleBuffered As Reflection.PropertyInfo = GetType(Control).GetProperty("DoubleBuffered",
								Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)

			'getAll control to double buffered
			'Try to set the DoubleBuffered property to true for each control on the Form
			'Container object for the Control.
			For Each ctrl As Control In Me.Controls
				' A separate Try for each control lets one failure skip only that control, not the
				' rest of the loop.
				Try
					'Set the DoubleBuffered property to true for the control.
					_getDoubleBuffered.SetValue(ctrl, True, Nothing)
				Catch ex As Exception
					'There was a problem setting the DoubleBuffered property for the control.
				End Try
			Next

		Catch ex As Exception

		End Try
	End Sub


	Private Sub Mse_control_classes1_Class_Click(_class As mseBF1ClassDto) Handles Mse_control_classes1.Class_Click
		Try

			' The classes strip raises Class_Click with the clicked DTO, and this handler passes
			' it straight to SelectClass.
			SelectClass(_class)

		Catch ex As Exception

		End Try

	End Sub


	'ANIM SELECTED CLASS
	Private endAnimationHide_class As Boolean = True
	''' <summary>
	''' The show and hide flags are False while a slide is in progress. The tick handler restarts
	''' its timer only while the current mode's flag is still False.
	''' </summary>
	Private endAnimationShow_class As Boolean = True
	''' <summary>
	''' Reset to 100 by every PlayAnimationSelectedClass before the timer starts, so the initial 20
	''' is never used for a step.
	''' </summary>
	Private _speed_class As Integer = 20
	Private _animationmode_class As AnimationMode = AnimationMode.show

	''' <summary>
	''' xFinal is the on-screen X and xInitial the parked X. At -349, the 285-pixel-wide panels sit
	''' fully beyond the left edge.
	''' </summary>
	Private xFinal As Integer = 10
	Private xInitial As Integer = -349
	Private yFinal_class As Integer = 241

	''' <summary>
	''' The branch is chosen by position. Exactly at xFinal it hides, and anywhere else, including
	''' part-way through a slide, it shows. A completed hide calls back in from the tick handler, so
	''' a class change runs as a hide followed by a show.
	''' </summary>
	Public Sub PlayAnimationSelectedClass()
		Try

			' Each tick moves the panel one step. The timer interval sets the pause between steps,
			' and the speed sets the step size.
			Me.TimerAnimationSelectedClass.Interval = 1

			If Me.Mse_control_selectedclass1.Location.X = xFinal Then

				'play hide animation
				_speed_class = 100
				endAnimationHide_class = False
				' The loadout panel is parked at once, without a slide, so it can slide in fresh
				' after the loadouts reload.
				Me.Mse_control_selectedloadout1.Location = New Point(xInitial, Mse_control_selectedloadout1.Location.Y)
				_animationmode_class = AnimationMode.hide
				'remove lights
				Me.Mse_control_selectedclass1._mse_lightON = False
				Me.Mse_control_selectedclass1.Invalidate()

			Else

				'play show animation
				_speed_class = 100
				endAnimationShow_class = False
				' LoadClass runs before the slide-in so the panel shows the class that SelectClass
				' just assigned.
				Me.Mse_control_selectedclass1.LoadClass()
				_animationmode_class = AnimationMode.show
			End If

			TimerAnimationSelectedClass.Start()


		Catch ex As Exception

		End Try
	End Sub

	''' <summary>
	''' Must run before the container's PlayAnimationLoadouts, which is called right after it in the
	''' class timer tick. It hands over the weapons and the macros of the current selection.
	''' </summary>
	Public Sub LoadLoadoutMacros()
		Try
			With Me.Mse_container_loadouts1
				._weapons = Me._mseBF1Weapons
				._loadoutmacros = Me._loadoutmacros
			End With
		Catch ex As Exception

		End Try
	End Sub

	Public _HighLightedKey As List(Of mseKeyboard_Key)
	''' <summary>
	''' Rebuilds the keyboard highlights from all profiles' class keys, the current loadout macros,
	''' the key bindings, the user options and the sub-macros. Each key is tagged with a keyType. If
	''' any source DTO is Nothing, access raises partway through, and the Catch leaves only the keys
	''' added so far.
	''' </summary>
	Public Sub LoadKeyboardControl()
		Try

			With Me.Mse_control_Keyboard1

				' The keyboard's InitClientValues runs before any AddHighLightedKey call.
				.InitClientValues()
				AddHighLightedKeys(Me.Mse_control_Keyboard1, _mseBF1Profiles, _loadoutmacros, _mseBF1KeyBinding, _mseBF1UserOptions, _mseBF1AutoSpotMacro, _mseBF1ReviveMacro, _mseBF1TurnMacro)

				' The finished HighLightedKey is handed to this control and to both key labels, so
				' the class and loadout panels read the keyboard's highlights.
				Me._HighLightedKey = .HighLightedKey
				Me.Mse_control_selectedclass1.lbl_class_key._KeyHighlighted = .HighLightedKey
				Me.Mse_control_selectedloadout1.lbl_loadout_key._KeyHighlighted = .HighLightedKey

			End With

		Catch ex As Exception

		End Try
	End Sub

	''' <summary>
	''' Adds to the keyboard the keys listed above, each with its colour, on state and keyType. The
	''' live window's key window shows the same keys.
	''' </summary>
	Public Shared Sub AddHighLightedKeys(ByVal _keyboard As mse_control_Keyboard, ByVal _mseBF1Profiles As MseService.ArrayOfMseBF1ProfileDto, ByVal _loadoutmacros As List(Of MseService.mseBF1MacroDto),
										 ByVal _mseBF1KeyBinding As MseService.mseBF1KeyBindingDto, ByVal _mseBF1UserOptions As MseService.mseBF1UserOptionDto, ByVal _mseBF1AutoSpotMacro As MseService.mseBF1AutoSpotMacroDto,
										 ByVal _mseBF1ReviveMacro As MseService.mseBF1ReviveMacroDto, ByVal _mseBF1TurnMacro As MseService.mseBF1TurnMacroDto)
		With _keyboard

				' Each profile contributes its class key tagged as loadout. Each macro of the
				' selected profile contributes its loadout key tagged as macro.
				For Each _profiles In _mseBF1Profiles
					Dim _key As New mseKeyboard_Key
					_key.msekeyCode = _profiles.Class_Key
					_key.keycolor = _profiles.Class_Color
					_key._stateON = _profiles.Class_Color_ON
					_key.keyType = enumTypeKey.loadout
					.AddHighLightedKey(_key)
				Next

				For Each _macro In _loadoutmacros
					Dim _key As New mseKeyboard_Key
					_key.msekeyCode = _macro.Loadout_Key
					_key.keycolor = _macro.Loadout_Primary_Color
					_key._stateON = _macro.Loadout_Primary_Color_ON
					_key.keyType = enumTypeKey.macro
					.AddHighLightedKey(_key)
				Next

				' The movement bindings are tagged wasd, and the weapon and gadget bindings are
				' tagged ski.
				Dim _p As New mseKeyboard_Key
				_p.msekeyCode = _mseBF1KeyBinding.Foward_Key
				_p.keycolor = _mseBF1KeyBinding.Foward_Color
				_p._stateON = _mseBF1KeyBinding.Foward_Color_ON
				_p.keyType = enumTypeKey.wasd
				.AddHighLightedKey(_p)

				_p = New mseKeyboard_Key
				_p.msekeyCode = _mseBF1KeyBinding.Backward_Key
				_p.keycolor = _mseBF1KeyBinding.Backward_Color
				_p._stateON = _mseBF1KeyBinding.Backward_Color_ON
				_p.keyType = enumTypeKey.wasd
				.AddHighLightedKey(_p)

				_p = New mseKeyboard_Key
				_p.msekeyCode = _mseBF1KeyBinding.StrafeLeft_Key
				_p.keycolor = _mseBF1KeyBinding.StrafeLeft_Color
				_p._stateON = _mseBF1KeyBinding.StrafeLeft_Color_ON
				_p.keyType = enumTypeKey.wasd
				.AddHighLightedKey(_p)

				_p = New mseKeyboard_Key
				_p.msekeyCode = _mseBF1KeyBinding.StrafeRight_Key
				_p.keycolor = _mseBF1KeyBinding.StrafeRight_Color
				_p._stateON = _mseBF1KeyBinding.StrafeRight_Color_ON
				_p.keyType = enumTypeKey.wasd
				.AddHighLightedKey(_p)

				_p = New mseKeyboard_Key
				_p.msekeyCode = _mseBF1KeyBinding.Primary_Key
				_p.keycolor = _mseBF1KeyBinding.Primary_Color
				_p._stateON = _mseBF1KeyBinding.Primary_Color_ON
				_p.keyType = enumTypeKey.ski
				.AddHighLightedKey(_p)

				_p = New mseKeyboard_Key
				_p.msekeyCode = _mseBF1KeyBinding.Secondary_Key
				_p.keycolor = _mseBF1KeyBinding.Secondary_Color
				_p._stateON = _mseBF1KeyBinding.Secondary_Color_ON
				_p.keyType = enumTypeKey.ski
				.AddHighLightedKey(_p)

				_p = New mseKeyboard_Key
				_p.msekeyCode = _mseBF1KeyBinding.GadgetOne_Key
				_p.keycolor = _mseBF1KeyBinding.GadgetOne_Color
				_p._stateON = _mseBF1KeyBinding.GadgetOne_Color_ON
				_p.keyType = enumTypeKey.ski
				.AddHighLightedKey(_p)

				_p = New mseKeyboard_Key
				_p.msekeyCode = _mseBF1KeyBinding.GadgetTwo_Key
				_p.keycolor = _mseBF1KeyBinding.GadgetTwo_Color
				_p._stateON = _mseBF1KeyBinding.GadgetTwo_Color_ON
				_p.keyType = enumTypeKey.ski
				.AddHighLightedKey(_p)

				_p = New mseKeyboard_Key
				_p.msekeyCode = _mseBF1KeyBinding.Grenade_Key
				_p.keycolor = _mseBF1KeyBinding.Grenade_Color
				_p._stateON = _mseBF1KeyBinding.Grenade_Color_ON
				_p.keyType = enumTypeKey.ski
				.AddHighLightedKey(_p)

				_p = New mseKeyboard_Key
				_p.msekeyCode = _mseBF1KeyBinding.Knife_Key
				_p.keycolor = _mseBF1KeyBinding.Knife_Color
				_p._stateON = _mseBF1KeyBinding.Knife_Color_ON
				_p.keyType = enumTypeKey.ski
				.AddHighLightedKey(_p)

				' The user-option and sub-macro keys are all tagged submacro.
				_p = New mseKeyboard_Key
				_p.msekeyCode = _mseBF1UserOptions.Macro_Aim_Key
				_p.keycolor = _mseBF1UserOptions.Macro_Aim_Color
				_p._stateON = _mseBF1UserOptions.Macro_Aim_Color_ON
				_p.keyType = enumTypeKey.submacro
				.AddHighLightedKey(_p)

				_p = New mseKeyboard_Key
				_p.msekeyCode = _mseBF1UserOptions.Macro_Autoburst1_Key
				_p.keycolor = _mseBF1UserOptions.Macro_Autoburst1_Color
				_p._stateON = _mseBF1UserOptions.Macro_Autoburst1_Color_ON
				_p.keyType = enumTypeKey.submacro
				.AddHighLightedKey(_p)

				_p = New mseKeyboard_Key
				_p.msekeyCode = _mseBF1UserOptions.Macro_Autoburst2_Key
				_p.keycolor = _mseBF1UserOptions.Macro_Autoburst2_Color
				_p._stateON = _mseBF1UserOptions.Macro_Autoburst2_Color_ON
				_p.keyType = enumTypeKey.submacro
				.AddHighLightedKey(_p)

				_p = New mseKeyboard_Key
				_p.msekeyCode = _mseBF1UserOptions.Macro_Expert_Key
				_p.keycolor = _mseBF1UserOptions.Macro_Expert_Color
				_p._stateON = _mseBF1UserOptions.Macro_Expert_Color_ON
				_p.keyType = enumTypeKey.submacro
				.AddHighLightedKey(_p)

				_p = New mseKeyboard_Key
				_p.msekeyCode = _mseBF1UserOptions.Macro_Normal_Key
				_p.keycolor = _mseBF1UserOptions.Macro_Normal_Color
				_p._stateON = _mseBF1UserOptions.Macro_Normal_Color_ON
				_p.keyType = enumTypeKey.submacro
				.AddHighLightedKey(_p)

				_p = New mseKeyboard_Key
				_p.msekeyCode = _mseBF1UserOptions.Macro_NormalBurst_Key
				_p.keycolor = _mseBF1UserOptions.Macro_NormalBurst_Color
				_p._stateON = _mseBF1UserOptions.Macro_NormalBurst_Color_ON
				_p.keyType = enumTypeKey.submacro
				.AddHighLightedKey(_p)

				_p = New mseKeyboard_Key
				_p.msekeyCode = _mseBF1UserOptions.Macro_OneKeyStart_Key
				_p.keycolor = _mseBF1UserOptions.Macro_OneKeyStart_Color
				_p._stateON = _mseBF1UserOptions.Macro_OneKeyStart_Color_ON
				_p.keyType = enumTypeKey.submacro
				.AddHighLightedKey(_p)

				_p = New mseKeyboard_Key
				_p.msekeyCode = _mseBF1UserOptions.Keyboard_FireButton_Key
				_p.keycolor = _mseBF1UserOptions.Keyboard_FireButton_Color
				_p._stateON = _mseBF1UserOptions.Keyboard_FireButton_Color_ON
				_p.keyType = enumTypeKey.submacro
				.AddHighLightedKey(_p)

				_p = New mseKeyboard_Key
				_p.msekeyCode = _mseBF1AutoSpotMacro.AutoSpot_Key
				_p.keycolor = _mseBF1AutoSpotMacro.Autospot_Color
				_p._stateON = _mseBF1AutoSpotMacro.Autospot_Color_ON
				_p.keyType = enumTypeKey.submacro
				.AddHighLightedKey(_p)

				_p = New mseKeyboard_Key
				_p.msekeyCode = _mseBF1ReviveMacro.Revive_Key
				_p.keycolor = _mseBF1ReviveMacro.Revive_Color
				_p._stateON = _mseBF1ReviveMacro.Revive_Color_ON
				_p.keyType = enumTypeKey.submacro
				.AddHighLightedKey(_p)

				_p = New mseKeyboard_Key
				_p.msekeyCode = _mseBF1TurnMacro.Turn_Key
				_p.keycolor = _mseBF1TurnMacro.Turn_Color
				_p._stateON = _mseBF1TurnMacro.Turn_Color_ON
				_p.keyType = enumTypeKey.submacro
				.AddHighLightedKey(_p)

				' The second grenade and knife keys and the remaining game actions are tagged
				' action. The three debug keys follow, tagged debug.
				_p = New mseKeyboard_Key
				_p.msekeyCode = _mseBF1KeyBinding.Grenade_Key2
				_p.keycolor = _mseBF1KeyBinding.Grenade_Color2
				_p._stateON = _mseBF1KeyBinding.Grenade2_Color_ON
				_p.keyType = enumTypeKey.action
				.AddHighLightedKey(_p)

				_p = New mseKeyboard_Key
				_p.msekeyCode = _mseBF1KeyBinding.Knife_Key2
				_p.keycolor = _mseBF1KeyBinding.Knife_Color2
				_p._stateON = _mseBF1KeyBinding.Knife2_Color_ON
				_p.keyType = enumTypeKey.action
				.AddHighLightedKey(_p)

				_p = New mseKeyboard_Key
				_p.msekeyCode = _mseBF1KeyBinding.Crouch_Key
				_p.keycolor = _mseBF1KeyBinding.Crouch_Color
				_p._stateON = _mseBF1KeyBinding.Crouch_Color_ON
				_p.keyType = enumTypeKey.action
				.AddHighLightedKey(_p)

				_p = New mseKeyboard_Key
				_p.msekeyCode = _mseBF1KeyBinding.Prone_Key
				_p.keycolor = _mseBF1KeyBinding.Prone_Color
				_p._stateON = _mseBF1KeyBinding.Prone_Color_ON
				_p.keyType = enumTypeKey.action
				.AddHighLightedKey(_p)

				_p = New mseKeyboard_Key
				_p.msekeyCode = _mseBF1KeyBinding.Reload_Key
				_p.keycolor = _mseBF1KeyBinding.Reload_Color
				_p._stateON = _mseBF1KeyBinding.Reload_Color_ON
				_p.keyType = enumTypeKey.action
				.AddHighLightedKey(_p)

				_p = New mseKeyboard_Key
				_p.msekeyCode = _mseBF1KeyBinding.FireMode_Key
				_p.keycolor = _mseBF1KeyBinding.FireMode_Color
				_p._stateON = _mseBF1KeyBinding.FireMode_Color_ON
				_p.keyType = enumTypeKey.action
				.AddHighLightedKey(_p)

				_p = New mseKeyboard_Key
				_p.msekeyCode = _mseBF1KeyBinding.GasMask_Key
				_p.keycolor = _mseBF1KeyBinding.GasMask_Color
				_p._stateON = _mseBF1KeyBinding.GasMask_Color_ON
				_p.keyType = enumTypeKey.action
				.AddHighLightedKey(_p)

				_p = New mseKeyboard_Key
				_p.msekeyCode = _mseBF1KeyBinding.EAction_Key
				_p.keycolor = _mseBF1KeyBinding.EAction_Color
				_p._stateON = _mseBF1KeyBinding.EAction_Color_ON
				_p.keyType = enumTypeKey.action
				.AddHighLightedKey(_p)

				_p = New mseKeyboard_Key
				_p.msekeyCode = _mseBF1KeyBinding.ScoreBoard_Key
				_p.keycolor = _mseBF1KeyBinding.ScoreBoard_Color
				_p._stateON = _mseBF1KeyBinding.Scoreboard_Color_ON
				_p.keyType = enumTypeKey.action
				.AddHighLightedKey(_p)

				_p = New mseKeyboard_Key
				_p.msekeyCode = _mseBF1KeyBinding.Menu_Key
				_p.keycolor = _mseBF1KeyBinding.Menu_Color
				_p._stateON = _mseBF1KeyBinding.Menu_Color_ON
				_p.keyType = enumTypeKey.action
				.AddHighLightedKey(_p)

				_p = New mseKeyboard_Key
				_p.msekeyCode = _mseBF1KeyBinding.MapZoom_Key
				_p.keycolor = _mseBF1KeyBinding.MapZoom_Color
				_p._stateON = _mseBF1KeyBinding.MapZoom_Color_ON
				_p.keyType = enumTypeKey.action
				.AddHighLightedKey(_p)

				_p = New mseKeyboard_Key
				_p.msekeyCode = _mseBF1KeyBinding.FullMap_Key
				_p.keycolor = _mseBF1KeyBinding.FullMap_Color
				_p._stateON = _mseBF1KeyBinding.FullMap_Color_ON
				_p.keyType = enumTypeKey.action
				.AddHighLightedKey(_p)

				_p = New mseKeyboard_Key
				_p.msekeyCode = _mseBF1KeyBinding.SteadyScope_Key
				_p.keycolor = _mseBF1KeyBinding.SteadyScope_Color
				_p._stateON = _mseBF1KeyBinding.SteadyScope_Color_ON
				_p.keyType = enumTypeKey.action
				.AddHighLightedKey(_p)

				_p = New mseKeyboard_Key
				_p.msekeyCode = _mseBF1KeyBinding.Jump_Key
				_p.keycolor = _mseBF1KeyBinding.Jump_Color
				_p._stateON = _mseBF1KeyBinding.Jump_Color_ON
				_p.keyType = enumTypeKey.action
				.AddHighLightedKey(_p)

				_p = New mseKeyboard_Key
				_p.msekeyCode = _mseBF1KeyBinding.Debug_Key
				_p.keycolor = _mseBF1KeyBinding.Debug_Color
				_p._stateON = _mseBF1KeyBinding.Debug_Color_ON
				_p.keyType = enumTypeKey.debug
				.AddHighLightedKey(_p)

				_p = New mseKeyboard_Key
				_p.msekeyCode = _mseBF1KeyBinding.Debug_Modifier_Key
				_p.keycolor = _mseBF1KeyBinding.Debug_Modifier_Color
				_p._stateON = _mseBF1KeyBinding.Debug_Modifier_Color_ON
				_p.keyType = enumTypeKey.debug
				.AddHighLightedKey(_p)

				_p = New mseKeyboard_Key
				_p.msekeyCode = _mseBF1KeyBinding.Debug_Close_Key
				_p.keycolor = _mseBF1KeyBinding.Debug_Close_Color
				_p._stateON = _mseBF1KeyBinding.Debug_Close_Color_ON
				_p.keyType = enumTypeKey.debug
				.AddHighLightedKey(_p)
		End With
	End Sub

	''' <summary>
	''' Public flag set False while the selected-loadout panel is sliding in and True once it has
	''' arrived.
	''' </summary>
	Public endAnimationShow_loadout As Boolean = True

	Private Sub TimerAnimationSelectedClass_Tick(sender As Object, e As EventArgs) Handles TimerAnimationSelectedClass.Tick
		Try

			' Stopping first and restarting only at the end means at most one step is pending at a
			' time, even if a step takes longer than the interval.
			Me.TimerAnimationSelectedClass.Stop()

			If _animationmode_class = AnimationMode.show Then

				' Halves the step until the next two steps no longer pass xFinal, stopping at 1.
				' From -349 at speed 100 the X values are -349, -249, -149, -99, -49, -24, -12,
				' -6, 0, 3, 6, 7, 8, 9, 10. The last step lands exactly on xFinal, which the
				' equality test in PlayAnimationSelectedClass relies on.
				While ((Me.Mse_control_selectedclass1.Location.X + _speed_class) > (xFinal - _speed_class)) And (_speed_class <> 1)
					_speed_class \= 2
				End While

				'show
				If Me.Mse_control_selectedclass1.Location.X < xFinal Then

					Me.Mse_control_selectedclass1.Location = New Point(Me.Mse_control_selectedclass1.Location.X + _speed_class, Mse_control_selectedclass1.Location.Y)
				Else
					'play the animation of loadouts
					Me.Mse_control_selectedclass1._mse_lightON = True
					Me.Mse_control_selectedclass1.Invalidate()
					LoadLoadoutMacros()
					Me.Mse_container_loadouts1.PlayAnimationLoadouts()
					endAnimationShow_class = True
				End If

				If Not endAnimationShow_class Then
					TimerAnimationSelectedClass.Start()
				End If

			ElseIf _animationmode_class = AnimationMode.hide Then

				' This mirrors the show branch, halving the step as the panel nears xInitial. The
				' speed only shrinks within one slide and is restored by the next Play call.
				While ((Me.Mse_control_selectedclass1.Location.X - _speed_class) < (xInitial + _speed_class)) And (_speed_class <> 1)
					_speed_class \= 2
				End While

				If Me.Mse_control_selectedclass1.Location.X > xInitial Then

					'slide
					Me.Mse_control_selectedclass1.Location = New Point(Me.Mse_control_selectedclass1.Location.X - _speed_class, (Mse_control_selectedclass1.Location.Y))
				Else
					endAnimationHide_class = True
					' The panel is now at or beyond xInitial, not at xFinal, so this call takes
					' the show branch and slides the new class in.
					PlayAnimationSelectedClass()
				End If

				If Not endAnimationHide_class Then
					TimerAnimationSelectedClass.Start()
				End If

			End If

		Catch ex As Exception

		End Try
	End Sub

	''' <summary>
	''' Raised by the container when its loadout animation ends. It assumes the container has at
	''' least one child of type mse_control_loadout_BF1. With no children, Controls(0) raises and
	''' the Catch stops the chain, so the keyboard never appears.
	''' </summary>
	Private Sub Mse_container_loadouts1_EndAnimation_Loadouts() Handles Mse_container_loadouts1.EndAnimation_Loadouts
		Try
			'select the first loadout
			DirectCast(Me.Mse_container_loadouts1.Controls(0), mse_control_loadout_BF1).isSelected = True
			'load the selected macro
			Me.Mse_control_selectedloadout1._loadoutmacro = DirectCast(Me.Mse_container_loadouts1.Controls(0), mse_control_loadout_BF1)._loadoutmacro
			' The light is switched off before the slide and on again when the slide ends in the
			' loadout timer tick.
			Me.Mse_control_selectedloadout1._mse_lightON = False
			Me.Mse_control_selectedloadout1.Invalidate()
			'play the selected loadout machine
			PlayAnimationSelectedLoadout()

		Catch ex As Exception

		End Try
	End Sub

	''' <summary>
	''' Select a loadout when Clicked
	''' </summary>
	''' <param name="value">the new loadout macro</param>
	Private Sub Mse_container_loadouts1_Select_Loadout(value As mseBF1MacroDto) Handles Mse_container_loadouts1.Select_Loadout
		Try

			'release all the other selection already
			For Each _loadout In Me.Mse_container_loadouts1.Controls
				' Every child's selection is recomputed by Id, so only loadouts whose macro Id
				' matches value end up selected. Any previously selected one is cleared in the
				' same pass.
				DirectCast(_loadout, mse_control_loadout_BF1).isSelected = (DirectCast(_loadout, mse_control_loadout_BF1)._loadoutmacro.Id = value.Id)
				DirectCast(_loadout, mse_control_loadout_BF1).Invalidate()
			Next

			'load the selected macro
			Me.Mse_control_selectedloadout1._loadoutmacro = value
			Me._selectedLoadout = value
			'play the selected loadout machine
			PlayAnimationSelectedLoadout()

		Catch ex As Exception

		End Try
	End Sub


	'NEXT SECTION Animation SelectedLoadout
	Private endAnimationHide_loadout As Boolean = True
	Private _speed_loadout As Integer = 20
	Private _animationmode_loadout As AnimationMode = AnimationMode.show
	Private yFinal_loadout As Integer = 241

	''' <summary>
	''' Uses the same position rule as the class panel. If the panel is exactly at xFinal it slides
	''' out, and the completed hide calls back in to slide it in again with the new macro.
	''' </summary>
	Public Sub PlayAnimationSelectedLoadout()
		Try

			Me.TimerAnimationSelectedLoadout.Interval = 1

			If Me.Mse_control_selectedloadout1.Location.X = xFinal Then

				'play hide animation
				_speed_loadout = 100
				endAnimationHide_loadout = False
				_animationmode_loadout = AnimationMode.hide
				'remove lights
				Me.Mse_control_selectedloadout1._mse_lightON = False

			Else

				'play show animation
				If DirectCast(Me.ParentForm, mse_Main_1024).clientUser.mseUserSettings(0).Sound_Interface Then
					AudioProvider.Sound.PlayResource("ArrowClickFXLow", False, False)
				End If

				_speed_loadout = 100
				endAnimationShow_loadout = False
				' The panel is initialised with its current _loadoutmacro before sliding in. Both
				' callers assign _loadoutmacro before calling this method.
				Me.Mse_control_selectedloadout1.InitClientValues()

				'set the keyboard target
				Me.Mse_control_Keyboard1._selectedKey = CType(Me.Mse_control_selectedloadout1._loadoutmacro.Loadout_Key, Keys)
				Me.Mse_control_Keyboard1.lblKey_Hover.Text = CType(Me.Mse_control_selectedloadout1._loadoutmacro.Loadout_Key, Keys).ToString()
				Me.Mse_control_Keyboard1.lbl_key_type.Text = enumTypeKey.macro.ToString()

				_animationmode_loadout = AnimationMode.show
			End If

			TimerAnimationSelectedLoadout.Start()


		Catch ex As Exception

		End Try
	End Sub


	''' <summary>
	''' Same stop, step and restart scheme as the class timer, applied to the selected-loadout
	''' panel.
	''' </summary>
	Private Sub TimerAnimationSelectedLoadout_Tick(sender As Object, e As EventArgs) Handles TimerAnimationSelectedLoadout.Tick
		Try

			Me.TimerAnimationSelectedLoadout.Stop()

			If _animationmode_loadout = AnimationMode.show Then

				' Same step halving as the class slide. From xInitial the panel reaches exactly
				' xFinal along the X sequence traced for the class panel.
				While ((Me.Mse_control_selectedloadout1.Location.X + _speed_loadout) > (xFinal - _speed_loadout)) And (_speed_loadout <> 1)
					_speed_loadout \= 2
				End While

				'show
				If Me.Mse_control_selectedloadout1.Location.X < xFinal Then

					Me.Mse_control_selectedloadout1.Location = New Point(Me.Mse_control_selectedloadout1.Location.X + _speed_loadout, Mse_control_selectedloadout1.Location.Y)
				Else

					' The end of the chain. The panel is lit, the highlights are built from the
					' current class's macros, and the keyboard animates its keys and becomes
					' visible. Then the parent's configure submenu is shown.
					Me.Mse_control_selectedloadout1._mse_lightON = True
					Me.Mse_control_selectedloadout1.Invalidate()
					endAnimationShow_loadout = True
					LoadKeyboardControl()
					Me.Mse_control_Keyboard1.PlayAnimationShowKeys()
					Me.Mse_control_Keyboard1.Visible = True

					'show submenu
					DirectCast(Me.ParentForm, mse_Main_1024)._local_subMenu_Configure_BF1.mnuConfigure.Visible = True

				End If

				If Not endAnimationShow_loadout Then
					TimerAnimationSelectedLoadout.Start()
				End If

			ElseIf _animationmode_loadout = AnimationMode.hide Then

				' This mirrors the show branch, easing toward xInitial as the panel slides out.
				While ((Me.Mse_control_selectedloadout1.Location.X - _speed_loadout) < (xInitial + _speed_loadout)) And (_speed_loadout <> 1)
					_speed_loadout \= 2
				End While

				If Me.Mse_control_selectedloadout1.Location.X > xInitial Then

					'slide
					Me.Mse_control_selectedloadout1.Location = New Point(Me.Mse_control_selectedloadout1.Location.X - _speed_loadout, (Mse_control_selectedloadout1.Location.Y))
				Else
					endAnimationHide_loadout = True
					' Restarts the loadout animation once the panel is parked. Because X is no
					' longer xFinal, it slides back in.
					PlayAnimationSelectedLoadout()
				End If

				If Not endAnimationHide_loadout Then
					TimerAnimationSelectedLoadout.Start()
				End If

			End If

		Catch ex As Exception

		End Try
	End Sub
End Class
