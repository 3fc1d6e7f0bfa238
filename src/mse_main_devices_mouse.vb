Imports Mse_LocalDB

''' <summary>
''' Shows the supported mouse models one at a time, slides each model's picture in and out of a
''' panel, and saves the user's mouse settings through a SOAP client. A caller fills mseMice, then
''' InitClientValues opens the model stored in the user's first device entry. DisplayDevice fills
''' the labels and queues a new picture control, and a single timer drives the slide. The arrows
''' step _selectedIndex by one, the value labels toggle between true and false, and button_save
''' writes the labels into a copy of the user object held by the parent mse_Main_1024 form.
''' </summary>
Public Class mse_main_devices_mouse

#Region " Initialize "

    ''' <summary>
    ''' Starts from the base control's creation parameters and ORs one extra extended-style bit into
    ''' ExStyle before the window is created.
    ''' </summary>
    Protected Overrides ReadOnly Property CreateParams() As System.Windows.Forms.CreateParams
        Get
            Dim cp As CreateParams = MyBase.CreateParams
            cp.ExStyle = cp.ExStyle Or &H2000000
            Return cp
        End Get
    End Property

    Const CS_DROPSHADOW As Int32 = &H20000


    Public Sub New()
        InitializeComponent()

        SetStyle(ControlStyles.UserMouse Or _
                 ControlStyles.UserPaint Or _
                 ControlStyles.AllPaintingInWmPaint Or _
                 ControlStyles.ResizeRedraw Or _
                 ControlStyles.DoubleBuffer Or _
                 ControlStyles.SupportsTransparentBackColor, True)

        UpdateStyles()

        ' Runs after InitializeComponent, so the transparent background set here replaces the
        ' designer's ControlDarkDark.
        Init_mse_main_devices()


    End Sub

    Private Sub Init_mse_main_devices()
        Try

            Me.BackColor = Color.Transparent

            SetSkinImages()

        Catch ex As Exception
        End Try
    End Sub


    Private Sub mse_main_devices_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try


            ' DoubleBuffered is protected on Control, so reflection is the only way to set it on
            ' child controls from here. This loop covers only the direct children present at Load,
            ' so pictures added to mse_device_Container later are not affected.
            Dim doubleBufferPropertyInfo = GetType(Control).GetProperty("DoubleBuffered", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic)
            For Each ctl As Control In Controls
                Try
                    doubleBufferPropertyInfo.SetValue(ctl, True, Nothing)
                Catch ex As Exception
                End Try
            Next

        Catch ex As Exception
        End Try
    End Sub

    Private Sub mse_main_devices_Disposed(sender As Object, e As EventArgs) Handles MyBase.Disposed
        ' Runs whenever the page is disposed, so the lighting is restored before the SDK is shut
        ' down, in that order.
        Try
            'Restore Default Lighting
            mse_core_Logitech.LogiLedRestoreLighting()
            'Finally, shutdown the SDK
            mse_core_Logitech.LogiLedShutdown()
        Catch ex As Exception
        End Try
    End Sub

#End Region

#Region " Skin Management "

    Private Sub SetSkinImages()
        Try

        Catch ex As Exception
        End Try
    End Sub

#End Region

#Region " OnPaint "
    Protected Overrides Sub OnPaint(e As PaintEventArgs)
        Try

            ' Sets the quality modes on the shared Graphics before the base OnPaint raises Paint,
            ' so any Paint handler draws with them; the Finally makes sure the base paint still
            ' runs if this fails.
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

#Region " Properties "

    ''' <summary>
    ''' The full list of supported models; DisplayDevice searches it by Id and the arrows index into
    ''' it, so it must be set before InitClientValues runs.
    ''' </summary>
    Private _mseMice As MseService.ArrayOfMseSupportedMouseDto
    Property mseMice() As MseService.ArrayOfMseSupportedMouseDto
        Get
            Return Me._mseMice
        End Get
        Set(ByVal value As MseService.ArrayOfMseSupportedMouseDto)
            Me._mseMice = value
        End Set
    End Property

#End Region

