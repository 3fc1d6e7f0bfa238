#Region "Imports"

Imports DORMELIO.DORMELIO_LIB_.LIB_MSE
Imports System.Drawing.Drawing2D
Imports System.Reflection
Imports System.Runtime.InteropServices
Imports Mse_LocalDB
Imports Corale.Colore.Core
Imports Corale.Colore.Razer.Keyboard

#End Region

#Region "mse_main_options"

''' <summary>
''' A user control that shows the signed-in user's options, taken from the clientUser of its
''' mse_Main_1024 parent form, and lets the user edit them before sending them to the web service.
''' On load, InitClientValues writes each setting from mseUserSettings(0) into a label as text while
''' _loading is set. Click handlers then toggle or cycle those texts, and any edit outside loading
''' reveals button_save. button_save_Click reads the label texts back into a copy of the user, sends
''' it through UpdateOptions_main and puts the returned user on the parent form. Password changes
''' take a separate path through Mse_txtPassword and UpdatePassword, and every handler assumes
''' ParentForm is an mse_Main_1024.
''' </summary>
Public Class mse_main_options

#Region "Declaration"
#End Region

#Region "Initialize"
    ''' <summary>
    ''' Set while InitClientValues fills the labels, so the TextChanged and Value_Changed events
    ''' raised by that filling do not reveal the save button.
    ''' </summary>
    Private _loading As Boolean = False

    Protected Overrides ReadOnly Property CreateParams() _
As CreateParams
        Get
            ' Adding the composited extended style makes Windows paint this control and its
            ' children together, double-buffered, which cuts flicker when glows and animations
            ' redraw.
            Dim cp As CreateParams = MyBase.CreateParams
            cp.ExStyle = cp.ExStyle Or 33554432 ' WS_EX_COMPOSITED
            Return cp
        End Get
    End Property

    Private Const CS_DROPSHADOW As Integer = 131072


    Sub New()

        ' This call is required by the designer.
        InitializeComponent()
        ' Add any initialization after the InitializeComponent() call.

        MyBase.SetStyle(CType(0, ControlStyles), True)
        MyBase.UpdateStyles()

        ' Runs after InitializeComponent, so the designer's controls already exist when the
        ' background is set.
        Init_mse_main_devices()
    End Sub

    Private Sub Init_mse_main_devices()
        ' Windows Forms throws when Transparent is given to a control that does not support a
        ' transparent back colour, so the Try keeps construction going.
        Try
            BackColor = Color.Transparent
        Catch ex As Exception

        End Try

    End Sub

    Private Sub mse_main_devices_Load(sender As Object, e As System.EventArgs) Handles MyBase.Load
        Try
            ' Activate double buffering on all controls (disabled by default)
            Dim aProp As PropertyInfo = GetType(Control).GetProperty("DoubleBuffered", BindingFlags.NonPublic Or BindingFlags.Instance)
            ' Only direct children are visited, and controls nested inside containers keep their
            ' own buffering setting.
            For Each ctl As Control In Me.Controls
                Try
                    aProp.SetValue(ctl, True, Nothing)
                Catch ex As Exception
                    ' Doesn't matter if it fails
                End Try
            Next

            ' The labels are filled before the save button is hidden, so the form opens showing
            ' the stored values with nothing pending to save.
            InitClientValues()
            button_save.Visible = False

        Catch ex As Exception

        End Try
    End Sub

#End Region

#Region "Graphics"
    Private Sub SetSkinImages()
        Try

        Catch ex As Exception
        End Try
    End Sub

    Protected Overrides Sub OnPaint(ByVal e As PaintEventArgs)
        Try
            With e.Graphics
                .SmoothingMode = SmoothingMode.HighQuality
                .CompositingQuality = CompositingQuality.HighSpeed
            End With
        Catch ex As Exception
        Finally
            ' Placed in Finally so the base painting and the Paint event always run, and Paint
            ' handlers draw with the quality settings chosen above.
            MyBase.OnPaint(e)

        End Try
    End Sub
#End Region

