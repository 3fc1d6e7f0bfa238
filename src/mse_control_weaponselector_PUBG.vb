Imports Mse_LocalDB

Public Class mse_control_weaponselector_PUBG

#Region ". { PUBLIC VARIABLES } ."

  ''' <summary>
  ''' Raised only from a click on a label other than the current selection, carrying that label;
  ''' setting the selection in code does not raise it.
  ''' </summary>
  Public Event WeaponSelected(_selected As mseLabel)
  ''' <summary>
  ''' Starts as Nothing, so the first click on any label, Primary included, counts as a change and
  ''' raises WeaponSelected.
  ''' </summary>
  Public _selectedWeapon As mseLabel

  Private _mse_control_Background As Image = Nothing
  Private _mse_control_ShadowBlack As Image = Nothing
  Private _mse_control_ShadowColor As Image = Nothing
  Public _mse_lightON As Boolean = False

  ''' <summary>
  ''' OnPaint draws these four images at the corners; while any is Nothing its DrawImage throws, the
  ''' exception is swallowed and the rest of that custom drawing is skipped.
  ''' </summary>
  Public _mse_TopRight_Corner As Image = Nothing
  Public _mse_TopLeft_Corner As Image = Nothing
  Public _mse_BottomRight_Corner As Image = Nothing
  Public _mse_BottomLeft_Corner As Image = Nothing

  ''' <summary>
  ''' Corner insets: top and left edges use the small margin, right and bottom the large one plus
  ''' the corner size.
  ''' </summary>
  Private _marginCorner_small As Integer = 6
  Private _marginCorner_large As Integer = 14
  Private _cornerWidth As Integer = 15
  Private _cornerHeight As Integer = 15

  Private Const CS_DROPSHADOW As Integer = &H20000 ' Add Dropshadow

#End Region
#Region ". { PRIVATE VARIABLES } ."

  Private _loading As Boolean = False
  Private _hover As Boolean = False

#End Region
  Protected Overrides ReadOnly Property CreateParams As CreateParams
    Get
      Dim cp As CreateParams = MyBase.CreateParams
      ' WS_EX_COMPOSITED paints this window and its children bottom to top in one double-buffered
      ' pass, so the transparent labels are drawn over the skin images without flicker.
      cp.ExStyle = cp.ExStyle Or &H2000000 ' Turn on WS_EX_COMPOSITED 
      Return cp
    End Get
  End Property

