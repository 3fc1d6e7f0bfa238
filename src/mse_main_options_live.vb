Imports System.ComponentModel
Imports Mse_LocalDB

''' <summary>
''' Loads the dock options from the parent form's user settings into labels that act as toggles,
''' keeps the monitor preview in step with them, and sends them to the web service on save. Controls
''' are filled on Load rather than in the constructor because ParentForm is only set once the
''' control sits on a form, and every read and write uses the first entry of mseUserSettings. The
''' save label appears only after a user click changes a value and hides again after a successful
''' save.
''' </summary>
Public Class mse_main_options_live
    Inherits System.Windows.Forms.UserControl

#Region " CreateParams: Reduces flickering issue "
    Private Const CS_DROPSHADOW As Integer = &H20000
    ''' <summary>
    ''' Adding the extended style bit 0x2000000 (WS_EX_COMPOSITED) makes Windows paint this control
    ''' and its children bottom-to-top through an off-screen buffer, which is what reduces flicker
    ''' behind the transparent, glowing labels.
    ''' </summary>
    Protected Overrides ReadOnly Property CreateParams() As CreateParams
        Get
            Dim cp As CreateParams = MyBase.CreateParams
            cp.ExStyle = cp.ExStyle Or &H2000000
            Return cp
        End Get
    End Property
#End Region

    ''' <summary>
    ''' True only while InitClientValues copies stored settings into the labels; the click handlers
    ''' reveal the save label only when it is False.
    ''' </summary>
    Dim _loading As Boolean = False

    Sub New()
        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        Me.SetStyle(CType(0, System.Windows.Forms.ControlStyles), True)
        Me.UpdateStyles()

        Init_mse_main_devices()
    End Sub

    Private Sub Init_mse_main_devices()
        Try
            ' Replaces the designer's ControlDarkDark background so the parent form shows through.
            Me.BackColor = Color.Transparent

            SetSkinImages()

        Catch ex As Exception

        End Try


    End Sub

    Private Sub mse_main_devices_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        Try
            ' DoubleBuffered is protected on Control, so reflection is the only way to set it on
            ' the child controls; only direct children in Controls are reached, not nested ones.
            Dim doubleBufferPropertyInfo = GetType(Control).GetProperty("DoubleBuffered", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic)
            '//Loop enabling double buffering for controls
            For Each Control As Control In Controls
                '//Enable double buffering
                Try
                    ' Each control is wrapped in its own Try so one failure does not stop the rest
                    ' from being buffered.
                    doubleBufferPropertyInfo.SetValue(Control, True, Nothing)
                Catch ex As Exception

                End Try
            Next

            ' If the parent is not an mse_Main_1024, the cast inside throws, the error is
            ' swallowed, and the labels keep their designer defaults.
            InitClientValues()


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
            ' In Finally so the base painting still runs even if setting the quality modes fails.
            MyBase.OnPaint(e)
        End Try

    End Sub

    Public Sub InitClientValues()
        Try

            _loading = True

            With CType(Me.ParentForm, mse_Main_1024).clientUser.mseUserSettings(0)

                ' Boolean.ToString gives "True"/"False"; lowercasing yields "true"/"false", the
                ' form that Boolean_TextChanged and the toggle compare against.
                ingameonly_value.Text = .Live_InGame.ToString.ToLower
                enabledock_value.Text = .Live_EnableDock.ToString.ToLower
                gamesize_value.numericValue = .Live_GameSize
                ' Casting the stored integer to the enum and taking ToString gives its member
                ' name, such as "right"; an integer with no matching member gives its digits,
                ' which neither Select below matches, so the preview keeps its position and the
                ' dock label cannot be toggled.
                dockposition_value.Text = CType(.Live_DockPosition, mse_config_position).ToString
                notifyicon_value.Text = .Live_NotifyIcon.ToString.ToLower
                shownotify_value.Text = .Live_ShowNotify.ToString.ToLower

                ' Needed even though Boolean_TextChanged also does this: the designer sets the
                ' label to "false" while the preview starts True, so a stored False leaves the
                ' text unchanged, no TextChanged fires, and only this line turns the preview off.
                ' The lowercase text reaches the property through Visual Basic's implicit string
                ' conversion.
                Mse_control_device_Singlemonitor1.showNotifyMessage = shownotify_value.Text.ToLower
                Mse_control_device_Singlemonitor1.showNotifyIcon = notifyicon_value.Text.ToLower


                ' Sets the preview directly for the same reason, since assigning an unchanged
                ' "right" raises no TextChanged.
                Select Case dockposition_value.Text
                    Case mse_config_position.left.ToString
                        Mse_control_device_Singlemonitor1.live_Position = mse_config_position.left

                    Case mse_config_position.right.ToString
                        Mse_control_device_Singlemonitor1.live_Position = mse_config_position.right
                End Select

            End With


            SetSkinImages()

            _loading = False

        Catch ex As Exception

        End Try
    End Sub

#Region "control events"

    Private Sub Boolean_Push_Click(sender As System.Object, e As System.EventArgs) Handles enabledock_value.Click, shownotify_value.Click, ingameonly_value.Click, notifyicon_value.Click
        Try
            If CType(Me.ParentForm, mse_Main_1024).clientUser.mseUserSettings(0).Sound_Interface Then
                AudioProvider.Sound.PlayResource("click", False)
            End If
            ' Flips the text: "true" compared with "false" gives False, so the label becomes
            ' "False"; "false" becomes "True". Any other text also becomes "False". The result is
            ' capitalised, which is why every reader lowercases it first.
            CType(sender, mseLabel).Text = (CType(sender, mseLabel).Text.ToLower = False.ToString.ToLower).ToString
            If Not _loading Then
                button_save.Visible = True
            End If
        Catch ex As Exception

        End Try
    End Sub

    Private Sub Boolean_TextChanged(sender As System.Object, e As System.EventArgs) Handles enabledock_value.TextChanged, shownotify_value.TextChanged, ingameonly_value.TextChanged, notifyicon_value.TextChanged
        Try
            ' Lowercasing makes the capitalised output of the toggle match "true" here.
            Select Case CType(sender, mseLabel).Text.ToLower
                Case "true"
                    CType(sender, mseLabel).GlowColor = Color.DarkGreen
                Case Else
                    CType(sender, mseLabel).GlowColor = Color.DarkRed
            End Select

            ' Only the two notify labels drive the preview; the other two booleans only change
            ' colour.
            If CType(sender, mseLabel) Is shownotify_value Then
                Mse_control_device_Singlemonitor1.showNotifyMessage = shownotify_value.Text.ToLower
            End If

            If CType(sender, mseLabel) Is notifyicon_value Then
                Mse_control_device_Singlemonitor1.showNotifyIcon = notifyicon_value.Text.ToLower
            End If

        Catch ex As Exception

        End Try
    End Sub

    Private Sub dockposition_value_Click(sender As System.Object, e As System.EventArgs) Handles dockposition_value.Click
        Try
            If CType(Me.ParentForm, mse_Main_1024).clientUser.mseUserSettings(0).Sound_Interface Then
                AudioProvider.Sound.PlayResource("click", False)
            End If
            ' Alternates between the two enum names; any other text is left as it is.
            Select Case dockposition_value.Text
                Case mse_config_position.left.ToString
                    dockposition_value.Text = mse_config_position.right.ToString
                Case mse_config_position.right.ToString
                    dockposition_value.Text = mse_config_position.left.ToString
            End Select
            If Not _loading Then
                button_save.Visible = True
            End If
        Catch ex As Exception

        End Try
    End Sub

    Private Sub dockposition_value_TextChanged(sender As System.Object, e As System.EventArgs) Handles dockposition_value.TextChanged
        Try
            ' Runs for both user clicks and InitClientValues, so the preview always follows the
            ' label text.
            Select Case dockposition_value.Text
                Case mse_config_position.left.ToString
                    Mse_control_device_Singlemonitor1.live_Position = mse_config_position.left

                Case mse_config_position.right.ToString
                    Mse_control_device_Singlemonitor1.live_Position = mse_config_position.right
            End Select
        Catch ex As Exception

        End Try
    End Sub

    Private Sub gamesize_value_Value_Changed() Handles gamesize_value.Value_Changed
        Try
            If Not _loading Then
                button_save.Visible = True
            End If
        Catch ex As Exception

        End Try
    End Sub

#End Region

#Region "control hover effects"

    Private Sub _value_MouseEnter(sender As System.Object, e As System.EventArgs) Handles dockposition_value.MouseEnter, _
                                                                                               closedock_value.MouseEnter, _
                                                                                               startdock_value.MouseEnter, _
                                                                                               shownotify_value.MouseEnter, _
                                                                                               notifyicon_value.MouseEnter, _
                                                                                               enabledock_value.MouseEnter, _
                                                                                               ingameonly_value.MouseEnter, _
                                                                                               button_save.MouseEnter
        Try
            ' Raises the glow from the designer's 9 to 12; MouseLeave sets it back to 9, including
            ' on button_save, whose designer glow starts at 12.
            CType(sender, mseLabel).Glow = 12
            If CType(Me.ParentForm, mse_Main_1024).clientUser.mseUserSettings(0).Sound_Interface Then
                AudioProvider.Sound.PlayResource("hover", False)
            End If
        Catch ex As Exception

        End Try
    End Sub

    Private Sub _value_MouseLeave(sender As System.Object, e As System.EventArgs) Handles dockposition_value.MouseLeave, _
                                                                                               closedock_value.MouseLeave, _
                                                                                               startdock_value.MouseLeave, _
                                                                                               shownotify_value.MouseLeave, _
                                                                                               notifyicon_value.MouseLeave, _
                                                                                               enabledock_value.MouseLeave, _
                                                                                               ingameonly_value.MouseLeave, _
                                                                                               button_save.MouseLeave
        Try
            CType(sender, mseLabel).Glow = 9
        Catch ex As Exception

        End Try
    End Sub

#End Region

    Private Sub button_save_Click(sender As System.Object, e As System.EventArgs) Handles button_save.Click
        Dim client As MseService.WebServiceSoapClient = Nothing
        Try
            ' A new service client is created for each save and closed once the update returns.
            client = New MseService.WebServiceSoapClient
            Dim UserClient As MseService.mseUserDto = CType(Me.ParentForm, mse_Main_1024).clientUser.Copy()

            ' This is the settings object of a copy of the parent's clientUser, so the assignments
            ' below leave the parent's user as it was if the service call fails.
            Dim optionSettings As MseService.mseUserSettingDto = UserClient.mseUserSettings(0)
            With optionSettings
                ' CType of "true" or "false" to Boolean succeeds; text that is neither throws,
                ' skipping the service call and leaving the save label visible.
                .Live_InGame = CType(ingameonly_value.Text.ToLower, Boolean)
                .Live_EnableDock = CType(enabledock_value.Text.ToLower, Boolean)
                .Live_GameSize = gamesize_value.numericValue
                ' If the label holds neither enum name, Live_DockPosition keeps its previous
                ' value.
                Select Case dockposition_value.Text
                    Case mse_config_position.left.ToString
                        .Live_DockPosition = mse_config_position.left
                    Case mse_config_position.right.ToString
                        .Live_DockPosition = mse_config_position.right
                End Select
                .Live_NotifyIcon = CType(notifyicon_value.Text.ToLower, Boolean)
                .Live_ShowNotify = CType(shownotify_value.Text.ToLower, Boolean)
            End With


            ' The user returned by the service replaces the parent's copy, so later reads of
            ' mseUserSettings(0), including the sound check below, see what the service sent back.
            CType(Me.ParentForm, mse_Main_1024).clientUser = client.UpdateOptions_live(UserClient)

            client.Close()

            ' Reached only when the update and Close succeed; if either throws, the save label
            ' stays visible so the user can try again.
            button_save.Visible = False

            If CType(Me.ParentForm, mse_Main_1024).clientUser.mseUserSettings(0).Sound_Interface Then
                AudioProvider.Sound.PlayResource("click", False)
            End If

        Catch ex As Exception
            If client IsNot Nothing Then client.Abort()
        End Try
    End Sub

End Class
