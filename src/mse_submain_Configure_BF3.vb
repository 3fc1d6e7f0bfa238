''' <summary>
''' The macro page of one BF3 loadout, opened by the configure menu's Configure item once a
''' loadout is chosen on the Loadout page. The weapon selector picks the primary or secondary
''' weapon, the recoil graph shows the loadout's weapon, and the five macro-mode controls (normal,
''' bursted, auto-burst 1 and 2, aim) show the loadout's settings for the weapon picked. A change
''' shows the save button, which writes the changed controls into the loadout and sends it with
''' UpdatemseBF3Macro; the live window loads the loadout from there.
''' </summary>
Public Class mse_submain_Configure_BF3

    ''' <summary>
    ''' The loadout the Loadout page shows when this page is added; it is read again from the
    ''' service when the page has slid in.
    ''' </summary>
    Public _selectedLoadout As MseService.mseBF3MacroDto
    Public _mseBF3Weapons As MseService.ArrayOfMseBF3WeaponDto
    Private _isPrimary As Boolean = True
    ''' <summary>
    ''' The macro-mode controls changed since the loadout was loaded; only these are saved, as the
    ''' normal and the bursted control show the same two settings.
    ''' </summary>
    Private _changed As New List(Of Control)

    Protected Overrides ReadOnly Property CreateParams() As CreateParams
        Get
            Dim cp As CreateParams = MyBase.CreateParams
            cp.ExStyle = cp.ExStyle Or &H2000000 ' WS_EX_COMPOSITED(Double-Buffer)
            Return cp
        End Get
    End Property

    ''' <summary>
    ''' Every child stays hidden until EndMainAnimation has filled it.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
        Me.BackColor = Color.Transparent
        For Each C As Control In Me.Controls
            C.Visible = False
        Next
    End Sub

    ''' <summary>
    ''' The page is added while the Loadout page is still the main window's page: its loadout is the
    ''' one this page is for.
    ''' </summary>
    Private Sub mse_submain_Configure_BF3_Load(sender As Object, e As EventArgs) Handles Me.Load
        Try
            Dim _loadoutPage As mse_main_Configure_BF3 = DirectCast(Me.ParentForm, mse_Main_1024).CurrentMain
            _selectedLoadout = _loadoutPage.Mse_control_selectedloadout1._loadoutmacro
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Reads the loadout and the weapons from the service, shows the loadout's weapon and fills the
    ''' controls for the primary weapon.
    ''' </summary>
    Public Sub EndMainAnimation()
        Dim client As MseService.WebServiceSoapClient = Nothing
        Try
            Dim _mainform As mse_Main_1024 = DirectCast(Me.ParentForm, mse_Main_1024)
            client = New MseService.WebServiceSoapClient
            _mseBF3Weapons = client.getmseBF3Weapon(_mainform.clientUser)
            _selectedLoadout = client.getmseBF3Macro(_mainform.clientUser).First(Function(m) m.Id = _selectedLoadout.Id)
            client.Close()

            For Each C As Control In Me.Controls
                C.Visible = C IsNot button_save
            Next
            Dim _weapon As MseService.mseBF3WeaponDto = _mseBF3Weapons.First(Function(w) w.Id = _selectedLoadout.Primary_Id)
            lbl_loadout.Text = _weapon.Weapon_Name & " - " & CType(_selectedLoadout.Loadout_Key, Keys).ToString

            SetCorners(Mse_control_weaponselector_BF31)
            Mse_control_weaponselector_BF31.InitClientValues()
            Mse_control_weaponselector_BF31.LoadAutoSpotMacro()
            Mse_control_GraphRecoil_BF31._weapon = _weapon
            Mse_control_GraphRecoil_BF31.InitClientValues()
            LoadMacroControls()
        Catch ex As Exception
            If client IsNot Nothing Then client.Abort()

        End Try
    End Sub

    Private Sub SetCorners(ByVal _control As Object)
        Dim _mainform As mse_Main_1024 = DirectCast(Me.ParentForm, mse_Main_1024)
        _control._mse_BottomLeft_Corner = _mainform._mse_skin_main_LBCorner
        _control._mse_BottomRight_Corner = _mainform._mse_skin_main_RBCorner
        _control._mse_TopLeft_Corner = _mainform._mse_skin_main_LTCorner
        _control._mse_TopRight_Corner = _mainform._mse_skin_main_RTCorner
    End Sub

    Private Function MacroControls() As Control()
        Return {Mse_control_normalmacro_BF31, Mse_control_bursted_macro_BF31, Mse_control_Autoburst1_BF31, Mse_control_Autoburst2_BF31, Mse_control_AimMode_macro_BF31}
    End Function

    ''' <summary>
    ''' Each macro-mode control shows the loadout's settings for the weapon picked.
    ''' </summary>
    Private Sub LoadMacroControls()
        For Each _control As Object In MacroControls()
            SetCorners(_control)
            _control._localMacro = _selectedLoadout
            _control._isPrimary = _isPrimary
            _control._clientuser = DirectCast(Me.ParentForm, mse_Main_1024).clientUser
            _control.InitClientValues()
        Next
        _changed.Clear()
        button_save.Visible = False
    End Sub

    Private Sub Mse_control_weaponselector_BF31_WeaponSelected(_selected As mseLabel) Handles Mse_control_weaponselector_BF31.WeaponSelected
        Try
            _isPrimary = _selected Is Mse_control_weaponselector_BF31.Primary_Macro
            LoadMacroControls()
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' A control reports the picker (or label) the user changed; its parent is the macro control.
    ''' </summary>
    Private Sub Macro_Value_Changed(sender As Object) Handles Mse_control_normalmacro_BF31.Value_Changed, Mse_control_bursted_macro_BF31.Value_Changed,
        Mse_control_Autoburst1_BF31.Value_Changed, Mse_control_Autoburst2_BF31.Value_Changed, Mse_control_AimMode_macro_BF31.Value_Changed
        Try
            If Not _changed.Contains(sender.Parent) Then _changed.Add(sender.Parent)
            button_save.Visible = True
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Writes the changed controls into the loadout and sends it; the controls then show the
    ''' loadout as saved. A refused save shows ERROR until the pointer leaves the button.
    ''' </summary>
    Public Sub SaveMacro()
        Dim client As MseService.WebServiceSoapClient = Nothing
        Try
            For Each _control In _changed
                SaveMacroControl(_control, _selectedLoadout, _isPrimary)
            Next
            client = New MseService.WebServiceSoapClient
            Dim _saved As Boolean = client.UpdatemseBF3Macro(DirectCast(Me.ParentForm, mse_Main_1024).clientUser, _selectedLoadout)
            client.Close()
            If _saved Then
                LoadMacroControls()
            Else
                button_save.Text = "ERROR"
            End If
        Catch ex As Exception
            If client IsNot Nothing Then client.Abort()

        End Try
    End Sub

    ''' <summary>
    ''' Writes what a macro-mode control shows into the loadout, for the primary or secondary
    ''' weapon (mse_core_LiveMacros.StoreMacroControl).
    ''' </summary>
    Public Shared Sub SaveMacroControl(ByVal _control As Control, ByVal _macro As MseService.mseBF3MacroDto, ByVal _isPrimary As Boolean)
        mse_core_LiveMacros.StoreMacroControl(_control, _macro, If(_isPrimary, "Primary_", "Secondary_"))
    End Sub

    Private Sub button_save_Click(sender As Object, e As EventArgs) Handles button_save.Click
        If button_save.Text.ToUpper = "SAVE" Then SaveMacro()
    End Sub

    Private Sub button_save_MouseLeave(sender As Object, e As EventArgs) Handles button_save.MouseLeave
        button_save.Text = "SAVE"
    End Sub

End Class
