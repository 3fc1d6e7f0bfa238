''' <summary>
''' The per-weapon macro page of BF1, which the configure menu's Configure item opens once the
''' loadout page has a loadout in place. The weapon selector picks the loadout's primary or
''' secondary weapon; the recoil graph shows that weapon's spray and the macro-mode controls the
''' loadout's settings for it (normal-bursted, auto-burst 1 and 2, aim mode). Edits stay in the
''' loadout when the other weapon is picked, and SAVE sends the loadout through UpdatemseBF1Macro.
''' </summary>
Public Class mse_submain_Configure_BF1
    Inherits System.Windows.Forms.UserControl

    ''' <summary>The loadout tuned here and what it needs, from the loadout page beside this one.</summary>
    Public _loadoutmacro As MseService.mseBF1MacroDto
    Public _mseBF1Weapons As MseService.ArrayOfMseBF1WeaponDto
    Public _selectedclass As MseService.mseBF1ClassDto
    Private _isPrimary As Boolean = True

    Friend WithEvents Mse_control_weaponselector_BF11 As New mse_control_weaponselector_BF1 With {.Name = "Mse_control_weaponselector_BF11", .Location = New Point(20, 20)}
    Friend WithEvents Mse_control_GraphRecoil_BF11 As New mse_control_GraphRecoil_BF1 With {.Name = "Mse_control_GraphRecoil_BF11", .Location = New Point(20, 170)}
    Friend WithEvents Mse_control_bursted_macro_BF11 As New mse_control_bursted_macro_BF1 With {.Name = "Mse_control_bursted_macro_BF11", .Location = New Point(250, 20)}
    Friend WithEvents Mse_control_AimMode_macro_BF11 As New mse_control_AimMode_macro_BF1 With {.Name = "Mse_control_AimMode_macro_BF11", .Location = New Point(250, 170)}
    Friend WithEvents Mse_control_Autoburst1_BF11 As New mse_control_Autoburst1_BF1 With {.Name = "Mse_control_Autoburst1_BF11", .Location = New Point(480, 20)}
    Friend WithEvents Mse_control_Autoburst2_BF11 As New mse_control_Autoburst2_BF1 With {.Name = "Mse_control_Autoburst2_BF11", .Location = New Point(710, 20)}
    Friend WithEvents button_save As New mseLabel With {.Name = "button_save", .Text = "SAVE", .Location = New Point(700, 470), .Size = New Size(90, 39),
                                                        .Font = New Font("Vermin Vibes", 18.0!), .ForeColor = Color.White, .Glow = 12,
                                                        .GlowColor = Color.DarkRed, .ShadowColor = Color.Black, .ShadowOffset = New Point(6, 6),
                                                        .ShadowState = True, .Cursor = Cursors.Hand}

    Public Sub New()
        Controls.AddRange(New Control() {Mse_control_weaponselector_BF11, Mse_control_GraphRecoil_BF11, Mse_control_bursted_macro_BF11,
                                         Mse_control_AimMode_macro_BF11, Mse_control_Autoburst1_BF11, Mse_control_Autoburst2_BF11, button_save})
        Size = New Size(950, 540)
        BackColor = Color.Transparent
        ' Nothing shows before EndMainAnimation has filled the controls.
        For Each c As Control In Controls
            c.Visible = False
        Next
    End Sub

    Private ReadOnly Property MacroControls As Control()
        Get
            Return New Control() {Mse_control_bursted_macro_BF11, Mse_control_AimMode_macro_BF11, Mse_control_Autoburst1_BF11, Mse_control_Autoburst2_BF11}
        End Get
    End Property

    ''' <summary>
    ''' The main window adds this page while the loadout page is still beside it: the loadout in
    ''' place there is the one tuned here.
    ''' </summary>
    Private Sub mse_submain_Configure_BF1_Load(sender As Object, e As EventArgs) Handles Me.Load
        Try
            Dim page As mse_main_Configure_BF1 = Parent.Controls.OfType(Of mse_main_Configure_BF1).First()
            _loadoutmacro = page.Mse_control_selectedloadout1._loadoutmacro
            _mseBF1Weapons = page._mseBF1Weapons
            _selectedclass = page._selectedclass
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>Once the page is in place: the controls in the main window's skin, the primary weapon shown.</summary>
    Public Sub EndMainAnimation()
        Try
            Dim mainForm As mse_Main_1024 = DirectCast(ParentForm, mse_Main_1024)
            For Each c As Object In MacroControls.Concat({Mse_control_weaponselector_BF11})
                c._mse_BottomLeft_Corner = mainForm._mse_BottomLeft_Corner
                c._mse_BottomRight_Corner = mainForm._mse_BottomRight_Corner
                c._mse_TopLeft_Corner = mainForm._mse_TopLeft_Corner
                c._mse_TopRight_Corner = mainForm._mse_TopRight_Corner
            Next
            Mse_control_weaponselector_BF11.InitClientValues()
            Mse_control_weaponselector_BF11.LoadAutoSpotMacro()
            ShowWeapon()
            For Each c As Control In Controls
                c.Visible = c IsNot button_save
            Next
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>The graph and the macro controls for the weapon picked: the loadout's primary, or the class's secondary.</summary>
    Private Sub ShowWeapon()
        Try
            Mse_control_GraphRecoil_BF11._weapon = _mseBF1Weapons.First(Function(w) If(_isPrimary, w.Id = _loadoutmacro.Primary_Id, w.IdClass = _selectedclass.Id AndAlso Not w.isPrimary))
            Mse_control_GraphRecoil_BF11.InitClientValues()
            For Each c As Object In MacroControls
                c._localMacro = _loadoutmacro
                c._isPrimary = _isPrimary
                c._clientuser = DirectCast(ParentForm, mse_Main_1024).clientUser
                c.InitClientValues()
            Next
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>What the controls show goes into the loadout, for the weapon shown.</summary>
    Private Sub StoreMacroControls()
        For Each c As Control In MacroControls
            mse_core_LiveMacros.StoreMacroControl(c, _loadoutmacro, If(_isPrimary, "Primary_", "Secondary_"))
        Next
    End Sub

    ''' <summary>The edits for the weapon shown stay in the loadout, and the other weapon is shown.</summary>
    Private Sub Mse_control_weaponselector_BF11_WeaponSelected(_selected As mseLabel) Handles Mse_control_weaponselector_BF11.WeaponSelected
        Try
            StoreMacroControls()
            _isPrimary = _selected Is Mse_control_weaponselector_BF11.Primary_Macro
            ShowWeapon()
        Catch ex As Exception
        End Try
    End Sub

    Private Sub macro_Value_Changed(sender As Object) Handles Mse_control_bursted_macro_BF11.Value_Changed, Mse_control_AimMode_macro_BF11.Value_Changed,
                                                              Mse_control_Autoburst1_BF11.Value_Changed, Mse_control_Autoburst2_BF11.Value_Changed
        button_save.Visible = True
    End Sub

    ''' <summary>Sends the loadout with what the controls show; a refused save leaves SAVE up, reading ERROR.</summary>
    Private Sub button_save_Click(sender As Object, e As EventArgs) Handles button_save.Click
        Try
            StoreMacroControls()
            Dim ws As New MseService.WebServiceSoapClient
            If ws.UpdatemseBF1Macro(DirectCast(ParentForm, mse_Main_1024).clientUser, _loadoutmacro) Then
                button_save.Visible = False
            Else
                button_save.Text = "ERROR"
            End If
            ws.Close()
        Catch ex As Exception
        End Try
    End Sub

    Private Sub button_save_MouseLeave(sender As Object, e As EventArgs) Handles button_save.MouseLeave
        button_save.Text = "SAVE"
    End Sub

End Class
