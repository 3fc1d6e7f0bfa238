' Stand-in for the Razer Chroma library (Corale.Colore): the SDK entry point and a present
' keyboard, mouse and mousepad, each keeping the colour it was last given.

Namespace Corale.Colore.Core

    ''' <summary>The Chroma SDK, initialised, with one device of each kind.</summary>
    Public Class Chroma
        Public Shared ReadOnly Property Instance As New Chroma

        Public ReadOnly Property Initialized As Boolean = True

        Public ReadOnly Property Keyboard As IKeyboard
            Get
                Return Core.Keyboard.Instance
            End Get
        End Property

        Public ReadOnly Property Mouse As IMouse
            Get
                Return Core.Mouse.Instance
            End Get
        End Property

        Public ReadOnly Property Mousepad As IMousepad
            Get
                Return Core.Mousepad.Instance
            End Get
        End Property
    End Class

    Public Interface IKeyboard
        Sub SetKey(key As Razer.Keyboard.Key, color As Color, Optional clear As Boolean = False)
        Sub SetStatic(effect As Razer.Keyboard.Effects.Static)
        Sub Clear()
    End Interface

    Public Interface IMouse
        Sub SetLed(led As Razer.Mouse.Led, color As Color, Optional clear As Boolean = False)
        Sub SetStatic(effect As Razer.Mouse.Effects.Static)
        Sub Clear()
    End Interface

    ''' <summary>A device that can be lit whole.</summary>
    Public Interface IDevice
        Sub SetAll(color As Color)
    End Interface

    Public Interface IMousepad : Inherits IDevice
        Sub SetStatic(effect As Razer.Mousepad.Effects.Static)
    End Interface

    ''' <summary>
    ''' The lighting of one device: the colour of each key or LED set on its own since the last
    ''' fill, and the fill colour every other one shows (black after Clear).
    ''' </summary>
    Public MustInherit Class ChromaDevice(Of TKey)
        Public ReadOnly Colors As New Dictionary(Of TKey, Color)
        Public Property AllColor As Color = Color.Black

        ''' <summary>The colour the key or LED shows now.</summary>
        Default Public ReadOnly Property Item(key As TKey) As Color
            Get
                SyncLock Colors
                    If Colors.ContainsKey(key) Then Return Colors(key)
                    Return AllColor
                End SyncLock
            End Get
        End Property

        Protected Sub Paint(key As TKey, color As Color, clear As Boolean)
            SyncLock Colors
                If clear Then Fill(Color.Black)
                Colors(key) = color
            End SyncLock
        End Sub

        Protected Sub Fill(color As Color)
            SyncLock Colors
                Colors.Clear()
                AllColor = color
            End SyncLock
        End Sub
    End Class

    Public Class Keyboard : Inherits ChromaDevice(Of Razer.Keyboard.Key) : Implements IKeyboard
        Public Shared ReadOnly Property Instance As New Keyboard

        Public Sub SetKey(key As Razer.Keyboard.Key, color As Color, Optional clear As Boolean = False) Implements IKeyboard.SetKey
            Paint(key, color, clear)
        End Sub

        Public Sub SetStatic(effect As Razer.Keyboard.Effects.Static) Implements IKeyboard.SetStatic
            Fill(effect.Color)
        End Sub

        Public Sub Clear() Implements IKeyboard.Clear
            Fill(Color.Black)
        End Sub
    End Class

    Public Class Mouse : Inherits ChromaDevice(Of Razer.Mouse.Led) : Implements IMouse
        Public Shared ReadOnly Property Instance As New Mouse

        Public Sub SetLed(led As Razer.Mouse.Led, color As Color, Optional clear As Boolean = False) Implements IMouse.SetLed
            If led = Razer.Mouse.Led.All Then
                Fill(color)
            Else
                Paint(led, color, clear)
            End If
        End Sub

        Public Sub SetStatic(effect As Razer.Mouse.Effects.Static) Implements IMouse.SetStatic
            SetLed(effect.Led, effect.Color)
        End Sub

        Public Sub Clear() Implements IMouse.Clear
            Fill(Color.Black)
        End Sub
    End Class

    Public Class Mousepad : Inherits ChromaDevice(Of Integer) : Implements IMousepad
        Public Shared ReadOnly Property Instance As New Mousepad

        Public Sub SetAll(color As Color) Implements IDevice.SetAll
            Fill(color)
        End Sub

        Public Sub SetStatic(effect As Razer.Mousepad.Effects.Static) Implements IMousepad.SetStatic
            Fill(effect.Color)
        End Sub
    End Class

End Namespace
