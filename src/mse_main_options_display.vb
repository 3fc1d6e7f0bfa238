Imports DORMELIO.MseService
Imports Mse_LocalDB

''' <summary>
''' Shows and edits the display settings held in the first entry of the parent Mse_Main_1024's
''' clientUser.mseUserSettings, and sends them back through MseService. On Load it double-buffers
''' the child controls, copies the stored values into the labels and pickers, then counts the
''' monitors and shows their resolutions. Each choice lives as label text, with booleans as
''' true/false and positions as enum member names; click handlers cycle that text, and TextChanged
''' handlers recolor labels, enable or disable pickers and move the Mse_control_device_Multimonitor1
''' preview. The _loading flag stops code-driven updates from revealing button_save, while any user
''' change reveals it. Clicking button_save maps the texts back to enums, calls
''' UpdateOptions_display and replaces clientUser with the result, and every handler swallows its
''' exceptions, so a failure leaves the screen as it was.
''' </summary>
Public Class mse_main_options_display
    Inherits System.Windows.Forms.UserControl

#Region "/// prevent flickering"
    Protected Overrides ReadOnly Property CreateParams As CreateParams
        Get
            Dim cp As CreateParams = MyBase.CreateParams
            ' Starts from the parameters the base class builds and ORs one extended-style bit into
            ' them, so none of the base's own flags are lost.
            cp.ExStyle = cp.ExStyle Or &H2000000
            Return cp
        End Get
    End Property

    Private Const CS_DROPSHADOW As Integer = &H20000
#End Region

#Region "/// external properties"
#End Region

#Region "/// internal properties"
#End Region

#Region "/// CTOR & dedicated methods"


    ''' <summary>
    ''' InitializeComponent must run first, because every label and picker field used afterwards is
    ''' created there.
    ''' </summary>
    Sub New()

        ' Cet appel est requis par le concepteur.
        InitializeComponent()

        SetStyle(ControlStyles.AllPaintingInWmPaint Or ControlStyles.ResizeRedraw Or ControlStyles.UserPaint Or ControlStyles.DoubleBuffer, True)
        UpdateStyles()

        ' Ajoutez une initialisation quelconque après l'appel InitializeComponent().
        Init_mse_main_devices()
    End Sub



#End Region


