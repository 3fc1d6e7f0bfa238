' Stand-in for the Windows input API (key and mouse injection, a low-level mouse hook) as the
' program uses it: nothing reaches the system; every key and mouse event sent is recorded, in
' order, in InputLog.Sent, and the hook's events are raised through its Send members.
Namespace DORMELIO.Core

    ''' <summary>Every key and mouse event sent, oldest first, e.g. "KeyDown R device", "Move 10,20".</summary>
    Public NotInheritable Class InputLog
        Public Shared ReadOnly Sent As New List(Of String)

        Friend Shared Sub Add(ParamArray parts As Object())
            SyncLock Sent
                Sent.Add(String.Join(" ", parts))
            End SyncLock
        End Sub
    End Class

    Public NotInheritable Class Keyboard
        Public Enum OriginEvents
            device
        End Enum

        ''' <summary>The origin the program marks its own events with.</summary>
        Public Shared _originEvents As OriginEvents

        Public Shared Sub KeyDown(key As Keys, origin As OriginEvents)
            InputLog.Add("KeyDown", key, origin)
        End Sub

        Public Shared Sub KeyUp(key As Keys, origin As OriginEvents)
            InputLog.Add("KeyUp", key, origin)
        End Sub

        ''' <summary>Presses the key, holds it delay milliseconds, releases it.</summary>
        Public Shared Sub KeyPress(key As Keys, delay As Integer, origin As OriginEvents)
            KeyDown(key, origin)
            Threading.Thread.Sleep(delay)
            KeyUp(key, origin)
        End Sub
    End Class

    Public NotInheritable Class Mouse
        Public Enum MouseKeys
            Left
            Right
        End Enum

        Public Enum OriginEvents
            device
        End Enum

        ''' <summary>The origin the program marks its own events with.</summary>
        Public Shared _originEvents As OriginEvents
        ''' <summary>Whether the system swaps the primary and secondary buttons.</summary>
        Public Shared IsLeftHanded As Boolean

        Public Shared Sub ButtonDown(button As MouseKeys, origin As OriginEvents)
            InputLog.Add("ButtonDown", button, origin)
        End Sub

        Public Shared Sub ButtonUp(button As MouseKeys, origin As OriginEvents)
            InputLog.Add("ButtonUp", button, origin)
        End Sub

        Public Shared Sub Move(x As Integer, y As Integer)
            InputLog.Add("Move", x & "," & y)
        End Sub
    End Class

    ''' <summary>The global mouse hook: the wheel turns, moves and button presses the system reports.</summary>
    Public Class MouseHook
        Public Enum MouseWheelEvents
            ScrollDown
            ScrollUp
        End Enum

        Public Structure POINT
            Public x As Integer
            Public y As Integer
        End Structure

        Public Event WheelEvent(wEvent As MouseWheelEvents)
        Public Event MouseMove(ptLocat As POINT)
        Public Event MouseDown(button As Mouse.MouseKeys)
        Public Event MouseUp(button As Mouse.MouseKeys)

        Public Sub SendWheel(wEvent As MouseWheelEvents)
            RaiseEvent WheelEvent(wEvent)
        End Sub

        Public Sub SendMove(x As Integer, y As Integer)
            RaiseEvent MouseMove(New POINT With {.x = x, .y = y})
        End Sub

        Public Sub SendButton(button As Mouse.MouseKeys, down As Boolean)
            If down Then RaiseEvent MouseDown(button) Else RaiseEvent MouseUp(button)
        End Sub
    End Class

End Namespace
