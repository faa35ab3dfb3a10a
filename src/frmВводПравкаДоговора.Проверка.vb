' Checks the contract entry and edit form before saving, and reports each problem as a message
' string. m_ПроверитьДоговор is the main entry point: it runs checks in a fixed order, returns the
' first failure text, and returns "" when every check passes. As each stage passes it sets one of
' _saveStep1…_saveStep4, so a caller can tell how far validation got. It also calls
' m_ЗаполнитьВид_dtGrid, which ticks the usage-type checkboxes and recolours their labels from the
' volume tables. The Boolean helpers return False when a warning condition holds, and
' m_НайтиСтрокуВДоговорах finds the contract's row in the grid of frmContracts_.
Imports System.ComponentModel

Partial Public Class frmВводПравкаДоговора
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Returns "" when all checks pass, otherwise the text of the first failed check. Any exception
    ''' is caught and its message is returned instead, so the caller always receives a string.
    ''' </summary>
    Private Function m_ПроверитьДоговор() As String
        Try
            ' All four stage flags are cleared first, so a failed check leaves only the stages
            ' that passed during this call set to True.
            _saveStep1 = False
            _saveStep2 = False
            _saveStep3 = False
            _saveStep4 = False

            If cmbox_Лесничество.SelectedValue.ToString = "" Then
                Return "Не выбрано лесничество!"
            End If

            If Trim(txtbox_НомерДоговора.Text) = "" Then
                Return "Не выбран номер договора!"
            End If

            If Trim(datepicker_ДатаДоговора.Text) = "" Then
                Return "Не выбрана дата договора!"
            End If

            ' An empty item list means the list of forest users was never filled, so this reports
            ' a load failure rather than a missing choice.
            If cmbox_Лесопользователь.Items.Count = 0 Then
                Return "Непредвиденная ошибка при заполнении словаря лесопользователя - попытайтесь закрыть окно и снова его открыть."
            End If

            If cmbox_Лесопользователь.SelectedValue Is Nothing Then
                Return "Не выбран лесопользователь!"
            End If

            ' A SelectedValue of "0" counts as no selection and gets the same message as Nothing.
            If cmbox_Лесопользователь.SelectedValue.ToString = "0" Then
                Return "Не выбран лесопользователь!"
            End If

            'ОБЯЗАТЕЛЬНОСТЬ поля "кадастровый номер участка" для договоров с 2016-го года
            If nameMode = "Редактирование" Then
                ' These two date rules apply only in edit mode. Before 2016-01-01 either the
                ' cadastral number or txtbox_НомерГЛР must be filled. From that date on, the
                ' cadastral number alone is required, even if txtbox_НомерГЛР has a value.
                If datepicker_ДатаДоговора.Value.Date < New Date(2016, 1, 1) _
                    AndAlso (txtbox_КадастрНомер.Text = "" _
                    And txtbox_НомерГЛР.Text = "") Then
                    Return "Договоры ранее 01.01.2016 обязаны содержать либо кадастровый номер, либо условный"
                End If
                If datepicker_ДатаДоговора.Value.Date >= New Date(2016, 1, 1) AndAlso txtbox_КадастрНомер.Text = "" Then
                    Return "Договоры, заключенные после 01.01.2016, обязаны содержать кадастровый номер"
                End If
            End If

            'До этого места все проверки пройдены без ошибок - ставим флаг:
            _saveStep1 = True

            ' Outside edit mode only the header fields above are checked, and success is reported
            ' with only _saveStep1 set.
            If nameMode <> "Редактирование" Then Return ""

            If IsNothing(cmbox_ОснованиеПредоставления.SelectedItem) Then
                Return _
                    "- в разделе 1:" & vbCrLf & _
                    "Не выбрано основание предоставление участка!"
            End If

            If IsNothing(cmbox_ВидПользования.SelectedItem) Then
                Return _
                    "- в разделе 1:" & vbCrLf & _
                    "Не выбран вид права пользования!"
            End If

            If IsNothing(cmbox_СрокДействия.SelectedItem) Then
                Return _
                    "- в разделе 1:" & vbCrLf & _
                    "Не выбран срок действия договора!"
            End If


            If txtbox_Местоположение.Text = "" Then
                Return _
                 "- в разделе 1:" & vbCrLf & _
                 "Необходимо ввести данные в обязательные поля в Общие Сведения (те, что помечены звездочкой) - нет Местоположения!"
            End If

            ' Applies only when the "new term" box is ticked: then the previous number, date and
            ' basis must all be filled. For example, a ticked box with an empty previous number
            ' fails even if the date and basis are set. txtbox_Trim clears a number made only of
            ' spaces, so such a value counts as empty here.
            If checkbox_ЗаключенНовСрок.Checked _
                And (txtbox_НомерДоговораСтар.Text = "" _
                        Or datepicker_ДатаДоговораСтар.Text = "" _
                        Or cmbox_ОснованиеПредСтар.Text = "") Then _
                Return _
                "- в разделе 1:" & vbCrLf & _
                "Если выбран 'Заключен на новый срок', то поля 'Дата Договора (предыдущая)', 'Номер договора (предыдущий)' и 'Вид обоснования предоставления участка (предыдущий)', необходимы для заполнения!"

            _saveStep2 = True

            ' m_КонтрольХарактеристики returns text that is passed back unchanged, with no section
            ' prefix added here.
            Dim s0 As String = m_КонтрольХарактеристики()
            If Not s0 = "" Then
                Return s0
            End If

            'проверить правильность порядка при вводе в таблицу (формат ввода)
            If ds.Tables("Характеристика").Rows(1).Item("КодХарактеристики").ToString <> "1100" Then
                Return _
                "- в разделе 2:" & vbCrLf & _
                "Неправильный порядок характеристик - нет площади участка!"
            End If

            'ОБЯЗАТ Наличие Общей площади по 1100
            Dim dblValue As Double = 0
            ' If TryParse fails, dblValue stays 0, so an empty value, a non-numeric value and a
            ' zero area all give the same message.
            Double.TryParse(ds.Tables("Характеристика").Rows(1).Item("Значение").ToString, dblValue)
            If dblValue = 0 Then
                Return _
                "- в разделе 2:" & vbCrLf & _
                "Не введена общая площадь лесного участка!"
            End If

            _saveStep3 = True

            ' Besides checking, this call overwrites the usage-type checkbox states and label
            ' colours, which m_saveStep_4 then runs after.
            Dim s1 As String = m_ЗаполнитьВид_dtGrid()
            If Not s1 = "" Then
                Return _
                   "- в разделах 3 и 4:" & vbCrLf & _
                   s1
            End If

            '-----------------------------Контроль Раздела 4---------------------------------
            Dim s4 As String = m_ПроверитьПодСуммыРазд04()
            ' The section-4 messages already carry their own prefix, so they are returned as they
            ' are.
            If Not s4 = "" Then
                Return s4
            End If

            m_saveStep_4()
            ' _saveStep4 was cleared at the start, so this result depends on what m_saveStep_4
            ' leaves in it during this call.
            If Not _saveStep4 Then
                Return _
                    "- в разделах 3 и 4:" & vbCrLf & _
                    "Не указан ни один Вид использования!"
            End If


            Return ""
        Catch ex As Exception
            Return ex.Message
        End Try
    End Function

    ''' <summary>
    ''' Returns False, meaning warn the user, when the "renewed" box is ticked and any termination
    ''' row has a non-empty ДатаПрекращения. An exception shows a message box and also returns
    ''' False.
    ''' </summary>
    Private Function m_ПроверитьПредупреждениеВозобновлен() As Boolean
        Try
            If _
                checkbox_Возобновлен.Checked _
                And ds.Tables("Прекращение").Select("ДатаПрекращения<>''").Count > 0 Then
                Return False
            End If
            Return True
        Catch ex As Exception
            MsgBox("Ошибка в разделе 2:" & vbCrLf & ex.Message, vbExclamation, "Ошибки")
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Returns False when the basis value is "6" and at least one usage type from 02000 to 19000 is
    ''' ticked. ItemCheckBox01000 is not in the list, so it never triggers this. An exception also
    ''' returns False, without a message.
    ''' </summary>
    Private Function m_ПроверитьКонтроль124() As Boolean
        Try
            Dim bolCheck As Boolean = False

            For Each chb124 As CheckBox In New CheckBox() _
                {ItemCheckBox02000, _
                 ItemCheckBox03000, _
                 ItemCheckBox04000, _
                 ItemCheckBox05000, _
                 ItemCheckBox06000, _
                 ItemCheckBox07000, _
                 ItemCheckBox08000, _
                 ItemCheckBox09000, _
                 ItemCheckBox10000, _
                 ItemCheckBox11000, _
                 ItemCheckBox12000, _
                 ItemCheckBox13000, _
                 ItemCheckBox14000, _
                 ItemCheckBox15000, _
                 ItemCheckBox16000, _
                 ItemCheckBox17000, _
                 ItemCheckBox18000, _
                 ItemCheckBox19000}

                If chb124.CheckState = CheckState.Checked Then
                    bolCheck = True
                    Exit For
                End If
            Next

            If _
             cmbox_ОснованиеПредоставления.SelectedValue = "6" _
             And bolCheck Then
                Return False
            Else
                Return True
            End If

        Catch ex As Exception
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Returns False as soon as characteristic 3100, 3200 or 3300 has a value above 600. For
    ''' example, "650" in 3200 gives False. DBNull values are skipped, and a value that does not
    ''' parse stays 0, so it passes.
    ''' </summary>
    Private Function m_ПроверитьПредупреждениеСрЗапасДревесины() As Boolean
        Try
            Dim intIndIsolRaw As Integer
            Dim dblValue As Double = 0
            Dim strNameTab As String = "Характеристика"
            For Each сс In New String() {"3100", "3200", "3300"}

                '----В случае раздела 2 проверяем характеристики
                intIndIsolRaw = ds.Tables("Характеристика").Rows.IndexOf(ds.Tables("Характеристика").Select(String.Format("КодХарактеристики='{0}'", сс))(0))
                If intIndIsolRaw = -1 Then
                    MsgBox("Ошибка в разделе 2:" & vbCrLf & "Не могу найти в справочнике строки " & сс & "!", vbExclamation, "Ошибки")
                End If
                dblValue = 0
                If ds.Tables(strNameTab).Rows(intIndIsolRaw).Item("Значение") Is DBNull.Value Then
                Else
                    Double.TryParse(ds.Tables(strNameTab).Rows(intIndIsolRaw).Item("Значение"), dblValue)

                    If dblValue > 600 Then
                        Return False
                    End If
                End If
            Next
            Return True
        Catch ex As Exception
            MsgBox("Ошибка в разделе 2:" & vbCrLf & ex.Message, vbExclamation, "Ошибки")
            Return False
        End Try
    End Function

    ''' <summary>
    ''' For each of the 19 usage types this sets the checkbox and its label from the data: ticked
    ''' with a black label when the row holds values, unticked with a grey label otherwise. It
    ''' returns "" on success, or a message when a row is missing or an exception occurs.
    ''' </summary>
    Private Function m_ЗаполнитьВид_dtGrid() As String
        Try
            Dim strNameTab As String = ""
            Dim intIndIsolRaw As Integer = 0
            Dim bolDre As Boolean = True
            Dim boolCheck As Boolean = False
            For Each chb In New CheckBox() _
                {ItemCheckBox01000, _
                    ItemCheckBox02000, _
                    ItemCheckBox03000, _
                    ItemCheckBox04000, _
                    ItemCheckBox05000, _
                    ItemCheckBox06000, _
                    ItemCheckBox07000, _
                    ItemCheckBox08000, _
                        ItemCheckBox09000, _
                     ItemCheckBox10000, _
                     ItemCheckBox11000, _
                     ItemCheckBox12000, _
                     ItemCheckBox13000, _
                     ItemCheckBox14000, _
                     ItemCheckBox15000, _
                     ItemCheckBox16000, _
                     ItemCheckBox17000, _
                     ItemCheckBox18000, _
                     ItemCheckBox19000}
                ' Only ItemCheckBox01000 reads the timber table; every other type reads the
                ' non-timber table.
                bolDre = chb.Name = ItemCheckBox01000.Name
                boolCheck = False
                strNameTab = IIf(bolDre, "ОбъемыЗаготовкиДревесины", "ОбъемыЗаготовкиНеДревесины")

                ' The checkbox name after "ItemCheckBox" (its 13th character on) is the usage-type
                ' code, and the label is "ItemLabel" with the same code, so renaming a checkbox
                ' breaks both lookups.
                intIndIsolRaw = ds.Tables(strNameTab).Rows.IndexOf(ds.Tables(strNameTab).Select(String.Format("КодВидИcпользованияЛесов='{0}'", chb.Name.Substring(12)))(0))
                If Not intIndIsolRaw = -1 Then
                    If bolDre Then
                        ' Timber counts as used when ВсегоУстВсего is non-empty. Non-timber counts
                        ' as used when either the set area or the set annual volume is non-empty.
                        boolCheck = Not ds.Tables(strNameTab).Rows(intIndIsolRaw).Item("ВсегоУстВсего").ToString = ""
                    Else
                        boolCheck = Not ds.Tables(strNameTab).Rows(intIndIsolRaw).Item("ПлощадьУстан").ToString = "" _
                          Or Not ds.Tables(strNameTab).Rows(intIndIsolRaw).Item("ОбъёмУстанЕжегод").ToString = ""
                    End If
                    CType(TableLayoutPanel_1_ВидИспользования.Controls.Item("ItemLabel" + chb.Name.Substring(12)), Label).ForeColor = IIf(boolCheck, Color.Black, Color.Gray)
                    chb.CheckState = IIf(boolCheck, CheckState.Checked, CheckState.Unchecked)
                Else
                    Return "Не могу найти все нужные строки для заполнения вида использования! (Может быть, испорчен словарь или таблица)"
                End If
            Next
            Return ""
        Catch ex As Exception
            Return ex.Message
        End Try
    End Function

    ''' <summary>
    ''' Compares dependent sums in section 4 for two columns and the row groups "2", "3" and "5".
    ''' All messages are collected, joined with line breaks and kept free of duplicates. "" means no
    ''' problems were found.
    ''' </summary>
    Private Function m_ПроверитьПодСуммыРазд04() As String
        Try
            '------------------------------------Проверка раздела 4 - "зависимых сумм":

            'ОбъемыЗаготовкиНеДревесины
            Dim colRam4__ = From rw _
              In ds.Tables("ОбъемыЗаготовкиНеДревесины") _
              Where {"2", "3", "5"}.Contains(Mid(rw("КодСтроки").ToString, 1, 1)) _
              Select New With _
                    {.cd = rw("КодСтроки").ToString, .p1 = rw("ПлощадьУстан").ToString, .p2 = rw("ПлощадьФакИспольз").ToString}
            ' The query result is stored as a list, so the inner loops filter this snapshot and do
            ' not query the table again.
            Dim col_ri_4__ = colRam4__.ToList

            Dim partsSum, maxPart, rowTotal As Decimal
            partsSum = New Decimal
            maxPart = New Decimal
            rowTotal = New Decimal
            Dim col3__ As List(Of Decimal)
            Dim strRet, strColumn, CurrentCode, strComm As String
            strRet = "" : strColumn = "" : strComm = "" : CurrentCode = ""

            For Each strC As String In {"ПлощадьУстан", "ПлощадьФакИспольз"}
                strColumn = strC

                For Each strR As String In {"2", "3", "5"}
                    CurrentCode = strR
                    ' maxPart is reset for each group, so an empty selection leaves it at 0 and
                    ' the "row smaller than its parts" test cannot fire.
                    maxPart = 0

                    If strColumn = "ПлощадьУстан" Then
                        ' Rows are matched by comparing the whole КодСтроки with CurrentCode. An
                        ' empty or non-numeric cell among the matched rows makes Convert.ToDecimal
                        ' throw, and the catch then returns that exception text instead of the
                        ' collected messages.
                        col3__ = col_ri_4__.Where(Function(it) it.cd = CurrentCode).Select(Function(it) Convert.ToDecimal(it.p1)).ToList
                    Else
                        col3__ = col_ri_4__.Where(Function(it) it.cd = CurrentCode).Select(Function(it) Convert.ToDecimal(it.p2)).ToList
                    End If
                    If col3__.Count > 0 Then maxPart = col3__.Max

                    If strColumn = "ПлощадьУстан" Then
                        partsSum = col_ri_4__.Where(Function(it) it.cd = CurrentCode _
                                                            AndAlso Mid(it.cd, 2, 1) = "1" _
                                                            AndAlso Not Mid(it.cd, 3, 1) = "0") _
                                                    .Select(Function(it) Convert.ToDecimal(it.p1)).ToList.Sum
                    Else
                        partsSum = col_ri_4__.Where(Function(it) it.cd = CurrentCode _
                                                            AndAlso Mid(it.cd, 2, 1) = "1" _
                                                            AndAlso Not Mid(it.cd, 3, 1) = "0") _
                                                    .Select(Function(it) Convert.ToDecimal(it.p2)).ToList.Sum
                    End If

                    If strColumn = "ПлощадьУстан" Then
                        col3__ = col_ri_4__.Where(Function(it) _
                                                    it.cd = CurrentCode _
                                                    AndAlso (Mid(it.cd, 2, 1) = "2" _
                                                        AndAlso Mid(it.cd, 3, 1) = "0")) _
                                           .Select(Function(it) Convert.ToDecimal(it.p1)).ToList
                    Else
                        col3__ = col_ri_4__.Where(Function(it) _
                                                    it.cd = CurrentCode _
                                                    AndAlso (Mid(it.cd, 2, 1) = "2" _
                                                        AndAlso Mid(it.cd, 3, 1) = "0")) _
                                           .Select(Function(it) Convert.ToDecimal(it.p2)).ToList
                    End If
                    If col3__.Count = 0 Then
                        rowTotal = 0
                    Else
                        rowTotal = col3__.Item(0)
                    End If

                    ' maxPart is the largest selected value. rowTotal is the first row whose second
                    ' and third characters are "2" and "0", or zero if there is none.
                    ' partsSum sums rows whose second character is "1" and third is not "0".
                    ' Only one of the two messages can appear per group and column, because
                    ' Continue For skips the second comparison.
                    If maxPart > rowTotal Then
                        If strColumn = "ПлощадьУстан" Then
                            strComm = "- в разделе 4 " _
                            & " в графе Площадь, установленная правоуст. документом, " _
                            & "данные в строке " & CurrentCode & "0 меньше данных в какой-либо " _
                            & "из строк, её составляющих"
                        Else
                            strComm = "- в разделе 4  " _
                            & "в графе Площадь фактического использования " _
                            & "данные в строке " & CurrentCode & "0 меньше данных " _
                            & "в какой-либо из строк, её составляющих"
                        End If
                        ' A message already in strRet is not added again. The separator goes in
                        ' only once strRet has text, so there is no leading line break.
                        If Not strRet.Contains(strComm) Then
                            strRet += IIf(strRet.Length > 0 _
                               , vbCrLf _
                               , "") & strComm
                        End If
                        Continue For
                    End If
                    If rowTotal > partsSum Then
                        If strColumn = "ПлощадьУстан" Then
                            strComm = "- в разделе 4" _
                            & " в графе Площадь, установленная правоуст. документом, " _
                            & "сумма в подразделе меньше значения в строке " & CurrentCode & "0"
                        Else
                            strComm = "- в разделе 4 " _
                            & "в графе Площадь фактического использования " _
                             & "сумма в подразделе меньше значения в строке " & CurrentCode & "0"
                        End If
                        If Not strRet.Contains(strComm) Then
                            strRet += IIf(strRet.Length > 0 _
                               , vbCrLf _
                               , "") & strComm
                        End If
                        Continue For
                    End If
                Next
            Next
            Return strRet
        Catch ex As Exception
            Return ex.Message
        End Try
    End Function

    ''' <summary>
    ''' Returns the index of the first row in the frmContracts_ grid whose region code, forest
    ''' district code, contract number and contract date match codeSub, ForestCode, cdNum and
    ''' cdDate. It returns 0 when cdDate is empty, when nothing matches, or when an exception
    ''' occurs.
    ''' </summary>
    Private Function m_НайтиСтрокуВДоговорах() As Integer
        Dim intFound As Integer = 0
        Try
            If cdDate = "" Then Return intFound

            ' cdDate is parsed with Convert.ToDateTime under the current culture and compared with
            ' the date cell. The query runs once for Count, and then again below to take the first
            ' index.
            Dim fnd = From r As DataGridViewRow In DirectCast(frmContracts_.dtGrid.Rows, IEnumerable) _
                      Where r.Cells("КодСубъектаРФ").Value = codeSub _
                          And r.Cells("КодЛесничества").Value = ForestCode _
                          And r.Cells("НомерДоговора").Value = cdNum _
                          And r.Cells("ДатаДоговора").Value = Convert.ToDateTime(cdDate) _
                      Select r.Index
            If fnd.Count > 0 Then _
                intFound = (From r As DataGridViewRow In DirectCast(frmContracts_.dtGrid.Rows, IEnumerable) _
                               Where r.Cells("КодСубъектаРФ").Value = codeSub _
                                   And r.Cells("КодЛесничества").Value = ForestCode _
                                   And r.Cells("НомерДоговора").Value = cdNum _
                                   And r.Cells("ДатаДоговора").Value = Convert.ToDateTime(cdDate) _
                               Select r.Index).First()

            Return intFound

        Catch ex As Exception
            Return intFound

        End Try
    End Function


    ''' <summary>
    ''' Runs when the previous contract number field loses focus and strips leading and trailing
    ''' spaces. A value made only of spaces therefore becomes "" and fails the "new term" check in
    ''' m_ПроверитьДоговор.
    ''' </summary>
    Private Sub txtbox_Trim(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles txtbox_НомерДоговораСтар.Validating
        sender.Text = Trim(sender.Text.ToString)
    End Sub

End Class
