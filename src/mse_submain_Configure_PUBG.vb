''' <summary>
''' The per-weapon macro page of PUBG, which the configure menu's Configure item opens once the
''' loadout page has a loadout in place. The weapon selector picks the primary, secondary or side
''' arm; the recoil graph shows the loadout's weapon and the macro-mode controls the loadout's
''' settings for the slot picked (normal-bursted, auto-burst 1 and 2, aim mode). Edits stay in the
''' loadout when another slot is picked, and SAVE sends the loadout through UpdatemsePUBGMacro.
''' </summary>
Public Class mse_submain_Configure_PUBG
    Inherits System.Windows.Forms.UserControl

    ''' <summary>The weapon slots a PUBG loadout keeps macro settings for; the name is the prefix of their fields.</summary>
    Public Enum Type_Macro_Pubg
        Primary
        Secondary
        SideArm
    End Enum

    ''' <summary>
    ''' The loadout tuned here and the weapons, taken from the loadout page when this page arrives
    ''' beside it.
    ''' </summary>
    Public _loadoutmacro As MseService.msePUBGMacroDto
    Public _msePUBGWeapons As MseService.ArrayOfMsePUBGWeaponDto
    Public _typeMacro As Type_Macro_Pubg = Type_Macro_Pubg.Primary

    Friend WithEvents Mse_control_weaponselector_PUBG1 As New mse_control_weaponselector_PUBG With {.Location = New Point(20, 20)}
    Friend WithEvents Mse_control_GraphRecoil_PUBG1 As New mse_control_GraphRecoil_PUBG With {.Location = New Point(20, 170)}
    Friend WithEvents Mse_control_bursted_macro_PUBG1 As New mse_control_bursted_macro_PUBG With {.Location = New Point(250, 20)}
    Friend WithEvents Mse_control_AimMode_macro_PUBG1 As New mse_control_AimMode_macro_PUBG With {.Location = New Point(250, 170)}
    Friend WithEvents Mse_control_Autoburst1_PUBG1 As New mse_control_Autoburst1_PUBG With {.Location = New Point(480, 20)}
    Friend WithEvents Mse_control_Autoburst2_PUBG1 As New mse_control_Autoburst2_PUBG With {.Location = New Point(710, 20)}
    Friend WithEvents button_save As New mseLabel With {.Name = "button_save", .Text = "SAVE", .Location = New Point(830, 470), .Size = New Size(90, 39),
                                                        .Font = New Font("Vermin Vibes", 18.0!), .ForeColor = Color.White, .Glow = 12,
                                                        .GlowColor = Color.DarkRed, .ShadowColor = Color.Black, .ShadowOffset = New Point(6, 6),
                                                        .ShadowState = True, .Cursor = Cursors.Hand}

    Public Sub New()
        Controls.AddRange({Mse_control_weaponselector_PUBG1, Mse_control_GraphRecoil_PUBG1, Mse_control_bursted_macro_PUBG1, Mse_control_AimMode_macro_PUBG1,
                           Mse_control_Autoburst1_PUBG1, Mse_control_Autoburst2_PUBG1, button_save})
        Size = New Size(950, 540)
        BackColor = Color.Transparent
        ' Nothing shows before EndMainAnimation has filled the controls.
        For Each c As Control In Controls
            c.Visible = False
        Next
    End Sub

    Private ReadOnly Property MacroControls As Control()
        Get
            Return {Mse_control_bursted_macro_PUBG1, Mse_control_AimMode_macro_PUBG1, Mse_control_Autoburst1_PUBG1, Mse_control_Autoburst2_PUBG1}
        End Get
    End Property

    ''' <summary>
    ''' The main window adds this page while the loadout page is still beside it: the loadout in
    ''' place there is the one tuned here.
    ''' </summary>
    Private Sub mse_submain_Configure_PUBG_Load(sender As Object, e As EventArgs) Handles Me.Load
        Try
            Dim _page As mse_main_Configure_PUBG = Parent.Controls.OfType(Of mse_main_Configure_PUBG).First
            _loadoutmacro = _page.Mse_control_selectedloadout1._loadoutmacro
            _msePUBGWeapons = _page._msePUBGWeapons
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Once the page is in place: the controls in the main window's skin, the primary shown.
    ''' </summary>
    Public Sub EndMainAnimation()
        Try
            Dim mainForm As mse_Main_1024 = DirectCast(ParentForm, mse_Main_1024)
            For Each _control As Object In {Mse_control_weaponselector_PUBG1, Mse_control_bursted_macro_PUBG1, Mse_control_AimMode_macro_PUBG1, Mse_control_Autoburst1_PUBG1, Mse_control_Autoburst2_PUBG1}
                _control._mse_BottomLeft_Corner = mainForm._mse_BottomLeft_Corner
                _control._mse_BottomRight_Corner = mainForm._mse_BottomRight_Corner
                _control._mse_TopLeft_Corner = mainForm._mse_TopLeft_Corner
                _control._mse_TopRight_Corner = mainForm._mse_TopRight_Corner
            Next
            Mse_control_weaponselector_PUBG1.InitClientValues()
            Mse_control_weaponselector_PUBG1.LoadAutoSpotMacro()
            ShowWeapon()
            For Each c As Control In Controls
                c.Visible = True
            Next
            button_save.Visible = False
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' The graph of the loadout's weapon and the macro controls with the loadout's settings for the
    ''' slot picked.
    ''' </summary>
    Private Sub ShowWeapon()
        Try
            Mse_control_GraphRecoil_PUBG1._weapon = (From w In _msePUBGWeapons Where w.Id = _loadoutmacro.Primary_Id).First
            Mse_control_GraphRecoil_PUBG1.InitClientValues()
            For Each _control As Object In MacroControls
                _control._localMacro = _loadoutmacro
                _control._typeMacro = _typeMacro
                _control._clientuser = DirectCast(ParentForm, mse_Main_1024).clientUser
                _control.InitClientValues()
            Next
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>What the macro controls show goes into the loadout's fields of the slot shown.</summary>
    Private Sub StoreMacroControls()
        For Each _control In MacroControls
            mse_core_LiveMacros.StoreMacroControl(_control, _loadoutmacro, _typeMacro.ToString & "_")
        Next
    End Sub

    ''' <summary>
    ''' The edits for the slot shown stay in the loadout, and the slot picked is shown.
    ''' </summary>
    Private Sub Mse_control_weaponselector_PUBG1_WeaponSelected(_selected As mseLabel) Handles Mse_control_weaponselector_PUBG1.WeaponSelected
        Try
            StoreMacroControls()
            _typeMacro = [Enum].Parse(GetType(Type_Macro_Pubg), _selected.Name.Replace("_Macro", ""))
            ShowWeapon()
        Catch ex As Exception
        End Try
    End Sub

    Private Sub macro_Value_Changed(sender As Object) Handles Mse_control_bursted_macro_PUBG1.Value_Changed, Mse_control_AimMode_macro_PUBG1.Value_Changed,
                                                               Mse_control_Autoburst1_PUBG1.Value_Changed, Mse_control_Autoburst2_PUBG1.Value_Changed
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
            StoreMacroControls()
            Dim ws As New MseService.WebServiceSoapClient
            If ws.UpdatemsePUBGMacro(DirectCast(ParentForm, mse_Main_1024).clientUser, _loadoutmacro) Then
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
