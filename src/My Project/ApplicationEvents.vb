Namespace My

    Partial Friend Class MyApplication

        ''' <summary>
        ''' An error no handler catches is reported like the others, and the program goes on.
        ''' </summary>
        Private Sub MyApplication_UnhandledException(sender As Object, e As ApplicationServices.UnhandledExceptionEventArgs) Handles Me.UnhandledException
            GeneralError("UnhandledException", e.Exception)
            e.ExitApplication = False
        End Sub

    End Class

End Namespace