#Region "/// init controls and load"

    ''' <summary>
    ''' Runs from the constructor, before the control has a parent form, so it touches only its own
    ''' appearance and never clientUser.
    ''' </summary>
    Private Sub Init_mse_main_devices()

        Try
            With Me
                .BackColor = Color.Transparent
            End With

            SetSkinImages()

        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' Load runs once the control is parented, so ParentForm is available here. InitClientValues
    ''' must come before Inti_Screens_Detection, because detection reads autoresolution_value.Text,
    ''' which InitClientValues fills from the saved setting.
    ''' </summary>
    Private Sub mse_main_devices_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try

            ' DoubleBuffered is protected on Control, so it is set through reflection. Only direct
            ' children are reached, and the inner Try keeps one failing control from stopping the
            ' rest.
            Dim doubleBufferPropertyInfo As System.Reflection.PropertyInfo = GetType(Control).GetProperty("DoubleBuffered", System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.NonPublic)
            For Each c As Control In Controls
                Try
                    doubleBufferPropertyInfo.SetValue(c, True, Nothing)
                Catch ex As Exception

                End Try
            Next


            InitClientValues()
            Inti_Screens_Detection()

        Catch ex As Exception

        End Try
    End Sub


    ''' <summary>
    ''' True while code, not the user, writes the labels and pickers; the handlers check it so that
    ''' only user edits reveal button_save.
    ''' </summary>
    Dim _loading As Boolean = False
    ''' <summary>
    ''' Fills the screen count and the three resolution labels from Screen.AllScreens when
    ''' autoresolution_value reads true, and sets both screen pickers' maxSize to the number of
    ''' monitors found.
    ''' </summary>
    Private Sub Inti_Screens_Detection()
        Try

            _loading = True
            ' CBool accepts the lowercased true/false text; any other text throws, and the empty
            ' Catch leaves every label as it was.
            If CBool(autoresolution_value.Text.ToLower) Then
                'detection enabled get screens data
                Dim intscreens As Integer = System.Windows.Forms.Screen.AllScreens.Count

                ScreenDetected_value.Text = intscreens.ToString
                autoresolution_value.Text = (True).ToString.ToLower

                ' maxSize becomes the monitor count, so with 2 monitors both pickers span minSize
                ' 1 to 2.
                Me.onScreen_live_value.maxSize = intscreens
                Me.onScreen_main_value.maxSize = intscreens

                Select Case intscreens
                    Case 1
                        Me.third_resolution_value.Text = "( " + "Disabled" + " )"
                        Me.secondary_resolution_value.Text = "( " + "Disabled" + " )"
                        Me.primary_resolution_value.Text = "( " & System.Windows.Forms.Screen.PrimaryScreen.Bounds.Width & " * " & System.Windows.Forms.Screen.PrimaryScreen.Bounds.Height & " )"
                    Case 2
                        Me.third_resolution_value.Text = "( " + "Disabled" + " )"
                        ' AllScreens order need not put the primary first, so the secondary label
                        ' shows whichever of the two entries is not primary.
                        If System.Windows.Forms.Screen.AllScreens(0).Primary Then
                            Me.secondary_resolution_value.Text = "( " & System.Windows.Forms.Screen.AllScreens(1).Bounds.Width & " * " & System.Windows.Forms.Screen.AllScreens(1).Bounds.Height & " )"
                        Else
                            Me.secondary_resolution_value.Text = "( " & System.Windows.Forms.Screen.AllScreens(0).Bounds.Width & " * " & System.Windows.Forms.Screen.AllScreens(0).Bounds.Height & " )"
                        End If

                        Me.primary_resolution_value.Text = "( " & System.Windows.Forms.Screen.PrimaryScreen.Bounds.Width & " * " & System.Windows.Forms.Screen.PrimaryScreen.Bounds.Height & " )"
                    ' Primary always gets its own label from PrimaryScreen. The first two
                    ' non-primary entries among indexes 0 to 2 fill secondary and third; for
                    ' example, primary at index 1 gives secondary index 0 and third index 2, and
                    ' when neither index 0 nor 1 is primary, those two are used. Monitors past the
                    ' third are counted but not listed.
                    Case Is >= 3
                        If System.Windows.Forms.Screen.AllScreens(0).Primary Then
                            Me.secondary_resolution_value.Text = "( " & System.Windows.Forms.Screen.AllScreens(1).Bounds.Width & " * " & System.Windows.Forms.Screen.AllScreens(1).Bounds.Height & " )"
                            Me.third_resolution_value.Text = "( " & System.Windows.Forms.Screen.AllScreens(2).Bounds.Width & " * " & System.Windows.Forms.Screen.AllScreens(2).Bounds.Height & " )"
                        ElseIf System.Windows.Forms.Screen.AllScreens(1).Primary Then
                            Me.secondary_resolution_value.Text = "( " & System.Windows.Forms.Screen.AllScreens(0).Bounds.Width & " * " & System.Windows.Forms.Screen.AllScreens(0).Bounds.Height & " )"
                            Me.third_resolution_value.Text = "( " & System.Windows.Forms.Screen.AllScreens(2).Bounds.Width & " * " & System.Windows.Forms.Screen.AllScreens(2).Bounds.Height & " )"
                        Else
                            Me.secondary_resolution_value.Text = "( " & System.Windows.Forms.Screen.AllScreens(0).Bounds.Width & " * " & System.Windows.Forms.Screen.AllScreens(0).Bounds.Height & " )"
                            Me.third_resolution_value.Text = "( " & System.Windows.Forms.Screen.AllScreens(1).Bounds.Width & " * " & System.Windows.Forms.Screen.AllScreens(1).Bounds.Height & " )"
                        End If

                        Me.primary_resolution_value.Text = "( " & System.Windows.Forms.Screen.PrimaryScreen.Bounds.Width & " * " & System.Windows.Forms.Screen.PrimaryScreen.Bounds.Height & " )"
                End Select
            Else
                'detection disabled
                Me.third_resolution_value.Text = "( " + "Not detected" + " )"
                Me.secondary_resolution_value.Text = "( " + "Not detected" + " )"
                Me.primary_resolution_value.Text = "( " + "Not detected" + " )"
            End If
            _loading = False

        Catch ex As Exception

        End Try
    End Sub

