Imports Mse.Net.XInputWrapper.XINPUT

''' <summary>
''' Holds a fixed table from Windows Forms Keys values to the integer key codes of the Logitech
''' lighting software and answers single-key lookups against it. The constructor fills the table
''' once, and nothing changes it afterwards. Dispose releases nothing, because the class owns
''' nothing that needs cleanup.
''' </summary>
Public Class mse_core_helper : Implements IDisposable

    ''' <summary>
    ''' Keyed by the integer value of a Keys member with no modifier bits, so Keys.A (65) is found
    ''' but a combined value such as Keys.Shift Or Keys.A is not. Oem7 and OemBackslash both map to
    ''' 43, so one code can come from two keys and the table cannot be reversed uniquely.
    ''' </summary>
    Dim KeysCodeLogitech As New Dictionary(Of Integer, Integer)

    Public Sub New()
        ' The table has to be filled before any lookup; on an empty table every lookup falls into
        ' the catch and returns Nothing.
        Init_Keys()
    End Sub

    Private Sub Init_Keys()
        ' Dictionary.Add throws on a repeated key, and the empty catch swallows it. A duplicate
        ' key added while editing the list would therefore silently stop the table at that entry,
        ' leaving every later key unmapped.
        Try
            KeysCodeLogitech.Add(Keys.Escape, 1)
            KeysCodeLogitech.Add(Keys.F1, 59)
            KeysCodeLogitech.Add(Keys.F2, 60)
            KeysCodeLogitech.Add(Keys.F3, 61)
            KeysCodeLogitech.Add(Keys.F4, 62)
            KeysCodeLogitech.Add(Keys.F5, 63)
            KeysCodeLogitech.Add(Keys.F6, 64)
            KeysCodeLogitech.Add(Keys.F7, 65)
            KeysCodeLogitech.Add(Keys.F8, 66)
            KeysCodeLogitech.Add(Keys.F9, 67)
            KeysCodeLogitech.Add(Keys.F10, 68)
            KeysCodeLogitech.Add(Keys.F11, 87)
            KeysCodeLogitech.Add(Keys.F12, 88)
            ' Codes of 256 and above (285, 309, 311, 312 and 325 to 349) sit in the same table as
            ' the small ones and are returned unchanged.
            KeysCodeLogitech.Add(Keys.PrintScreen, 311)
            KeysCodeLogitech.Add(Keys.Scroll, 70)
            KeysCodeLogitech.Add(Keys.Pause, 69)
            KeysCodeLogitech.Add(Keys.Oem8, 41)
            KeysCodeLogitech.Add(Keys.D1, 2)
            KeysCodeLogitech.Add(Keys.D2, 3)
            KeysCodeLogitech.Add(Keys.D3, 4)
            KeysCodeLogitech.Add(Keys.D4, 5)
            KeysCodeLogitech.Add(Keys.D5, 6)
            KeysCodeLogitech.Add(Keys.D6, 7)
            KeysCodeLogitech.Add(Keys.D7, 8)
            KeysCodeLogitech.Add(Keys.D8, 9)
            KeysCodeLogitech.Add(Keys.D9, 10)
            KeysCodeLogitech.Add(Keys.D0, 11)
            KeysCodeLogitech.Add(Keys.OemMinus, 12)
            KeysCodeLogitech.Add(Keys.Oemplus, 13)
            KeysCodeLogitech.Add(Keys.Back, 14)
            KeysCodeLogitech.Add(Keys.Insert, 338)
            KeysCodeLogitech.Add(Keys.Home, 327)
            KeysCodeLogitech.Add(Keys.PageUp, 329)
            KeysCodeLogitech.Add(Keys.NumLock, 325)
            KeysCodeLogitech.Add(Keys.Divide, 309)
            KeysCodeLogitech.Add(Keys.Multiply, 55)
            KeysCodeLogitech.Add(Keys.Subtract, 74)
            KeysCodeLogitech.Add(Keys.Tab, 15)
            KeysCodeLogitech.Add(Keys.Q, 16)
            KeysCodeLogitech.Add(Keys.W, 17)
            KeysCodeLogitech.Add(Keys.E, 18)
            KeysCodeLogitech.Add(Keys.R, 19)
            KeysCodeLogitech.Add(Keys.T, 20)
            KeysCodeLogitech.Add(Keys.Y, 21)
            KeysCodeLogitech.Add(Keys.U, 22)
            KeysCodeLogitech.Add(Keys.I, 23)
            KeysCodeLogitech.Add(Keys.O, 24)
            KeysCodeLogitech.Add(Keys.P, 25)
            KeysCodeLogitech.Add(Keys.OemOpenBrackets, 26)
            KeysCodeLogitech.Add(Keys.Oem6, 27)
            KeysCodeLogitech.Add(Keys.Enter, 28)
            KeysCodeLogitech.Add(Keys.Delete, 339)
            KeysCodeLogitech.Add(Keys.End, 335)
            KeysCodeLogitech.Add(Keys.PageDown, 337)
            KeysCodeLogitech.Add(Keys.NumPad7, 71)
            KeysCodeLogitech.Add(Keys.NumPad8, 72)
            KeysCodeLogitech.Add(Keys.NumPad9, 73)
            KeysCodeLogitech.Add(Keys.Add, 78)
            KeysCodeLogitech.Add(Keys.CapsLock, 58)
            KeysCodeLogitech.Add(Keys.A, 30)
            KeysCodeLogitech.Add(Keys.S, 31)
            KeysCodeLogitech.Add(Keys.D, 32)
            KeysCodeLogitech.Add(Keys.F, 33)
            KeysCodeLogitech.Add(Keys.G, 34)
            KeysCodeLogitech.Add(Keys.H, 35)
            KeysCodeLogitech.Add(Keys.J, 36)
            KeysCodeLogitech.Add(Keys.K, 37)
            KeysCodeLogitech.Add(Keys.L, 38)
            KeysCodeLogitech.Add(Keys.Oem1, 39)
            KeysCodeLogitech.Add(Keys.Oemtilde, 40)
            KeysCodeLogitech.Add(Keys.Oem7, 43)
            KeysCodeLogitech.Add(Keys.NumPad4, 75)
            KeysCodeLogitech.Add(Keys.NumPad5, 76)
            KeysCodeLogitech.Add(Keys.NumPad6, 77)
            KeysCodeLogitech.Add(Keys.LShiftKey, 42)
            KeysCodeLogitech.Add(Keys.OemBackslash, 43)
            KeysCodeLogitech.Add(Keys.Z, 44)
            KeysCodeLogitech.Add(Keys.X, 45)
            KeysCodeLogitech.Add(Keys.C, 46)
            KeysCodeLogitech.Add(Keys.V, 47)
            KeysCodeLogitech.Add(Keys.B, 48)
            KeysCodeLogitech.Add(Keys.N, 49)
            KeysCodeLogitech.Add(Keys.M, 50)
            KeysCodeLogitech.Add(Keys.Oemcomma, 51)
            KeysCodeLogitech.Add(Keys.OemPeriod, 52)
            KeysCodeLogitech.Add(Keys.Oem2, 53)
            KeysCodeLogitech.Add(Keys.RShiftKey, 54)
            KeysCodeLogitech.Add(Keys.Up, 328)
            KeysCodeLogitech.Add(Keys.NumPad1, 79)
            KeysCodeLogitech.Add(Keys.NumPad2, 80)
            KeysCodeLogitech.Add(Keys.NumPad3, 81)
            KeysCodeLogitech.Add(Keys.LControlKey, 29)
            KeysCodeLogitech.Add(Keys.LWin, 347)
            KeysCodeLogitech.Add(Keys.LMenu, 56)
            KeysCodeLogitech.Add(Keys.Space, 57)
            KeysCodeLogitech.Add(Keys.RMenu, 312)
            KeysCodeLogitech.Add(Keys.Apps, 349)
            KeysCodeLogitech.Add(Keys.RControlKey, 285)
            KeysCodeLogitech.Add(Keys.Left, 331)
            KeysCodeLogitech.Add(Keys.Down, 336)
            KeysCodeLogitech.Add(Keys.Right, 333)
            KeysCodeLogitech.Add(Keys.NumPad0, 82)
            KeysCodeLogitech.Add(Keys.Decimal, 83)

        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Return Logitech Key Code
    ''' </summary>
    Public Function getLogitechKey(_key As Integer) As keyboardNames
        ' Looks the key up directly; for Keys.F1 (112) the stored 59 is converted to the declared
        ' return type keyboardNames.
        Try
            Return KeysCodeLogitech(_key)
        Catch ex As Exception
            ' An unmapped key makes the indexer throw KeyNotFoundException, so the caller gets
            ' Nothing, the default of the return type, rather than an exception.
            Return Nothing
        End Try
    End Function

#Region "IDisposable Support"
    ''' <summary>
    ''' Set by the first Dispose call and never cleared.
    ''' </summary>
    Private disposedValue As Boolean ' To detect redundant calls

    ' IDisposable
    Protected Overridable Sub Dispose(disposing As Boolean)
        If Not Me.disposedValue Then
            ' The disposing branch is empty, so a Dispose call only sets the flag, and repeated
            ' calls have no further effect.
            If disposing Then
            End If
        End If
        Me.disposedValue = True
    End Sub

    ' This code added by Visual Basic to correctly implement the disposable pattern.
    Public Sub Dispose() Implements IDisposable.Dispose
        ' Do not change this code.  Put cleanup code in Dispose(disposing As Boolean) above.
        Dispose(True)
    End Sub
#End Region

End Class
