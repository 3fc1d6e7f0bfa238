' What the login box uses besides the ini file.
Namespace Mse_LocalDB

    Public Class mse_FingerPrint
        Implements IDisposable

        ' True when the login text is an e-mail address (name@domain.tld), not a user name.
        Public Function isEmail(text As String) As Boolean
            Return Regex.IsMatch(text.Trim, "^[^@\s]+@[^@\s]+\.[^@\s.]+$")
        End Function

        Public Sub Dispose() Implements IDisposable.Dispose
        End Sub

    End Class

    Public Class mse_DogWatch

        Private Shared ReadOnly _random As New Random

        ' The watch on the program file at path; the login starts one before it signs in.
        Public Shared Function DoWatcher(path As String) As Dog
            Return New Dog
        End Function

        ' A string of length characters, each drawn at random from chars (the windows' titles).
        Public Shared Function RandomString(length As Integer, chars As String) As String
            Return New String(Enumerable.Range(0, length).Select(Function(i) chars(_random.Next(chars.Length))).ToArray)
        End Function

    End Class

    ' The watch DoWatcher returns; the login reads nothing from it.
    Public Class Dog
    End Class

End Namespace
