Imports Mse_LocalDB

''' <summary>
''' Implements a slide-to-edit field: the button starts at X=0 labelled "Change", and clicking it
''' starts a timer that slides it right until its right edge meets the control's edge. When it
''' arrives, the text box, Cancel and min label appear and the button reads "Accept". Accept raises
''' SaveValue, and Cancel slides the button back to X=0. The EndAnimationEdit and EndAnimationHide
''' flags tell the click and hover handlers whether a slide is running. Sounds depend on the parent
''' form being mse_Main_1024.
''' </summary>
Public Class mse_textbox
    Private Const CS_DROPSHADOW As Integer = &H20000


    Sub New()
        InitializeComponent()
        SetStyle(CType(0, ControlStyles), True)
        UpdateStyles()
        ' Overrides the designer layout, which has the button expanded as "Accept", so the control
        ' always starts collapsed.
        InitClientValues()
    End Sub

    Private Sub InitClientValues()
        Try
            BackColor = Color.Transparent
            txtControl.Visible = False
            lblInfoMin.Visible = False
            btnCancel.Visible = False
            ' X=0 is the collapsed state that the click, hover and hide-animation code test for.
            btnAction.Location = New Point(0, btnAction.Location.Y)
            btnAction.Text = "Change"
            btnAction.GlowColor = Color.DarkRed
        Catch ex As Exception

        End Try
    End Sub


    Private Sub mse_textbox_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try

            ' DoubleBuffered is non-public on Control, so reflection sets it on each child. A
            ' failure on one child is caught inside the loop so the others are still set.
            Dim dbProp As Reflection.PropertyInfo = GetType(Control).GetProperty("DoubleBuffered", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic)
            For Each ctrl As Control In Me.Controls
                Try
                    dbProp.SetValue(ctrl, True, Nothing)
                Catch ex As Exception
                End Try
            Next
        Catch ex As Exception

        End Try
    End Sub
    Private Sub mse_textbox_MouseEnter(sender As Object, e As EventArgs) Handles MyBase.MouseEnter
        Try

        Catch ex As Exception

        End Try
    End Sub


    Protected Overrides ReadOnly Property CreateParams As System.Windows.Forms.CreateParams
        Get
            Dim cp As CreateParams = MyBase.CreateParams
            cp.ExStyle = cp.ExStyle Or &H2000000
            Return cp
        End Get
    End Property



    ''' <summary>
    ''' The animation end steps write fixed "Change" and "Accept" texts, so a value set here only
    ''' lasts until the next animation finishes.
    ''' </summary>
    Private _buttonText As String = "Change"
    Public Property buttonText As String
        Set(value As String)
            _buttonText = value
            Me.btnAction.Text = _buttonText
        End Set
        Get
            Return _buttonText
        End Get
    End Property

    ''' <summary>
    ''' Setting Status only stores the value and starts no animation. PlayAnimation also writes the
    ''' field.
    ''' </summary>
    Private _status As modeAnimation = modeAnimation.hide
    Public Property Status() As modeAnimation
        Set(value As modeAnimation)
            _status = value
        End Set
        Get
            Return _status
        End Get
    End Property

    ''' <summary>
    ''' True means no slide in that direction is running. Cancel needs EndAnimationEdit; the
    ''' Change/Accept button and the hover effects need both flags.
    ''' </summary>
    Private EndAnimationHide As Boolean = True
    Private EndAnimationEdit As Boolean = True
    ''' <summary>
    ''' Moving to edit keeps the inputs hidden until the button arrives, while hiding removes them
    ''' at once. The step is reset to 10 each time.
    ''' </summary>
    Sub PlayAnimation(_mode As modeAnimation)
        Try
            _status = _mode
            If _mode = modeAnimation.edit Then
                EndAnimationEdit = False
            Else
                EndAnimationHide = False
                txtControl.Visible = False
                btnCancel.Visible = False
                lblInfoMin.Visible = False
            End If
            changespeed = 10
            _modeAnimation = _mode
            TimerAnimationChange.Interval = 1
            TimerAnimationChange.Start()
        Catch ex As Exception

        End Try
    End Sub
    Private changespeed As Int32 = 10
    Private _modeAnimation As modeAnimation = modeAnimation.hide
    Private Sub TimerAnimationChange_Tick(sender As Object, e As EventArgs) Handles TimerAnimationChange.Tick
        Try

            ' The timer is stopped first and restarted only while unfinished, so the last tick
            ' leaves it stopped.
            TimerAnimationChange.Stop()


            If _modeAnimation = modeAnimation.edit Then
                ' Halves the step while the next step would pass the target. VB "/" gives 2.5 from
                ' 5, and storing that in Int32 rounds it to 2. With width 215 and button width 79
                ' the target is 136, and the X path is 0,10,…,120,125,130,132,134,135,136.
                While (btnAction.Location.X + changespeed > Width - btnAction.Width - changespeed) And changespeed <> 1
                    changespeed /= 2
                End While
                ' The end branch runs on X >= target, so the slide stops even if X passes the
                ' target.
                If btnAction.Location.X < Width - btnAction.Width Then
                    btnAction.Location = New Point(btnAction.Location.X + changespeed, btnAction.Location.Y)
                Else
                    EndAnimationEdit = True
                    txtControl.Visible = True
                    btnCancel.Visible = True
                    btnCancel.Font = New Font(btnCancel.Font.Name, 10)
                    lblInfoMin.Visible = True
                    Me.btnAction.Text = "Accept"
                    btnAction.Font = New Font(btnAction.Font.Name, 10)
                    btnAction.GlowColor = Color.DarkGreen
                End If
                If EndAnimationEdit = False Then
                    TimerAnimationChange.Start()
                End If
            Else
                ' Mirrors the edit case toward 0. From 136 the path is 126,…,16,11,6,4,2,1,0.
                While (btnAction.Location.X - changespeed) < changespeed And changespeed <> 1
                    changespeed /= 2
                End While

                If btnAction.Location.X > 0 Then
                    btnAction.Location = New Point(btnAction.Location.X - changespeed, btnAction.Location.Y)
                Else
                    EndAnimationHide = True
                    Me.btnAction.Text = "Change"
                    btnAction.GlowColor = Color.DarkRed
                    btnAction.Font = New Font(btnAction.Font.Name, 14)
                End If
                If EndAnimationHide = False Then
                    TimerAnimationChange.Start()
                End If
            End If
        Catch ex As Exception

        End Try

    End Sub

    Private Sub btnChange_Click(sender As Object, e As EventArgs) Handles btnAction.Click
        Try
            If EndAnimationEdit And EndAnimationHide Then
                ' If ParentForm is not mse_Main_1024, this cast throws before the animation check,
                ' so the catch swallows the click entirely.
                If CType(ParentForm, mse_Main_1024).clientUser.mseUserSettings(0).Sound_Interface Then AudioProvider.Sound.PlayResource("click", False)
                ' Collapsed starts the reveal. Expanded saves, and the control stays expanded
                ' until PlayAnimation(hide) is called.
                If btnAction.Location.X = 0 Then
                    PlayAnimation(modeAnimation.edit)
                Else
                    RaiseEvent SaveValue()
                End If
            End If
        Catch ex As Exception

        End Try
    End Sub


    ''' <summary>
    ''' Carries no value. The handler has to read the entry itself.
    ''' </summary>
    Public Event SaveValue()


    Private Sub btnCancel_Click(sender As Object, e As EventArgs) Handles btnCancel.Click
        Try
            If EndAnimationEdit Then
                If CType(ParentForm, mse_Main_1024).clientUser.mseUserSettings(0).Sound_Interface Then AudioProvider.Sound.PlayResource("click", False)
                PlayAnimation(modeAnimation.hide)
            End If
        Catch ex As Exception

        End Try
    End Sub


    Private Sub btn_MouseEnter(sender As Object, e As EventArgs) Handles btnAction.MouseEnter, btnCancel.MouseEnter
        Try
            ' Skipped while sliding, so hover sizes don't fight the fonts the tick sets. Only the
            ' expanded buttons, at size 10, grow to 12.
            If EndAnimationEdit And EndAnimationHide Then
                CType(sender, mseLabel).Glow = 12

                If btnAction.Location.X <> 0 Then
                    CType(sender, mseLabel).Font = New Font(CType(sender, mseLabel).Font.Name, 12)
                End If
                If CType(ParentForm, mse_Main_1024).clientUser.mseUserSettings(0).Sound_Interface Then AudioProvider.Sound.PlayResource("hover", False)
            End If
        Catch ex As Exception

        End Try
    End Sub
    Private Sub btn_MouseLeave(sender As Object, e As EventArgs) Handles btnAction.MouseLeave, btnCancel.MouseLeave
        Try
            If EndAnimationEdit And EndAnimationHide Then
                CType(sender, mseLabel).Glow = 9
                If btnAction.Location.X <> 0 Then
                    CType(sender, mseLabel).Font = New Font(CType(sender, mseLabel).Font.Name, 10)
                End If
            End If
        Catch ex As Exception

        End Try
    End Sub

    Private Sub txtControl_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtControl.KeyPress
        ' Plays once per key press. There is no Try here, so a failed cast escapes this handler.
        If CType(ParentForm, mse_Main_1024).clientUser.mseUserSettings(0).Sound_Interface Then AudioProvider.Sound.PlayResource("click", False)
    End Sub
End Class
