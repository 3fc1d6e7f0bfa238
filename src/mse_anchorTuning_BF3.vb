''' <summary>
''' The dialog the BF3 live window opens beside itself to tune the running loadout's macro for the
''' weapon in hand: the frame, slide-in and Cancel of the options dialog, around the macro control
''' the live window puts in it (normal, bursted, auto-burst 1 or 2, or aim mode when _isAimMode).
''' Accept writes the control's values into the loadout and sends it with LiveUpdatemseBF3Macro.
''' </summary>
Public Class mse_anchorTuning_BF3
    Inherits mse_anchorTuning_Options_BF3

    Public _isAimMode As Boolean = False
    Private _macroControl As Object = Nothing

    ''' <summary>
    ''' Any change the macro control reports shows Accept; then the dialog slides in.
    ''' </summary>
    Protected Overrides Sub mse_anchorTuning_Shown(sender As Object, e As EventArgs)
        Try
            _localMain = CType(Me.Owner, mse_main_Live_BF3)
            For Each ctrl As Control In Me.Controls
                If ctrl.GetType IsNot GetType(mseLabel) Then
                    _macroControl = ctrl
                    Dim _changed As Reflection.EventInfo = ctrl.GetType.GetEvent("Value_Changed")
                    _changed.AddEventHandler(ctrl, [Delegate].CreateDelegate(_changed.EventHandlerType, Me, "Value_Changed"))
                End If
                ctrl.Cursor = Cursors.Hand
            Next
            PlayAnimationMain()
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' A refused or failed save leaves the dialog open with Accept reading ERROR.
    ''' </summary>
    Protected Overrides Sub lbl_Accept_Click(sender As Object, e As EventArgs)
        Dim serviceClient As MseService.WebServiceSoapClient = Nothing
        Try
            mse_submain_Configure_BF3.SaveMacroControl(_macroControl, _macroControl._localMacro, _macroControl._isPrimary)
            serviceClient = New MseService.WebServiceSoapClient
            Dim _saved As MseService.mseBF3MacroDto = serviceClient.LiveUpdatemseBF3Macro(clientuser, _macroControl._localMacro)
            serviceClient.Close()
            If _saved Is Nothing Then
                lbl_Accept.Text = "ERROR"
            Else
                If _localMain.clientUser.mseUserSettings.Item(0).Sound_Interface Then
                    AudioProvider.Sound.PlayResource("LiveShutdownLOW", False)
                End If
                Me.Close()
            End If
        Catch ex As Exception
            If serviceClient IsNot Nothing Then serviceClient.Abort()
        End Try
    End Sub

End Class
