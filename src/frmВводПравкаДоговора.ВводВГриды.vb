' Handles data entry in the contract form's grids and saves one section table to the database. The
' two CellValueChanged handlers keep derived cells current as the user types. Each fills a row's
' total columns from its component columns. It then rewrites the group total row in the DataSet
' table with the sum of the edited column over all rows that share the edited row's Сумма key.
' Writing a derived cell raises CellValueChanged again, so totals cascade through the same
' handler. m_СохранитьДанные replaces one section's rows for a contract inside a single OleDb
' transaction, and the save button starts the full save through m_Сохранить_Main.
Partial Public Class frmВводПравкаДоговора
    Inherits System.Windows.Forms.Form

#Region "   Обрабатываем ввод"
    ''' <summary>
    ''' Keeps the wood-harvest volume grid consistent: it first recomputes the Всего columns within
    ''' the edited row, then the group total row for the edited column.
    ''' </summary>
    Private Sub VolumesGrid_CellValueChanged(sender As Object, e As System.Windows.Forms.DataGridViewCellEventArgs) Handles VolumesGrid.CellValueChanged
        Try
            Dim ss As Double
            Dim dd As Double
            ss = 0 : dd = 0
            ' Header cells report row -1, and there is no data row to total.
            If e.RowIndex < 0 Then Exit Sub
            Dim ls As List(Of String)
            ls = New List(Of String)(New String() {"ЗащитУстВсего", "ЗащитУстСплош", "ЗащитУстВыбор", "ЭксплУстВсего", "ЭксплУстСплош", "ЭксплУстВыбор", _
            "ЗащитФактВсего", "ЗащитФактСплош", "ЗащитФактВыбор", "ЭксплФактВсего", "ЭксплФактСплош", "ЭксплФактВыбор"})
            If ls.Contains(VolumesGrid.Columns(e.ColumnIndex).Name) Then
                ' Every listed name ends in a five-letter part (Сплош, Выбор or Всего), so
                ' dropping it leaves the prefix; for example, ЗащитУстСплош gives ЗащитУст.
                Dim st As String = Mid(VolumesGrid.Columns(e.ColumnIndex).Name, 1, Len(VolumesGrid.Columns(e.ColumnIndex).Name) - 5)
                If Not VolumesGrid.Columns(e.ColumnIndex).Name.Contains("Всего") Then
                    If VolumesGrid.Columns(e.ColumnIndex).Name Like "*Уст*" Or VolumesGrid.Columns(e.ColumnIndex).Name Like "*Факт*" Then
                        Double.TryParse(Convert.ToString(VolumesGrid.Rows(e.RowIndex).Cells(st & "Сплош").Value), ss)
                        Double.TryParse(Convert.ToString(VolumesGrid.Rows(e.RowIndex).Cells(st & "Выбор").Value), dd)
                        ' Сплош plus Выбор goes to the same prefix's Всего, rounded to 5 places;
                        ' for example, 1.2 and 0.3 give ЗащитУстВсего = 1.5. A cell that fails to
                        ' parse counts as 0, and a zero sum clears the cell to DBNull instead of
                        ' showing 0.
                        VolumesGrid.Rows(e.RowIndex).Cells(st & "Всего").Value = IIf(ss + dd = 0, DBNull.Value, Math.Round(ss + dd, 5))
                    End If
                End If

                ' Защит and Экспл are both five letters, so taking the name from character 6
                ' leaves the rest; for example, ЗащитУстСплош gives УстСплош, and "Всего" & that
                ' names the column that combines both kinds.
                st = Mid(VolumesGrid.Columns(e.ColumnIndex).Name, 6, Len(VolumesGrid.Columns(e.ColumnIndex).Name) - 1)
                If VolumesGrid.Columns(e.ColumnIndex).Name Like "*Уст*" Or VolumesGrid.Columns(e.ColumnIndex).Name Like "*Факт*" Then
                    Double.TryParse(Convert.ToString(VolumesGrid.Rows(e.RowIndex).Cells("Защит" & st).Value), ss)
                    Double.TryParse(Convert.ToString(VolumesGrid.Rows(e.RowIndex).Cells("Экспл" & st).Value), dd)
                    ' This write and the one above each raise CellValueChanged again. Editing
                    ' ЗащитУстСплош therefore sets ЗащитУстВсего, and the re-entered call for that
                    ' column then sets ВсегоУстВсего and refreshes its group total.
                    VolumesGrid.Rows(e.RowIndex).Cells("Всего" & st).Value = IIf(ss + dd = 0, DBNull.Value, Math.Round(ss + dd, 5))
                End If

            End If

            ' Сумма and Сумма2 hold the edited row's group keys; each non-empty key picks the rows
            ' whose values are summed into one total row.
            Dim ad As New Dictionary(Of String, String)
            ad.Add("Сумма", VolumesGrid.Rows(e.RowIndex).Cells("Сумма").Value.ToString)
            ad.Add("Сумма2", VolumesGrid.Rows(e.RowIndex).Cells("Сумма2").Value.ToString)
            Dim cd As Double
            cd = 0
            Dim jt As Integer
            For Each t In ad
                If t.Value <> "" Then
                    ' A typed 0 is replaced by DBNull. That write re-enters this handler, which
                    ' recalculates with the cleared cell, so this pass stops here.
                    If VolumesGrid.Rows(e.RowIndex).Cells(e.ColumnIndex).Value.ToString = "0" Then
                        VolumesGrid.Rows(e.RowIndex).Cells(e.ColumnIndex).Value = DBNull.Value : Exit Sub
                    End If
                    cd = 0
                    ' Sums the edited column over every grid row whose key column holds this key;
                    ' unparseable cells add 0.
                    For jt = 0 To VolumesGrid.Rows.Count - 1
                        If VolumesGrid.Rows(jt).Cells(t.Key).Value.ToString = t.Value Then
                            dd = 0
                            Double.TryParse(Convert.ToString(VolumesGrid.Rows(jt).Cells(e.ColumnIndex).Value), dd)
                            cd = cd + dd
                        End If
                    Next
                    ' The total row is the table row whose КодВидИcпользованияЛесов equals the
                    ' key. Its table index ff is also used as the grid row index below.
                    If ds.Tables("ОбъемыЗаготовкиДревесины").Select(String.Format("КодВидИcпользованияЛесов='{0}'", t.Value)).Count > 0 Then
                        Dim ff As Integer = ds.Tables("ОбъемыЗаготовкиДревесины").Rows.IndexOf(ds.Tables("ОбъемыЗаготовкиДревесины").Select(String.Format("КодВидИcпользованияЛесов='{0}'", t.Value))(0))
                        If ff = -1 Then Continue For
                        ' A zero total is stored in the table as an empty string, while the grid
                        ' receives DBNull.
                        ds.Tables("ОбъемыЗаготовкиДревесины").Rows(ff)(e.ColumnIndex) = IIf(cd = 0, "", Math.Round(cd, 5))
                        ' For key 01000 the total goes to the table only, and no grid cell is
                        ' written, so no further CellValueChanged is raised from here.
                        If t.Value = "01000" Then ds.Tables("ОбъемыЗаготовкиДревесины").Rows(ff)(e.ColumnIndex) = IIf(cd = 0, "", Math.Round(cd, 5)) : Continue For
                        ' Writing the total row's grid cell re-enters this handler for that row,
                        ' which can update its own Всего columns and its own group total.
                        VolumesGrid.Rows(ff).Cells(VolumesGrid.Columns(e.ColumnIndex).Name).Value = IIf(cd = 0, DBNull.Value, Math.Round(cd, 5))
                    End If
                Else
                    Console.WriteLine("----- nothing")
                End If
            Next
        Catch ex As Exception
            ' An exception carrying this message, the .NET Russian-locale text for a duplicate
            ' dictionary key, is swallowed; every other message is shown to the user.
            If ex.Message <> "Элемент с тем же ключом уже был добавлен." Then
                MsgBox(ex.Message & "")
            End If
        End Try
    End Sub

    ''' <summary>
    ''' Applies the same scheme to the rent payment grid, with amounts rounded to 2 places.
    ''' </summary>
    Private Sub dtGrid_5_CellValueChanged(sender As Object, e As DataGridViewCellEventArgs) Handles dtGrid_5.CellValueChanged
        Try
            Dim s, r As Double
            Dim rentIdx As Integer = 99
            If e.RowIndex < 0 Then Exit Sub
            ' The edited row's dt is stamped with today's date as text first, even when the value
            ' is then cleared below.
            ds.Tables("АренднаяПлата").Rows(e.RowIndex)("dt") = Now.ToShortDateString   'обновляем дату ввода данный в таблицу

            Dim ss As New List(Of String)(New String() {"АренднаяПлата", "ФедеральныйБюджет", "БюджетСубъекта", "ФактАренднаяПлата", "ФактФедеральныйБюджет", "ФактБюджетСубъекта"})
            Dim sScript As String
            ' Сумма is the period key that groups rows under one total row; it is matched against
            ' КодПериодаАП below. sender is late-bound, so the grid is reached through Object.
            sScript = sender.Rows(e.RowIndex).Cells("Сумма").Value.ToString

            ' A typed 0 becomes DBNull, and that write re-enters this handler, which redoes the
            ' totals.
            If sender.Rows(e.RowIndex).Cells(e.ColumnIndex).Value.ToString = "0" Then
                sender.Rows(e.RowIndex).Cells(e.ColumnIndex).Value = DBNull.Value : Exit Sub
            End If

            s = 0 : r = 0
            ' Positions 0–2 are the non-Факт columns and 3–5 the Факт ones. Editing a budget
            ' column points rentIdx at its rent column. 99 means the column has no row total.
            If ss.GetRange(1, 2).Contains(sender.Columns(e.ColumnIndex).Name) Then
                rentIdx = 0
            ElseIf ss.GetRange(4, 2).Contains(sender.Columns(e.ColumnIndex).Name) Then
                rentIdx = 3
            End If
            ' Rent equals the federal plus the regional budget; for example, 100.5 + 50.25 gives
            ' АренднаяПлата 150.75. That write raises CellValueChanged for the rent column, so its
            ' group total is refreshed by the re-entered call. Editing a rent column itself leaves
            ' rentIdx at 99 and changes nothing else in the row.
            If rentIdx <> 99 Then
                Double.TryParse(Convert.ToString(sender.Rows(e.RowIndex).Cells(ss(rentIdx + 1)).Value), s)
                Double.TryParse(Convert.ToString(sender.Rows(e.RowIndex).Cells(ss(rentIdx + 2)).Value), r)
                s = s + r
                sender.Rows(e.RowIndex).Cells(ss(rentIdx)).Value = Math.Round(s, 2)
            End If

            s = 0 : r = 0
            ' r totals the edited column across every row with the same Сумма value.
            For i1 As Integer = 0 To sender.Rows.Count - 1
                If sender.Rows(i1).Cells("Сумма").Value.ToString = sScript Then
                    s = 0 : Double.TryParse(Convert.ToString(sender.Rows(i1).Cells(e.ColumnIndex).Value), s) : r = r + s
                End If
            Next
            'надо обновить строку ИтогоПоЛесничеству
            If ds.Tables("АренднаяПлата").Select(String.Format("КодПериодаАП='{0}'", sScript)).Count > 0 Then
                Dim il As Integer
                il = ds.Tables("АренднаяПлата").Rows.IndexOf(ds.Tables("АренднаяПлата").Select(String.Format("КодПериодаАП='{0}'", sScript))(0))
                If il = -1 Then Exit Sub

                ' A zero total clears the cell. The write goes to the DataTable by e.ColumnIndex,
                ' so it relies on the grid column and the table column sharing that position.
                ds.Tables("АренднаяПлата").Rows(il)(e.ColumnIndex) = IIf(r = 0, DBNull.Value, Math.Round(r, 2))
                ds.Tables("АренднаяПлата").Rows(il)("dt") = Now.ToShortDateString
            End If

        Catch ex As System.Exception
            MsgBox(ex.Message, vbExclamation, "Ошибка при 5й вкладке CellValidated")
        End Try
    End Sub
#End Region


    ''' <summary>
    ''' Replaces the stored rows of section table dtName for one contract, keyed by subject,
    ''' forestry, number and date, with the DataSet's current rows. Returns "" on success, or an
    ''' error text naming the section.
    ''' </summary>
    Private Function m_СохранитьДанные(dtName As String, cdSub_ As String, cdLes_ As String, cdNum_ As String, cdDate_ As String) As String
        Dim sd As Double = 0
        Dim ss As String = ""
        Using cn As New OleDb.OleDbConnection(String.Format(strConnBD, strBD))
            cn.Open()
            Dim tr As OleDb.OleDbTransaction = cn.BeginTransaction
            Dim cm As New OleDb.OleDbCommand
            Dim sScript As String = ""
            Dim list As New List(Of String)
            Dim q As Boolean = True
            cm.Connection = cn
            cm.Transaction = tr
            Try
                If dtName = "Характеристика" Then
                    ' Row 1 of Характеристика must carry code 1100 because its Значение becomes
                    ' the contract's total area. If the order differs, the method returns before
                    ' deleting anything.
                    If ds.Tables(dtName).Rows(1)("КодХарактеристики").ToString <> "1100" Then
                        Return "Ошибка в разделе 2:" & vbNewLine & "Неправильный порядок характеристик - не могу обновить площадь участка"
                    End If
                    Double.TryParse(ds.Tables(dtName).Rows(1)("Значение").ToString, sd)
                    ' sd and the date are placed in the SQL text, while the three key parts are
                    ' OleDb positional parameters and must be added in the order of the ? marks.
                    sScript = String.Format("UPDATE Договоры SET SqrAll='{0}' WHERE КодСубъектаРФ=? AND КодЛесничества=? AND НомерДоговора=? AND ДатаДоговора={1}", sd, convertDate(cdDate_))
                    cm.CommandText = sScript
                    cm.Parameters.Clear()
                    cm.Parameters.AddWithValue("КодСубъектаРФ", If(cdSub_, ""))
                    cm.Parameters.AddWithValue("КодЛесничества", If(cdLes_, ""))
                    cm.Parameters.AddWithValue("НомерДоговора", If(cdNum_, ""))
                    cm.ExecuteNonQuery()
                End If

                ' The section's rows are deleted and re-inserted in the same
                ' transaction, so a failure rolls back the whole section.
                sScript = String.Format("DELETE FROM {0} WHERE КодСубъектаРФ=? AND КодЛесничества=? AND НомерДоговора=? AND ДатаДоговора={1}", dtName, convertDate(cdDate_))
                cm.CommandText = sScript
                cm.Parameters.Clear()
                cm.Parameters.AddWithValue("КодСубъектаРФ", If(cdSub_, ""))
                cm.Parameters.AddWithValue("КодЛесничества", If(cdLes_, ""))
                cm.Parameters.AddWithValue("НомерДоговора", If(cdNum_, ""))
                cm.ExecuteNonQuery()

                ' Every table column is a candidate for the INSERT except the display columns
                ' listed in lD, which are removed from the list.
                list = ds.Tables(dtName).Columns.Cast(Of DataColumn).Select(Function(col) col.ColumnName).ToList
                Dim lD As String()
                lD = New String() {"Наименование", "Доступ", "КодСтроки", "Сумма", "КодСтроки24ОИП", "ЕдИзм", "КодЧасти", "Сумма2"}
                For Each t In lD
                    If list.Contains(t) Then list.Remove(t)
                Next

                For i1 As Integer = 0 To ds.Tables(dtName).Rows.Count - 1
                    sScript = "" : ss = "" : cm.Parameters.Clear()
                    q = True
                    For Each item In list
                        ' Null and blank cells are left out of both the column list and the
                        ' values.
                        If ds.Tables(dtName).Rows(i1).Item(item) Is DBNull.Value Then Continue For
                        If Trim(ds.Tables(dtName).Rows(i1).Item(item).ToString) <> "" Then
                            sScript = sScript + IIf(sScript = "", item, ", " & item)
                            '*****
                            If item Like "*Дата*" Or item = "dt" Then
                                ' Date columns and dt go into the SQL text through convertDate and
                                ' add no parameter, which keeps the ? marks and the parameters
                                ' added below in step.
                                ss = ss & IIf(ss = "", convertDate(ds.Tables(dtName).Rows(i1).Item(item)), ", " & convertDate(ds.Tables(dtName).Rows(i1).Item(item)))
                            ElseIf New String() {"КодСубъектаРФ", "КодЛесничества", "НомерДоговора", "КодВидИcпользованияЛесов", "КодВидыМероприятий", "КодВидыНарушений", _
                                    "КодПериодаАП", "КодХарактеристики", "КодОснованияПрекращения"}.Contains(item) Then
                                ' Key and code columns are sent as text parameters.
                                ss = ss & IIf(ss = "", "?", ", ?")
                                cm.Parameters.AddWithValue(item, ds.Tables(dtName).Rows(i1).Item(item).ToString)
                            Else
                                ss = ss & IIf(ss = "", "?", ", ?")
                                Dim v As Object = ds.Tables(dtName).Rows(i1).Item(item)
                                Dim n As Double
                                ' Other string values are tried as numbers, with the comma changed
                                ' to a dot under invariant culture, so "12,5" is sent as 12.5.
                                ' Strings that fail to parse and non-string values are passed as
                                ' they are.
                                If TypeOf v Is String AndAlso Double.TryParse(Replace(Convert.ToString(v), ",", "."), Globalization.NumberStyles.Float, Globalization.CultureInfo.InvariantCulture, n) Then
                                    cm.Parameters.AddWithValue(item, n)
                                Else
                                    cm.Parameters.AddWithValue(item, v)
                                End If
                            End If
                            '*****
                            If New String() {"КодСубъектаРФ", "КодЛесничества", "НомерДоговора", "ДатаДоговора", "dt"}.Contains(item) Or item Like "*Код*" Then
                            Else : q = False
                            End If
                        End If
                    Next
                    ' q stays True when every filled cell is a key, code, date or dt column, so
                    ' such rows are not inserted. One filled value column is enough for the row to
                    ' be inserted.
                    If Not q Then
                        cm.CommandText = "INSERT INTO " & dtName & " (" & sScript & ") VALUES(" & ss & ")"
                        cm.ExecuteNonQuery()
                    End If
                Next

                ' Commit comes before m_ЧистимИнформациюИОбноSqlAll, so that call runs only after
                ' the section is stored.
                tr.Commit()
                Call m_Control.m_ЧистимИнформациюИОбноSqlAll()
                Return ""
            Catch ex As System.Exception
                ' A failure in the update, the delete or any insert rolls back, which leaves the
                ' section's previous rows in place.
                tr.Rollback()
                Return "Ошибка в разделе " & dtName & vbNewLine & ex.Message
            Finally
                cn.Close()
            End Try
        End Using
    End Function

    ''' <summary>
    ''' Starts the full save through m_Сохранить_Main, passing True.
    ''' </summary>
    Private Sub btn_0_СохранитьДанные_Click(sender As Object, e As EventArgs) Handles btn_0_СохранитьДанные.Click
        Call m_Сохранить_Main(True)
    End Sub

End Class
