Imports System.Data.OleDb

Partial Public Class frmВводПравкаДоговора
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Гриды разделов в порядке tableName_Tbles.
    ''' </summary>
    Private Function m_Гриды() As DataGridView()
        Return {dtGrid_6, dtGrid_7, dtGrid_8, dtGrid_4, VolumesGrid, dtGrid_2, dtGrid_5}
    End Function

    ''' <summary>
    ''' Загружает семь разделов договора в Параметры.ds и привязывает их к гридам: по строке на
    ''' каждую строку словаря (в его порядке) с данными договора, где они есть. Во всех строках
    ''' стоит ключ договора, все столбцы текстовые (так их читают обработчики ввода и сохранение).
    ''' </summary>
    Private Sub m_ДанныеВТаблицы()
        Dim keyNames As String() = {"КодСубъектаРФ", "КодЛесничества", "НомерДоговора", "ДатаДоговора"}
        Dim keyValues As String() = {Параметры.codeSub, ForestCode, cdNum, cdDate}
        Using cnt As New OleDbConnection(String.Format(Параметры.strConnBD, Параметры.strBD))
            Try
                cnt.Open()
                For i As Integer = 0 To tableName_Tbles.Count - 1
                    Dim ind As String = i.ToString
                    Dim colDict As New List(Of String) From {strCodes(i), "Наименование"}
                    colDict.AddRange(From col In listCol_Dict Where col.Value.Contains(ind) Select col.Key)
                    Dim colTble = (From col In listCol_Tble Where col.Value.Contains(ind) Select col.Key).ToList

                    Dim tbl As New DataTable(tableName_Tbles(i))
                    For k As Integer = 0 To keyNames.Length - 1
                        tbl.Columns.Add(keyNames(k), GetType(String)).DefaultValue = keyValues(k)
                    Next
                    For Each nameCol In colDict.Concat(colTble)
                        tbl.Columns.Add(nameCol, GetType(String))
                    Next

                    Dim command As New OleDbCommand(String.Format("SELECT D.{0}, T.{1} FROM {2} AS D LEFT JOIN (SELECT * FROM {3} WHERE КодСубъектаРФ=? AND КодЛесничества=? AND НомерДоговора=? AND ДатаДоговора=?) AS T " &
                                                                  "ON D.{4} = T.{4}{5} ORDER BY D.{4}",
                                                                  String.Join(", D.", colDict), String.Join(", T.", colTble), tableName_Dicts(i), tableName_Tbles(i), strCodes(i),
                                                                  IIf(listWhere(i) = "", "", " WHERE D." & listWhere(i))), cnt)
                    command.Parameters.AddWithValue("?", Параметры.codeSub)
                    command.Parameters.AddWithValue("?", ForestCode)
                    command.Parameters.AddWithValue("?", cdNum)
                    command.Parameters.Add("?", OleDbType.Date).Value = cdDate
                    tbl.Load(command.ExecuteReader())

                    If Параметры.ds.Tables.Contains(tbl.TableName) Then Параметры.ds.Tables.Remove(tbl.TableName)
                    Параметры.ds.Tables.Add(tbl)
                    m_Гриды()(i).DataSource = tbl
                Next
            Catch ex As Exception
                MsgBox(ex.Message, MsgBoxStyle.Exclamation, "Ошибка при загрузке разделов договора")
            End Try
        End Using
    End Sub

    ''' <summary>
    ''' Оформляет гриды разделов: скрывает служебные столбцы, закрывает от правки столбцы словаря,
    ''' а в разделах 3 и 5 - итоговые строки (на них ссылаются Сумма/Сумма2 других строк), которые
    ''' считают обработчики ввода. Сортировка отключена: обработчики берут строку грида по индексу
    ''' строки таблицы. Повторяется после каждой привязки грида: грид на еще не показанной вкладке
    ''' создает столбцы заново, когда вкладку открывают.
    ''' </summary>
    Private Sub m_PaintHeaders() Handles dtGrid_2.DataBindingComplete, VolumesGrid.DataBindingComplete, dtGrid_4.DataBindingComplete,
                dtGrid_5.DataBindingComplete, dtGrid_6.DataBindingComplete, dtGrid_7.DataBindingComplete, dtGrid_8.DataBindingComplete
        Dim grids As DataGridView() = m_Гриды()
        For i As Integer = 0 To grids.Length - 1
            Dim tbl = TryCast(grids(i).DataSource, DataTable)
            If tbl Is Nothing Then Continue For
            For Each col As DataGridViewColumn In grids(i).Columns
                col.Visible = Not listHiddenColumns.Contains(col.Name)
                col.SortMode = DataGridViewColumnSortMode.NotSortable
                If Not listCol_Tble.ContainsKey(col.Name) Then col.ReadOnly = True : col.DefaultCellStyle.BackColor = Color.Gainsboro
            Next
            If i = 4 Or i = 6 Then
                Dim totals = (From r In tbl.AsEnumerable From colSum In {"Сумма", "Сумма2"}
                              Where tbl.Columns.Contains(colSum) Select codeSum = r(colSum).ToString).ToList
                For Each row As DataGridViewRow In grids(i).Rows
                    If totals.Contains(row.Cells(strCodes(i)).Value.ToString) Then row.ReadOnly = True : row.DefaultCellStyle.BackColor = Color.Gainsboro
                Next
            End If
        Next
    End Sub

    ''' <summary>
    ''' Отмечает виды использования по объемам разделов 3 и 4 и обновляет флаг 4-го шага сохранения.
    ''' </summary>
    Private Sub m_ЗаполнитьВид()
        m_ЗаполнитьВид_dtGrid()
        m_saveStep_4()
    End Sub

    ''' <summary>
    ''' Разделы договора доступны, когда он уже записан в базу (правка); новый договор сначала
    ''' сохраняют по реквизитам верхней части окна.
    ''' </summary>
    Private Sub m_ДостпФормы(ByVal edit As Boolean)
        tabcntrl_Pages.Enabled = edit
    End Sub

    ''' <summary>
    ''' Колесо мыши над списками раздела 1 прокручивает страницу, а не меняет выбранное значение.
    ''' </summary>
    Private Sub cmbox_MouseWheel(sender As Object, e As MouseEventArgs)
        Dim hme = TryCast(e, HandledMouseEventArgs)
        If hme IsNot Nothing Then hme.Handled = True
    End Sub

    ''' <summary>
    ''' Полный контроль договора (как при сохранении) и предупреждения, которые показываются при
    ''' выходе.
    ''' </summary>
    Private Sub btn_Контроль_Все_Click(sender As Object, e As EventArgs) Handles btn_Контроль_Все.Click
        Dim l_Err As String = m_ПроверитьДоговор()
        If Not m_ПредупреждениеАП() Then l_Err &= IIf(l_Err = "", "", vbCrLf & vbCrLf) & "ВНИМАНИЕ! Вы не ввели установленную арендную плату по договору! Не забудьте сделать это и снова сохранить договор!"
        If Not m_ПроверитьПредупреждениеСрЗапасДревесины() Then l_Err &= IIf(l_Err = "", "", vbCrLf & vbCrLf) & "ВНИМАНИЕ! Средний запас древесины не может превышать 600 куб.м/га!"
        If Not m_ПроверитьПредупреждениеВозобновлен() Then l_Err &= IIf(l_Err = "", "", vbCrLf & vbCrLf) & "ВНИМАНИЕ! Договор возобновлен, но есть даты в разделе 8!"
        If Not m_ПроверитьКонтроль124() Then l_Err &= IIf(l_Err = "", "", vbCrLf & vbCrLf) & "ВНИМАНИЕ! В разделе '1. Общие сведения' основание предоставления участка 'по результатам конкурса' выбрано для любого вида использования лесов кроме 'Заготовка древесины'!"

        If l_Err <> "" Then
            MsgBox(l_Err, MsgBoxStyle.Exclamation, "Контроль")
        Else
            MsgBox("Ошибок нет", MsgBoxStyle.Information, "Контроль")
        End If
    End Sub

    ''' <summary>
    ''' "Выбрать": список других договоров лесопользователя в лесничестве; выбранный переносится в
    ''' поля предыдущего договора (номер, дата, основание предоставления).
    ''' </summary>
    Private Sub btn_AddOldContract_Click(sender As Object, e As EventArgs) Handles btn_AddOldContract.Click
        Dim menu As New ContextMenuStrip
        Using cnt As New OleDbConnection(String.Format(Параметры.strConnBD, Параметры.strBD))
            Try
                cnt.Open()
                Dim command As New OleDbCommand("SELECT НомерДоговора, ДатаДоговора, КодОснованияПредоставленияУчастка FROM Договоры " &
                                                "WHERE КодСубъектаРФ=? AND КодЛесничества=? AND Id_LP=? ORDER BY ДатаДоговора", cnt)
                command.Parameters.AddWithValue("?", Параметры.codeSub)
                command.Parameters.AddWithValue("?", cmbox_Лесничество.SelectedValue.ToString)
                command.Parameters.AddWithValue("?", cmbox_Лесопользователь.SelectedValue.ToString)
                Using reader = command.ExecuteReader()
                    While reader.Read()
                        If cdDate <> "" AndAlso reader(0).ToString = cdNum AndAlso CDate(reader(1)) = CDate(cdDate) Then Continue While
                        menu.Items.Add(reader(0).ToString & " от " & CDate(reader(1)).ToShortDateString).Tag = {reader(0).ToString, CDate(reader(1)), reader(2).ToString}
                    End While
                End Using
            Catch ex As Exception
                MsgBox(ex.Message, MsgBoxStyle.Exclamation, "Ошибка при выборе предыдущего договора")
                Exit Sub
            End Try
        End Using
        If menu.Items.Count = 0 Then MsgBox("У лесопользователя нет договоров в этом лесничестве.", MsgBoxStyle.Information, "Предыдущий договор") : Exit Sub
        AddHandler menu.ItemClicked, Sub(s As Object, ev As ToolStripItemClickedEventArgs)
                                         txtbox_НомерДоговораСтар.Text = ev.ClickedItem.Tag(0)
                                         datepicker_ДатаДоговораСтар.Value = ev.ClickedItem.Tag(1)
                                         ' The same date raises no ValueChanged: put back the format that a clear took away, and repaint (Mono's CustomFormat does not).
                                         datepicker_ДатаДоговораСтар.CustomFormat = "dd/MM/yyyy" : datepicker_ДатаДоговораСтар.Invalidate()
                                         cmbox_ОснованиеПредСтар.SelectedValue = ev.ClickedItem.Tag(2)
                                     End Sub
        menu.Show(btn_AddOldContract, 0, btn_AddOldContract.Height)
    End Sub

    ''' <summary>
    ''' Поля предыдущего договора доступны, только если договор заключен на новый срок; при снятии
    ''' флажка они очищаются.
    ''' </summary>
    Private Sub checkbox_ЗаключенНовСрок_CheckedChanged(sender As Object, e As EventArgs) Handles checkbox_ЗаключенНовСрок.CheckedChanged
        tblPanel_Old.Enabled = checkbox_ЗаключенНовСрок.Checked
        If Not checkbox_ЗаключенНовСрок.Checked Then
            txtbox_НомерДоговораСтар.Text = ""
            m_ОчиститьДату("btn_Очист_ДатаДоговораСтар")
            cmbox_ОснованиеПредСтар.SelectedIndex = -1
        End If
    End Sub

    ''' <summary>
    ''' Предупреждает, если возобновленный договор имеет даты прекращения (раздел 8). Пока разделы
    ''' не загружены (открытие формы), проверять нечего.
    ''' </summary>
    Private Sub checkbox_Возобновлен_CheckedChanged(sender As Object, e As EventArgs) Handles checkbox_Возобновлен.CheckedChanged
        If dtGrid_8.DataSource IsNot Nothing AndAlso Not m_ПроверитьПредупреждениеВозобновлен() Then
            MsgBox("ВНИМАНИЕ! Договор возобновлен, но есть даты в разделе 8!", MsgBoxStyle.Exclamation, "Предупреждение")
        End If
    End Sub

End Class
