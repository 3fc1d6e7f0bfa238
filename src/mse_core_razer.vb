''' <summary>
''' Holds a fixed table from Windows Forms Keys values to the integer key codes of the Razer
''' lighting software. The constructor fills it once, and getRazerKey reads it. Dispose only marks
''' the object as disposed, because nothing else is owned.
''' </summary>
Public Class mse_core_razer : Implements IDisposable
    ''' <summary>
    ''' Keyed by the integer value of a Keys member without modifier bits. Every mapped code is
    ''' unique, and the codes fall in runs inside blocks of 256: 1 to 17, 257 to 277, 513 to 533,
    ''' 769 to 788, 1025 to 1044 and 1281 to 1300.
    ''' </summary>
    Dim KeysCodeRazer As New Dictionary(Of Integer, Integer)

    Public Sub New()
        ' Must run before any lookup, since getRazerKey reads only what this adds.
        Init_Keys()
    End Sub

    Private Sub Init_Keys()

        ' Dictionary.Add throws on a repeated key, and the empty catch swallows it. One duplicate
        ' key would stop the table at that point, and every later key would look up as unmapped
        ' and return 0.
        Try
            KeysCodeRazer.Add(Keys.Escape, 1)
            KeysCodeRazer.Add(Keys.F1, 3)
            KeysCodeRazer.Add(Keys.F2, 4)
            KeysCodeRazer.Add(Keys.F3, 5)
            KeysCodeRazer.Add(Keys.F4, 6)
            KeysCodeRazer.Add(Keys.F5, 7)
            KeysCodeRazer.Add(Keys.F6, 8)
            KeysCodeRazer.Add(Keys.F7, 9)
            KeysCodeRazer.Add(Keys.F8, 10)
            KeysCodeRazer.Add(Keys.F9, 11)
            KeysCodeRazer.Add(Keys.F10, 12)
            KeysCodeRazer.Add(Keys.F11, 13)
            KeysCodeRazer.Add(Keys.F12, 14)
            KeysCodeRazer.Add(Keys.PrintScreen, 15)
            KeysCodeRazer.Add(Keys.Scroll, 16)
            KeysCodeRazer.Add(Keys.Pause, 17)
            KeysCodeRazer.Add(Keys.Oem8, 257)
            KeysCodeRazer.Add(Keys.D1, 258)
            KeysCodeRazer.Add(Keys.D2, 259)
            KeysCodeRazer.Add(Keys.D3, 260)
            KeysCodeRazer.Add(Keys.D4, 261)
            KeysCodeRazer.Add(Keys.D5, 262)
            KeysCodeRazer.Add(Keys.D6, 263)
            KeysCodeRazer.Add(Keys.D7, 264)
            KeysCodeRazer.Add(Keys.D8, 265)
            KeysCodeRazer.Add(Keys.D9, 266)
            KeysCodeRazer.Add(Keys.D0, 267)
            KeysCodeRazer.Add(Keys.OemMinus, 268)
            KeysCodeRazer.Add(Keys.Oemplus, 269)
            KeysCodeRazer.Add(Keys.Back, 270)
            KeysCodeRazer.Add(Keys.Insert, 271)
            KeysCodeRazer.Add(Keys.Home, 272)
            KeysCodeRazer.Add(Keys.PageUp, 273)
            KeysCodeRazer.Add(Keys.NumLock, 274)
            KeysCodeRazer.Add(Keys.Divide, 275)
            KeysCodeRazer.Add(Keys.Multiply, 276)
            KeysCodeRazer.Add(Keys.Subtract, 277)
            KeysCodeRazer.Add(Keys.Tab, 513)
            KeysCodeRazer.Add(Keys.Q, 514)
            KeysCodeRazer.Add(Keys.W, 515)
            KeysCodeRazer.Add(Keys.E, 516)
            KeysCodeRazer.Add(Keys.R, 517)
            KeysCodeRazer.Add(Keys.T, 518)
            KeysCodeRazer.Add(Keys.Y, 519)
            KeysCodeRazer.Add(Keys.U, 520)
            KeysCodeRazer.Add(Keys.I, 521)
            KeysCodeRazer.Add(Keys.O, 522)
            KeysCodeRazer.Add(Keys.P, 523)
            KeysCodeRazer.Add(Keys.OemOpenBrackets, 524)
            KeysCodeRazer.Add(Keys.Oem6, 525)
            KeysCodeRazer.Add(Keys.Enter, 782)
            KeysCodeRazer.Add(Keys.Delete, 527)
            KeysCodeRazer.Add(Keys.End, 528)
            KeysCodeRazer.Add(Keys.PageDown, 529)
            KeysCodeRazer.Add(Keys.NumPad7, 530)
            KeysCodeRazer.Add(Keys.NumPad8, 531)
            KeysCodeRazer.Add(Keys.NumPad9, 532)
            KeysCodeRazer.Add(Keys.Add, 533)
            KeysCodeRazer.Add(Keys.CapsLock, 769)
            ' For example, Keys.A is 65 and maps to 770, which is 3 times 256 plus 2; Keys.Z (90)
            ' maps to 1027, which is 4 times 256 plus 3.
            KeysCodeRazer.Add(Keys.A, 770)
            KeysCodeRazer.Add(Keys.S, 771)
            KeysCodeRazer.Add(Keys.D, 772)
            KeysCodeRazer.Add(Keys.F, 773)
            KeysCodeRazer.Add(Keys.G, 774)
            KeysCodeRazer.Add(Keys.H, 775)
            KeysCodeRazer.Add(Keys.J, 776)
            KeysCodeRazer.Add(Keys.K, 777)
            KeysCodeRazer.Add(Keys.L, 778)
            KeysCodeRazer.Add(Keys.Oem1, 779)
            KeysCodeRazer.Add(Keys.Oemtilde, 780)
            KeysCodeRazer.Add(Keys.Oem7, 781)
            KeysCodeRazer.Add(Keys.NumPad4, 786)
            KeysCodeRazer.Add(Keys.NumPad5, 787)
            KeysCodeRazer.Add(Keys.NumPad6, 788)
            KeysCodeRazer.Add(Keys.LShiftKey, 1025)
            KeysCodeRazer.Add(Keys.OemBackslash, 1026)
            KeysCodeRazer.Add(Keys.Z, 1027)
            KeysCodeRazer.Add(Keys.X, 1028)
            KeysCodeRazer.Add(Keys.C, 1029)
            KeysCodeRazer.Add(Keys.V, 1030)
            KeysCodeRazer.Add(Keys.B, 1031)
            KeysCodeRazer.Add(Keys.N, 1032)
            KeysCodeRazer.Add(Keys.M, 1033)
            KeysCodeRazer.Add(Keys.Oemcomma, 1034)
            KeysCodeRazer.Add(Keys.OemPeriod, 1035)
            KeysCodeRazer.Add(Keys.Oem2, 1036)
            KeysCodeRazer.Add(Keys.RShiftKey, 1038)
            KeysCodeRazer.Add(Keys.Up, 1040)
            KeysCodeRazer.Add(Keys.NumPad1, 1042)
            KeysCodeRazer.Add(Keys.NumPad2, 1043)
            KeysCodeRazer.Add(Keys.NumPad3, 1044)
            KeysCodeRazer.Add(Keys.LControlKey, 1281)
            KeysCodeRazer.Add(Keys.LWin, 1282)
            KeysCodeRazer.Add(Keys.LMenu, 1283)
            KeysCodeRazer.Add(Keys.Space, 1287)
            KeysCodeRazer.Add(Keys.RMenu, 1291)
            KeysCodeRazer.Add(Keys.Apps, 1293)
            KeysCodeRazer.Add(Keys.RControlKey, 1294)
            KeysCodeRazer.Add(Keys.Left, 1295)
            KeysCodeRazer.Add(Keys.Down, 1296)
            KeysCodeRazer.Add(Keys.Right, 1297)
            KeysCodeRazer.Add(Keys.NumPad0, 1299)
            KeysCodeRazer.Add(Keys.Decimal, 1300)
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Return Razer Key Code 
    ''' </summary>    
    Public Function getRazerKey(_key As Integer) As Integer
        Try
            ' The indexer throws KeyNotFoundException for any key not added in Init_Keys, for
            ' example Keys.F13.
            Return KeysCodeRazer(_key)
        Catch ex As Exception
            ' Nothing becomes 0 for an Integer return, and no mapped code is 0 (the smallest is 1,
            ' for Escape). Callers can therefore test the result for 0 to detect an unmapped key.
            Return Nothing
        End Try
    End Function

#Region "IDisposable Support"
    Private disposedValue As Boolean ' To detect redundant calls

    ' IDisposable
    Protected Overridable Sub Dispose(disposing As Boolean)
        ' The disposing branch is empty, so Dispose only sets disposedValue, and calling it again
        ' does nothing more.
        If Not Me.disposedValue Then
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
