Imports DORMELIO.MseService
Imports Mse_LocalDB
Imports Mse_LocalDB.mse_SkinProvider

''' <summary>
''' Reads its saved values from its immediate parent, which must be an mse_submain_KeySubMacro_PUBG,
''' and reads the skin colour and sound setting from its form, which must be an mse_main_1024. The
''' host therefore calls InitClientValues only after the control is placed; until then nothing is
''' loaded and the painted images stay empty.
''' </summary>
Public Class mse_control_Keybinding_submacros_PUBG
#Region "CONST"
   Private Const CS_DROPSHADOW As Integer = &H20000

#End Region
#Region "VAR"
   ''' <summary>
   ''' These three images stay Nothing until SetSkinImages runs, and OnPaint draws nothing while
   ''' they are Nothing.
   ''' </summary>
   Private _mse_control_Background As Image = Nothing
   Private _mse_control_ShadowBlack As Image = Nothing
   Private _mse_control_ShadowColor As Image = Nothing

   ''' <summary>
   ''' The four corner images are public and set only from outside this class; OnPaint draws them
   ''' over the background.
   ''' </summary>
   Public _mse_lightON As Boolean = False
   Public _mse_TopRight_Corner As Image = Nothing
   Public _mse_TopLeft_Corner As Image = Nothing
   Public _mse_BottomRight_Corner As Image = Nothing
   Public _mse_BottomLeft_Corner As Image = Nothing

   ''' <summary>
   ''' The top and left corners sit 6 px in from the edge, and the bottom and right corners sit 14
   ''' px in. For a 425x250 background the top-right corner starts at x = 425 - 20 - 14 = 391, y =
   ''' 6.
   ''' </summary>
   Private _marginCorner_small As Integer = 6
   Private _marginCorner_large As Integer = 14
   Private _cornerWidth As Integer = 20
   Private _cornerHeight As Integer = 20

   ''' <summary>
   ''' True while LoadKeyBinding_submacros writes the stored values, so the child change events it
   ''' triggers are not forwarded to the host.
   ''' </summary>
   Private _loading As Boolean = False
   ''' <summary>
   ''' Selects the shadow image in OnPaint: the coloured one while the pointer is over the panel,
   ''' the black one otherwise.
   ''' </summary>
   Private _hover As Boolean = False
#End Region
#Region "EVENTS"
   ''' <summary>
   ''' These events pass the child control's notification on to the host; the handlers below raise
   ''' them only when not loading.
   ''' </summary>
   Public Event value_changed(sender As mse_small_colorpicker)

   Public Event Key_Changed(ByVal _key As Keys)
   Public Event Capture_Start(sender As mse_control_keylabel)
   Public Event Capture_End(sender As mse_control_keylabel)
#End Region
#Region "PROPERTIES"
   ''' <summary>
   ''' Adds one extra extended window style on top of the base ones, keeping every flag the base
   ''' class set.
   ''' </summary>
   Protected Overrides ReadOnly Property CreateParams() As CreateParams
      Get
         Dim cp As CreateParams = MyBase.CreateParams
         cp.ExStyle = cp.ExStyle Or &H2000000
         Return cp
      End Get
   End Property

#End Region
#Region "constructor"
   Public Sub New()
      InitializeComponent()
      SetStyle(CType(0, ControlStyles), True)
      UpdateStyles()
      Init_mse_control()
   End Sub
   ''' <summary>
   ''' Errors are swallowed, so a failed assignment leaves the designer's BackColor in place.
   ''' </summary>
   Private Sub Init_mse_control()
      Try
         Me.BackColor = Color.Transparent
      Catch ex As Exception

      End Try
   End Sub
   ''' <summary>
   ''' The lines run in order, so if the form cast or mseUserSettings(0) fails, the background and
   ''' black shadow are already set but the coloured shadow stays Nothing. In that case Invalidate
   ''' is never reached.
   ''' </summary>
   Private Sub SetSkinImages()
      Try
         Dim mseSkins As New Mse_LocalDB.mse_SkinProvider
         ' The 0.2 opacity is applied only to the hover shadow, not to the black shadow or the
         ' background.
         Dim mseFilter As New OpacityFilter With {.opacityvalue = 0.2}
         _mse_control_Background = mseSkins.GetBackGround(mse_BackGround.submacrosbg)
         _mse_control_ShadowBlack = mseSkins.GetSkinsubmacrosShadowBlack()
         _mse_control_ShadowColor = mseFilter.ExecuteFilter(mseSkins.GetSkinsubmacrosShadowColor(CType(Me.ParentForm, mse_Main_1024).clientUser.mseUserSettings(0).Skin_LightColor))

         mseFilter.Dispose()
         mseFilter = Nothing
         mseSkins.Dispose()
         mseSkins = Nothing
         Invalidate()
      Catch ex As Exception

      End Try
   End Sub
#End Region
#Region "HANDLES & overrides"
   ''' <summary>
   ''' Draws in a fixed order: the shadow, the background over it, then the four corners. If any
   ''' image is Nothing, DrawImage throws, the remaining draws are skipped, and the Finally block
   ''' still runs the base paint.
   ''' </summary>
   Protected Overrides Sub OnPaint(e As System.Windows.Forms.PaintEventArgs)
      Try
         Dim g As Graphics = e.Graphics

         g.SmoothingMode = Drawing2D.SmoothingMode.HighQuality
         g.CompositingQuality = Drawing2D.CompositingQuality.HighSpeed

         ' The drawing area comes from the background image's size, not the control's, so a larger
         ' control leaves the rest unpainted.
         Dim rect = New Rectangle(0, 0, _mse_control_Background.Width, _mse_control_Background.Height)

         'background
         If _hover Then
            g.DrawImage(_mse_control_ShadowColor, rect)
         Else
            g.DrawImage(_mse_control_ShadowBlack, rect)
         End If

         g.DrawImage(_mse_control_Background, rect)

         g.DrawImage(_mse_TopLeft_Corner, New Rectangle(rect.Left + _marginCorner_small, rect.Top + _marginCorner_small, _cornerWidth, _cornerHeight))
         g.DrawImage(_mse_TopRight_Corner, New Rectangle(rect.Right - _cornerWidth - _marginCorner_large, rect.Top + _marginCorner_small, _cornerWidth, _cornerHeight))

         g.DrawImage(_mse_BottomLeft_Corner, New Rectangle(rect.Left + _marginCorner_small, rect.Bottom - _cornerHeight - _marginCorner_large, _cornerWidth, _cornerHeight))
         g.DrawImage(_mse_BottomRight_Corner, New Rectangle(rect.Right - _cornerWidth - _marginCorner_large, rect.Bottom - _cornerHeight - _marginCorner_large, _cornerWidth, _cornerHeight))
      Catch ex As Exception
      Finally
         MyBase.OnPaint(e)
      End Try
   End Sub
