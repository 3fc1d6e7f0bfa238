Imports System.Drawing.Drawing2D
Imports System.ComponentModel
Imports System.Reflection
Public Class mse_control_key
    Inherits System.Windows.Forms.UserControl

    ''' <summary>
    ''' Picks the slide direction for the timer: edit moves btnAction right to the far edge, and
    ''' hide moves it back to X = 0.
    ''' </summary>
    Private Enum modeAnimation
        edit = 1
        hide = 2
    End Enum


    Public Sub New()

        ' Dieser Aufruf ist für den Designer erforderlich.
        InitializeComponent()

        ' Fügen Sie Initialisierungen nach dem InitializeComponent()-Aufruf hinzu.
        SetStyle(CType(0, ControlStyles), True)
        UpdateStyles()
        InitClientValues()

    End Sub

    ''' <summary>
    ''' Puts the control in its resting state: Cancel hidden, and the action button at the left edge
    ''' showing "Change" with a red glow. If an exception is thrown, it is swallowed and the
    ''' designer values stay.
    ''' </summary>
    Private Sub InitClientValues()
        Try

            BackColor = Color.Transparent

            btnCancel.Visible = False
            btnAction.Location = New Point(0, btnAction.Location.Y)
            btnAction.Text = "Change"
            btnAction.GlowColor = Color.DarkRed
        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' Uses reflection to set the protected DoubleBuffered property on each direct child, because
    ''' it cannot be set from outside Control. A child that rejects the value is skipped by the
    ''' inner Try.
    ''' </summary>
    Private Sub mse_textbox_Load(sender As Object, e As EventArgs) Handles Me.Load
        Try
            Dim pi As PropertyInfo = GetType(Control).GetProperty("DoubleBuffered", BindingFlags.Instance Or BindingFlags.NonPublic)
            For Each a As Control In Controls
                Try : pi.SetValue(a, True, Nothing)
                Catch ex As Exception
                End Try
            Next
        Catch ex As Exception
        End Try
    End Sub

    Private Sub mse_textbox_MouseEnter(sender As Object, e As EventArgs) Handles Me.MouseEnter
        Try
        Catch ex As Exception
        End Try
    End Sub


    Private Const CS_DROPSHADOW As Integer = &H20000

    Protected Overrides ReadOnly Property CreateParams() As System.Windows.Forms.CreateParams
        Get
            Dim param As Windows.Forms.CreateParams = MyBase.CreateParams
            param.ExStyle = param.ExStyle Or 33554432
            Return param
        End Get
    End Property

    ''' <summary>
    ''' Setting buttonText writes btnAction.Text at once. The slides later overwrite the text with
    ''' the literals "Change" and "Accept", not with this value.
    ''' </summary>
    Dim _buttonText As String = "Change"
    Public Property buttonText() As String
        Get
            Return _buttonText
        End Get
        Set(ByVal value As String)
            _buttonText = value
            btnAction.Text = _buttonText
        End Set
    End Property


    ''' <summary>
    ''' Each flag is True while no slide of that kind is running. The click and hover handlers check
    ''' these flags, so input is ignored during a slide.
    ''' </summary>
    Dim EndAnimationHide As Boolean = True
    Dim EndAnimationEdit As Boolean = True
    ''' <summary>
    ''' Pixels moved per tick. Halving happens only in the tick handler and the reset only in
    ''' PlayAnimation, so a step stays small until the next slide starts.
    ''' </summary>
    Dim changespeed As Integer = 10
    Dim _modeAnimation As modeAnimation = modeAnimation.hide
    ''' <summary>
    ''' Starts a slide. A hide slide hides Cancel at once, and every slide resets the step to 10
    ''' before the timer runs.
    ''' </summary>
    Private Sub PlayAnimation(_mode As modeAnimation)
        Try

            If _mode = modeAnimation.edit Then
                EndAnimationEdit = False
            Else
                EndAnimationHide = False
                btnCancel.Visible = False
            End If
            changespeed = 10
            _modeAnimation = _mode
            TimerAnimationChange.Interval = 1
            TimerAnimationChange.Start()

        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Each tick stops the timer, moves the button once and restarts the timer only while the slide
    ''' is unfinished, so ticks never overlap.
    ''' </summary>
    Private Sub TimerAnimationChange_Tick(sender As Object, e As EventArgs) Handles TimerAnimationChange.Tick
        Try
            TimerAnimationChange.Stop()
            If _modeAnimation = modeAnimation.edit Then
                ' Halves the step while the next move would pass Width - btnAction.Width - step.
                ' With Width 317, button width 79 and X 230: 240 > 228 gives 5, and 235 > 233
                ' gives 2 (2.5 converts to 2). Then 232 > 236 is false, so the button moves by 2.
                While (btnAction.Location.X + changespeed) > (Me.Width - btnAction.Width - changespeed) And Not changespeed = 1
                    changespeed /= 2
                End While
                ' Once X reaches Width - btnAction.Width, the button shows Cancel and switches to
                ' "Accept" in size 10 with a green glow, which ends the slide.
                If btnAction.Location.X < Me.Width - btnAction.Width Then
                    btnAction.Location = New Point(btnAction.Location.X + changespeed, btnAction.Location.Y)

                Else
                    EndAnimationEdit = True
                    btnCancel.Visible = True
                    btnCancel.Font = New Font(btnCancel.Font.Name, 10)
                    btnAction.Text = "Accept"
                    btnAction.Font = New Font(btnAction.Font.Name, 10)
                    btnAction.GlowColor = Color.DarkGreen

                End If
                If Not EndAnimationEdit Then
                    TimerAnimationChange.Start()
                End If
            Else
                ' Mirror of the edit case: halves while X - step < step. At X = 12 with step 10, 2
                ' < 10 gives 5, and 7 < 5 is false, so the button moves to 7.
                While ((btnAction.Location.X - changespeed) < changespeed) And Not changespeed = 1
                    changespeed /= 2
                End While

                If btnAction.Location.X > 0 Then
                    btnAction.Location = New Point(btnAction.Location.X - changespeed, btnAction.Location.Y)
                Else
                    EndAnimationHide = True
                    btnAction.Text = "Change"
                    btnAction.GlowColor = Color.DarkRed
                    btnAction.Font = New Font(btnAction.Font.Name, 14)

                End If
                If Not EndAnimationHide Then
                    TimerAnimationChange.Start()
                End If
            End If
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Acts only when no edit slide is running. At X = 0 it opens edit mode; otherwise, as
    ''' "Accept", it slides back exactly as Cancel does.
    ''' </summary>
    Private Sub btnChange_Click(sender As Object, e As EventArgs) Handles btnAction.Click
        Try
            If EndAnimationEdit Then

                If btnAction.Location.X = 0 Then
                    PlayAnimation(modeAnimation.edit)
                Else
                    PlayAnimation(modeAnimation.hide)
                End If
            End If

        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Cancel and both info labels start a hide slide. At rest, X is already 0, so the first tick
    ''' only resets the text and font.
    ''' </summary>
    Private Sub btnCancel_Click(sender As Object, e As EventArgs) Handles btnCancel.Click, MseLabel1.Click, MseLabel2.Click
        Try
            If EndAnimationEdit Then
                PlayAnimation(modeAnimation.hide)
            End If
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Hover raises the glow from 9 to 12 only while both slides are idle. The font grows to 12
    ''' only in edit position, where the buttons use size 10.
    ''' </summary>
    Private Sub btn_MouseEnter(sender As Object, e As EventArgs) Handles btnAction.MouseEnter, btnCancel.MouseEnter, MseLabel1.MouseEnter, MseLabel2.MouseEnter
        Try
            If EndAnimationEdit And EndAnimationHide Then
                DirectCast(sender, mseLabel).Glow = 12
                If btnAction.Location.X = 0 Then

                Else
                    DirectCast(sender, mseLabel).Font = New Font(DirectCast(sender, mseLabel).Font.Name, 12)
                End If
            End If
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Undoes the hover: glow back to 9 and, in edit position, font back to 10.
    ''' </summary>
    Private Sub btn_MouseLeave(sender As Object, e As EventArgs) Handles btnAction.MouseLeave, btnCancel.MouseLeave, MseLabel1.MouseLeave, MseLabel2.MouseLeave
        Try
            If EndAnimationEdit And EndAnimationHide Then
                DirectCast(sender, mseLabel).Glow = 9
                If btnAction.Location.X = 0 Then

                Else
                    DirectCast(sender, mseLabel).Font = New Font(DirectCast(sender, mseLabel).Font.Name, 10)
                End If
            End If
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Plays the "click" resource only if the first user settings entry enables interface sounds.
    ''' The cast requires the parent form to be mse_Main_1024.
    ''' </summary>
    Private Sub txtControl_KeyPress(sender As Object, e As KeyPressEventArgs)
        If DirectCast(Me.ParentForm, mse_Main_1024).clientUser.mseUserSettings(0).Sound_Interface Then
            Mse_LocalDB.AudioProvider.Sound.PlayResource("click", False)
        End If
    End Sub
End Class
