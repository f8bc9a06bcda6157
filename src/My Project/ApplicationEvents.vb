Namespace My

    Partial Friend Class MyApplication

        ''' <summary>
        ''' Mono throws when it shows a main form that Form1_Load has already closed (the licence
        ''' check). That form is gone, so the program ends quietly; any other fault is reported.
        ''' </summary>
        Private Sub MyApplication_UnhandledException(ByVal sender As Object, ByVal e As Microsoft.VisualBasic.ApplicationServices.UnhandledExceptionEventArgs) Handles Me.UnhandledException
            If MainForm IsNot Nothing AndAlso Not MainForm.IsDisposed Then Console.Error.WriteLine(e.Exception)
        End Sub

    End Class

End Namespace