#Region "Init"

    Public Sub InitClientValues()
        Try
            ' Every label assignment below raises a change event, and this flag stops those events
            ' from counting as user edits.
            _loading = True
            Dim clientUser As DORMELIO.MseService.mseUserDto = CType(ParentForm, mse_Main_1024).clientUser

            ' Booleans are stored as lowercase text, for example True becomes "true", which is the
            ' form that Boolean_value_TextChanged and Push_value_Click compare against.
            Remember_me_value.Text = clientUser.mseUserSettings(0).Login_RememberMe.ToString.ToLower
            Mse_txtPassword.txtControl.Text = clientUser.UserPassword

            ' The stored number is cast to _UserInfo, so the label holds the member name that the
            ' Select Case branches in the click, TextChanged and save handlers match.
            UserInfo_value.Text = CType(clientUser.mseUserSettings(0).Login_UserInfo, _UserInfo).ToString
            Mse_txtCustomUsername.txtControl.Text = clientUser.mseUserSettings(0).Login_CustomUsername

            SoundInterface_value.Text = clientUser.mseUserSettings(0).Sound_Interface.ToString.ToLower
            SoundMacro_value.Text = clientUser.mseUserSettings(0).Sound_Macro.ToString.ToLower
            MacroFX_value.Text = CType(clientUser.mseUserSettings(0).Sound_MacroFX, enumSoundMacroFX).ToString

            Language_value.Text = CType(clientUser.mseUserSettings(0).Common_Language, enumLanguages).ToString
            Keyb_Antighost_value.Text = clientUser.mseUserSettings(0).Common_Keyb_AntiGhost.ToString.ToLower
            KeyboardDelay_value.numericValue = clientUser.mseUserSettings(0).Common_Keyb_Delay
            MouseDelay_value.numericValue = clientUser.mseUserSettings(0).Common_Mouse_Delay
            MouseWheelDelay_value.numericValue = clientUser.mseUserSettings(0).Common_MouseWheel_Delay
            ControllerDelay_value.numericValue = clientUser.mseUserSettings(0).Common_Controller_Delay
            ' Clears only this local reference, and the parent form keeps its user object.
            clientUser = Nothing
            _loading = False
        Catch ex As Exception

        End Try
    End Sub


#End Region

#Region "Labels"
    ''' <summary>
    ''' Colours a yes/no label green when its text reads "true" in any case and red otherwise. It
    ''' also fires while the labels are being filled, so the colours match the loaded values.
    ''' </summary>
    Private Sub Boolean_value_TextChanged(sender As Object, e As EventArgs) Handles _
