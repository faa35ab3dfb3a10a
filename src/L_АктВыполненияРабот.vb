''' <summary>
''' Папки выходных документов и имена файлов.
''' </summary>
Module L_АктВыполненияРабот

    ''' <summary>
    ''' Создаёт в текущей директории папку Выходные_документы и в ней подпапку текущей даты
    ''' (год_месяц_день, без ведущих нулей), куда отчёты сохраняют книги.
    ''' </summary>
    Public Sub L_СозданиеПапки_ПодПапки()
        Dim path As String = IO.Directory.GetCurrentDirectory() & "\Выходные_документы\" &
            Year(Now) & "_" & Month(Now) & "_" & Microsoft.VisualBasic.Day(Now)
        IO.Directory.CreateDirectory(path)
    End Sub

    ''' <summary>
    ''' Текст, пригодный для имени файла: кавычки и знаки, недопустимые в имени файла, убираются.
    ''' </summary>
    Public Function Кавычки(ByVal s As String) As String
        Dim res As New System.Text.StringBuilder
        For Each ch As Char In s
            If "«»""“”„'\/:*?<>|".IndexOf(ch) < 0 AndAlso Not Char.IsControl(ch) Then res.Append(ch)
        Next
        Return res.ToString()
    End Function

End Module
