Imports System.ComponentModel
Imports System.Windows.Forms
Imports System.Threading
Imports System.Collections.Generic
Imports System.IO.File
Imports System.Xml.Serialization
Imports System.Data.OleDb
Imports System.Data.SqlClient
Imports Microsoft.Win32
Imports System
Imports System.Drawing.Drawing2D
Imports System.Runtime.InteropServices
Imports Mse_LocalDB

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class mse_Main_1024
    Inherits System.Windows.Forms.Form
    Implements mse_interface_common_form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Try/Finally makes MyBase.Dispose run even if disposing the container throws; the
        ' container owns the five animation timers, which InitializeComponent creates with
        ' Me.components, so this is where they are released.
        Try
            ' components is Nothing only if InitializeComponent never ran, and when disposing is
            ' False no managed objects may be touched.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' The base Form disposal releases the window handle and the child controls that
            ' InitializeComponent added to Me.Controls.
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(mse_Main_1024))
        Me.mse_MainMenu_Container = New System.Windows.Forms.Panel()
        Me.TimerAnimationLogo = New System.Windows.Forms.Timer(Me.components)
        Me.mse_Logo_Container = New System.Windows.Forms.Panel()
        Me.TimerAnimationUser = New System.Windows.Forms.Timer(Me.components)
        Me.mse_UserName_container = New System.Windows.Forms.Panel()
        Me.TimerAnimationMainMenu = New System.Windows.Forms.Timer(Me.components)
        Me.mse_MainBody_container = New System.Windows.Forms.Panel()
        Me.mse_main_subMenu_container = New System.Windows.Forms.Panel()
        Me.TimerAnimationSubMenu = New System.Windows.Forms.Timer(Me.components)
        Me.TimerAnimationMain = New System.Windows.Forms.Timer(Me.components)
        Me.lblUsername = New DORMELIO.mseLabel()
        Me.lblUsernameValue = New DORMELIO.mseLabel()
        Me.Mse_Main_Logo = New DORMELIO.mse_control_Logo()
        Me.Mse_Main_Logo40 = New DORMELIO.mse_control_Logo()
        Me.Mse_main_menu1 = New DORMELIO.mse_main_menu()
        Me.Mse_control_MultiScreenButton1 = New DORMELIO.mse_control_MultiScreenButton()
        Me.Mse_control_MinimizeButton1 = New DORMELIO.mse_control_MinimizeButton()
        Me.Mse_control_sound1 = New DORMELIO.mse_control_SoundButton()
        Me.Mse_control_CloseButton1 = New DORMELIO.mse_control_CloseButton()
        Me.mse_MainMenu_Container.SuspendLayout()
        Me.mse_Logo_Container.SuspendLayout()
        Me.mse_UserName_container.SuspendLayout()
        Me.SuspendLayout()
        '
        'mse_MainMenu_Container
        '
        Me.mse_MainMenu_Container.BackColor = System.Drawing.Color.Transparent
        Me.mse_MainMenu_Container.Controls.Add(Me.Mse_main_menu1)
        Me.mse_MainMenu_Container.Location = New System.Drawing.Point(27, 90)
        Me.mse_MainMenu_Container.Name = "mse_MainMenu_Container"
        Me.mse_MainMenu_Container.Size = New System.Drawing.Size(968, 50)
        Me.mse_MainMenu_Container.TabIndex = 56
        '
        'mse_Logo_Container
        '
        Me.mse_Logo_Container.BackColor = System.Drawing.Color.Transparent
        Me.mse_Logo_Container.Controls.Add(Me.Mse_Main_Logo)
        Me.mse_Logo_Container.Controls.Add(Me.Mse_Main_Logo40)
        Me.mse_Logo_Container.Location = New System.Drawing.Point(44, 38)
        Me.mse_Logo_Container.Name = "mse_Logo_Container"
        Me.mse_Logo_Container.Size = New System.Drawing.Size(200, 45)
        Me.mse_Logo_Container.TabIndex = 59
        '
        'mse_UserName_container
        '
        Me.mse_UserName_container.BackColor = System.Drawing.Color.Transparent
        Me.mse_UserName_container.Controls.Add(Me.lblUsername)
        Me.mse_UserName_container.Controls.Add(Me.lblUsernameValue)
        Me.mse_UserName_container.Location = New System.Drawing.Point(636, 34)
        Me.mse_UserName_container.Name = "mse_UserName_container"
        Me.mse_UserName_container.Size = New System.Drawing.Size(351, 46)
        Me.mse_UserName_container.TabIndex = 60
        '
        'mse_MainBody_container
        '
        Me.mse_MainBody_container.Location = New System.Drawing.Point(37, 190)
        Me.mse_MainBody_container.Name = "mse_MainBody_container"
        Me.mse_MainBody_container.Size = New System.Drawing.Size(950, 540)
        Me.mse_MainBody_container.TabIndex = 61
        '
        'mse_main_subMenu_container
        '
        Me.mse_main_subMenu_container.BackColor = System.Drawing.Color.Transparent
        Me.mse_main_subMenu_container.Location = New System.Drawing.Point(27, 145)
        Me.mse_main_subMenu_container.Name = "mse_main_subMenu_container"
        Me.mse_main_subMenu_container.Size = New System.Drawing.Size(968, 45)
        Me.mse_main_subMenu_container.TabIndex = 0
        '
        'lblUsername
        '
        Me.lblUsername.BackColor = System.Drawing.Color.Transparent
        Me.lblUsername.Font = New System.Drawing.Font("Vermin Vibes", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblUsername.ForeColor = System.Drawing.Color.White
        Me.lblUsername.Glow = 9
        Me.lblUsername.Location = New System.Drawing.Point(245, 0)
        Me.lblUsername.Name = "lblUsername"
        Me.lblUsername.ShadowColor = System.Drawing.Color.Black
        Me.lblUsername.ShadowState = True
        Me.lblUsername.Size = New System.Drawing.Size(99, 22)
        Me.lblUsername.TabIndex = 57
        Me.lblUsername.Text = "Username"
        Me.lblUsername.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblUsernameValue
        '
        Me.lblUsernameValue.BackColor = System.Drawing.Color.Transparent
        Me.lblUsernameValue.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblUsernameValue.Font = New System.Drawing.Font("Vermin Vibes", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblUsernameValue.ForeColor = System.Drawing.Color.White
        Me.lblUsernameValue.Glow = 9
        Me.lblUsernameValue.GlowColor = System.Drawing.Color.Firebrick
        Me.lblUsernameValue.Location = New System.Drawing.Point(3, 22)
        Me.lblUsernameValue.Name = "lblUsernameValue"
        Me.lblUsernameValue.ShadowColor = System.Drawing.Color.Black
        Me.lblUsernameValue.ShadowState = True
        Me.lblUsernameValue.Size = New System.Drawing.Size(341, 22)
        Me.lblUsernameValue.TabIndex = 58
        Me.lblUsernameValue.Text = "Player"
        Me.lblUsernameValue.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Mse_Main_Logo
        '
        Me.Mse_Main_Logo.BackColor = System.Drawing.Color.Transparent
        Me.Mse_Main_Logo.clientUserSubscription = CType(1, Byte)
        Me.Mse_Main_Logo.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Mse_Main_Logo.Location = New System.Drawing.Point(0, 0)
        Me.Mse_Main_Logo.LogoImage = Mse_LocalDB.mse_Logo.mse_Logo_Classic
        Me.Mse_Main_Logo.Name = "Mse_Main_Logo"
        Me.Mse_Main_Logo.Opacity = 1.0!
        Me.Mse_Main_Logo.Size = New System.Drawing.Size(125, 40)
        Me.Mse_Main_Logo.TabIndex = 0
        '
        'Mse_Main_Logo40
        '
        Me.Mse_Main_Logo40.BackColor = System.Drawing.Color.Transparent
        Me.Mse_Main_Logo40.clientUserSubscription = CType(1, Byte)
        Me.Mse_Main_Logo40.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Mse_Main_Logo40.Location = New System.Drawing.Point(121, 0)
        Me.Mse_Main_Logo40.LogoImage = Mse_LocalDB.mse_Logo.mse_Logo_40
        Me.Mse_Main_Logo40.Name = "Mse_Main_Logo40"
        Me.Mse_Main_Logo40.Opacity = 1.0!
        Me.Mse_Main_Logo40.Size = New System.Drawing.Size(67, 32)
        Me.Mse_Main_Logo40.TabIndex = 0
        '
        'Mse_main_menu1
        '
        Me.Mse_main_menu1.BackColor = System.Drawing.Color.Transparent
        Me.Mse_main_menu1.Location = New System.Drawing.Point(0, 2)
        Me.Mse_main_menu1.mse_light_color = 0
        Me.Mse_main_menu1.Name = "Mse_main_menu1"
        Me.Mse_main_menu1.Size = New System.Drawing.Size(968, 50)
        Me.Mse_main_menu1.TabIndex = 59
        '
        'Mse_control_MultiScreenButton1
        '
        Me.Mse_control_MultiScreenButton1.BackColor = System.Drawing.Color.Transparent
        Me.Mse_control_MultiScreenButton1.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Mse_control_MultiScreenButton1.Location = New System.Drawing.Point(4, 736)
        Me.Mse_control_MultiScreenButton1.mse_light_color = 0
        Me.Mse_control_MultiScreenButton1.mse_light_intensity = -1
        Me.Mse_control_MultiScreenButton1.mse_skin_Custom = New System.Drawing.Point(0, 0)
        Me.Mse_control_MultiScreenButton1.mse_skin_subscription = CType(1, Mse_LocalDB.mse_Skin_Subscription)
        Me.Mse_control_MultiScreenButton1.mse_skin_type = CType(0, Mse_LocalDB.mse_Type_Skin)
        Me.Mse_control_MultiScreenButton1.Name = "Mse_control_MultiScreenButton1"
        Me.Mse_control_MultiScreenButton1.Opacity = 0.3!
        Me.Mse_control_MultiScreenButton1.PressedButton = True
        Me.Mse_control_MultiScreenButton1.ShadowEnabled = True
        Me.Mse_control_MultiScreenButton1.ShadowIntensity = 3
        Me.Mse_control_MultiScreenButton1.Size = New System.Drawing.Size(27, 27)
        Me.Mse_control_MultiScreenButton1.TabIndex = 55
        '
        'Mse_control_MinimizeButton1
        '
        Me.Mse_control_MinimizeButton1.BackColor = System.Drawing.Color.Transparent
        Me.Mse_control_MinimizeButton1.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Mse_control_MinimizeButton1.Location = New System.Drawing.Point(991, 736)
        Me.Mse_control_MinimizeButton1.mse_light_color = 0
        Me.Mse_control_MinimizeButton1.mse_light_intensity = -1
        Me.Mse_control_MinimizeButton1.mse_skin_Custom = New System.Drawing.Point(0, 0)
        Me.Mse_control_MinimizeButton1.mse_skin_subscription = CType(1, Mse_LocalDB.mse_Skin_Subscription)
        Me.Mse_control_MinimizeButton1.mse_skin_type = CType(0, Mse_LocalDB.mse_Type_Skin)
        Me.Mse_control_MinimizeButton1.Name = "Mse_control_MinimizeButton1"
        Me.Mse_control_MinimizeButton1.Opacity = 0.3!
        Me.Mse_control_MinimizeButton1.PressedButton = True
        Me.Mse_control_MinimizeButton1.ShadowEnabled = True
        Me.Mse_control_MinimizeButton1.ShadowIntensity = 3
        Me.Mse_control_MinimizeButton1.Size = New System.Drawing.Size(27, 27)
        Me.Mse_control_MinimizeButton1.TabIndex = 54
        '
        'Mse_control_sound1
        '
        Me.Mse_control_sound1.BackColor = System.Drawing.Color.Transparent
        Me.Mse_control_sound1.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Mse_control_sound1.Location = New System.Drawing.Point(5, 5)
        Me.Mse_control_sound1.mse_light_color = 0
        Me.Mse_control_sound1.mse_light_intensity = -1
        Me.Mse_control_sound1.mse_skin_Custom = New System.Drawing.Point(0, 0)
        Me.Mse_control_sound1.mse_skin_subscription = CType(1, Mse_LocalDB.mse_Skin_Subscription)
        Me.Mse_control_sound1.mse_skin_type = CType(0, Mse_LocalDB.mse_Type_Skin)
        Me.Mse_control_sound1.Name = "Mse_control_sound1"
        Me.Mse_control_sound1.Opacity = 0.3!
        Me.Mse_control_sound1.PressedButton = True
        Me.Mse_control_sound1.ShadowEnabled = True
        Me.Mse_control_sound1.ShadowIntensity = 3
        Me.Mse_control_sound1.Size = New System.Drawing.Size(27, 27)
        Me.Mse_control_sound1.TabIndex = 52
        '
        'Mse_control_CloseButton1
        '
        Me.Mse_control_CloseButton1.BackColor = System.Drawing.Color.Transparent
        Me.Mse_control_CloseButton1.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Mse_control_CloseButton1.Location = New System.Drawing.Point(987, 3)
        Me.Mse_control_CloseButton1.mse_light_color = 0
        Me.Mse_control_CloseButton1.mse_light_intensity = -1
        Me.Mse_control_CloseButton1.mse_skin_Custom = New System.Drawing.Point(0, 0)
        Me.Mse_control_CloseButton1.mse_skin_subscription = CType(1, Mse_LocalDB.mse_Skin_Subscription)
        Me.Mse_control_CloseButton1.mse_skin_type = CType(0, Mse_LocalDB.mse_Type_Skin)
        Me.Mse_control_CloseButton1.Name = "Mse_control_CloseButton1"
        Me.Mse_control_CloseButton1.Opacity = 0.3!
        Me.Mse_control_CloseButton1.PressedButton = True
        Me.Mse_control_CloseButton1.ShadowEnabled = True
        Me.Mse_control_CloseButton1.ShadowIntensity = 3
        Me.Mse_control_CloseButton1.Size = New System.Drawing.Size(35, 35)
        Me.Mse_control_CloseButton1.TabIndex = 53
        '
        'mse_Main_1024
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.ControlDarkDark
        Me.ClientSize = New System.Drawing.Size(1024, 768)
        Me.Controls.Add(Me.mse_main_subMenu_container)
        Me.Controls.Add(Me.mse_MainBody_container)
        Me.Controls.Add(Me.mse_UserName_container)
        Me.Controls.Add(Me.mse_Logo_Container)
        Me.Controls.Add(Me.mse_MainMenu_Container)
        Me.Controls.Add(Me.Mse_control_MultiScreenButton1)
        Me.Controls.Add(Me.Mse_control_MinimizeButton1)
        Me.Controls.Add(Me.Mse_control_sound1)
        Me.Controls.Add(Me.Mse_control_CloseButton1)
        Me.DoubleBuffered = True
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "mse_Main_1024"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "mse_Main_1024"
        Me.mse_MainMenu_Container.ResumeLayout(False)
        Me.mse_Logo_Container.ResumeLayout(False)
        Me.mse_UserName_container.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    ''' <summary>
    ''' The classic logo is 125 pixels wide at x 0 and the second logo starts at x 121, so they
    ''' overlap by 4 pixels inside the 200x45 logo container.
    ''' </summary>
    Friend WithEvents Mse_Main_Logo As DORMELIO.mse_control_Logo
    Friend WithEvents Mse_Main_Logo40 As DORMELIO.mse_control_Logo
    ''' <summary>
    ''' The window buttons sit in the corners of the 1024x768 client area: sound at (5,5), close at
    ''' (987,3), multi-screen at (4,736) and minimise at (991,736), each set in InitializeComponent
    ''' with Opacity 0.3 and mse_light_intensity -1.
    ''' </summary>
    Friend WithEvents Mse_control_MultiScreenButton1 As DORMELIO.mse_control_MultiScreenButton
    Friend WithEvents Mse_control_MinimizeButton1 As DORMELIO.mse_control_MinimizeButton
    Friend WithEvents Mse_control_sound1 As DORMELIO.mse_control_SoundButton
    Friend WithEvents Mse_control_CloseButton1 As DORMELIO.mse_control_CloseButton
    ''' <summary>
    ''' The layout stacks vertically: the menu container at y 90 is 50 high and ends at 140, the
    ''' sub-menu container starts 5 pixels lower at 145 and is 45 high, and the main body container
    ''' starts right below it at 190.
    ''' </summary>
    Friend WithEvents mse_MainMenu_Container As System.Windows.Forms.Panel
    Friend WithEvents lblUsername As DORMELIO.mseLabel
    Friend WithEvents lblUsernameValue As DORMELIO.mseLabel
    Friend WithEvents Mse_main_menu1 As DORMELIO.mse_main_menu
    ''' <summary>
    ''' InitializeComponent sets neither Interval nor Enabled on any of the five timers, so they
    ''' keep the Windows Forms defaults of 100 ms and stopped.
    ''' </summary>
    Friend WithEvents TimerAnimationLogo As System.Windows.Forms.Timer
    Friend WithEvents mse_Logo_Container As System.Windows.Forms.Panel
    Friend WithEvents TimerAnimationUser As System.Windows.Forms.Timer
    Friend WithEvents mse_UserName_container As System.Windows.Forms.Panel
    Friend WithEvents TimerAnimationMainMenu As System.Windows.Forms.Timer
    Friend WithEvents mse_MainBody_container As System.Windows.Forms.Panel
    Friend WithEvents mse_main_subMenu_container As System.Windows.Forms.Panel
    Friend WithEvents TimerAnimationSubMenu As System.Windows.Forms.Timer
    Friend WithEvents TimerAnimationMain As System.Windows.Forms.Timer

    Dim mLastState As FormWindowState

    Dim currentdirectionSubMenu As MoveDirection
    Dim currentdirectionMain As MoveDirection

    Private speeddirection As Integer

    Dim speedLogo As Integer
    Dim speedUser As Integer
    Dim speedMainMenu As Integer
    Dim speedSubMenu As Integer
    Dim speedMain As Integer

    ''' <summary>
    ''' Because it is declared WithEvents as UserControl, Handles clauses on this field can only
    ''' bind events that UserControl itself exposes.
    ''' </summary>
    Friend WithEvents CurrentMain As UserControl

    Dim NextMain As Object

    Dim _RightPosition As Integer
    Dim _CenterPosition As Integer
    Dim _LeftPosition As Integer

    Dim UserSubstractY As Integer
    Dim UserEndY As Integer

    Dim LogoEndY As Integer

    Dim MainMenuY As Integer

    Dim SubMenuY As Integer

    ''' <summary>
    ''' The designer places the body container at (37,190) with size 950x540, so it ends at y 730, 6
    ''' pixels above the bottom-row buttons at y 736.
    ''' </summary>
    Dim MainPanelPoistion As Point
    Dim MainPanelSize As Size

    Dim MainStartX As Integer
    Dim MainEndX As Integer
    Dim MainOverX As Integer

    Dim MarginPositionMousex As Integer
    Dim MarginPositionMousey As Integer
    Dim _marginLightX As Integer
    Dim _marginCornerShadow As Integer

    Dim SelectedMenu As mseLabel
    Dim target As mseLabel

    'BackGround main menu

    Public _mse_skin_main_BackGround As Image
    ''' <summary>
    ''' These skin images are Public, so any code holding a reference to the form can read or
    ''' replace them.
    ''' </summary>
    Public _mse_skin_main_LTCorner As Image
    Public _mse_skin_main_LBCorner As Image
    Public _mse_skin_main_RTCorner As Image
    Public _mse_skin_main_RBCorner As Image

    Public _mse_skin_main_LTSCorner As Image
    Public _mse_skin_main_LBSCorner As Image
    Public _mse_skin_main_RTSCorner As Image
    Public _mse_skin_main_RBSCorner As Image

    Public _mse_skin_main_MetalT As Image
    Public _mse_skin_main_MetalB As Image
    Public _mse_skin_main_MetalL As Image
    Public _mse_skin_main_MetalR As Image

    Public _mse_skin_main_MetalShadowT As Image
    Public _mse_skin_main_MetalShadowB As Image
    Public _mse_skin_main_MetalShadowL As Image
    Public _mse_skin_main_MetalShadowR As Image

    Public _mse_skin_main_LightT As Image
    Public _mse_skin_main_LightB As Image
    Public _mse_skin_main_LightL As Image
    Public _mse_skin_main_LightR As Image

    'BackGround main menu

    Dim _ActiveSubMenu As UserControl
    Dim _OldSubMenu As UserControl

    ''' <summary>
    ''' None of these sub-menu fields is assigned in InitializeComponent, so each stays Nothing,
    ''' with no events bound, until code assigns an instance.
    ''' </summary>
    Friend WithEvents _local_subMenu_Database As mse_main_menuDatabase
    Friend WithEvents _local_subMenu_Devices As mse_main_menuDevices
    Friend WithEvents _local_subMenu_Options As mse_main_menuOptions
    Friend WithEvents _local_subMenu_Support As mse_main_menuSupport
    Friend WithEvents _local_subMenu_Subscription As mse_main_menuSubscription
    Friend WithEvents _local_subMenu_Configure_BF1 As mse_main_menuConfigureGame_BF1
    Friend WithEvents _local_subMenu_Configure_CSGO As mse_main_menuConfigureGame_CSGO
    Friend WithEvents _local_subMenu_Configure_BF4 As mse_main_menuConfigureGame_BF4
    Friend WithEvents _local_subMenu_Configure_BF3 As mse_main_menuConfigureGame_BF3
    Friend WithEvents _local_subMenu_Configure_PUBG As mse_main_menuConfigureGame_PUBG

    ''' <summary>
    ''' Each collection holds a service DTO array type, one for each kind of data: games, keyboards,
    ''' mice, pads and controllers.
    ''' </summary>
    Dim _mseGamesCollection As MseService.ArrayOfMseGameDto
    Dim _mseKeyboardsCollection As MseService.ArrayOfMseSupportedKeyboardDto
    Dim _mseMiceCollection As MseService.ArrayOfMseSupportedMouseDto
    Dim _msePadsCollection As MseService.ArrayOfMseSupportedPadDto
    Dim _mseControllerCollection As MseService.ArrayOfMseSupportedControllerDto

    'common picture

    Public _mse_common_arrowTop As Image
    Public _mse_common_arrowBottom As Image
    Public _mse_common_arrowLeft As Image
    Public _mse_common_arrowRight As Image

    Public _mse_common_arrowShadowTop As Image
    Public _mse_common_arrowShadowBottom As Image
    Public _mse_common_arrowShadowLeft As Image
    Public _mse_common_arrowShadowRight As Image

    Public _mse_common_arrowLightTop As Image
    Public _mse_common_arrowLightBottom As Image
    Public _mse_common_arrowLightLeft As Image
    Public _mse_common_arrowLightRight As Image

    'common picture

    'BackGround Secondary

    Public _mse_TopRight_Corner As Image
    Public _mse_TopLeft_Corner As Image

    Public _mse_BottomRight_Corner As Image
    Public _mse_BottomLeft_Corner As Image

    'Fin BackGround Secondary

    Private drag As Boolean
    Private mousex As Integer
    Private mousey As Integer

    ''' <summary>
    ''' Value of the Win32 class style that asks the system to draw a drop shadow under the window.
    ''' </summary>
    Private Const CS_DROPSHADOW As Integer = &H20000

    Private _clientuser As MseService.mseUserDto

    'Interface Implement

    Private _mse_skin_type As mse_Type_Skin

    Private _mse_skin_subscription As mse_Skin_Subscription

    Private _mse_skin_Custom As Point

    Private _mse_light_color As Integer

    Private _mse_light_intensity As Integer

    'End Interface

    Private _mse_iniSettings_FileName As String

    ''' <summary>
    ''' One completion flag for each animation timer, with separate flags for the sub-menu moving up
    ''' and moving down.
    ''' </summary>
    Private EndAnimationLogo As Boolean
    Private EndAnimationUser As Boolean
    Private EndAnimationMainMenu As Boolean
    Private EndAnimationSubMenuUp As Boolean
    Private EndAnimationSubMenuDown As Boolean

    ''' <summary>
    ''' The current main panel's flag is Private, while endAnimationMain_Next below is Public and
    ''' can be set from outside the form.
    ''' </summary>
    Private endAnimationMain_Current As Boolean

    Public endAnimationMain_Next As Boolean

    Dim mainspeed As Integer

    Public isnewMain As Boolean

    Private _selectedMenu As mnuClick

    Public _configure As Object


    ''' <summary>
    ''' Unlike _configure, which is typed Object, this field holds a single game DTO from the
    ''' service.
    ''' </summary>
    Public _configuregame As MseService.mseGameDto
End Class
