Imports DORMELIO.MseService

Public Class mse_control_bursted_macro_BF1

    '*************************************************************
    '* Variables of mse_control
    '*************************************************************

#Region "mse_control Variables"


    ''' <summary>
    ''' Both shadow images and the background stay Nothing until SetSkinImages runs. OnPaint
    ''' measures its drawing area from _mse_control_Background, so nothing custom is drawn before
    ''' then.
    ''' </summary>
    Dim _mse_control_Background As Image = Nothing
    Dim _mse_control_ShadowBlack As Image = Nothing
    Dim _mse_control_ShadowColor As Image = Nothing
    Public _mse_lightON As Boolean = False
    ''' <summary>
    ''' The four corner images are public and are not loaded by SetSkinImages, so the owner must
    ''' assign them before painting. OnPaint draws each at _cornerWidth by _cornerHeight.
    ''' </summary>
    Public _mse_TopRight_Corner As Image = Nothing
    Public _mse_TopLeft_Corner As Image = Nothing
    Public _mse_BottomRight_Corner As Image = Nothing
    Public _mse_BottomLeft_Corner As Image = Nothing

    ''' <summary>
    ''' The corner offsets are asymmetric: 6 pixels from the left and top edges, 14 from the right
    ''' and bottom. For a 200 by 130 background, the top-right corner lands at x = 200 - 15 - 14 =
    ''' 171 and the bottom-left at y = 130 - 15 - 14 = 101.
    ''' </summary>
    Dim _marginCorner_small As Integer = 6
    Dim _marginCorner_large As Integer = 14
    Dim _cornerWidth As Integer = 15
    Dim _cornerHeight As Integer = 15

    'For the dropshadow
    Const CS_DROPSHADOW = &H20000

#End Region

    '*************************************************************
    '* Start of control representation
    '*************************************************************

#Region "Start of control representation"

    Protected Overrides ReadOnly Property CreateParams() As CreateParams
        Get

            ' This takes the base window parameters and ORs in one extra extended style bit,
            ' keeping every style the base already set.
            Dim cp As CreateParams = MyBase.CreateParams

            'https://msdn.microsoft.com/de-de/library/windows/desktop/ff700543(v=vs.85).aspx
            cp.ExStyle = (cp.ExStyle Or &H2000000)

            Return cp

        End Get
    End Property


    Public Sub New()

        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        Me.SetStyle(CType(0, ControlStyles), True)
        ' UpdateStyles applies the style change before Init_mse_control runs.
        Me.UpdateStyles()
        Init_mse_control()

    End Sub

    Private Sub Init_mse_control()

        Try

            ' A transparent back colour lets the parent show through wherever the skin images
            ' leave gaps. Any failure here is swallowed.
            Me.BackColor = Color.Transparent

        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' The background, black shadow and coloured shadow are all loaded here. The coloured shadow
    ''' uses the light colour from the first entry of _clientuser.mseUserSettings and is passed
    ''' through an opacity filter at 0.2. _clientuser must be set before this runs; otherwise the
    ''' exception is swallowed and the previous images remain.
    ''' </summary>
    Private Sub SetSkinImages()

        Try

            'Get the user skin
            Dim lv_SkinProvider As New Mse_LocalDB.mse_SkinProvider

            'Lets create now an FilterProvider
            Dim lv_IconFilter As New Mse_LocalDB.OpacityFilter
            lv_IconFilter.opacityvalue = 0.2F

            _mse_control_Background = lv_SkinProvider.GetBackGround(Mse_LocalDB.mse_BackGround.MacroControl)
            _mse_control_ShadowBlack = lv_SkinProvider.GetSkinwSelectorShadowBlack
            _mse_control_ShadowColor = lv_IconFilter.ExecuteFilter(lv_SkinProvider.GetSkinwSelectorShadowColor(_clientuser.mseUserSettings(0).Skin_LightColor))

            ' Each provider is disposed as soon as its images are obtained, so only the returned
            ' images are kept.
            lv_IconFilter.Dispose() : lv_IconFilter = Nothing
            lv_SkinProvider.Dispose() : lv_SkinProvider = Nothing

            Me.Invalidate()

        Catch ex As Exception

        End Try

    End Sub

    Protected Overrides Sub OnPaint(ByVal e As PaintEventArgs)

        Try

            Dim g As Graphics = e.Graphics

            'Now set best optimization
            g.SmoothingMode = Drawing2D.SmoothingMode.HighQuality
            g.CompositingQuality = Drawing2D.CompositingQuality.HighSpeed

            ' The drawing area comes from the background image's size, not the control's Size. If
            ' the background is still Nothing, this throws and the Catch skips all custom drawing.
            Dim bounds As Rectangle = New Rectangle(0, 0, _mse_control_Background.Width, _mse_control_Background.Height)

            ' The hover state picks which shadow sits beneath the background: coloured while
            ' hovered, black otherwise.
            If _hover Then

                'Shadow
                g.DrawImage(_mse_control_ShadowColor, bounds)

            Else

                'Shadow
                g.DrawImage(_mse_control_ShadowBlack, bounds)

            End If

            'Basefunction
            g.DrawImage(_mse_control_Background, bounds)

            'Corner
            g.DrawImage(_mse_TopLeft_Corner, bounds.Left + _marginCorner_small, bounds.Top + _marginCorner_small, _cornerWidth, _cornerHeight)
            ' The right and bottom corners subtract both the corner size and the large margin from
            ' the bounds edge.
            g.DrawImage(_mse_TopRight_Corner, bounds.Right - _cornerWidth - _marginCorner_large, bounds.Top + _marginCorner_small, _cornerWidth, _cornerHeight)
            g.DrawImage(_mse_BottomLeft_Corner, bounds.Left + _marginCorner_small, bounds.Bottom - _cornerHeight - _marginCorner_large, _cornerWidth, _cornerHeight)
            g.DrawImage(_mse_BottomRight_Corner, bounds.Right - _cornerWidth - _marginCorner_large, bounds.Bottom - _cornerHeight - _marginCorner_large, _cornerWidth, _cornerHeight)

        Catch ex As Exception

        Finally
            ' Putting this in Finally means the base paint and the Paint event still run when
            ' custom drawing fails.
            MyBase.OnPaint(e)

        End Try

    End Sub

