Namespace My

    Partial Friend Class MyApplication

        ''' <summary>
        ''' MyException carries a message for the user, such as the control of the data before the
        ''' 6-ОИП summary: it is shown, and the program goes on.
        ''' </summary>
        Private Sub MyApplication_UnhandledException(sender As Object, e As ApplicationServices.UnhandledExceptionEventArgs) Handles Me.UnhandledException
            If TypeOf e.Exception Is MyException Then
                MsgBox(e.Exception.Message, MsgBoxStyle.Exclamation, "Ошибки")
                e.ExitApplication = False
            End If
        End Sub
    End Class
End Namespace
