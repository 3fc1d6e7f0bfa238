Imports Mse_LocalDB
Imports Mse_LocalDB.AudioProvider

Public Class mse_control_weaponselector_CSGO
    ''' <summary>
    ''' Subscribers receive the clicked label itself, so they tell primary from secondary by
    ''' reference or by its Name.
    ''' </summary>
    Public Delegate Sub WeaponSelectedEventHandler(_selected As mseLabel)
    Public Event WeaponSelected As WeaponSelectedEventHandler


#Region "Globals"

    ''' <summary>
    ''' Stays Nothing until LoadAutoSpotMacro or a label click sets it; while Nothing, the first
    ''' click on either label counts as a change.
    ''' </summary>
    Public _selectedWeapon As mseLabel


    'CONTROL IMAGES
    Dim _mse_control_Background As Image = Nothing
    Dim _mse_control_ShadowBlack As Image = Nothing
    Dim _mse_control_ShadowColor As Image = Nothing
    Public _mse_lightON As Boolean = False

    'CONTROL CORNERS
    Public _mse_TopRight_Corner As Image = Nothing
    Public _mse_TopLeft_Corner As Image = Nothing
    Public _mse_BottomRight_Corner As Image = Nothing
    Public _mse_BottomLeft_Corner As Image = Nothing
    Dim _marginCorner_small As Integer = 6
    Dim _marginCorner_large As Integer = 14
    Dim _cornerWidth As Integer = 15
    Dim _cornerHeight As Integer = 15
    Private Const CS_DROPSHADOW As Int32 = 131072
    Private _loading As Boolean = False
#End Region

#Region "Constructor"

    Protected Overrides ReadOnly Property CreateParams() As System.Windows.Forms.CreateParams
        Get
            Dim ret As CreateParams = MyBase.CreateParams
            ' Adds one extended window style bit on top of whatever the base class returns,
            ' keeping all existing bits.
            ret.ExStyle = ret.ExStyle Or 33554432
            Return ret
        End Get
    End Property

    Public Sub New()
        InitializeComponent()

        SetStyle(ControlStyles.AllPaintingInWmPaint Or
                 ControlStyles.OptimizedDoubleBuffer Or
                 ControlStyles.UserPaint, True)

        UpdateStyles()

        Init_mse_control()
    End Sub

    Private Sub Init_mse_control()
        Try

            ' Replaces the designer's ControlDarkDark so areas not covered by skin images show the
            ' parent; any failure is ignored and the designer colour remains.
            Me.BackColor = Color.Transparent

        Catch ex As Exception
        End Try
    End Sub
#End Region

