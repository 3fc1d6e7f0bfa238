' Stand-in for the XInput controller wrapper (Mse.Net.XInputWrapper): an Xbox controller whose
' state is set through SetState, as the device would, raising StateChanged while polling runs.
Namespace Mse.Net.XInputWrapper

    Public Class XboxControllerStateChangedEventArgs : Inherits EventArgs
    End Class

    Public Class XboxController

        ''' <summary>True from StartPolling until StopPolling; while False no controller raises StateChanged.</summary>
        Public Shared Property Polling As Boolean

        Public Shared Sub StartPolling()
            Polling = True
        End Sub

        Public Shared Sub StopPolling()
            Polling = False
        End Sub

        Public Event StateChanged(sender As Object, e As XboxControllerStateChangedEventArgs)

        Public ReadOnly Property IsXPressed As Boolean
        Public ReadOnly Property IsYPressed As Boolean
        Public ReadOnly Property IsDPadLeftPressed As Boolean
        Public ReadOnly Property IsDPadRightPressed As Boolean
        Public ReadOnly Property IsRightShoulderPressed As Boolean
        ''' <summary>How far the trigger is pulled, 0 (released) to 255.</summary>
        Public ReadOnly Property LeftTrigger As Integer
        Public ReadOnly Property RightTrigger As Integer

        ''' <summary>The buttons and triggers as the device now reports them.</summary>
        Public Sub SetState(Optional x As Boolean = False, Optional y As Boolean = False,
                            Optional dPadLeft As Boolean = False, Optional dPadRight As Boolean = False,
                            Optional rightShoulder As Boolean = False,
                            Optional leftTrigger As Integer = 0, Optional rightTrigger As Integer = 0)
            _IsXPressed = x
            _IsYPressed = y
            _IsDPadLeftPressed = dPadLeft
            _IsDPadRightPressed = dPadRight
            _IsRightShoulderPressed = rightShoulder
            _LeftTrigger = leftTrigger
            _RightTrigger = rightTrigger
            If Polling Then RaiseEvent StateChanged(Me, New XboxControllerStateChangedEventArgs)
        End Sub

    End Class

End Namespace
