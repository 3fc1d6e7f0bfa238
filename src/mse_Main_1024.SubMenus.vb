Imports System.ComponentModel
Imports System.ServiceModel
Imports Mse_LocalDB

Partial Public Class mse_Main_1024
    Inherits System.Windows.Forms.Form
    Implements mse_interface_common_form

#Region "LOCAL COMPONENT"

#End Region

#Region "SubMenus Management"
    ''' <summary>
    ''' Builds the sub-menu for the chosen top-level entry: it creates the control, wires its
    ''' Menu_Click and Menu_Clicked events, tints it, parks it above the container and records it as
    ''' active. _Game is used only for mnuConfigure_click and must be set in that case.
    ''' </summary>
    Private Sub AddSubMenu(ByVal mainmenu As mnuClick, Optional ByVal _Game As MseService.mseGameDto = Nothing)
        Try
            Select Case mainmenu
                Case mnuClick.mnuDatabase_click
                    Me._local_subMenu_Database = New mse_main_menuDatabase()
                    AddHandler Me._local_subMenu_Database.Menu_Click, AddressOf _local_subMenu_Database_Menu_Click
                    AddHandler Me._local_subMenu_Database.Menu_Clicked, AddressOf _local_subMenu_Database_Menu_Clicked
                    ' Tint comes from the first user settings entry, so _clientuser must be loaded
                    ' before any menu is opened.
                    Me._local_subMenu_Database.mse_light_color = Me._clientuser.mseUserSettings(0).Skin_LightColor
                    ' X is kept and Y is set to minus the control's height, so the menu sits
                    ' entirely above the container. For example, a 60-pixel menu is placed at y =
                    ' -60 with its bottom edge at y = 0.
                    Me._local_subMenu_Database.Location = New Point(Me._local_subMenu_Database.Location.X, 0 - Me._local_subMenu_Database.Height)
                    ' Positioning before Controls.Add means the menu is already off the top edge
                    ' when it becomes a child of the container.
                    Me.mse_main_subMenu_container.Controls.Add(Me._local_subMenu_Database)
                    ' Each case ends by recording its new control here so later code can reach the
                    ' current sub-menu without knowing its type.
                    _ActiveSubMenu = Me._local_subMenu_Database

                Case mnuClick.mnuDevices_click
                    Me._local_subMenu_Devices = New mse_main_menuDevices()
                    AddHandler Me._local_subMenu_Devices.Menu_Click, AddressOf _local_subMenu_Devices_Menu_Click
                    AddHandler Me._local_subMenu_Devices.Menu_Clicked, AddressOf _local_subMenu_Devices_Menu_Clicked
                    Me._local_subMenu_Devices.mse_light_color = Me._clientuser.mseUserSettings(0).Skin_LightColor
                    Me._local_subMenu_Devices.Location = New Point(Me._local_subMenu_Devices.Location.X, 0 - Me._local_subMenu_Devices.Height)
                    Me.mse_main_subMenu_container.Controls.Add(Me._local_subMenu_Devices)
                    _ActiveSubMenu = Me._local_subMenu_Devices

                Case mnuClick.mnuOptions_click
                    Me._local_subMenu_Options = New mse_main_menuOptions()
                    AddHandler Me._local_subMenu_Options.Menu_Click, AddressOf _local_subMenu_Options_Menu_Click
                    AddHandler Me._local_subMenu_Options.Menu_Clicked, AddressOf _local_subMenu_Options_Menu_Clicked
                    Me._local_subMenu_Options.mse_light_color = Me._clientuser.mseUserSettings(0).Skin_LightColor
                    Me._local_subMenu_Options.Location = New Point(Me._local_subMenu_Options.Location.X, 0 - Me._local_subMenu_Options.Height)
                    Me.mse_main_subMenu_container.Controls.Add(Me._local_subMenu_Options)
                    _ActiveSubMenu = Me._local_subMenu_Options

                Case mnuClick.mnuSupport_click
                    Me._local_subMenu_Support = New mse_main_menuSupport()
                    AddHandler Me._local_subMenu_Support.Menu_Click, AddressOf _local_subMenu_Support_Menu_Click
                    AddHandler Me._local_subMenu_Support.Menu_Clicked, AddressOf _local_subMenu_Support_Menu_Clicked
                    Me._local_subMenu_Support.mse_light_color = Me._clientuser.mseUserSettings(0).Skin_LightColor
                    Me._local_subMenu_Support.Location = New Point(Me._local_subMenu_Support.Location.X, 0 - Me._local_subMenu_Support.Height)
                    Me.mse_main_subMenu_container.Controls.Add(Me._local_subMenu_Support)
                    _ActiveSubMenu = Me._local_subMenu_Support

                Case mnuClick.mnuSubscription_click
                    Me._local_subMenu_Subscription = New mse_main_menuSubscription()
                    AddHandler Me._local_subMenu_Subscription.Menu_Click, AddressOf _local_subMenu_Subscription_Menu_Click
                    AddHandler Me._local_subMenu_Subscription.Menu_Clicked, AddressOf _local_subMenu_Subscription_Menu_Clicked
                    Me._local_subMenu_Subscription.mse_light_color = Me._clientuser.mseUserSettings(0).Skin_LightColor
                    Me._local_subMenu_Subscription.Location = New Point(Me._local_subMenu_Subscription.Location.X, 0 - Me._local_subMenu_Subscription.Height)
                    Me.mse_main_subMenu_container.Controls.Add(Me._local_subMenu_Subscription)
                    _ActiveSubMenu = Me._local_subMenu_Subscription


                ' The configure menu is picked by the game's short name. Each game has its own
                ' control class and field, and the game object is handed to it through mseGame
                ' before its events are wired.
                Case mnuClick.mnuConfigure_click
                    ' ToUpper makes the match case-insensitive, so "bf1" and "BF1" both select the
                    ' BF1 menu. A short name outside the five listed adds no control, yet
                    ' _selectedMenu is still set below.
                    If _Game.GameNameShort.ToUpper = "BF1" Then
                        Me._local_subMenu_Configure_BF1 = New mse_main_menuConfigureGame_BF1()
                        Me._local_subMenu_Configure_BF1.mseGame = _Game
                        AddHandler Me._local_subMenu_Configure_BF1.Menu_Click, AddressOf _local_subMenu_Configure_BF1_Menu_Click
                        AddHandler Me._local_subMenu_Configure_BF1.Menu_Clicked, AddressOf _local_subMenu_Configure_BF1_Menu_Clicked
                        Me._local_subMenu_Configure_BF1.mse_light_color = Me._clientuser.mseUserSettings(0).Skin_LightColor
                        Me._local_subMenu_Configure_BF1.Location = New Point(Me._local_subMenu_Configure_BF1.Location.X, 0 - Me._local_subMenu_Configure_BF1.Height)
                        Me.mse_main_subMenu_container.Controls.Add(Me._local_subMenu_Configure_BF1)
                        _ActiveSubMenu = Me._local_subMenu_Configure_BF1
                    ElseIf _Game.GameNameShort.ToUpper = "CSGO" Then
                        Me._local_subMenu_Configure_CSGO = New mse_main_menuConfigureGame_CSGO()
                        Me._local_subMenu_Configure_CSGO.mseGame = _Game
                        AddHandler Me._local_subMenu_Configure_CSGO.Menu_Click, AddressOf _local_subMenu_Configure_CSGO_Menu_Click
                        AddHandler Me._local_subMenu_Configure_CSGO.Menu_Clicked, AddressOf _local_subMenu_Configure_CSGO_Menu_Clicked
                        Me._local_subMenu_Configure_CSGO.mse_light_color = Me._clientuser.mseUserSettings(0).Skin_LightColor
                        Me._local_subMenu_Configure_CSGO.Location = New Point(Me._local_subMenu_Configure_CSGO.Location.X, 0 - Me._local_subMenu_Configure_CSGO.Height)
                        Me.mse_main_subMenu_container.Controls.Add(Me._local_subMenu_Configure_CSGO)
                        _ActiveSubMenu = Me._local_subMenu_Configure_CSGO

                    ElseIf _Game.GameNameShort.ToUpper = "BF4" Then
                        Me._local_subMenu_Configure_BF4 = New mse_main_menuConfigureGame_BF4()
                        Me._local_subMenu_Configure_BF4.mseGame = _Game
                        AddHandler Me._local_subMenu_Configure_BF4.Menu_Click, AddressOf _local_subMenu_Configure_BF4_Menu_Click
                        AddHandler Me._local_subMenu_Configure_BF4.Menu_Clicked, AddressOf _local_subMenu_Configure_BF4_Menu_Clicked
                        Me._local_subMenu_Configure_BF4.mse_light_color = Me._clientuser.mseUserSettings(0).Skin_LightColor
                        Me._local_subMenu_Configure_BF4.Location = New Point(Me._local_subMenu_Configure_BF4.Location.X, 0 - Me._local_subMenu_Configure_BF4.Height)
                        Me.mse_main_subMenu_container.Controls.Add(Me._local_subMenu_Configure_BF4)
                        _ActiveSubMenu = Me._local_subMenu_Configure_BF4

                    ElseIf _Game.GameNameShort.ToUpper = "BF3" Then
                        Me._local_subMenu_Configure_BF3 = New mse_main_menuConfigureGame_BF3()
                        Me._local_subMenu_Configure_BF3.mseGame = _Game
                        AddHandler Me._local_subMenu_Configure_BF3.Menu_Click, AddressOf _local_subMenu_Configure_BF3_Menu_Click
                        AddHandler Me._local_subMenu_Configure_BF3.Menu_Clicked, AddressOf _local_subMenu_Configure_BF3_Menu_Clicked
                        Me._local_subMenu_Configure_BF3.mse_light_color = Me._clientuser.mseUserSettings(0).Skin_LightColor
                        Me._local_subMenu_Configure_BF3.Location = New Point(Me._local_subMenu_Configure_BF3.Location.X, 0 - Me._local_subMenu_Configure_BF3.Height)
                        Me.mse_main_subMenu_container.Controls.Add(Me._local_subMenu_Configure_BF3)
                        _ActiveSubMenu = Me._local_subMenu_Configure_BF3

                    ElseIf _Game.GameNameShort.ToUpper = "PUBG" Then
                        Me._local_subMenu_Configure_PUBG = New mse_main_menuConfigureGame_PUBG()
                        Me._local_subMenu_Configure_PUBG.mseGame = _Game
                        AddHandler Me._local_subMenu_Configure_PUBG.Menu_Click, AddressOf _local_subMenu_Configure_PUBG_Menu_Click
                        AddHandler Me._local_subMenu_Configure_PUBG.Menu_Clicked, AddressOf _local_subMenu_Configure_PUBG_Menu_Clicked
                        Me._local_subMenu_Configure_PUBG.mse_light_color = Me._clientuser.mseUserSettings(0).Skin_LightColor
                        Me._local_subMenu_Configure_PUBG.Location = New Point(Me._local_subMenu_Configure_PUBG.Location.X, 0 - Me._local_subMenu_Configure_PUBG.Height)
                        Me.mse_main_subMenu_container.Controls.Add(Me._local_subMenu_Configure_PUBG)
                        _ActiveSubMenu = Me._local_subMenu_Configure_PUBG
                    End If


            End Select
            ' This runs after whichever branch ran, including a configure request whose game name
            ' matched nothing.
            _selectedMenu = mainmenu
        Catch ex As Exception
        End Try

    End Sub

#End Region

    ''' <summary>
    ''' A page that failed to build leaves the body panel, and the animation runs with no next
    ''' page, as for the custom entry, so the current page stays and the menus answer again.
    ''' </summary>
    Private Sub DropNextMain()
        If Me.NextMain IsNot Nothing AndAlso Me.NextMain IsNot Me.CurrentMain Then Me.mse_MainBody_container.Controls.Remove(Me.NextMain)
        Me.NextMain = Nothing
        Me.PlayAnimationMain()
    End Sub

#Region "Database"
    ''' <summary>
    ''' First of the two events a database sub-menu raises. It only resets the animation state, and
    ''' the page itself is built in _local_subMenu_Database_Menu_Clicked.
    ''' </summary>
    Private Sub _local_subMenu_Database_Menu_Click(ByVal _mnuclick As mnuDatabaseClick)
        Try
            ' Both finished flags are cleared so the coming animation starts from a not-done state
            ' for the outgoing and incoming pages alike.
            Me.endAnimationMain_Next = False
            Me.endAnimationMain_Current = False
            Me._mse_light_intensity = -1
            ' Invalidate queues a repaint of the form, so the reset intensity takes effect on the
            ' next paint rather than at once.
            Me.Invalidate()
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Builds the page for the chosen database entry, places it at the side that matches
    ''' currentdirectionMain, adds it to the body panel and then starts the main animation.
    ''' </summary>
    Private Sub _local_subMenu_Database_Menu_Clicked(ByVal _mnuclick As mnuDatabaseClick)
        Try
            Select Case _mnuclick
                ' The games list is assigned before the control is added and before
                ' InitClientValues, so initialisation sees the collection.
                Case mnuDatabaseClick.mnuDatabaseGames_click

                    NextMain = New mse_main_database
                    CType(Me.NextMain, mse_main_database).mseGames = _mseGamesCollection
                    ' With rightToleft the page starts at _RightPosition, for example x = 1024 if
                    ' that is the stored value, and keeps its own Y. Otherwise it starts at
                    ' _LeftPosition.
                    If currentdirectionMain = MoveDirection.rightToleft Then
                        Me.NextMain.Location = New Point(_RightPosition, Me.NextMain.Location.Y)
                    Else
                        Me.NextMain.Location = New Point(_LeftPosition, Me.NextMain.Location.Y)
                    End If
                    Me.mse_MainBody_container.Controls.Add(Me.NextMain)
                    ' InitClientValues is called only after the page is a child of the body panel.
                    CType(Me.NextMain, mse_main_database).InitClientValues()
                ' The custom entry clears NextMain instead of building a page, and
                ' PlayAnimationMain is still called afterwards.
                Case mnuDatabaseClick.mnuDatabaseCustom_click
                    NextMain = Nothing
            End Select
            ' isnewMain records whether a page was already on screen at this moment, before the
            ' animation swaps pages.
            If Me.CurrentMain IsNot Nothing Then
                Me.isnewMain = False
            Else
                Me.isnewMain = True
            End If
            Me.PlayAnimationMain()
        Catch ex As Exception
            Me.DropNextMain()
        End Try
    End Sub
#End Region


#Region "DEVICES"
    ''' <summary>
    ''' Same reset as the database Menu_Click: both finished flags are cleared, the intensity is
    ''' reset and a repaint is requested.
    ''' </summary>
    Private Sub _local_subMenu_Devices_Menu_Click(ByVal _mnuclick As mnuDevicesClick)
        Try
            Me.endAnimationMain_Next = False
            Me.endAnimationMain_Current = False
            Me._mse_light_intensity = -1
            Me.Invalidate()
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Builds one of four device pages. Each receives its own service list through a differently
    ''' named property before InitClientValues, following the same place, add, initialise order as
    ''' the database page.
    ''' </summary>
    Private Sub _local_subMenu_Devices_Menu_Clicked(ByVal _mnuclick As mnuDevicesClick)
        Try
            Select Case _mnuclick
                Case mnuDevicesClick.mnuKeyboards_click
                    ' Keyboards page. The order is collection, start position, Controls.Add, then
                    ' InitClientValues.
                    Me.NextMain = New mse_main_devices()
                    CType(Me.NextMain, mse_main_devices).mseKeyboards = _mseKeyboardsCollection
                    If currentdirectionMain = MoveDirection.rightToleft Then
                        Me.NextMain.Location = New Point(_RightPosition, Me.NextMain.Location.Y)
                    Else
                        Me.NextMain.Location = New Point(_LeftPosition, Me.NextMain.Location.Y)
                    End If
                    Me.mse_MainBody_container.Controls.Add(Me.NextMain)
                    CType(Me.NextMain, mse_main_devices).InitClientValues()

                ' Mice page uses a separate control type and is given _mseMiceCollection through
                ' mseMice.
                Case mnuDevicesClick.mnuMice_click
                    Me.NextMain = New mse_main_devices_mouse()
                    CType(Me.NextMain, mse_main_devices_mouse).mseMice = _mseMiceCollection
                    If currentdirectionMain = MoveDirection.rightToleft Then
                        Me.NextMain.Location = New Point(_RightPosition, Me.NextMain.Location.Y)
                    Else
                        Me.NextMain.Location = New Point(_LeftPosition, Me.NextMain.Location.Y)
                    End If
                    Me.mse_MainBody_container.Controls.Add(Me.NextMain)
                    CType(Me.NextMain, mse_main_devices_mouse).InitClientValues()

                ' Pads page receives _msePadsCollection through msePads.
                Case mnuDevicesClick.mnuPad_click
                    Me.NextMain = New mse_main_devices_pad()
                    CType(Me.NextMain, mse_main_devices_pad).msePads = _msePadsCollection
                    If currentdirectionMain = MoveDirection.rightToleft Then
                        Me.NextMain.Location = New Point(_RightPosition, Me.NextMain.Location.Y)
                    Else
                        Me.NextMain.Location = New Point(_LeftPosition, Me.NextMain.Location.Y)
                    End If
                    Me.mse_MainBody_container.Controls.Add(Me.NextMain)
                    CType(Me.NextMain, mse_main_devices_pad).InitClientValues()

                ' Controllers page receives _mseControllerCollection through mseControllers.
                Case mnuDevicesClick.mnuController_click
                    Me.NextMain = New mse_main_devices_controller()
                    CType(Me.NextMain, mse_main_devices_controller).mseControllers = _mseControllerCollection
                    If currentdirectionMain = MoveDirection.rightToleft Then
                        Me.NextMain.Location = New Point(_RightPosition, Me.NextMain.Location.Y)
                    Else
                        Me.NextMain.Location = New Point(_LeftPosition, Me.NextMain.Location.Y)
                    End If
                    Me.mse_MainBody_container.Controls.Add(Me.NextMain)
                    CType(Me.NextMain, mse_main_devices_controller).InitClientValues()

            End Select

            ' The check comes after NextMain is built and before PlayAnimationMain, which gives
            ' the same isnewMain rule as the database handler.
            If Me.CurrentMain IsNot Nothing Then
                Me.isnewMain = False
            Else

                Me.isnewMain = True
            End If
            ' Called once for every device choice, after the new page is already in the body
            ' panel.
            Me.PlayAnimationMain()

        Catch ex As Exception
            Me.DropNextMain()
        End Try
    End Sub

