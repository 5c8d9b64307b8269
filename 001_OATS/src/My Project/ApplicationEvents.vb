Namespace My

    Partial Friend Class MyApplication

        ''' <summary>
        ''' An exception that no handler caught is logged, and the program ends through the main window's own
        ''' close, which asks once: Mono's Application.Exit would ask it again for each hidden form it disposes.
        ''' </summary>
        Private Sub MyApplication_UnhandledException(ByVal sender As Object, ByVal e As ApplicationServices.UnhandledExceptionEventArgs) Handles Me.UnhandledException
            writeErrorLog("MyApplication", "UnhandledException", e.Exception, "", "", False)
            If fMain IsNot Nothing AndAlso Not fMain.IsDisposed Then
                e.ExitApplication = False
                fMain.Close()
            End If
        End Sub
    End Class

End Namespace
