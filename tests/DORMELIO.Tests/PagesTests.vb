''' <summary>
''' The Devices and Options pages: what the user changes on a page and saves with its own save label is
''' what the service stand-in gives back at the next login. The stand-in is hosted in this process where
''' the program's configuration sends its calls, over a copy of its data; each page sits on the main
''' window of the logged-in user, as the window's menus place it.
''' </summary>
<Collection("The service on the configured address")>
Public Class PagesTests
    Implements IClassFixture(Of ServiceFixture), IDisposable

    Private ReadOnly _main As New mse_Main_1024(Login())

    Public Sub New(service As ServiceFixture)
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        _main.Dispose()
    End Sub

    ''' <summary>The page on the main window, showing the user's values.</summary>
    Private Function Open(Of T As UserControl)(page As T) As T
        _main.Controls.Add(page)
        CObj(page).InitClientValues()
        Return page
    End Function

    ''' <summary>The user clicking the page's labels in turn (the tiles of the skins page take the mouse down).</summary>
    Private Shared Sub Click(page As Control, ParamArray labels As String())
        For Each label In labels
            Dim target As Control = page.Controls.Find(label, True).Single()
            If TypeOf target Is mse_skin_select Then
                GetType(Control).GetMethod("OnMouseDown", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(target, {New MouseEventArgs(MouseButtons.Left, 1, 0, 0, 0)})
            Else
                ServiceHelpers.Click(target)
            End If
        Next
    End Sub

    <Fact>
    Public Sub DevicesChangedOnTheDevicesPagesComeBack()
        Dim client As New MseService.WebServiceSoapClient()
        Dim keyboards = Open(New mse_main_devices With {.mseKeyboards = client.getMseSupportedKeyboards(_main.clientUser)})
        Click(keyboards, "Layout_value", "button_save")
        Dim mice = Open(New mse_main_devices_mouse With {.mseMice = client.getMseSupportedMice(_main.clientUser)})
        Click(mice, "isLeftHandled_value", "YInverted_value", "button_save")
        ' The arrow takes the next pad once the first one has slid in; the pad saved is the one shown and marked selected.
        Dim pads = Open(New mse_main_devices_pad With {.msePads = client.getMseSupportedPads(_main.clientUser)})
        Dim shown As Control = pads.Controls.Find("Name_value", True).Single()
        Dim timeout = Date.Now.AddSeconds(20)
        Do While shown.Text = "Standard mouse pad" AndAlso Date.Now < timeout
            Application.DoEvents()
            Click(pads, "RightArrow")
        Loop
        Click(pads, "isLightEnabled_value", "isSelected_value", "button_save")
        client.Close()

        With LogIn().mseUserDevices(0)
            Assert.Equal("US", .Keyboard_Layout)
            Assert.True(.Mouse_isLeftHandled)
            Assert.True(.Mouse_YInverted)
            Assert.False(.Mouse_XInverted)
            Assert.Equal(2, .IdSupportedPad)
            Assert.True(.Pad_LightEnabled)
        End With
    End Sub

    ''' <summary>A mouse browsed to but not marked selected stays unsaved; the setting changed beside it is saved.</summary>
    <Fact>
    Public Sub ASettingSavedBesideAnotherMouseKeepsTheUsersMouse()
        Dim mouse As Integer = _main.clientUser.mseUserDevices(0).IdSupportedMouse
        Dim client As New MseService.WebServiceSoapClient()
        Dim mice = Open(New mse_main_devices_mouse With {.mseMice = client.getMseSupportedMice(_main.clientUser)})
        client.Close()
        Dim shown As Control = mice.Controls.Find("Name_value", True).Single()
        Dim timeout = Date.Now.AddSeconds(20)
        Do While shown.Text = "Standard mouse" AndAlso Date.Now < timeout
            Application.DoEvents()
            Click(mice, "RightArrow")
        Loop
        Click(mice, "isLightEnabled_value", "button_save")

        With LogIn().mseUserDevices(0)
            Assert.Equal(mouse, .IdSupportedMouse)
            Assert.True(.Mouse_LightEnabled)
        End With
    End Sub

    <Fact>
    Public Sub GeneralOptionsChangedComeBack()
        Dim page = Open(New mse_main_options)
        Click(page, "Keyb_Antighost_value", "SoundMacro_value", "MacroFX_value", "UserInfo_value")
        CObj(page.Controls.Find("KeyboardDelay_value", True).Single()).numericValue = 25
        Click(page, "button_save")

        With LogIn().mseUserSettings(0)
            Assert.True(.Common_Keyb_AntiGhost)
            Assert.False(.Sound_Macro)
            Assert.Equal(enumSoundMacroFX.sound_2, CType(.Sound_MacroFX, enumSoundMacroFX))
            Assert.Equal(_UserInfo.email, CType(.Login_UserInfo, _UserInfo))
            Assert.Equal(25, .Common_Keyb_Delay)
        End With
        Assert.Equal("demo@example.org", _main.Controls.Find("lblUsernameValue", True).Single().Text)
    End Sub

    <Fact>
    Public Sub DisplayOptionsChangedComeBack()
        Dim page = Open(New mse_main_options_display)
        Click(page, "AlwaysonTop_main_value", "Position_live_value", "StartPosition_live_value", "button_save")

        With LogIn().mseUserSettings(0)
            Assert.True(.Display_Main_AlwaysonTop)
            Assert.Equal(position_option.auto, CType(.Display_Live_Position, position_option))
            Assert.Equal(mse_screen_position.topright, CType(.Display_Live_StartPosition, mse_screen_position))
        End With
    End Sub

    ''' <summary>The display settings take effect when the windows open: the main window on top, the live window at its corner.</summary>
    <Fact>
    Public Sub TheMainWindowOpensOnTopAndTheLiveWindowAtItsCorner()
        Dim user = Login()
        With user.mseUserSettings(0)
            .Display_Main_AlwaysonTop = True
            .Display_Live_Position = position_option.manual
            .Display_Live_Screen = 1
            .Display_Live_StartPosition = mse_screen_position.bottomleft
        End With
        Using main As New mse_Main_1024(user), live As New mse_main_Live_PUBG(user)
            main.Show()
            live.Show()
            Assert.True(main.TopMost)
            Dim area As Rectangle = Screen.PrimaryScreen.WorkingArea
            Assert.Equal(New Point(area.Left, area.Bottom - live.Height), live.Location)
        End Using
    End Sub

    <Fact>
    Public Sub LiveOptionsChangedComeBack()
        Dim page = Open(New mse_main_options_live)
        Click(page, "ingameonly_value", "dockposition_value")
        CObj(page.Controls.Find("gamesize_value", True).Single()).numericValue = 80
        Click(page, "button_save")

        With LogIn().mseUserSettings(0)
            Assert.True(.Live_InGame)
            Assert.Equal(mse_config_position.left, CType(.Live_DockPosition, mse_config_position))
            Assert.Equal(80, .Live_GameSize)
        End With
    End Sub

    ''' <summary>A preset skin is the user's choice of look; saving one changes nothing else of the user's.</summary>
    <Fact>
    Public Sub ASkinChosenOnTheSkinsPageComesBackAndReskinsTheMainWindow()
        Dim page = Open(New mse_main_options_skins)
        Click(page, "skinGold", "randomizecolor_value", "button_save")

        With LogIn().mseUserSettings(0)
            Assert.Equal(Mse_LocalDB.mse_Skin_Subscription.gold, CType(.Skin_Subscription, Mse_LocalDB.mse_Skin_Subscription))
            Assert.Equal(Mse_LocalDB.mse_Type_Skin.skins, CType(.Skin_Type, Mse_LocalDB.mse_Type_Skin))
            Assert.True(.Skin_RandomizeColor)
        End With
        Assert.Equal(Mse_LocalDB.mse_Skin_Subscription.gold, CType(_main, mse_interface_common_form).mse_skin_subscription)
    End Sub

    ''' <summary>The password entry: Cancel slides the button back, and a click on it before it is home saves nothing.</summary>
    <Fact>
    Public Sub AnEntryCancelledIsNotSavedByAClickOnTheButtonSlidingHome()
        Dim entry As New mse_textbox
        _main.Controls.Add(entry)
        Dim saves As Integer = 0
        AddHandler entry.SaveValue, Sub() saves += 1
        Click(entry, "btnAction")
        Assert.True(Eventually(Function() entry.Controls.Find("btnAction", True).Single().Text = "Accept"))
        Click(entry, "btnCancel", "btnAction")
        Assert.Equal(0, saves)
    End Sub

End Class
