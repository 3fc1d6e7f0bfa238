''' <summary>
''' The per-weapon macro page of a game (BF1, BF4, CSGO, PUBG), which the configure menu's Configure
''' item opens once the loadout page (mse_main_Configure_&lt;G&gt;) has a loadout in place. The game's
''' page hands Init its weapon selector, recoil graph (CSGO has none) and macro-mode controls. The
''' selector picks the weapon slot, the graph shows its weapon and the controls the loadout's
''' settings for it. Edits stay in the loadout when another slot is picked, and SAVE sends the
''' loadout through Updatemse&lt;G&gt;Macro. The game's DTOs, controls and loadout page are read
''' late-bound by member name.
''' </summary>
Public Class mse_submain_Configure
    Inherits System.Windows.Forms.UserControl

    ''' <summary>
    ''' The loadout tuned here (mse&lt;G&gt;MacroDto), the game's weapons (ArrayOfMse&lt;G&gt;WeaponDto)
    ''' and the class picked, taken from the loadout page when this page arrives beside it.
    ''' </summary>
    Public _loadoutmacro As Object
    Public _weapons As Object
    Public _selectedclass As Object
    ''' <summary>Prefix of the loadout's fields for the slot shown: the selector's label name less "Macro" ("Primary_", ...).</summary>
    Protected _slot As String = "Primary_"

    Friend WithEvents button_save As New mseLabel With {.Name = "button_save", .Text = "SAVE", .Location = New Point(700, 470), .Size = New Size(90, 39),
                                                        .Font = New Font("Vermin Vibes", 18.0!), .ForeColor = Color.White, .Glow = 12,
                                                        .GlowColor = Color.DarkRed, .ShadowColor = Color.Black, .ShadowOffset = New Point(6, 6),
                                                        .ShadowState = True, .Cursor = Cursors.Hand}

    Private _game As String
    Private _selector As Object
    Private _graph As Object
    Private _macroControls As Control()

    ''' <summary>
    ''' The game's name (as in Updatemse&lt;G&gt;Macro) and its controls, with SAVE; nothing shows
    ''' before EndMainAnimation has filled the controls.
    ''' </summary>
    Protected Sub Init(game As String, selector As Control, graph As Control, ParamArray macroControls() As Control)
        _game = game
        _selector = selector
        _graph = graph
        _macroControls = macroControls
        Controls.Add(selector)
        If graph IsNot Nothing Then Controls.Add(graph)
        Controls.AddRange(macroControls)
        Controls.Add(button_save)
        Size = New Size(950, 540)
        BackColor = Color.Transparent
        For Each c As Control In Controls
            c.Visible = False
        Next
        Listen(selector, "WeaponSelected")
        For Each c In macroControls
            Listen(c, "Value_Changed")
        Next
    End Sub

    ''' <summary>The control's event of that name goes to this page's method of the same name.</summary>
    Private Sub Listen(_control As Control, _event As String)
        Dim e As Reflection.EventInfo = _control.GetType.GetEvent(_event)
        e.AddEventHandler(_control, [Delegate].CreateDelegate(e.EventHandlerType, Me, GetType(mse_submain_Configure).GetMethod(_event, Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic)))
    End Sub

    ''' <summary>
    ''' The main window adds this page while the loadout page is still beside it: the loadout in
    ''' place there is the one tuned here.
    ''' </summary>
    Private Sub mse_submain_Configure_Load(sender As Object, e As EventArgs) Handles Me.Load
        Try
            Dim _page As Object = Parent.Controls.Cast(Of Control).First(Function(c) c.GetType.Name = "mse_main_Configure_" & _game)
            _loadoutmacro = _page.Controls("Mse_control_selectedloadout1")._loadoutmacro
            _weapons = CallByName(_page, "_mse" & _game & "Weapons", CallType.Get)
            _selectedclass = _page._selectedclass
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>Once the page is in place: the controls in the main window's skin, the primary weapon shown.</summary>
    Public Sub EndMainAnimation()
        Try
            Dim mainForm As mse_Main_1024 = DirectCast(ParentForm, mse_Main_1024)
            For Each c As Object In _macroControls.Concat({_selector})
                c._mse_BottomLeft_Corner = mainForm._mse_BottomLeft_Corner
                c._mse_BottomRight_Corner = mainForm._mse_BottomRight_Corner
                c._mse_TopLeft_Corner = mainForm._mse_TopLeft_Corner
                c._mse_TopRight_Corner = mainForm._mse_TopRight_Corner
            Next
            _selector.InitClientValues()
            _selector.LoadAutoSpotMacro()
            ShowWeapon()
            For Each c As Control In Controls
                c.Visible = c IsNot button_save
            Next
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>The weapon the graph shows: the loadout's primary, or the class's secondary.</summary>
    Protected Overridable Function GraphWeapon() As Object
        Return CType(_weapons, IEnumerable(Of Object)).First(Function(w) If(_slot = "Primary_", w.Id = _loadoutmacro.Primary_Id, w.IdClass = _selectedclass.Id AndAlso Not w.isPrimary))
    End Function

    ''' <summary>Tells a macro control the slot shown.</summary>
    Protected Overridable Sub ShowSlot(_control As Object)
        _control._isPrimary = (_slot = "Primary_")
    End Sub

    ''' <summary>The graph and the macro controls for the slot picked.</summary>
    Private Sub ShowWeapon()
        Try
            If _graph IsNot Nothing Then
                _graph._weapon = GraphWeapon()
                _graph.InitClientValues()
            End If
            For Each c As Object In _macroControls
                c._localMacro = _loadoutmacro
                ShowSlot(c)
                c._clientuser = DirectCast(ParentForm, mse_Main_1024).clientUser
                c.InitClientValues()
            Next
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>What the controls show goes into the loadout, for the slot shown.</summary>
    Private Sub StoreMacroControls()
        For Each c As Control In _macroControls
            mse_core_LiveMacros.StoreMacroControl(c, _loadoutmacro, _slot)
        Next
    End Sub

    ''' <summary>The edits for the slot shown stay in the loadout, and the slot picked is shown.</summary>
    Private Sub WeaponSelected(_selected As mseLabel)
        Try
            StoreMacroControls()
            _slot = _selected.Name.Replace("Macro", "")
            ShowWeapon()
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>An edit in a macro control (sender: the editor in it) shows SAVE.</summary>
    Private Sub Value_Changed(sender As Object)
        Try
            MacroChanged(sender.Parent)
            button_save.Visible = True
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>What the game's page does at once with an edit in a macro control; here nothing.</summary>
    Protected Overridable Sub MacroChanged(_control As Control)
    End Sub

    ''' <summary>Sends the loadout with what the controls show; a refused save leaves SAVE up, reading ERROR.</summary>
    Private Sub button_save_Click(sender As Object, e As EventArgs) Handles button_save.Click
        Dim ws As MseService.WebServiceSoapClient = Nothing
        Try
            StoreMacroControls()
            ws = New MseService.WebServiceSoapClient
            If CallByName(ws, "Updatemse" & _game & "Macro", CallType.Method, DirectCast(ParentForm, mse_Main_1024).clientUser, _loadoutmacro) Then
                button_save.Visible = False
            Else
                button_save.Text = "ERROR"
            End If
            ws.Close()
        Catch ex As Exception
            If ws IsNot Nothing Then ws.Abort()
        End Try
    End Sub

    Private Sub button_save_MouseLeave(sender As Object, e As EventArgs) Handles button_save.MouseLeave
        button_save.Text = "SAVE"
    End Sub

End Class
