''' <summary>
''' Окно хода работы отчёта: LabelFile говорит, какой файл заполняется или сохраняется.
''' </summary>
Public Class L_Выполнение_ПБ

    ' Отчёт работает в потоке окон, не отдавая его, поэтому новый текст рисуется сразу.
    Private Sub LabelFile_TextChanged(sender As Object, e As EventArgs) Handles LabelFile.TextChanged
        Me.Refresh()
    End Sub

End Class