#End Region

    '*************************************************************
    '* OWN Functions
    '*************************************************************

#Region "OWN Functions"

    ''' <summary>
    ''' Callers must set _clientuser, _localMacro and _isPrimary first. Skins load before the
    ''' values, and then a repaint shows both.
    ''' </summary>
    Public Sub InitClientValues()

        Try

            Call SetSkinImages()
            Call LoadNormalBursted()
            Me.Invalidate()

        Catch ex As Exception

        End Try


    End Sub


    Public Sub LoadNormalBursted()

        Try

            ' While _loading is True, burst_value_Value_Changed returns early. Values restored
            ' from the macro therefore do not raise Value_Changed as if the user had edited them.
            _loading = True

            ' _isPrimary selects whether the pair of numerics shows the primary or the secondary
            ' bursted fields of _localMacro.
            If _isPrimary Then
                'Ok set the value
                burst_value.numericValue = _localMacro.Primary_Normal_BurstValue
                time_value.numericValue = _localMacro.Primary_Normal_BurstTime
            Else
                'Ok set the value
                burst_value.numericValue = _localMacro.Secondary_Normal_BurstValue
                time_value.numericValue = _localMacro.Secondary_Normal_BurstTime
            End If

        Catch ex As Exception

        Finally
            _loading = False
        End Try

    End Sub


#End Region

    '*************************************************************
    '* Control Behaviour (Hover / Enter / Leave)
    '*************************************************************

#Region "Control Behaviour"

    Private Sub mse_control_MouseEnter(sender As Object, e As EventArgs) Handles Me.MouseEnter

        Try

            ' The _hover guard means the sound plays and the repaint happens only once per entry,
            ' not on repeated enter events.
            If _hover = False Then

                'Raise and repaint
                _hover = True

                'Play Interface Sound
                If _clientuser.mseUserSettings(0).Sound_Interface = True Then
                    Call Mse_LocalDB.AudioProvider.Sound.PlayResource("hover", False)
                End If

                'Call Paint
                Invalidate()

            End If

        Catch ex As Exception

        End Try

    End Sub

    Private Sub mse_control_MouseLeave(sender As Object, e As EventArgs) Handles Me.MouseLeave

        Try

            ' MouseLeave also fires when the cursor moves onto a child control. Checking the
            ' cursor position against the client area keeps the glow on while the pointer is still
            ' over a numeric or label.
            If Not DisplayRectangle.Contains(PointToClient(Cursor.Position)) Then
                _hover = False
                Me.Invalidate()
            End If

        Catch ex As Exception

        End Try


    End Sub

#End Region

    '*************************************************************
    '* Handles
    '*************************************************************

#Region "Handles"

    ''' <summary>
    ''' One handler serves both numerics. It passes the changed child as sender, so a listener can
    ''' tell a burst edit from a timing edit by comparing it with burst_value or time_value.
    ''' </summary>
    Private Sub burst_value_Value_Changed(sender As mse_small_numeric_Horizontal) Handles time_value.Value_Changed, burst_value.Value_Changed

        Try

            If _loading Then Exit Sub

            'Raise
            RaiseEvent Value_Changed(sender)

        Catch ex As Exception

        End Try

    End Sub

    Private Sub mse_control_bursted_macro_BF1_Load(sender As Object, e As EventArgs) Handles Me.Load


        Try

            ' DoubleBuffered is protected on Control, so it is set on each direct child through
            ' reflection. The inner Try lets the loop continue past a child that rejects it.
            Dim propertyInfo As System.Reflection.PropertyInfo = GetType(Control).GetProperty("DoubleBuffered", System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.NonPublic)
            For Each _control As Control In Me.Controls
                ' Leaving the panel straight from a child raises MouseLeave only on that child.
                AddHandler _control.MouseLeave, AddressOf mse_control_MouseLeave
                Try
                    propertyInfo.SetValue(_control, True, Nothing)
                Catch ex As Exception

                End Try
            Next


        Catch ex As Exception

        End Try

    End Sub

#End Region


    '*************************************************************
    '* Properties
    '*************************************************************

#Region "Properties"

    'Property on MOUSE HOVER
    Dim _hover As Boolean = False


    '------------inloop Values--------------
    Dim _loading As Boolean = False

    '------------Macro Values--------------
    Public _localMacro As mseBF1MacroDto

    '------------Primary or secondary macro --------------
    Public _isPrimary As Object

    '------------Clientuser for checking objects --------------
    Public _clientuser As mseUserDto             'The mse User by login

#End Region

    '*************************************************************
    '* Events
    '*************************************************************

#Region "Events"

    ''' <summary>
    ''' Raised only for user-driven changes, never while LoadNormalBursted is populating the
    ''' numerics. The sender is the mse_small_numeric_Horizontal that changed.
    ''' </summary>
    Public Event Value_Changed(sender As Object)

#End Region


End Class
