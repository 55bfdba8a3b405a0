Namespace My

    Partial Friend Class MyApplication

        ' Core's AssemblyResolve must be in place before the menu needs the tab control.
        Private Sub MyApplication_Startup(sender As Object, e As ApplicationServices.StartupEventArgs) Handles Me.Startup
            Core.EnsureInitialized()
        End Sub
    End Class
End Namespace
