''' <summary>
''' The dialog the CSGO live window's tuning button and aim LED open beside the window: the options
''' dialog's frame and slide-in, hosting the macro control of the active loadout and weapon (normal,
''' bursted, auto-burst 1 or 2, or aim mode). Accept writes what the control shows into the loadout
''' and saves it through UpdatemseCSGOMacro.
''' </summary>
Public Class mse_anchorTuning_CSGO
    Inherits mse_anchorTuning_Options_CSGO

    ''' <summary>Set when the aim LED opened the dialog, which then hosts the aim-mode control.</summary>
    Public _isAimMode As Boolean

    Public Sub New()
        ' No LED of the options dialog: the frame's own Accept matches no option control.
        senderLive = New mseLabel With {.Name = "btnTuning"}
        Name = "mse_anchorTuning_CSGO"
    End Sub

    ''' <summary>The macro control the live window put in the dialog.</summary>
    Private ReadOnly Property MacroControl As Control
        Get
            Return Controls.Cast(Of Control).First(Function(c) Not TypeOf c Is mseLabel)
        End Get
    End Property

    ''' <summary>An edit in the macro control shows Accept.</summary>
    Private Sub mse_anchorTuning_CSGO_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        Try
            If TypeOf MacroControl Is mse_control_AimMode_macro_CSGO Then
                AddHandler DirectCast(MacroControl, mse_control_AimMode_macro_CSGO).Value_Changed, AddressOf Value_Changed
            Else
                AddHandler DirectCast(MacroControl, mse_control_macro_CSGO).Value_Changed, AddressOf Value_Changed
            End If
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Writes the control's values into the loadout for its weapon and saves the loadout; a refused
    ''' save leaves the dialog open with Accept reading ERROR.
    ''' </summary>
    Private Sub lbl_Accept_Macro_Click(sender As Object, e As EventArgs) Handles lbl_Accept.Click
        Dim ws As MseService.WebServiceSoapClient = Nothing
        Try
            Dim _macro As Object = MacroControl
            mse_core_LiveMacros.StoreMacroControl(_macro, _macro._localMacro, If(_macro._isPrimary, "Primary_", "Secondary_"))
            ws = New MseService.WebServiceSoapClient
            Dim _saved As Boolean = ws.UpdatemseCSGOMacro(clientuser, _macro._localMacro)
            ws.Close()
            If _saved Then
                If clientuser.mseUserSettings(0).Sound_Interface Then Mse_LocalDB.AudioProvider.Sound.PlayResource("LiveShutdownLOW", False)
                Close()
            Else
                lbl_Accept.Text = "ERROR"
            End If
        Catch ex As Exception
            If ws IsNot Nothing Then ws.Abort()
        End Try
    End Sub

End Class