#End Region

#Region "/// skin & theme management"
    Private Sub SetSkinImages()
        Try
        Catch ex As Exception

        End Try
    End Sub
#End Region

#Region "/// graphic coloring.."
    ''' <summary>
    ''' Sets the quality modes on the Graphics before the base paints; the Finally makes sure
    ''' MyBase.OnPaint runs even if setting them fails.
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

#End Region

#Region "/// init client values"
    ''' <summary>
    ''' Copies the saved display settings into the controls. It reads the first settings entry of
    ''' the parent form's clientUser, so it drops into the Catch when the control is not hosted on
    ''' Mse_Main_1024 or that entry is missing.
    ''' </summary>
    Public Sub InitClientValues()

        Try
            Try
                _loading = True
                Dim source As MseService.mseUserSettingDto = DirectCast(Me.ParentForm, Mse_Main_1024).clientUser.mseUserSettings(0)
                autoresolution_value.Text = source.Display_Resolution.ToString.ToLower

                AlwaysonTop_main_value.Text = source.Display_Main_AlwaysonTop.ToString.ToLower
                ' The stored number is cast to the enum and turned into its member name, which is
                ' the text every later Select Case compares against.
                Position_main_value.Text = CType(source.Display_Main_Position, position_option).ToString


                ' Load calls this before Inti_Screens_Detection, so the cap here is the designer
                ' maxSize of 3, not the monitor count; a saved screen of 5 shows as 3.
                If source.Display_Main_Screen > Me.onScreen_main_value.maxSize Then
                    Me.onScreen_main_value.numericValue = Me.onScreen_main_value.maxSize
                Else
                    Me.onScreen_main_value.numericValue = source.Display_Main_Screen
                End If


                StartPosition_main_value.Text = CType(source.Display_Main_StartPosition, mse_screen_mainposition).ToString

                AlwaysonTop_live_value.Text = source.Display_Live_AlwaysonTop.ToString.ToLower
                Position_live_value.Text = CType(source.Display_Live_Position, position_option).ToString


                If source.Display_Live_Screen > Me.onScreen_live_value.maxSize Then
                    Me.onScreen_live_value.numericValue = Me.onScreen_live_value.maxSize
                Else
                    Me.onScreen_live_value.numericValue = source.Display_Live_Screen

                End If

                StartPosition_live_value.Text = CType(source.Display_Live_StartPosition, mse_screen_position).ToString

                source = Nothing

                ' Maps the live start position name back to the enum for the preview; a name that
                ' matches no case leaves the preview's position unchanged.
                Select Case StartPosition_live_value.Text

                    Case mse_screen_position.topleft.ToString
                        Mse_control_device_Multimonitor1.live_Position = mse_screen_position.topleft
                    Case mse_screen_position.topright.ToString
                        Mse_control_device_Multimonitor1.live_Position = mse_screen_position.topright
                    Case mse_screen_position.bottomleft.ToString
                        Mse_control_device_Multimonitor1.live_Position = mse_screen_position.bottomleft
                    Case mse_screen_position.bottomright.ToString
                        Mse_control_device_Multimonitor1.live_Position = mse_screen_position.bottomright
                    Case mse_screen_position.center.ToString
                        Mse_control_device_Multimonitor1.live_Position = mse_screen_position.center
                End Select


                ' Auto placement needs neither a screen nor a start position, so both pickers are
                ' disabled. The text is lowercased first, so it matches only if position_option's
                ' member names are lowercase.
                Select Case Me.Position_main_value.Text.ToLower
                    Case position_option.auto.ToString
                        onScreen_main_value.Enabled = False
                        StartPosition_main_value.Enabled = False
                    Case position_option.manual.ToString
                        onScreen_main_value.Enabled = True
                        StartPosition_main_value.Enabled = True
                End Select

                Select Case Me.Position_live_value.Text.ToLower
                    Case position_option.auto.ToString
                        onScreen_live_value.Enabled = False
                        StartPosition_live_value.Enabled = False
                    Case position_option.manual.ToString
                        onScreen_live_value.Enabled = True
                        StartPosition_live_value.Enabled = True
                End Select

                ' The preview gets the picker values after clamping, not the raw saved numbers.
                Mse_control_device_Multimonitor1.mse_Monitor = onScreen_main_value.numericValue
                Mse_control_device_Multimonitor1.live_Monitor = onScreen_live_value.numericValue

                SetSkinImages()
                _loading = False

            Catch ex As Exception
            End Try


        Catch ex As Exception

        End Try

    End Sub