#Region "Paint"

    'Set skin images
    Private _hover As Boolean = False
    ''' <summary>
    ''' Needs the control to be hosted on an mse_Main_1024 form, because the coloured shadow reads
    ''' the user's light colour from ParentForm; otherwise the cast throws, the error is swallowed
    ''' and later images stay Nothing.
    ''' </summary>
    Private Sub SetSkinImages()
        Try
            Dim SkinProvider As New mse_SkinProvider
            Dim OpacityFilter As New OpacityFilter

            ' The coloured shadow is drawn at 20% opacity, so the hover glow stays faint.
            OpacityFilter.opacityvalue = 0.2F

            _mse_control_Background = SkinProvider.GetBackGround(mse_BackGround._435x100Control_16)
            _mse_control_ShadowBlack = SkinProvider.GetSkinwSelectorShadowBlack
            _mse_control_ShadowColor = OpacityFilter.ExecuteFilter(SkinProvider.GetSkinwSelectorShadowColor(CType(Me.ParentForm, mse_Main_1024).clientUser.mseUserSettings(0).Skin_LightColor))

            'Clean
            OpacityFilter.Dispose() : OpacityFilter = Nothing
            SkinProvider.Dispose() : SkinProvider = Nothing
            Me.Invalidate()

        Catch ex As Exception
        End Try
    End Sub

    'Paint
    Protected Overrides Sub OnPaint(ByVal e As PaintEventArgs)
        Try
            With e.Graphics
                .SmoothingMode = Drawing2D.SmoothingMode.HighQuality
                .CompositingQuality = Drawing2D.CompositingQuality.HighSpeed
                ' The drawing area follows the background image size, not the control size; before
                ' SetSkinImages has run, this line throws, the custom drawing is skipped and only
                ' the base paint in Finally runs.
                Dim DrawArea As New Rectangle(0, 0, _mse_control_Background.Width, _mse_control_Background.Height)

                If _hover Then
                    .DrawImage(_mse_control_ShadowColor, DrawArea)
                Else
                    .DrawImage(_mse_control_ShadowBlack, DrawArea)

                End If

                .DrawImage(_mse_control_Background, DrawArea)
                'Corners
                .DrawImage(_mse_TopLeft_Corner, DrawArea.Left + _marginCorner_small, DrawArea.Top + _marginCorner_small, _cornerWidth, _cornerHeight)
                ' Right and bottom corners use the larger 14-pixel margin; for a 435 by 100 image,
                ' the top-right corner lands at x = 435 - 15 - 14 = 406 and the bottom corners at
                ' y = 100 - 15 - 14 = 71, while the top-left corner sits at (6, 6).
                .DrawImage(_mse_TopRight_Corner, DrawArea.Right - _cornerWidth - _marginCorner_large, DrawArea.Top + _marginCorner_small, _cornerWidth, _cornerHeight)
                .DrawImage(_mse_BottomLeft_Corner, DrawArea.Left + _marginCorner_small, DrawArea.Bottom - _cornerHeight - _marginCorner_large, _cornerWidth, _cornerHeight)
                .DrawImage(_mse_BottomRight_Corner, DrawArea.Right - _cornerWidth - _marginCorner_large, DrawArea.Bottom - _cornerHeight - _marginCorner_large, _cornerWidth, _cornerHeight)
            End With
        Catch ex As Exception

        Finally
            MyBase.OnPaint(e)
        End Try
    End Sub


    'Init
    Public Sub InitClientValues()
        ' Call this after the control is placed on its form, because the skin lookup depends on
        ' ParentForm.
        Try
            'Set skin
            SetSkinImages()
            Me.Invalidate()
        Catch ex As Exception
        End Try
    End Sub

#End Region

#Region "Interface"

    Public Sub LoadAutoSpotMacro()
        Try

            'INIT
            _loading = True

            ' Marks Primary as selected without changing label styles or raising WeaponSelected;
            ' this relies on the designer already giving Primary the selected look (DarkRed, size
            ' 14).
            _selectedWeapon = Me.Primary_Macro

            _loading = False
        Catch ex As Exception
        End Try
    End Sub

    Private Sub mse_control_MouseEnter(sender As Object, e As EventArgs) Handles Me.MouseEnter
        Try
            ' The guard stops the hover sound from replaying when the pointer comes back from a
            ' child label while _hover is still set.
            If Not _hover Then
                _hover = True
                If CType(Me.ParentForm, mse_Main_1024).clientUser.mseUserSettings(0).Sound_Interface Then
                    Sound.PlayResource("hover", False)
                End If
                Me.Invalidate()
            End If
        Catch ex As Exception
        End Try
    End Sub

    Private Sub mse_control_MouseLeave(sender As Object, e As EventArgs) Handles Me.MouseLeave, Primary_Macro.MouseLeave, Secondary_Macro.MouseLeave, lbl_selectedweapon_title.MouseLeave
        Try
            ' Moving onto a child label raises MouseLeave even though the pointer is still inside
            ' the panel; returning early here keeps the glow on instead of flickering.
            If Me.DisplayRectangle.Contains(Me.PointToClient(Cursor.Position)) Then
                Return
            End If

            _hover = False
            Me.Invalidate()
        Catch ex As Exception
        End Try
    End Sub

#End Region

#Region "Events"

    Private Sub push_click(sender As Object, e As EventArgs) Handles Primary_Macro.Click, Secondary_Macro.Click
        Try
            ' Clicking the label that is already selected does nothing: no sound, no restyle and
            ' no event.
            If Not sender Is _selectedWeapon Then

                'SOUND
                If CType(Me.ParentForm, mse_Main_1024).clientUser.mseUserSettings(0).Sound_Interface Then
                    Sound.PlayResource("click", False)
                End If


                'Primary or secondary
                If sender Is Primary_Macro Then
                    ' The selected label gets DarkRed at size 14 and the other gets RoyalBlue at
                    ' size 10, matching the designer's initial styling.
                    Me.Primary_Macro.GlowColor = Color.DarkRed
                    Me.Primary_Macro.Font = New Font(Me.Primary_Macro.Font.Name, 14)

                    Me.Secondary_Macro.GlowColor = Color.RoyalBlue
                    Me.Secondary_Macro.Font = New Font(Me.Secondary_Macro.Font.Name, 10)
                Else
                    Me.Secondary_Macro.GlowColor = Color.DarkRed
                    Me.Secondary_Macro.Font = New Font(Me.Secondary_Macro.Font.Name, 14)

                    Me.Primary_Macro.GlowColor = Color.RoyalBlue
                    Me.Primary_Macro.Font = New Font(Me.Primary_Macro.Font.Name, 10)
                End If

                _selectedWeapon = CType(sender, mseLabel)

                RaiseEvent WeaponSelected(_selectedWeapon)
            End If
        Catch ex As Exception
        End Try
    End Sub

    Private Sub push_MouseEnter(sender As Object, e As EventArgs) Handles Primary_Macro.MouseEnter, Secondary_Macro.MouseEnter
        Try


            ' Unlike the panel's own hover, this has no guard, so the sound plays each time the
            ' pointer enters either label.
            If CType(Me.ParentForm, mse_Main_1024).clientUser.mseUserSettings(0).Sound_Interface Then
                Sound.PlayResource("hover", False)
            End If

        Catch ex As Exception
        End Try
    End Sub

    Private Sub mse_control_weaponselector_CSGO_Load(sender As Object, e As EventArgs) Handles Me.Load
        Try


            ' Control.DoubleBuffered is protected, so reflection is used to set it on each direct
            ' child; nested controls are not reached.
            Dim pi As System.Reflection.PropertyInfo = GetType(Control).GetProperty("DoubleBuffered", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic)
            For Each c As Control In Me.Controls
                ' The inner Try lets the loop continue if one child rejects the value.
                Try
                    pi.SetValue(c, True, Nothing)
                Catch ex As Exception
                End Try
            Next
        Catch ex As Exception
        End Try
    End Sub

#End Region

End Class
