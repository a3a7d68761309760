Namespace My

    Partial Friend Class MyApplication

        ''' <summary>
        ''' An error that escapes a screen is shown, and the program goes on. Under Mono, opening the
        ''' export folder at the end of an export fails where no desktop can open it.
        ''' </summary>
        Private Sub MyApplication_UnhandledException(sender As Object, e As ApplicationServices.UnhandledExceptionEventArgs) Handles Me.UnhandledException
            e.ExitApplication = False
            MsgBox(e.Exception.Message)
        End Sub
    End Class
End Namespace
