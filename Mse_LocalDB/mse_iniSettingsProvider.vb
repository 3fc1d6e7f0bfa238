Namespace Mse_LocalDB

    ' Reads an ini file: "[section]" lines, and "key=value" lines under them (";" starts a comment
    ' line). Section and key names match without regard to case.
    Public Class mse_iniSettingsProvider
        Implements IDisposable

        Private ReadOnly _values As New Dictionary(Of String, String)(StringComparer.OrdinalIgnoreCase)

        Public Sub Load(path As String)
            Dim section = ""
            For Each line In File.ReadAllLines(path).Select(Function(l) l.Trim)
                If line.StartsWith("[") AndAlso line.EndsWith("]") Then
                    section = line.Substring(1, line.Length - 2).Trim
                ElseIf line.Contains("=") AndAlso Not line.StartsWith(";") Then
                    Dim i = line.IndexOf("="c)
                    _values(section & "]" & line.Substring(0, i).Trim) = line.Substring(i + 1).Trim
                End If
            Next
        End Sub

        ' The value of key in section, or Nothing when the file has none.
        Public Function GetKeyValue(section As String, key As String) As String
            Dim value As String = Nothing
            _values.TryGetValue(section & "]" & key, value)
            Return value
        End Function

        Public Sub Dispose() Implements IDisposable.Dispose
            _values.Clear()
        End Sub

    End Class

End Namespace
