Imports System.ComponentModel
Imports System.Drawing.Drawing2D
Imports System.Reflection
Imports Mse_LocalDB

''' <summary>
''' Skinned panel that the host form must prepare before it looks right. InitClientValues loads the
''' skin images, and the caller assigns the four corner images. The sound checks and the skin colour
''' cast ParentForm to mse_Main_1024, so the control only works fully on that form. Selection state
''' lives in _selectedWeapon and is reported through WeaponSelected.
''' </summary>
Public Class mse_control_weaponselector_BF1

    ''' <summary>
    ''' Raised only when the user clicks the label that is not already selected; the argument is the
    ''' newly selected label.
    ''' </summary>
    Public Event WeaponSelected(_selected As mseLabel)
    ''' <summary>
    ''' Stays Nothing until LoadAutoSpotMacro or a first click sets it. push_click compares the
    ''' sender against it to ignore repeat clicks.
    ''' </summary>
    Public _selectedWeapon As mseLabel

    Private _mse_control_Background As Image = Nothing
    Private _mse_control_ShadowBlack As Image = Nothing
    ''' <summary>
    ''' Holds the colour shadow with an opacity of 0.2 already applied, ready to be drawn on hover.
    ''' </summary>
    Private _mse_control_ShadowColor As Image = Nothing
    Public _mse_lightON As Boolean = False
    Public _mse_TopRight_Corner As Image = Nothing
    Public _mse_TopLeft_Corner As Image = Nothing
    Public _mse_BottomRight_Corner As Image = Nothing
    Public _mse_BottomLeft_Corner As Image = Nothing
    ''' <summary>
    ''' Corners sit 6 pixels in from the top and left edges but 14 from the right and bottom. With a
    ''' 200-wide background, the top-right corner starts at x = 200 - 15 - 14 = 171.
    ''' </summary>
    Private _marginCorner_small As Integer = 6
    Private _marginCorner_large As Integer = 14
    Private _cornerWidth As Integer = 15
    Private _cornerHeight As Integer = 15

    Private Const CS_DROPSHADOW As Integer = &H20000
    Private _loading As Boolean = False
    ''' <summary>
    ''' Decides which shadow OnPaint draws. MouseEnter sets it, and MouseLeave clears it only when
    ''' the cursor has really left the control's area.
    ''' </summary>
    Private _hover As Boolean = False

    Protected Overrides ReadOnly Property CreateParams() As CreateParams
        Get
            Dim CP As CreateParams = MyBase.CreateParams
            CP.ExStyle = CP.ExStyle Or 33554432
            Return CP
        End Get
    End Property

    Public Sub New()
        InitializeComponent()
        SetStyle(CType(0, ControlStyles), True)
        UpdateStyles()
        Init_mse_control()
    End Sub

    Private Sub Init_mse_control()
        Try
            Me.BackColor = Color.Transparent
        Catch ex As Exception

        End Try
    End Sub

    Private Sub SetSkinImages()
        Dim skin As mse_SkinProvider = Nothing
        Dim fltrOpac As OpacityFilter = Nothing
        Try
            skin = New mse_SkinProvider
            fltrOpac = New OpacityFilter
            fltrOpac.opacityvalue = 0.2

            ' If ParentForm is not an mse_Main_1024, the cast on the next lines throws. The Catch
            ' then leaves the images as they were, which is Nothing on a first call.
            _mse_control_Background = skin.GetBackGround(mse_BackGround.mse_menupopup)
            _mse_control_ShadowBlack = skin.GetSkinwSelectorShadowBlack
            _mse_control_ShadowColor = fltrOpac.ExecuteFilter(skin.GetSkinwSelectorShadowColor(DirectCast(Me.ParentForm, mse_Main_1024).clientUser.mseUserSettings(0).Skin_LightColor))

            fltrOpac.Dispose()
            fltrOpac = Nothing
            skin.Dispose()
            skin = Nothing
            Invalidate()
        Catch ex As Exception

        Finally
            If fltrOpac IsNot Nothing Then fltrOpac.Dispose()
            If skin IsNot Nothing Then skin.Dispose()
        End Try
    End Sub

    Protected Overrides Sub OnPaint(ByVal e As PaintEventArgs)
        Try
            Dim g As Graphics = e.Graphics
            g.SmoothingMode = SmoothingMode.HighQuality
            g.CompositingQuality = CompositingQuality.HighSpeed
            ' The drawing area is sized from the background image, not from the control. Without
            ' loaded images, reading Width throws, and only the base paint runs.
            Dim rec As New Rectangle(0, 0, _mse_control_Background.Width, _mse_control_Background.Height)
            ' The shadow is drawn first so that the background image covers it, leaving only its
            ' edges showing.
            If _hover Then
                g.DrawImage(_mse_control_ShadowColor, rec)
            Else
                g.DrawImage(_mse_control_ShadowBlack, rec)
            End If
            g.DrawImage(_mse_control_Background, rec)
            g.DrawImage(_mse_TopLeft_Corner, rec.Left + _marginCorner_small, rec.Top + _marginCorner_small, _cornerWidth, _cornerHeight)
            g.DrawImage(_mse_TopRight_Corner, rec.Right - _cornerWidth - _marginCorner_large, rec.Top + _marginCorner_small, _cornerWidth, _cornerHeight)
            g.DrawImage(_mse_BottomLeft_Corner, rec.Left + _marginCorner_small, rec.Bottom - _cornerHeight - _marginCorner_large, _cornerWidth, _cornerHeight)
            g.DrawImage(_mse_BottomRight_Corner, rec.Right - _cornerWidth - _marginCorner_large, rec.Bottom - _cornerHeight - _marginCorner_large, _cornerWidth, _cornerHeight)
        Catch ex As Exception
        Finally
            MyBase.OnPaint(e)
        End Try
    End Sub

    Public Sub InitClientValues()
        Try
            SetSkinImages()
            Invalidate()
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Marks Primary as selected without changing glow or fonts and without raising WeaponSelected.
    ''' The designer's initial look already shows Primary as selected, at 14 points in DarkRed.
    ''' </summary>
    Public Sub LoadAutoSpotMacro()
        Try
            _loading = True
            _selectedWeapon = Primary_Macro
            _loading = False
        Catch ex As Exception

        End Try
    End Sub

#Region " EventHandling "
    Private Sub mse_control_MouseEnter(sender As Object, e As EventArgs) Handles Me.MouseEnter
        Try
            ' The guard means the hover sound plays once per entry rather than on every repeated
            ' MouseEnter.
            If Not _hover Then
                _hover = True
                If DirectCast(Me.ParentForm, mse_Main_1024).clientUser.mseUserSettings(0).Sound_Interface Then Mse_LocalDB.AudioProvider.Sound.PlayResource("hover", False)
                Me.Invalidate()
            End If
        Catch ex As Exception

        End Try
    End Sub

    Private Sub mse_control_MouseLeave(sender As Object, e As EventArgs) Handles Me.MouseLeave, Primary_Macro.MouseLeave, Secondary_Macro.MouseLeave, lbl_selectedweapon_title.MouseLeave
        Try
            ' MouseLeave also fires when the cursor moves onto a child label. This check keeps the
            ' hover shadow on while the cursor is still inside the control.
            If Me.DisplayRectangle.Contains(Me.PointToClient(Cursor.Position)) Then Return
            _hover = False
            Me.Invalidate()
        Catch ex As Exception

        End Try
    End Sub

    Private Sub push_click(sender As Object, e As EventArgs) Handles Primary_Macro.Click, Secondary_Macro.Click
        Try
            ' Clicking the current choice does nothing: no sound, no restyle and no event.
            If sender Is _selectedWeapon Then Return

            If DirectCast(Me.ParentForm, mse_Main_1024).clientUser.mseUserSettings(0).Sound_Interface Then Mse_LocalDB.AudioProvider.Sound.PlayResource("click", False)

            ' The chosen label gets DarkRed at 14 points and the other gets RoyalBlue at 10
            ' points, which mirrors the designer's starting state. Only the font name is kept.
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
            _selectedWeapon = DirectCast(sender, mseLabel)
            RaiseEvent WeaponSelected(_selectedWeapon)
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' The labels play their own hover sound whenever the cursor enters them, independent of
    ''' _hover.
    ''' </summary>
    Private Sub push_MouseEnter(sender As Object, e As EventArgs) Handles Primary_Macro.MouseEnter, Secondary_Macro.MouseEnter
        Try
            If DirectCast(Me.ParentForm, mse_Main_1024).clientUser.mseUserSettings(0).Sound_Interface Then Mse_LocalDB.AudioProvider.Sound.PlayResource("hover", False)
        Catch ex As Exception
        End Try
    End Sub

    Private Sub mse_control_weaponselector_BF1_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            ' DoubleBuffered is not public, so reflection sets it on each direct child. The inner
            ' Try stops one failure from skipping the rest of the children.
            Dim DBProp As PropertyInfo = GetType(Control).GetProperty("DoubleBuffered", BindingFlags.Instance Or BindingFlags.NonPublic)
            For Each CTRL As Control In Me.Controls
                Try
                    DBProp.SetValue(CTRL, True, Nothing)
                Catch ex As Exception
                End Try
            Next
        Catch ex As Exception
        End Try
    End Sub

#End Region

End Class