#End Region
#Region "FUNCTIONS"
   ''' <summary>
   ''' Skins must load before values so the following Invalidate repaints with both in place.
   ''' </summary>
   Public Sub InitClientValues()
      Try
         Me.SetSkinImages()
         LoadKeyBinding_submacros()
         Me.Invalidate()
      Catch ex As Exception

      End Try
   End Sub
   ''' <summary>
   ''' Each mode's picker gets its value, then its on flag, then CheckStateON, in the same order the
   ''' copy-to-all handler uses. The keys come from the matching Macro_* fields, with bursted mapped
   ''' to the NormalBurst fields.
   ''' </summary>
   Public Sub LoadKeyBinding_submacros()
      Try
         _loading = True
         Dim usrOpt As msePUBGUserOptionDto = CType(Me.Parent, mse_submain_KeySubMacro_PUBG)._msePUBGUserOptions
         normal_color.numericValue = usrOpt.Macro_Normal_Color
         normal_color._stateON = usrOpt.Macro_Normal_Color_ON
         normal_color.CheckStateON()
         normal_key.key = usrOpt.Macro_Normal_Key

         bursted_color.numericValue = usrOpt.Macro_NormalBurst_Color
         bursted_color._stateON = usrOpt.Macro_NormalBurst_Color_ON
         bursted_color.CheckStateON()
         bursted_key.key = usrOpt.Macro_NormalBurst_Key

         Autoburst1_color.numericValue = usrOpt.Macro_Autoburst1_Color
         Autoburst1_color._stateON = usrOpt.Macro_Autoburst1_Color_ON
         Autoburst1_color.CheckStateON()
         Autoburst1_key.key = usrOpt.Macro_Autoburst1_Key

         Autoburst2_color.numericValue = usrOpt.Macro_Autoburst2_Color
         Autoburst2_color._stateON = usrOpt.Macro_Autoburst2_Color_ON
         Autoburst2_color.CheckStateON()
         Autoburst2_key.key = usrOpt.Macro_Autoburst2_Key

         ExpertMacro_Color.numericValue = usrOpt.Macro_Expert_Color
         ExpertMacro_Color._stateON = usrOpt.Macro_Expert_Color_ON
         ExpertMacro_Color.CheckStateON()
         ExpertMacro_Key.key = usrOpt.Macro_Expert_Key

         AimMacro_Color.numericValue = usrOpt.Macro_Aim_Color
         AimMacro_Color._stateON = usrOpt.Macro_Aim_Color_ON
         AimMacro_Color.CheckStateON()
         AimMacro_Key.key = usrOpt.Macro_Aim_Key
      Catch ex As Exception
      Finally
         _loading = False
      End Try
   End Sub
