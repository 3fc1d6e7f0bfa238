Imports System.Collections.Generic
Imports System.Drawing
Imports System.Windows.Forms
Imports DORMELIO.MseService
Imports DORMELIO.Core.TreatmentString

Partial Public Class mse_Main_1024
    Inherits System.Windows.Forms.Form
    Implements DORMELIO.mse_interface_common_form

#Region "Declaration Menu"

#End Region

#Region "New Protected"

#End Region

#Region "Public Variables"


#End Region
    Private Sub TimerAnimationSubMenu_Tick(sender As Object, e As EventArgs) Handles TimerAnimationSubMenu.Tick

        Try

            TimerAnimationSubMenu.Stop()
            If currentdirectionSubMenu = MoveDirection.downToup Then

                If Not _ActiveSubMenu Is Nothing Then

                    If ((_ActiveSubMenu.Location.Y + speedSubMenu) > (SubMenuY - speedSubMenu)) And speedSubMenu <> 1 Then
                        speedSubMenu = 1
                    Else
                        If _ActiveSubMenu.Location.Y < SubMenuY Then
                            _ActiveSubMenu.Location = New Point(_ActiveSubMenu.Location.X, _ActiveSubMenu.Location.Y + speedSubMenu)
                        Else
                            If _ActiveSubMenu.GetType Is GetType(mse_main_menuDatabase) Then
                                CType(_ActiveSubMenu, mse_main_menuDatabase).ShowMenuHighLight()
                            ElseIf _ActiveSubMenu.GetType Is GetType(mse_main_menuDevices) Then
                                CType(_ActiveSubMenu, mse_main_menuDevices).ShowMenuHighLight()
                            ElseIf _ActiveSubMenu.GetType Is GetType(mse_main_menuOptions) Then
                                CType(_ActiveSubMenu, mse_main_menuOptions).ShowMenuHighLight()
                            ElseIf _ActiveSubMenu.GetType Is GetType(mse_main_menuSupport) Then
                                CType(_ActiveSubMenu, mse_main_menuSupport).ShowMenuHighLight()
                            ElseIf _ActiveSubMenu.GetType Is GetType(mse_main_menuSubscription) Then
                                CType(_ActiveSubMenu, mse_main_menuSubscription).ShowMenuHighLight()
                            ElseIf _ActiveSubMenu.GetType Is GetType(mse_main_menuConfigureGame_BF1) Then
                                CType(_ActiveSubMenu, mse_main_menuConfigureGame_BF1).ShowMenuHighLight()
                            ElseIf _ActiveSubMenu.GetType Is GetType(mse_main_menuConfigureGame_CSGO) Then
                                CType(_ActiveSubMenu, mse_main_menuConfigureGame_CSGO).ShowMenuHighLight()
                            ElseIf _ActiveSubMenu.GetType Is GetType(mse_main_menuConfigureGame_BF4) Then
                                CType(_ActiveSubMenu, mse_main_menuConfigureGame_BF4).ShowMenuHighLight()
                            ElseIf _ActiveSubMenu.GetType Is GetType(mse_main_menuConfigureGame_BF3) Then
                                CType(_ActiveSubMenu, mse_main_menuConfigureGame_BF3).ShowMenuHighLight()
                            ElseIf _ActiveSubMenu.GetType Is GetType(mse_main_menuConfigureGame_PUBG) Then
                                CType(_ActiveSubMenu, mse_main_menuConfigureGame_PUBG).ShowMenuHighLight()
                            End If


                            EndAnimationSubMenuUp = True
                        End If

                    End If

                Else
                    EndAnimationSubMenuUp = True
                End If

                If Not EndAnimationSubMenuUp Then
                    TimerAnimationSubMenu.Start()
                End If
            ElseIf currentdirectionSubMenu = MoveDirection.upTodown Then

                If Not _OldSubMenu Is Nothing Then

                    If _OldSubMenu.Location.Y > (_OldSubMenu.Height * -1) Then
                        _OldSubMenu.Location = New Point(_OldSubMenu.Location.X, _OldSubMenu.Location.Y - speedSubMenu)
                    Else
                        mse_main_subMenu_container.Controls.Remove(_OldSubMenu)
                        If _OldSubMenu.GetType Is GetType(mse_main_menuDatabase) Then
                            RemoveHandler _local_subMenu_Database.Menu_Click, New mse_main_menuDatabase.Menu_ClickEventHandler(AddressOf _local_subMenu_Database_Menu_Click)
                            RemoveHandler _local_subMenu_Database.Menu_Clicked, New mse_main_menuDatabase.Menu_ClickedEventHandler(AddressOf _local_subMenu_Database_Menu_Clicked)
                        ElseIf _OldSubMenu.GetType Is GetType(mse_main_menuDevices) Then
                            RemoveHandler _local_subMenu_Devices.Menu_Click, New mse_main_menuDevices.Menu_ClickEventHandler(AddressOf _local_subMenu_Devices_Menu_Click)
                            RemoveHandler _local_subMenu_Devices.Menu_Clicked, New mse_main_menuDevices.Menu_ClickedEventHandler(AddressOf _local_subMenu_Devices_Menu_Clicked)
                        ElseIf _OldSubMenu.GetType Is GetType(mse_main_menuOptions) Then
                            RemoveHandler _local_subMenu_Options.Menu_Click, New mse_main_menuOptions.Menu_ClickEventHandler(AddressOf _local_subMenu_Options_Menu_Click)
                            RemoveHandler _local_subMenu_Options.Menu_Clicked, New mse_main_menuOptions.Menu_ClickedEventHandler(AddressOf _local_subMenu_Options_Menu_Clicked)
                        ElseIf _OldSubMenu.GetType Is GetType(mse_main_menuSupport) Then
                            RemoveHandler _local_subMenu_Support.Menu_Click, New mse_main_menuSupport.Menu_ClickEventHandler(AddressOf _local_subMenu_Support_Menu_Click)
                            RemoveHandler _local_subMenu_Support.Menu_Clicked, New mse_main_menuSupport.Menu_ClickedEventHandler(AddressOf _local_subMenu_Support_Menu_Clicked)
                        ElseIf _OldSubMenu.GetType Is GetType(mse_main_menuSubscription) Then
                            RemoveHandler _local_subMenu_Subscription.Menu_Click, New mse_main_menuSubscription.Menu_ClickEventHandler(AddressOf _local_subMenu_Subscription_Menu_Click)
                            RemoveHandler _local_subMenu_Subscription.Menu_Clicked, New mse_main_menuSubscription.Menu_ClickedEventHandler(AddressOf _local_subMenu_Subscription_Menu_Clicked)
                        ElseIf _OldSubMenu.GetType Is GetType(mse_main_menuConfigureGame_BF1) Then
                            RemoveHandler _local_subMenu_Configure_BF1.Menu_Click, New mse_main_menuConfigureGame_BF1.Menu_ClickEventHandler(AddressOf _local_subMenu_Configure_BF1_Menu_Click)
                            RemoveHandler _local_subMenu_Configure_BF1.Menu_Clicked, New mse_main_menuConfigureGame_BF1.Menu_ClickedEventHandler(AddressOf _local_subMenu_Configure_BF1_Menu_Clicked)
                        ElseIf _OldSubMenu.GetType Is GetType(mse_main_menuConfigureGame_CSGO) Then
                            RemoveHandler _local_subMenu_Configure_CSGO.Menu_Click, New mse_main_menuConfigureGame_CSGO.Menu_ClickEventHandler(AddressOf _local_subMenu_Configure_CSGO_Menu_Click)
                            RemoveHandler _local_subMenu_Configure_CSGO.Menu_Clicked, New mse_main_menuConfigureGame_CSGO.Menu_ClickedEventHandler(AddressOf _local_subMenu_Configure_CSGO_Menu_Clicked)
                        ElseIf _OldSubMenu.GetType Is GetType(mse_main_menuConfigureGame_BF4) Then
                            RemoveHandler _local_subMenu_Configure_BF4.Menu_Click, New mse_main_menuConfigureGame_BF4.Menu_ClickEventHandler(AddressOf _local_subMenu_Configure_BF4_Menu_Click)
                            RemoveHandler _local_subMenu_Configure_BF4.Menu_Clicked, New mse_main_menuConfigureGame_BF4.Menu_ClickedEventHandler(AddressOf _local_subMenu_Configure_BF4_Menu_Clicked)
                        ElseIf _OldSubMenu.GetType Is GetType(mse_main_menuConfigureGame_BF3) Then
                            RemoveHandler _local_subMenu_Configure_BF3.Menu_Click, New mse_main_menuConfigureGame_BF3.Menu_ClickEventHandler(AddressOf _local_subMenu_Configure_BF3_Menu_Click)
                            RemoveHandler _local_subMenu_Configure_BF3.Menu_Clicked, New mse_main_menuConfigureGame_BF3.Menu_ClickedEventHandler(AddressOf _local_subMenu_Configure_BF3_Menu_Clicked)
                        ElseIf _OldSubMenu.GetType Is GetType(mse_main_menuConfigureGame_PUBG) Then
                            RemoveHandler _local_subMenu_Configure_PUBG.Menu_Click, New mse_main_menuConfigureGame_PUBG.Menu_ClickEventHandler(AddressOf _local_subMenu_Configure_PUBG_Menu_Click)
                            RemoveHandler _local_subMenu_Configure_PUBG.Menu_Clicked, New mse_main_menuConfigureGame_PUBG.Menu_ClickedEventHandler(AddressOf _local_subMenu_Configure_PUBG_Menu_Clicked)
                        End If
                        _OldSubMenu.Dispose()
                        _OldSubMenu = Nothing
                        PlayAnimationSubMenu(MoveDirection.downToup)
                        EndAnimationSubMenuDown = True
                        mse_light_intensity = 0
                        Invalidate()
                    End If
                Else
                    EndAnimationSubMenuDown = True
                End If

                If Not EndAnimationSubMenuDown Then
                    TimerAnimationSubMenu.Start()
                End If
            End If


        Catch ex As Exception

        End Try

    End Sub
    Private Sub PlayAnimationMain()

        Try
            mainspeed = 200
            endAnimationMain_Next = False
            endAnimationMain_Current = False
            TimerAnimationMain.Interval = 1
            TimerAnimationMain.Start()
        Catch ex As Exception

        End Try

    End Sub
    Private Sub TimerAnimationMain_Tick(sender As Object, e As EventArgs) Handles TimerAnimationMain.Tick
        Try
            TimerAnimationMain.Stop()
            If isnewMain Then

                If Not NextMain Is Nothing Then

                    If NextMain.Location.X - mainspeed < _CenterPosition + mainspeed And mainspeed <> 1 Then
                        mainspeed /= 2
                    End If

                    If NextMain.Location.X > _CenterPosition Then
                        NextMain.Location = New Point(NextMain.Location.X - mainspeed, _CenterPosition)
                    Else
                        endAnimationMain_Next = True
                        CurrentMain = NextMain
                        If CurrentMain.GetType Is GetType(mse_main_database) Then

                            AddHandler CType(CurrentMain, mse_main_database).GoLive, New mse_main_database.GoLiveEventHandler(AddressOf mse_GoLive)
                            AddHandler CType(CurrentMain, mse_main_database).ConfigureGame, New mse_main_database.ConfigureGameEventHandler(AddressOf mse_ConfigureGame)
                            AddHandler CType(CurrentMain, mse_main_database).StartLive, New mse_main_database.StartLiveEventHandler(AddressOf mse_StartLive)

                        ElseIf CurrentMain.GetType Is GetType(mse_main_Configure_BF1) Then
                            CType(CurrentMain, mse_main_Configure_BF1).EndMainAnimation()
                            CType(CurrentMain, mse_main_Configure_BF1).initClass()
                        ElseIf CurrentMain.GetType Is GetType(mse_submain_KeyBinding_BF1) Then
                            CType(CurrentMain, mse_submain_KeyBinding_BF1).EndMainAnimation()
                        ElseIf CurrentMain.GetType Is GetType(mse_submain_KeySubMacro_BF1) Then
                            CType(CurrentMain, mse_submain_KeySubMacro_BF1).EndMainAnimation()
                        ElseIf CurrentMain.GetType Is GetType(mse_submain_Options_BF1) Then
                            CType(CurrentMain, mse_submain_Options_BF1).EndMainAnimation()
                        ElseIf CurrentMain.GetType Is GetType(mse_submain_Configure_BF1) Then
                            CType(CurrentMain, mse_submain_Configure_BF1).EndMainAnimation()

                        ElseIf CurrentMain.GetType Is GetType(mse_main_Configure_CSGO) Then
                            CType(CurrentMain, mse_main_Configure_CSGO).EndMainAnimation()
                            CType(CurrentMain, mse_main_Configure_CSGO).initClass()
                        ElseIf CurrentMain.GetType Is GetType(mse_submain_KeyBinding_CSGO) Then
                            CType(CurrentMain, mse_submain_KeyBinding_CSGO).EndMainAnimation()
                        ElseIf CurrentMain.GetType Is GetType(mse_submain_KeySubMacro_CSGO) Then
                            CType(CurrentMain, mse_submain_KeySubMacro_CSGO).EndMainAnimation()
                        ElseIf CurrentMain.GetType Is GetType(mse_submain_Options_CSGO) Then
                            CType(CurrentMain, mse_submain_Options_CSGO).EndMainAnimation()
                        ElseIf CurrentMain.GetType Is GetType(mse_submain_Configure_CSGO) Then
                            CType(CurrentMain, mse_submain_Configure_CSGO).EndMainAnimation()

                        ElseIf CurrentMain.GetType Is GetType(mse_main_Configure_BF4) Then
                            CType(CurrentMain, mse_main_Configure_BF4).EndMainAnimation()
                            CType(CurrentMain, mse_main_Configure_BF4).initClass()
                        ElseIf CurrentMain.GetType Is GetType(mse_submain_KeyBinding_BF4) Then
                            CType(CurrentMain, mse_submain_KeyBinding_BF4).EndMainAnimation()
                        ElseIf CurrentMain.GetType Is GetType(mse_submain_KeySubMacro_BF4) Then
                            CType(CurrentMain, mse_submain_KeySubMacro_BF4).EndMainAnimation()
                        ElseIf CurrentMain.GetType Is GetType(mse_submain_Options_BF4) Then
                            CType(CurrentMain, mse_submain_Options_BF4).EndMainAnimation()
                        ElseIf CurrentMain.GetType Is GetType(mse_submain_Configure_BF4) Then
                            CType(CurrentMain, mse_submain_Configure_BF4).EndMainAnimation()

                        ElseIf CurrentMain.GetType Is GetType(mse_main_Configure_BF3) Then
                            CType(CurrentMain, mse_main_Configure_BF3).EndMainAnimation()
                            CType(CurrentMain, mse_main_Configure_BF3).initClass()
                        ElseIf CurrentMain.GetType Is GetType(mse_submain_KeyBinding_BF3) Then
                            CType(CurrentMain, mse_submain_KeyBinding_BF3).EndMainAnimation()
                        ElseIf CurrentMain.GetType Is GetType(mse_submain_KeySubMacro_BF3) Then
                            CType(CurrentMain, mse_submain_KeySubMacro_BF3).EndMainAnimation()
                        ElseIf CurrentMain.GetType Is GetType(mse_submain_Options_BF3) Then
                            CType(CurrentMain, mse_submain_Options_BF3).EndMainAnimation()
                        ElseIf CurrentMain.GetType Is GetType(mse_submain_Configure_BF3) Then
                            CType(CurrentMain, mse_submain_Configure_BF3).EndMainAnimation()
                        ElseIf CurrentMain.GetType Is GetType(mse_main_Configure_PUBG) Then
                            CType(CurrentMain, mse_main_Configure_PUBG).EndMainAnimation()
                            CType(CurrentMain, mse_main_Configure_PUBG).initClass()
                        ElseIf CurrentMain.GetType Is GetType(mse_submain_KeyBinding_PUBG) Then
                            CType(CurrentMain, mse_submain_KeyBinding_PUBG).EndMainAnimation()
                        ElseIf CurrentMain.GetType Is GetType(mse_submain_KeySubMacro_PUBG) Then
                            CType(CurrentMain, mse_submain_KeySubMacro_PUBG).EndMainAnimation()
                        ElseIf CurrentMain.GetType Is GetType(mse_submain_Options_PUBG) Then
                            CType(CurrentMain, mse_submain_Options_PUBG).EndMainAnimation()
                        ElseIf CurrentMain.GetType Is GetType(mse_submain_Configure_PUBG) Then
                            CType(CurrentMain, mse_submain_Configure_PUBG).EndMainAnimation()

                        End If

                    End If

                Else
                    endAnimationMain_Next = True
                End If

                If endAnimationMain_Next Then
                    TimerAnimationMain.Stop()
                    _mse_light_intensity = 0
                    Invalidate()
                Else
                    TimerAnimationMain.Start()
                End If

            Else
                If Not CurrentMain Is Nothing Then

                    If CurrentMain.Location.X > _LeftPosition Then

                        CurrentMain.Location = New Point(CurrentMain.Location.X - mainspeed, _CenterPosition)
                    Else
                        endAnimationMain_Current = True
                    End If

                    If endAnimationMain_Current Then
                        TimerAnimationMain.Stop()
                        mse_MainBody_container.Controls.Remove(CurrentMain)
                        If CurrentMain.GetType Is GetType(mse_main_database) Then
                            RemoveHandler CType(CurrentMain, mse_main_database).GoLive, New mse_main_database.GoLiveEventHandler(AddressOf mse_GoLive)
                            RemoveHandler CType(CurrentMain, mse_main_database).ConfigureGame, New mse_main_database.ConfigureGameEventHandler(AddressOf mse_ConfigureGame)
                            RemoveHandler CType(CurrentMain, mse_main_database).StartLive, New mse_main_database.StartLiveEventHandler(AddressOf mse_StartLive)
                        End If
                        CurrentMain = Nothing
                        isnewMain = True
                        PlayAnimationMain()
                    Else
                        TimerAnimationMain.Start()
                    End If
                Else
                    endAnimationMain_Current = True
                End If

            End If


        Catch ex As Exception

        End Try

    End Sub

    Public Sub InitCornerButtons()

        Try


            With Mse_control_CloseButton1
                .mse_skin_type = mse_skin_type
                .mse_skin_subscription = mse_skin_subscription
                .mse_skin_Custom = mse_skin_Custom
                .mse_light_color = mse_light_color
            End With

            With Mse_control_MinimizeButton1
                .mse_skin_type = mse_skin_type
                .mse_skin_subscription = mse_skin_subscription
                .mse_skin_Custom = mse_skin_Custom
                .mse_light_color = mse_light_color
            End With

            With Mse_control_MultiScreenButton1
                .mse_skin_type = mse_skin_type
                .mse_skin_subscription = mse_skin_subscription
                .mse_skin_Custom = mse_skin_Custom
                .mse_light_color = mse_light_color
            End With

            With Mse_control_sound1
                .mse_skin_type = mse_skin_type
                .mse_skin_subscription = mse_skin_subscription
                .mse_skin_Custom = mse_skin_Custom
                .mse_light_color = mse_light_color
                .PressedButton = _clientuser.mseUserSettings.Item(0).Sound_Interface
            End With

            Mse_control_CloseButton1.PlayAnimation(AnimationMode.showTohide, 30)
            Mse_control_MinimizeButton1.PlayAnimation(AnimationMode.showTohide, 30)
            Mse_control_MultiScreenButton1.PlayAnimation(AnimationMode.showTohide, 30)
            Mse_control_sound1.PlayAnimation(AnimationMode.showTohide, 30)

        Catch ex As Exception

        End Try

    End Sub

    Private Sub Mse_control_MultiScreenButton1_ImageButton_Click(sender As Object, e As EventArgs) Handles Mse_control_MultiScreenButton1.ImageButton_Click
        Try
            Try
                Dim CurrentScreen = Screen.FromControl(Me)
                If CurrentScreen.Primary Then
                    Me.Location = New Point((Screen.AllScreens(1).WorkingArea.Width - Me.Width) / 2, (Screen.AllScreens(1).WorkingArea.Height - Me.Height) / 2)
                    Me.Location += Screen.AllScreens(1).Bounds.Location
                    Core.Mouse.Move(Me.Location.X + MarginPositionMousex, Me.Location.Y + Me.Height - MarginPositionMousex)
                Else
                    Me.Location = New Point((Screen.PrimaryScreen.WorkingArea.Width - Me.Width) / 2, (Screen.PrimaryScreen.WorkingArea.Height - Me.Height) / 2)
                    Core.Mouse.Move(Me.Location.X + MarginPositionMousex, Me.Location.Y + Me.Height - MarginPositionMousex)
                End If
            Catch ex As Exception

            End Try
        Catch ex As Exception

        End Try

    End Sub

    Private Sub Mse_control_MinimizeButton1_ImageButton_Click(sender As Object, e As EventArgs) Handles Mse_control_MinimizeButton1.ImageButton_Click

        Try
            Me.WindowState = FormWindowState.Minimized
        Catch ex As Exception

        End Try

    End Sub

    Private Sub Mse_control_sound1_ImageButton_Click(sender As Object, e As EventArgs) Handles Mse_control_sound1.ImageButton_Click
        Try
            _clientuser.mseUserSettings.Item(0).Sound_Interface = Mse_control_sound1.PressedButton
        Catch ex As Exception

        End Try

    End Sub

End Class
