Namespace My
    Partial Friend Class MyApplication
        Private Sub MyApplication_UnhandledException(ByVal sender As Object, ByVal e As ApplicationServices.UnhandledExceptionEventArgs) Handles Me.UnhandledException
            MessageBox.Show(e.Exception.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            ' Setting ExitApplication to False keeps the program running after the message box, so
            ' an unhandled error is reported rather than fatal.
            e.ExitApplication = False
        End Sub
    End Class
End Namespace
