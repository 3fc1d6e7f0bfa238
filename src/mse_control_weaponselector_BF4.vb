Imports System.ComponentModel
Imports System.Drawing.Drawing2D

Public Class mse_control_weaponselector_BF4
    Inherits UserControl


    ''' <summary>
    ''' Fired When macro is selected
    ''' </summary>
    ''' <param name="_selected">The Macro that got Selected</param>
    Public Event WeaponSelected(ByVal _selected As mseLabel)

    ''' <summary>
    ''' Holds the label currently treated as selected. push_click compares the clicked label against
    ''' it, so the selected one ignores further clicks.
    ''' </summary>
    Public _selectedWeapon As mseLabel

#Region "Skinning Images"

    ''' <summary>
    ''' The background and both shadow images start as Nothing and are filled by SetSkinImages.
    ''' Until then, OnPaint fails at its first DrawImage, and its empty Catch leaves the skin
    ''' undrawn.
    ''' </summary>
    Dim _mse_control_Background As Image = Nothing
    Dim _mse_control_ShadowBlack As Image = Nothing
    Dim _mse_control_ShadowColor As Image = Nothing
    Public _mse_lightON As Boolean = False

    ''' <summary>
    ''' These are set by callers. OnPaint draws one at each corner inset, and an unset corner stops
    ''' painting at that point.
    ''' </summary>
    Public _mse_TopRight_Corner As Image = Nothing
    Public _mse_TopLeft_Corner As Image = Nothing
    Public _mse_BottomRight_Corner As Image = Nothing
    Public _mse_BottomLeft_Corner As Image = Nothing

    ''' <summary>
    ''' Corners are inset 6 pixels from the top and left and 14 from the right and bottom. For a 200
    ''' by 130 background, the top-right corner lands at x = 200 - 15 - 14 = 171, y = 6, and the
    ''' bottom-left at x = 6, y = 130 - 15 - 14 = 101.
    ''' </summary>
    Private _marginCorner_small As Integer = 6
    Private _marginCorner_large As Integer = 14
    Private _cornerWidth As Integer = 15
    Private _cornerHeight As Integer = 15

#End Region

#Region "Init"


    Private Const CS_DROPSHADOW = &H20000
    Protected Overrides ReadOnly Property CreateParams() As CreateParams
        Get
            Dim cp As CreateParams = MyBase.CreateParams
            ' &H2000000 is WS_EX_COMPOSITED, which makes Windows paint this window and its
            ' children together to reduce flicker.
            cp.ExStyle = cp.ExStyle Or &H2000000
            Return cp
        End Get
    End Property

    Public Sub New()

        ' This call is required by the designer.
        InitializeComponent()
        ' Add any initialization after the InitializeComponent() call.
        SetStyle(CType(0, ControlStyles), True)
        UpdateStyles()


        Init_mse_control()


    End Sub

    Private Sub Init_mse_control()
        ' In release builds the Catch swallows the exception, and in DEBUG builds it rethrows.
        ' Every handler below follows this pattern.
        Try

            ' This replaces the designer's ControlDarkDark, so the parent shows through wherever
            ' the skin images leave gaps.
            Me.BackColor = Color.Transparent

        Catch ex As Exception
#If DEBUG Then
            Throw
#End If
        End Try
    End Sub

#End Region

#Region "Methods"

    Private Sub SetSkinImages()
        Try
            Dim Skins As New Mse_LocalDB.mse_SkinProvider
            Dim Filter As New Mse_LocalDB.OpacityFilter
            Filter.opacityvalue = 0.2
            ' The background and black shadow are assigned before the ParentForm cast. If the form
            ' is not an mse_Main_1024, only these two are set and the colored shadow stays
            ' Nothing.
            _mse_control_Background = Skins.GetBackGround(Mse_LocalDB.mse_BackGround.ControlBackground)
            _mse_control_ShadowBlack = Skins.GetSkinwSelectorShadowBlack()
            ' The colored shadow uses the light color from the user's first settings entry, then
            ' passes through the filter set to 0.2.
            _mse_control_ShadowColor = Filter.ExecuteFilter(Skins.GetSkinwSelectorShadowColor(CType(Me.ParentForm, mse_Main_1024).clientUser.mseUserSettings(0).Skin_LightColor))
            Filter.Dispose()
            Filter = Nothing
            Skins.Dispose()
            Skins = Nothing
            Me.Invalidate()
        Catch ex As Exception
#If DEBUG Then
            Throw
#End If
        End Try
    End Sub

#End Region

#Region "Overried Methods"

    Protected Overrides Sub OnPaint(e As System.Windows.Forms.PaintEventArgs)
        Try


            Dim G As Graphics = e.Graphics
            G.SmoothingMode = SmoothingMode.HighQuality
            G.CompositingQuality = CompositingQuality.HighSpeed

            ' The drawing area is sized from the background image, not from the control's own
            ' size.
            Dim rect As Rectangle = New Rectangle(0, 0, _mse_control_Background.Width, _mse_control_Background.Height)

            ' The shadow is drawn first so the background covers all but its visible edge. Hover
            ' state picks the colored or black version.
            If _hover Then
                G.DrawImage(_mse_control_ShadowColor, rect)
            Else
                G.DrawImage(_mse_control_ShadowBlack, rect)
            End If
            G.DrawImage(_mse_control_Background, rect)
            G.DrawImage(_mse_TopLeft_Corner, rect.Left + _marginCorner_small, rect.Top + _marginCorner_small, _cornerWidth, _cornerHeight)
            G.DrawImage(_mse_TopRight_Corner, rect.Right - _cornerWidth - _marginCorner_large, rect.Top + _marginCorner_small, _cornerWidth, _cornerHeight)
            G.DrawImage(_mse_BottomLeft_Corner, rect.Left + _marginCorner_small, rect.Bottom - _cornerHeight - _marginCorner_large, _cornerWidth, _cornerHeight)
            G.DrawImage(_mse_BottomRight_Corner, rect.Right - _cornerWidth - _marginCorner_large, rect.Bottom - _cornerHeight - _marginCorner_large, _cornerWidth, _cornerHeight)


        Catch ex As Exception
        Finally
            ' Running base OnPaint in Finally means Paint handlers still run when skin drawing
            ' throws.
            MyBase.OnPaint(e)
        End Try
    End Sub

