Namespace My

    Partial Friend Class MyApplication

        ''' <summary>
        ''' The application framework ends the program after an unhandled exception once this event
        ''' is handled (ExitApplication); Mono raises the event but goes on, so the program ends here.
        ''' </summary>
        Private Sub MyApplication_UnhandledException(sender As Object, e As ApplicationServices.UnhandledExceptionEventArgs) Handles Me.UnhandledException
            If e.ExitApplication Then Environment.Exit(1)
        End Sub
    End Class
End Namespace
