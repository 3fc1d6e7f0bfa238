Imports Mse_LocalDB
''' <summary>
''' Each step sets every value label from the displayed keyboard and the user's first saved device.
''' The keyboard picture slides in from the right, and any picture already shown slides out to the
''' left first. The timer ticks drive that slide. Clicks on the editable labels only change their
''' text and reveal the save label, and saving sends everything to the web service in one call.
''' </summary>
Public Class mse_main_devices

#Region "Animation Property"
    ''' <summary>
    ''' The picture control that sits at the centre; it becomes the outgoing picture on the next
    ''' DisplayDevice call.
    ''' </summary>
    Private currentDevice As mse_control_device_Keyboard
    ''' <summary>
    ''' The incoming picture control; it waits at its start X while the outgoing one slides away.
    ''' </summary>
    Private nextDevice As mse_control_device_Keyboard
    ''' <summary>
    ''' False from PlayAnimationDevice until the slide-in ends; the arrow clicks are ignored while
    ''' it is False, so they are blocked through both slide phases.
    ''' </summary>
    Private endAnimationNextDevice As Boolean = True
    Private endAnimationCurrentDevice As Boolean = True
    ''' <summary>
    ''' Pixels moved per tick; PlayAnimationDevice resets it to 50 and the slide-in halves it as the
    ''' picture nears the centre.
    ''' </summary>
    Private speedDevice As Integer = 20
    ''' <summary>
    ''' Chooses the tick branch: True slides nextDevice in, False slides currentDevice out.
    ''' </summary>
    Private isnewDevice As Boolean = False

    ''' <summary>
    ''' Target X of the slide-in, also used as Y for both slides, so pictures stay on the
    ''' container's top edge.
    ''' </summary>
    Private _CenterPosition As Integer = 0
    ''' <summary>
    ''' Target X of the slide-out; it matches the 400-pixel width the designer gives
    ''' mse_device_Container.
    ''' </summary>
    Private _LeftPosition As Integer = -400
    ''' <summary>
    ''' Position of the displayed keyboard in mseKeyboards; the arrows and save read it.
    ''' </summary>
    Private _selectedIndex As Integer = 0
#End Region

    Private Const CS_DROPSHADOW As Integer = &H20000

    Protected Overrides ReadOnly Property CreateParams As CreateParams
        Get
            Dim cp As CreateParams = MyBase.CreateParams

            ' ORs one extra extended-style bit into the base parameters, keeping every bit the
            ' base already set.
            cp.ExStyle = cp.ExStyle Or &H2000000
            Return cp
        End Get
    End Property

    Public Sub New()
        InitializeComponent()
        Me.SetStyle(CType(0, ControlStyles), True)
        Me.UpdateStyles()
        Init_mse_main_devices()
    End Sub

#Region "events"
    Private Sub Init_mse_main_devices()
        Try
            Me.BackColor = Color.Transparent
        Catch ex As Exception
        End Try
    End Sub

    Private Sub mse_main_devices_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            ' DoubleBuffered is not public on Control, so it is set through reflection; only
            ' direct children are covered, not controls added to mse_device_Container later.
            Dim pi = GetType(Control).GetProperty("DoubleBuffered", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
            For Each c As Control In Controls
                ' Per-child Try, so one failing control does not stop the rest from being set.
                Try
                    pi.SetValue(c, True, Nothing)
                Catch ex As Exception
                End Try
            Next
        Catch ex As Exception
        End Try
    End Sub

    Private Sub mse_main_devices_Disposed(sender As Object, e As EventArgs) Handles MyBase.Disposed
        Try
            ' Lighting is restored before the shutdown call, and both run when the control is
            ' disposed.
            mse_core_Logitech.LogiLedRestoreLighting()
            mse_core_Logitech.LogiLedShutdown()
        Catch ex As Exception
        End Try
    End Sub

#End Region

#Region "OnPaint"
    Private Sub SetSkinImages()
        Try
        Catch ex As Exception

        End Try
    End Sub

#End Region

    Protected Overrides Sub OnPaint(e As System.Windows.Forms.PaintEventArgs)
        Try
            ' These settings are made before MyBase.OnPaint raises Paint, so Paint handlers draw
            ' with them.
            With e.Graphics
                .SmoothingMode = Drawing.Drawing2D.SmoothingMode.HighQuality
                .CompositingQuality = Drawing.Drawing2D.CompositingQuality.HighSpeed
            End With
        Catch ex As Exception
        Finally
            ' In Finally so the base painting runs even if the settings throw.
            MyBase.OnPaint(e)
        End Try
    End Sub

#Region "KeyboardDevices"

    ''' <summary>
    ''' The keyboard list that DisplayDevice and the arrows index into through the backing field
    ''' _mseKeyboards; it must be set before InitClientValues.
    ''' </summary>
    Public Property mseKeyboards As MseService.ArrayOfMseSupportedKeyboardDto

    ''' <summary>
    ''' Must be called once the control is hosted on mse_Main_1024 with mseKeyboards set, because it
    ''' opens on the user's first saved keyboard; any failure is swallowed and nothing is shown.
    ''' </summary>
    Public Sub InitClientValues()
        Try
            With Me.LeftArrow
                .Orientation = Mse_orientation.Left
                .BorderStyle = BorderStyle.None
                .SetSkinImages()
            End With
            With Me.RightArrow
                .Orientation = Mse_orientation.Right
                .BorderStyle = BorderStyle.None
                .SetSkinImages()
            End With
            DisplayDevice(CType(Me.ParentForm, mse_Main_1024).clientUser.mseUserDevices(0).IdSupportedKeyboard)
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Rebuilds the whole panel for one keyboard Id. Light, LCD and layout always come from the
    ''' user's saved device, so browsing drops unsaved toggles, and the save label is hidden again.
    ''' </summary>
    Private Sub DisplayDevice(idSupportedKeyboard As Integer)
        Try
            'Retrieve the supported keyboards whose Id is equal to the parameter idSupportedKeyboard
            Dim mseKeyboards_tmp = From s In _mseKeyboards
                                            Where s.Id = idSupportedKeyboard
                                            Select s
            'Get the first keyboard in the list
            Dim mseKeyboard = mseKeyboards_tmp.FirstOrDefault

            ' This index is what the arrows step from and what save writes back.
            _selectedIndex = _mseKeyboards.IndexOf(mseKeyboard)
            lblLightSettings.Visible = True
            isLightEnabled_value.Visible = True
            lblisLightEnabled.Visible = True

            button_save.Visible = False

            ' Example with three keyboards: index 0 hides the left arrow and the light settings,
            ' index 2 hides the right arrow, and index 1 shows both arrows.
            If _selectedIndex = 0 Then
                LeftArrow.Visible = False
                RightArrow.Visible = _mseKeyboards.Count > 1
                lblLightSettings.Visible = False
                isLightEnabled_value.Visible = False
                lblisLightEnabled.Visible = False
            ElseIf _selectedIndex = _mseKeyboards.Count - 1 Then
                LeftArrow.Visible = True
                RightArrow.Visible = False
            Else
                LeftArrow.Visible = True
                RightArrow.Visible = True
            End If

            If mseKeyboard IsNot Nothing Then
                Name_value.Text = mseKeyboard.Keyboard_Name
                Model_value.Text = mseKeyboard.Keyboard_Model
                Manufacturer_value.Text = mseKeyboard.Keyboard_Manufacturer
                Type_value.Text = mseKeyboard.Keyboard_Type
                Buttons_value.Text = mseKeyboard.Keyboard_Buttons.ToString
                Keys_value.Text = mseKeyboard.Keyboard_Keys
                issupportLight_value.Text = mseKeyboard.isLight.ToString

                ' Only this manufacturer shows the extra info block and the LCD toggle.
                If mseKeyboard.Keyboard_Manufacturer = "Logitech" Then
                    lblLogitechTitle.Visible = True
                    isLCD_value.Visible = True
                    logitech_type_value.Visible = True
                    lbl_supportlcd.Visible = True
                    lbl_LogitechType.Visible = True
                    isLCD_value.Text = mseKeyboard.isLCD.ToString

                    lblLCDEnabled.Visible = True
                    LCDEnabled_value.Visible = True

                    logitech_type_value.Text = mseKeyboard.Logitech_DeviceType
                Else
                    lblLogitechTitle.Visible = False
                    isLCD_value.Visible = False
                    logitech_type_value.Visible = False
                    lbl_supportlcd.Visible = False
                    lbl_LogitechType.Visible = False
                    lblLCDEnabled.Visible = False
                    LCDEnabled_value.Visible = False
                End If

                ' The selected flag is true only when the shown keyboard is the one saved on the
                ' user's first device.
                If idSupportedKeyboard = CType(Me.ParentForm, mse_Main_1024).clientUser.mseUserDevices(0).IdSupportedKeyboard Then
                    isSelected_value.Text = True.ToString
                Else
                    isSelected_value.Text = False.ToString
                End If
                isLightEnabled_value.Text = CType(Me.ParentForm, mse_Main_1024).clientUser.mseUserDevices(0).Keyboard_LightEnabled.ToString
                Layout_value.Text = CType(Me.ParentForm, mse_Main_1024).clientUser.mseUserDevices(0).Keyboard_Layout.ToString
                LCDEnabled_value.Text = CType(Me.ParentForm, mse_Main_1024).clientUser.mseUserDevices(0).Keyboard_LCDEnabled.ToString

                ' A new picture control is built on every call; the previous one is removed and
                ' disposed by the tick once it has slid out.
                nextDevice = New mse_control_device_Keyboard
                nextDevice.deviceImage = mseKeyboard.mse_image
                nextDevice.Opacity = 0
                ' add new control to the right of the container
                nextDevice.Location = New Point(nextDevice.Width, 0)

                mse_device_Container.Controls.Add(nextDevice)

                'call the show method for the new control
                nextDevice.PlayAnimation(AnimationMode.show, 1)

                ' The first display has nothing to slide out, so it goes straight to the slide-in.
                If currentDevice Is Nothing Then
                    PlayAnimationDevice(True)
                Else
                    PlayAnimationDevice(False)
                End If

                ' The click sound plays only when the user's interface-sound setting is on.
                If CType(Me.ParentForm, mse_Main_1024).clientUser.mseUserSettings(0).Sound_Interface Then AudioProvider.Sound.PlayResource("ArrowClickFXLow", False)

            End If
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Arms both phases and starts the tick loop; passing False makes the tick slide the current
    ''' picture out and then call this again with True.
    ''' </summary>
    Private Sub PlayAnimationDevice(_isnew As Boolean)
        Try

            endAnimationNextDevice = False
            endAnimationCurrentDevice = False
            isnewDevice = _isnew

            ' Reset is needed because the slide-in leaves speedDevice at 1.
            speedDevice = 50

            TimerAnimationDevice.Interval = 1
            'start timer
            TimerAnimationDevice.Start()
        Catch ex As Exception
        End Try
    End Sub

    Private Sub TimerAnimationDevice_Tick(sender As Object, e As EventArgs) Handles TimerAnimationDevice.Tick
        ' Stopped at entry and restarted only at the end, so a slow tick never overlaps the next
        ' one.
        Try
            'stop the current timer
            TimerAnimationDevice.Stop()

            If isnewDevice Then
                'next device
                If nextDevice IsNot Nothing Then

                    'automatically assign a velocity , the closer it is to center position the slower will be the speed
                    Do While (nextDevice.Location.X - speedDevice) < (_CenterPosition + speedDevice) And speedDevice <> 1
                        ' Worked example with centre 0 and speed 50: X drops by 50 down to 50; at
                        ' 50 the speed halves to 25, giving 25; then 12 gives 13, 6 gives 7, and 3
                        ' gives 4; the speed then reaches 1 and X steps 3, 2, 1, 0.
                        speedDevice = speedDevice \ 2
                    Loop

                    If nextDevice.Location.X > _CenterPosition Then
                        nextDevice.Location = New Point(nextDevice.Location.X - speedDevice, _CenterPosition)
                    Else
                        'stop animation when reach the CenterPosition
                        endAnimationNextDevice = True

                        ' Hand-off: the arrived picture becomes the one the next DisplayDevice
                        ' slides out.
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

                    ' The slide-out keeps the reset speed of 50 with no halving: from 0 it takes 8
                    ' moves to reach -400, and a ninth tick ends it.
                    If currentDevice.Location.X > _LeftPosition Then
                        currentDevice.Location = New Point(currentDevice.Location.X - speedDevice, _CenterPosition)
                    Else
                        'stop animation when reach the new position
                        endAnimationCurrentDevice = True
                    End If
                    If endAnimationCurrentDevice Then
                        ' Removed from the container before Dispose, then the stored reference is
                        ' cleared so the next DisplayDevice takes the slide-in-only path.
                        mse_device_Container.Controls.Remove(currentDevice)
                        currentDevice.Dispose()
                        currentDevice = Nothing

                        ' Chains straight into the slide-in of nextDevice, which has waited at its
                        ' start X.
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

#End Region

#Region "arrows"

    Private Sub LeftArrow_Click(sender As Object, e As EventArgs) Handles LeftArrow.Click
        Try
            If endAnimationNextDevice Then
                ' Steps one place back; it relies on DisplayDevice hiding this arrow at index 0,
                ' and an out-of-range index is caught by the Try.
                Dim _prevKeyboard As MseService.mseSupportedKeyboardDto = mseKeyboards(_selectedIndex - 1)

                DisplayDevice(_prevKeyboard.Id)
            End If
        Catch ex As Exception
        End Try
    End Sub

    Private Sub RightArrow_Click(sender As Object, e As EventArgs) Handles RightArrow.Click
        Try
            If endAnimationNextDevice Then
                Dim _nextKeyboard As MseService.mseSupportedKeyboardDto = mseKeyboards(_selectedIndex + 1)

                DisplayDevice(_nextKeyboard.Id)
            End If
        Catch ex As Exception
        End Try
    End Sub
#End Region

#Region "label events"

    ''' <summary>
    ''' Shared by the boolean-style labels: text equal to "true" in any case glows dark green,
    ''' anything else dark red, so Buttons_value, which holds a number, glows red.
    ''' </summary>
    Private Sub value_TextChanged(sender As Object, e As EventArgs) Handles Buttons_value.TextChanged, isSelected_value.TextChanged, LCDEnabled_value.TextChanged, isLightEnabled_value.TextChanged, issupportLight_value.TextChanged, isLCD_value.TextChanged
        Try
            If CType(sender, mseLabel).Text.ToLower = "true" Then
                CType(sender, mseLabel).GlowColor = Color.DarkGreen
            Else
                CType(sender, mseLabel).GlowColor = Color.DarkRed
            End If
        Catch ex As Exception
        End Try
    End Sub

    Private Sub value_Click(sender As Object, e As EventArgs) Handles LCDEnabled_value.Click, isLightEnabled_value.Click
        Try
            With CType(sender, mseLabel)
                ' Toggles by text: "false" in any case becomes "True", and anything else, such as
                ' "True" or an empty string, becomes "False"; the change fires value_TextChanged,
                ' which recolours the label.
                .Text = (CType(sender, mseLabel).Text.ToLower = False.ToString.ToLower).ToString
                button_save.Visible = True
            End With

        Catch ex As Exception
        End Try
    End Sub

    Private Sub _value_MouseEnter(sender As Object, e As EventArgs) Handles button_save.MouseEnter, LCDEnabled_value.MouseEnter, isSelected_value.MouseEnter, isLightEnabled_value.MouseEnter, Layout_value.MouseEnter
        Try
            With CType(sender, mseLabel)
                ' The hover glow is 12, and leaving restores 9, the value the designer gives most
                ' of these labels.
                .Glow = 12
            End With
            If CType(Me.ParentForm, mse_Main_1024).clientUser.mseUserSettings(0).Sound_Interface Then AudioProvider.Sound.PlayResource("hover", False)
        Catch ex As Exception
        End Try
    End Sub

    Private Sub _value_MouseLeave(sender As Object, e As EventArgs) Handles button_save.MouseLeave, LCDEnabled_value.MouseLeave, isSelected_value.MouseLeave, isLightEnabled_value.MouseLeave, Layout_value.MouseLeave
        Try
            With CType(sender, mseLabel)
                .Glow = 9
            End With

        Catch ex As Exception
        End Try
    End Sub

    Private Sub isSelected_value_Click(sender As Object, e As EventArgs) Handles isSelected_value.Click
        Try
            ' disable the click event on the boolean value if the value is already true
            ' it is not possible to set value to false, only the other keyboard object click event set this one to false automatically
            If Me.isSelected_value.Text.ToLower = False.ToString.ToLower Then
                ' Lowercase text is fine here because value_TextChanged and the checks compare
                ' after ToLower.
                isSelected_value.Text = True.ToString.ToLower
                button_save.Visible = True
            End If

        Catch ex As Exception
        End Try

    End Sub

    Private Sub Layout_value_Click(sender As Object, e As EventArgs) Handles Layout_value.Click
        Try
            ' Two-way toggle: "UK" in any case becomes "US", and any other text, including the
            ' designer's placeholder, becomes "UK".
            If Me.Layout_value.Text.ToUpper = "UK" Then
                Me.Layout_value.Text = "US"
            Else
                Me.Layout_value.Text = "UK"
            End If
            button_save.Visible = True
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Copies the label texts into a copy of the user and replaces the parent's clientUser
    ''' with what UpdateKeyboard returns. The displayed keyboard's Id is written only when
    ''' isSelected_value reads true. If the call throws, the save label stays visible.
    ''' </summary>
    Private Sub button_save_Click(sender As Object, e As EventArgs) Handles button_save.Click
        Dim _service As MseService.WebServiceSoapClient = Nothing
        Try
            _service = New MseService.WebServiceSoapClient
            Dim _user As MseService.mseUserDto = CType(Me.ParentForm, mse_Main_1024).clientUser.Copy()

            With _user
                If CBool(isSelected_value.Text) Then .mseUserDevices(0).IdSupportedKeyboard = Me._mseKeyboards(_selectedIndex).Id
                .mseUserDevices(0).Keyboard_LCDEnabled = LCDEnabled_value.Text
                .mseUserDevices(0).Keyboard_LightEnabled = isLightEnabled_value.Text
                ' Uppercased so the stored layout is "UK" or "US" whatever case the label shows.
                .mseUserDevices(0).Keyboard_Layout = Layout_value.Text.ToUpper
            End With

            CType(Me.ParentForm, mse_Main_1024).clientUser = _service.UpdateKeyboard(_user)

            _service.Close()

            button_save.Visible = False

        Catch ex As Exception
            If _service IsNot Nothing Then _service.Abort()
        End Try
    End Sub

#End Region

End Class
