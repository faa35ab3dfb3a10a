' Saves the contract open in this form to the database over OleDb, and handles the checkbox, tab,
' date and clear-button events that prepare the data before saving. m_Сохранить_Main validates the
' contract, then calls m_СохранитьДоговор. That method creates or re-keys the Договоры row and, in
' edit mode, writes the general fields through m_Сохранить_1_ОбщиеСведения and each section table
' through m_СохранитьДанные. Every query finds the contract by Параметры.codeSub, ForestCode,
' cdNum and cdDate, so these fields must hold the saved key before any section save runs. The
' _saveStep flags, two of which are set here by m_saveStep_3 and m_saveStep_4, decide whether an
' edit-mode save is reported as complete.
Imports System.Data.OleDb
Partial Public Class frmВводПравкаДоговора
    Inherits System.Windows.Forms.Form

#Region "СОХРАНЕНИЕ ДАННЫХ"
    'Проверяет данные договора на корректность и сохраняет
    Public Function m_Сохранить_Main(Optional mMsg_in_End As Boolean = True) As Boolean
        ' Each error path shows a message and returns False, so callers only see success or
        ' failure. Passing mMsg_in_End = False hides only the final success message, not the
        ' errors.
        Try
            Dim BoolSave As Boolean = True
            Dim mString As String = ""
            ' The check returns an empty string when the contract is acceptable. Any other text is
            ' shown to the user and stops the save before the database is touched.
            mString = m_ПроверитьДоговор()
            If mString <> "" Then
                MsgBox(mString, MsgBoxStyle.Exclamation, "Ошибка") : Return False
            End If
            ' Any exception inside m_СохранитьДоговор comes back as returned text, so this handler
            ' only sees its failures here and never in the Catch below.
            mString = m_СохранитьДоговор()
            If mString <> "" Then
                MsgBox("Ошибка при сохранении нового договора: " & vbNewLine & mString, MsgBoxStyle.Exclamation, "Ошибка") : Return False
            End If
            ' The step flags are read only after the database writes have run. When any flag is
            ' False the function returns False and tells the user which sections are incomplete.
            If nameMode = "Редактирование" Then
                If Not (_saveStep1 And _saveStep2 And _saveStep3 And _saveStep4) Then
                    ' Each IIf adds a line only for a flag that is False. For example, with
                    ' _saveStep2 and _saveStep4 False, the message lists only the section 1 line
                    ' and the sections 3 and 4 line.
                    Dim mText As String = "Договор не будет сохранен так, как " & vbNewLine & _
                          IIf(_saveStep1, "", "- не выбраны необходимые значения в верхней части окна (Лесопользователь, скорее всего, не выбран)!" & vbNewLine) & _
                          IIf(_saveStep2, "", "- в разделе 1 не введены обязательные данные (помеченные звездочкой)" & vbNewLine) & _
                          IIf(_saveStep3, "", "- в разделе 2 не заполнены площадь и запас насаждений" & vbNewLine) & _
                          IIf(_saveStep4, "", "- в разделах 3 и 4 не указан ни один Вид использования" & vbNewLine)
                    MsgBox(mText, MsgBoxStyle.Exclamation, "Сохранение невозможно") : BoolSave = False
                Else
                    ' Each warning check adds its warning text when it returns False. With all
                    ' three True, the message is just the confirmation.
                    If mMsg_in_End Then MsgBox(
                        "Договор сохранен. " & vbNewLine & vbNewLine & IIf(m_ПредупреждениеАП(), "", "ВНИМАНИЕ! Вы не ввели установленную арендную плату по договору! Не забудьте сделать это и снова сохранить договор!") & _
                        IIf(m_ПроверитьПредупреждениеСрЗапасДревесины(), "", vbNewLine & vbNewLine & "ВНИМАНИЕ! Средний запас древесины не может превышать 600 куб.м/га!") & _
                         IIf(m_ПроверитьПредупреждениеВозобновлен(), "", IIf(m_ПроверитьПредупреждениеВозобновлен(), "", vbNewLine & vbNewLine) & "ВНИМАНИЕ! Договор возобновлен, но есть даты в разделе 8!"),
                        MsgBoxStyle.Information, "Сохранение")
                End If
            Else
                ' In input mode the database now holds only the new key row. These steps run on
                ' that first save, before the form switches to edit mode below.
                m_ДанныеВТаблицы()
                m_Control.m_ЧистимИнформациюИОбноSqlAll()
                m_PaintHeaders()
            End If
            ' After a save that reached this point, the form stays in edit mode. A second call on
            ' the same form therefore updates the existing row instead of inserting a new one.
            Me.nameMode = "Редактирование"
            btn_Контроль_Все.Enabled = True
            m_ДостпФормы(nameMode = "Редактирование")
            Return BoolSave
        Catch ex As Exception
            MsgBox(ex.ToString, MsgBoxStyle.Exclamation, "При сохранении всего договора") : Return False
        End Try
    End Function
    ''' <summary>
    ''' Returns an empty string on success or an error text; every exception is caught and returned
    ''' as its message. The key typed in the form is compared against the database with COUNT, and
    ''' the result picks one of three paths: rename the saved row, insert a new row, or update the
    ''' existing one.
    ''' </summary>
    Public Function m_СохранитьДоговор() As String
        Try
            ' These values are kept on the form because the general and section saves use them in
            ' their WHERE clauses. A combo with no selection makes SelectedValue Nothing, and the
            ' resulting exception is returned as text.
            Me.ForestCode = cmbox_Лесничество.SelectedValue.ToString
            Me.LeaseholderId = cmbox_Лесопользователь.SelectedValue.ToString
            ' cdNumNew and cdDateNew are the key now typed in the form. cdNum and cdDate still
            ' hold the key of the row already saved, and that row counts as absent when either of
            ' them is empty.
            Dim cdDateNew As String = datepicker_ДатаДоговора.Text
            Dim cdNumNew As String = txtbox_НомерДоговора.Text

            ' The recursive call further down opens a second connection while this one is still
            ' open.
            Using cnt As New OleDbConnection(String.Format(Параметры.strConnBD, Параметры.strBD))
                cnt.Open()
                Dim command As OleDbCommand
                Dim myStr As String = ""

                Try
                    ' The date is written into the SQL text from convertDate, while the other key
                    ' parts go in as ? parameters. Values must therefore be added in the same
                    ' order as the ? marks.
                    command = New OleDbCommand(String.Format("SELECT COUNT(*) FROM Договоры WHERE КодСубъектаРФ = ? AND КодЛесничества = ? AND НомерДоговора = ? AND ДатаДоговора = {0};", _
                        m_Functions.convertDate(cdDateNew)), cnt)
                    m_ДобавитьПараметры(command, Параметры.codeSub, ForestCode, cdNumNew)
                    Dim cdOperatorNew As String = "" : If Not System.Environment.UserName Is DBNull.Value Then cdOperatorNew = System.Environment.UserName
                    ' No row has the new key. If the form already holds a key, that row and its
                    ' sections take the new number and date, and the whole contract is then saved
                    ' under them. Otherwise a row with the new key is inserted: only the key,
                    ' Id_LP, dt and Оператор are written in this branch.
                    If command.ExecuteScalar = 0 Then
                        If cdNum <> "" And cdDate <> "" Then
                            ' Concat puts Договоры after all section tables. The section rows are
                            ' renamed first, and only the row count on Договоры decides whether
                            ' the rename happened.
                            For Each nameTable As String In tableName_Tbles.Concat({"Договоры"})
                                command = New OleDbCommand(String.Format("UPDATE {0} SET НомерДоговора = ?, ДатаДоговора = {1} WHERE КодСубъектаРФ = ? AND КодЛесничества = ? AND НомерДоговора = ? AND ДатаДоговора = {2};", _
                                    nameTable, m_Functions.convertDate(cdDateNew), m_Functions.convertDate(cdDate)), cnt)
                                m_ДобавитьПараметры(command, cdNumNew, Параметры.codeSub, ForestCode, cdNum)
                                ' If no Договоры row had the old key, the loop ends and execution
                                ' falls through to the INSERT below, which creates a row with the
                                ' new key.
                                If command.ExecuteNonQuery() <> 0 And nameTable = "Договоры" Then
                                    ' The cached section rows in Параметры.ds get the same new key
                                    ' as the database rows.
                                    For Each row As DataRow In tableName_Tbles.SelectMany(Function(t) Параметры.ds.Tables(t).Rows.Cast(Of DataRow))
                                        row("НомерДоговора") = cdNumNew : row("ДатаДоговора") = cdDateNew
                                    Next
                                    Me.cdDate = cdDateNew : Me.cdNum = cdNumNew
                                    ' On the second pass the COUNT finds the renamed row, so the
                                    ' update branch runs. In edit mode it then saves every section
                                    ' under the new key. Example: renaming number 12 to 12А gives
                                    ' a first pass with count 0 (rename) and a second pass with
                                    ' count 1 (update).
                                    Return m_СохранитьДоговор()
                                End If
                            Next
                        End If
                        ' dt receives Now.ToString as a quoted literal, so its text format follows
                        ' the current culture.
                        command = New OleDbCommand(String.Format("INSERT INTO Договоры (КодСубъектаРФ,КодЛесничества,НомерДоговора,ДатаДоговора, Id_LP, dt, Оператор) VALUES(?, ?, ?, {0}, ?, '{1}', ?)", _
                            m_Functions.convertDate(cdDateNew), Now.ToString), cnt)
                        m_ДобавитьПараметры(command, Параметры.codeSub, ForestCode, cdNumNew, LeaseholderId, cdOperatorNew)
                        command.ExecuteNonQuery()
                        Me.cdDate = cdDateNew : Me.cdNum = cdNumNew
                    Else
                        ' In input mode, an existing row with this key is a duplicate and the save
                        ' stops. In edit mode the save goes on, updating the row found by the
                        ' saved key cdNum/cdDate.
                        If Me.nameMode = "Ввод" Then Return "Договор с такими же реквизитами (лесничество, номер договора, дата договора) уже существует, сохранение отменено."
                        ' Placeholder {0} is the saved date and {1} is the timestamp. The
                        ' parameters follow the ? order: Id_LP and Оператор first, then the key.
                        command = New OleDbCommand(String.Format("UPDATE Договоры SET Id_LP = ?, dt = '{1}', Оператор = ? WHERE КодСубъектаРФ = ? AND КодЛесничества = ? AND НомерДоговора = ? AND ДатаДоговора={0}", _
                            m_Functions.convertDate(cdDate), Now.ToString), cnt)
                        m_ДобавитьПараметры(command, LeaseholderId, cdOperatorNew, Параметры.codeSub, ForestCode, cdNum)
                        command.ExecuteNonQuery()

                        ' The general fields are saved first, then the first seven tables of
                        ' tableName_Tbles in index order. The first error stops the sequence, and
                        ' sections written before it stay written.
                        If Me.nameMode = "Редактирование" Then
                            '-----------------ЗАПРОС НА ОБНОВЛЕНИЕ ДАННЫХ-------------------------
                            myStr = m_Сохранить_1_ОбщиеСведения()
                            If myStr <> "" Then Return myStr
                            For i As Integer = 0 To 6
                                myStr = m_СохранитьДанные(Me.tableName_Tbles(i), Параметры.codeSub, ForestCode, cdNum, cdDate)
                                If myStr <> "" Then Return myStr
                            Next
                        End If

                        ' The usage-kind list is refreshed last, and an error here is reported
                        ' with its own prefix.
                        Dim mMessage = m_Functions.m_ВидыИспользования(Параметры.codeSub, ForestCode, cdNum, cdDate)
                        If mMessage <> "" Then Return "Не был обновлен перечень видов использования: " & vbNewLine & mMessage
                    End If
                Catch ex As Exception
                    ' The Using block still closes the connection when this inner handler returns.
                    Return ex.Message
                End Try
            End Using
            Return ""
        Catch ex As Exception
            Return ex.Message
        End Try
    End Function
    'Добавляет значения в команду как позиционные параметры
    Private Shared Sub m_ДобавитьПараметры(command As OleDbCommand, ParamArray values() As Object)
        ' OleDb binds ? markers by position, so the @p names are only labels. Numbering starts
        ' from the current Count, so consecutive calls continue the sequence: calls with 3 and
        ' then 4 values give @p0 to @p6. Nothing becomes an empty string, and every other value is
        ' passed as its ToString text.
        For Each value As Object In values
            command.Parameters.AddWithValue("@p" & command.Parameters.Count, If(value Is Nothing, "", value.ToString))
        Next
    End Sub
    ''' <summary>
    ''' Saves only the general fields of section 1, through the same routine the full save uses.
    ''' </summary>
    Private Sub btn_1_СохранитьДанные_Click(sender As Object, e As EventArgs)
        Try
            Dim mMessage As String = m_Сохранить_1_ОбщиеСведения()
            If mMessage = "" Then MsgBox("Данные успешно сохранены!", MsgBoxStyle.Information, "Сохранение") Else MsgBox(mMessage, MsgBoxStyle.Exclamation, "Ошибка")
        Catch ex As Exception
            MsgBox(ex.ToString, MsgBoxStyle.Exclamation, "При сохранении на 1й вкладке")
        End Try
    End Sub
    ''' <summary>
    ''' Builds one UPDATE of Договоры from a map of column name to control name. The kind of each
    ''' control is chosen by a substring of its name.
    ''' </summary>
    Private Function m_Сохранить_1_ОбщиеСведения() As String
        Using cnt As New OleDbConnection(String.Format(Параметры.strConnBD, Параметры.strBD))
            cnt.Open()
            'ОПИСЫВАЕМ ПЕРЕМЕННУЮ СПРАВОЧНИКА
            Dim myDicForSave As New Dictionary(Of String, String) From {
                {"Местоположение", "txtbox_Местоположение"},
                {"КадастровыйНомер", "txtbox_КадастрНомер"},
                {"НомерУчетнойЗаписиГЛР", "txtbox_НомерГЛР"},
                {"КодОснованияПредоставленияУчастка", "cmbox_ОснованиеПредоставления"},
                {"КодВидПраваПользования", "cmbox_ВидПользования"},
                {"КодСрокДействия", "cmbox_СрокДействия"},
                {"НомерГосРегистрации", "txtbox_НомерГосРегистр"},
                {"ДатаГосРегистрации", "datepicker_ДатаГосРег"},
                {"НомерАктаПП", "txtbox_НомерАктаПриема"},
                {"ДатаАктаПП", "datepicker_ДатаАктПриема"},
                {"НаличиеПроектаОсвоения", "chbox_ПроектОсвоен"},
                {"СрокДействияПроекта", "datepicker_СрокОсвоен"},
                {"РазработчикПроекта", "cmbox_РазработчОсвоен"},
                {"ДатаВыдачиПоложительного", "datepicker_ДатаПоложЗакл"},
                {"ДальГa", "checkbox_ДальГа"},
                {"Возобновлен", "checkbox_Возобновлен"},
                {"ЗаключенНовСрок", "checkbox_ЗаключенНовСрок"},
                {"НомерДоговораСтар", "txtbox_НомерДоговораСтар"},
                {"ДатаДоговораСтар", "datepicker_ДатаДоговораСтар"},
                {"КодОснованияПредоставленияУчасткаСтар", "cmbox_ОснованиеПредСтар"}
            }
            'ПЕРЕБИРАЕМ СОЗДАННЫЙ СПРАВОЧНИК И ЗАПОЛНЯЕМ ЕГО ПОЛЯ В СООТВЕТСТВИИ С ЗАДАННОЙ КЛОПОЧЕЙ
            Try
                Dim myStr As String = ""
                Dim setValues As New List(Of Object)
                Dim command As OleDbCommand
                ' The dictionary order sets the order of the SET items. Only text boxes and
                ' non-empty combos add ? parameters; dates, checkboxes and empty combos are
                ' written into the SQL inline. This keeps setValues in step with the ? marks.
                For Each obj As KeyValuePair(Of String, String) In myDicForSave
                    Console.WriteLine(obj.Value)

                    ' Names containing Стар are looked up in tblPanel_Old and names containing
                    ' ДальГа in tblPanel_Дальга. A name missing from its panel gives Nothing, and
                    ' the later property access throws; the error is returned as text.
                    Dim parentTable As TableLayoutPanel = IIf(obj.Value.Contains("Стар"), tblPanel_Old, IIf(obj.Value.Contains("ДальГа"), tblPanel_Дальга, tbllayoutpanel_0_ОбщиеСведения))

                    ' The last branch matches both the chbox_ and checkbox_ prefixes.
                    If obj.Value.Contains("txt") Then
                        'ЗАПИСЫВАЕМ В СПРАВОЧНИК ДАННЫЕ С TEXTBOX'ОВ
                        Dim txtBox As TextBox = CType(parentTable.Controls(obj.Value), TextBox)
                        myStr &= ", " & obj.Key & "=?" : setValues.Add(Trim(txtBox.Text))
                    ElseIf obj.Value.Contains("cmbox") Then
                        'ЗАПИСЫВАЕМ В СПРАВОЧНИК ДАННЫЕ С COMBOBOX'ОВ
                        Dim cmbBox As ComboBox = CType(parentTable.Controls(obj.Value), ComboBox)

                        ' An empty combo stores '' rather than NULL. Otherwise the selected code
                        ' is stored, except for the developer combo, which keeps its displayed
                        ' text.
                        If Trim(cmbBox.Text) <> "" Then
                            If obj.Value = "cmbox_РазработчОсвоен" Then
                                myStr &= ", " & obj.Key & "=?" : setValues.Add(Trim(cmbBox.Text))
                            Else
                                myStr &= ", " & obj.Key & "=?" : setValues.Add(Trim(cmbBox.SelectedValue.ToString))
                            End If
                        Else
                            myStr &= ", " & obj.Key & "=''"
                        End If
                    ElseIf obj.Value.Contains("datepicker") Then
                        'ЗАПИСЫВАЕМ В СПРАВОЧНИК ДАННЫЕ С DATETIMEPICKER'ОВ
                        Dim dateBox As DateTimePicker = CType(parentTable.Controls(obj.Value), DateTimePicker)
                        ' A cleared picker shows " " (see m_ОчиститьДату), which trims to "", so
                        ' that column is set to NULL.
                        If Trim(dateBox.Text) <> "" Then myStr &= ", " & obj.Key & "=" & m_Functions.convertDate(dateBox.Text) Else myStr &= ", " & obj.Key & "=NULL"
                    ElseIf obj.Value.Contains("ch") Then
                        'ЗАПИСЫВАЕМ В СПРАВОЧНИК ДАННЫЕ С CHECKBOX'ОВ
                        Dim chbox As CheckBox = CType(parentTable.Controls(obj.Value), CheckBox)
                        ' Concatenating a Boolean puts the literal True or False into the SQL
                        ' text.
                        myStr &= ", " & obj.Key & "=" & IIf(chbox.CheckState = CheckState.Checked, True, False) & ""
                    End If
                Next
                ' Removes the leading ", " left by the first item. Example: ", Местоположение=?,
                ' КадастровыйНомер=?" becomes "Местоположение=?, КадастровыйНомер=?". The map is
                ' never empty, so Substring(2) always has text to cut.
                myStr = myStr.Substring(2)
                ' The WHERE clause also requires Id_LP to match. If the key or leaseholder does
                ' not match, no row is updated and no error is raised.
                command = New OleDbCommand(String.Format("UPDATE Договоры SET {0} WHERE КодСубъектаРФ=? AND КодЛесничества=? AND НомерДоговора=? AND ДатаДоговора={1} AND Id_LP=?;", _
                                  myStr, m_Functions.convertDate(cdDate)), cnt)
                ' The SET values go in first and the WHERE values second, matching the ? order in
                ' the statement.
                m_ДобавитьПараметры(command, setValues.ToArray())
                m_ДобавитьПараметры(command, Параметры.codeSub, ForestCode, cdNum, LeaseholderId)
                command.ExecuteNonQuery()
                Return ""
            Catch ex As Exception
                Return ex.Message
            End Try
        End Using
    End Function
    ''' <summary>
    ''' Each button's Tag is used as the index into tableName_Tbles, so the Tag values must match
    ''' that table order.
    ''' </summary>
    Private Sub btn_СохранитьДанные_Click(sender As Object, e As EventArgs) Handles btn_2_СохранитьДанные.Click, btn_3_СохранитьДанные.Click, _
                btn_4_СохранитьДанные.Click, btn_5_СохранитьДанные.Click, btn_6_СохранитьДанные.Click, btn_7_СохранитьДанные.Click, btn_8_СохранитьДанные.Click
        Try
            Dim mMessage As String = m_СохранитьДанные(Me.tableName_Tbles(sender.Tag), Параметры.codeSub, ForestCode, cdNum, cdDate)
            If mMessage = "" Then
                ' After the section with Tag 5 is saved, the area flag _saveStep3 is checked
                ' again.
                MsgBox("Данные успешно сохранены!", MsgBoxStyle.Information, "Сохранение") : If sender.Tag = 5 Then Me.m_saveStep_3()
            Else
                MsgBox("Отмена сохранения:" & vbNewLine & vbNewLine & mMessage, MsgBoxStyle.Exclamation, "Сохранение")
            End If
        Catch ex As Exception
            MsgBox("Ошибка при сохранении", MsgBoxStyle.Exclamation, "Ошибка")
        End Try
    End Sub
    Private Sub m_saveStep_3()
        Try
            ' Only the row at index 1 is inspected, and only when its code is 1100; otherwise
            ' _saveStep3 keeps its old value. Example: a value of "0" or unparsable text leaves
            ' myVal at 0 and sets the flag to False, while "12" sets it to True.
            If Параметры.ds.Tables("Характеристика").Rows(1).Item("КодХарактеристики").ToString = "1100" Then
                Dim myVal As Double = 0
                Double.TryParse(Параметры.ds.Tables("Характеристика").Rows(1).Item("Значение").ToString, myVal)
                Me._saveStep3 = myVal <> 0
            End If
        Catch ex As Exception : MsgBox(ex.Message, MsgBoxStyle.Exclamation, "Ошибка при проверке Площади (из Характеристики)")
        End Try
    End Sub
    Public Sub m_saveStep_4()
        'Проверка наличия введенных видов ИЗП для договора
        Try
            ' The flag starts False, and any one checked box among the nineteen turns it True.
            Me._saveStep4 = False 'На 4-м Шаге Сохранения, проверяем наличие хоть одного вида использования по договору, если его нет, то не сохраняемся
            Dim chboxs() As CheckBox = {Me.ItemCheckBox01000, Me.ItemCheckBox02000, Me.ItemCheckBox03000, Me.ItemCheckBox04000, Me.ItemCheckBox05000, Me.ItemCheckBox06000, Me.ItemCheckBox07000, Me.ItemCheckBox08000, Me.ItemCheckBox09000, Me.ItemCheckBox10000, Me.ItemCheckBox11000, Me.ItemCheckBox12000, Me.ItemCheckBox13000, Me.ItemCheckBox14000, Me.ItemCheckBox15000, Me.ItemCheckBox16000, Me.ItemCheckBox17000, Me.ItemCheckBox18000, Me.ItemCheckBox19000}
            For Each chbox As CheckBox In chboxs
                If chbox.CheckState = CheckState.Checked Then Me._saveStep4 = True
            Next
        Catch ex As Exception : MsgBox("Ошибка при проверке Видов Использования", MsgBoxStyle.Exclamation, "Ошибка")
        End Try
    End Sub
    Private Sub chbox_ПроектОсвоен_CheckedChanged(sender As Object, e As EventArgs) Handles chbox_ПроектОсвоен.CheckedChanged
        Try
            ' These three controls are enabled only while the project box is checked. The two
            ' dates and the developer text are cleared on every change, whether the box is checked
            ' or not.
            datepicker_СрокОсвоен.Enabled = sender.CheckState = CheckState.Checked
            cmbox_РазработчОсвоен.Enabled = sender.CheckState = CheckState.Checked
            datepicker_ДатаПоложЗакл.Enabled = sender.CheckState = CheckState.Checked
            Me.m_ОчиститьДату("btn_Очист_datepicker_СрокОсвоен")
            Me.m_ОчиститьДату("btn_Очист_datepicker_ДатаПоложЗакл")
            cmbox_РазработчОсвоен.Text = ""
            ' The ДальГа rows depend on this checkbox too, so they are updated again here.
            n_ОчиститьПлощДальГа()
        Catch ex As Exception : MsgBox(ex.ToString, MsgBoxStyle.Exclamation, "При изменении Проекта освоения")
        End Try
    End Sub
    ''' <summary>
    ''' Rows are found by their code through Select()(0); a missing code throws and is shown as a
    ''' message. The DataTable row index is reused as the grid row index, so the grid must list the
    ''' rows in the same order as the table.
    ''' </summary>
    Private Sub n_ОчиститьПлощДальГа() Handles checkbox_ДальГа.CheckedChanged
        Try
            ' Разделы еще не загружены (форма открывается): красить нечего.
            If dtGrid_2.DataSource Is Nothing Then Exit Sub
            Dim myRowsIndexByGrid_2 As Integer : Dim myRowsIndexMainTbl_1 As Integer : Dim myRowsIndexMainTbl_2 As Integer
            ' When both boxes are checked, row 1170 is emptied, locked and greyed. Row 1100 is
            ' also emptied, but only if rows 1200 and 1300 have no value.
            If chbox_ПроектОсвоен.Checked And checkbox_ДальГа.Checked Then
                'ПОЛУЧАЕМ ИНДЕКС НЕНУЖНОЙ СТРОКИ В ОСНОВНОЙ ТАБЛИЦЕ ХАРАКТРИСТИКИ
                myRowsIndexByGrid_2 = Параметры.ds.Tables("Характеристика").Rows.IndexOf(Параметры.ds.Tables("Характеристика").Select(String.Format("КодХарактеристики='{0}'", "1170"))(0))
                'По требованию от 24-05-2012 очищаем площадь ДальГа, как ненужную
                Параметры.ds.Tables("Характеристика").Rows(myRowsIndexByGrid_2).Item("Значение") = DBNull.Value
                dtGrid_2.Rows(myRowsIndexByGrid_2).ReadOnly = True
                dtGrid_2.Rows(myRowsIndexByGrid_2).DefaultCellStyle.BackColor = Color.Gainsboro
                dtGrid_2.Rows(myRowsIndexByGrid_2).Cells.Item("Наименование").Style.BackColor = Color.Gainsboro
                dtGrid_2.Rows(myRowsIndexByGrid_2).Cells.Item("ЕдИзм").Style.BackColor = Color.Gainsboro
                dtGrid_2.Rows(myRowsIndexByGrid_2).Cells.Item("КодСтроки").Style.BackColor = Color.Gainsboro
                dtGrid_2.Rows(myRowsIndexByGrid_2).Cells.Item("Значение").Style.BackColor = Color.Gainsboro
                'ПОЛУЧАЕМ ИНДЕКСЫ НОВЫХ ПЛОЩАДЕЙ В ОСНОВНОЙ ТАБЛИЦЕ ХАРАКТЕРИСТИКИ
                myRowsIndexMainTbl_1 = Параметры.ds.Tables("Характеристика").Rows.IndexOf(Параметры.ds.Tables("Характеристика").Select(String.Format("КодХарактеристики='{0}'", "1200"))(0))
                myRowsIndexMainTbl_2 = Параметры.ds.Tables("Характеристика").Rows.IndexOf(Параметры.ds.Tables("Характеристика").Select(String.Format("КодХарактеристики='{0}'", "1300"))(0))
                'ПРОВЕРЯЕМ, ПУСТЫЕ ЛИ ЯЧЕЙКИ В ТАБЛИЦЕ ХАРАКТРИСТИКИ В ОСНОВНОЙ ТАБЛИЦЕ НАХОДЯТСЯ ЗНАЧЕНИЯ, СООТВЕТСВУЮЩЕЕ ЦИФРАМ '1200' И '1300'
                If Параметры.ds.Tables("Характеристика").Rows(myRowsIndexMainTbl_1).Item("Значение").ToString = "" And _
                    Параметры.ds.Tables("Характеристика").Rows(myRowsIndexMainTbl_2).Item("Значение").ToString = "" Then
                    'ОЧИЩАЕМ ЯЧЕЙКУ СОЗДАЛИ ЛИ НУЖНЫЕ ПЛОЩАДИ В ОСНОВНОЙ ТАБЛИЦЕ ХАРАКТРИСТИКИ
                    dtGrid_2.Rows(myRowsIndexByGrid_2).Cells.Item("Значение").Style.BackColor = Color.Gainsboro
                    'В ЭТОМ ПУНКТЕ ИЩЕМ СРЕДНИЙ ЗАПАС ДРЕВЕСИН И ОЧИЩАЕМ ЕГО
                    '   ИЩЕМ ИНДЕКС СТРОКИ СРЕДНЕГО ЗАПАСА ДРЕВЕСИНЫ
                    myRowsIndexByGrid_2 = Параметры.ds.Tables("Характеристика").Rows.IndexOf(Параметры.ds.Tables("Характеристика").Select(String.Format("КодХарактеристики='{0}'", "1100"))(0))
                    '   ОЧИЩАЕМ ИНФОРМАЦИЮ О СРЕДНЕМ ЗАПАСЕ ДРЕВЕСИНЫ В ОСНОВНОЙ ТАБЛИЦЕ ХАРАКТЕРИСТИКИ
                    Параметры.ds.Tables("Характеристика").Rows(myRowsIndexByGrid_2).Item("Значение") = DBNull.Value
                End If
            ElseIf chbox_ПроектОсвоен.Checked = False And checkbox_ДальГа.Checked Then
                'ПРОИСХОДИТ В ТОМ СЛУЧАЕ, ЕСЛИ СНАЧАЛА ЗАПОЛНЕНО ВСЕ ПО ДОГОВОРУ, ПОСЛЕ ЧЕГО ПОСТАВИЛИ ГАЧЕЧКУ НА ДАЛЬГА
                myRowsIndexByGrid_2 = Параметры.ds.Tables("Характеристика").Rows.IndexOf(Параметры.ds.Tables("Характеристика").Select(String.Format("КодХарактеристики='{0}'", "1170"))(0))
                ' When only ДальГа is checked, row 1170 is unlocked and turned white, and the
                ' current cell moves to row 1000. When ДальГа is unchecked, neither branch runs
                ' and the rows keep their earlier state.
                dtGrid_2.Rows(myRowsIndexByGrid_2).ReadOnly = False
                dtGrid_2.Rows(myRowsIndexByGrid_2).Cells.Item("Значение").Style.BackColor = Color.White
                dtGrid_2.CurrentCell = dtGrid_2.Rows(Параметры.ds.Tables("Характеристика").Rows.IndexOf(Параметры.ds.Tables("Характеристика").Select(String.Format("КодХарактеристики='{0}'", "1000"))(0))).Cells.Item("Наименование")
            End If
        Catch ex As Exception : MsgBox(ex.Message, MsgBoxStyle.Exclamation, "Ошибки при очистки площади ДальГа")
        End Try
    End Sub
    ''' <summary>
    ''' Tab 3 unfreezes the key columns of VolumesGrid, and every other tab freezes them again. Tab
    ''' 0 also refills its grid.
    ''' </summary>
    Private Sub tabcntrl_Pages_SelectedIndexChanged(sender As Object, e As EventArgs) Handles tabcntrl_Pages.SelectedIndexChanged
        Try
            Dim myColumnsKod As New List(Of String) From {"КодСубъектаРФ", "КодЛесничества", "НомерДоговора", "ДатаДоговора", "Наименование", "КодСтроки", "ПлощадьРубокУстан", "ПлощадьФакИспольз"}
            Dim mIndex As Integer = sender.SelectedIndex
            Select Case mIndex
                Case 3
                    For Each mStr As String In myColumnsKod : VolumesGrid.Columns(mStr).Frozen = False : Next
            End Select
            If mIndex = 0 Then m_ЗаполнитьВид_dtGrid()
            If mIndex <> 3 Then
                For Each mStr As String In myColumnsKod : VolumesGrid.Columns(mStr).Frozen = True : Next
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "Ошибка")
        End Try
    End Sub
    Private Sub datepicker_ValueChanged(sender As Object, e As System.EventArgs) Handles datepicker_ДатаДоговораСтар.ValueChanged, _
                datepicker_ДатаДоговора.ValueChanged, datepicker_ДатаГосРег.ValueChanged, datepicker_ДатаАктПриема.ValueChanged, datepicker_СрокОсвоен.ValueChanged, datepicker_ДатаПоложЗакл.ValueChanged
        ' Choosing a date restores a visible format after a clear has set the blank format.
        sender.CustomFormat = "dd/MM/yyyy"
    End Sub
    Private Sub btn_Очист_ДатаГосРег_Click(sender As Object, e As EventArgs) Handles btn_Очист_ДатаГосРег.Click, btn_Очист_ДатаАктПриема.Click, _
                btn_Очист_datepicker_СрокОсвоен.Click, btn_Очист_datepicker_ДатаПоложЗакл.Click, btn_Очист_ДатаДоговораСтар.Click
        m_ОчиститьДату(sender.Name.ToString)
    End Sub
    Private Sub m_ОчиститьДату(nameBtn As String)
        Try
            Dim myDicForSave As New Dictionary(Of String, String) From {
                {"ДатаГосРегистрации", "datepicker_ДатаГосРег"},
                {"ДатаАктаПП", "datepicker_ДатаАктПриема"},
                {"СрокДействияПроекта", "datepicker_СрокОсвоен"},
                {"ДатаВыдачиПоложительного", "datepicker_ДатаПоложЗакл"},
                {"ДатаДоговораСтар", "datepicker_ДатаДоговораСтар"}
            }
            For Each obj As KeyValuePair(Of String, String) In myDicForSave
                Dim parentTable As TableLayoutPanel = IIf(obj.Value.Contains("Стар"), tblPanel_Old, tbllayoutpanel_0_ОбщиеСведения)
                ' Substring(10) removes the 10-character prefix btn_Очист_. For example,
                ' btn_Очист_ДатаГосРег leaves ДатаГосРег, which matches datepicker_ДатаГосРег.
                If obj.Value.Contains(nameBtn.Substring(10)) Then
                    Dim dateBox As DateTimePicker = CType(parentTable.Controls(obj.Value), DateTimePicker)
                    ' Only the display is blanked and the Value is unchanged. The save then reads
                    ' the trimmed text as empty and writes NULL.
                    dateBox.CustomFormat = " "
                    dateBox.Format = DateTimePickerFormat.Custom
                    Exit For
                End If
            Next
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "Ошибка при очистке даты")
        End Try
    End Sub
#End Region

End Class
