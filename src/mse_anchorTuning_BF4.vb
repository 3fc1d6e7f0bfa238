Imports Mse_LocalDB

''' <summary>
''' The dialog the BF4 live window opens beside itself to tune a macro or a sub-macro: it shows the
''' settings control the window puts in it, over the skin's dialog background with its corners.
''' Accept has the window save what the control shows (_save) and closes when the service took it;
''' Cancel closes without saving.
''' </summary>
Public Class mse_anchorTuning_BF4
    Inherits System.Windows.Forms.Form

    Public _mse_TopRight_Corner As Image = Nothing
    Public _mse_TopLeft_Corner As Image = Nothing
    Public _mse_BottomRight_Corner As Image = Nothing
    Public _mse_BottomLeft_Corner As Image = Nothing
    Public clientuser As MseService.mseUserDto
    ''' <summary>
    ''' Writes the control's values into the DTOs and sends them with the client it is given; True
    ''' when every send succeeded.
    ''' </summary>
    Public _save As Func(Of MseService.WebServiceSoapClient, Boolean)

    Friend WithEvents lbl_Accept As mseLabel
    Friend WithEvents lbl_Cancel As mseLabel
    Private _mse_skin_main_BackGround As Image
    Private _cornerWidth As Integer = 20
    Private _cornerHeight As Integer = 20

    Public Sub New()
        lbl_Accept = mse_main_Live_BF4.NewLabel("lbl_Accept", "Accept", 151, 261, 69, 25, 12.0!, Color.DarkGreen, ContentAlignment.TopLeft)
        lbl_Cancel = mse_main_Live_BF4.NewLabel("lbl_Cancel", "Cancel", 226, 261, 74, 25, 12.0!, Color.Red, ContentAlignment.TopLeft)
        For Each _label In {lbl_Accept, lbl_Cancel}
            _label.Cursor = Cursors.Hand
            _label.Glow = 9
            _label.ShadowOffset = New Point(6, 6)
            _label.ShadowState = True
        Next
        Controls.AddRange({lbl_Accept, lbl_Cancel})
        ClientSize = New Size(450, 300)
        BackColor = SystemColors.Desktop
        DoubleBuffered = True
        FormBorderStyle = FormBorderStyle.None
        ShowInTaskbar = False
        StartPosition = FormStartPosition.Manual
        Name = "mse_anchorTuning_BF4"

        Dim _skinProvider As New mse_SkinProvider
        _mse_skin_main_BackGround = _skinProvider.GetBackGround(mse_BackGround.anchor_tuning_options_BackGround)
        _skinProvider.Dispose()
    End Sub

    Protected Overrides Sub OnPaint(ByVal e As PaintEventArgs)
        Try
            Dim r1 As New Rectangle(0, 0, _mse_skin_main_BackGround.Width, _mse_skin_main_BackGround.Height)
            e.Graphics.DrawImage(_mse_skin_main_BackGround, r1)
            e.Graphics.DrawImage(_mse_TopLeft_Corner, r1.Left, r1.Top, _cornerWidth, _cornerHeight)
            e.Graphics.DrawImage(_mse_TopRight_Corner, r1.Right - _cornerWidth, r1.Top, _cornerWidth, _cornerHeight)
            e.Graphics.DrawImage(_mse_BottomLeft_Corner, r1.Left, r1.Bottom - _cornerHeight, _cornerWidth, _cornerHeight)
            e.Graphics.DrawImage(_mse_BottomRight_Corner, r1.Right - _cornerWidth, r1.Bottom - _cornerHeight, _cornerWidth, _cornerHeight)
        Catch ex As Exception
        End Try
    End Sub

    Private Sub lbl_Cancel_Click(sender As Object, e As EventArgs) Handles lbl_Cancel.Click
        Try
            If clientuser.mseUserSettings(0).Sound_Interface Then
                AudioProvider.Sound.PlayResource("LiveShutdownLOW", False)
            End If
            Close()
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Saves through the live window; a refused or failed save leaves the dialog open with Accept
    ''' reading ERROR, and a click on it tries again.
    ''' </summary>
    Private Sub lbl_Accept_Click(sender As Object, e As EventArgs) Handles lbl_Accept.Click
        Try
            Dim serviceClient As New MseService.WebServiceSoapClient
            Dim _saved As Boolean = _save(serviceClient)
            serviceClient.Close()
            If _saved Then
                lbl_Cancel_Click(sender, e)
            Else
                lbl_Accept.Text = "ERROR"
            End If
        Catch ex As Exception
        End Try
    End Sub

End Class