#Region " Methods "
    ''' <summary>
    ''' Needs the control to be hosted on an mse_Main_1024 whose clientUser has at least one device
    ''' entry; that entry's IdSupportedMouse picks the first model shown.
    ''' </summary>
    Public Sub InitClientValues()
        Try

            With LeftArrow
                .Orientation = mse_Orientation.left
                .BorderStyle = Windows.Forms.BorderStyle.None
                .SetSkinImages()

            End With

            With RightArrow
                .Orientation = mse_Orientation.right
                .BorderStyle = Windows.Forms.BorderStyle.None
                .SetSkinImages()

            End With

            DisplayDevice(CType(Me.ParentForm, mse_Main_1024).clientUser.mseUserDevices(0).IdSupportedMouse)

        Catch ex As Exception
        End Try

    End Sub

    ''' <summary>
    ''' Finds the model by Id and turns its list position into _selectedIndex, which decides which
    ''' arrows show. The user-setting labels are always reloaded from the saved first device entry,
    ''' so moving to another model throws away unsaved toggles, which is also why the save button is
    ''' hidden again.
    ''' </summary>
    Private Sub DisplayDevice(idSupportedMouse As Integer)
        Try

            Dim mseMouseCurrent = (From p In _mseMice
                                   Where p.Id = idSupportedMouse
                                   Select p).FirstOrDefault


            _selectedIndex = _mseMice.IndexOf(mseMouseCurrent)
            lblLightSettings.Visible = True
            isLightEnabled_value.Visible = True
            lblisLightEnabled.Visible = True
            button_save.Visible = False

            ' At the first position the left arrow and the light-setting row are hidden; at the
            ' last position only the right arrow is hidden.
            If _selectedIndex = 0 Then
                LeftArrow.Visible = False
                RightArrow.Visible = _mseMice.Count > 1

                lblLightSettings.Visible = False
                isLightEnabled_value.Visible = False

                lblisLightEnabled.Visible = False
            ElseIf _selectedIndex = _mseMice.Count - 1 Then
                LeftArrow.Visible = True
                RightArrow.Visible = False
            Else
                LeftArrow.Visible = True
                RightArrow.Visible = True
            End If

            If mseMouseCurrent IsNot Nothing Then


                Name_value.Text = mseMouseCurrent.Mouse_Name
                Model_value.Text = mseMouseCurrent.Mouse_Model
                Manufacturer_value.Text = mseMouseCurrent.Mouse_Manufacturer
                Buttons_value.Text = mseMouseCurrent.Mouse_Buttons.ToString
                isLight_value.Text = mseMouseCurrent.isLight.ToString

                ' The Logitech section is shown only when the manufacturer string is exactly
                ' "Logitech", compared case-sensitively.
                If mseMouseCurrent.Mouse_Manufacturer = "Logitech" Then
                    lblLogitechTitle.Visible = True
                    logitech_type_value.Visible = True
                    lbl_LogitechType.Visible = True
                    logitech_type_value.Text = CStr(mseMouseCurrent.Logitech_DeviceType)
                Else
                    lblLogitechTitle.Visible = False
                    logitech_type_value.Visible = False
                    lbl_LogitechType.Visible = False
                End If

                ' Reports True only when the shown model is the one saved for the user, not merely
                ' the one being displayed.
                If idSupportedMouse = CType(Me.ParentForm, mse_Main_1024).clientUser.mseUserDevices(0).IdSupportedMouse Then
                    isSelected_value.Text = True.ToString
                Else
                    isSelected_value.Text = False.ToString
                End If
                isLeftHandled_value.Text = CType(Me.ParentForm, mse_Main_1024).clientUser.mseUserDevices(0).Mouse_isLeftHandled.ToString
                XInverted_value.Text = CType(Me.ParentForm, mse_Main_1024).clientUser.mseUserDevices(0).Mouse_XInverted.ToString
                YInverted_value.Text = CType(Me.ParentForm, mse_Main_1024).clientUser.mseUserDevices(0).Mouse_YInverted.ToString
                isLightEnabled_value.Text = CType(Me.ParentForm, mse_Main_1024).clientUser.mseUserDevices(0).Mouse_LightEnabled.ToString

                ' The new picture starts fully transparent, one control width to the right of the
                ' panel's origin, and fades in while the timer slides it toward X = 0.
                nextDevice = New mse_control_device_Mouse
                nextDevice.deviceImage = mseMouseCurrent.mse_image
                nextDevice.Opacity = 0
                nextDevice.Location = New Point(nextDevice.Width, 0)
                mse_device_Container.Controls.Add(nextDevice)
                nextDevice.PlayAnimation(AnimationMode.show, 1)

                ' With no picture on screen the new one slides in at once; otherwise the old one
                ' slides out first and the tick handler starts the slide-in after removing it.
                If currentDevice Is Nothing Then
                    PlayAnimationDevice(True)
                Else
                    PlayAnimationDevice(False)
                End If


                If CType(Me.ParentForm, mse_Main_1024).clientUser.mseUserSettings(0).Sound_Interface = True Then Mse_LocalDB.AudioProvider.Sound.PlayResource("ArrowClickFXLow", False)

            End If

        Catch ex As Exception
        End Try
    End Sub

