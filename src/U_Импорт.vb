Imports System.Data.OleDb

''' <summary>
''' Импорт договоров из баз в папке Загрузка (базы той же схемы, например распакованный транспортный
''' файл) в базу программы.
''' </summary>
Module U_Импорт

    ''' <summary>Таблицы разделов договора, с тем же ключом, что у Договоры.</summary>
    Private ReadOnly tableName_Tbles As String() = {"Характеристика", "ОбъемыЗаготовкиДревесины", "ОбъемыЗаготовкиНеДревесины",
                                                    "АренднаяПлата", "ОбъемыМероприятий", "Нарушения", "Прекращение"}
    Private Const whereДоговор As String = " WHERE КодСубъектаРФ = ? AND КодЛесничества = ? AND НомерДоговора = ? AND ДатаДоговора = ?"
    Private Const whereВыбор As String = " WHERE (? = '*' OR КодСубъектаРФ = ?) AND (? = '*' OR КодЛесничества = ?)"

    ''' <summary>
    ''' Copies from each file of frm.lstbox_Files the contracts of subject codeSub and forestry codeLes
    ''' ("*" = all), with their sections and leaseholders. condition: the chosen contracts of the database
    ''' are deleted first and the imported ones take their place. Otherwise updateExisting: only the
    ''' contracts already in the database are replaced; else only new contracts are added.
    ''' The whole import is one transaction: on an error nothing is changed.
    ''' </summary>
    Public Sub Импорт(frm As frmИмпорт, codeSub As String, codeLes As String, condition As Boolean, updateExisting As Boolean)
        Dim valuesВыбор As Object() = {codeSub, codeSub, codeLes, codeLes}
        Dim countДоговоров As Integer = 0
        frm.ProgressBar1.Maximum = frm.lstbox_Files.Items.Count
        frm.ProgressBar1.Value = 0
        If frm.lstbox_Files.Items.Count = 0 Then Exit Sub

        Using cnt As New OleDbConnection(String.Format(Параметры.strConnBD, Параметры.strBD))
            cnt.Open()
            Dim tr As OleDbTransaction = cnt.BeginTransaction()
            Try
                If condition Then
                    For Each nameTable As String In tableName_Tbles.Concat({"Договоры"})
                        m_Команда(cnt, tr, "DELETE FROM " & nameTable & whereВыбор, valuesВыбор).ExecuteNonQuery()
                    Next
                End If

                For Each item As Object In frm.lstbox_Files.Items
                    Dim nameFile As String = item.ToString.Trim
                    frm.lbl_NameImport.Text = "Загрузить данные: " & nameFile
                    Using src As New OleDbConnection(String.Format(Параметры.strConnBD, Application.StartupPath & "\Загрузка\" & nameFile))
                        src.Open()
                        Dim tblДоговоры As DataTable = m_Таблица(src, "SELECT * FROM Договоры" & whereВыбор, valuesВыбор)
                        frm.ProgressBar2.Maximum = tblДоговоры.Rows.Count
                        frm.ProgressBar2.Value = 0
                        For Each contract As DataRow In tblДоговоры.Rows
                            Dim key As Object() = {contract("КодСубъектаРФ"), contract("КодЛесничества"), contract("НомерДоговора"), contract("ДатаДоговора")}
                            Dim exists As Boolean = CInt(m_Команда(cnt, tr, "SELECT COUNT(*) FROM Договоры" & whereДоговор, key).ExecuteScalar()) > 0
                            ' With condition an existing one came from an earlier file: the later one wins.
                            If condition OrElse exists = updateExisting Then
                                For Each nameTable As String In {"Договоры"}.Concat(tableName_Tbles)
                                    m_Заменить(cnt, tr, nameTable, whereДоговор, key, m_Таблица(src, "SELECT * FROM " & nameTable & whereДоговор, key))
                                Next
                                Dim tblЛП As DataTable = m_Таблица(src, "SELECT * FROM РеестрЛесопользователей WHERE Id_LP = ?", {contract("Id_LP")})
                                ' Only new contracts are added: a leaseholder already in the database is kept.
                                If tblЛП.Rows.Count > 0 AndAlso (condition OrElse updateExisting OrElse
                                    CInt(m_Команда(cnt, tr, "SELECT COUNT(*) FROM РеестрЛесопользователей WHERE Id_LP = ?", {contract("Id_LP")}).ExecuteScalar()) = 0) Then
                                    m_Заменить(cnt, tr, "РеестрЛесопользователей", " WHERE Id_LP = ?", {contract("Id_LP")}, tblЛП)
                                End If
                                countДоговоров += 1
                            End If
                            frm.ProgressBar2.PerformStep()
                            frm.Refresh()
                        Next
                    End Using
                    frm.ProgressBar1.PerformStep()
                Next
                tr.Commit()
                MsgBox("Загружено договоров: " & countДоговоров, MsgBoxStyle.Information, "Импорт данных")
            Catch ex As Exception
                tr.Rollback()
                MsgBox("Ошибка при импорте данных! Данные не изменены." & vbNewLine & ex.Message, MsgBoxStyle.Exclamation, "Ошибка")
            End Try
        End Using
    End Sub

    ''' <summary>Replaces the rows of nameTable that match the condition by the rows of tbl, column by column.</summary>
    Private Sub m_Заменить(cnt As OleDbConnection, tr As OleDbTransaction, nameTable As String, where As String, values As Object(), tbl As DataTable)
        m_Команда(cnt, tr, "DELETE FROM " & nameTable & where, values).ExecuteNonQuery()
        Dim names As String() = tbl.Columns.Cast(Of DataColumn).Select(Function(c) "[" & c.ColumnName & "]").ToArray()
        Dim sql As String = String.Format("INSERT INTO {0} ({1}) VALUES ({2})", nameTable, String.Join(", ", names), String.Join(", ", names.Select(Function(n) "?")))
        For Each row As DataRow In tbl.Rows
            m_Команда(cnt, tr, sql, row.ItemArray).ExecuteNonQuery()
        Next
    End Sub

    Private Function m_Таблица(cnt As OleDbConnection, sql As String, values As Object()) As DataTable
        Dim tbl As New DataTable
        Using reader As OleDbDataReader = m_Команда(cnt, Nothing, sql, values).ExecuteReader()
            tbl.Load(reader)
        End Using
        Return tbl
    End Function

    Private Function m_Команда(cnt As OleDbConnection, tr As OleDbTransaction, sql As String, values As Object()) As OleDbCommand
        Dim command As New OleDbCommand(sql, cnt)
        command.Transaction = tr
        For Each value As Object In values
            command.Parameters.AddWithValue("?", value)
        Next
        Return command
    End Function

End Module
