Imports Microsoft.VisualBasic.ApplicationServices

Namespace My

    Partial Friend Class MyApplication

        ' An error on the window thread goes to UnhandledException, as the application model does on Windows. Mono's
        ' does not: its message loop takes such an error itself and, with no handler, closes every window (seen with
        ' its DataGridView, which throws while painting a grid that has no columns and is narrower than its row headers).
        Private Sub MyApplication_Startup(sender As Object, e As StartupEventArgs) Handles Me.Startup
            AddHandler System.Windows.Forms.Application.ThreadException, Sub(s, a) OnUnhandledException(New UnhandledExceptionEventArgs(True, a.Exception))
        End Sub

        ' The error is logged as the windows log theirs, and the program goes on.
        Private Sub MyApplication_UnhandledException(sender As Object, e As UnhandledExceptionEventArgs) Handles Me.UnhandledException
            Dim cnx As New ClassConexion
            cnx.Log(e.Exception.ToString(), "MyApplication", "UnhandledException")
            e.ExitApplication = False
        End Sub

    End Class

End Namespace