#End Region

#Region "/// update option display"

    ''' <summary>
    ''' The preview follows every change, but button_save appears only when the change was not made
    ''' by InitClientValues or detection.
    ''' </summary>
    Private Sub onScreen_main_value_Value_Changed() Handles onScreen_main_value.Value_Changed
        Try

            Mse_control_device_Multimonitor1.mse_Monitor = onScreen_main_value.numericValue
            If Not _loading Then button_save.Visible = True

        Catch ex As Exception

        End Try
    End Sub

    Private Sub onScreen_live_value_Value_Changed() Handles onScreen_live_value.Value_Changed
        Try

            Mse_control_device_Multimonitor1.live_Monitor = onScreen_live_value.numericValue
            If Not _loading Then button_save.Visible = True

        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Fires for user clicks and for InitClientValues alike, keeping the preview's live_Position in
    ''' step with the name shown.
    ''' </summary>
    Private Sub StartPosition_live_value_TextChanged(sender As Object, e As EventArgs) Handles StartPosition_live_value.TextChanged
        Try

            'translate str 2 enum
            Select Case StartPosition_live_value.Text

                Case mse_screen_position.topleft.ToString
                    Mse_control_device_Multimonitor1.live_Position = mse_screen_position.topleft
                Case mse_screen_position.topright.ToString
                    Mse_control_device_Multimonitor1.live_Position = mse_screen_position.topright
                Case mse_screen_position.bottomleft.ToString
                    Mse_control_device_Multimonitor1.live_Position = mse_screen_position.bottomleft
                Case mse_screen_position.bottomright.ToString
                    Mse_control_device_Multimonitor1.live_Position = mse_screen_position.bottomright
                Case mse_screen_position.center.ToString
                    Mse_control_device_Multimonitor1.live_Position = mse_screen_position.center
            End Select

        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Shared by the three boolean labels: the text true, in any case, glows green and anything
    ''' else glows red, so True from Boolean.ToString still shows green.
    ''' </summary>
    Private Sub boolean_value_TextChanged(sender As Object, e As EventArgs) Handles autoresolution_value.TextChanged, AlwaysonTop_main_value.TextChanged, AlwaysonTop_live_value.TextChanged
        Try
            If DirectCast(sender, mseLabel).Text.ToLower = "true" Then
                DirectCast(sender, mseLabel).GlowColor = Color.DarkGreen
            Else
                DirectCast(sender, mseLabel).GlowColor = Color.DarkRed
            End If
        Catch ex As Exception

        End Try
    End Sub


    ''' <summary>
    ''' Swaps auto and manual, and Position_main_value_TextChanged then enables or disables the
    ''' screen and start position pickers. Text matching neither name is left as it is, yet still
    ''' reveals button_save.
    ''' </summary>
    Private Sub Position_main_value_Click(sender As Object, e As EventArgs) Handles Position_main_value.Click

        Try
            ' Sound_Interface in the first settings entry decides whether a click plays a sound;
            ' the same check guards every sound in this control.
            If DirectCast(Me.ParentForm, Mse_Main_1024).clientUser.mseUserSettings(0).Sound_Interface Then AudioProvider.Sound.PlayResource("click", False)
            Select Case Me.Position_main_value.Text.ToLower
                Case position_option.auto.ToString
                    Me.Position_main_value.Text = position_option.manual.ToString
                Case position_option.manual.ToString
                    Me.Position_main_value.Text = position_option.auto.ToString
            End Select
            If Not _loading Then button_save.Visible = True
        Catch ex As Exception

        End Try
    End Sub

    Private Sub Position_main_value_TextChanged(sender As Object, e As EventArgs) Handles Position_main_value.TextChanged
        Try


            Select Case Me.Position_main_value.Text.ToLower
                Case position_option.auto.ToString
                    onScreen_main_value.Enabled = False
                    StartPosition_main_value.Enabled = False
                Case position_option.manual.ToString
                    onScreen_main_value.Enabled = True
                    StartPosition_main_value.Enabled = True
            End Select


        Catch ex As Exception

        End Try
    End Sub

    Private Sub Position_live_value_Click(sender As Object, e As EventArgs) Handles Position_live_value.Click
        Try
            If DirectCast(Me.ParentForm, Mse_Main_1024).clientUser.mseUserSettings(0).Sound_Interface Then AudioProvider.Sound.PlayResource("click", False)

            Select Case Me.Position_live_value.Text.ToLower
                Case position_option.auto.ToString
                    Me.Position_live_value.Text = position_option.manual.ToString
                Case position_option.manual.ToString
                    Me.Position_live_value.Text = position_option.auto.ToString
            End Select
            If Not _loading Then button_save.Visible = True
        Catch ex As Exception
        End Try
    End Sub

    Private Sub Position_live_value_TextChanged(sender As Object, e As EventArgs) Handles Position_live_value.TextChanged
        Try
            Select Case Me.Position_live_value.Text.ToLower
                Case position_option.auto.ToString
                    onScreen_live_value.Enabled = False
                    StartPosition_live_value.Enabled = False
                Case position_option.manual.ToString
                    onScreen_live_value.Enabled = True
                    StartPosition_live_value.Enabled = True
            End Select
        Catch ex As Exception
        End Try
    End Sub


    Private Sub Push_boolean_click(sender As Object, e As EventArgs) Handles autoresolution_value.Click, AlwaysonTop_main_value.Click, AlwaysonTop_live_value.Click
        Try
            If DirectCast(Me.ParentForm, Mse_Main_1024).clientUser.mseUserSettings(0).Sound_Interface Then AudioProvider.Sound.PlayResource("click", False)

            ' Flips the text: it becomes True only when the current text, lowercased, is false, so
            ' false gives True, and true or any other text gives False. Boolean.ToString yields
            ' the capitalized True/False, which the color handler, detection and save all
            ' lowercase before use.
            DirectCast(sender, mseLabel).Text = (DirectCast(sender, mseLabel).Text.ToLower = (False).ToString.ToLower).ToString
            ' Toggling autodetection refreshes the resolution labels at once. Detection sets
            ' _loading back to False when it finishes, so the check below still treats the click
            ' as a user edit.
            If sender Is autoresolution_value Then Inti_Screens_Detection()
            If Not _loading Then button_save.Visible = True
        Catch ex As Exception
        End Try
    End Sub

    Private Sub StartPosition_live_value_Click(sender As Object, e As EventArgs) Handles StartPosition_live_value.Click
        'Screen_Motion_Position
        Try
            If DirectCast(Me.ParentForm, Mse_Main_1024).clientUser.mseUserSettings(0).Sound_Interface Then AudioProvider.Sound.PlayResource("click", False)

            ' Cycles topleft, topright, bottomleft, bottomright, center and back to topleft;
            ' StartPosition_live_value_TextChanged then moves the preview.
            Select Case StartPosition_live_value.Text
                Case mse_screen_position.topleft.ToString
                    StartPosition_live_value.Text = mse_screen_position.topright.ToString
                Case mse_screen_position.topright.ToString
                    StartPosition_live_value.Text = mse_screen_position.bottomleft.ToString
                Case mse_screen_position.bottomleft.ToString
                    StartPosition_live_value.Text = mse_screen_position.bottomright.ToString
                Case mse_screen_position.bottomright.ToString
                    StartPosition_live_value.Text = mse_screen_position.center.ToString
                Case mse_screen_position.center.ToString
                    StartPosition_live_value.Text = mse_screen_position.topleft.ToString
            End Select
            If Not _loading Then button_save.Visible = True
        Catch ex As Exception

        End Try
    End Sub



    Private Sub StartPosition_main_value_Click(sender As Object, e As EventArgs) Handles StartPosition_main_value.Click
        'Screen_Motion_Position
        Try
            If DirectCast(Me.ParentForm, Mse_Main_1024).clientUser.mseUserSettings(0).Sound_Interface Then AudioProvider.Sound.PlayResource("click", False)

            ' The main window has only two start positions, so a click swaps center and windows;
            ' any other text is left unchanged.
            Select Case StartPosition_main_value.Text
                Case mse_screen_mainposition.center.ToString
                    StartPosition_main_value.Text = mse_screen_mainposition.windows.ToString
                Case mse_screen_mainposition.windows.ToString
                    StartPosition_main_value.Text = mse_screen_mainposition.center.ToString
            End Select
            If Not _loading Then button_save.Visible = True
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Writes every displayed choice into the first settings entry of a copy of the parent's user,
    ''' sends that whole user to UpdateOptions_display and keeps the returned user as the new clientUser.
    ''' </summary>
    Private Sub button_save_Click(sender As Object, e As EventArgs) Handles button_save.Click
        Dim Client As MseService.WebServiceSoapClient = Nothing
        Try

            Client = New MseService.WebServiceSoapClient

            Dim _mse_user As MseService.mseUserDto = DirectCast(Me.ParentForm, Mse_Main_1024).clientUser.Copy()
            Dim mse_userSettings As MseService.mseUserSettingDto = _mse_user.mseUserSettings(0)


            'display
            mse_userSettings.Display_Resolution = Me.autoresolution_value.Text.ToLower

            mse_userSettings.Display_Main_AlwaysonTop = Me.AlwaysonTop_main_value.Text.ToLower
            ' Compared without lowercasing, so the text must equal the enum name exactly; a text
            ' that matches no case leaves the stored value as it was. The live position below
            ' follows the same rule.
            Select Case Me.Position_main_value.Text
                Case position_option.auto.ToString
                    mse_userSettings.Display_Main_Position = position_option.auto
                Case position_option.manual.ToString
                    mse_userSettings.Display_Main_Position = position_option.manual
            End Select

            ' Stores the picker's value as shown, which detection may have capped at the monitor
            ' count.
            mse_userSettings.Display_Main_Screen = Me.onScreen_main_value.numericValue
            Select Case Me.StartPosition_main_value.Text
                Case mse_screen_mainposition.center.ToString
                    mse_userSettings.Display_Main_StartPosition = mse_screen_mainposition.center
                Case mse_screen_mainposition.windows.ToString
                    mse_userSettings.Display_Main_StartPosition = mse_screen_mainposition.windows
            End Select


            mse_userSettings.Display_Live_AlwaysonTop = Me.AlwaysonTop_live_value.Text.ToLower
            Select Case Me.Position_live_value.Text
                Case position_option.auto.ToString
                    mse_userSettings.Display_Live_Position = position_option.auto
                Case position_option.manual.ToString
                    mse_userSettings.Display_Live_Position = position_option.manual
            End Select

            mse_userSettings.Display_Live_Screen = Me.onScreen_live_value.numericValue
            Select Case Me.StartPosition_live_value.Text
                Case mse_screen_position.topleft.ToString
                    mse_userSettings.Display_Live_StartPosition = mse_screen_position.topleft
                Case mse_screen_position.topright.ToString
                    mse_userSettings.Display_Live_StartPosition = mse_screen_position.topright
                Case mse_screen_position.bottomleft.ToString
                    mse_userSettings.Display_Live_StartPosition = mse_screen_position.bottomleft
                Case mse_screen_position.bottomright.ToString
                    mse_userSettings.Display_Live_StartPosition = mse_screen_position.bottomright
                Case mse_screen_position.center.ToString
                    mse_userSettings.Display_Live_StartPosition = mse_screen_position.center
            End Select

            mse_userSettings = Nothing
            ' The returned user replaces clientUser, so later reads, including the sound check
            ' below, see what the service sent back. An exception here skips Close and the hiding
            ' of button_save, which therefore stays visible; the Catch aborts the client instead.
            DirectCast(Me.ParentForm, Mse_Main_1024).clientUser = Client.UpdateOptions_display(_mse_user)

            Client.Close()
            button_save.Visible = False
            If DirectCast(Me.ParentForm, Mse_Main_1024).clientUser.mseUserSettings(0).Sound_Interface Then AudioProvider.Sound.PlayResource("click", False)
        Catch ex As Exception
            If Client IsNot Nothing Then Client.Abort()
        End Try
    End Sub

    ''' <summary>
    ''' Hover raises the glow to 12 and leave sets it back to 9, the resting value most of these
    ''' labels have in the designer.
    ''' </summary>
    Private Sub _value_MouseEnter(sender As Object, e As EventArgs) Handles button_save.MouseEnter, Position_main_value.MouseEnter, StartPosition_main_value.MouseEnter, Position_live_value.MouseEnter, StartPosition_live_value.MouseEnter, AlwaysonTop_main_value.MouseEnter, AlwaysonTop_live_value.MouseEnter, autoresolution_value.MouseEnter
        Try
            CType(sender, mseLabel).Glow = 12
            If DirectCast(Me.ParentForm, Mse_Main_1024).clientUser.mseUserSettings(0).Sound_Interface Then AudioProvider.Sound.PlayResource("hover", False)
        Catch ex As Exception

        End Try
    End Sub

    Private Sub _value_MouseLeave(sender As Object, e As EventArgs) Handles button_save.MouseLeave, Position_main_value.MouseLeave, StartPosition_main_value.MouseLeave, Position_live_value.MouseLeave, StartPosition_live_value.MouseLeave, AlwaysonTop_main_value.MouseLeave, AlwaysonTop_live_value.MouseLeave, autoresolution_value.MouseLeave
        Try
            CType(sender, mseLabel).Glow = 9

        Catch ex As Exception

        End Try
    End Sub

#End Region

    ''' <summary>
    ''' The working area of the screen a display setting names: 1 is the primary, the next ones the
    ''' others in their order, as this page counts them; a screen no longer there is the primary.
    ''' </summary>
    Public Shared Function ScreenArea(number As Integer) As Rectangle
        Return If(Screen.AllScreens.OrderBy(Function(s) Not s.Primary).ElementAtOrDefault(number - 1), Screen.PrimaryScreen).WorkingArea
    End Function

End Class
