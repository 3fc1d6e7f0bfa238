Option Strict On
Imports System.Drawing.Image
Imports System.ComponentModel
Imports Mse_LocalDB

Imports DORMELIO.MseService


''' <summary>
''' A login user control that paints a skinned background with four corner images and four corner
''' shadows, and collects a user name and password. SetSkinImages loads and resizes the images from
''' a skin provider. It runs from the constructor, from the Opacity setter and from SetSkinImage,
''' and OnPaint draws whatever images that last run stored. Login_mse copies the remember-me choices
''' to the parent form, fills the shared user record, calls the web service Login and raises
''' Login_Response with either the reply or an error message. Several handlers cast ParentForm to
''' mse_Login, so the control expects to be hosted on that form. Focus handlers pass focus back and
''' forth between the two text boxes.
''' </summary>
Public Class mse_control_LoginRequest
    Inherits UserControl

#Region " Cool Round BackGround "

    'SKIN IMAGES
    Private _mse_control_Background As System.Drawing.Image = Nothing 'dropshadow
    ''' <summary>
    ''' The four corner images are scaled to 20x20 in SetSkinImages and drawn flush against the
    ''' control edges in OnPaint.
    ''' </summary>
    Private _mse_TopRight_Corner As Image = Nothing        'skin TopRight  Corner
    Private _mse_TopLeft_Corner As Image = Nothing         'skin TopLeft   Corner
    Private _mse_BottomRight_Corner As Image = Nothing     'skin BottomRight  Corner
    Private _mse_BottomLeft_Corner As Image = Nothing      'skin BottomLeft   Corner

    'SHADOW IMAGES
    Private _mse_TopRight_CornerShadow As Image = Nothing    'skin TopRight  CornerShadow
    ''' <summary>
    ''' The shadow images are also scaled to 20x20, but OnPaint draws them inset from the edges by
    ''' _marginCornerShadow pixels.
    ''' </summary>
    Private _mse_TopLeft_CornerShadow As Image = Nothing     'skin TopLeft   CornerShadow
    Private _mse_BottomRight_CornerShadow As Image = Nothing 'skin BottomRight  CornerShadow
    Private _mse_BottomLeft_CornerShadow As Image = Nothing  'skin BottomLeft   CornerShadow

    'SHADOW MARGIN
    Private _marginCornerShadow As Integer = 4

    ' get Default Form font
    Private mseFont9 As System.Drawing.Font = Nothing
    ''' <summary>
    ''' These fonts are created on the first mouse enter or leave of the login button and then
    ''' reused, so hovering does not allocate a new Font each time.
    ''' </summary>
    Private mseFont12 As System.Drawing.Font = Nothing
    Private mseFont14 As System.Drawing.Font = Nothing

    'CREATE WINDOW WITH DROPSHADOW
    Private Const CS_DROPSHADOW As Int32 = &H20000

    ''' <summary>
    ''' CreateParams is read when the window handle is created, so the extra extended style bit ORed
    ''' in here only takes effect at handle creation.
    ''' </summary>
    Protected Overrides ReadOnly Property CreateParams() As System.Windows.Forms.CreateParams
        Get
            Dim cp As CreateParams = MyBase.CreateParams
            cp.ExStyle = cp.ExStyle Or &H2000000
            Return cp
        End Get
    End Property
