''' <summary>
''' The per-weapon macro page of CSGO, which the configure menu's Configure item opens once the
''' loadout page has a loadout in place. The weapon selector picks the loadout's primary or
''' secondary weapon; the macro-mode controls show the loadout's settings for it (normal, bursted,
''' auto-burst 1 and 2, aim mode). Edits stay in the loadout when the other weapon is picked, and
''' SAVE sends the loadout through UpdatemseCSGOMacro.
''' </summary>
Public Class mse_submain_Configure_CSGO
    Inherits System.Windows.Forms.UserControl

    ''' <summary>The loadout tuned here, taken from the loadout page when this page arrives beside it.</summary>
    Public _loadoutmacro As MseService.mseCSGOMacroDto
    Private _isPrimary As Boolean = True

    Friend WithEvents Mse_control_weaponselector_CSGO1 As New mse_control_weaponselector_CSGO With {.Location = New Point(20, 20)}
    Friend WithEvents Mse_control_normalmacro_CSGO1 As New mse_control_normalmacro_CSGO With {.Location = New Point(270, 20)}
    Friend WithEvents Mse_control_bursted_macro_CSGO1 As New mse_control_bursted_macro_CSGO With {.Location = New Point(270, 160)}
    Friend WithEvents Mse_control_Autoburst1_CSGO1 As New mse_control_Autoburst1_CSGO With {.Location = New Point(490, 20)}
    Friend WithEvents Mse_control_Autoburst2_CSGO1 As New mse_control_Autoburst2_CSGO With {.Location = New Point(710, 20)}
    Friend WithEvents Mse_control_AimMode_macro_CSGO1 As New mse_control_AimMode_macro_CSGO With {.Location = New Point(20, 300)}
    Friend WithEvents button_save As New mseLabel With {.Name = "button_save", .Text = "SAVE", .Location = New Point(700, 470), .Size = New Size(90, 39),
                                                        .Font = New Font("Vermin Vibes", 18.0!), .ForeColor = Color.White, .Glow = 12,
                                                        .GlowColor = Color.DarkRed, .ShadowColor = Color.Black, .ShadowOffset = New Point(6, 6),
                                                        .ShadowState = True, .Cursor = Cursors.Hand}

    Public Sub New()
        Controls.AddRange({Mse_control_weaponselector_CSGO1, Mse_control_normalmacro_CSGO1, Mse_control_bursted_macro_CSGO1, Mse_control_Autoburst1_CSGO1,
                           Mse_control_Autoburst2_CSGO1, Mse_control_AimMode_macro_CSGO1, button_save})
        Size = New Size(950, 540)
        BackColor = Color.Transparent
        ' Nothing shows before EndMainAnimation has filled the controls.
        For Each c As Control In Controls
            c.Visible = False
        Next
    End Sub

    Private ReadOnly Property MacroControls As Control()
        Get
            Return {Mse_control_normalmacro_CSGO1, Mse_control_bursted_macro_CSGO1, Mse_control_Autoburst1_CSGO1, Mse_control_Autoburst2_CSGO1, Mse_control_AimMode_macro_CSGO1}
        End Get
    End Property

    ''' <summary>
    ''' The main window adds this page while the loadout page is still beside it: the loadout in
    ''' place there is the one tuned here.
    ''' </summary>
    Private Sub mse_submain_Configure_CSGO_Load(sender As Object, e As EventArgs) Handles Me.Load
        Try
            _loadoutmacro = Parent.Controls.OfType(Of mse_main_Configure_CSGO).First.Mse_control_selectedloadout1._loadoutmacro
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Once the page is in place: the controls in the main window's skin, the primary weapon shown.
    ''' </summary>
    Public Sub EndMainAnimation()
        Try
            Dim mainForm As mse_Main_1024 = DirectCast(ParentForm, mse_Main_1024)
            For Each _control As Object In Controls
                If _control Is button_save Then Continue For
                _control._mse_BottomLeft_Corner = mainForm._mse_BottomLeft_Corner
                _control._mse_BottomRight_Corner = mainForm._mse_BottomRight_Corner
                _control._mse_TopLeft_Corner = mainForm._mse_TopLeft_Corner
                _control._mse_TopRight_Corner = mainForm._mse_TopRight_Corner
                _control.Visible = True
            Next
            Mse_control_weaponselector_CSGO1.InitClientValues()
            Mse_control_weaponselector_CSGO1.LoadAutoSpotMacro()
            ShowWeapon()
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' The macro controls with the loadout's settings for the weapon picked.
    ''' </summary>
    Private Sub ShowWeapon()
        Try
            For Each _control As Object In MacroControls
                _control._localMacro = _loadoutmacro
                _control._isPrimary = _isPrimary
                _control._clientuser = DirectCast(ParentForm, mse_Main_1024).clientUser
                _control.InitClientValues()
            Next
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' The other weapon is shown; the loadout already holds the edits for this one.
    ''' </summary>
    Private Sub Mse_control_weaponselector_CSGO1_WeaponSelected(_selected As mseLabel) Handles Mse_control_weaponselector_CSGO1.WeaponSelected
        Try
            _isPrimary = _selected Is Mse_control_weaponselector_CSGO1.Primary_Macro
            ShowWeapon()
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' An edit goes into the loadout at once. Normal and bursted show the same burst settings, so
    ''' an edit in one shows in the other.
    ''' </summary>
    Private Sub macro_Value_Changed(sender As Object) Handles Mse_control_normalmacro_CSGO1.Value_Changed, Mse_control_bursted_macro_CSGO1.Value_Changed,
        Mse_control_Autoburst1_CSGO1.Value_Changed, Mse_control_Autoburst2_CSGO1.Value_Changed, Mse_control_AimMode_macro_CSGO1.Value_Changed
        Try
            Dim _control As Control = CType(sender, Control).Parent
            mse_core_LiveMacros.StoreMacroControl(_control, _loadoutmacro, If(_isPrimary, "Primary_", "Secondary_"))
            If _control Is Mse_control_normalmacro_CSGO1 Then Mse_control_bursted_macro_CSGO1.InitClientValues()
            If _control Is Mse_control_bursted_macro_CSGO1 Then Mse_control_normalmacro_CSGO1.InitClientValues()
            button_save.Visible = True
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Sends the loadout with what the controls show; a refused save leaves SAVE up, reading ERROR.
    ''' </summary>
    Private Sub button_save_Click(sender As Object, e As EventArgs) Handles button_save.Click
        Try
            Dim ws As New MseService.WebServiceSoapClient
            If ws.UpdatemseCSGOMacro(DirectCast(ParentForm, mse_Main_1024).clientUser, _loadoutmacro) Then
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
