''' <summary>
''' Окно хода работы отчёта: LabelFile говорит, какой файл заполняется или сохраняется.
''' </summary>
Public Class L_Выполнение_ПБ

    ' Отчёт работает в потоке окон, не отдавая его: окно и новый текст прорисовываются здесь же.
    Private Sub LabelFile_TextChanged(sender As Object, e As EventArgs) Handles LabelFile.TextChanged
        Application.DoEvents()
    End Sub

End Class
