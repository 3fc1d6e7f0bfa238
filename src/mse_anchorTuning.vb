Imports Mse_LocalDB

''' <summary>
''' The dialog a live window opens beside itself to tune a macro or a sub-macro: it hosts the
''' settings control the window puts in it, over the skin's dialog background with its corners, and
''' unrolls from the window's side (_startposition) to its full size. Accept saves what the control
''' shows (Save: _save, or a game's own) and closes when the service took it; Cancel closes without
''' saving.
''' </summary>
Public Class mse_anchorTuning
    Inherits System.Windows.Forms.Form

    Public _mse_common_arrowTop As Image = Nothing
    Public _mse_common_arrowBottom As Image = Nothing
    Public _mse_common_arrowLeft As Image = Nothing
    Public _mse_common_arrowRight As Image = Nothing
    Public _mse_common_arrowShadowTop As Image = Nothing
    Public _mse_common_arrowShadowBottom As Image = Nothing
    Public _mse_common_arrowShadowLeft As Image = Nothing
    Public _mse_common_arrowShadowRight As Image = Nothing
    Public _mse_common_arrowLightTop As Image = Nothing
    Public _mse_common_arrowLightBottom As Image = Nothing
    Public _mse_common_arrowLightLeft As Image = Nothing
    Public _mse_common_arrowLightRight As Image = Nothing
    Public _mse_TopRight_Corner As Image = Nothing
    Public _mse_TopLeft_Corner As Image = Nothing
    Public _mse_BottomRight_Corner As Image = Nothing
    Public _mse_BottomLeft_Corner As Image = Nothing
    Public clientuser As MseService.mseUserDto
    Public _maxSizeWidth As Integer = 450
    Public _maxSizeHeight As Integer = 300
    ''' <summary>The side of the live window it unrolls from: up (above it), Left or Right.</summary>
    Public _startposition As mse_Orientation = mse_Orientation.Top
    ''' <summary>
    ''' Writes the control's values into the DTOs and sends them with the client it is given; True
    ''' when every send succeeded.
    ''' </summary>
    Public _save As Func(Of MseService.WebServiceSoapClient, Boolean)

    Friend WithEvents lbl_Accept As mseLabel
    Friend WithEvents lbl_Cancel As mseLabel
    Friend WithEvents TimerAnimationMain As New Timer With {.Interval = 1}
    Private _mse_skin_main_BackGround As Image
    Private _mainSpeed As Integer = 10

    Public Sub New()
        lbl_Accept = mse_core_LiveWindow.NewLabel("lbl_Accept", "Accept", 151, 261, 69, 25, 12.0!, Color.DarkGreen, ContentAlignment.TopLeft)
        lbl_Cancel = mse_core_LiveWindow.NewLabel("lbl_Cancel", "Cancel", 226, 261, 74, 25, 12.0!, Color.Red, ContentAlignment.TopLeft)
        For Each _label In {lbl_Accept, lbl_Cancel}
            _label.Cursor = Cursors.Hand
            _label.Glow = 9
            _label.ShadowState = True
        Next
        Controls.AddRange({lbl_Accept, lbl_Cancel})
        ClientSize = New Size(_maxSizeWidth, _maxSizeHeight)
        BackColor = SystemColors.Desktop
        DoubleBuffered = True
        FormBorderStyle = FormBorderStyle.None
        ShowInTaskbar = False
        StartPosition = FormStartPosition.Manual
        Dim _skinProvider As New mse_SkinProvider
        _mse_skin_main_BackGround = _skinProvider.GetBackGround(mse_BackGround.anchor_tuning_options_BackGround)
        _skinProvider.Dispose()
    End Sub

    ''' <summary>The settings control the live window put in.</summary>
    Protected ReadOnly Property HostedControl As Object
        Get
            Return Controls.OfType(Of UserControl).First
        End Get
    End Property

    ''' <summary>
    ''' Puts a settings control, in the owner's skin (corners and arrows) and for its user, in the dialog, centred at the
    ''' top, and opens modally above the owner (a live window) when there is room, else at its left,
    ''' else at its right, collapsed on the axis it unrolls along. The controller stops polling
    ''' meanwhile.
    ''' </summary>
    Public Sub ShowBeside(ByVal _owner As Form, ByVal _control As Object)
        Dim live As Object = _owner
        clientuser = live.clientUser
        If clientuser.mseUserDevices(0).Controller_isEnabled Then Mse.Net.XInputWrapper.XboxController.StopPolling()
        For Each _skinned In {_control, CObj(Me)}
            _skinned._mse_BottomLeft_Corner = live._mse_BottomLeft_Corner
            _skinned._mse_BottomRight_Corner = live._mse_BottomRight_Corner
            _skinned._mse_TopLeft_Corner = live._mse_TopLeft_Corner
            _skinned._mse_TopRight_Corner = live._mse_TopRight_Corner
        Next
        mse_core_LiveWindow.SetArrows(Me, _owner)
        _control._clientuser = clientuser
        _control.InitClientValues()
        _control.Location = New Point((_maxSizeWidth - _control.Width) \ 2 + 10, 20)
        Controls.Add(_control)
        If _owner.Top > _maxSizeHeight Then
            Location = New Point(_owner.Left + (_owner.Width - _maxSizeWidth) \ 2, _owner.Top)
            _startposition = mse_Orientation.Top
            Height = 0
        ElseIf _owner.Left > _maxSizeWidth Then
            Location = New Point(_owner.Left, _owner.Top + (_owner.Height - _maxSizeHeight) \ 2)
            _startposition = mse_Orientation.Left
            Width = 0
        Else
            Location = New Point(_owner.Right, _owner.Top + (_owner.Height - _maxSizeHeight) \ 2)
            _startposition = mse_Orientation.Right
            Width = 0
        End If
        ShowDialog(_owner)
    End Sub

    Private Sub mse_anchorTuning_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        Try
            If clientuser.mseUserSettings(0).Sound_Interface Then AudioProvider.Sound.PlayResource("LiveStartLOW", False)
        Catch ex As Exception
        End Try
        TimerAnimationMain.Start()
    End Sub

    ''' <summary>
    ''' Grows a step a tick towards the full size, the step halving near the end: upwards (the
    ''' bottom edge stays), leftwards (the right edge stays) or rightwards.
    ''' </summary>
    Private Sub TimerAnimationMain_Tick(sender As Object, e As EventArgs) Handles TimerAnimationMain.Tick
        Try
            Dim _vertical As Boolean = _startposition = mse_Orientation.Top
            Dim _left As Integer = If(_vertical, Height, Width)
            Dim _full As Integer = If(_vertical, _maxSizeHeight, _maxSizeWidth)
            While _left + _mainSpeed > _full - _mainSpeed And _mainSpeed > 1
                _mainSpeed \= 2
            End While
            If _left >= _full Then
                TimerAnimationMain.Stop()
            ElseIf _vertical Then
                SetBounds(Left, Top - _mainSpeed, Width, Height + _mainSpeed)
            ElseIf _startposition = mse_Orientation.Left Then
                SetBounds(Left - _mainSpeed, Top, Width + _mainSpeed, Height)
            Else
                Width += _mainSpeed
            End If
            Invalidate()
        Catch ex As Exception
        End Try
    End Sub

    Protected Overrides Sub OnPaint(ByVal e As PaintEventArgs)
        Try
            Dim r As New Rectangle(0, 0, _mse_skin_main_BackGround.Width, _mse_skin_main_BackGround.Height)
            e.Graphics.DrawImage(_mse_skin_main_BackGround, r)
            e.Graphics.DrawImage(_mse_TopLeft_Corner, 0, 0, 20, 20)
            e.Graphics.DrawImage(_mse_TopRight_Corner, r.Right - 20, 0, 20, 20)
            e.Graphics.DrawImage(_mse_BottomLeft_Corner, 0, r.Bottom - 20, 20, 20)
            e.Graphics.DrawImage(_mse_BottomRight_Corner, r.Right - 20, r.Bottom - 20, 20, 20)
        Catch ex As Exception
        End Try
    End Sub

    Private Sub lbl_Cancel_Click(sender As Object, e As EventArgs) Handles lbl_Cancel.Click
        Try
            If clientuser.mseUserSettings(0).Sound_Interface Then AudioProvider.Sound.PlayResource("LiveShutdownLOW", False)
            Close()
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Saves what the control shows; a refused or failed save leaves the dialog open with Accept
    ''' reading ERROR, and a click on it tries again.
    ''' </summary>
    Private Sub lbl_Accept_Click(sender As Object, e As EventArgs) Handles lbl_Accept.Click
        Dim client As MseService.WebServiceSoapClient = Nothing
        Try
            client = New MseService.WebServiceSoapClient
            Dim _saved As Boolean = Save(client)
            client.Close()
            If _saved Then
                lbl_Cancel_Click(sender, e)
            Else
                lbl_Accept.Text = "ERROR"
            End If
        Catch ex As Exception
            If client IsNot Nothing Then client.Abort()
            lbl_Accept.Text = "ERROR"
        End Try
    End Sub

    ''' <summary>Writes what the control shows and sends it; True when the service took it.</summary>
    Protected Overridable Function Save(ByVal client As MseService.WebServiceSoapClient) As Boolean
        Return _save(client)
    End Function

End Class