#End Region

#Region " Delegates "

   

#End Region

#Region " Animations - Color "
    ''' <summary>
    ''' Both flags start True so the arrows work before any animation has run; PlayAnimationDevice
    ''' clears both, and the arrows wait for endAnimationNextDevice.
    ''' </summary>
    Private endAnimationNextDevice As Boolean = True
    Private endAnimationCurrentDevice As Boolean = True
    Private speedDevice As Integer = 20
    Private nextDevice As mse_control_device_Mouse
    Private currentDevice As mse_control_device_Mouse
    Private isnewDevice As Boolean = False
    ''' <summary>
    ''' Resets the step to 50 pixels for each phase and starts the timer; the tick handler stops and
    ''' restarts it, so only one tick is pending at a time.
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

    ''' <summary>
    ''' Target X for the incoming picture; it is also passed as the Y coordinate, so pictures stay
    ''' at the top of the panel.
    ''' </summary>
    Private _CenterPosition As Integer = 0
    ''' <summary>
    ''' Once the outgoing picture is at or left of this X it is removed; starting at 0 with a
    ''' 50-pixel step it needs eight moves to reach -400.
    ''' </summary>
    Private _LeftPosition As Integer = -400

    Private Sub TimerAnimationDevice_Tick(sender As Object, e As EventArgs) Handles TimerAnimationDevice.Tick
        Try

            TimerAnimationDevice.Stop()

            If isnewDevice = True Then


                If nextDevice IsNot Nothing Then
                    ' Halves the step while a move would end too near the centre, so the slide
                    ' eases in. For example, at X = 50 with a step of 50, 0 < 50 halves the step
                    ' to 25 and the picture moves to 25. The speedDevice = 1 check stops the
                    ' halving so the step never reaches 0.
                    While (nextDevice.Location.X() - speedDevice < _CenterPosition + speedDevice And Not speedDevice = 1)
                        speedDevice /= 2
                    End While


                    If nextDevice.Location.X > _CenterPosition Then
                        nextDevice.Location = New Point(nextDevice.Location.X - speedDevice, _CenterPosition)
                    Else
                        endAnimationNextDevice = True
                        ' The arrived picture becomes currentDevice, which the next DisplayDevice
                        ' call will slide out.
                        currentDevice = nextDevice
                    End If
                Else
                    endAnimationNextDevice = True
                End If


                If endAnimationNextDevice = True Then
                    TimerAnimationDevice.Stop()
                Else
                    TimerAnimationDevice.Start()
                End If
            Else

                If currentDevice IsNot Nothing Then

                    If currentDevice.Location.X > _LeftPosition Then
                        currentDevice.Location = New Point(currentDevice.Location.X - speedDevice, _CenterPosition)
                    Else
                        endAnimationCurrentDevice = True
                    End If


                    If endAnimationCurrentDevice = True Then
                        ' The old picture is removed and disposed before the slide-in phase
                        ' starts, so the panel holds at most one finished picture.
                        mse_device_Container.Controls.Remove(currentDevice)
                        currentDevice.Dispose()
                        currentDevice = Nothing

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

#Region " XBox - Arrow "
    Private Sub LeftArrow_Click(sender As Object, e As EventArgs) Handles LeftArrow.Click
        Try


            ' Clicks are ignored while either slide is running, since PlayAnimationDevice keeps
            ' endAnimationNextDevice False until the incoming picture arrives.
            If endAnimationNextDevice = True Then


                Dim _prevMouse As MseService.mseSupportedMouseDto = _mseMice(_selectedIndex - 1)
                DisplayDevice(_prevMouse.Id)

            End If

        Catch ex As Exception
        End Try
    End Sub

    Private Sub RightArrow_Click(sender As Object, e As EventArgs) Handles RightArrow.Click
        Try


            If endAnimationNextDevice = True Then


                Dim _nextMouse As MseService.mseSupportedMouseDto = _mseMice(_selectedIndex + 1)
                DisplayDevice(_nextMouse.Id)

            End If

        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Position in _mseMice of the shown model; set only by DisplayDevice and used by the arrows
    ''' and by the save handler.
    ''' </summary>
    Private _selectedIndex As Integer = 0
#End Region

#Region " Value "

    Private Sub lbl_value_TextChanged(sender As Object, e As EventArgs) Handles isLeftHandled_value.TextChanged, XInverted_value.TextChanged, YInverted_value.TextChanged, isLight_value.TextChanged, Buttons_value.TextChanged, HasWheel_value.TextChanged, isLightEnabled_value.TextChanged, isSelected_value.TextChanged
        Try

            ' Any case of "true" glows green and everything else glows red, so numeric text such
            ' as the button count always shows red.
            If CType(sender, mseLabel).Text.ToLower = "true" Then
                CType(sender, mseLabel).GlowColor = Color.DarkGreen
            Else
                CType(sender, mseLabel).GlowColor = Color.DarkRed
            End If

        Catch ex As Exception
        End Try
    End Sub

    Private Sub lbl_value_Click(sender As Object, e As EventArgs) Handles isLeftHandled_value.Click, XInverted_value.Click, YInverted_value.Click, isLightEnabled_value.Click
        Try

            ' New Boolean is False, so comparing against "false" flips the text: "false" becomes
            ' "True" and "True" becomes "False". The TextChanged handler then recolours the glow.
            Dim value As New Boolean
            CType(sender, mseLabel).Text = (CType(sender, mseLabel).Text.ToLower = value.ToString.ToLower).ToString
            button_save.Visible = True


        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Glow 12 marks hover and 9 is the resting level, so leaving button_save sets it to 9 even
    ''' though the designer starts it at 12.
    ''' </summary>
    Private Sub _value_MouseEnter(sender As Object, e As EventArgs) Handles isLeftHandled_value.MouseEnter, YInverted_value.MouseEnter, XInverted_value.MouseEnter, isLightEnabled_value.MouseEnter, isSelected_value.MouseEnter, button_save.MouseEnter
        CType(sender, mseLabel).Glow = 12
        If CType(Me.ParentForm, mse_Main_1024).clientUser.mseUserSettings(0).Sound_Interface = True Then Mse_LocalDB.AudioProvider.Sound.PlayResource("hover", False)

    End Sub

    Private Sub _value_MouseLeave(sender As Object, e As EventArgs) Handles isLeftHandled_value.MouseLeave, YInverted_value.MouseLeave, XInverted_value.MouseLeave, isLightEnabled_value.MouseLeave, isSelected_value.MouseLeave, button_save.MouseLeave
        CType(sender, mseLabel).Glow = 9
    End Sub

    Private Sub isSelected_value_Click(sender As Object, e As EventArgs) Handles isSelected_value.Click
        Try
            ' Clicking can only turn the flag on; clearing it happens only when DisplayDevice
            ' shows another model.
            If isSelected_value.Text.ToLower = False.ToString.ToLower Then
                isSelected_value.Text = True.ToString.ToLower
                button_save.Visible = True
            End If

        Catch ex As Exception
        End Try
    End Sub
#End Region

#Region " Save User Values "
    Private Sub button_save_Click(sender As Object, e As EventArgs) Handles button_save.Click

        Dim ws As MseService.WebServiceSoapClient = Nothing
        Try

            ' A new SOAP client is made for each save and closed after the call.
            ws = New MseService.WebServiceSoapClient
            Dim objUser As MseService.mseUserDto = CType(Me.ParentForm, mse_Main_1024).clientUser.Copy()

            With objUser

                ' The saved model becomes the one currently shown only when isSelected_value
                ' displays true.
                If CBool(isSelected_value.Text) Then .mseUserDevices(0).IdSupportedMouse = _mseMice(_selectedIndex).Id
                ' CBool accepts both the "True" written by the toggle and the lowercase "true"
                ' written by isSelected_value_Click.
                .mseUserDevices(0).Mouse_isLeftHandled = CBool(isLeftHandled_value.Text)
                .mseUserDevices(0).Mouse_XInverted = CBool(XInverted_value.Text)
                .mseUserDevices(0).Mouse_YInverted = CBool(YInverted_value.Text)
                .mseUserDevices(0).Mouse_LightEnabled = CBool(isLightEnabled_value.Text)

            End With
            ' The returned user replaces the parent form's copy, and the save button is hidden
            ' only when the call succeeds, because an exception jumps past this to the Catch.
            CType(Me.ParentForm, mse_Main_1024).clientUser = ws.UpdateMouse(objUser)
            ws.Close()

            button_save.Visible = False
        Catch ex As Exception
            If ws IsNot Nothing Then ws.Abort()
        End Try
    End Sub
#End Region

End Class
