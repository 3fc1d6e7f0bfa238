Namespace My

    Partial Friend Class MyApplication

        ' The windows call the service on the UI thread. Under Mono, with the WinForms synchronization
        ' context installed, such a call can hang until its timeout, so none is installed.
        Private Sub MyApplication_Startup(sender As Object, e As ApplicationServices.StartupEventArgs) Handles Me.Startup
            WindowsFormsSynchronizationContext.AutoInstall = False
        End Sub

    End Class

End Namespace
