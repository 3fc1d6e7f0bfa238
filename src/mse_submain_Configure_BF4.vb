''' <summary>
''' The per-weapon macro page of BF4, which the configure menu's Configure item opens once the
''' loadout page has a loadout in place. The weapon selector picks the loadout's primary or
''' secondary weapon; the recoil graph shows that weapon's spray and the macro-mode controls the
''' loadout's settings for it (normal burst, auto-burst, aim mode). Edits are kept in the loadout
''' when the other weapon is picked, and SAVE sends the loadout through UpdatemseBF4Macro.
''' </summary>
Public Class mse_submain_Configure_BF4
    Inherits System.Windows.Forms.UserControl

    ''' <summary>
    ''' The loadout tuned here and the data it needs, taken from the loadout page when this page
    ''' arrives beside it.
    ''' </summary>
    Public _loadoutmacro As MseService.mseBF4MacroDto
    Public _mseBF4Weapons As MseService.ArrayOfMseBF4WeaponDto
    Public _selectedclass As MseService.mseBF4ClassDto
    Private _isPrimary As Boolean = True

    Friend WithEvents Mse_control_weaponselector_BF41 As New mse_control_weaponselector_BF4
    Friend WithEvents Mse_control_GraphRecoil_BF41 As New mse_control_GraphRecoil_BF4
    Friend WithEvents Mse_control_bursted_macro_BF41 As New mse_control_bursted_macro_BF4
    Friend WithEvents Mse_control_Autoburst1_BF41 As New mse_control_Autoburst1_BF4
    Friend WithEvents Mse_control_AimMode_macro_BF41 As New mse_control_AimMode_macro_BF4
    Friend WithEvents button_save As New mseLabel With {.Name = "button_save", .Text = "SAVE", .Location = New Point(700, 470), .Size = New Size(90, 39),
                                                        .Font = New Font("Vermin Vibes", 18.0!), .ForeColor = Color.White, .Glow = 12,
                                                        .GlowColor = Color.DarkRed, .ShadowColor = Color.Black, .ShadowOffset = New Point(6, 6),
                                                        .ShadowState = True, .Cursor = Cursors.Hand}

    Public Sub New()
        Mse_control_weaponselector_BF41.Location = New Point(20, 20)
        Mse_control_GraphRecoil_BF41.Location = New Point(20, 170)
        Mse_control_bursted_macro_BF41.Location = New Point(260, 20)
        Mse_control_Autoburst1_BF41.Location = New Point(260, 170)
        Mse_control_AimMode_macro_BF41.Location = New Point(500, 20)
        Controls.AddRange({Mse_control_weaponselector_BF41, Mse_control_GraphRecoil_BF41, Mse_control_bursted_macro_BF41,
                           Mse_control_Autoburst1_BF41, Mse_control_AimMode_macro_BF41, button_save})
        Size = New Size(950, 540)
        BackColor = Color.Transparent
        ' Nothing shows before EndMainAnimation has filled the controls.
        For Each c As Control In Controls
            c.Visible = False
        Next
    End Sub

    Private ReadOnly Property MacroControls As Object()
        Get
            Return {Mse_control_bursted_macro_BF41, Mse_control_Autoburst1_BF41, Mse_control_AimMode_macro_BF41}
        End Get
    End Property

    ''' <summary>
    ''' The main window adds this page while the loadout page is still beside it: the loadout in
    ''' place there is the one tuned here.
    ''' </summary>
    Private Sub mse_submain_Configure_BF4_Load(sender As Object, e As EventArgs) Handles Me.Load
        Try
            Dim _page As mse_main_Configure_BF4 = Parent.Controls.OfType(Of mse_main_Configure_BF4).First
            _loadoutmacro = _page.Mse_control_selectedloadout1._loadoutmacro
            _mseBF4Weapons = _page._mseBF4Weapons
            _selectedclass = _page._selectedclass
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Once the page is in place: the controls in the main window's skin, the primary weapon shown.
    ''' </summary>
    Public Sub EndMainAnimation()
        Try
            Dim mainForm As mse_Main_1024 = DirectCast(ParentForm, mse_Main_1024)
            For Each _control In {Mse_control_weaponselector_BF41, Mse_control_bursted_macro_BF41, Mse_control_Autoburst1_BF41, CObj(Mse_control_AimMode_macro_BF41)}
                _control._mse_BottomLeft_Corner = mainForm._mse_BottomLeft_Corner
                _control._mse_BottomRight_Corner = mainForm._mse_BottomRight_Corner
                _control._mse_TopLeft_Corner = mainForm._mse_TopLeft_Corner
                _control._mse_TopRight_Corner = mainForm._mse_TopRight_Corner
            Next
            Mse_control_weaponselector_BF41.InitClientValues()
            Mse_control_weaponselector_BF41.LoadAutoSpotMacro()
            ShowWeapon()
            For Each c As Control In Controls
                c.Visible = True
            Next
            button_save.Visible = False
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' The graph and the macro controls for the weapon picked: the loadout's primary weapon, or the
    ''' class's secondary one.
    ''' </summary>
    Private Sub ShowWeapon()
        Try
            If _isPrimary Then
                Mse_control_GraphRecoil_BF41._weapon = (From w In _mseBF4Weapons Where w.Id = _loadoutmacro.Primary_Id).First
            Else
                Mse_control_GraphRecoil_BF41._weapon = (From w In _mseBF4Weapons Where w.IdClass = _selectedclass.Id And Not w.isPrimary).First
            End If
            Mse_control_GraphRecoil_BF41.InitClientValues()
            For Each _control In MacroControls
                _control._localMacro = _loadoutmacro
                _control._isPrimary = _isPrimary
                _control._clientuser = DirectCast(ParentForm, mse_Main_1024).clientUser
                _control.InitClientValues()
            Next
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' The edits for the weapon shown stay in the loadout, and the other weapon is shown.
    ''' </summary>
    Private Sub Mse_control_weaponselector_BF41_WeaponSelected(_selected As mseLabel) Handles Mse_control_weaponselector_BF41.WeaponSelected
        Try
            For Each _control In MacroControls
                mse_core_LiveMacros.StoreMacroControl(_control, _loadoutmacro, If(_isPrimary, "Primary_", "Secondary_"))
            Next
            _isPrimary = _selected Is Mse_control_weaponselector_BF41.Primary_Macro
            ShowWeapon()
        Catch ex As Exception
        End Try
    End Sub

    Private Sub macro_Value_Changed(sender As Object) Handles Mse_control_bursted_macro_BF41.Value_Changed, Mse_control_Autoburst1_BF41.Value_Changed, Mse_control_AimMode_macro_BF41.Value_Changed
        Try
            button_save.Visible = True
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Sends the loadout with what the controls show; a refused save leaves SAVE up, reading ERROR.
    ''' </summary>
    Private Sub button_save_Click(sender As Object, e As EventArgs) Handles button_save.Click
        Try
            For Each _control In MacroControls
                mse_core_LiveMacros.StoreMacroControl(_control, _loadoutmacro, If(_isPrimary, "Primary_", "Secondary_"))
            Next
            Dim ws As New MseService.WebServiceSoapClient
            If ws.UpdatemseBF4Macro(DirectCast(ParentForm, mse_Main_1024).clientUser, _loadoutmacro) Then
                button_save.Visible = False
            Else
                button_save.Text = "ERROR"
            End If
            ws.Close()
        Catch ex As Exception
        End Try
    End Sub

    Private Sub button_save_MouseLeave(sender As Object, e As EventArgs) Handles button_save.MouseLeave
        Try
            button_save.Text = "SAVE"
        Catch ex As Exception
        End Try
    End Sub

End Class
