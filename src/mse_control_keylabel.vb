Imports Mse_LocalDB

''' <summary>
''' Shows a bound key as text and, on hover or click, widens from 101 to 155 pixels while a timer
''' slides the change label into view; moving away slides it back and collapses the control.
''' Clicking the change label switches to the capture state, builds a new mse_Keyboard dialog beside
''' the control, fills it with the user, key, key type, highlighted keys and skin corners, and shows
''' it modally. As the dialog closes, its Closing handler returns to the show state, applies the
''' captured key if it differs from the old one, and raises Capture_End to pair with Capture_Start.
''' The parent form must be mse_Main_1024 for sounds, skinning and the dialog owner.
''' </summary>
Public Class mse_control_keylabel

    '''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
    '''Events
    '''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
    Public Event Key_Changed(ByVal _key As Keys)


    ''' <summary>
    ''' Show allows hover and slide animations, capture holds while the keyboard dialog is open, and
    ''' Resetstate treats capture and conflict alike.
    ''' </summary>
    Private Enum stateKeyControl
        show = 0
        capture = 1
        conflict = 2
    End Enum

    Public Event Capture_Start(ByVal sender As mse_control_keylabel)
    Public Event Capture_End(ByVal sender As mse_control_keylabel)

    ''' <summary>
    ''' Keys handed to the keyboard dialog on each capture; each entry is copied into a new, hidden
    ''' mseKeyboard_Key, so the dialog receives new key objects rather than these.
    ''' </summary>
    Public _KeyHighlighted As List(Of mseKeyboard_Key)

    '######################################################
    '###properties uses to init layout

    Friend WithEvents _tempKeyboard As New mse_Keyboard

    Private _onlyEvents As Boolean = False

    Public Property onlyEvents() As Boolean
        Get
            Return _onlyEvents
        End Get
        Set(ByVal value As Boolean)
            _onlyEvents = value
        End Set
    End Property

    ''' <summary>
    ''' _oldValue snapshots this when capture starts so the Closing handler can tell whether a
    ''' different key was picked.
    ''' </summary>
    Private _key As Keys = Keys.None

    Public Property key() As Keys
        Get
            Return _key
        End Get
        Set(ByVal value As Keys)
            ' Every assignment, even of an unchanged value, rewrites the label and raises
            ' Key_Changed; an exception from the label or a handler is swallowed here.
            _key = value
            Try
                lbl_key.Text = _key.ToString
                RaiseEvent Key_Changed(value)
            Catch ex As Exception

            End Try

        End Set
    End Property

    ''' <summary>
    ''' keytype, not typeKey, is what lbl_Change_Click passes to the keyboard dialog as its key
    ''' type.
    ''' </summary>
    Private _keytype As enumTypeKey

    Public Property keytype() As enumTypeKey
        Get
            Return _keytype
        End Get
        Set(ByVal value As enumTypeKey)
            _keytype = value
        End Set
    End Property


    Private _typeKey As enumTypeKey = enumTypeKey.loadout

    Public Property typeKey() As enumTypeKey
        Get
            Return _typeKey
        End Get
        Set(ByVal value As enumTypeKey)
            _typeKey = value
        End Set
    End Property

    Private _isReadOnly As Boolean = False

    Public Property isReadOnly() As Boolean
        Get
            Return _isReadOnly
        End Get
        Set(ByVal value As Boolean)
            _isReadOnly = value
        End Set
    End Property


    ''' <summary>
    ''' The state gates the mouse handlers: slides start only in show, and a click on the change
    ''' label during capture opens no second dialog.
    ''' </summary>
    Private _statekc As stateKeyControl = stateKeyControl.show
    Private _oldValue As Keys

    ''' <summary>
    ''' initialPoint is where lbl_Change rests when collapsed and finalPoint the X a right slide
    ''' approaches; minSize and maxSize are the collapsed and expanded widths.
    ''' </summary>
    Private initialPoint As New Point(63, 2)
    Private finalPoint As New Point(105, 2)
    Private minSize As Integer = 101
    Private maxSize As Integer = 155

    ''' <summary>
    ''' Direction read by every slide tick; _speedslide is the step in pixels, reset to 10 for each
    ''' slide and halved near the target.
    ''' </summary>
    Private _orientation As mse_Orientation = mse_Orientation.right
    Private _speedslide As Integer = 4
    ''' <summary>
    ''' Keeps MouseEnter from replaying the hover sound and slide while the pointer already counts
    ''' as inside; MouseLeave clears it only once the cursor is really outside.
    ''' </summary>
    Private _hover As Boolean = False
    Private capturePhrase As String = "PRESS..."

    Private Const CS_DROPSHADOW = &H20000

    ''' <summary>
    ''' The quality settings are applied before the base class raises Paint, so Paint handlers draw
    ''' with them; the Finally makes sure the base paint still runs.
    ''' </summary>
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

    Private _showMacro As Boolean = True
    Protected Overrides ReadOnly Property CreateParams As CreateParams
        Get
            ' The extended style 0x2000000 is WS_EX_COMPOSITED, which has Windows paint the window
            ' and its children bottom to top with double buffering.
            Dim cp As CreateParams = MyBase.CreateParams

            'causes a flicker when i drag the panel out of the parent
            cp.ExStyle = cp.ExStyle Or &H2000000
            Return cp

        End Get
    End Property

    Public Property showMacro() As Boolean
        Get
            Return _showMacro
        End Get
        Set(ByVal value As Boolean)
            _showMacro = value
        End Set
    End Property

    Public Sub New()
        InitializeComponent()
        Me.SetStyle(ControlStyles.AllPaintingInWmPaint Or
  ControlStyles.OptimizedDoubleBuffer Or
  ControlStyles.ResizeRedraw Or
  ControlStyles.UserPaint, True)
        Me.UpdateStyles()
        ' Runs after InitializeComponent, so it overrides designer values: collapsed width and a
        ' hidden change label parked at initialPoint.
        init_mse_control()
    End Sub

    Private Sub init_mse_control()
        Try
            Me.BackColor = Color.Transparent
            Me.Width = minSize
            lbl_Change.Location = initialPoint
            lbl_Change.Visible = False
            _KeyHighlighted = New List(Of mseKeyboard_Key)
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Cancels a capture from outside; in the show state it does nothing, so Capture_End is raised
    ''' only after a capture has started.
    ''' </summary>
    Public Sub Resetstate()
        Try
            If _statekc = stateKeyControl.capture Or _statekc = stateKeyControl.conflict Then
                Me.TimerAnimationExit.Stop()
                _statekc = stateKeyControl.show
                lbl_Change.Text = "Change"
                lbl_Change.Location = initialPoint
                lbl_Change.Visible = False
                RaiseEvent Capture_End(Me)
            End If
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' A right slide shows lbl_Change and widens to maxSize first so the label has room; a left
    ''' slide leaves width and visibility for the tick to change when the slide ends.
    ''' </summary>
    Public Sub PlayAnimationSlide(ByVal _slideto As mse_Orientation)
        Try
            _orientation = _slideto

            If _orientation = mse_Orientation.right Then
                lbl_Change.Visible = True
                Me.Width = maxSize
            ElseIf _orientation = mse_Orientation.left Then
            End If
            _speedslide = 10
            ' The Windows Forms timer ticks on the message loop, so real ticks come slower than 1
            ' ms and never overlap the handler.
            Me.TimerAnimationSlide.Interval = 1
            Me.TimerAnimationSlide.Start()
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Each tick stops the timer, takes one step and restarts only if more movement remains, so the
    ''' slide ends when no step can be taken.
    ''' </summary>
    Private Sub TimerAnimationSlide_Tick(sender As Object, e As EventArgs) Handles TimerAnimationSlide.Tick
        Try
            Me.TimerAnimationSlide.Stop()
            ' Right from X 63 with step 10: 73, 83, 93, 103; at 103, 113 and then 108 pass 105, so
            ' the step halves to 5 and then 2, and 105 is not below 105, so the slide stops at
            ' 103.
            If _orientation = mse_Orientation.right Then

                '###########################sliding panel to right

                Do While (lbl_Change.Location.X + _speedslide > finalPoint.X)

                    _speedslide \= 2
                Loop
                If lbl_Change.Location.X + _speedslide < finalPoint.X Then
                    lbl_Change.Location = New Point(lbl_Change.Location.X + _speedslide, lbl_Change.Location.Y)
                    Me.TimerAnimationSlide.Start()
                Else
                    'is on the right position
                End If

            ElseIf _orientation = mse_Orientation.left Then

                '############################sliding panel to left

                Do While (lbl_Change.Location.X - _speedslide < initialPoint.X)
                    _speedslide \= 2
                Loop
                ' Left from 103: 93, 83, 73; 73 minus 10 is 63, neither below nor above
                ' initialPoint.X, so the label stays at 73 and the else branch hides it and
                ' collapses the control.
                If lbl_Change.Location.X - _speedslide > initialPoint.X Then
                    lbl_Change.Location = New Point(lbl_Change.Location.X - _speedslide, lbl_Change.Location.Y)
                    Me.TimerAnimationSlide.Start()
                Else
                    'is on the left position
                    lbl_Change.Visible = False
                    ' Collapsing only here keeps the control wide until the label has finished
                    ' sliding back.
                    Me.Width = minSize
                End If
            End If
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' A click on the control or key text toggles: collapsed slides out, expanded slides back;
    ''' read-only controls never slide, and nothing happens outside show.
    ''' </summary>
    Private Sub mse_control_keylabel_MouseDown(sender As Object, e As MouseEventArgs) Handles Me.MouseDown, lbl_key.MouseDown
        Try
            If _statekc = stateKeyControl.show Then
                If _hover = False Then _hover = True
                If Me.Width = minSize Then
                    If isReadOnly = False Then PlayAnimationSlide(mse_Orientation.right)
                ElseIf Me.Width = maxSize Then
                    If isReadOnly = False Then PlayAnimationSlide(mse_Orientation.left)
                End If
            End If
        Catch ex As Exception

        End Try
    End Sub

    Private Sub mse_control_keylabel_MouseMove(sender As Object, e As MouseEventArgs) Handles Me.MouseMove, lbl_key.MouseMove
        Try
            ' Any movement over a collapsed control in show reopens it without a new MouseEnter;
            ' because it sets _hover, a later MouseEnter plays no sound.
            If _statekc = stateKeyControl.show And Me.Width = minSize Then
                If _hover = False Then _hover = True
                If isReadOnly = False Then PlayAnimationSlide(mse_Orientation.right)
            End If
        Catch ex As Exception

        End Try
    End Sub

    Private Sub mse_control_keylabel_MouseEnter(sender As Object, e As EventArgs) Handles Me.MouseEnter
        Try
            If _hover = False Then
                _hover = True
                If _statekc = stateKeyControl.capture Then Exit Sub
                ' Needs ParentForm to be mse_Main_1024 with at least one settings entry; otherwise
                ' the cast or index throws, the Catch ends the handler and the slide is skipped
                ' too.
                If CType(Me.ParentForm, mse_Main_1024).clientUser.mseUserSettings(0).Sound_Interface = True Then Mse_LocalDB.AudioProvider.Sound.PlayResource("hover", False)
                If isReadOnly = False Then PlayAnimationSlide(mse_Orientation.right)
            End If
        Catch ex As Exception

        End Try
    End Sub

    Private Sub mse_control_keylabel_MouseLeave(sender As Object, e As EventArgs) Handles Me.MouseLeave
        Try
            ' Moving onto a child label raises MouseLeave while the cursor is still inside; this
            ' check ignores that so the change label does not slide away under the pointer.
            If Me.DisplayRectangle.Contains(Me.PointToClient(Cursor.Position)) Then Exit Sub
            _hover = False
            ' Only show slides back; during capture the layout waits for the Closing handler to
            ' reset it.
            If _statekc = stateKeyControl.show Then
                PlayAnimationSlide(mse_Orientation.left)
            ElseIf _statekc = stateKeyControl.capture Or _statekc = stateKeyControl.conflict Then
            End If
        Catch ex As Exception

        End Try
    End Sub

    Private Sub mse_control_keylabel_Load(sender As Object, e As EventArgs) Handles Me.Load
        Try
            ' DoubleBuffered is protected on Control, so reflection with NonPublic switches it on
            ' for each child; a failure on one child does not stop the others.
            Dim dbProp As Reflection.PropertyInfo = GetType(Control).GetProperty("DoubleBuffered", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic)
            For Each c As Control In Me.Controls
                ' Leaving the panel straight from a child raises MouseLeave only on that child.
                AddHandler c.MouseLeave, AddressOf mse_control_keylabel_MouseLeave
                Try
                    dbProp.SetValue(c, True, Nothing)
                Catch ex As Exception

                End Try
            Next
        Catch ex As Exception

        End Try
    End Sub

    Private Sub lbl_Change_MouseEnter(sender As Object, e As EventArgs) Handles lbl_Change.MouseEnter
        Try
            If CType(Me.ParentForm, mse_Main_1024).clientUser.mseUserSettings(0).Sound_Interface = True Then Mse_LocalDB.AudioProvider.Sound.PlayResource("hover", False)
            lbl_Change.GlowColor = Color.RoyalBlue
        Catch ex As Exception

        End Try
    End Sub

    Private Sub lbl_Change_MouseLeave(sender As Object, e As EventArgs) Handles lbl_Change.MouseLeave
        Try
            lbl_Change.GlowColor = Color.Olive
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Only show starts a capture; the current key is saved in _oldValue before the labels switch
    ''' to their waiting text.
    ''' </summary>
    Private Sub lbl_Change_Click(sender As Object, e As EventArgs) Handles lbl_Change.Click
        Try
            If _statekc = stateKeyControl.show Then

                _statekc = stateKeyControl.capture  'capture
                _oldValue = _key
                lbl_Change.Text = "Waiting"
                lbl_key.Text = capturePhrase

                'me permite mostrar el teclado en forma dialog modal, para lo cual tomo la referencia de la posision actual
                ' del control , de esta manera muestro el teclado cerca del control que lo hace mostrar
                Dim senderLocation As Point = sender.Location
                ' sender is lbl_Change, so its Location is relative to this control and
                ' PointToScreen turns it into screen coordinates for placing the dialog.
                Dim startposition As Point = Me.PointToScreen(senderLocation)
                Dim mainForm = CType(Me.ParentForm, mse_Main_1024)
                ' A new dialog on each capture also rebinds the WithEvents field, so the Closing
                ' handler follows the current dialog.
                If _tempKeyboard IsNot Nothing Then _tempKeyboard.Dispose()
                _tempKeyboard = New mse_Keyboard
                With _tempKeyboard
                    ' Places the dialog beside the change label on the roomier side: to its right
                    ' in the left half, to its left in the right half, above it in the lower half;
                    ' with a 1920 by 1040 working area and the label at (300, 700), the dialog
                    ' goes to (342, 700 minus its height).
                    If startposition.Y < Screen.GetWorkingArea(startposition).Height \ 2 Then
                        If startposition.X < Screen.GetWorkingArea(startposition).Width \ 2 Then
                            .Location = New Point(startposition.X + sender.Width, startposition.Y)
                        Else
                            .Location = New Point((startposition.X - _tempKeyboard.Width) - sender.Width, startposition.Y)
                        End If
                    Else
                        If startposition.X < Screen.GetWorkingArea(startposition).Width \ 2 Then
                            .Location = New Point(startposition.X + sender.Width, startposition.Y - _tempKeyboard.Height)
                        Else
                            .Location = New Point((startposition.X - _tempKeyboard.Width) - sender.Width, startposition.Y - _tempKeyboard.Height)
                        End If
                    End If
                    ' The inner keyboard gets the user before its init, layout and skin calls; the
                    ' selected key is copied to it only after them, followed by the highlighted
                    ' keys and ShowKeys.
                    .Mse_control_Keyboard1._clientUser = mainForm.clientUser
                    ._selectedKey = Me.key
                    ._KeyType = Me.keytype
                    .Mse_control_Keyboard1.lbl_Debug.Checked = True
                    .Mse_control_Keyboard1.lbl_action.Checked = True
                    .Mse_control_Keyboard1.InitClientValues()
                    .Mse_control_Keyboard1.LoadKeyboardLayout()
                    .Mse_control_Keyboard1.SetSkinImages()
                    .Mse_control_Keyboard1._selectedKey = ._selectedKey
                    .Mse_control_Keyboard1.lbl_key_type.Text = ._KeyType.ToString
                    For Each hlk In Me._KeyHighlighted
                        Dim _hlk As New mseKeyboard_Key
                        With _hlk
                            .isvisible = False
                            .keycolor = hlk.keycolor
                            .keyGlowLeft = hlk.keyGlowLeft
                            .keyGlowRight = hlk.keyGlowRight
                            .keyImageLeft = hlk.keyImageLeft
                            .keyImageLeftOriginal = hlk.keyImageLeftOriginal
                            .keyImageRight = hlk.keyImageRight
                            .keyImageRightOriginal = hlk.keyImageRightOriginal
                            .keyRectangle = hlk.keyRectangle
                            .keyType = hlk.keyType
                            .msekeyCode = hlk.msekeyCode
                            .opacity = hlk.opacity
                        End With
                        .Mse_control_Keyboard1.AddHighLightedKey(_hlk)
                    Next
                    .Mse_control_Keyboard1.showMacros = Me.showMacro
                    .Mse_control_Keyboard1.ShowKeys()
                    ._mse_BottomLeft_Corner = mainForm._mse_skin_main_LBCorner
                    ._mse_BottomRight_Corner = mainForm._mse_skin_main_RBCorner
                    ._mse_TopLeft_Corner = mainForm._mse_skin_main_LTCorner
                    ._mse_TopRight_Corner = mainForm._mse_skin_main_RTCorner
                    ._mse_BottomLeft_CornerShadow = mainForm._mse_skin_main_LBSCorner
                    ._mse_BottomRight_CornerShadow = mainForm._mse_skin_main_RBSCorner
                    ._mse_TopLeft_CornerShadow = mainForm._mse_skin_main_LTSCorner
                    ._mse_TopRight_CornerShadow = mainForm._mse_skin_main_RTSCorner
                    .Owner = mainForm
                    .InitClientValues()
                End With

                ' ShowDialog blocks until the dialog closes, and by then the Closing handler has
                ' already raised Capture_End.
                RaiseEvent Capture_Start(Me)
                _tempKeyboard.ShowDialog()
            ElseIf _statekc = stateKeyControl.capture Then  'capture
            ElseIf _statekc = stateKeyControl.conflict Then  'conflict
            End If
            ' Because ShowDialog blocks, this click sound plays after the dialog closes; a click
            ' in capture or conflict only plays the sound.
            If CType(Me.ParentForm, mse_Main_1024).clientUser.mseUserSettings(0).Sound_Interface = True Then Mse_LocalDB.AudioProvider.Sound.PlayResource("click", False)
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Each tick collapses the control if it is still expanded, and the timer keeps firing every 7
    ''' seconds until Resetstate stops it.
    ''' </summary>
    Private Sub PlayAnimationExit()
        Try
            Me.TimerAnimationExit.Interval = 7000
            Me.TimerAnimationExit.Enabled = True
        Catch ex As Exception

        End Try
    End Sub
    Private Sub TimerAnimationExit_Tick(sender As Object, e As EventArgs) Handles TimerAnimationExit.Tick
        Try
            If Me.Width = maxSize Then PlayAnimationSlide(mse_Orientation.left)
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Disables every sibling in the parent except this control, and UnLockParentControls
    ''' re-enables them; with no parent the loop throws and the Catch ends it.
    ''' </summary>
    Private Sub LockParentControls()
        Try
            For Each sc As Control In Me.Parent.Controls
                If sc Is Me Then Continue For
                sc.Enabled = False
            Next
        Catch ex As Exception

        End Try
    End Sub

    Private Sub UnLockParentControls()
        Try
            For Each sc As Control In Me.Parent.Controls
                If sc Is Me Then Continue For
                sc.Enabled = True
            Next
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Runs as the dialog closes, before ShowDialog returns to lbl_Change_Click.
    ''' </summary>
    Private Sub _tempKeyboard_Closing(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles _tempKeyboard.Closing
        Try
            _statekc = stateKeyControl.show
            ' No captured key, or the old key again, only restores the label text, so Key_Changed
            ' is not raised; a different key goes through the key property, which updates the
            ' label and raises it.
            If _tempKeyboard.capturedKey Is Nothing OrElse _tempKeyboard.capturedKey.msekeyCode = _oldValue Then
                lbl_key.Text = _oldValue.ToString
            Else
                key = _tempKeyboard.capturedKey.msekeyCode
            End If
            lbl_Change.Text = "Change"
            lbl_Change.Visible = False
            lbl_Change.Location = initialPoint
            ' Jumps straight to the collapsed layout without animation and clears _hover, so the
            ' next entry plays the hover sound and slides again.
            Me.Width = minSize
            _hover = False
            ' If ParentForm is not mse_Main_1024 the cast throws and Capture_End is not raised.
            CType(Me.ParentForm, mse_Main_1024).Enabled = True
            RaiseEvent Capture_End(Me)
        Catch ex As Exception

        End Try
    End Sub
End Class
