' Stand-in for the global keyboard hook (GlobalMouseKeyboardLibrary): the keys pressed and
' released anywhere in the system, raised through SendKeyDown and SendKeyUp.
Namespace GlobalMouseKeyboardLibrary

    Public Class GlobalKeyboardHook
        Public Event KeyDown As KeyEventHandler
        Public Event KeyUp As KeyEventHandler

        Public Sub SendKeyDown(key As Keys)
            RaiseEvent KeyDown(Me, New KeyEventArgs(key))
        End Sub

        Public Sub SendKeyUp(key As Keys)
            RaiseEvent KeyUp(Me, New KeyEventArgs(key))
        End Sub
    End Class

End Namespace
