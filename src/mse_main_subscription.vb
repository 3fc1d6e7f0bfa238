''' <summary>
''' Sets up a logo panel so that it paints without flicker. The window is created with composited
''' painting. The constructor builds the designer layout, then makes the background transparent and
''' loads skin images. On Load, every direct child control is switched to double buffering. Errors
''' in each step are swallowed, so a failing step leaves whatever was set before it.
''' </summary>
Public Class mse_main_subscription

#Region "Form Styles"

    Private Const CS_DROPSHADOW As Integer = 131072

    '********************************************************************************************
    ' Initialize the control style
    Protected Overrides ReadOnly Property CreateParams() As CreateParams
        Get
            Dim Params As System.Windows.Forms.CreateParams = MyBase.CreateParams
            ' Or-ing into the base ExStyle keeps the styles the base class already set and adds
            ' only this bit, which takes effect when the window handle is created.
            Params.ExStyle = Params.ExStyle Or 33554432
            ' Turn on WS_EX_COMPOSITED bit
            Return Params
        End Get
    End Property

#End Region

#Region "INIT Form Variables & Resources"

    '********************************************************************************************
    Public Sub New()

        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        Me.SetStyle(CType(0, ControlStyles), True)
        Me.UpdateStyles()
        Init_mse_main_devices()

    End Sub

    '********************************************************************************************
    Private Sub Init_mse_main_devices()
        Try
            ' Replaces the designer's ControlDarkDark background at run time.
            Me.BackColor = Color.Transparent
            SetSkinImages()
        Catch ex As Exception
        End Try
    End Sub

    '********************************************************************************************
    Private Sub SetSkinImages()
        Try
        Catch ex As Exception
        End Try
    End Sub

#End Region

#Region "Control Events"

    '********************************************************************************************
    Protected Overrides Sub OnPaint(ByVal e As System.Windows.Forms.PaintEventArgs)
        Try
            With e.Graphics
                ' These are set before MyBase.OnPaint, which raises the Paint event with this same
                ' Graphics, so handlers draw with these settings; the Finally still raises that
                ' event if this setup throws.
                .SmoothingMode = System.Drawing.Drawing2D.SmoothingMode.HighQuality
                .CompositingQuality = System.Drawing.Drawing2D.CompositingQuality.HighSpeed
            End With

        Catch ex As Exception
        Finally
            MyBase.OnPaint(e)
        End Try
    End Sub

#End Region

#Region "Update Client Values / Loaded Events"

    '********************************************************************************************
    ''' <summary>
    ''' Shows the subscription the user's settings hold (Skin_Subscription) on the logo; the page
    ''' only reads it.
    ''' </summary>
    Public Sub InitClientValues()
        Try
            Mse_control_Logo1.clientUserSubscription = CType(Me.ParentForm, mse_Main_1024).clientUser.mseUserSettings(0).Skin_Subscription
        Catch ex As Exception
        End Try
    End Sub

    '********************************************************************************************
    ' Double buffer
    '********************************************************************************************
    Private Sub mse_main_devices_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            ' DoubleBuffered is protected on Control, so it is read with NonPublic binding. Only
            ' direct children are reached, and each has its own Try so one failure does not stop
            ' the rest.
            Dim doubleBuffer As Reflection.PropertyInfo = GetType(Control).GetProperty("DoubleBuffered", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic)
            For Each ctrl As Control In Controls
                Try
                    doubleBuffer.SetValue(ctrl, True, Nothing)
                Catch ex As Exception
                End Try
            Next
            InitClientValues()
        Catch ex As Exception
        End Try
    End Sub

#End Region

End Class
