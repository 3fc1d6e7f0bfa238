Imports System.ServiceModel
Imports System.Windows.Forms
Imports Mse_LocalDB

Public Class mse_main_support

#Region "Initialize"
    Private Const CS_DROPSHADOW = &H20000
    Protected Overrides ReadOnly Property CreateParams() As CreateParams
        Get
            ' Starting from the base parameters keeps every style Windows Forms already set, so
            ' the OR only adds a bit.
            Dim cp As CreateParams = MyBase.CreateParams
            ' Adding the Win32 WS_EX_COMPOSITED extended style makes Windows paint this control
            ' and all its children in one double-buffered pass, which keeps the glowing labels
            ' from flickering when they redraw.
            cp.ExStyle = cp.ExStyle Or &H2000000
            Return cp
        End Get
    End Property
    Sub New()
        InitializeComponent()
        SetStyle(ControlStyles.AllPaintingInWmPaint Or ControlStyles.ResizeRedraw Or ControlStyles.SupportsTransparentBackColor Or ControlStyles.OptimizedDoubleBuffer, True)
        UpdateStyles()

        ' Ajouter une initialisation quelconque après l'appel InitializeComponent().
        Init_mse_main_support()

    End Sub
    ''' <summary>
    ''' Any error here is swallowed, so a failure leaves the control on its designer background
    ''' instead of stopping construction.
    ''' </summary>
    Private Sub Init_mse_main_support()
        Try
            BackColor = Color.Transparent
            SetSkinImages()

        Catch ex As Exception
        End Try
    End Sub
    Private Sub SetSkinImages()
        Try

        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' The quality settings apply only to this control's own Graphics, and the base call sits in
    ''' Finally so the Paint event still fires even if setting them throws.
    ''' </summary>
    Protected Overrides Sub OnPaint(e As PaintEventArgs)

        Try
            Try
                With e.Graphics
                    .SmoothingMode = Drawing2D.SmoothingMode.HighQuality
                    .CompositingQuality = Drawing2D.CompositingQuality.HighSpeed
                End With
            Catch ex As Exception
            End Try
        Finally
            MyBase.OnPaint(e)
        End Try


    End Sub
#End Region


    Public Sub InitClientValues()
        Try

        Catch ex As Exception
        End Try
    End Sub

    Private Sub mse_main_support_Load(sender As Object, e As System.EventArgs) Handles MyBase.Load
        Try
            ' DoubleBuffered is protected on Control, so it is reached by reflection. Only direct
            ' children in Me.Controls get it, not controls nested inside them.
            Dim flicker = GetType(Control).GetProperty("DoubleBuffered", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
            For Each ctrl As Control In Me.Controls
                ' Each child has its own Try, so one control refusing the value does not stop the
                ' loop for the rest.
                Try : flicker.SetValue(ctrl, True, Nothing) : Catch ex As Exception : End Try
            Next
        Catch ex As Exception
        End Try
    End Sub

    Private Sub _value_MouseEnter(sender As Object, e As EventArgs) Handles link_general.MouseEnter, link_manuals.MouseEnter, link_support.MouseEnter, link_email.MouseEnter, link_website.MouseEnter, link_youtube.MouseEnter
        Try
            ' Hover raises the glow from the designer value of 9 to 12. This runs before the sound
            ' check, so the glow still changes if the cast below throws.
            DirectCast(sender, mseLabel).Glow = 12
            ' The sound plays only when the first entry of the user's settings has Sound_Interface
            ' set. If the host form is not mse_Main_1024, the cast throws and the sound is
            ' skipped silently.
            If (DirectCast(ParentForm, mse_Main_1024).clientUser.mseUserSettings(0).Sound_Interface) Then Mse_LocalDB.AudioProvider.Sound.PlayResource("hover", False)

        Catch ex As Exception

        End Try
    End Sub

    Private Sub _value_MouseLeave(sender As Object, e As EventArgs) Handles link_general.MouseLeave, link_manuals.MouseLeave, link_support.MouseLeave, link_email.MouseLeave, link_website.MouseLeave, link_youtube.MouseLeave
        Try
            ' Restores the glow of 9 that the designer gives every link, undoing the hover value.
            DirectCast(sender, mseLabel).Glow = 9
        Catch ex As Exception

        End Try
    End Sub
    Private Sub link_general_Click(sender As Object, e As EventArgs) Handles link_general.Click
        Try
            ' Passing a URL to Process.Start opens it with the system's default handler. Any
            ' failure, such as no browser, is ignored.
            Process.Start("http://www.teamsite.example/forums/")
        Catch ex As Exception

        End Try
    End Sub
    Private Sub link_support_Click(sender As Object, e As EventArgs) Handles link_support.Click
        Try
            Process.Start("http://www.teamsite.example/forums/forum/support/")
        Catch ex As Exception

        End Try
    End Sub

    Private Sub link_manuals_Click(sender As Object, e As EventArgs) Handles link_manuals.Click
        Try
            Process.Start("http://www.teamsite.example/forums/topic/beta-manual/")
        Catch ex As Exception

        End Try
    End Sub

    Private Sub link_email_Click(sender As Object, e As EventArgs) Handles link_email.Click
        Try
            ' Builds a mailto link. It is sent to the label's own text, with the user's e-mail as
            ' cc and an empty bcc. If the product name is "X" and the version is "1.0", the
            ' subject becomes "Request support for : X version 1.0".
            Process.Start(
                String.Format("mailto:{0}?subject={1}&cc={2}&bcc={3}&body={4}",
                          link_email.Text, "Request support for : " & System.Windows.Forms.Application.ProductName & " version " & System.Windows.Forms.Application.ProductVersion, DirectCast(ParentForm, mse_Main_1024).clientUser.Email, "", "To Support Team, from " & DirectCast(ParentForm, mse_Main_1024).clientUser.UserName))

        Catch ex As Exception
        End Try
    End Sub
    Private Sub link_website_Click(sender As Object, e As EventArgs) Handles link_website.Click
        Try
            Process.Start("http://www.teamsite.example/")
        Catch ex As Exception

        End Try
    End Sub

    Private Sub link_youtube_Click(sender As Object, e As EventArgs) Handles link_youtube.Click
        Try
            ' Opens the video channel in the default handler, the same way as the other links.
            Process.Start("https://www.youtube.com/channel/UC0000000000000000000000")
        Catch ex As Exception

        End Try
    End Sub
End Class
