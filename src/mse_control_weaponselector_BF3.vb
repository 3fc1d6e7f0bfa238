Imports Mse_LocalDB

Public Class mse_control_weaponselector_BF3

#Region "Control Support"

    ''' <summary>
    ''' Raised after a click changes the selection, passing the label now selected; never raised for
    ''' a repeat click on the current label or from LoadAutoSpotMacro.
    ''' </summary>
    Public Event WeaponSelected(ByVal _selected As mseLabel)
    ''' <summary>
    ''' Holds Primary_Macro or Secondary_Macro; push_click compares the clicked sender against it to
    ''' ignore repeat clicks.
    ''' </summary>
    Public _selectedWeapon As mseLabel
    Private _mse_control_Background As Image = Nothing
    Private _mse_control_ShadowBlack As Image = Nothing
    Private _mse_control_ShadowColor As Image = Nothing
    Public _mse_lightON As Boolean = False
    'Stored Theme Images
    Public _mse_TopRight_Corner As Image = Nothing
    Public _mse_TopLeft_Corner As Image = Nothing
    Public _mse_BottomRight_Corner As Image = Nothing
    Public _mse_BottomLeft_Corner As Image = Nothing
    ''' <summary>
    ''' Corner insets: the small one is used from the top and left edges, the large one from the
    ''' right and bottom edges.
    ''' </summary>
    Private _marginCorner_small As Integer = 6
    Private _marginCorner_large As Integer = 14
    Private _cornerWidth As Integer = 15
    Private _cornerHeight As Integer = 15
    Const CS_DROPSHADOW As Integer = &H20000

#End Region

#Region " Create Params "

    Protected Overrides ReadOnly Property CreateParams As CreateParams
        Get
            Dim parameter As CreateParams = MyBase.CreateParams
            ' WS_EX_COMPOSITED makes Windows paint the control and its children in one bottom-up
            ' pass, which avoids flicker when the labels restyle.
            parameter.ExStyle = parameter.ExStyle Or &H2000000 ' WS_EX_COMPOSITED 
            Return parameter
        End Get
    End Property

#End Region

#Region " Region Holders "
    Dim _loading As Boolean = False
    Dim _hover As Boolean = False
#End Region

#Region "  Constructor  "

    Public Sub New()
        InitializeComponent()
        Me.SetStyle(ControlStyles.OptimizedDoubleBuffer Or ControlStyles.AllPaintingInWmPaint Or ControlStyles.SupportsTransparentBackColor, True)
        Me.UpdateStyles()
        Init_mse_control()
    End Sub

#End Region

#Region "  Paint Functions  "

    Private Sub Init_mse_control()
        Try
            Me.BackColor = Drawing.Color.Transparent
        Catch ex As Exception
        End Try
    End Sub

    Private Sub SetSkinImages()

        Try
            'shadows
            Dim myProvider As New mse_SkinProvider

            'highlight in case of glow (space between backimage and background
            Dim MyFilter As New Mse_LocalDB.OpacityFilter
            ' At 0.2 the coloured hover shadow is drawn faintly behind the background.
            MyFilter.opacityvalue = 0.2

            _mse_control_Background = myProvider.GetBackGround(mse_BackGround.BackSelection)
            _mse_control_ShadowBlack = myProvider.GetSkinwSelectorShadowBlack
            ' The cast and the settings lookup throw unless the control sits on an mse_Main_1024
            ' form; the catch then leaves the coloured shadow unchanged, while the background and
            ' black shadow assigned above keep their new values.
            _mse_control_ShadowColor = MyFilter.ExecuteFilter(myProvider.GetSkinwSelectorShadowColor(CType(Me.ParentForm, mse_Main_1024).clientUser.mseUserSettings(0).Skin_LightColor))
            MyFilter.Dispose()
            MyFilter = Nothing

            myProvider.Dispose()
            myProvider = Nothing

            Me.Invalidate()
        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' Every image field is Nothing until InitClientValues has run and the corner images are
    ''' assigned, so a paint before then throws inside the Try and draws nothing custom.
    ''' </summary>
    Protected Overrides Sub OnPaint(ByVal e As System.Windows.Forms.PaintEventArgs)
        Try
            With e.Graphics
                .SmoothingMode = Drawing2D.SmoothingMode.HighQuality
                .CompositingQuality = Drawing2D.CompositingQuality.HighSpeed

                ' Painting is sized to the background image, not to the control; with a 200x130
                ' image the top-right corner lands at x = 200 - 15 - 14 = 171, y = 6, and the
                ' bottom-left at x = 6, y = 130 - 15 - 14 = 101.
                Dim r As New Rectangle(0, 0, _mse_control_Background.Width, _mse_control_Background.Height)
                ' The shadow is drawn first so the background image covers all but its visible
                ' rim.
                If _hover Then
                    .DrawImage(_mse_control_ShadowColor, r)
                Else
                    .DrawImage(_mse_control_ShadowBlack, r)
                End If

                .DrawImage(_mse_control_Background, r)

                'Draw Corners
                .DrawImage(Me._mse_TopLeft_Corner, r.Left + _marginCorner_small, r.Top + _marginCorner_small, _cornerWidth, _cornerHeight)
                .DrawImage(Me._mse_TopRight_Corner, r.Right - _cornerWidth - _marginCorner_large, r.Top + _marginCorner_small, _cornerWidth, _cornerHeight)
                .DrawImage(Me._mse_BottomLeft_Corner, r.Left + _marginCorner_small, r.Bottom - _cornerHeight - _marginCorner_large, _cornerWidth, _cornerHeight)
                .DrawImage(Me._mse_BottomRight_Corner, r.Right - _cornerWidth - _marginCorner_large, r.Bottom - _cornerHeight - _marginCorner_large, _cornerWidth, _cornerHeight)
            End With

        Catch ex As Exception
        Finally
            ' Runs even when custom drawing fails, so the base painting and Paint event handlers
            ' always run.
            MyBase.OnPaint(e)
        End Try
    End Sub

    ''' <summary>
    ''' Call once the control is on its host form, because SetSkinImages reads the user's light
    ''' colour through ParentForm.
    ''' </summary>
    Public Sub InitClientValues()
        Try
            SetSkinImages()
            Me.Invalidate()
        Catch ex As Exception

        End Try
    End Sub