#End Region

#Region "SETTINGS"
    ''' <summary>
    ''' Reset step for the options sub-menu, identical to the other Menu_Click handlers.
    ''' </summary>
    Private Sub _local_subMenu_Options_Menu_Click(ByVal _mnuclick As mnuOptionsClick)
        Try
            Me.endAnimationMain_Next = False
            Me.endAnimationMain_Current = False
            Me._mse_light_intensity = -1
            Me.Invalidate()
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Builds one of four settings pages. Unlike the database and device pages, these take no
    ''' service collection and get no InitClientValues call; they are only positioned and added.
    ''' </summary>
    Private Sub _local_subMenu_Options_Menu_Clicked(ByVal _mnuclick As mnuOptionsClick)
        Try
            Select Case _mnuclick
                Case mnuOptionsClick.mnuGeneral_click
                    ' General options page starts at the side chosen by currentdirectionMain.
                    Me.NextMain = New mse_main_options()
                    If currentdirectionMain = MoveDirection.rightToleft Then
                        Me.NextMain.Location = New Point(_RightPosition, Me.NextMain.Location.Y)
                    Else
                        Me.NextMain.Location = New Point(_LeftPosition, Me.NextMain.Location.Y)
                    End If
                    ' Adding the page to the body panel is the last step before the shared
                    ' isnewMain check.
                    Me.mse_MainBody_container.Controls.Add(Me.NextMain)

                Case mnuOptionsClick.mnuDisplay_click
                    Me.NextMain = New mse_main_options_display()
                    If currentdirectionMain = MoveDirection.rightToleft Then
                        Me.NextMain.Location = New Point(_RightPosition, Me.NextMain.Location.Y)
                    Else
                        Me.NextMain.Location = New Point(_LeftPosition, Me.NextMain.Location.Y)
                    End If
                    Me.mse_MainBody_container.Controls.Add(Me.NextMain)

                ' Live options page follows the same position-then-add pattern.
                Case mnuOptionsClick.mnuLive_click
                    Me.NextMain = New mse_main_options_live()
                    If currentdirectionMain = MoveDirection.rightToleft Then
                        Me.NextMain.Location = New Point(_RightPosition, Me.NextMain.Location.Y)
                    Else
                        Me.NextMain.Location = New Point(_LeftPosition, Me.NextMain.Location.Y)
                    End If
                    Me.mse_MainBody_container.Controls.Add(Me.NextMain)

                ' Skins options page follows the same position-then-add pattern.
                Case mnuOptionsClick.mnuSkins_click
                    Me.NextMain = New mse_main_options_skins()
                    If currentdirectionMain = MoveDirection.rightToleft Then
                        Me.NextMain.Location = New Point(_RightPosition, Me.NextMain.Location.Y)
                    Else
                        Me.NextMain.Location = New Point(_LeftPosition, Me.NextMain.Location.Y)
                    End If
                    Me.mse_MainBody_container.Controls.Add(Me.NextMain)

            End Select

            ' isnewMain is True only when no page is currently shown.
            If Me.CurrentMain IsNot Nothing Then
                Me.isnewMain = False
            Else
                Me.isnewMain = True
            End If
            ' Starts the slide for whichever options page was just added.
            Me.PlayAnimationMain()

        Catch ex As Exception
            Me.DropNextMain()
        End Try
    End Sub

#End Region

#Region "SUPPORT"
    ''' <summary>
    ''' The support sub-menu's click only resets the animation state, following the same pattern as
    ''' the other Menu_Click handlers.
    ''' </summary>
    Private Sub _local_subMenu_Support_Menu_Click(ByVal _mnuclick As mnuSupportClick)
        Try
            Me.endAnimationMain_Next = False
            Me.endAnimationMain_Current = False
            Me._mse_light_intensity = -1
            Me.Invalidate()

        Catch ex As Exception
        End Try
    End Sub

#End Region

End Class
