Imports System.Data.OleDb

''' <summary>
''' Приведение базы в порядок после сохранения, удаления и загрузки договоров.
''' </summary>
Module m_Control

    ''' <summary>
    ''' Удаляет строки разделов, договора которых больше нет, и обновляет Договоры.SqrAll по
    ''' характеристике 1100 (общая площадь участка), как форма договора делает при сохранении.
    ''' </summary>
    Public Sub m_ЧистимИнформациюИОбноSqlAll()
        Using cnt As New OleDbConnection(String.Format(Параметры.strConnBD, Параметры.strBD))
            Try
                cnt.Open()
                For Each nameTable As String In {"ОбъемыМероприятий", "Нарушения", "Прекращение", "ОбъемыЗаготовкиНеДревесины", "ОбъемыЗаготовкиДревесины", "Характеристика", "АренднаяПлата"}
                    Dim clean As New OleDbCommand(String.Format("DELETE FROM {0} WHERE NOT EXISTS (SELECT * FROM Договоры WHERE Договоры.КодСубъектаРФ={0}.КодСубъектаРФ AND " &
                                                                "Договоры.КодЛесничества={0}.КодЛесничества AND Договоры.НомерДоговора={0}.НомерДоговора AND Договоры.ДатаДоговора={0}.ДатаДоговора)", nameTable), cnt)
                    clean.ExecuteNonQuery()
                Next

                ' Договоры, у которых площадь отличается от характеристики 1100
                Dim tbl As New DataTable
                Dim command As New OleDbCommand("SELECT Договоры.КодСубъектаРФ, Договоры.КодЛесничества, Договоры.НомерДоговора, Договоры.ДатаДоговора, Характеристика.Значение " &
                                                "FROM Договоры INNER JOIN Характеристика ON (Договоры.КодСубъектаРФ = Характеристика.КодСубъектаРФ) AND (Договоры.КодЛесничества = Характеристика.КодЛесничества) AND " &
                                                "(Договоры.НомерДоговора = Характеристика.НомерДоговора) AND (Договоры.ДатаДоговора = Характеристика.ДатаДоговора) " &
                                                "WHERE Характеристика.КодХарактеристики=? AND (Договоры.SqrAll Is Null OR Договоры.SqrAll<>Характеристика.Значение)", cnt)
                command.Parameters.AddWithValue("?", "1100")
                tbl.Load(command.ExecuteReader())
                For Each row As DataRow In tbl.Rows
                    command = New OleDbCommand("UPDATE Договоры SET SqrAll=? WHERE КодСубъектаРФ=? AND КодЛесничества=? AND НомерДоговора=? AND ДатаДоговора=?", cnt)
                    command.Parameters.AddWithValue("?", row("Значение"))
                    command.Parameters.AddWithValue("?", row("КодСубъектаРФ"))
                    command.Parameters.AddWithValue("?", row("КодЛесничества"))
                    command.Parameters.AddWithValue("?", row("НомерДоговора"))
                    command.Parameters.Add("?", OleDbType.Date).Value = row("ДатаДоговора")
                    command.ExecuteNonQuery()
                Next
            Catch ex As Exception
                MsgBox(ex.Message, MsgBoxStyle.Exclamation, "Ошибка при чистке информации и обновлении площади договоров")
            End Try
        End Using
    End Sub

End Module
