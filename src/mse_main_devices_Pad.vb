Imports DORMELIO.MseService
''' <summary>
''' Shows one supported pad at a time from msePads, fills its detail labels, and slides its picture
''' into mse_device_Container with TimerAnimationDevice. InitClientValues starts everything by
''' showing the pad saved in the parent mse_Main_1024 form's clientUser, so msePads must be set and
''' the control must sit on that form first. Each arrow click calls DisplayDevice for the
''' neighbouring index, which runs a two-phase animation: the current picture slides out left and is
''' disposed, then the new one slides in. The toggle labels show button_save, whose click sends the
''' light flag, and the shown pad if marked selected, to the web service and keeps its reply.
''' Every handler swallows its errors, so a failing step just stops that handler silently.
''' </summary>
Public Class mse_main_devices_pad

#Region "Declaration"

    ''' <summary>
    ''' currentDevice is the picture resting in the container; nextDevice is the one sliding in, and
    ''' becomes currentDevice only when its slide ends.
    ''' </summary>
    Private currentDevice As mse_control_device_Pad
    Private nextDevice As mse_control_device_Pad
    ''' <summary>
    ''' Both are True while no animation runs; PlayAnimationDevice clears them, and the arrows test
    ''' endAnimationNextDevice, so clicks are ignored through the whole slide-out and slide-in.
    ''' </summary>
    Private endAnimationNextDevice As Boolean = True
    Private endAnimationCurrentDevice As Boolean = True
    ''' <summary>
    ''' Pixels moved per tick; PlayAnimationDevice resets it to 50 and the slide-in halves it near
    ''' the stop.
    ''' </summary>
    Private speedDevice As Integer = 20
    ''' <summary>
    ''' Picks the phase each tick runs: True slides nextDevice in, False slides currentDevice out.
    ''' </summary>
    Private isnewDevice As Boolean = False
    ''' <summary>
    ''' X where a picture comes to rest, also used as the Y of every move; the leaving picture is
    ''' removed once its X reaches -400.
    ''' </summary>
    Private _CenterPosition As Integer = 0
    Private _LeftPosition As Integer = -400


    Private Const CS_DROPSHADOW As Integer = &H20000

    Protected Overrides ReadOnly Property CreateParams As CreateParams
        Get
            Dim cp As CreateParams = MyBase.CreateParams
            cp.ExStyle = cp.ExStyle Or &H2000000
            Return cp
        End Get
    End Property

    ''' <summary>
    ''' The list the arrows browse; set it before InitClientValues, since DisplayDevice searches it
    ''' directly.
    ''' </summary>
    Private _msePads As ArrayOfMseSupportedPadDto
    Public Property msePads() As ArrayOfMseSupportedPadDto
        Get
            Return _msePads
        End Get
        Set(ByVal value As ArrayOfMseSupportedPadDto)
            _msePads = value
        End Set
    End Property

#End Region

#Region "Init"

    Public Sub New()

        'This call is required by the designer.
        InitializeComponent()

        SetStyle(CType(0, ControlStyles), True)
        UpdateStyles()

        Init_mse_main_devices()
        
    End Sub

    Private Sub Init_mse_main_devices()
        Try
            Me.BackColor = Color.Transparent

            Call SetSkinImages()
        Catch ex As Exception

        End Try
    End Sub

    Private Sub mse_main_devices_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try

            ' DoubleBuffered is not public on Control, so reflection sets it on each direct child;
            ' a child that fails is skipped. Pictures added later inside mse_device_Container are
            ' not covered.
            Dim DoubleBufferPropertyInfo As Reflection.PropertyInfo = GetType(Windows.Forms.Control).GetProperty("DoubleBuffered", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic)

            For Each c As Control In Me.Controls
                Try
                    DoubleBufferPropertyInfo.SetValue(c, True, Nothing)
                Catch ex As Exception
                End Try
            Next

        Catch ex As Exception

        End Try
    End Sub

    Private Sub mse_main_devices_Disposed(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Disposed
        Try
         
        Catch ex As Exception

        End Try
    End Sub


    Private Sub SetSkinImages()
        Try

        Catch ex As Exception

        End Try
    End Sub

    Protected Overrides Sub OnPaint(ByVal e As System.Windows.Forms.PaintEventArgs)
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

    ''' <summary>
    ''' Shows the pad stored in the first entry of mseUserDevices; if ParentForm is not an
    ''' mse_Main_1024 the cast throws and nothing is shown.
    ''' </summary>
    Public Sub InitClientValues()
        Try
       
            With LeftArrow
                .Orientation = Mse_LocalDB.mse_Orientation.LeftArrow
                .BorderStyle = Windows.Forms.BorderStyle.None
                .SetSkinImages()
            End With

            With RightArrow
                .Orientation = Mse_LocalDB.mse_Orientation.RightArrow
                .BorderStyle = Windows.Forms.BorderStyle.None
                .SetSkinImages()
            End With

            DisplayDevice(DirectCast(Me.ParentForm, mse_Main_1024).clientUser.mseUserDevices(0).IdSupportedPad)

        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Fills the labels for the pad with this Id and queues its picture; the index found here is
    ''' what the next arrow click and the save button use.
    ''' </summary>
    Private Sub DisplayDevice(idSupportedPad As Integer)
        Try             

            Dim findMsePad = (From q In _msePads Where q.Id = idSupportedPad Select q).FirstOrDefault()
            _selectedIndex = _msePads.IndexOf(findMsePad)

            Me.lblLightSettings.Visible = True
            Me.isLightEnabled_value.Visible = True
            Me.lblisLightEnabled.Visible = True
            Me.button_save.Visible = False

            ' The first pad hides the left arrow and the light rows, the last hides only the right
            ' arrow; with a single pad the first case applies.
            If Me._selectedIndex = 0 Then
                Me.LeftArrow.Visible = False
                Me.RightArrow.Visible = Me._msePads.Count > 1
                Me.lblLightSettings.Visible = False
                Me.isLightEnabled_value.Visible = False
                Me.lblisLightEnabled.Visible = False
            ElseIf Me._selectedIndex = Me._msePads.Count - 1 Then
                Me.LeftArrow.Visible = True
                Me.RightArrow.Visible = False
            Else
                Me.LeftArrow.Visible = True
                Me.RightArrow.Visible = True
            End If

            If findMsePad IsNot Nothing Then

                Me.Name_value.Text = findMsePad.Pad_Name
                Me.Model_value.Text = findMsePad.Pad_Model
                Me.Manufacturer_value.Text = findMsePad.Pad_Manufacturer
                Me.issupportLight_value.Text = findMsePad.isLight.ToString()

                ' True only for the pad stored in the profile, so browsing to another pad shows
                ' False until it is clicked.
                If idSupportedPad = DirectCast(Me.ParentForm, mse_Main_1024).clientUser.mseUserDevices(0).IdSupportedPad Then
                    Me.isSelected_value.Text = True.ToString()
                Else
                    Me.isSelected_value.Text = False.ToString()
                End If
           

                ' The light flag comes from the profile, not the pad, so every browsed pad shows
                ' the same saved value.
                Me.isLightEnabled_value.Text = DirectCast(Me.ParentForm, mse_Main_1024).clientUser.mseUserDevices(0).Pad_LightEnabled.ToString()

                nextDevice = New mse_control_device_Pad
                nextDevice.deviceImage = findMsePad.mse_image
                nextDevice.Opacity = 0.0F
                ' The new picture starts one picture-width to the right of the resting X of 0 and
                ' fades in through PlayAnimation while it slides.
                nextDevice.Location = New Point(nextDevice.Width, 0)

                mse_device_Container.Controls.Add(nextDevice)
                nextDevice.PlayAnimation(AnimationMode.show, 1)

                ' With no picture on show the slide-in starts at once; otherwise the tick slides
                ' the current one out first and then starts the slide-in.
                If currentDevice Is Nothing Then
                    PlayAnimationDevice(True)
                Else
                    PlayAnimationDevice(False)
                End If

                If DirectCast(Me.ParentForm, mse_Main_1024).clientUser.mseUserSettings(0).Sound_Interface Then
                    Mse_LocalDB.AudioProvider.Sound.PlayResource("ArrowClickFXLow", False)
                End If

            End If
                     
        Catch ex As Exception

        End Try
    End Sub

#End Region

#Region "Timers"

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

            ' Stopped on entry and restarted only when another step is needed, so ticks cannot
            ' overlap and the timer idles once a phase ends.
            TimerAnimationDevice.Stop()

            If isnewDevice Then
                'display next positions game device

                If nextDevice IsNot Nothing Then

                    ' Halves the step while the next move would land within one step of the stop,
                    ' easing the picture in until the step is 1. From X=120 at 50: 70, then step
                    ' 25 gives 45, step 12 gives 33 and 21, step 6 gives 15 and 9, step 3 gives 6
                    ' and 3, step 1 gives 2, 1 and 0.
                    While (nextDevice.Location.X - speedDevice < _CenterPosition + speedDevice) And Not speedDevice = 1
                        speedDevice \= 2
                    End While
                    ' Once X is no longer past the stop, the new picture becomes currentDevice and
                    ' the arrows work again.
                    If nextDevice.Location.X > _CenterPosition Then
                        nextDevice.Location = New Point(nextDevice.Location.X - speedDevice, _CenterPosition)
                    Else
                        endAnimationNextDevice = True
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
                ' remove previous devices


                If currentDevice IsNot Nothing Then
                    ' At 50 pixels a tick the leaving picture goes from 0 to -400 in 8 ticks.
                    If currentDevice.Location.X > _LeftPosition Then
                        currentDevice.Location = New Point(currentDevice.Location.X - speedDevice, _CenterPosition)
                    Else
                        endAnimationCurrentDevice = True
                    End If

                    ' Off to the left it is removed and disposed, and PlayAnimationDevice(True)
                    ' resets the speed and starts the slide-in of nextDevice.
                    If endAnimationCurrentDevice Then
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

    ''' <summary>
    ''' Index in _msePads of the pad on show; the arrows read its neighbours and the save button
    ''' saves the pad at this index.
    ''' </summary>
    Private _selectedIndex As Integer = 0

#Region "Events"

    Private Sub LeftArrow_Click(sender As Object, e As EventArgs) Handles LeftArrow.Click
        Try
            If endAnimationNextDevice Then
                Dim _prevPad = _msePads(_selectedIndex - 1)
                DisplayDevice(_prevPad.Id)
            End If
        Catch ex As Exception

        End Try
    End Sub

    Private Sub RightArrow_Click(sender As Object, e As EventArgs) Handles RightArrow.Click
        Try
            If endAnimationNextDevice Then
                Dim _nextPad = _msePads(_selectedIndex + 1)
                DisplayDevice(_nextPad.Id)
            End If
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Green glow for true, red for anything else; ToLower matters because Boolean.ToString gives
    ''' "True" while isSelected_value_Click writes "true".
    ''' </summary>
    Private Sub value_TextChanged(sender As Object, e As EventArgs) Handles issupportLight_value.TextChanged, isSelected_value.TextChanged, isLightEnabled_value.TextChanged
        Try

            If DirectCast(sender, mseLabel).Text.ToLower() = "true" Then
                DirectCast(sender, mseLabel).GlowColor = Color.DarkGreen
            Else
                DirectCast(sender, mseLabel).GlowColor = Color.DarkRed
            End If

        Catch ex As Exception

        End Try
    End Sub

    Private Sub value_Click(sender As Object, e As EventArgs) Handles isLightEnabled_value.Click
        Try

            ' "false" in any case becomes "True", any other text becomes "False"; the change stays
            ' on screen only until saved.
            DirectCast(sender, mseLabel).Text = (DirectCast(sender, mseLabel).Text.ToLower = False.ToString.ToLower).ToString
            Me.button_save.Visible = True

        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Glow goes to 12 on hover and back to 9 on leave; button_save starts at 12 in the designer
    ''' but sits at 9 after its first hover.
    ''' </summary>
    Private Sub _value_MouseEnter(sender As Object, e As EventArgs) Handles isSelected_value.MouseEnter, isLightEnabled_value.MouseEnter, button_save.MouseEnter
        Try            
            DirectCast(sender, mseLabel).Glow = 12

            If DirectCast(Me.ParentForm, mse_Main_1024).clientUser.mseUserSettings(0).Sound_Interface Then
                Mse_LocalDB.AudioProvider.Sound.PlayResource("hover", False)
            End If
        Catch ex As Exception

        End Try
    End Sub

    Private Sub _value_MouseLeave(sender As Object, e As EventArgs) Handles isSelected_value.MouseLeave, isLightEnabled_value.MouseLeave, button_save.MouseLeave
        Try
            DirectCast(sender, mseLabel).Glow = 9
        Catch ex As Exception

        End Try
    End Sub

    Private Sub isSelected_value_Click(sender As Object, e As EventArgs) Handles isSelected_value.Click
        Try

            ' Only false turns to true; clicking when already true does nothing and does not show
            ' the save button.
            If isSelected_value.Text.ToLower = False.ToString.ToLower Then
                isSelected_value.Text = True.ToString.ToLower
                Me.button_save.Visible = True
            End If

        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Saves the pad on show as the user's pad only when isSelected_value reads true, together
    ''' with the shown light flag.
    ''' </summary>
    Private Sub button_save_Click(sender As Object, e As EventArgs) Handles button_save.Click
        Dim webservice As WebServiceSoapClient = Nothing
        Try

            webservice = New WebServiceSoapClient()
            Dim oldClient = DirectCast(Me.ParentForm, mse_Main_1024).clientUser.Copy()
            With oldClient
                If CBool(Me.isSelected_value.Text) Then .mseUserDevices(0).IdSupportedPad = _msePads(Me._selectedIndex).Id
                ' CBool accepts "True", "False" and the lower-case "true" written by
                ' isSelected_value_Click.
                .mseUserDevices(0).Pad_LightEnabled = CBool(Me.isLightEnabled_value.Text)
            End With
            ' The UpdatePad reply replaces clientUser; if the call throws, the catch skips the
            ' rest and button_save stays visible.
            DirectCast(Me.ParentForm, mse_Main_1024).clientUser = webservice.UpdatePad(oldClient)
            webservice.Close()
            Me.button_save.Visible = False
        Catch ex As Exception
            If webservice IsNot Nothing Then webservice.Abort()

        End Try
    End Sub

#End Region

  
End Class