#End Region

#Region "Control Functions"

    Public Sub LoadAutoSpotMacro()
        Try
            _loading = True

            ' Marks Primary as selected without restyling or raising WeaponSelected, which matches
            ' the designer defaults where Primary already has the 14-point DarkRed style.
            _selectedWeapon = Me.Primary_Macro

            _loading = False

        Catch ex As Exception
        End Try
    End Sub

    Private Sub mse_control_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.MouseEnter
        Try
            ' Guard keeps the hover sound to one play per entry into the control.
            If Not _hover Then
                _hover = True

                If CType(Me.ParentForm, mse_Main_1024).clientUser.mseUserSettings(0).Sound_Interface Then AudioProvider.Sound.PlayResource("hover", False)

                Me.Invalidate()
            End If
        Catch ex As Exception
        End Try
    End Sub

    Private Sub mse_control_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.MouseLeave, Primary_Macro.MouseLeave, Secondary_Macro.MouseLeave, lbl_selectedweapon_title.MouseLeave
        Try
            ' MouseLeave also fires when the cursor moves onto a child label; the hover state is
            ' kept while the cursor is still inside the control's area.
            If Me.DisplayRectangle.Contains(Me.PointToClient(System.Windows.Forms.Cursor.Position)) Then Return
            _hover = False
            Me.Invalidate()
        Catch ex As Exception
        End Try
    End Sub

    Private Sub push_click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Primary_Macro.Click, Secondary_Macro.Click

        Try
            ' A click on the current selection does nothing: no sound, no restyle, no event.
            If sender Is _selectedWeapon Then Exit Sub

            'click sound
            If CType(Me.ParentForm, mse_Main_1024).clientUser.mseUserSettings(0).Sound_Interface Then AudioProvider.Sound.PlayResource("click", False)
            'Selected Effect
            If sender Is Me.Primary_Macro Then
                ' The selected label gets DarkRed glow at 14 points and the other gets RoyalBlue
                ' at 10, mirroring the designer's initial styling.
                Me.Primary_Macro.GlowColor = Color.DarkRed
                Me.Primary_Macro.Font = New Font(Primary_Macro.Font.Name, 14)
                Me.Secondary_Macro.GlowColor = Color.RoyalBlue
                Me.Secondary_Macro.Font = New Font(Secondary_Macro.Font.Name, 10)
            Else
                Me.Secondary_Macro.GlowColor = Color.DarkRed
                Me.Secondary_Macro.Font = New Font(Secondary_Macro.Font.Name, 14)
                Me.Primary_Macro.GlowColor = Color.RoyalBlue
                Me.Primary_Macro.Font = New Font(Primary_Macro.Font.Name, 10)
            End If

            ' Relies on implicit conversion from Object to mseLabel, which is valid because only
            ' the two labels' Click events reach this handler.
            _selectedWeapon = sender

            RaiseEvent WeaponSelected(_selectedWeapon)
        Catch ex As Exception
        End Try

    End Sub

    ''' <summary>
    ''' Plays in addition to the control's own MouseEnter sound, and on every entry to a label.
    ''' </summary>
    Private Sub push_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles Primary_Macro.MouseEnter, Secondary_Macro.MouseEnter
        Try
            'hover sound
            If CType(Me.ParentForm, mse_Main_1024).clientUser.mseUserSettings(0).Sound_Interface Then AudioProvider.Sound.PlayResource("hover", False)
        Catch ex As Exception
        End Try
    End Sub

    Private Sub mse_control_weaponselector_BF3_Load(sender As Object, e As EventArgs) Handles Me.Load
        Try
            ' DoubleBuffered is protected on Control, so reflection is the only way to turn it on
            ' for child controls from here; this covers only direct children.
            Dim DoubleBuffered As Reflection.PropertyInfo = GetType(Control).GetProperty("DoubleBuffered", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
            For Each _ctrl As Control In Me.Controls
                ' Each child has its own Try so one failure does not stop the rest from being set.
                Try
                    DoubleBuffered.SetValue(_ctrl, True, Nothing)
                Catch ex As Exception
                End Try
            Next

        Catch ex As Exception

        End Try
    End Sub

#End Region

End Class
