''' <summary>
''' The PUBG key-binding page: the action, movement and debug panels with the user's game keys and
''' their colours. The panels read the bindings from _msePUBGKeyBinding; their key labels open the
''' on-screen keyboard with every key the user has bound (_HighLightedKey). A changed key is saved
''' at once; a changed colour shows SAVE, which saves through UpdatemsePUBGKeyBinding.
''' </summary>
Public Class mse_submain_KeyBinding_PUBG
    Inherits System.Windows.Forms.UserControl

    Public _msePUBGKeyBinding As MseService.msePUBGKeyBindingDto
    ''' <summary>Every key the user has bound, one entry a key code, shared with the panels' key labels.</summary>
    Public _HighLightedKey As New List(Of mseKeyboard_Key)
    ''' <summary>True while the panels are filled, so their events are not taken for edits.</summary>
    Private _loading As Boolean

    Friend WithEvents Mse_control_Keybinding_action1 As New mse_control_Keybinding_action_PUBG With {.Location = New Point(48, 8)}
    Friend WithEvents Mse_control_Keybinding_wasd1 As New mse_control_Keybinding_wasd_PUBG With {.Location = New Point(502, 73)}
    Friend WithEvents Mse_control_Keybinding_debug1 As New mse_control_Keybinding_debug_PUBG With {.Location = New Point(502, 301)}
    Friend WithEvents button_save As New mseLabel With {.Name = "button_save", .Text = "SAVE", .Location = New Point(855, 17), .Size = New Size(78, 44),
                                                        .Font = New Font("Vermin Vibes", 18.0!), .ForeColor = Color.White, .Glow = 12,
                                                        .GlowColor = Color.DarkRed, .ShadowColor = Color.Black, .ShadowOffset = New Point(6, 6),
                                                        .ShadowState = True, .Cursor = Cursors.Hand}

    Public Sub New()
        Controls.AddRange({Mse_control_Keybinding_action1, Mse_control_Keybinding_wasd1, Mse_control_Keybinding_debug1, button_save})
        Size = New Size(950, 540)
        BackColor = Color.Transparent
        ' Nothing shows before EndMainAnimation has filled the panels.
        For Each c As Control In Controls
            c.Visible = False
        Next
    End Sub

    Private ReadOnly Property Panels As Control()
        Get
            Return {Mse_control_Keybinding_action1, Mse_control_Keybinding_wasd1, Mse_control_Keybinding_debug1}
        End Get
    End Property

    ''' <summary>Each panel's colour and key, with the binding fields they stand for (Crouch: Crouch_Color, Crouch_Color_ON, Crouch_Key).</summary>
    Private ReadOnly Property Bindings As (Color As mse_small_colorpicker, Key As mse_control_keylabel, Field As String)()
        Get
            Dim a = Mse_control_Keybinding_action1, w = Mse_control_Keybinding_wasd1, d = Mse_control_Keybinding_debug1
            Return {(a.crouch_color, a.crouch_key, "Crouch"), (a.prone_color, a.prone_key, "Prone"), (a.reload_color, a.reload_key, "Reload"),
                    (a.actionuse_color, a.actionuse_key, "EAction"), (a.scoreboard_color, a.scoreboard_key, "ScoreBoard"), (a.menu_color, a.menu_key, "Menu"),
                    (a.switch_color, a.switch_key, "FireMode"), (a.walk_color, a.walk_key, "Walk"), (a.jump_color, a.jump_key, "Jump"),
                    (w.foward_color, w.foward_key, "Foward"), (w.backward_color, w.backward_key, "Backward"), (w.left_color, w.left_key, "StrafeLeft"),
                    (w.right_color, w.right_key, "StrafeRight"), (d.open_color, d.open_key, "Debug"), (d.modifier_color, d.modifier_key, "Debug_Modifier"),
                    (d.close_color, d.close_key, "Debug_Close")}
        End Get
    End Property

    ''' <summary>
    ''' Once the page is in place: the panels in the main window's skin, filled with the user's
    ''' bindings from the service.
    ''' </summary>
    Public Sub EndMainAnimation()
        Try
            Dim mainForm As mse_Main_1024 = DirectCast(ParentForm, mse_Main_1024)
            For Each _panel As Object In Panels
                _panel._mse_BottomLeft_Corner = mainForm._mse_skin_main_LBCorner
                _panel._mse_BottomRight_Corner = mainForm._mse_skin_main_RBCorner
                _panel._mse_TopLeft_Corner = mainForm._mse_skin_main_LTCorner
                _panel._mse_TopRight_Corner = mainForm._mse_skin_main_RTCorner
            Next
            LoadHighLightedKeys()
            For Each c As Control In Controls
                c.Visible = True
            Next
            button_save.Visible = False
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' The bindings, and every other key the user has bound for PUBG (classes, loadouts, options,
    ''' sub-macros), from the service; the panels then show the bindings.
    ''' </summary>
    Private Sub LoadHighLightedKeys()
        Dim ws As MseService.WebServiceSoapClient = Nothing
        Try
            _loading = True
            ws = New MseService.WebServiceSoapClient
            Dim user As MseService.mseUserDto = DirectCast(ParentForm, mse_Main_1024).clientUser
            _msePUBGKeyBinding = ws.getmsePUBGKeyBinding(user)
            _HighLightedKey.Clear()
            mse_main_Configure_PUBG.AddHighLightedKeys(Me, ws.getmsePUBGProfile(user), ws.getmsePUBGMacro(user), _msePUBGKeyBinding, ws.getmsePUBGUserOption(user),
                                                       ws.getmsePUBGBunnyHopMacro(user), ws.getmsePUBGTurnMacro(user))
            ws.Close()
            For Each _panel As Object In Panels
                For Each _label In CType(_panel, Control).Controls.OfType(Of mse_control_keylabel)
                    _label._KeyHighlighted = _HighLightedKey
                Next
                _panel.InitClientValues()
            Next
        Catch ex As Exception
            If ws IsNot Nothing Then ws.Abort()
        Finally
            _loading = False
        End Try
    End Sub

    ''' <summary>A bound key; the first binding of a key code is the one listed.</summary>
    Public Sub AddHighLightedKey(ByVal _key As mseKeyboard_Key)
        If Not _HighLightedKey.Any(Function(k) k.msekeyCode = _key.msekeyCode) Then _HighLightedKey.Add(_key)
    End Sub

    ''' <summary>
    ''' Every panel's colour, on-state and key into the bindings, sent whole to the service; SAVE
    ''' goes on success and reads ERROR on a refusal. True when the service took them.
    ''' </summary>
    Public Function SaveKeyBinding() As Boolean
        Dim ws As MseService.WebServiceSoapClient = Nothing
        Try
            For Each _binding In Bindings
                CallByName(_msePUBGKeyBinding, _binding.Field & "_Color", CallType.Let, _binding.Color.numericValue)
                CallByName(_msePUBGKeyBinding, _binding.Field & "_Color_ON", CallType.Let, _binding.Color._stateON)
                CallByName(_msePUBGKeyBinding, _binding.Field & "_Key", CallType.Let, CInt(_binding.Key.key))
            Next
            ws = New MseService.WebServiceSoapClient
            Dim _saved As Boolean = ws.UpdatemsePUBGKeyBinding(DirectCast(ParentForm, mse_Main_1024).clientUser, _msePUBGKeyBinding)
            ws.Close()
            button_save.Visible = Not _saved
            If Not _saved Then button_save.Text = "ERROR"
            Return _saved
        Catch ex As Exception
            If ws IsNot Nothing Then ws.Abort()
            Return False
        End Try
    End Function

    ''' <summary>A key change is saved at once, and the list of bound keys follows.</summary>
    Private Sub Panel_Key_Changed(_key As Keys) Handles Mse_control_Keybinding_action1.Key_Changed, Mse_control_Keybinding_wasd1.Key_Changed, Mse_control_Keybinding_debug1.Key_Changed
        If Not _loading AndAlso SaveKeyBinding() Then LoadHighLightedKeys()
    End Sub

    Private Sub Panel_value_changed(sender As mse_small_colorpicker) Handles Mse_control_Keybinding_action1.value_changed, Mse_control_Keybinding_wasd1.value_changed, Mse_control_Keybinding_debug1.value_changed
        If Not _loading Then button_save.Visible = True
    End Sub

    ''' <summary>The label that captured a key draws from the current list again.</summary>
    Private Sub Panel_Capture_End(_sender As mse_control_keylabel) Handles Mse_control_Keybinding_action1.Capture_End, Mse_control_Keybinding_wasd1.Capture_End, Mse_control_Keybinding_debug1.Capture_End
        _sender._KeyHighlighted = _HighLightedKey
    End Sub

    Private Sub button_save_Click(sender As Object, e As EventArgs) Handles button_save.Click
        Try
            If DirectCast(ParentForm, mse_Main_1024).clientUser.mseUserSettings(0).Sound_Interface Then Mse_LocalDB.AudioProvider.Sound.PlayResource("click", False)
            If button_save.Text = "SAVE" AndAlso SaveKeyBinding() Then LoadHighLightedKeys()
        Catch ex As Exception
        End Try
    End Sub

    Private Sub button_save_MouseLeave(sender As Object, e As EventArgs) Handles button_save.MouseLeave
        button_save.Text = "SAVE"
    End Sub

End Class