#End Region

#Region "Public Functions"
    ''' <summary>
    ''' Call this once the control sits on an mse_Main_1024 form, since skin loading reads that
    ''' form's user settings.
    ''' </summary>
    Public Sub InitClientValues()

        Try

            SetSkinImages()
            Me.Invalidate()
        Catch ex As Exception
#If DEBUG Then
            Throw
#End If
        End Try
    End Sub

    Public Sub LoadAutoSpotMacro()
        Try


            _loading = True
            ' This sets the selection directly, without restyling the labels or raising
            ' WeaponSelected. A later click on Primary is then ignored.
            _selectedWeapon = Primary_Macro
            _loading = False
        Catch ex As Exception
#If DEBUG Then
            Throw
#End If
        End Try
    End Sub


#End Region

#Region "Events"

    Dim _loading, _hover As Boolean

    Private Sub mse_control_MouseEnter(sender As Object, e As EventArgs) Handles Me.MouseEnter
        Try
            ' The guard makes the hover sound and repaint happen once per entry, not on repeated
            ' enters.
            If Not _hover Then
                _hover = True
                If CType(Me.ParentForm, DORMELIO.mse_Main_1024).clientUser.mseUserSettings(0).Sound_Interface Then Mse_LocalDB.AudioProvider.Sound.PlayResource("hover", False)
                Me.Invalidate()
            End If
        Catch ex As Exception
#If DEBUG Then
            Throw
#End If
        End Try
    End Sub

    Private Sub mse_control_MouseLeave(sender As Object, e As EventArgs) Handles Me.MouseLeave, Primary_Macro.MouseLeave, Secondary_Macro.MouseLeave, lbl_selectedweapon_title.MouseLeave
        Try
            ' MouseLeave also fires when the pointer moves onto a child label. Converting the
            ' screen cursor to client coordinates keeps the glow while the pointer is still inside
            ' the control.
            If Me.DisplayRectangle.Contains(Me.PointToClient(Cursor.Position)) Then Exit Sub
            _hover = False
            Me.Invalidate()
        Catch ex As Exception
#If DEBUG Then
            Throw
#End If
        End Try
    End Sub

    Private Sub push_click(sender As Object, e As EventArgs) Handles Primary_Macro.Click, Secondary_Macro.Click
        Try
            ' Clicking the already selected label returns without sound or event.
            If sender Is _selectedWeapon Then Exit Sub
            If CType(Me.ParentForm, DORMELIO.mse_Main_1024).clientUser.mseUserSettings(0).Sound_Interface Then Mse_LocalDB.AudioProvider.Sound.PlayResource("click", False)
            ' The selected label gets DarkRed at 14 points and the other gets RoyalBlue at 10, the
            ' same styling the designer gives Primary and Secondary initially.
            If sender Is Primary_Macro Then
                Primary_Macro.GlowColor = Color.DarkRed
                Primary_Macro.Font = New Font(Primary_Macro.Font.Name, 14)
                Secondary_Macro.GlowColor = Color.RoyalBlue
                Secondary_Macro.Font = New Font(Secondary_Macro.Font.Name, 10)
            Else
                Secondary_Macro.GlowColor = Color.DarkRed
                Secondary_Macro.Font = New Font(Secondary_Macro.Font.Name, 14)
                Primary_Macro.GlowColor = Color.RoyalBlue
                Primary_Macro.Font = New Font(Primary_Macro.Font.Name, 10)

            End If
            ' The selection is stored before the event is raised, so handlers reading
            ' _selectedWeapon see the new choice.
            _selectedWeapon = CType(sender, mseLabel)
            RaiseEvent WeaponSelected(_selectedWeapon)
        Catch ex As Exception
#If DEBUG Then
            Throw
#End If
        End Try
    End Sub
    ''' <summary>
    ''' This plays independently of the panel's own hover sound, so moving from the panel onto a
    ''' label plays hover again.
    ''' </summary>
    Private Sub push_MouseEnter(sender As Object, e As EventArgs) Handles Primary_Macro.MouseEnter, Secondary_Macro.MouseEnter
        Try
            If CType(Me.ParentForm, DORMELIO.mse_Main_1024).clientUser.mseUserSettings(0).Sound_Interface Then Mse_LocalDB.AudioProvider.Sound.PlayResource("hover", False)
        Catch ex As Exception
#If DEBUG Then
            Throw
#End If
        End Try
    End Sub

    Private Sub mse_control_weaponselector_BF4_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            Dim aProp As System.Reflection.PropertyInfo
            ' DoubleBuffered is protected on Control, so reflection sets it on each direct child.
            ' Nested controls are not reached.
            aProp = GetType(Control).GetProperty("DoubleBuffered", System.Reflection.BindingFlags.NonPublic Or System.Reflection.BindingFlags.Instance)
            For Each ctl As Control In Controls
                ' The per-child Try lets, in release builds, one failing child leave the rest
                ' still processed.
                Try
                    aProp.SetValue(ctl, True, Nothing)
                Catch ex As Exception
#If DEBUG Then
                    Throw
#End If
                End Try
            Next
        Catch ex As Exception
#If DEBUG Then
            Throw
#End If
        End Try
    End Sub
#End Region


End Class
