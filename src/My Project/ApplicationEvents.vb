Namespace My

    Partial Friend Class MyApplication

        ''' <summary>
        ''' Mono throws when it shows a main form that Form1_Load has already closed (the licence
        ''' check). That form is gone, so the program ends quietly. Any other fault, while the main
        ''' form is open, is shown and the program goes on, as Windows Forms does without a handler.
        ''' </summary>
        Private Sub MyApplication_UnhandledException(ByVal sender As Object, ByVal e As Microsoft.VisualBasic.ApplicationServices.UnhandledExceptionEventArgs) Handles Me.UnhandledException
            If MainForm IsNot Nothing AndAlso Not MainForm.IsDisposed Then
                e.ExitApplication = False
                MsgBox(e.Exception.Message, MsgBoxStyle.Critical, e.Exception.GetType().Name)
            End If
        End Sub

    End Class

End Namespace
