' Part of the contract entry form that clears inputs, opens the forest user form, keeps dependent
' combo boxes in step, refreshes the contract list and checks entered data. Most of the work goes
' through the shared DataSet Параметры.ds. The contract key is read from Параметры.codeSub,
' ForestCode, cdNum and cdDate, both to find local rows and to build OleDb queries against the
' database at Параметры.strBD. Changing the forestry rebuilds the forest user list, and changing
' the use kind rebuilds the term list. The control button gathers the section 2 checks into one
' message.
Imports System.Data.OleDb

Partial Public Class frmВводПравкаДоговора
    Inherits System.Windows.Forms.Form

#Region "Переменные и структуры"


#End Region

#Region "Очистка данных формы"

    ''' <summary>
    ''' Blanks every date picker on the form at once; any exception is reported in a message box
    ''' instead of being raised.
    ''' </summary>
    Private Sub m_ОчиститьDatePicker()
        Try
            Dim l_dtpckCollection As DateTimePicker() = {datepicker_ДатаАктПриема, datepicker_ДатаГосРег, datepicker_ДатаДоговора, datepicker_ДатаПоложЗакл, datepicker_СрокОсвоен, datepicker_ДатаДоговораСтар}
            For Each dw As DateTimePicker In l_dtpckCollection
                ' A single-space custom format makes the picker show an empty field, although its
                ' Value still holds the current moment.
                dw.Value = Now() : dw.CustomFormat = " " : dw.Format = DateTimePickerFormat.Custom
            Next
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "Ошибки при обнулении datepicker")
        End Try
    End Sub

#End Region

#Region "Лесопользователи"

    ''' <summary>
    ''' Opens the forest user form in read-only info mode for the forest user picked in the combo
    ''' box.
    ''' </summary>
    Private Sub btn_ИнфоЛесопользователь_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_ИнфоЛесопользователь.Click
        Try
            ' A missing selection and the value "0" are treated alike: the user gets the same
            ' warning and no form opens.
            If Not cmbox_Лесопользователь.SelectedValue Is Nothing Then
                If cmbox_Лесопользователь.SelectedValue = "0" Then MsgBox("Не выбран лесопользователь!", MsgBoxStyle.Exclamation, "Выберите лесопользователя") : Exit Sub
            Else
                MsgBox("Не выбран лесопользователь!", MsgBoxStyle.Exclamation, "Выберите лесопользователя") : Exit Sub
            End If

            Dim l_frmЛесопользователи As New frmЛесопользователи
            l_frmЛесопользователи.Mode = "Edit"
            l_frmЛесопользователи.parentName = "Contact"
            l_frmЛесопользователи.assignment = "Info"
            l_frmЛесопользователи.frmParent = Me
            ' The child form receives a ready WHERE fragment on Id_LP, built by pasting the
            ' selected value between single quotes.
            l_frmЛесопользователи.addWhere = "WHERE A.Id_LP='" & cmbox_Лесопользователь.SelectedValue.ToString & "'"
            ' This form is hidden rather than closed, and the child form holds a reference to it
            ' through frmParent.
            Me.Hide() : l_frmЛесопользователи.Show()

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "Ошибка при открытии формы ифно по лесопользователю")
        End Try
    End Sub

    ''' <summary>
    ''' Opens the forest user form in "New" mode, giving it the code of the forestry currently
    ''' selected.
    ''' </summary>
    Private Sub btn_ДобавитьЛесопользователь_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_ДобавитьЛесопользователь.Click
        Try
            Dim l_frmЛесопользователи As New frmЛесопользователи
            ' With no forestry selected, SelectedValue is Nothing, so ToString throws and the
            ' catch below shows the message.
            l_frmЛесопользователи.codeLesn = cmbox_Лесничество.SelectedValue.ToString
            l_frmЛесопользователи.Mode = "New"
            l_frmЛесопользователи.parentName = "Contact"

            l_frmЛесопользователи.frmParent = Me
            Me.Hide() : l_frmЛесопользователи.Show()

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "Ошибка при открытии формы добавления лесопользователя")
        End Try
    End Sub

#End Region


#Region "Общий модуль"

