Imports System.Data.OleDb

''' <summary>
''' Приведение базы в порядок после сохранения, удаления и загрузки договоров.
''' </summary>
Module m_Control

    ''' <summary>Таблицы разделов договора, с ключом договора.</summary>
    Private ReadOnly tablesРазделов As String() = {"ОбъемыМероприятий", "Нарушения", "Прекращение", "ОбъемыЗаготовкиНеДревесины", "ОбъемыЗаготовкиДревесины", "Характеристика", "АренднаяПлата"}

    ''' <summary>
    ''' Удаляет строки разделов, договора которых больше нет, и обновляет Договоры.SqrAll по
    ''' характеристике 1100 (общая площадь участка), как форма договора делает при сохранении.
    ''' </summary>
    Public Sub m_ЧистимИнформациюИОбноSqlAll()
        ' The cleanup runs in order on one connection: orphaned section rows are deleted first,
        ' then the areas are synced.
        Using cnt As New OleDbConnection(String.Format(Параметры.strConnBD, Параметры.strBD))
            Try
                cnt.Open()
                For Each nameTable As String In tablesРазделов
                    ' String.Format fills every {0} with the table name, so each section table
                    ' loses the rows whose four-part key has no contract in Договоры.
                    Dim clean As New OleDbCommand(String.Format("DELETE FROM {0} WHERE NOT EXISTS (SELECT * FROM Договоры WHERE Договоры.КодСубъектаРФ={0}.КодСубъектаРФ AND " &
                                                                "Договоры.КодЛесничества={0}.КодЛесничества AND Договоры.НомерДоговора={0}.НомерДоговора AND Договоры.ДатаДоговора={0}.ДатаДоговора)", nameTable), cnt)
                    clean.ExecuteNonQuery()
                Next

                ' Договоры, у которых площадь отличается от характеристики 1100
                Dim tbl As New DataTable
                ' Only contracts whose characteristic 1100 differs from SqrAll, or whose SqrAll is
                ' null, are returned, so contracts already in step are not rewritten.
                Dim command As New OleDbCommand("SELECT Договоры.КодСубъектаРФ, Договоры.КодЛесничества, Договоры.НомерДоговора, Договоры.ДатаДоговора, Характеристика.Значение " &
                                                "FROM Договоры INNER JOIN Характеристика ON (Договоры.КодСубъектаРФ = Характеристика.КодСубъектаРФ) AND (Договоры.КодЛесничества = Характеристика.КодЛесничества) AND " &
                                                "(Договоры.НомерДоговора = Характеристика.НомерДоговора) AND (Договоры.ДатаДоговора = Характеристика.ДатаДоговора) " &
                                                "WHERE Характеристика.КодХарактеристики=? AND (Договоры.SqrAll Is Null OR Договоры.SqrAll<>Характеристика.Значение)", cnt)
                command.Parameters.AddWithValue("?", "1100")
                tbl.Load(command.ExecuteReader())
                For Each row As DataRow In tbl.Rows
                    command = New OleDbCommand("UPDATE Договоры SET SqrAll=? WHERE КодСубъектаРФ=? AND КодЛесничества=? AND НомерДоговора=? AND ДатаДоговора=?", cnt)
                    ' The value comes first, then the key parts in WHERE order. The date is typed
                    ' as OleDbType.Date so Jet compares it as a date rather than as text.
                    command.Parameters.AddWithValue("?", row("Значение"))
                    command.Parameters.AddWithValue("?", row("КодСубъектаРФ"))
                    command.Parameters.AddWithValue("?", row("КодЛесничества"))
                    command.Parameters.AddWithValue("?", row("НомерДоговора"))
                    command.Parameters.Add("?", OleDbType.Date).Value = row("ДатаДоговора")
                    command.ExecuteNonQuery()
                Next
            Catch ex As Exception
                ' An error stops the remaining steps. Deletes already run stay done, since no
                ' transaction wraps them.
                MsgBox(ex.Message, MsgBoxStyle.Exclamation, "Ошибка при чистке информации и обновлении площади договоров")
            End Try
        End Using
    End Sub

    ''' <summary>
    ''' Удаляет строки разделов, в которых все данные пусты или равны нулю (ключ договора, коды и
    ''' dt данными не считаются).
    ''' </summary>
    Public Sub m_УдаляемПустыеНулевые()
        Using cnt As New OleDbConnection(String.Format(Параметры.strConnBD, Параметры.strBD))
            Try
                cnt.Open()
                For Each nameTable As String In tablesРазделов
                    Dim empty As New List(Of String)
                    ' WHERE 1=0 returns no rows, only the column names. The reader is closed
                    ' before the DELETE because both run on the same connection.
                    Dim reader As OleDbDataReader = New OleDbCommand("SELECT * FROM " & nameTable & " WHERE 1=0", cnt).ExecuteReader()
                    For i As Integer = 0 To reader.FieldCount - 1
                        Dim name As String = reader.GetName(i)
                        ' Columns starting with "Код", the contract key and dt are skipped. For
                        ' data columns A and B, the condition becomes "(A Is Null OR A=0) AND (B
                        ' Is Null OR B=0)", so a row is deleted only when every data column is
                        ' null or zero.
                        If Not name.StartsWith("Код") AndAlso name <> "НомерДоговора" AndAlso name <> "ДатаДоговора" AndAlso name <> "dt" Then
                            empty.Add("(" & name & " Is Null OR " & name & "=0)")
                        End If
                    Next
                    reader.Close()
                    Dim clean As New OleDbCommand("DELETE FROM " & nameTable & " WHERE " & Join(empty.ToArray, " AND "), cnt)
                    clean.ExecuteNonQuery()
                Next
            Catch ex As Exception
                MsgBox(ex.Message, MsgBoxStyle.Exclamation, "Ошибка при удалении пустых строк разделов")
            End Try
        End Using
    End Sub

    ''' <summary>
    ''' Контроль перед сводной формой 6-ОИП: каждый договор выбранного субъекта (и лесничества)
    ''' должен иметь вид права пользования 1-3 (лист сводной формы), общую площадь участка и виды
    ''' использования лесов. Возвращает s с добавленным перечнем ошибок, то есть s, если ошибок нет.
    ''' </summary>
    Public Function m_ЗаполнитьКонтроль(ByVal s As String) As String
        Dim tbl As New DataTable
        Using cnt As New OleDbConnection(String.Format(Параметры.strConnBD, Параметры.strBD))
            ' This function has no Try, so connection and query errors reach the caller.
            cnt.Open()
            Dim command As New OleDbCommand("SELECT Словарь_Лесничеств.НаименованиеЛесничества, Договоры.НомерДоговора, Договоры.ДатаДоговора, Договоры.КодВидПраваПользования, " &
                                            "Договоры.SqrAll, Договоры.ПереченьВидовИспользования FROM Договоры INNER JOIN Словарь_Лесничеств ON (Договоры.КодСубъектаРФ = Словарь_Лесничеств.КодСубъектаРФ) " &
                                            "AND (Договоры.КодЛесничества = Словарь_Лесничеств.КодЛесничества) WHERE Договоры.КодСубъектаРФ=? AND (Договоры.КодЛесничества=? OR ?='*') " &
                                            "ORDER BY Словарь_Лесничеств.НаименованиеЛесничества, Договоры.НомерДоговора", cnt)
            ' codeLes is passed twice: once for the equality test and once for ?='*'. With "*",
            ' the second test is true for every row, so one statement covers both a single
            ' forestry and all of them.
            command.Parameters.AddWithValue("?", Параметры.codeSub)
            command.Parameters.AddWithValue("?", Параметры.codeLes)
            command.Parameters.AddWithValue("?", Параметры.codeLes)
            tbl.Load(command.ExecuteReader())
        End Using
        For Each row As DataRow In tbl.Rows
            Dim errors As New List(Of String)
            ' The code is compared as text, so a null becomes "" and is reported like any code
            ' other than 1, 2 or 3.
            If Not {"1", "2", "3"}.Contains(row("КодВидПраваПользования").ToString) Then errors.Add("не указан вид права пользования")
            ' A contract with no SqrAll is reported as missing its total plot area.
            If row("SqrAll") Is DBNull.Value Then errors.Add("нет общей площади участка (раздел 2)")
            If row("ПереченьВидовИспользования").ToString = "" Then errors.Add("не указаны виды использования лесов (разделы 3 и 4)")
            If errors.Count > 0 Then
                ' The header is added before the first error only when s is empty. An empty s with
                ' no errors comes back as "", and a non-empty s gets the lines appended with no
                ' header.
                If s = "" Then s = "Форма 6-ОИП не сформирована. Исправьте договоры:"
                ' Each line gives the forestry, the number, the short date and that contract's
                ' errors joined by ", ". For example, a contract with no SqrAll and no list of
                ' uses gets both messages on one line.
                s &= vbCrLf & row("НаименованиеЛесничества") & ", договор № " & row("НомерДоговора") & " от " & CDate(row("ДатаДоговора")).ToShortDateString & ": " & Join(errors.ToArray, ", ")
            End If
        Next
        Return s
    End Function

End Module
