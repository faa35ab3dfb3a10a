' Lists forest lease contracts from the shared dataset Параметры.ds in a grid, with filters,
' deletion, and hand-off to entry, edit and leaseholder forms. On load it first removes incomplete
' contracts from the database, then loads rows into dtGrid through bsGrid, sorts the table's
' default view and builds the filter combo boxes from the loaded table. Searching turns the combo
' choices into a bsGrid.Filter expression; deleting removes the row from both the database and
' bsGrid, then rebuilds the filters. Child forms get a reference to this form and it hides itself
' while they are open.
Imports System.Data.OleDb
Imports System.Data.DataTableExtensions 'Для ф-ии AsEnumerable
Imports System.Linq 'Для ф-ии Linq
Imports System.ComponentModel


Public Class frmДоговоры
    ''' <summary>
    ''' Shared binding source between the table and the grid: its Filter decides which contracts are
    ''' visible, and deletions go through it so the bound row leaves the table.
    ''' </summary>
    Public bsGrid As BindingSource 'Биндинсорс для таблицы

    Private Sub btn_Close_Click(sender As Object, e As EventArgs) Handles btn_Close.Click
        Close()
    End Sub

    Private Sub frmДоговоры_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        ' Closing this form always brings the main form back, whichever button or path closed it.
        frmГлавная.Show()
    End Sub

    Private Sub frmДоговоры_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        ' Runs before the data load so contracts deleted here never reach the grid.
        m_ОчиститьДоговорыБезНеобходимыхПоказателей() 'Очистка базы от договоров без необходимых показателей

        m_Functions.m_ВзятьДанные(dtGrid, bsGrid, bdNavigator) 'Загрузка данных по договорам из базы
        m_СортировкаЛесничествоНомер() 'Сотрирока таблицы по лесничеству и по номеру договора
        Text = "Введение договоров"

        ' Reads Параметры.ds.Tables("Договоры"), so it must come after the data load or the combo
        ' boxes stay empty.
        m_ФильтрыЗагрузить() 'Заполнить фильтры

        m_ОчиститьДату() 'Очистка даты в датапикере


    End Sub

    Private Sub btn_NewContract_Click(sender As Object, e As EventArgs) Handles btn_NewContract.Click, btn_EditContract.Click
        NewOrEdit(sender.Tag)
    End Sub
    ''' <summary>
    ''' mode "1" opens an empty entry form; any other value (the edit button's Tag or "2" from a
    ''' double-click) fills the form from the first selected row and fails early when nothing is
    ''' selected. The child form gets this form through frmContracts and this form hides itself.
    ''' </summary>
    Private Sub NewOrEdit(mode As String)
        Try
            Dim form As New frmВводПравкаДоговора
            form.mode = IIf(mode = "1", "Ввод", "Редактирование") 'НЕ изменять "Редактирование"! Фильтрация по этому значению поля

            'Если Ввод, то пусты
            If mode = "1" Then
                form.ForestCode = ""
                form.cdNum = ""
                form.cdDate = ""
                form.LeaseholderId = ""
                form.btn_ДобавитьЛесопользователь.Enabled = True
                'Если Редактирование, то заполняем по строке датагрида
            Else
                If dtGrid.Rows.Count = 0 Or dtGrid.SelectedRows.Count = 0 Then
                    MsgBox("Нет записей для редактирования!", MsgBoxStyle.Exclamation, "Отменено")
                    Exit Sub
                End If
                form.ForestCode = dtGrid.SelectedRows(0).Cells("КодЛесничества").Value.ToString()
                form.cdNum = dtGrid.SelectedRows(0).Cells("НомерДоговора").Value.ToString()
                form.cdDate = dtGrid.SelectedRows(0).Cells("ДатаДоговора").Value.ToString()
                form.LeaseholderId = dtGrid.SelectedRows(0).Cells("Id_LP").Value.ToString()
            End If
            form.frmContracts = Me
            form.Show()
            Hide()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "Ошибки")
        End Try
    End Sub

    Private Sub btn_Лесопольз_Click(sender As Object, e As EventArgs) Handles btn_Лесопольз.Click
        If (dtGrid.SelectedRows.Count > 0) Then
            Dim form As New frmЛесопользователи
            form.Mode = "Edit"
            form.parentName = "Contracts"
            form.assignment = "Info"
            ' Cell index 7 of the selected row becomes the Id_LP condition, with apostrophes
            ' doubled to keep the SQL literal intact.
            form.addWhere = "WHERE A.Id_LP='" & dtGrid.SelectedRows(0).Cells(7).Value.ToString.Replace("'", "''") & "'"
            form.Show()
            Hide()
        Else
            MsgBox("Вы не выбрали договор!", MsgBoxStyle.Exclamation, "Договор не выбран")
        End If
    End Sub

    Private Sub btn_DeleteContract_Click(sender As Object, e As EventArgs) Handles btn_DeleteContract.Click
        Try
            If dtGrid.SelectedRows.Count = 0 Then
                MsgBox("Нет записей для удаления!", MsgBoxStyle.Exclamation, "Удаление договора")
                Exit Sub
            End If

            ' Only an explicit OK continues; Cancel or closing the box leaves the contract
            ' untouched.
            If MsgBox("Для удаления нажмите  ОК, иначе Отмена", MsgBoxStyle.OkCancel, "Удаление договора") <> MsgBoxResult.Ok Then Exit Sub

            Cursor.Current = Cursors.WaitCursor

            ' The keys are read before any change, because the same index is reused after the row
            ' is removed.
            Dim ind As Integer = dtGrid.SelectedRows(0).Index
            Dim cdLes As String = dtGrid.Rows(ind).Cells("КодЛесничества").Value.ToString()
            Dim cdNum As String = dtGrid.Rows(ind).Cells("НомерДоговора").Value.ToString()
            Dim cdDate As String = m_Functions.convertDate(dtGrid.Rows(ind).Cells("ДатаДоговора").Value.ToString())


            Using conDB As New OleDbConnection(String.Format(Параметры.strConnBD, Параметры.strBD))
                Try
                    conDB.Open()
                    ' The date is written into the command text in the form
                    ' m_Functions.convertDate returns, while the subject code, forest code and
                    ' number are positional ? parameters whose order must match the placeholders.
                    Dim cmdDelete As New OleDbCommand(String.Format _
                                                      ("DELETE FROM Договоры WHERE КодСубъектаРФ=? AND КодЛесничества=? AND НомерДоговора=? AND ДатаДоговора={0}", _
                                                       cdDate), conDB)
                    cmdDelete.Parameters.AddWithValue("?", Параметры.codeSub)
                    cmdDelete.Parameters.AddWithValue("?", cdLes)
                    cmdDelete.Parameters.AddWithValue("?", cdNum)
                    cmdDelete.ExecuteNonQuery()

                    Me.m_СортировкаЛесничествоНомер() 'Чтобы нормально отсортировывать номера договоров
                Catch ex As Exception
                    ' On a database error the method leaves before the grid is touched, so grid
                    ' and database still agree; the outer Finally still restores the cursor.
                    MsgBox(ex.Message, MsgBoxStyle.Exclamation, "Ошибка при удалении договора") : Exit Sub
                Finally
                    conDB.Close()
                End Try
            End Using
            bsGrid.RemoveAt(ind) ' через источник: под Mono Rows.Remove не удаляет привязанную строку из таблицы
            ' After removal the next row slides into ind and gets selected: with 5 rows and ind 2,
            ' old row 3 becomes row 2; deleting the last row (ind 4, now 4 rows) selects nothing.
            If (dtGrid.Rows.Count <> 0 And ind < dtGrid.Rows.Count) Then
                dtGrid.Rows(ind).Selected = True
            End If
            Параметры.ds.AcceptChanges()

            ' Rebuilt so values that existed only in the deleted contract leave the combo boxes;
            ' clearing Filter then shows every remaining row.
            m_ФильтрыЗагрузить() 'Заполнить фильтры
            bsGrid.Filter = "" 'Обновить таблицу

        Catch ex As Exception
            MsgBox(ex.Message)
        Finally
            Cursor.Current = Cursors.Default
        End Try
    End Sub

    Private Sub frmДоговоры_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        Cursor.Current = Cursors.Default
    End Sub

    'Процедура при изменении текста в датапикере. Форматирование в даты
    Private Sub dtpicker_ФильтрДатаДог_ValueChanged(sender As Object, e As EventArgs) Handles dtpicker_ФильтрДатаДог.ValueChanged
        ' Any date pick replaces the blank format from m_ОчиститьДату, so the chosen date becomes
        ' visible.
        sender.CustomFormat = "dd/MM/yyyy"
    End Sub

    'Чистка даты в датапикере
    Private Sub m_ОчиститьДату()
        ' A single-space custom format makes the picker look empty while its Value stays set.
        dtpicker_ФильтрДатаДог.CustomFormat = " "
        dtpicker_ФильтрДатаДог.Format = DateTimePickerFormat.Custom
    End Sub

    'Очистка датапикера
    Private Sub btn_Cleandtpicker_ФильтрДатаДог_Click(sender As Object, e As EventArgs)
        dtpicker_ФильтрДатаДог.Value = Now
        m_ОчиститьДату()
    End Sub
    'Клик по кнопке очистки комбобокса
    Private Sub btn_CleanФильтрCmboBox_Click(sender As Object, e As EventArgs) Handles btn_CleanФильтрЛесво.Click, bnt_CleanФильтрНомерДог.Click, btn_CleanФильтрДатаДог.Click, btn_CleanФильтрЛесполь.Click, btn_CleanФильтрОПФКраткое.Click, btn_CleanФильтрПравоПольз.Click, btn_CleanФильтрВидыИспольз.Click, btn_CleanФильтрПрекращен.Click
        ОчиститьФильтр(CType(tblayoutPanel_Фильтры.Controls("cmbox_" & sender.Name.ToString().Substring(9)), ComboBox))
    End Sub

    'Проверка на корректный ввод даты договора
    Private Sub txbox_ФильтрДатаДог_Validating(sender As Object, e As CancelEventArgs)
        ' An empty box is accepted; any other text that is not a date keeps focus in the box.
        If IsDate(sender.Text.ToString()) = False And sender.Text.ToString() <> "" Then
            MsgBox("Введенное значение не является датой!")
            e.Cancel = True
        End If
    End Sub

    'Очистить фильтр
    Private Sub ОчиститьФильтр(ByVal sender)
        ' Index 0 is the "Все" entry that m_ФильтрыЗагрузить puts first in every combo, so this
        ' means "no filter"; an empty combo is left as is.
        If sender.Items.Count <> 0 Then sender.SelectedIndex = 0
    End Sub
    Private Sub btn_CleanAll_Click(sender As Object, e As EventArgs) Handles btn_CleanAll.Click
        m_ОчиститьФильтр()
    End Sub

    'Очистить фильтр с последующей загрузкой выборки
    Public Sub m_ОчиститьФильтр()
        ' Every filter combo goes back to "Все" and the filter string is cleared, so all loaded
        ' contracts show again.
        For Each Me_control In {cmbox_ФильтрВидыИспольз, cmbox_ФильтрЛесво, cmbox_ФильтрЛесполь, cmbox_ФильтрЛесполь, cmbox_ФильтрОПФКраткое, cmbox_ФильтрПравоПольз, cmbox_ФильтрПрекращен, cmbox_ФильтрНомерДог, cmbox_ФильтрДатаДог}
            ОчиститьФильтр(Me_control)
        Next
        bsGrid.Filter = ""
    End Sub
    'Клик по кнопке "Искать"
    Private Sub ФильтрИскать_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_ФильтрИскать.Click
        ' Each chosen value adds one condition, joined with " AND " after the first; "Все" or no
        ' selection adds nothing, and an empty string leaves the grid unfiltered.
        Dim strFiltr As String = "" 'Наша строка,которую подставим в фильтр

        'Задаём фильтры в зависимости от того,что выбрал человек
        If cmbox_ФильтрЛесво.SelectedItem <> "Все" And cmbox_ФильтрЛесво.SelectedItem <> Nothing Then
            ' Apostrophes are doubled so a name containing one still forms a valid filter literal.
            strFiltr += "НаименованиеЛесничества='" & cmbox_ФильтрЛесво.SelectedItem.Replace("'", "''") & "'"
        End If

        If cmbox_ФильтрЛесполь.Items.Count <> 0 Then
            If cmbox_ФильтрЛесполь.SelectedItem <> "Все" And cmbox_ФильтрЛесполь.SelectedItem <> Nothing Then
                strFiltr += IIf(strFiltr = "", "", " AND ") + "Лесопользователь='" & cmbox_ФильтрЛесполь.SelectedItem.Replace("'", "''") & "'"
            End If
        End If

        If cmbox_ФильтрОПФКраткое.SelectedItem <> "Все" And cmbox_ФильтрОПФКраткое.SelectedItem <> Nothing Then
            strFiltr += IIf(strFiltr = "", "", " AND ") + "ОПФ_краткое='" & cmbox_ФильтрОПФКраткое.SelectedItem & "'"
        End If

        If cmbox_ФильтрПравоПольз.SelectedItem <> "Все" And cmbox_ФильтрПравоПольз.SelectedItem <> Nothing Then
            strFiltr += IIf(strFiltr = "", "", " AND ") + "ВидПраваПользования='" & cmbox_ФильтрПравоПольз.SelectedItem & "'"
        End If

        If cmbox_ФильтрПрекращен.SelectedItem <> "Все" Then
            strFiltr += IIf(strFiltr = "", "", " AND ") + "Прекращен='" & cmbox_ФильтрПрекращен.SelectedItem & "'"
        End If

        If cmbox_ФильтрВидыИспольз.SelectedItem <> "Все" And cmbox_ФильтрВидыИспольз.SelectedItem <> Nothing Then
            ' The first two characters of the chosen usage type are dropped and the rest is
            ' matched anywhere in the contract's usage list.
            strFiltr += IIf(strFiltr = "", "", " AND ") + "ПереченьВидовИспользования LIKE '*" & cmbox_ФильтрВидыИспольз.SelectedItem.ToString().Substring(2) & "*'"
        End If

        ' The empty item is added by m_ФильтрыЗагрузить only when some contract has no usage list,
        ' and it selects exactly those rows.
        If cmbox_ФильтрВидыИспольз.SelectedItem.ToString = "" Then
            strFiltr += IIf(strFiltr = "", "", " AND ") + "ПереченьВидовИспользования is Null"
        End If

        If cmbox_ФильтрНомерДог.SelectedItem <> "Все" Then
            strFiltr += IIf(strFiltr = "", "", " AND ") + "НомерДоговора='" & cmbox_ФильтрНомерДог.SelectedItem.Replace("'", "''") & "'"
        End If

        If cmbox_ФильтрДатаДог.SelectedItem <> "Все" And IsNothing(cmbox_ФильтрДатаДог.SelectedItem) <> True Then
            ' Compared as the short-date text shown in the combo, as filled by m_ФильтрыЗагрузить.
            strFiltr += IIf(strFiltr = "", "", " AND ") + "ДатаДоговора='" & cmbox_ФильтрДатаДог.SelectedItem & "'"
        End If

        ' Подставляем фильтр и снимаем выделение в таблице
        bsGrid.Filter = strFiltr
        ' No row stays selected after the view changes, so edit and delete need a fresh choice.
        dtGrid.ClearSelection()
        dtGrid.CurrentCell = Nothing
    End Sub

    Private Sub m_ОчиститьДоговорыБезНеобходимыхПоказателей()
        Using connDB As New OleDbConnection(String.Format(Параметры.strConnBD, Параметры.strBD))
            Try
                connDB.Open()

                ' A contract is removed only when location, total area and cadastral number are
                ' all null and its usage list is an empty string; a null usage list does not
                ' match.
                Dim cmdDelete As New OleDbCommand("DELETE FROM Договоры WHERE Местоположение Is Null AND SqrAll Is Null AND КадастровыйНомер Is Null AND ПереченьВидовИспользования='';", connDB)
                cmdDelete.ExecuteNonQuery()
            Catch ex As Exception
                ' The error is only shown; loading goes on with whatever the table holds.
                MsgBox(ex.Message, MsgBoxStyle.Exclamation, "Ошибка при чистке договоров без необходимых показателей")
            Finally
                connDB.Close()
            End Try

        End Using
    End Sub


    Public Sub m_ФильтрыЗагрузить()
        Try


            ' создаём списки уникальных значений по столбцам, устраняя дубликаты с помощью Distinct и приводя их к листу
            Dim lesp_Лесопольз As List(Of String) = (From row In Параметры.ds.Tables("Договоры") Select row.Field(Of String)("Лесопользователь")).Distinct.ToList
            ' Each list holds one entry per distinct column value in the loaded contracts, so the
            ' filters offer only values that exist.
            Dim lesp_Лесничество As List(Of String) = (From row In Параметры.ds.Tables("Договоры") Select row.Field(Of String)("НаименованиеЛесничества")).Distinct.ToList
            Dim lesp_ОПФ As List(Of String) = (From row In Параметры.ds.Tables("Договоры") Select row.Field(Of String)("ОПФ_краткое")).Distinct.ToList
            Dim lesp_ПравоПольз As List(Of String) = (From row In Параметры.ds.Tables("Договоры") Select row.Field(Of String)("ВидПраваПользования")).Distinct.ToList
            Dim lesp_Прекращен As List(Of String) = (From row In Параметры.ds.Tables("Договоры") Select row.Field(Of String)("Прекращен")).Distinct.ToList
            Dim lesp_НомерДог As List(Of String) = (From row In Параметры.ds.Tables("Договоры") Select row.Field(Of String)("НомерДоговора")).Distinct.ToList
            Dim lesp_ДатаДог As List(Of Date) = (From row In Параметры.ds.Tables("Договоры") Select row.Field(Of Date)("ДатаДоговора")).Distinct.ToList
            Dim lesp_ВидыИспольз As List(Of String) = (From row In Параметры.ds.Tables("Сп_ВидИcпользованияЛесовЧ1") Select row.Field(Of String)("Наименование")).Distinct.ToList


            ' Paired with listLesp by position: the i-th combo gets the i-th value list, so both
            ' lists must keep the same order.
            Dim listCombBox As List(Of Object) = New List(Of Object) From _
           {
                cmbox_ФильтрЛесполь,
               cmbox_ФильтрЛесво,
               cmbox_ФильтрОПФКраткое,
               cmbox_ФильтрПравоПольз,
               cmbox_ФильтрПрекращен,
               cmbox_ФильтрНомерДог
           }
            Dim listLesp As List(Of List(Of String)) = New List(Of List(Of String))() From _
            {
                lesp_Лесопольз,
                lesp_Лесничество,
                lesp_ОПФ,
                lesp_ПравоПольз,
                lesp_Прекращен,
                lesp_НомерДог
            }
            'Сортируем по алфавиту/порядку возростания
            lesp_ДатаДог.Sort()
            ' Forest names and Прекращен values are not sorted and keep their first-appearance
            ' order.
            lesp_НомерДог.Sort()
            lesp_Лесопольз.Sort()
            lesp_ОПФ.Sort()
            lesp_ПравоПольз.Sort()
            lesp_ВидыИспольз.Sort()



            For i As Integer = 0 To listLesp.Count - 1
                listCombBox(i).Items.Clear()
                listCombBox(i).Items.Add("Все")


                For Each itemCust As String In listLesp(i)
                    ' Empty or null values are skipped in every combo except the Прекращен one,
                    ' where an empty value stays selectable.
                    If itemCust <> "" Or listCombBox(i).Name.ToString = "cmbox_ФильтрПрекращен" Then listCombBox(i).Items.Add(itemCust)
                Next
                listCombBox(i).SelectedIndex = 0
            Next i

            cmbox_ФильтрДатаДог.Items.Clear()
            cmbox_ФильтрДатаДог.Items.Add("Все")

            For Each itemDate As Date In lesp_ДатаДог
                ' Dates appear in the current culture's short format, which the search compares as
                ' text against ДатаДоговора.
                If itemDate.ToShortDateString() <> "" Then cmbox_ФильтрДатаДог.Items.Add(itemDate.ToShortDateString())

            Next
            cmbox_ФильтрДатаДог.SelectedIndex = 0

            ' Runs backwards so removing an entry does not shift the entries still to be checked;
            ' a usage type stays only if some contract's list contains its name.
            For i As Integer = lesp_ВидыИспольз.Count - 1 To 0 Step -1 'Убираем виды использования, которых нет в договорах
                Dim dtRows As DataRow() = Параметры.ds.Tables("Договоры").Select("ПереченьВидовИспользования Like '*" & lesp_ВидыИспольз(i) & "*'") 'Строки договоров, в перечне которых есть этот вид
                If dtRows.Count = 0 Then
                    lesp_ВидыИспольз.Remove(lesp_ВидыИспольз(i))
                End If
            Next

            Dim dtRows_iStr = Параметры.ds.Tables("Договоры").Select("ПереченьВидовИспользования is NUll")

            ' The empty entry stands for contracts whose usage list is null.
            If dtRows_iStr.Count <> 0 Then lesp_ВидыИспольз.Add("")

            cmbox_ФильтрВидыИспольз.Items.Clear()
            cmbox_ФильтрВидыИспольз.Items.Add("Все")

            For Each itemCust As String In lesp_ВидыИспольз
                cmbox_ФильтрВидыИспольз.Items.Add(itemCust)
            Next
            cmbox_ФильтрВидыИспольз.SelectedIndex = 0

        Catch ex As Exception

            MsgBox((ex.Message), MsgBoxStyle.Exclamation, "Ошибка при заполнении фильтров")
        End Try
    End Sub


    Private Sub btn_Отчет_Click(sender As Object, e As EventArgs) Handles btn_Отчет.Click
        ' The report needs a selected contract; with none it stops before calling the report.
        If (dtGrid.SelectedRows.Count = 0) Then
            MsgBox("Нет записей для получения отчетов!", MsgBoxStyle.Exclamation, "Удаление договора")
            Exit Sub
        End If
        Cursor = Cursors.AppStarting
        L_Аналитика.L_Договор()
        Cursor = Cursors.Default
    End Sub

    Public Sub m_ВыделитьСтроку(ByVal ind As Integer)
        Try
            ' A valid index is scrolled into view and selected; an index past the end selects the
            ' first row, and an empty grid gets no selection.
            If Me.dtGrid.Rows.Count > ind Then
                dtGrid.FirstDisplayedScrollingRowIndex = ind
                dtGrid.Rows(ind).Selected = True
            Else
                If Me.dtGrid.Rows.Count <> 0 Then dtGrid.Rows(0).Selected = True
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "Ошибка")
        End Try
    End Sub

    Public Sub m_СортировкаЛесничествоНомер()
        Try
            Dim view As DataView = Параметры.ds.Tables("Договоры").DefaultView
            ' Forest names ascend, numbers descend; as text, so "9" comes before "10".
            view.Sort = "НаименованиеЛесничества, НомерДоговора DESC"
        Catch ex As Exception
            MsgBox("m_СортировкаЛесничествоНомер: " & ex.Message, MsgBoxStyle.Exclamation, "Ошибка")
        End Try
    End Sub


    Private Sub dtGrid_Scroll(sender As Object, e As ScrollEventArgs) Handles dtGrid.Scroll
        Try

        Catch ex As Exception
            MsgBox("m_dtGrid_Scroll: " & ex.Message, MsgBoxStyle.Exclamation, "Ошибка")
        End Try
    End Sub

    Private Sub dtGrid_DoubleClick(sender As Object, e As EventArgs) Handles dtGrid.DoubleClick
        ' A double-click behaves like the edit button, but only when a row is selected.
        If dtGrid.SelectedRows.Count > 0 Then NewOrEdit("2")
    End Sub
End Class