#Region "Обработчики кнопок/элементов для очистки данных"


    ''' <summary>
    ''' One handler serves seven buttons, and each button's Tag selects the table to clear; the Tag
    ''' is converted implicitly to the Integer index.
    ''' </summary>
    Private Sub btn_2_ОчиститьДанные_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_2_ОчиститьДанные.Click, btn_3_ОчиститьДанные.Click, _
                btn_4_ОчиститьДанные.Click, btn_5_ОчиститьДанные.Click, btn_6_ОчиститьДанные.Click, btn_7_ОчиститьДанные.Click, btn_8_ОчиститьДанные.Click
        m_ОчиститьДанные(sender.Tag)
    End Sub

    ''' <summary>
    ''' Sets to DBNull the actual-result columns named in the list, in every row of the table whose
    ''' name tableName_Tbles gives for ind; columns outside the list keep their values.
    ''' </summary>
    Private Function m_ОчиститьДанные(ByVal ind As Integer) As Boolean
        Dim l_Tables As String = tableName_Tbles(ind)
        Dim l_Column As String = ""

        Dim l_Columns_LesData As New List(Of String)({"ПлощадьФакИспольз", "ЗащитФактВсего", "ЗащитФактСплош",
                                                      "ЗащитФактВыбор", "ЭксплФактВсего", "ЭксплФактСплош",
                                                      "ЭксплФактВыбор", "ВсегоФактВсего", "ВсегоФактСплош",
                                                      "ВсегоФактВыбор", "ФактЗаготовлено", "ФактЗаготовленоДревесины", "ФактВыполнение"})
        Try

            For i As Integer = 0 To Параметры.ds.Tables(l_Tables).Columns.Count - 1
                ' A table that has only some of the listed columns is still handled, because each
                ' column is matched by name and the rest are skipped.
                If l_Columns_LesData.Contains(Параметры.ds.Tables(l_Tables).Columns(i).ColumnName) Then
                    l_Column = Параметры.ds.Tables(l_Tables).Columns(i).ColumnName
                    For j As Integer = 0 To Параметры.ds.Tables(l_Tables).Rows.Count - 1
                        Параметры.ds.Tables(l_Tables).Rows(j).Item(l_Column) = DBNull.Value
                    Next
                End If

            Next
            Return True
        Catch ex As Exception
            ' Any failure, such as an index with no table name or a name that is not in the
            ' DataSet, gives False and nothing is shown to the user.
            Return False
        End Try

    End Function

    ''' <summary>
    ''' Clears the general contract fields: the text boxes, four dates and the project checkbox.
    ''' </summary>
    Private Sub btn_1_ОчиститьДанные_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Try
            txtbox_КадастрНомер.Text = "" : txtbox_Местоположение.Text = "" : txtbox_НомерАктаПриема.Text = "" : txtbox_НомерГЛР.Text = "" : txtbox_НомерГосРегистр.Text = "" : txtbox_НомерДоговора.Text = ""
            ' The four dates other than the contract's own are cleared through their clear buttons'
            ' names.
            For Each ctrl As String In {"btn_Очист_ДатаГосРег", "btn_Очист_datepicker_ДатаПоложЗакл", "btn_Очист_datepicker_СрокОсвоен", "btn_Очист_ДатаАктПриема"}
                ' Each button name is passed to m_ОчиститьДату as a string, so a renamed button
                ' has to be renamed here too.
                m_ОчиститьДату(ctrl)
            Next
            chbox_ПроектОсвоен.CheckState = CheckState.Unchecked

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "Ошибка при очистке данных")
        End Try

    End Sub

#End Region

#Region "Обновление таблицы договоры на форме \ таблицы \ формирование sqL-запросов"

    ''' <summary>
    ''' Brings the local Договоры row for the current contract into line with the database, adding
    ''' it, overwriting it or removing it from the list grid.
    ''' </summary>
    Private Sub m_ДобавитЗаписьВТаблицуДоговоры()
        Console.WriteLine("m_ДобавитЗаписьВТаблицуДоговоры")
        Dim l_ДоговорУдаление As Boolean = False
        Dim l_ДоговорЕсть As Boolean = False
        ' Without a contract date neither the local lookup nor the query can be built, so nothing
        ' is done.
        If cdDate = "" Then Exit Sub
        ' The contract number has its single quotes doubled so it fits inside the quoted filter
        ' literal.
        Dim tableDogovor() As DataRow = Параметры.ds.Tables("Договоры").Select(String.Format("КодСубъектаРФ='{0}' AND КодЛесничества='{1}' AND НомерДоговора='{2}' AND ДатаДоговора={3}", Параметры.codeSub, ForestCode, cdNum.Replace("'", "''"), m_Functions.convertDate(cdDate)))
        Dim l_index As Integer = -1
        ' When the contract is already in the table, its position is kept and the row becomes a
        ' removal candidate in case the database no longer has it.
        If tableDogovor.Count > 0 Then l_index = Параметры.ds.Tables("Договоры").Rows.IndexOf(tableDogovor(0)) : l_ДоговорУдаление = True
        Using l_oConnection As New OleDbConnection(String.Format(Параметры.strConnBD, Параметры.strBD))
            Try
                l_oConnection.Open()
                ' The thirteen selected columns follow the column order of the Договоры table;
                ' Прекращен is "Да" when a termination record matches the contract key, and an
                ' empty string otherwise.
                Dim strSQL = String.Format("SELECT DISTINCT S1.НаименованиеЛесничества, LP.ОПФ_краткое, LP.Лесопользователь, DG.КодСубъектаРФ, DG.КодЛесничества, DG.НомерДоговора, " +
                                           "DG.ДатаДоговора, DG.Id_LP, DG.КодВидПраваПользования, SP.ВидПраваПользования, DG.SqrAll, DG.ПереченьВидовИспользования, " +
                                           "IIf(PR.КодОснованияПрекращения Is Null,'','Да') AS Прекращен " +
                                           "FROM РеестрЛесопользователей AS LP INNER JOIN (((Словарь_Лесничеств AS S1 INNER JOIN Договоры AS DG ON (S1.КодЛесничества = DG.КодЛесничества) AND " +
                                           "(S1.КодСубъектаРФ = DG.КодСубъектаРФ)) LEFT JOIN Сп_ВидПраваПользования AS SP ON DG.КодВидПраваПользования = SP.КодВидПраваПользования) LEFT JOIN Прекращение AS PR ON " +
                                           "(DG.ДатаДоговора = PR.ДатаДоговора) AND (DG.НомерДоговора = PR.НомерДоговора) AND (DG.КодЛесничества = PR.КодЛесничества) AND " +
                                           "(DG.КодСубъектаРФ = PR.КодСубъектаРФ)) ON LP.Id_LP = DG.Id_LP WHERE DG.КодСубъектаРФ=? AND DG.КодЛесничества=? AND DG.НомерДоговора=? AND DG.ДатаДоговора={0};",
                                           m_Functions.convertDate(cdDate))
                Dim l_oCommand As New OleDbCommand(strSQL, l_oConnection)
                ' OleDb parameters are positional, so these three must follow the order of the ?
                ' marks: subject code, forestry code, then number; the date is placed directly
                ' into the SQL text.
                l_oCommand.Parameters.AddWithValue("?", If(Параметры.codeSub, ""))
                l_oCommand.Parameters.AddWithValue("?", If(ForestCode, ""))
                l_oCommand.Parameters.AddWithValue("?", If(cdNum, ""))
                Dim l_oDR As OleDbDataReader
                l_oDR = l_oCommand.ExecuteReader
                If l_oDR.HasRows Then
                    l_oDR.Read()
                    l_ДоговорЕсть = True
                    ' A new contract gets a row appended from the reader's values in SELECT order.
                    If l_index = -1 Then
                        Параметры.ds.Tables("Договоры").Rows.Add(New Object() {l_oDR(0), l_oDR(1), l_oDR(2), l_oDR(3), l_oDR(4), l_oDR(5), l_oDR(6), l_oDR(7), l_oDR(8), l_oDR(9), l_oDR(10), l_oDR(11), l_oDR(12)})
                    Else
                        ' An existing row is overwritten column by column with text values, except
                        ' that an empty SqrAll (column 10) becomes DBNull.
                        For i As Integer = 0 To 12
                            Параметры.ds.Tables("Договоры").Rows(l_index).Item(i) = IIf(i = 10 And l_oDR(i).ToString = "", DBNull.Value, l_oDR(i).ToString)

                        Next
                    End If

                End If
                l_oDR.Close()
                ' If the contract was listed locally but the query found nothing, the grid row at
                ' the same index in frmДоговоры is removed.
                If l_ДоговорУдаление And Not l_ДоговорЕсть Then frmДоговоры.dtGrid.Rows.Remove(frmДоговоры.dtGrid.Rows(l_index))
            Catch ex As Exception
                MsgBox(ex.Message)
            Finally
                l_oConnection.Close()
            End Try
        End Using
    End Sub

#End Region

    ''' <summary>
    ''' Rebuilds the term list from the selected use kind: kind "2" allows only term code '100', and
    ''' every other kind allows all terms except '100'.
    ''' </summary>
    Private Sub cmbox_ВидПользования_SelectedValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbox_ВидПользования.SelectedValueChanged
        Try
            If cmbox_ВидПользования.Items.Count > 0 Then
                ' While checkbox_ДальГа is checked, the term list is left as it is.
                If Not checkbox_ДальГа.CheckState = Windows.Forms.CheckState.Checked Then
                    Dim l_sprName As String = "Сп_СрокДействия"
                    ' Filtering a copy keeps the shared Сп_СрокДействия table and its default view
                    ' unfiltered.
                    Dim l_DataView As DataView = Параметры.ds.Tables(l_sprName).Copy.DefaultView
                    If Not IsNothing(cmbox_ВидПользования.SelectedItem) Then
                        With cmbox_СрокДействия
                            .ValueMember = Параметры.ds.Tables(l_sprName).Columns(0).ColumnName : .DisplayMember = Параметры.ds.Tables(l_sprName).Columns(1).ColumnName
                            If cmbox_ВидПользования.SelectedItem(0) = "2" Then
                                l_DataView.RowFilter = "КодСрокДействия = '100'"
                            Else
                                l_DataView.RowFilter = "КодСрокДействия <> '100'"
                            End If
                        End With
                        cmbox_СрокДействия.Enabled = True
                    Else
                    End If
                    ' With no use kind selected, the list is bound to the unfiltered copy; in both
                    ' cases no term is left selected.
                    cmbox_СрокДействия.DataSource = l_DataView : cmbox_СрокДействия.SelectedIndex = -1
                End If
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "Ошибка при изменении списка ВидПользования")
        End Try
    End Sub

    ''' <summary>
    ''' Returns True when no rent check applies, which means no use kind is selected or the kind is
    ''' not "1". For kind "1" it returns True only if the contract has a non-zero rent payment for
    ''' period '05', and False when there is none or the query fails.
    ''' </summary>
    Private Function m_ПредупреждениеАП() As Boolean

        Using l_oConnection As New OleDbConnection(String.Format(Параметры.strConnBD, Параметры.strBD))
            If Not IsNothing(cmbox_ВидПользования.SelectedItem) Then
                If cmbox_ВидПользования.SelectedItem(0) = "1" Then
                    Try
                        l_oConnection.Open()
                        Dim l_oCommand As New OleDbCommand(String.Format("SELECT АренднаяПлата FROM АренднаяПлата " & _
                                                                         "WHERE КодСубъектаРФ=? AND " & _
                                                                               "КодЛесничества=? AND " & _
                                                                               "НомерДоговора=? AND " & _
                                                                               "ДатаДоговора={0} AND " & _
                                                                               "КодПериодаАП='05' AND " & _
                                                                               "Not АренднаяПлата.АренднаяПлата Is Null And " & _
                                                                               "АренднаяПлата.АренднаяПлата<>0", m_Functions.convertDate(cdDate)), l_oConnection)
                        l_oCommand.Parameters.AddWithValue("?", If(Параметры.codeSub, ""))
                        l_oCommand.Parameters.AddWithValue("?", If(ForestCode, ""))
                        l_oCommand.Parameters.AddWithValue("?", If(cdNum, ""))
                        Dim l_oDR As OleDbDataReader
                        l_oDR = l_oCommand.ExecuteReader
                        If l_oDR.HasRows Then
                            l_oDR.Read()
                            ' Returning inside Try still runs the Finally block, so the connection
                            ' is closed.
                            Return True
                        End If
                    Catch ex As Exception
                        MsgBox(ex.Message, MsgBoxStyle.Exclamation, "Ошибка при проверке Арендной Платы")
                        Return False
                    Finally
                        l_oConnection.Close()
                    End Try
                Else
                    Return True
                End If
            Else
                Return True
            End If
        End Using
        ' Reached only for kind "1" when the query found no matching rent row.
        Return False
    End Function

    ''' <summary>
    ''' Limits the forest user list to users of the selected forestry plus those with code "00".
    ''' </summary>
    Private Sub cmbox_Лесничество_SelectedValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbox_Лесничество.SelectedValueChanged
        Try

            If cmbox_Лесничество.Items.Count <> 0 Then
                Dim l_DataTable As DataTable = Параметры.ds.Tables("РеестрЛесопользователей").Copy
                ' The loop runs backwards so that RemoveAt does not shift rows that have not been
                ' checked yet. For example, with forestry "05" selected, rows coded "05" or "00"
                ' stay and all others go.
                For i As Integer = l_DataTable.Rows.Count - 1 To 0 Step -1
                    If l_DataTable.Rows(i).Item(2).ToString <> cmbox_Лесничество.SelectedItem(1).ToString And l_DataTable.Rows(i).Item(2).ToString <> "00" Then
                        l_DataTable.Rows.RemoveAt(i)
                    End If
                Next
                ' Column 2, the forestry code, is dropped after filtering, so column 0 becomes the
                ' value and column 1 the display text.
                l_DataTable.Columns.RemoveAt(2)
                cmbox_Лесопользователь.ValueMember = l_DataTable.Columns(0).ColumnName : cmbox_Лесопользователь.DisplayMember = l_DataTable.Columns(1).ColumnName
                cmbox_Лесопользователь.DataSource = l_DataTable.DefaultView
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "Ошибка при заполнении лесопользователя в зависимости от лесничества")
        End Try
    End Sub

#End Region

#Region "Контроль"

    ''' <summary>
    ''' Checks the Характеристика table for section 2 and returns an empty string when it is
    ''' consistent, or else the text of the first error found.
    ''' </summary>
    Private Function m_КонтрольХарактеристики() As String
        Try
            Dim l_Table As String = "Характеристика"
            Dim l_SumVal As Double
            Dim l_Int1 As Double
            Dim l_Index1, l_Index2 As Integer

            ' Row 1 must hold code 1100, the total area, and rows 2 to 4 hold its parts; empty
            ' values are skipped, and an unparsable one adds 0.
            If Параметры.ds.Tables(l_Table).Rows(1).Item("КодХарактеристики").ToString = "1100" Then
                l_SumVal = 0 : l_Int1 = 0
                For i As Integer = 2 To 4
                    If Параметры.ds.Tables(l_Table).Rows(i).Item("Значение").ToString <> "" Then
                        Double.TryParse(Параметры.ds.Tables(l_Table).Rows(i).Item("Значение"), l_Int1)
                        l_SumVal += l_Int1
                    End If
                Next
                If Параметры.ds.Tables(l_Table).Rows(1).Item("Значение").ToString <> "" Then
                    ' The entry is read as a number and both are compared as Double.ToString
                    ' prints them, so "9,50" equals 3 + 4,5 + 2.
                    Double.TryParse(Параметры.ds.Tables(l_Table).Rows(1).Item("Значение"), l_Int1)
                    If l_Int1.ToString <> l_SumVal.ToString Then
                        Return "Ошибка в разделе 2:" & vbCrLf & "Сумма площадей показателей по целевому назначению лесов должна быть равна Общей площади лесного участка!"
                    End If
                End If
            End If
            ' A wrong row order is reported even when every sum would match.
            If Параметры.ds.Tables(l_Table).Rows(1).Item("КодХарактеристики").ToString <> "1100" Then
                Return "Ошибка в разделе 2:" & vbCrLf & "Неправильный порядок характеристик - не могу обновить площадь участка"
            End If


            ' Select(...)(0) throws if either code is absent; the catch then returns the exception
            ' message as the error text.
            l_Index1 = Параметры.ds.Tables("Характеристика").Rows.IndexOf(Параметры.ds.Tables("Характеристика").Select("КодХарактеристики='1210'")(0))
            l_Index2 = Параметры.ds.Tables("Характеристика").Rows.IndexOf(Параметры.ds.Tables("Характеристика").Select("КодХарактеристики='2100'")(0))

            If l_Index1 = -1 Or l_Index2 = -1 Then Return "Ошибка в разделе 2:" & vbCrLf & "Не могу найти в справочнике строки 1210 и/или 2100!"

            l_SumVal = 0 : l_Int1 = 0
            ' An empty value counts as 0. For example, 1210 = "12" with 2100 empty compares 12
            ' with 0 and reports an error.
            If Параметры.ds.Tables(l_Table).Rows(l_Index1).Item("Значение").ToString <> "" Then Double.TryParse(Параметры.ds.Tables(l_Table).Rows(l_Index1).Item("Значение"), l_SumVal)
            If Параметры.ds.Tables(l_Table).Rows(l_Index2).Item("Значение").ToString <> "" Then Double.TryParse(Параметры.ds.Tables(l_Table).Rows(l_Index2).Item("Значение"), l_Int1)
            If l_SumVal <> l_Int1 Then Return "Ошибка в разделе 2:" & vbCrLf & "Площадь лесн. насаждений в код.строке 11 должна быть равна площади в код.строке 40!"

            ' Each pair links an area line (21x0) with its matching volume line (22x0).
            Dim l_Str_Roots As New Dictionary(Of String, String) From {{"2110", "2210"}, {"2120", "2220"}, {"2130", "2230"}, {"2140", "2240"}}
            For Each itm As KeyValuePair(Of String, String) In l_Str_Roots
                l_Index1 = Параметры.ds.Tables("Характеристика").Rows.IndexOf(Параметры.ds.Tables("Характеристика").Select(String.Format("КодХарактеристики='{0}'", itm.Key))(0))
                l_Index2 = Параметры.ds.Tables("Характеристика").Rows.IndexOf(Параметры.ds.Tables("Характеристика").Select(String.Format("КодХарактеристики='{0}'", itm.Value))(0))

                If l_Index1 = -1 Or l_Index2 = -1 Then Return "Ошибка в разделе 2:" & vbCrLf & "Не могу найти в справочнике строки " & itm.Key & " и/или " & itm.Value & "!"

                ' For pairs other than 2110, the check applies only when at least one value is
                ' entered, and then both must be entered.
                If itm.Key <> "2110" And Not (String.IsNullOrEmpty(Параметры.ds.Tables(l_Table).Rows(l_Index1).Item("Значение").ToString) And String.IsNullOrEmpty(Параметры.ds.Tables(l_Table).Rows(l_Index2).Item("Значение").ToString)) Then
                    ' DBNull prints as an empty string, so a pair with one DBNull value and one
                    ' entered value fails here.
                    If Параметры.ds.Tables(l_Table).Rows(l_Index1).Item("Значение") Is DBNull.Value Or Параметры.ds.Tables(l_Table).Rows(l_Index2).Item("Значение") Is DBNull.Value Then
                        Return "Ошибка в разделе 2:" & vbCrLf & "Площади лесн. насаждений в код.строке 4" & Mid(itm.Key, 3, 1) & " и в код.строке 5" & Mid(itm.Key, 3, 1) & " должны быть либо введены, либо не введены!"
                    End If
                    ' Xor catches pairs where exactly one value is an empty string without being
                    ' DBNull.
                    If (Параметры.ds.Tables(l_Table).Rows(l_Index1).Item("Значение").ToString = "") Xor (Параметры.ds.Tables(l_Table).Rows(l_Index2).Item("Значение").ToString = "") Then
                        Return "Ошибка в разделе 2:" & vbCrLf & "Площади лесн. насаждений в код.строке 4" & Mid(itm.Key, 3, 1) & " и в код.строке 5" & Mid(itm.Key, 3, 1) & " должны быть либо введены, либо не введены!"
                    End If
                ElseIf itm.Key = "2110" And (String.IsNullOrEmpty(Параметры.ds.Tables(l_Table).Rows(l_Index1).Item("Значение").ToString) And Not String.IsNullOrEmpty(Параметры.ds.Tables(l_Table).Rows(l_Index2).Item("Значение").ToString)) Then
                    Return "Ошибка в разделе 2:" & vbCrLf & "Если запас древесины введен в строке 5" & Mid(itm.Key, 3, 1) & ", то должна быть введена площадь в строке 4" & Mid(itm.Key, 3, 1) & "!"
                End If
            Next
            Return ""
        Catch ex As Exception
            ' Any exception, including a missing table or too few rows, is returned as an error
            ' message and shown to the user.
            Return ex.Message
        End Try
    End Function

    ''' <summary>
    ''' Runs the section checks and shows either all problems together or a single all-clear
    ''' message.
    ''' </summary>
    Private Sub btn_Контроль_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_Контроль.Click

        Dim l_Err As String = ""
        l_Err = m_КонтрольХарактеристики()
        ' Each warning is appended after a blank line, and IIf keeps the message from starting
        ' with blank lines when no error came before.
        If Not m_ПроверитьПредупреждениеСрЗапасДревесины() Then l_Err &= IIf(l_Err = "", "", vbCrLf & vbCrLf) & "ВНИМАНИЕ! Средний запас древесины не может превышать 600 куб.м/га!"
        If Not m_ПроверитьПредупреждениеВозобновлен() Then l_Err &= IIf(l_Err = "", "", vbCrLf & vbCrLf) & "ВНИМАНИЕ! Договор возобновлен, но есть даты в разделе 8!"

        If l_Err <> "" Then
            MsgBox(l_Err, MsgBoxStyle.Exclamation, "Ошибка")
        Else
            MsgBox("На данной вкладке ошибок нет", MsgBoxStyle.Information, "Всё в порядке")
        End If

    End Sub

#End Region

End Class
