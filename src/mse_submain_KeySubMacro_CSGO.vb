Imports Mse_LocalDB

''' <summary>
''' The Sub Macros page of CSGO: four panels with the keys and colours of the macro modes
''' (normal, bursted, auto-burst 1 and 2, expert, aim), the weapon slots (primary, secondary,
''' grenade, knife), the bunny-hop and turn macros, and the keyboard fire and one-key start. The
''' panels read the user's data from this page (_mseCSGOKeyBinding, _mseCSGOUserOptions,
''' _mseCSGOBunnyHopMacro, _mseCSGOTurnMacro), which EndMainAnimation loads from the service. A
''' key change is saved at once; a colour change shows SAVE.
''' </summary>
Public Class mse_submain_KeySubMacro_CSGO

    Public _mseCSGOProfiles As MseService.ArrayOfMseCSGOProfileDto
    Public _mseCSGOMacros As MseService.ArrayOfMseCSGOMacroDto
    Public _mseCSGOKeyBinding As MseService.mseCSGOKeyBindingDto
    Public _mseCSGOUserOptions As MseService.mseCSGOUserOptionDto
    Public _mseCSGOBunnyHopMacro As MseService.mseCSGOBunnyHopDto
    Public _mseCSGOTurnMacro As MseService.mseCSGOTurnMacroDto

    ''' <summary>
    ''' Every key the user bound for CSGO, handed to the panels' key labels so the capture keyboard
    ''' shows them.
    ''' </summary>
    Public _HighLightedKey As List(Of mseKeyboard_Key)

    ''' <summary>
    ''' True while the panels are filled, so their change events are not taken for the user's.
    ''' </summary>
    Private _loading As Boolean = False

    Public Sub New()
        InitializeComponent()
        BackColor = Color.Transparent
        ' Nothing shows before EndMainAnimation has filled the panels.
        For Each _control As Control In Controls
            _control.Visible = False
        Next
    End Sub

    Private ReadOnly Property Panels As Object()
        Get
            Return {Mse_control_Keybinding_submacros1, Mse_control_Keybinding_ski1, Mse_control_Keybinding_extra1, Mse_control_Keybinding_extra21}
        End Get
    End Property

    ''' <summary>
    ''' Once the page is in place: the panels in the main window's corners, with the user's data.
    ''' </summary>
    Public Sub EndMainAnimation()
        Try
            Dim mainForm As mse_Main_1024 = CType(ParentForm, mse_Main_1024)
            For Each _panel In Panels
                _panel._mse_BottomLeft_Corner = mainForm._mse_skin_main_LBCorner
                _panel._mse_BottomRight_Corner = mainForm._mse_skin_main_RBCorner
                _panel._mse_TopLeft_Corner = mainForm._mse_skin_main_LTCorner
                _panel._mse_TopRight_Corner = mainForm._mse_skin_main_RTCorner
                _panel.Visible = True
            Next
            LoadKeyBindings()
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' The user's CSGO data from the service, the bound keys for the key labels, then the panels.
    ''' </summary>
    Private Sub LoadKeyBindings()
        Dim ws As MseService.WebServiceSoapClient = Nothing
        Try
            _loading = True
            Dim clientUser As MseService.mseUserDto = CType(ParentForm, mse_Main_1024).clientUser
            ws = New MseService.WebServiceSoapClient
            _mseCSGOProfiles = ws.getmseCSGOProfile(clientUser)
            _mseCSGOMacros = ws.getmseCSGOMacro(clientUser)
            _mseCSGOKeyBinding = ws.getmseCSGOKeyBinding(clientUser)
            _mseCSGOUserOptions = ws.getmseCSGOUserOption(clientUser)
            _mseCSGOBunnyHopMacro = ws.getmseCSGOBunnyHopMacro(clientUser)
            _mseCSGOTurnMacro = ws.getmseCSGOTurnMacro(clientUser)
            ws.Close()

            _HighLightedKey = New List(Of mseKeyboard_Key)
            mse_main_Configure_CSGO.AddHighLightedKeys(Me, _mseCSGOProfiles, _mseCSGOMacros, _mseCSGOKeyBinding, _mseCSGOUserOptions, _mseCSGOBunnyHopMacro, _mseCSGOTurnMacro)

            For Each _panel In Panels
                For Each _label In CType(_panel, Control).Controls.OfType(Of mse_control_keylabel)
                    _label._KeyHighlighted = _HighLightedKey
                Next
                _panel.InitClientValues()
            Next
            button_save.Visible = False
        Catch ex As Exception
            If ws IsNot Nothing Then ws.Abort()

        Finally
            _loading = False
        End Try
    End Sub

    ''' <summary>
    ''' A bound key, as mse_main_Configure_CSGO.AddHighLightedKeys hands it; the capture keyboard a
    ''' key label opens places it on the user's layout.
    ''' </summary>
    Public Sub AddHighLightedKey(ByVal _key As mseKeyboard_Key)
        _HighLightedKey.Add(_key)
    End Sub

    ''' <summary>
    ''' Each binding the panels show: the DTO, the prefix of its _Color, _Color_ON and _Key members,
    ''' and the colour picker and key label that show them.
    ''' </summary>
    Private Function Bindings() As Object()()
        With Mse_control_Keybinding_submacros1
            Dim _submacros As Object()() = {
                New Object() {_mseCSGOUserOptions, "Macro_Normal", .normal_color, .normal_key},
                New Object() {_mseCSGOUserOptions, "Macro_NormalBurst", .bursted_color, .bursted_key},
                New Object() {_mseCSGOUserOptions, "Macro_Autoburst1", .Autoburst1_color, .Autoburst1_key},
                New Object() {_mseCSGOUserOptions, "Macro_Autoburst2", .Autoburst2_color, .Autoburst2_key},
                New Object() {_mseCSGOUserOptions, "Macro_Expert", .ExpertMacro_Color, .ExpertMacro_Key},
                New Object() {_mseCSGOUserOptions, "Macro_Aim", .AimMacro_Color, .AimMacro_Key}}
            With Mse_control_Keybinding_ski1
                Return _submacros.Concat({
                    New Object() {_mseCSGOKeyBinding, "Primary", .primary_color, .primary_key},
                    New Object() {_mseCSGOKeyBinding, "Secondary", .secondary_color, .secondary_key},
                    New Object() {_mseCSGOKeyBinding, "Grenade", .grenade_color, .grenade_key},
                    New Object() {_mseCSGOKeyBinding, "Knife", .knife_color, .knife_key},
                    New Object() {_mseCSGOBunnyHopMacro, "BunnyHop", Mse_control_Keybinding_extra1.bunnyhop_color, Mse_control_Keybinding_extra1.bunnyhop_key},
                    New Object() {_mseCSGOTurnMacro, "Turn", Mse_control_Keybinding_extra1.turn_color, Mse_control_Keybinding_extra1.turn_key},
                    New Object() {_mseCSGOUserOptions, "Keyboard_FireButton", Mse_control_Keybinding_extra21.keyboardfire_color, Mse_control_Keybinding_extra21.keyboardfire_key},
                    New Object() {_mseCSGOUserOptions, "Macro_OneKeyStart", Mse_control_Keybinding_extra21.onekeystart_color, Mse_control_Keybinding_extra21.onekeystart_key}}).ToArray
            End With
        End With
    End Function

    ''' <summary>
    ''' Copies what the panels show into the DTOs and sends them: user options, bunny hop, turn
    ''' macro, key binding, stopping at the first the service refuses. SAVE goes away when all four
    ''' were taken, otherwise it reads ERROR.
    ''' </summary>
    Public Sub SaveKeyBinding()
        Dim ws As MseService.WebServiceSoapClient = Nothing
        Try
            For Each _binding In Bindings()
                CallByName(_binding(0), _binding(1) & "_Color", CallType.Let, _binding(2).numericValue)
                CallByName(_binding(0), _binding(1) & "_Color_ON", CallType.Let, _binding(2)._stateON)
                CallByName(_binding(0), _binding(1) & "_Key", CallType.Let, CInt(_binding(3).key))
            Next
            ' The keyboard fire key works while its colour is on.
            _mseCSGOUserOptions.Keyboard_FireButton_Enabled = Mse_control_Keybinding_extra21.keyboardfire_color._stateON

            Dim clientUser As MseService.mseUserDto = CType(ParentForm, mse_Main_1024).clientUser
            ws = New MseService.WebServiceSoapClient
            If ws.UpdatemseCSGOUserOption(clientUser, _mseCSGOUserOptions) AndAlso ws.UpdatemseCSGOBunnyHop(clientUser, _mseCSGOBunnyHopMacro) AndAlso
               ws.UpdatemseCSGOTurnMacro(clientUser, _mseCSGOTurnMacro) AndAlso ws.UpdatemseCSGOKeyBinding(clientUser, _mseCSGOKeyBinding) Then
                button_save.Visible = False
            Else
                button_save.Visible = True
                button_save.Text = "ERROR"
            End If
            ws.Close()
        Catch ex As Exception
            If ws IsNot Nothing Then ws.Abort()

        End Try
    End Sub

    Private Sub button_save_Click(sender As Object, e As EventArgs) Handles button_save.Click
        Try
            If CType(ParentForm, mse_Main_1024).clientUser.mseUserSettings(0).Sound_Interface Then
                AudioProvider.Sound.PlayResource("click", False)
            End If
            If button_save.Text.ToUpper = "SAVE" Then
                SaveKeyBinding()
                If Not button_save.Visible Then LoadKeyBindings()
            End If
        Catch ex As Exception

        End Try
    End Sub

    Private Sub button_save_MouseLeave(sender As Object, e As EventArgs) Handles button_save.MouseLeave
        Try
            button_save.Text = "SAVE"
        Catch ex As Exception

        End Try
    End Sub

    Private Sub control_value_changed(sender As mse_small_colorpicker) Handles Mse_control_Keybinding_submacros1.value_changed, Mse_control_Keybinding_ski1.value_changed,
        Mse_control_Keybinding_extra1.value_changed, Mse_control_Keybinding_extra21.value_changed
        Try
            If Not _loading Then button_save.Visible = True
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' A new key is saved at once, with any colour changed before it; the panels then show what the
    ''' service holds.
    ''' </summary>
    Private Sub control_Key_Changed(_key As Keys) Handles Mse_control_Keybinding_submacros1.Key_Changed, Mse_control_Keybinding_ski1.Key_Changed,
        Mse_control_Keybinding_extra1.Key_Changed, Mse_control_Keybinding_extra21.Key_Changed
        Try
            If _loading Then Exit Sub
            SaveKeyBinding()
            If Not button_save.Visible Then LoadKeyBindings()
        Catch ex As Exception

        End Try
    End Sub

End Class
