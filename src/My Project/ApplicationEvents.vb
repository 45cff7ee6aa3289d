Namespace My
    Partial Friend Class MyApplication
        ''' <summary>
        ''' An error that no part of the program handles is shown to the user, and the program goes
        ''' on.
        ''' </summary>
        Private Sub MyApplication_UnhandledException(sender As Object, e As ApplicationServices.UnhandledExceptionEventArgs) Handles Me.UnhandledException
            MessageBox.Show(e.Exception.Message, Application.Info.Title, MessageBoxButtons.OK, MessageBoxIcon.Error)
            e.ExitApplication = False
        End Sub
    End Class
End Namespace