Keyb_Antighost_value.TextChanged,
           Remember_me_value.TextChanged,
             SoundInterface_value.TextChanged,
         SoundMacro_value.TextChanged


        Try

            If CType(sender, mseLabel).Text.ToLower = "true" Then
                CType(sender, mseLabel).GlowColor = System.Drawing.Color.DarkGreen
            Else
                CType(sender, mseLabel).GlowColor = System.Drawing.Color.DarkRed
            End If
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Raises the glow to 12 on hover, and _value_MouseLeave drops it back to 9. The sender is cast
    ''' to mseLabel, so a wired control of another type throws and the Try skips both the glow and
    ''' the sound.
    ''' </summary>
    Private Sub _value_MouseEnter(sender As Object, e As EventArgs) Handles UserInfo_value.MouseEnter,
                                                                           Language_value.MouseEnter,
                                                                           Keyb_Antighost_value.MouseEnter,
Remember_me_value.MouseEnter,
MacroFX_value.MouseEnter,
  SoundInterface_value.MouseEnter,
         SoundMacro_value.MouseEnter,
         button_save.MouseEnter

        Try

            CType(sender, mseLabel).Glow = 12
            ' The sound follows the saved Sound_Interface setting on the parent's user, not the
            ' label, so toggling the label has no effect until the save succeeds.
            If CType(ParentForm, mse_Main_1024).clientUser.mseUserSettings(0).Sound_Interface Then
                AudioProvider.Sound.PlayResource("hover", False)
            End If
        Catch ex As Exception

        End Try

    End Sub
    Private Sub _value_MouseLeave(sender As Object, e As EventArgs) Handles UserInfo_value.MouseLeave,
                                                                           Language_value.MouseLeave,
                                                                           Keyb_Antighost_value.MouseLeave,
Remember_me_value.MouseLeave,
MacroFX_value.MouseLeave,
  SoundInterface_value.MouseLeave,
         SoundMacro_value.MouseLeave,
         button_save.MouseLeave

        Try
            CType(sender, mseLabel).Glow = 9
        Catch

        End Try
    End Sub
    Private Sub UserInfo_value_Click(sender As Object, e As EventArgs) Handles UserInfo_value.Click

        Try


            If CType(ParentForm, mse_Main_1024).clientUser.mseUserSettings(0).Sound_Interface Then
                AudioProvider.Sound.PlayResource("click", False)
            End If

            ' Cycles username → email → custom → username. A text that matches none of the three
            ' names is left as it is.
            Select Case UserInfo_value.Text
                Case _UserInfo.username.ToString
                    UserInfo_value.Text = _UserInfo.email.ToString
                Case _UserInfo.email.ToString
                    UserInfo_value.Text = _UserInfo.custom.ToString
                Case _UserInfo.custom.ToString
                    UserInfo_value.Text = _UserInfo.username.ToString
            End Select
            ' Changing the text here also raises UserInfo_value_TextChanged, which reveals the
            ' button again. Setting it here still covers the case where the text did not change.
            If Not _loading Then
                button_save.Visible = True
            End If

        Catch ex As Exception

        End Try

    End Sub
    Private Sub UserInfo_value_TextChanged(sender As Object, e As EventArgs) Handles UserInfo_value.TextChanged
        Try
            ' Only the custom choice enables the custom-name box. When leaving custom while the
            ' box is being edited, the box is first animated closed so no editor stays open on a
            ' disabled control.
            Select Case UserInfo_value.Text
                Case _UserInfo.username.ToString
                    If Mse_txtCustomUsername.Status = modeAnimation.edit Then
                        Mse_txtCustomUsername.PlayAnimation(modeAnimation.hide)
                    End If
                    Mse_txtCustomUsername.Enabled = False
                Case _UserInfo.email.ToString
                    If Mse_txtCustomUsername.Status = modeAnimation.edit Then
                        Mse_txtCustomUsername.PlayAnimation(modeAnimation.hide)
                    End If
                    Mse_txtCustomUsername.Enabled = False
                Case _UserInfo.custom.ToString
                    Mse_txtCustomUsername.Enabled = True
            End Select

            If Not _loading Then
                button_save.Visible = True
            End If

        Catch ex As Exception
        End Try
    End Sub
    Private Sub Delay_Value_Changed() Handles _
         MouseWheelDelay_value.Value_Changed,
         MouseDelay_value.Value_Changed,
         KeyboardDelay_value.Value_Changed,
         ControllerDelay_value.Value_Changed
        Try
            ' Any change to one of the four delay counters marks the form as changed, except
            ' during loading.
            If Not _loading Then
                button_save.Visible = True
            End If

        Catch ex As Exception
        End Try
    End Sub
    Private Sub mse_main_options_Click(sender As Object, e As EventArgs) Handles MyBase.Click
        Try
            If CType(ParentForm, mse_Main_1024).clientUser.mseUserSettings(0).Sound_Interface Then
                AudioProvider.Sound.PlayResource("click", False)
            End If
            ' Clicking the empty background closes either text editor that is open.
            If Mse_txtCustomUsername.Status = modeAnimation.edit Then
                Mse_txtCustomUsername.PlayAnimation(modeAnimation.hide)
            End If
            If Mse_txtPassword.Status = modeAnimation.edit Then
                Mse_txtPassword.PlayAnimation(modeAnimation.hide)
            End If

        Catch ex As Exception
        End Try
    End Sub
    Private Sub Push_value_Click(sender As Object, e As EventArgs) Handles Remember_me_value.Click,
                                                                            SoundInterface_value.Click,
                                                                            SoundMacro_value.Click,
                                                                            Keyb_Antighost_value.Click
        Try

            If CType(ParentForm, mse_Main_1024).clientUser.mseUserSettings(0).Sound_Interface Then
                AudioProvider.Sound.PlayResource("click", False)
            End If
            ' Toggles by comparing with "false". For example, "true" gives False and the text
            ' becomes "False", while "False" gives True and the text becomes "True".
            ' Boolean.ToString yields capitalised text, which is why the other readers lower-case
            ' it first.
            CType(sender, mseLabel).Text =
                (CType(sender, mseLabel).Text.ToLower = False.ToString.ToLower).ToString
            If Not _loading Then
                button_save.Visible = True
            End If
        Catch ex As Exception
        End Try
    End Sub
    Private Sub MacroFX_value_Click(sender As Object, e As EventArgs) Handles MacroFX_value.Click

        Try
            If CType(ParentForm, mse_Main_1024).clientUser.mseUserSettings(0).Sound_Interface Then
                AudioProvider.Sound.PlayResource("click", False)
            End If

            ' Cycles sound_1 through sound_5 and wraps from sound_5 back to sound_1.
            Select Case MacroFX_value.Text
                Case enumSoundMacroFX.sound_1.ToString
                    MacroFX_value.Text = enumSoundMacroFX.sound_2.ToString
                Case enumSoundMacroFX.sound_2.ToString
                    MacroFX_value.Text = enumSoundMacroFX.sound_3.ToString
                Case enumSoundMacroFX.sound_3.ToString
                    MacroFX_value.Text = enumSoundMacroFX.sound_4.ToString
                Case enumSoundMacroFX.sound_4.ToString
                    MacroFX_value.Text = enumSoundMacroFX.sound_5.ToString
                Case enumSoundMacroFX.sound_5.ToString
                    MacroFX_value.Text = enumSoundMacroFX.sound_1.ToString
            End Select
            If Not _loading Then
                button_save.Visible = True
            End If
        Catch ex As Exception
        End Try
    End Sub


#End Region

#Region "Events"

#Region "Save"
    Private Sub button_save_Click(sender As Object, e As EventArgs) Handles button_save.Click
        Dim sWcf As DORMELIO.MseService.WebServiceSoapClient = Nothing
        Try

            sWcf = New DORMELIO.MseService.WebServiceSoapClient
            ' Edits a copy, so if the service call fails the parent's user keeps its previous
            ' settings.
            Dim clientUser As DORMELIO.MseService.mseUserDto = CType(ParentForm, mse_Main_1024).clientUser.Copy()
            With clientUser.mseUserSettings(0)

                .Login_RememberMe = Remember_me_value.Text.ToLower
                ' Writes the remember-me choice to the local login store before the service call,
                ' using the parent user's current name and password, so it is kept even if the
                ' update below fails.
                SaveLogin_RemeberME(.Login_RememberMe)
                Select Case UserInfo_value.Text
                    Case _UserInfo.username.ToString
                        .Login_UserInfo = _UserInfo.username
                        ' The parent's name label switches right away to the chosen identity, and
                        ' the custom case shows the text box's current content.
                        CType(ParentForm, mse_Main_1024).lblUsernameValue.Text =
CType(ParentForm, mse_Main_1024).clientUser.UserName.ToString
                    Case _UserInfo.email.ToString
                        .Login_UserInfo = _UserInfo.email
                        CType(ParentForm, mse_Main_1024).lblUsernameValue.Text =
CType(ParentForm, mse_Main_1024).clientUser.Email.ToString
                    Case _UserInfo.custom.ToString
                        .Login_UserInfo = _UserInfo.custom
                        CType(ParentForm, mse_Main_1024).lblUsernameValue.Text =
          Mse_txtCustomUsername.txtControl.Text
                End Select
                ' The custom name is sent whatever identity is chosen, so it is kept for later
                ' even while username or email is shown.
                .Login_CustomUsername = Mse_txtCustomUsername.txtControl.Text

                .Sound_Interface = SoundInterface_value.Text.ToLower
                ' CBool accepts both "True" and "true", so it works for loaded and toggled text
                ' alike.
                CType(ParentForm, mse_Main_1024).Mse_control_sound1.PressedButton = CBool(SoundInterface_value.Text)
                CType(ParentForm, mse_Main_1024).Mse_control_sound1.PlayAnimation(AnimationMode.showTohide, 30)

                .Sound_Macro = SoundMacro_value.Text.ToLower
                ' Text that matches no member leaves the copy's previous Sound_MacroFX in place,
                ' and the language block below follows the same rule.
                Select Case MacroFX_value.Text
                    Case enumSoundMacroFX.sound_1.ToString
                        .Sound_MacroFX = enumSoundMacroFX.sound_1
                    Case enumSoundMacroFX.sound_2.ToString
                        .Sound_MacroFX = enumSoundMacroFX.sound_2
                    Case enumSoundMacroFX.sound_3.ToString
                        .Sound_MacroFX = enumSoundMacroFX.sound_3
                    Case enumSoundMacroFX.sound_4.ToString
                        .Sound_MacroFX = enumSoundMacroFX.sound_4
                    Case enumSoundMacroFX.sound_5.ToString
                        .Sound_MacroFX = enumSoundMacroFX.sound_5
                End Select

                Select Case Language_value.Text
                    Case enumLanguages.English.ToString
                        .Common_Language = enumLanguages.English
                    Case enumLanguages.Italian.ToString
                        .Common_Language = enumLanguages.Italian
                    Case enumLanguages.French.ToString
                        .Common_Language = enumLanguages.French
                    Case enumLanguages.German.ToString
                        .Common_Language = enumLanguages.German
                    Case enumLanguages.Russian.ToString
                        .Common_Language = enumLanguages.Russian
                    Case enumLanguages.Spanish.ToString
                        .Common_Language = enumLanguages.Spanish
                    Case enumLanguages.Portugues.ToString
                        .Common_Language = enumLanguages.Portugues
                End Select

                .Common_Keyb_AntiGhost = Keyb_Antighost_value.Text.ToLower
                .Common_Keyb_Delay = KeyboardDelay_value.numericValue
                .Common_Mouse_Delay = MouseDelay_value.numericValue
                .Common_MouseWheel_Delay = MouseWheelDelay_value.numericValue
                .Common_Controller_Delay = ControllerDelay_value.numericValue

            End With
            ' The server's returned user replaces the parent's user, so later reads, including the
            ' sound check below, see what the server stored.
            CType(ParentForm, mse_Main_1024).clientUser = sWcf.UpdateOptions_main(clientUser)

            ' The save button is hidden only after a successful call. If the call fails, the
            ' button stays visible so the user can try again.
            sWcf.Close()
            button_save.Visible = False

            If CType(ParentForm, mse_Main_1024).clientUser.mseUserSettings(0).Sound_Interface Then
                AudioProvider.Sound.PlayResource("click", False)
            End If
        Catch ex As Exception
            ' Abort is used instead of Close because closing a faulted WCF channel throws.
            If sWcf IsNot Nothing Then sWcf.Abort()

        End Try
    End Sub

#End Region

#Region "Change Pass/NickName"

    Private Sub Mse_txtPassword_SaveValue() Handles Mse_txtPassword.SaveValue
        Dim sWcf As DORMELIO.MseService.WebServiceSoapClient = Nothing
        Try
            ' Passwords shorter than 8 characters are refused before any confirmation or service
            ' call.
            If Mse_txtPassword.txtControl.TextLength < 8 Then


                MessageBox.Show("Min 8 !", "MSE - Password!", MessageBoxButtons.OK, MessageBoxIcon.Asterisk)
            Else

                If MessageBox.Show("Are you sure?", "Change Password!", MessageBoxButtons.YesNo,
                          MessageBoxIcon.Question) =
                 System.Windows.Forms.DialogResult.Yes Then

                    sWcf = New DORMELIO.MseService.WebServiceSoapClient
                    ' Only the password changes on the copy, and the parent's user is replaced
                    ' only when the service returns.
                    Dim clientUser As DORMELIO.MseService.mseUserDto = CType(ParentForm, mse_Main_1024).clientUser.Copy()
                    With clientUser
                        .UserPassword = Mse_txtPassword.txtControl.Text
                    End With
                    CType(ParentForm, mse_Main_1024).clientUser = sWcf.UpdatePassword(clientUser)

                    sWcf.Close()
                    ' Must follow the replacement above, because SaveLogin_RemeberME reads the
                    ' name and password from the parent's user. It uses the remember-me label's
                    ' current text even if that change is not yet saved.
                    SaveLogin_RemeberME(CBool(Remember_me_value.Text.ToLower))

                    MessageBox.Show("Password Changed!" & vbCrLf & "Check your mail!", "MSE Server!",
                               MessageBoxButtons.OK,
                               MessageBoxIcon.Asterisk)
                    ' The editor closes only after a confirmed change. A "No" answer or a failure
                    ' leaves it open.
                    Mse_txtPassword.PlayAnimation(modeAnimation.hide)
                Else

                End If

            End If
        Catch ex As Exception
            If sWcf IsNot Nothing Then sWcf.Abort()
        End Try
    End Sub
    ''' <summary>
    ''' Keeps the user's login for the next start, or forgets it, through the login window's writer.
    ''' </summary>
    Private Sub SaveLogin_RemeberME(ByVal _remember As Boolean)
        ' The credentials are read from the parent's user when this is called, not taken from the
        ' controls.
        With CType(ParentForm, mse_Main_1024).clientUser
            mse_Login.SaveLogin(_remember, .UserName, .UserPassword)
        End With
    End Sub
    ''' <summary>
    ''' Confirming the custom name only marks the form as changed and closes the editor. The name
    ''' itself is sent by button_save_Click.
    ''' </summary>
    Private Sub Mse_txtCustomUsername_SaveValue() Handles Mse_txtCustomUsername.SaveValue
        Try
            If Not _loading Then
                button_save.Visible = True
            End If
            Mse_txtCustomUsername.PlayAnimation(modeAnimation.hide)
        Catch ex As Exception

        End Try
    End Sub


#End Region
#Region "Properties"
    Private Sub button_save_VisibleChanged(sender As Object, e As EventArgs) Handles button_save.VisibleChanged
        Try

        Catch ex As Exception

        End Try
    End Sub
#End Region
#End Region

End Class
#End Region
