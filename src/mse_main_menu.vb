Imports Mse_LocalDB
Imports System.Runtime.InteropServices
Public Class mse_main_menu
  Inherits UserControl
  Private _mse_control_highlight As Image = Nothing
  Private _mse_Mouse_Down As Boolean = False
  Public SelectedMenu As mseLabel
  Private target As mseLabel
  Private currentdirection As MoveDirection = MoveDirection.rightToleft
  Private speedMenuLightInitial As Integer = 300
  Private speedMenuLight As Integer = 200
  Private MenuLightPositionLeft As Integer = 0
  Private MenuLightPositionRight As Integer = 0
  Public Event Menu_Clicked(_mnuclick As mnuClick)
  Public Event Menu_Click(_mnuclick As mnuClick)
  Private Const CS_DROPSHADOW As Integer = &H20000

  Protected Overrides ReadOnly Property CreateParams() As System.Windows.Forms.CreateParams
    Get
      Dim cp As CreateParams = MyBase.CreateParams
      cp.ExStyle = cp.ExStyle Or &H2000000
      Return cp
    End Get
  End Property
  Public Sub New()
    InitializeComponent()
    Me.SetStyle(CType(0, ControlStyles), True)
    Me.UpdateStyles()
    Init_mse_MainMenu()
  End Sub
  Private Sub Init_mse_MainMenu()
    Try
      Me.BackColor = Color.Transparent
      SelectedMenu = Nothing
      target = mnuDatabase
      target.Font = New Font(target.Font.Name, 14)
      target.GlowColor = Color.RoyalBlue
      Select Case currentdirection
        Case MoveDirection.rightToleft
          picHighLightMenu.Location = New Point(Me.Width + picHighLightMenu.Width, picHighLightMenu.Location.Y)
        Case MoveDirection.leftToright
          picHighLightMenu.Location = New Point(0 - picHighLightMenu.Width, picHighLightMenu.Location.Y)
      End Select
    Catch ex As Exception
    End Try
  End Sub
  Private Sub SetClientValues()
    Try
    Catch ex As Exception
    End Try
  End Sub
  Private Sub SetSkinImages()
    Try
      Dim mse_skinProvider As New mse_SkinProvider
      _mse_control_highlight = mse_skinProvider.GetHighLightmenu(mse_Orientation.mse_horizontal, _mse_light_color, picHighLightMenu.Size)
      picHighLightMenu.Image = _mse_control_highlight
      mse_skinProvider.Dispose()
      mse_skinProvider = Nothing
    Catch ex As Exception
    End Try
  End Sub
  Dim _mse_light_color As Integer = 0
  Public Property mse_light_color() As Integer
    Get
      Return _mse_light_color
    End Get
    Set(ByVal value As Integer)
      _mse_light_color = value
      SetSkinImages()
    End Set
  End Property
  Public Sub ShowMenuHighLight()
    Try
      SelectedMenu = Nothing
      target = mnuDatabase
      target.Font = New Font(target.Font.Name, 14)
      target.GlowColor = Color.RoyalBlue
      Select Case currentdirection
        Case MoveDirection.rightToleft
          picHighLightMenu.Location = New Point(Me.Width + picHighLightMenu.Width, picHighLightMenu.Location.Y)
        Case MoveDirection.leftToright
          picHighLightMenu.Location = New Point(0 - picHighLightMenu.Width, picHighLightMenu.Location.Y)
      End Select

      speedMenuLight = speedMenuLightInitial
      TimerAnimationLight.Interval = 1
      EndAnimationLight = False
      picHighLightMenu.Width = target.Width
      SetSkinImages()
      TimerAnimationLight.Start()
    Catch ex As Exception
    End Try
  End Sub
  Private EndAnimationLight As Boolean = True
  Private Sub TimerAnimationLight_Tick(sender As Object, e As EventArgs) Handles TimerAnimationLight.Tick
    Try
      TimerAnimationLight.Stop()
      Select Case currentdirection
        Case MoveDirection.rightToleft
          Do Until (picHighLightMenu.Location.X - speedMenuLight >= target.Left + speedMenuLight) Or (speedMenuLight = 1)
            speedMenuLight \= 2
            target.Font = New Font(target.Font.Name, 18)
          Loop
          If picHighLightMenu.Location.X > target.Location.X Then
            picHighLightMenu.Location = New Point(picHighLightMenu.Location.X - speedMenuLight, picHighLightMenu.Location.Y)
          Else
            EndAnimationLight = True
          End If
        Case MoveDirection.leftToright
          Do Until (picHighLightMenu.Location.X + speedMenuLight + picHighLightMenu.Width <= target.Right - (speedMenuLight)) Or (speedMenuLight = 1)
            speedMenuLight \= 2
            target.Font = New Font(target.Font.Name, 18)
          Loop
          If picHighLightMenu.Location.X < target.Location.X Then
            picHighLightMenu.Location = New Point(picHighLightMenu.Location.X + speedMenuLight, picHighLightMenu.Location.Y)
          Else
            EndAnimationLight = True
          End If
      End Select
      If EndAnimationLight Then
        If SelectedMenu IsNot Nothing Then
          SelectedMenu.Font = New Font(SelectedMenu.Font.Name, 14)
          SelectedMenu.GlowColor = Color.RoyalBlue
          SelectedMenu.Glow = 9
        End If
        target.Glow = 9
        target.GlowColor = Color.DarkRed
        RaiseEvent Menu_Clicked(_targetEvent)
        SelectedMenu = target
      Else
        TimerAnimationLight.Start()
      End If
    Catch ex As Exception
    End Try
  End Sub

  Private Sub mnu_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuDatabase.Click, mnuDevices.Click, mnuOptions.Click, mnuSupport.Click, mnuSubscription.Click
    Try
      If Not sender Is SelectedMenu And DirectCast(Me.ParentForm, mse_Main_1024).endAnimationMain_Next Then
        Select Case sender.name
          Case mnuDatabase.Name
            RaiseEvent Menu_Click(mnuClick.mnuDatabase_click)
            mse_MainMenu_Click(mnuClick.mnuDatabase_click)
          Case mnuDevices.Name
            RaiseEvent Menu_Click(mnuClick.mnuDevices_click)
            mse_MainMenu_Click(mnuClick.mnuDevices_click)
          Case mnuOptions.Name
            RaiseEvent Menu_Click(mnuClick.mnuOptions_click)
            mse_MainMenu_Click(mnuClick.mnuOptions_click)
          Case mnuSupport.Name
            RaiseEvent Menu_Click(mnuClick.mnuSupport_click)
            mse_MainMenu_Click(mnuClick.mnuSupport_click)
          Case mnuSubscription.Name
            RaiseEvent Menu_Click(mnuClick.mnuSubscription_click)
            mse_MainMenu_Click(mnuClick.mnuSubscription_click)
        End Select
      End If
    Catch ex As Exception

    End Try
  End Sub
  Private _targetEvent As mnuClick = mnuClick.mnuDatabase_click
  Private Sub PlayAnimationLight(ByVal sender As Object)
    Try
      If TimerAnimationLight.Enabled Then Exit Sub
      target = sender
      If target.Location.X > SelectedMenu.Location.X Then
        currentdirection = MoveDirection.leftToright
      ElseIf target.Location.X < SelectedMenu.Location.X Then
        currentdirection = MoveDirection.rightToleft
      End If
      If Not target Is SelectedMenu Then
        If DirectCast(Me.ParentForm, mse_Main_1024).clientUser.mseUserSettings(0).Sound_Interface Then AudioProvider.Sound.PlayResource("MenuHighlightFXLOW", False)
        speedMenuLight = speedMenuLightInitial
        TimerAnimationLight.Interval = 1
        EndAnimationLight = False
        picHighLightMenu.Width = target.Width
        SetSkinImages()
        TimerAnimationLight.Start()
      End If
    Catch ex As Exception
    End Try
  End Sub
  Public Sub mse_MainMenu_Click(ByVal _mnuclick As mnuClick)
    Try
      _targetEvent = _mnuclick
      Select Case _mnuclick
        Case mnuClick.mnuDatabase_click
          PlayAnimationLight(mnuDatabase)
        Case mnuClick.mnuDevices_click
          PlayAnimationLight(mnuDevices)
        Case mnuClick.mnuOptions_click
          PlayAnimationLight(mnuOptions)
        Case mnuClick.mnuSupport_click
          PlayAnimationLight(mnuSupport)
        Case mnuClick.mnuSubscription_click
          PlayAnimationLight(mnuSubscription)
      End Select
    Catch ex As Exception
    End Try
  End Sub
  Private Sub mnu_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles _
  mnuDatabase.MouseEnter,
  mnuDevices.MouseEnter,
  mnuOptions.MouseEnter,
  mnuSupport.MouseEnter,
  mnuSubscription.MouseEnter
    Try
      If Not sender Is target Then
        DirectCast(sender, mseLabel).Glow = 12
        If DirectCast(Me.ParentForm, mse_Main_1024).clientUser.mseUserSettings(0).Sound_Interface Then AudioProvider.Sound.PlayResource("hover", False)
      End If
    Catch ex As Exception

    End Try
  End Sub

  Private Sub mnu_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles _
  mnuDatabase.MouseLeave,
  mnuDevices.MouseLeave,
  mnuOptions.MouseLeave,
  mnuSupport.MouseLeave,
  mnuSubscription.MouseLeave
    Try
      If Not sender Is target Then DirectCast(sender, mseLabel).Glow = 9
    Catch ex As Exception

    End Try
  End Sub
  Private Sub mse_main_menu_Load(sender As Object, e As EventArgs) Handles MyBase.Load
    Try
      Dim m_doubleBufferedPropertyInfo As Reflection.PropertyInfo = GetType(System.Windows.Forms.Control).GetProperty("DoubleBuffered", System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.NonPublic)
      For Each ctrl As Control In Me.Controls
        Try
          m_doubleBufferedPropertyInfo.SetValue(ctrl, True, Nothing)
        Catch ex As Exception
        End Try
      Next
    Catch ex As Exception
    End Try
  End Sub
End Class