#Region ". { PUBLIC SUB } ."

  Public Sub New()

    ' This call is required by the designer.
    InitializeComponent()

    Me.SetStyle(CType(0, ControlStyles), True)
    Me.UpdateStyles()

    Init_mse_control()
  End Sub

  Private Sub Init_mse_control()
    Try
      ' Replaces the designer's ControlDarkDark so whatever lies behind the control shows around
      ' the skin images.
      Me.BackColor = Color.Transparent
    Catch ex As Exception

    End Try
  End Sub

  Private Sub SetSkinImages()
    Try
      Dim tmp_skinProvider As New Mse_LocalDB.mse_SkinProvider
      Dim filter_op As New Mse_LocalDB.OpacityFilter
      filter_op.opacityvalue = 0.2
      _mse_control_Background = tmp_skinProvider.GetBackGround(mse_BackGround._435x100Control_16)
      _mse_control_ShadowBlack = tmp_skinProvider.GetSkinwSelectorShadowBlack()
      ' ParentForm must be an mse_Main_1024 with at least one settings entry; otherwise the cast
      ' or index throws, the catch swallows it and the images stay Nothing, so OnPaint draws only
      ' the base control.
      _mse_control_ShadowColor = filter_op.ExecuteFilter(tmp_skinProvider.GetSkinwSelectorShadowColor(CType(Me.ParentForm, mse_Main_1024).clientUser.mseUserSettings(0).Skin_LightColor))

      ' The provider and filter are disposed here, after the images have been taken from them.
      filter_op.Dispose()
      filter_op = Nothing
      tmp_skinProvider.Dispose()
      tmp_skinProvider = Nothing

      Me.Invalidate()
    Catch ex As Exception

    End Try
  End Sub

  Protected Overrides Sub OnPaint(e As System.Windows.Forms.PaintEventArgs)

    Try
      Dim tmp_gr As Graphics = e.Graphics
      tmp_gr.SmoothingMode = Drawing2D.SmoothingMode.HighQuality
      tmp_gr.CompositingQuality = Drawing2D.CompositingQuality.HighSpeed

      ' The drawing area follows the background image's size, not the control's; until
      ' SetSkinImages has run, the background is Nothing, this line throws and only the base paint
      ' in Finally runs.
      Dim tmp_Rect As Rectangle = New Rectangle(0, 0, _mse_control_Background.Width, _mse_control_Background.Height)

      ' Hover swaps only the shadow layer beneath the background: the coloured, opacity-filtered
      ' shadow while the mouse is over the control, the black one otherwise.
      If _hover Then
        tmp_gr.DrawImage(_mse_control_ShadowColor, tmp_Rect)
      Else
        tmp_gr.DrawImage(_mse_control_ShadowBlack, tmp_Rect)
      End If


      tmp_gr.DrawImage(_mse_control_Background, tmp_Rect)

      'draw Corners
      tmp_gr.DrawImage(_mse_TopLeft_Corner, tmp_Rect.Left + _marginCorner_small, tmp_Rect.Top + _marginCorner_small, _cornerWidth, _cornerHeight)
      ' For a 200 by 130 background the corners land at x 6 or 200 - 15 - 14 = 171 and y 6 or 130
      ' - 15 - 14 = 101.
      tmp_gr.DrawImage(_mse_TopRight_Corner, tmp_Rect.Right - _cornerWidth - _marginCorner_large, tmp_Rect.Top + _marginCorner_small, _cornerWidth, _cornerHeight)
      tmp_gr.DrawImage(_mse_BottomLeft_Corner, tmp_Rect.Left + _marginCorner_small, tmp_Rect.Bottom - _cornerHeight - _marginCorner_large, _cornerWidth, _cornerHeight)
      tmp_gr.DrawImage(_mse_BottomRight_Corner, tmp_Rect.Right - _cornerWidth - _marginCorner_large, tmp_Rect.Bottom - _cornerHeight - _marginCorner_large, _cornerWidth, _cornerHeight)

    Catch ex As Exception
    Finally
      MyBase.OnPaint(e)
    End Try
  End Sub

  ''' <summary>
  ''' Call after the control sits on its main form, because loading the skin reads the user's light
  ''' colour through ParentForm.
  ''' </summary>
  Public Sub InitClientValues()
    Try

      SetSkinImages()
      Me.Invalidate()

    Catch ex As Exception

    End Try
  End Sub

  Public Sub LoadAutoSpotMacro()
    Try
      _loading = True
      ' Marks Primary as selected without changing any label styling or raising WeaponSelected,
      ' relying on the designer having already styled Primary as the selected label.
      _selectedWeapon = Primary_Macro
      _loading = False
    Catch ex As Exception

    End Try
  End Sub

