Imports Mse_LocalDB
''' <summary>
''' Shows one supported controller at a time inside mse_device_Container and slides between them
''' with a timer. InitClientValues starts from the controller stored in the first entry of the
''' parent form's clientUser.mseUserDevices. The arrows then call DisplayDevice with a neighbouring
''' controller's Id. DisplayDevice fills the labels, adds a new mse_control_device_Controller and
''' starts PlayAnimationDevice. The timer first slides any current device off to the left and
''' disposes it, then eases the new one to the centre. The value labels and button_save edit the
''' user's first device and post it with UpdateController.
''' </summary>
Public Class mse_main_devices_controller
    Dim currentDevice As mse_control_device_Controller
    Dim nextDevice As mse_control_device_Controller
    ''' <summary>
    ''' True whenever no slide-in is running; the arrow handlers read it, so browsing is blocked
    ''' until the new device reaches the centre.
    ''' </summary>
    Dim endAnimationNextDevice As Boolean = True
    Dim endAnimationCurrentDevice As Boolean = True
    Dim speedDevice As Integer = 20
    Dim isnewDevice As Boolean = False
    Dim _CenterPosition As Integer = 0
    ''' <summary>
    ''' Matches the negative of the 400-pixel container width, so an outgoing device is fully hidden
    ''' before it is removed.
    ''' </summary>
    Dim _LeftPosition As Integer = -400
    ''' <summary>
    ''' Index of the shown controller in _mseControllers; both arrow handlers and button_save read
    ''' it.
    ''' </summary>
    Dim _selectedIndex As Integer = 0

    Const CS_DROPSHADOW As Integer = 131072

    Protected Overrides ReadOnly Property CreateParams() As System.Windows.Forms.CreateParams
        Get
            Dim cp As CreateParams
            cp = MyBase.CreateParams
            cp.ExStyle = cp.ExStyle Or 33554432
            Return cp
        End Get
    End Property

    ''' <summary>
    ''' SetStyle is given the Or of three flags, so all three are set to True.
    ''' </summary>
    Public Sub New()
        ' This call is required by the designer.
        InitializeComponent()

        ' Bitte fügen Sie Initialisierungen nach dem InitializeComponent()-Aufruf hinzu.
        SetStyle(ControlStyles.AllPaintingInWmPaint Or ControlStyles.DoubleBuffer _
        Or ControlStyles.UserPaint, True)
        UpdateStyles()

        Init_mse_main_devices()
    End Sub

    Private Sub Init_mse_main_devices()
        Try
            BackColor = Color.Transparent
            SetSkinImages()
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' DoubleBuffered is protected on Control, so it is set through reflection on each direct
    ''' child. Controls added later or nested in mse_device_Container are not covered.
    ''' </summary>
    Private Sub mse_main_devices_Load(sender As Object, e As EventArgs) Handles Me.Load
        Try

            Dim prop As System.Reflection.PropertyInfo = GetType(Control).GetProperty("DoubleBuffered", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic)
            For Each c As Control In Me.Controls

                Try
                    prop.SetValue(c, True, Nothing)
                Catch ex As Exception

                End Try

            Next

        Catch ex As Exception

        End Try

    End Sub
    Private Sub SetSkinImages()
        Try
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Quality settings are applied before base painting; the Finally makes sure MyBase.OnPaint
    ''' runs even if setting them throws.
    ''' </summary>
    Protected Overrides Sub OnPaint(e As PaintEventArgs)
        Try
            Try
                Dim g = e.Graphics
                g.SmoothingMode = Drawing2D.SmoothingMode.HighQuality
                g.CompositingQuality = Drawing2D.CompositingQuality.HighSpeed
            Catch ex As Exception

            End Try
        Finally
            MyBase.OnPaint(e)
        End Try
    End Sub

    Private _mseControllers As MseService.ArrayOfMseSupportedControllerDto
    ''' <summary>
    ''' Must be filled before InitClientValues or an arrow click, because DisplayDevice and both
    ''' arrows read the list directly.
    ''' </summary>
    Public Property mseControllers() As MseService.ArrayOfMseSupportedControllerDto
        Get
            Return _mseControllers
        End Get
        Set(value As MseService.ArrayOfMseSupportedControllerDto)
            _mseControllers = value
        End Set
    End Property


    ''' <summary>
    ''' Expects this control to sit on an mse_Main_1024 whose clientUser has at least one device;
    ''' otherwise the cast or index throws and the Catch leaves the panel empty.
    ''' </summary>
    Public Sub InitClientValues()
        Try

            With LeftArrow
                .Orientation = mse_Orientation.toLeft
                .BorderStyle = BorderStyle.None
                .SetSkinImages()
            End With

            With RightArrow
                .Orientation = mse_Orientation.toRight
                .BorderStyle = BorderStyle.None
                .SetSkinImages()
            End With

            DisplayDevice(CType(ParentForm, mse_Main_1024).clientUser.mseUserDevices(0).IdSupportedController)

        Catch ex As Exception

        End Try
    End Sub


    Private Sub DisplayDevice(IdSupportedController As Integer)
        Try
            ' When no Id matches, SelectedController is Nothing and the labels and animation below
            ' are left as they were.
            Dim SelectedController = (From x In _mseControllers Where x.Id = IdSupportedController Select x).FirstOrDefault

            _selectedIndex = _mseControllers.IndexOf(SelectedController)

            lblMseIntegration.Visible = True
            iscontrollerEnabled_value.Visible = True
            lblisEnabled.Visible = True
            ' Browsing away hides save, so unsaved toggles are dropped from view; the labels are
            ' refilled from clientUser.
            button_save.Visible = False
            ' Arrows are hidden at the ends so the ±1 index in the click handlers stays inside the
            ' list. The first controller also hides the enable/integration controls.
            If _selectedIndex = 0 Then
                LeftArrow.Visible = False
                RightArrow.Visible = _mseControllers.Count > 1

                lblMseIntegration.Visible = False
                iscontrollerEnabled_value.Visible = False
                lblisEnabled.Visible = False

            ElseIf _selectedIndex = _mseControllers.Count - 1 Then
                LeftArrow.Visible = True
                RightArrow.Visible = False
            Else
                LeftArrow.Visible = True
                RightArrow.Visible = True
            End If

            If SelectedController IsNot Nothing Then
                Name_value.Text = SelectedController.Controller_Name
                Model_value.Text = SelectedController.Controller_Model
                Manufacturer_value.Text = SelectedController.Controller_Manufacturer
                Buttons_value.Text = SelectedController.Controller_Buttons
                Layout_value.Text = SelectedController.Controller_Layouts

                ' isSelected reflects whether this controller is the one saved for the user. The
                ' enabled text always comes from the user's first device, whichever controller is
                ' shown.
                If IdSupportedController = CType(ParentForm, mse_Main_1024).clientUser.mseUserDevices(0).IdSupportedController Then
                    isSelected_value.Text = True.ToString()
                Else
                    isSelected_value.Text = False.ToString()
                End If
                iscontrollerEnabled_value.Text = CType(ParentForm, mse_Main_1024).clientUser.mseUserDevices(0).Controller_isEnabled.ToString()


                nextDevice = New mse_control_device_Controller
                nextDevice.deviceImage = SelectedController.mse_image
                nextDevice.Opacity = 0
                ' Starts just right of the centre slot, one device width along X; Y uses
                ' _CenterPosition, which is 0.
                nextDevice.Location = New Point(nextDevice.Width, 0)
                mse_device_Container.Controls.Add(nextDevice)

                nextDevice.PlayAnimation(AnimationMode.show, 1)
                ' With nothing shown the new device slides straight in; otherwise the old one
                ' leaves first.
                If currentDevice Is Nothing Then
                    PlayAnimationDevice(True)

                Else
                    PlayAnimationDevice(False)
                End If
                If CType(ParentForm, mse_Main_1024).clientUser.mseUserSettings(0).Sound_Interface Then Mse_LocalDB.AudioProvider.Sound.PlayResource("ArrowClickFXLow", False)
            End If

        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Sets the shared flags and restarts the step at 50 pixels; the tick handler reads isnewDevice
    ''' to pick which phase to run.
    ''' </summary>
    Private Sub PlayAnimationDevice(_isnew As Boolean)
        Try

            endAnimationNextDevice = False
            endAnimationCurrentDevice = False
            isnewDevice = _isnew
            speedDevice = 50

            TimerAnimationDevice.Interval = 1
            TimerAnimationDevice.Start()

        Catch ex As Exception

        End Try
    End Sub

    Private Sub TimerAnimationDevice_Tick(sender As Object, e As EventArgs) Handles TimerAnimationDevice.Tick
        Try
            ' The timer is stopped at the start of each tick and restarted only when more movement
            ' remains, so ticks never overlap.
            TimerAnimationDevice.Stop()
            If isnewDevice Then
                If nextDevice IsNot Nothing Then
                    ' Halves the step until one more move cannot pass the centre, easing the stop.
                    ' Integer assignment rounds, so from X=100: 100→50, then steps 25, 12, 6, 3,
                    ' 2, 1, 1 give 25, 13, 7, 4, 2, 1, 0.
                    Do While ((nextDevice.Location.X - speedDevice) < (_CenterPosition + speedDevice)) And speedDevice <> 1
                        speedDevice /= 2
                    Loop
                    If nextDevice.Location.X > _CenterPosition Then
                        nextDevice.Location = New Point(nextDevice.Location.X - speedDevice, _CenterPosition)
                    Else
                        endAnimationNextDevice = True
                        ' Only now does the new device become currentDevice, which the next
                        ' DisplayDevice uses to choose the slide-out phase.
                        currentDevice = nextDevice
                    End If
                Else
                    endAnimationNextDevice = True
                End If
                If endAnimationNextDevice Then
                    TimerAnimationDevice.Stop()
                Else
                    TimerAnimationDevice.Start()
                End If
            Else
                If currentDevice IsNot Nothing Then
                    If currentDevice.Location.X > _LeftPosition Then
                        ' Outgoing device moves left at a fixed 50 pixels per tick with no easing,
                        ' until X is at or below -400.
                        currentDevice.Location = New Point(currentDevice.Location.X - speedDevice, _CenterPosition)
                    Else
                        endAnimationCurrentDevice = True
                    End If
                    If endAnimationCurrentDevice Then
                        mse_device_Container.Controls.Remove(currentDevice)
                        currentDevice.Dispose()
                        currentDevice = Nothing
                        ' Removing and disposing the old control before switching phases keeps
                        ' only one device in the container; the restart also resets the step to
                        ' 50.
                        PlayAnimationDevice(True)
                    Else
                        TimerAnimationDevice.Start()
                    End If
                Else
                    endAnimationCurrentDevice = True
                End If
            End If

        Catch ex As Exception

        End Try
    End Sub

    Private Sub LeftArrow_Click(sender As Object, e As EventArgs) Handles LeftArrow.Click
        Try
            If endAnimationNextDevice Then
                ' Safe to index without a check only because LeftArrow is hidden at index 0.
                Dim _prevController As MseService.mseSupportedControllerDto = _mseControllers(_selectedIndex - 1)
                DisplayDevice(_prevController.Id)
            End If
        Catch ex As Exception

        End Try
    End Sub
    Private Sub RightArrow_Click(sender As Object, e As EventArgs) Handles RightArrow.Click
        Try
            If endAnimationNextDevice Then

                Dim _nextController As MseService.mseSupportedControllerDto = _mseControllers(_selectedIndex + 1)
                DisplayDevice(_nextController.Id)
            End If
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Any text equal to "true", in any case, glows green and everything else red. This includes
    ''' Buttons_value, which shows the controller's button text.
    ''' </summary>
    Private Sub value_TextChanged(sender As Object, e As EventArgs) Handles isSelected_value.TextChanged, iscontrollerEnabled_value.TextChanged, Buttons_value.TextChanged
        Try

            If CType(sender, mseLabel).Text.ToLower = "true" Then
                CType(sender, mseLabel).GlowColor = Color.DarkGreen

            Else
                CType(sender, mseLabel).GlowColor = Color.DarkRed
            End If
        Catch ex As Exception

        End Try
    End Sub

    Private Sub value_Click(sender As Object, e As EventArgs) Handles iscontrollerEnabled_value.Click
        Try
            With CType(sender, mseLabel)
                ' Toggles the text: "false" in any case becomes "True", any other text becomes
                ' "False".
                .Text = (CType(sender, mseLabel).Text.ToLower = False.ToString.ToLower).ToString
            End With
            button_save.Visible = True
        Catch ex As Exception

        End Try
    End Sub

    Private Sub _value_MouseEnter(sender As Object, e As EventArgs) Handles isSelected_value.MouseEnter, iscontrollerEnabled_value.MouseEnter, button_save.MouseEnter
        Try
            CType(sender, mseLabel).Glow = 12

            If CType(ParentForm, mse_Main_1024).clientUser.mseUserSettings(0).Sound_Interface Then Mse_LocalDB.AudioProvider.Sound.PlayResource("hover", False)

        Catch ex As Exception

        End Try
    End Sub

    Private Sub _value_MouseLeave(sender As Object, e As EventArgs) Handles isSelected_value.MouseLeave, iscontrollerEnabled_value.MouseLeave, button_save.MouseLeave
        Try
            CType(sender, mseLabel).Glow = 9
        Catch ex As Exception

        End Try
    End Sub

    Private Sub isSelected_value_Click(sender As Object, e As EventArgs) Handles isSelected_value.Click
        Try
            ' Only turns selection on; clicking a selected controller does nothing, so selection
            ' is changed by saving another controller.
            If isSelected_value.Text.ToLower = False.ToString.ToLower Then
                isSelected_value.Text = True.ToString.ToLower
                button_save.Visible = True
            End If
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Saves the enabled text, and the browsed controller's Id (_selectedIndex) when it is marked
    ''' selected, into a copy of the user. It then replaces clientUser with the server's returned
    ''' user. CBool accepts the "True"/"False"/"true" texts the labels hold. On any failure the
    ''' Catch skips hiding save, so it stays visible.
    ''' </summary>
    Private Sub button_save_Click(sender As Object, e As EventArgs) Handles button_save.Click
        Dim proxy As MseService.WebServiceSoapClient = Nothing
        Try
            proxy = New MseService.WebServiceSoapClient

            'post
            Dim User As MseService.mseUserDto = CType(ParentForm, mse_Main_1024).clientUser.Copy()
            With User
                If CBool(isSelected_value.Text) Then .mseUserDevices(0).IdSupportedController = _mseControllers(_selectedIndex).Id
                .mseUserDevices(0).Controller_isEnabled = CBool(iscontrollerEnabled_value.Text)
            End With

            'update mseServer
            CType(ParentForm, mse_Main_1024).clientUser = proxy.UpdateController(User)

            proxy.Close()

            'hide save button
            button_save.Visible = False

        Catch ex As Exception
            If proxy IsNot Nothing Then proxy.Abort()
        End Try
    End Sub
End Class
