' Stand-in for the Razer Chroma library (Corale.Colore): the key and LED names and the static
' effects the program hands to the keyboard, mouse and mousepad.
Namespace Corale.Colore.Razer.Keyboard

    ''' <summary>
    ''' A keyboard key. Its value is the code mse_core_razer.getRazerKey returns, row * 256 +
    ''' column (Escape 1, Tab 513 ...); any such integer converts to a Key. The logo sits in the
    ''' top row past its last key.
    ''' </summary>
    Public Enum Key
        Logo = 20
    End Enum

End Namespace

Namespace Corale.Colore.Razer.Keyboard.Effects

    ''' <summary>One colour on every key.</summary>
    Public Structure [Static]
        Public ReadOnly Color As Core.Color

        Public Sub New(color As Core.Color)
            Me.Color = color
        End Sub
    End Structure

End Namespace

Namespace Corale.Colore.Razer.Mouse

    ''' <summary>A mouse LED; All stands for every LED at once.</summary>
    Public Enum Led
        Logo
        Backlight
        ScrollWheel
        Top
        Strip1
        Strip2
        Strip3
        Strip4
        Strip5
        Strip6
        Strip7
        Strip8
        Strip9
        Strip10
        Strip11
        Strip12
        Strip13
        Strip14
        Left1
        Left2
        Left3
        Left4
        Left5
        Left6
        Left7
        Right1
        Right2
        Right3
        Right4
        Right5
        Right6
        Right7
        LeftSide1
        LeftSide2
        LeftSide3
        LeftSide4
        LeftSide5
        LeftSide6
        LeftSide7
        RightSide1
        RightSide2
        RightSide3
        RightSide4
        RightSide5
        RightSide6
        RightSide7
        All
    End Enum

End Namespace

Namespace Corale.Colore.Razer.Mouse.Effects

    ''' <summary>One colour on one LED, or on all of them for Led.All.</summary>
    Public Structure [Static]
        Public ReadOnly Led As Led
        Public ReadOnly Color As Core.Color

        Public Sub New(led As Led, color As Core.Color)
            Me.Led = led
            Me.Color = color
        End Sub
    End Structure

End Namespace

Namespace Corale.Colore.Razer.Mousepad.Effects

    ''' <summary>One colour on the whole pad.</summary>
    Public Structure [Static]
        Public ReadOnly Color As Core.Color

        Public Sub New(color As Core.Color)
            Me.Color = color
        End Sub
    End Structure

End Namespace