#End Region


    Public Sub New()
        InitializeComponent()
        ' Add any initialization after the InitializeComponent() call.
        Me.SetStyle(ControlStyles.DoubleBuffer Or ControlStyles.AllPaintingInWmPaint, True)
        ' UpdateStyles applies the double-buffer and all-painting-in-WM_PAINT styles that were
        ' just set, which reduces flicker when OnPaint redraws every image.
        Me.UpdateStyles()
        ' This runs after InitializeComponent, so the child controls already exist when the skin
        ' is loaded; errors inside it are swallowed.
        Init_mse_control_LoginRequest()
    End Sub

    Private Sub Init_mse_control_LoginRequest()
        ' If loading fails, the image fields stay Nothing and OnPaint's catch suppresses the
        ' drawing, so the control shows no skin instead of throwing.
        Try
            BackColor = Color.Transparent
            SetSkinImages()
        Catch ex As Exception

        End Try
    End Sub

    Private Sub SetSkinImages()
        Try


            Dim _skin As New mse_SkinProvider()
            ' A subscription skin is chosen by its enum value; any other skin type uses the custom
            ' skin identified by the mse_skin_Custom point.
            If mse_skin_type = mse_Type_Skin.mse_skin_subscription Then
                _skin = New mse_SkinProvider(mse_skin_subscription)
            Else
                _skin = New mse_SkinProvider(mse_skin_Custom)

            End If

            Dim _opacityfilter As New OpacityFilter
            _opacityfilter.opacityvalue = Opacity

            _mse_control_Background = _skin.GetBackGround(mse_BackGround.control_content)

            _mse_TopRight_Corner = _skin.GetSkinCorner(mse_CornerOrientation.Top_Right_Corner)
            _mse_TopLeft_Corner = _skin.GetSkinCorner(mse_CornerOrientation.Top_Left_Corner)
            _mse_BottomRight_Corner = _skin.GetSkinCorner(mse_CornerOrientation.Bottom_Right_Corner)
            _mse_BottomLeft_Corner = _skin.GetSkinCorner(mse_CornerOrientation.Bottom_Left_Corner)

            _mse_TopRight_CornerShadow = _skin.GetCornerShadow(mse_Orientation.Top_Right_CornerShadow)
            _mse_TopLeft_CornerShadow = _skin.GetCornerShadow(mse_Orientation.Top_Left_CornerShadow)
            _mse_BottomRight_CornerShadow = _skin.GetCornerShadow(mse_Orientation.Bottom_Right_CornerShadow)
            _mse_BottomLeft_CornerShadow = _skin.GetCornerShadow(mse_Orientation.Bottom_Left_CornerShadow)


            ' Every corner and shadow image is forced to 20x20 whatever its source size, so
            ' OnPaint's offsets line up: on a 300x200 control the top-right corner lands at x=280
            ' and its shadow at x=300-20-4=276, y=4.
            Dim ResizeFilter As New ResizeFilter
            Dim _size As New Size(20, 20)
            ResizeFilter.Width = _size.Width
            ResizeFilter.Height = _size.Height

            _mse_TopRight_Corner = ResizeFilter.ExecuteFilter(_mse_TopRight_Corner)
            _mse_TopLeft_Corner = ResizeFilter.ExecuteFilter(_mse_TopLeft_Corner)
            _mse_BottomRight_Corner = ResizeFilter.ExecuteFilter(_mse_BottomRight_Corner)
            _mse_BottomLeft_Corner = ResizeFilter.ExecuteFilter(_mse_BottomLeft_Corner)

            _mse_TopRight_CornerShadow = ResizeFilter.ExecuteFilter(_mse_TopRight_CornerShadow)
            _mse_TopLeft_CornerShadow = ResizeFilter.ExecuteFilter(_mse_TopLeft_CornerShadow)
            _mse_BottomRight_CornerShadow = ResizeFilter.ExecuteFilter(_mse_BottomRight_CornerShadow)
            _mse_BottomLeft_CornerShadow = ResizeFilter.ExecuteFilter(_mse_BottomLeft_CornerShadow)

            ' Only the helper objects are disposed; the resized images stay in the fields for
            ' OnPaint.
            ResizeFilter.Dispose()
            _skin.Dispose()
            _opacityfilter.Dispose()

            _skin = Nothing
            ResizeFilter = Nothing
            _opacityfilter = Nothing

            ' Invalidate queues a repaint so new images, for example after an Opacity change,
            ' appear without waiting for another paint trigger.
            Invalidate()
        Catch ex As Exception

        End Try
    End Sub

    Protected Overrides Sub OnPaint(e As System.Windows.Forms.PaintEventArgs)

        Try


            ' The drawing order matters: the background is stretched over the whole client area
            ' first, then the shadows, then the corners on top, so the corners cover the overlap
            ' with their shadows.
            With e.Graphics

                .SmoothingMode = Drawing2D.SmoothingMode.HighQuality
                .CompositingQuality = Drawing2D.CompositingQuality.HighSpeed

                'DRAW CONTROL BACKGROUND
                .DrawImage(_mse_control_Background, 0, 0, Width, Height)


                'DRAW SHADOWS CORNER
                .DrawImage(_mse_TopRight_CornerShadow, Width - _mse_TopRight_CornerShadow.Width - _marginCornerShadow, _marginCornerShadow, _mse_TopRight_CornerShadow.Width, _mse_TopRight_CornerShadow.Height)
                .DrawImage(_mse_TopLeft_CornerShadow, _marginCornerShadow, _marginCornerShadow, _mse_TopLeft_CornerShadow.Width, _mse_TopLeft_CornerShadow.Height)

                .DrawImage(_mse_BottomLeft_CornerShadow, _marginCornerShadow, Height - _mse_BottomLeft_CornerShadow.Height - _marginCornerShadow, _mse_BottomLeft_CornerShadow.Width, _mse_BottomLeft_CornerShadow.Height)
                .DrawImage(_mse_BottomRight_CornerShadow, Width - _mse_BottomRight_CornerShadow.Width - _marginCornerShadow, Height - _mse_BottomRight_CornerShadow.Height - _marginCornerShadow, _mse_BottomRight_CornerShadow.Width, _mse_BottomRight_CornerShadow.Height)

                'DRAW  CORNER
                .DrawImage(_mse_TopRight_Corner, Width - _mse_TopRight_Corner.Width, 0, _mse_TopRight_Corner.Width, _mse_TopRight_Corner.Height)
                .DrawImage(_mse_TopLeft_Corner, 0, 0, _mse_TopLeft_Corner.Width, _mse_TopLeft_Corner.Height)

                .DrawImage(_mse_BottomLeft_Corner, 0, Height - _mse_BottomLeft_Corner.Height, _mse_BottomLeft_Corner.Width, _mse_BottomLeft_Corner.Height)
                .DrawImage(_mse_BottomRight_Corner, Width - _mse_BottomRight_Corner.Width, Height - _mse_BottomRight_Corner.Height, _mse_BottomRight_Corner.Width, _mse_BottomRight_Corner.Height)


            End With
        Catch ex As Exception

        Finally
            ' Calling the base in Finally makes sure Paint event subscribers still run even when
            ' drawing throws, for example on a Nothing image.
            MyBase.OnPaint(e)
        End Try
    End Sub
    ''' <summary>
    ''' This record is shared by the clientUser property and Login_mse, which fills it with
    ''' credentials and then replaces it with the server's reply.
    ''' </summary>
    Private _currentClientUser As mseUserDto
    Public Property clientUser As mseUserDto
        Get
            Return _currentClientUser
        End Get
        Set(ByVal value As mseUserDto)
            _currentClientUser = value
        End Set
    End Property


    Private ReadOnly Property mse_iniSettings_FileName() As String
        Get
            Return _mse_iniSettings_FileName
        End Get
    End Property
    ''' <summary>
    ''' The file name is joined to Application.StartupPath in InitClientValues, so the settings file
    ''' is expected beside the executable.
    ''' </summary>
    Private _mse_iniSettings_FileName As String = "Mse_Settings.ini"

    ''' <summary>
    ''' Fills both text boxes from the login section of the settings file; if loading or reading
    ''' fails, the exception is swallowed and the boxes keep their current text.
    ''' </summary>
    Public Sub InitClientValues()
        Try
            Dim _iniSettings As New Mse_LocalDB.mse_iniSettingsProvider
            Dim _Section As String = Mse_LocalDB.mse_iniSections.mse_login.ToString
            _iniSettings.Load(Application.StartupPath & "\" & mse_iniSettings_FileName)

            txtUserName.Text = _iniSettings.GetKeyValue(_Section, Mse_LocalDB.mse_iniKeys.UserName.ToString)
            txtPassword.Text = _iniSettings.GetKeyValue(_Section, Mse_LocalDB.mse_iniKeys.UserPwd.ToString)

            _iniSettings.Dispose()
            _iniSettings = Nothing

        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' A public wrapper so the host can reapply the skin after it changes mse_skin_type,
    ''' mse_skin_subscription or mse_skin_Custom.
    ''' </summary>
    Public Sub SetSkinImage()
        Try
            SetSkinImages()
        Catch ex As Exception

        End Try
    End Sub
    Public Sub SetUserName(ByVal value As String)
        Try
            txtUserName.Text = value
        Catch ex As Exception
        End Try
    End Sub
    Public Sub SetUserPassword(ByVal value As String)
        Try
            txtPassword.Text = value
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Sends the entered credentials to the web service, then reports the result only through
    ''' Login_Response, never through a return value.
    ''' </summary>
    Public Sub Login_mse()
        Dim _mseWebservice As MseService.WebServiceSoapClient = Nothing
        Try
            Cursor = Cursors.WaitCursor
            Dim _Dog As Dog = mse_DogWatch.DoWatcher(Application.ExecutablePath)

            ' Remember-me state is stored on the parent form before the call. If the parent is not
            ' an mse_Login, this cast throws and the catch reports the exception message through
            ' Login_Response.
            CType(ParentForm, mse_Login)._rememberme = mse_rememberME.Checked
            CType(ParentForm, mse_Login)._rememberUser = txtUserName.Text
            CType(ParentForm, mse_Login)._rememberPassword = txtPassword.Text

            _mseWebservice = New MseService.WebServiceSoapClient

            ' All three fields are cleared first because only one of Email and UserName is set
            ' below, so a value from an earlier attempt cannot carry over.
            _currentClientUser.UserName = ""
            _currentClientUser.UserPassword = ""
            _currentClientUser.Email = ""

            Dim _fingerprint As New Mse_LocalDB.mse_FingerPrint()
            If _fingerprint.isEmail(txtUserName.Text) Then
                _currentClientUser.Email = txtUserName.Text
            Else
                _currentClientUser.UserName = txtUserName.Text
            End If
            _fingerprint.Dispose()
            _fingerprint = Nothing
            _currentClientUser.UserPassword = txtPassword.Text
            ' If Login returns Nothing, a new record carrying a fixed message in Response_Server
            ' replaces it, so subscribers always receive a record.
            _currentClientUser = If(_mseWebservice.Login(_currentClientUser), New MseService.mseUserDto With {.Response_Server = "No answer from the server!"})
            clientUser = _currentClientUser


            ' Close is used only on the success path; the catch calls Abort instead, which tears
            ' the channel down without the graceful close that can itself throw on a faulted
            ' channel.
            _mseWebservice.Close()
            lblTimeElapsed.Visible = True

            ' Subscribers read Response_Server on both the success and failure paths to tell what
            ' happened.
            RaiseEvent Login_Response(_currentClientUser)

        Catch ex As Exception
            If _mseWebservice IsNot Nothing Then _mseWebservice.Abort()
            RaiseEvent Login_Response(New MseService.mseUserDto With {.Response_Server = ex.Message})

        Finally
            Cursor = Cursors.Default
        End Try
    End Sub
    Public Event Login_Response(ByVal _clientUser As MseService.mseUserDto)


    ''' <summary>
    ''' Each set reloads and resizes all nine skin images and then repaints.
    ''' </summary>
    Public Property Opacity() As Single
        Get
            Return _Opacity
        End Get
        Set(ByVal value As Single)
            _Opacity = value
            SetSkinImages()
        End Set
    End Property
    Private _Opacity As Single = 0.1F


    ''' <summary>
    ''' Property initializers run in textual order, so this reads mse_skin_subscription before its
    ''' own initializer below has run and casts that enum's zero value to mse_Type_Skin.
    ''' </summary>
    Public Property mse_skin_type As Mse_LocalDB.mse_Type_Skin = CType(mse_skin_subscription, Mse_LocalDB.mse_Type_Skin)

    Public Property mse_skin_subscription As Mse_LocalDB.mse_Skin_Subscription = Mse_LocalDB.mse_Skin_Subscription.mse_black

    ''' <summary>
    ''' Used only when mse_skin_type is not the subscription type.
    ''' </summary>
    Public Property mse_skin_Custom As New System.Drawing.Point(0, 0)




    Private Sub txtUserName_Enter(sender As System.Object, e As System.EventArgs) Handles txtUserName.Enter
        Try

            ' Glow goes up to 12 while the box has focus and drops back to 8 when it leaves.
            mse_username.Glow = 12
        Catch ex As Exception

        End Try
    End Sub

    Private Sub txtUserName_Leave(sender As System.Object, e As System.EventArgs) Handles txtUserName.Leave

        mse_username.Glow = 8
        ' Leaving resets the glow to its default size and color.
        mse_username.GlowColor = Color.RoyalBlue
    End Sub
    Private Sub txtPassword_Leave(sender As System.Object, e As System.EventArgs) Handles txtPassword.Leave
        mse_password.Glow = 8
        mse_password.GlowColor = Color.RoyalBlue
    End Sub
    Private Sub txtPassword_Enter(sender As System.Object, e As System.EventArgs) Handles txtPassword.Enter
        mse_password.Glow = 12
    End Sub

    ''' <summary>
    ''' Each click flips Checked by hand. The click sound plays only when the parent form's sound
    ''' control reports PressedButton as True.
    ''' </summary>
    Private Sub mse_rememberME_Click(sender As System.Object, e As System.EventArgs) Handles mse_rememberME.Click
        Try

            If (CType(ParentForm, mse_Login).Mse_control_sound1.PressedButton) Then
                Mse_LocalDB.AudioProvider.Sound.PlayResource("click")
            End If
            mse_rememberME.Checked = Not mse_rememberME.Checked
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' One handler serves key presses in both text boxes, playing a click per key when sounds are
    ''' enabled.
    ''' </summary>
    Private Sub txtUserName_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles txtUserName.KeyPress, txtPassword.KeyPress

        Try

            If (CType(ParentForm, mse_Login).Mse_control_sound1.PressedButton) Then
                Mse_LocalDB.AudioProvider.Sound.PlayResource("click")
            End If
        Catch ex As Exception

        End Try
    End Sub
    Private Sub mse_login_button_Click(sender As System.Object, e As System.EventArgs) Handles mse_login_button.Click
        Try

            If (CType(ParentForm, mse_Login).Mse_control_sound1.PressedButton) Then
                Mse_LocalDB.AudioProvider.Sound.PlayResource("click")
            End If

            Login_mse()
        Catch ex As Exception

        End Try
    End Sub

    Private Sub mse_control_LoginRequest_Load(sender As System.Object, e As System.EventArgs) Handles Me.Load
        Try
            ' DoubleBuffered is protected on Control, so reflection is used to set it on each
            ' direct child. Nested controls are not reached, and the inner Try lets one failure
            ' skip only that child.
            Dim doubleBufferPropertyInfo As System.Reflection.PropertyInfo = GetType(Control).GetProperty("DoubleBuffered", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic)
            For Each ctl As Control In Me.Controls
                Try
                    doubleBufferPropertyInfo.SetValue(ctl, True, Nothing)
                Catch ex As Exception

                End Try
            Next
        Catch ex As Exception

        End Try
    End Sub


    Private Sub mse_login_button_MouseEnter(sender As System.Object, e As System.EventArgs) Handles mse_login_button.MouseEnter
        Try
            mse_login_button.GlowColor = Color.DarkRed
            If (CType(ParentForm, mse_Login).Mse_control_sound1.PressedButton) Then
                Mse_LocalDB.AudioProvider.Sound.PlayResource("hover")
            End If
            ' The sender is assumed to be an mseLabel; the enlarged 14-point font marks the hover
            ' state, and MouseLeave restores 12 points.
            If mseFont14 Is Nothing Then mseFont14 = New Font(CType(sender, mseLabel).Font.Name, 14)
            CType(sender, mseLabel).Font = mseFont14
        Catch ex As Exception

        End Try
    End Sub

    Private Sub mse_login_button_MouseLeave(sender As System.Object, e As System.EventArgs) Handles mse_login_button.MouseLeave
        Try
            mse_login_button.GlowColor = Color.RoyalBlue
            If mseFont12 Is Nothing Then mseFont12 = New Font(CType(sender, mseLabel).Font.Name, 12)
            CType(sender, mseLabel).Font = mseFont12

        Catch ex As Exception

        End Try
    End Sub

    Private Sub mse_rememberME_MouseEnter(sender As System.Object, e As System.EventArgs) Handles mse_rememberME.MouseEnter
        Try
            If (CType(ParentForm, mse_Login).Mse_control_sound1.PressedButton) Then
                Mse_LocalDB.AudioProvider.Sound.PlayResource("hover")
            End If
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Clears any selection in the user name box and keeps it hidden when the box loses focus, so
    ''' no highlighted text is left once the login animation ends.
    ''' </summary>
    Public Sub EndAnimationLogin()
        Try
            txtUserName.DeselectAll()
            txtUserName.HideSelection = True
        Catch ex As Exception

        End Try
    End Sub

    Private Sub txtPassword_LostFocus(sender As Object, e As System.EventArgs) Handles txtPassword.LostFocus
        Try
            ' Leaving the password box moves focus to the user name box, and the handler below
            ' does the reverse, so focus moves between these two boxes.
            txtUserName.Focus()
        Catch ex As Exception

        End Try
    End Sub

    Private Sub txtUserName_LostFocus(sender As Object, e As System.EventArgs) Handles txtUserName.LostFocus
        Try
            txtPassword.Focus()
        Catch ex As Exception

        End Try
    End Sub

    Private Sub txtUserName_GotFocus(sender As Object, e As System.EventArgs) Handles txtUserName.GotFocus
        Try
            ' The caret is placed at the end of the existing text on focus, so a loaded user name
            ' is not replaced by the next key press.
            txtUserName.SelectionStart = txtUserName.TextLength
        Catch ex As Exception

        End Try
    End Sub

    Private Sub txtPassword_GotFocus(sender As Object, e As System.EventArgs) Handles txtPassword.GotFocus
        Try
            ' Same as for the user name box: the caret goes after any saved password instead of
            ' selecting it.
            txtPassword.SelectionStart = txtPassword.TextLength
        Catch ex As Exception

        End Try
    End Sub
End Class