#End Region
#Region "controls handles"

   Private Sub keylabel_Capture_Start(sender As mse_control_keylabel) Handles AimMacro_Key.Capture_Start, ExpertMacro_Key.Capture_Start, Autoburst2_key.Capture_Start, Autoburst1_key.Capture_Start, bursted_key.Capture_Start, normal_key.Capture_Start
      Try
         If Not _loading Then RaiseEvent Capture_Start(sender)
         Invalidate()
      Catch ex As Exception

      End Try
   End Sub
   ''' <summary>
   ''' Ending a capture also clears the hover glow, even if the pointer is still over the panel.
   ''' </summary>
   Private Sub keylabel_Capture_End(sender As mse_control_keylabel) Handles AimMacro_Key.Capture_End, ExpertMacro_Key.Capture_End, Autoburst2_key.Capture_End, Autoburst1_key.Capture_End, bursted_key.Capture_End, normal_key.Capture_End
      Try
         If Not _loading Then RaiseEvent Capture_End(sender)
         _hover = False
         Invalidate()
      Catch ex As Exception

      End Try
   End Sub
   Private Sub control_Key_Changed(_key As Keys) Handles AimMacro_Key.Key_Changed, ExpertMacro_Key.Key_Changed, Autoburst2_key.Key_Changed, bursted_key.Key_Changed, Autoburst1_key.Key_Changed, normal_key.Key_Changed
      Try
         ' Only the new key is forwarded, so the host cannot tell from this event alone which mode
         ' changed.
         If Not _loading Then RaiseEvent Key_Changed(_key)
         Invalidate()
      Catch ex As Exception

      End Try
   End Sub

   ''' <summary>
   ''' Uses a two-click confirmation: the first click arms the label, and the second copies
   ''' all_color's value and on flag to the pickers. MouseLeave disarms the label in between.
   ''' </summary>
   Private Sub lbl_clickAll_Click(sender As Object, e As EventArgs) Handles lbl_clickAll.Click
      Try
         If lbl_clickAll.Text.ToUpper = "CLICK TO ALL" Then
            lbl_clickAll.Text = "ARE YOU SURE?"
         ElseIf lbl_clickAll.Text.ToUpper = "ARE YOU SURE?" Then
            For Each ctrl In Me.Controls
               ' The type must match exactly, so subclasses of mse_small_colorpicker are not
               ' updated.
               If ctrl.GetType Is GetType(mse_small_colorpicker) Then
                  ' Here sender is the label, so this test excludes nothing, and all_color is also
                  ' given its own values.
                  If Not ctrl Is sender Then
                     DirectCast(ctrl, mse_small_colorpicker).numericValue = all_color.numericValue
                     DirectCast(ctrl, mse_small_colorpicker)._stateON = all_color._stateON
                     DirectCast(ctrl, mse_small_colorpicker).CheckStateON()
                  End If
               End If
            Next
            lbl_clickAll.Text = "CLICK TO ALL"
         End If
      Catch ex As Exception
      End Try
   End Sub
   Private Sub lbl_clickAll_MouseLeave(sender As Object, e As EventArgs) Handles lbl_clickAll.MouseLeave
      Try
         lbl_clickAll.Text = "CLICK TO ALL"
      Catch ex As Exception

      End Try
   End Sub

   Private Sub mse_control_Keybinding_wasd_MouseEnter(sender As Object, e As EventArgs) Handles Me.MouseEnter
      Try
         ' The guard makes the sound play once per entry, even if MouseEnter fires repeatedly.
         If Not _hover Then
            _hover = True
            If CType(Me.ParentForm, mse_Main_1024).clientUser.mseUserSettings(0).Sound_Interface Then Mse_LocalDB.AudioProvider.Sound.PlayResource("hover", False)
            Me.Invalidate()
         End If
      Catch ex As Exception

      End Try
   End Sub
   Private Sub mse_control_Keybinding_wasd_MouseLeave(sender As Object, e As EventArgs) Handles Me.MouseLeave
      Try
         ' MouseLeave also fires when the pointer moves onto a child control. This test keeps the
         ' glow while the pointer is still inside the panel's bounds.
         If Me.DisplayRectangle.Contains(Me.PointToClient(Cursor.Position)) Then
            Exit Sub
         Else
            _hover = False
            Me.Invalidate()
         End If
      Catch ex As Exception

      End Try
   End Sub
   Private Sub color_value_changed(sender As mse_small_colorpicker) Handles _
      normal_color.Value_Changed,
      bursted_color.Value_Changed,
      Autoburst1_color.Value_Changed,
      Autoburst2_color.Value_Changed,
      ExpertMacro_Color.Value_Changed,
      AimMacro_Color.Value_Changed
      Try
         ' Changes made during loading are not reported, so the host only hears about edits the
         ' user makes.
         If Not _loading Then RaiseEvent value_changed(sender)
      Catch ex As Exception

      End Try
   End Sub

#End Region

   Private Sub mse_control_Keybinding_submacros_PUBG_Load(sender As Object, e As EventArgs) Handles MyBase.Load

      Try

         ' DoubleBuffered is a protected property, so it is looked up once through reflection and
         ' then applied to each direct child. Nested controls are not reached.
         Dim m = GetType(Control).GetProperty("DoubleBuffered", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic)

         For Each ctrl As Control In Me.Controls
            ' The per-child Try lets one failing child skip its setting without stopping the rest.
            Try
               m.SetValue(ctrl, True, Nothing)
            Catch ex As Exception

            End Try
         Next

      Catch ex As Exception

      End Try

   End Sub
End Class
