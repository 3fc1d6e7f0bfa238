' Stand-in for the Logitech LCD SDK: the keyboard screen the live windows write to, keeping the
' background, title and lines last set and counting the pages sent with Update.

''' <summary>The kind of screen; a field left at 0 is not COLOR, so it means the mono screen.</summary>
Public Enum LCD_TYPE
    COLOR = 2
End Enum

Public Enum MONO_TEXT_LINE
    LINE_0
    LINE_1
    LINE_2
    LINE_3
End Enum

Public Enum COLOR_TEXT_LINE
    LINE_0
    LINE_1
    LINE_2
    LINE_3
End Enum

Public Class LogiLcd

    Public ColorBackground As Bitmap
    Public MonoBackground As Bitmap
    ''' <summary>Title text and colour, in percent as passed, like the lines.</summary>
    Public ColorTitle As (Text As String, R As Integer, G As Integer, B As Integer)
    Public ReadOnly ColorText(COLOR_TEXT_LINE.LINE_3) As (Text As String, R As Integer, G As Integer, B As Integer)
    Public ReadOnly MonoText(MONO_TEXT_LINE.LINE_3) As String
    ''' <summary>How many times the page was sent to the screen.</summary>
    Public Updates As Integer

    Public Sub SetColorBackground(bitmap As Bitmap)
        ColorBackground = bitmap
    End Sub

    Public Sub SetMonoBackground(bitmap As Bitmap)
        MonoBackground = bitmap
    End Sub

    Public Sub SetColorTitle(text As String, red As Integer, green As Integer, blue As Integer)
        ColorTitle = (text, red, green, blue)
    End Sub

    Public Sub SetColorText(line As COLOR_TEXT_LINE, text As String, red As Integer, green As Integer, blue As Integer)
        ColorText(line) = (text, red, green, blue)
    End Sub

    Public Sub SetMonoText(line As MONO_TEXT_LINE, text As String)
        MonoText(line) = text
    End Sub

    Public Sub Update()
        Updates += 1
    End Sub

End Class
