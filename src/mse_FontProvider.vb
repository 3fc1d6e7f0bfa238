Imports System.IO
Imports System.Runtime.InteropServices
Imports Microsoft.Win32

''' <summary>
''' Installs or removes a bundled font system-wide by copying it into the Windows Fonts folder and
''' registering it with GDI and the registry. It then starts Updater.exe and ends the process.
''' </summary>
Public Class mse_FontProvider

    ''' <summary>
    ''' Used with WM_FONTCHANGE to notify all top-level windows so running programs reload their
    ''' font lists.
    ''' </summary>
    Public Const HWND_BROADCAST As Integer = &HFFFF
    Public Const WM_FONTCHANGE As Integer = &H1D

    <DllImport("gdi32.dll", EntryPoint:="RemoveFontResource")>
    Public Shared Function RemoveFontResource(ByVal lpFileName As String) As Integer : End Function

    <DllImport("gdi32", EntryPoint:="AddFontResource")>
    Public Shared Function AddFontResourceA(ByVal lpFileName As String) As Integer
    End Function


    <DllImport("gdi32.dll")>
    Private Shared Function AddFontResource(lpszFilename As String) As Integer
    End Function

    <DllImport("gdi32.dll")>
    Private Shared Function CreateScalableFontResource(fdwHidden As UInteger, lpszFontRes As String, lpszFontFile As String, lpszCurrentPath As String) As Integer
    End Function

    <DllImport("user32.dll")>
    Public Shared Function SendMessage(ByVal hWnd As IntPtr, ByVal wMsg As Integer, ByVal wParam As IntPtr, ByVal lParam As IntPtr) As Integer
    End Function

    Public Shared Sub RegisterFont(contentFontName As String)

        Dim fontDestination As String = Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.Fonts), contentFontName)

        ' Only the file name decides whether the font counts as installed; if it already exists,
        ' nothing happens and the app keeps running.
        If Not File.Exists(fontDestination) Then
            ' If the font is missing from the Font folder beside the executable, File.Copy throws
            ' before anything is registered.
            File.Copy(Path.Combine(Application.StartupPath & "\Font\", contentFontName), fontDestination)

            Dim collection As New System.Drawing.Text.PrivateFontCollection
            collection.AddFontFile(fontDestination)

            ' The registry value name comes from the first family in the copied file, so a family
            ' "Foo" gives "Foo Regular (TrueType)".
            Dim fName As String = collection.Families(0).Name & " Regular (TrueType)"
            AddFontResource(fontDestination)
            SendMessage(New IntPtr(HWND_BROADCAST), WM_FONTCHANGE, IntPtr.Zero, IntPtr.Zero)
            Microsoft.Win32.Registry.SetValue("HKEY_LOCAL_MACHINE\SOFTWARE\Microsoft\Windows NT\CurrentVersion\Fonts", fName, contentFontName, RegistryValueKind.String)

            ' For App.exe this runs "Updater.exe -font -App.exe", and End then stops this process
            ' at once, so nothing after the call runs.
            Shell("Updater.exe -font -" & Path.GetFileName(Application.ExecutablePath), AppWinStyle.MinimizedFocus)
            End
        End If
    End Sub

    Public Shared Sub UnRegisterFont(contentFontName As String)

        Dim fontDestination As String = Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.Fonts), contentFontName)

        If File.Exists(fontDestination) Then

            Dim collection As New System.Drawing.Text.PrivateFontCollection
            collection.AddFontFile(fontDestination)

            ' Read before deletion, since the name comes from the file itself.
            Dim fName As String = collection.Families(0).Name & " Regular (TrueType)"
            collection.Dispose()

            Try
                ' A missing key, a missing value or lacking write rights all throw here, and the
                ' catch lets the font removal and file deletion go on.
                Dim keys As RegistryKey = Registry.LocalMachine.OpenSubKey("SOFTWARE\Microsoft\Windows NT\CurrentVersion\Fonts", True)
                keys.DeleteValue(fName)
            Catch
            End Try

            RemoveFontResource(fontDestination)

            File.Delete(fontDestination)

            Shell("Updater.exe -unfont -" & Path.GetFileName(Application.ExecutablePath), AppWinStyle.MinimizedFocus)
            End
        End If
    End Sub

End Class