#End Region
#Region ". { PRIVATE SUB } ."

  Private Sub mse_control_MouseEnter(sender As Object, e As EventArgs) Handles Me.MouseEnter
    Try
      ' The guard plays the hover sound once per entry instead of on every repeated enter.
      If _hover = False Then
        _hover = True
        If CType(Me.ParentForm, mse_Main_1024).clientUser.mseUserSettings(0).Sound_Interface Then AudioProvider.Sound.PlayResource("hover", False)
        Me.Invalidate()
      End If
    Catch ex As Exception

    End Try
  End Sub

  Private Sub mse_control_MouseLeave(sender As Object, e As EventArgs) Handles Me.MouseLeave, Primary_Macro.MouseLeave, Secondary_Macro.MouseLeave, SideArm_Macro.MouseLeave, lbl_selectedweapon_title.MouseLeave
    Try
      ' Moving the cursor onto a child label raises MouseLeave although the cursor is still
      ' inside, so hover is cleared only once the cursor is really outside.
      If Me.DisplayRectangle.Contains(Me.PointToClient(Cursor.Position)) Then
      Else
        _hover = False
        Me.Invalidate()
      End If
    Catch ex As Exception

    End Try
  End Sub

  Private Sub push_click(sender As Object, e As EventArgs) Handles Primary_Macro.Click, Secondary_Macro.Click, SideArm_Macro.Click
    Try
      ' Clicking the label that is already selected does nothing: no sound, no restyle, no event.
      If sender Is _selectedWeapon Then Exit Sub

      If CType(Me.ParentForm, mse_Main_1024).clientUser.mseUserSettings(0).Sound_Interface Then AudioProvider.Sound.PlayResource("click", False)

      ' The selected label gets a dark red glow at size 14 and the other two a royal blue glow at
      ' size 10, matching the designer's starting look for Primary.
      If sender Is Primary_Macro Then
        ' Info: Change Layout
        Primary_Macro.GlowColor = Color.DarkRed
        Primary_Macro.Font = New Font(Primary_Macro.Font.Name, 14)
        Secondary_Macro.GlowColor = Color.RoyalBlue
        Secondary_Macro.Font = New Font(Secondary_Macro.Font.Name, 10)
        SideArm_Macro.GlowColor = Color.RoyalBlue
        SideArm_Macro.Font = New Font(Secondary_Macro.Font.Name, 10)
      ElseIf sender Is Secondary_Macro Then
        ' Info: Change Layout
        Secondary_Macro.GlowColor = Color.DarkRed
        Secondary_Macro.Font = New Font(Secondary_Macro.Font.Name, 14)
        Primary_Macro.GlowColor = Color.RoyalBlue
        Primary_Macro.Font = New Font(Primary_Macro.Font.Name, 10)
        SideArm_Macro.GlowColor = Color.RoyalBlue
        SideArm_Macro.Font = New Font(Primary_Macro.Font.Name, 10)
      ElseIf sender Is SideArm_Macro Then
        SideArm_Macro.GlowColor = Color.DarkRed
        SideArm_Macro.Font = New Font(Secondary_Macro.Font.Name, 14)
        Primary_Macro.GlowColor = Color.RoyalBlue
        Primary_Macro.Font = New Font(Primary_Macro.Font.Name, 10)
        Secondary_Macro.GlowColor = Color.RoyalBlue
        Secondary_Macro.Font = New Font(Primary_Macro.Font.Name, 10)
      End If

      ' The selection is stored before the event is raised, so handlers that read _selectedWeapon
      ' see the new value.
      _selectedWeapon = sender
      RaiseEvent WeaponSelected(_selectedWeapon)
    Catch ex As Exception

    End Try
  End Sub

  Private Sub push_MouseEnter(sender As Object, e As EventArgs) Handles Primary_Macro.MouseEnter, Secondary_Macro.MouseEnter, SideArm_Macro.MouseEnter
    Try
      ' This sound plays for each label entered, separate from the control's own hover sound.
      If CType(Me.ParentForm, mse_Main_1024).clientUser.mseUserSettings(0).Sound_Interface Then AudioProvider.Sound.PlayResource("hover", False)
    Catch ex As Exception

    End Try
  End Sub

  Private Sub mse_control_weaponselector_PUBG_Load(sender As Object, e As EventArgs) Handles Me.Load
    Try
      ' DoubleBuffered is protected on Control, so reflection is used to switch it on for the
      ' direct child labels.
      Dim doubleBufferPropertyInfo = GetType([Control]).GetProperty("DoubleBuffered", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic)
      For Each Ctrl As Control In Me.Controls
        ' Each child has its own Try, so a failure on one label does not stop the rest from being
        ' set.
        Try
          doubleBufferPropertyInfo.SetValue(Ctrl, True, Nothing)
        Catch ex As Exception

        End Try
      Next
    Catch ex As Exception

    End Try
  End Sub

#End Region
End Class
