' Loads the contract entry/edit form, fills its lists and controls from the shared dataset and the
' database, and checks what the user entered when the form closes. Load fills the dictionary
' combos first; in edit mode it then reads one contract row by its key (subject code, ForestCode,
' cdNum, cdDate) and selects its saved codes only where they still exist. FormClosing checks the
' saved state in edit mode only. It warns about suspect values and, if the contract never reached
' the contracts grid, explains which save step failed and may delete the row. FormClosed then
' returns control to frmContractsEnd_ if it is set, otherwise to frmContracts_. All of this shares
' nameMode, the key fields and the _saveStep1.._saveStep4 flags.
Partial Public Class frmВводПравкаДоговора
    Inherits System.Windows.Forms.Form

#Region "Глобальные переменные"

    ''' <summary>
    ''' The contract date as text: it is parsed with CDate and Convert.ToDateTime and formatted into
    ''' SQL by m_Functions.convertDate, so it must hold a date the current culture can parse.
    ''' </summary>
    Public Property cdDate As String
        Get
            Return cdDate_
        End Get
        Set(value As String)
            cdDate_ = value
        End Set
    End Property
    ''' <summary>
    ''' Matched against the first column of each item in cmbox_Лесопользователь when an edited
    ''' contract is loaded.
    ''' </summary>
    Public Property LeaseholderId As String
        Get
            Return _leaseholderId
        End Get
        Set(value As String)
            _leaseholderId = value
        End Set
    End Property

    Private Sub frmВводПравкаДоговора_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        Try
            Cursor.Current = Cursors.WaitCursor

            If frmContractsEnd_ Is Nothing Then
                ' Row count taken before the record is added, so a larger count afterwards shows
                ' that a new row appeared.
                Dim fRowCount = frmДоговоры.dtGrid.RowCount

                m_ДобавитЗаписьВТаблицуДоговоры()
                frmContracts_.m_ФильтрыЗагрузить()
                ' The filter is cleared so the saved row is visible and can be located and
                ' highlighted.
                frmContracts_.bsGrid.Filter = ""
                If nameMode <> "Ввод" Then
                    Dim inr = m_НайтиСтрокуВДоговорах()
                    ' Scrolling happens only when the grid grew, e.g. 10 rows before and 11 after;
                    ' otherwise only the row is selected and the scroll position stays as it was.
                    If fRowCount < frmContracts_.dtGrid.RowCount Then
                        frmContracts_.dtGrid.FirstDisplayedScrollingRowIndex = inr
                    End If
                    frmContracts_.m_ВыделитьСтроку(inr)
                End If
                frmContracts_.Show()
            Else
                ' When frmContractsEnd_ is set, that form reloads its data and reselects its row
                ' instead, and the contracts grid is left untouched.
                frmContractsEnd_.m_ВзятьДанные()
                frmContractsEnd_.m_ВыделитьСтроку()
                frmContractsEnd_.Show()
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "Ошибка")
        End Try
    End Sub

    Private Sub frmВводПравкаДоговора_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        Try
            ' New contracts ("Ввод") and a missing contracts form skip every check, so closing is
            ' never cancelled in those cases.
            If frmContracts_ Is Nothing Then Exit Sub
            Dim exiMess As Boolean = False
            If nameMode = "Ввод" Then
                Exit Sub
            Else
                ' Each element is True when its check passes; the order fixes which warning text
                ' belongs to which element below.
                Dim correct() = {m_ПредупреждениеАП(), _
                                 m_ПроверитьПредупреждениеСрЗапасДревесины(), _
                                 m_ПроверитьПредупреждениеВозобновлен(), _
                                 m_ПроверитьКонтроль124()}
                ' A blank-line separator goes before a warning only if an earlier check failed.
                ' For example, {True, False, False, True} gives the wood-stock warning, then a
                ' blank line and the renewal warning.
                Dim dargMSG = IIf(correct(0) = True, "", "ВНИМАНИЕ! Вы не ввели установленную арендную плату по договору! Не забудьте сделать это и снова сохранить договор!") & _
                              (IIf(correct(1) = True, "", (IIf(correct(0) = False, vbCrLf & vbCrLf, "") & "ВНИМАНИЕ! Средний запас древесины не может превышать 600 куб.м/га!"))) & _
                              (IIf(correct(2) = True, "", (IIf(correct(0) = False Or correct(1) = False, vbCrLf & vbCrLf, "") & "ВНИМАНИЕ! Договор возобновлен, но есть даты в разделе 8!"))) & _
                              (IIf(correct(3) = True, "", (IIf(correct(0) = False Or correct(1) = False Or correct(2) = False, vbCrLf & vbCrLf, "") & "ВНИМАНИЕ! В разделе '1. Общие сведения' основание предоставления участка 'по результатам конкурса' выбрано для любого вида использования лесов кроме 'Заготовка древесины'!")))

                If nameMode = "Редактирование" Then
                    ' Looks for the edited contract in the contracts grid by its full key; the
                    ' date cell is compared with cdDate parsed as a DateTime.
                    Dim inr = (From r As DataGridViewRow In frmContracts_.dtGrid.Rows.Cast(Of DataGridViewRow)()
                              Where r.Cells("КодСубъектаРФ").Value = Параметры.codeSub And
                                    r.Cells("КодЛесничества").Value = ForestCode And
                                    r.Cells("НомерДоговора").Value = cdNum And
                                    r.Cells("ДатаДоговора").Value = Convert.ToDateTime(cdDate)).Select(Function(r) r.Index)
                    ' No matching grid row means the contract was not saved, so the user is told
                    ' why.
                    If inr.Count() = 0 Then
                        exiMess = True
                    End If

                    Dim menEr As String = ""

                    ' Only the first unsaved step is reported, checked in order 1 to 4. If all
                    ' four flags are True, menEr stays empty and no prompt appears.
                    If exiMess Then
                        If _saveStep1 = False Then
                            menEr = "- не выбраны необходимые значения в верхней части окна (Лесопользователь, скорее всего, не выбран)!"
                        ElseIf _saveStep2 = False Then
                            menEr = "- в разделе 1 не введены обязательные данные (помеченные звездочкой)"
                        ElseIf _saveStep3 = False Then
                            menEr = "- в разделе 2 не заполнены площадь и запас насаждений"
                        ElseIf _saveStep4 = False Then
                            menEr = "- в разделах 3 и 4 не указан ни один Вид использования"
                        End If

                        If menEr <> "" Then
                            ' Answering No deletes the partly saved row from the database and lets
                            ' the form close; Yes cancels the close so the data can be completed.
                            If MsgBox("Договор не будет сохранен так, как " & vbCrLf &
                                      menEr & vbCrLf & "Хотите отменить выход, чтобы ввести необходимые данные?", MsgBoxStyle.YesNo, "Сохранение невозможно") = MsgBoxResult.No Then

                                Using strConn As New OleDb.OleDbConnection(String.Format(Параметры.strConnBD, Параметры.strBD))
                                    Try
                                        strConn.Open()
                                        ' The date is written into the SQL text via convertDate,
                                        ' while the other three key parts are bound. OleDb binds
                                        ' "?" markers by position, so the Add calls must follow
                                        ' the marker order.
                                        Dim strQ = "DELETE FROM Договоры WHERE " &
                                                   "КодСубъектаРФ=? AND КодЛесничества=? AND НомерДоговора=? AND ДатаДоговора=" & m_Functions.convertDate(cdDate)
                                        Dim sqlcom As New OleDb.OleDbCommand(strQ, strConn)
                                        ' A Nothing key part is sent as an empty string.
                                        sqlcom.Parameters.AddWithValue("КодСубъектаРФ", If(Параметры.codeSub, ""))
                                        sqlcom.Parameters.AddWithValue("КодЛесничества", If(ForestCode, ""))
                                        sqlcom.Parameters.AddWithValue("НомерДоговора", If(cdNum, ""))
                                        sqlcom.ExecuteNonQuery()
                                    Catch ex As Exception
                                        MsgBox(ex.Message)
                                    Finally
                                        strConn.Close()
                                    End Try
                                End Using
                            Else
                                e.Cancel = True
                            End If
                        End If
                    End If

                    ' The data warnings are shown only when no save-failure reason was reported,
                    ' so the user gets at most one of the two prompts.
                    If menEr = "" And Trim(dargMSG) <> "" Then
                        If MsgBox(dargMSG & vbCrLf & vbCrLf & "Хотите отменить выход, чтобы ввести данные?", MsgBoxStyle.YesNo, "Выход") = MsgBoxResult.Yes Then
                            e.Cancel = True
                        End If
                    End If

                End If
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "Ошибка при закрытии формы")
        End Try
    End Sub

    Private Sub btn_Close_Click(sender As Object, e As EventArgs) Handles btn_Close.Click
        Me.Close()
    End Sub

    Private Sub frmВводПравкаДоговора_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            ' All five dictionary combos share one MouseWheel handler.
            AddHandler cmbox_ОснованиеПредоставления.MouseWheel, AddressOf cmbox_MouseWheel
            AddHandler cmbox_ВидПользования.MouseWheel, AddressOf cmbox_MouseWheel
            AddHandler cmbox_ОснованиеПредСтар.MouseWheel, AddressOf cmbox_MouseWheel
            AddHandler cmbox_РазработчОсвоен.MouseWheel, AddressOf cmbox_MouseWheel
            AddHandler cmbox_СрокДействия.MouseWheel, AddressOf cmbox_MouseWheel

            ' resDalGa decides whether the DalGa row is shown; it is cached here for the layout
            ' step below.
            resDalGa = m_Functions.m_ДальГа

            Me.Text = nameMode & " договора"
            lbl_CaptionForm.Text = nameMode & " договора"
            ' The leaseholders are loaded first: binding the forestry combo refills the leaseholder
            ' list from them.
            m_Functions.m_ОбновитьРеестрЛесопользователей()
            m_ОбновитьСписки()
            m_Functions.m_ОбновитьЛеспользователей_ВводДоговора(Me, "")
            ' Contract dates can be picked only up to the end of the current year.
            datepicker_ДатаДоговора.MaxDate = New Date(Year(Now), 12, 31)

            If resDalGa = False Then
                ' The DalGa row is hidden by setting its row and control heights to zero; the
                ' controls are not removed.
                tbllayoutpanel_0_ОбщиеСведения.RowStyles(3).Height = 0
                Label48.Height = 0
                checkbox_ДальГа.Height = 0
                tblPanel_Дальга.Height = 0
                pnl_ДальГа.Height = 0
            End If

            m_ОчиститьDatePicker()
            ' Следующие строки вызывают событие CheckedChanged
            chbox_ПроектОсвоен.CheckState = CheckState.Checked
            chbox_ПроектОсвоен.CheckState = CheckState.Unchecked

            checkbox_ЗаключенНовСрок.CheckState = CheckState.Checked
            checkbox_ЗаключенНовСрок.CheckState = CheckState.Unchecked

            cmbox_ВидПользования.SelectedIndex = -1

            If nameMode = "Редактирование" Then
                ' An existing contract already passed the header step, so step 1 is marked done
                ' before its data is loaded.
                _saveStep1 = True
                ' The contract fields are loaded first; the table, header, check and view steps
                ' after it run on the loaded form.
                m_Видформы()
                m_ДанныеВТаблицы()
                m_PaintHeaders()
                m_ПроверитьДоговор()
                m_ЗаполнитьВид()
            Else
                ' New contracts have nothing to check yet, so the full-check button stays off.
                btn_Контроль_Все.Enabled = False
            End If
            m_ДостпФормы(nameMode = "Редактирование")
        Catch ex As Exception
            MsgBox("Форма загружена некорректно. Попробуйте закрыть программу и снова ее запустить." & ex.Message, MsgBoxStyle.Exclamation, "Ошибка при загрузке формы")
        End Try
    End Sub

    ''' <summary>
    ''' comboNames and dictNames are paired by index: each combo name must sit at the same
    ''' position as its dictionary table. Any exception is shown and makes this return False, and the
    ''' remaining lists are left unfilled.
    ''' </summary>
    Private Function m_ОбновитьСписки() As Boolean
        Dim comboNames As List(Of String) = New List(Of String) From {"cmbox_ВидПользования", "cmbox_ОснованиеПредоставления", "cmbox_СрокДействия", "cmbox_РазработчОсвоен", "cmbox_ОснованиеПредСтар"}
        Dim dictNames As List(Of String) = New List(Of String) From {"Сп_ВидПраваПользования", "Сп_ОснованиеПредоставленияУчастка", "Сп_СрокДействия", "Сп_РазработчикиПроектов", "Сп_ОснованиеПредоставленияУчасткаСтар"}
        Try
            Dim tblдатаView As DataView

            ' The view is built over a copy, so its sort and filter never change the shared
            ' dataset table.
            tblдатаView = Параметры.ds.Tables("Словарь_Лесничеств").Copy.DefaultView
            tblдатаView.Sort = " КодЛесничества"

            With Me.cmbox_Лесничество
                tblдатаView.RowFilter = "КодСубъектаРФ='" & Параметры.codeSub & "'"
                ' A forestry code of "*" means all forestries of the subject; any other value
                ' narrows the list to that one forestry.
                If Параметры.codeLes <> "*" Then tblдатаView.RowFilter += " AND КодЛесничества='" & Параметры.codeLes & "'"

                ' For subject "42", a new contract with all forestries allowed cannot pick
                ' forestry '13'; edit mode still lists it.
                If Параметры.codeSub = "42" And nameMode = "Ввод" Then
                    If Параметры.codeLes = "*" Then tblдатаView.RowFilter += " AND КодЛесничества <> '13'"
                End If

                .DisplayMember = "НаименованиеЛесничества"
                .ValueMember = "КодЛесничества"
                .DataSource = tblдатаView
                ' If the filter leaves the view empty, setting index 0 throws, and the catch below
                ' returns False before the other lists are filled.
                .SelectedIndex = 0
            End With


            For iC = 0 To comboNames.Count - 1
                tblдатаView = Параметры.ds.Tables(dictNames(iC)).Copy.DefaultView

                Dim cmb As ComboBox

                ' Controls.Item returns Nothing for a name not in that panel and Contains(Nothing)
                ' is False, so the search falls through to the next panel and ends at
                ' tblPanel_Old.
                If tbllayoutpanel_0_ОбщиеСведения.Controls.Contains(tbllayoutpanel_0_ОбщиеСведения.Controls.Item(comboNames(iC))) Then
                    cmb = tbllayoutpanel_0_ОбщиеСведения.Controls.Item(comboNames(iC))
                ElseIf TableLayoutPanel1.Controls.Contains(TableLayoutPanel1.Controls.Item(comboNames(iC))) Then
                    cmb = TableLayoutPanel1.Controls.Item(comboNames(iC))
                Else
                    cmb = tblPanel_Old.Controls.Item(comboNames(iC))
                End If


                With cmb
                    ' The first table column is the stored code. The second column is displayed; a
                    ' one-column table displays the code itself.
                    .ValueMember = Параметры.ds.Tables(dictNames(iC)).Columns(0).ColumnName

                    If Параметры.ds.Tables(dictNames(iC)).Columns.Count = 1 Then
                        .DisplayMember = Параметры.ds.Tables(dictNames(iC)).Columns(0).ColumnName
                    Else
                        .DisplayMember = Параметры.ds.Tables(dictNames(iC)).Columns(1).ColumnName
                    End If

                    ' Developers are added as plain strings instead of being data-bound, because a
                    ' bound combo's Items cannot be changed. m_Видформы relies on this to add a
                    ' developer missing from the dictionary.
                    If dictNames(iC) = "Сп_РазработчикиПроектов" Then
                        For i = 0 To Параметры.ds.Tables(dictNames(iC)).Rows.Count - 1
                            .Items.Add(Параметры.ds.Tables(dictNames(iC)).Rows.Item(i).Item(0).ToString)
                        Next
                    Else
                        .DataSource = tblдатаView
                    End If

                End With

                ' Each list starts with no selection; an empty list in edit mode is left as it is.
                If cmb.Items.Count <> 0 Or nameMode = "Ввод" Then cmb.SelectedIndex = -1
            Next

            Return True

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "Ошибка при заполнении списков формы")
            Return False

        End Try
    End Function

    ''' <summary>
    ''' Loads one contract by its key into the form. Lookup codes are selected only if they still
    ''' exist in the dictionaries.
    ''' </summary>
    Private Function m_Видформы() As Boolean
        Try
            ' The codes are kept during the read and applied only after the forestry and
            ' leaseholder lists are refreshed, since those refreshes can change the combo
            ' contents.
            Dim osnPred As String = ""
            Dim vidPol As String = ""
            Dim srokDeist As String = ""
            Dim osnPredStar As String = ""
            Dim razrab As String = ""

            Using strConn As New OleDb.OleDbConnection(String.Format(Параметры.strConnBD, Параметры.strBD))
                Try
                    ' The reader is accessed by column position, so the Item(n) indexes below
                    ' depend on the order of this SELECT list.
                    Dim strSQL = "SELECT Id_LP, Местоположение, КадастровыйНомер, НомерУчетнойЗаписиГЛР, " &
                                 "КодОснованияПредоставленияУчастка, КодВидПраваПользования, КодСрокДействия, " &
                                 "НомерГосРегистрации, ДатаГосРегистрации, НомерАктаПП, ДатаАктаПП, НаличиеПроектаОсвоения, " &
                                 "СрокДействияПроекта, РазработчикПроекта, ДатаВыдачиПоложительного, ДальГa, Возобновлен, " &
                                 "ЗаключенНовСрок, НомерДоговораСтар, ДатаДоговораСтар, КодОснованияПредоставленияУчасткаСтар " &
                                 "FROM Договоры " &
                                 "WHERE КодСубъектаРФ=? AND КодЛесничества=? AND НомерДоговора=? AND ДатаДоговора=" & m_Functions.convertDate(cdDate)
                    Dim sqlCommand As New OleDb.OleDbCommand(strSQL, strConn)
                    sqlCommand.Parameters.AddWithValue("КодСубъектаРФ", If(Параметры.codeSub, ""))
                    sqlCommand.Parameters.AddWithValue("КодЛесничества", If(ForestCode, ""))
                    sqlCommand.Parameters.AddWithValue("НомерДоговора", If(cdNum, ""))
                    strConn.Open()
                    txtbox_НомерДоговора.Text = cdNum
                    ' Dates go in through Value: Mono's picker parses Text only in its own display format.
                    datepicker_ДатаДоговора.Value = CDate(cdDate)
                    Dim row As OleDb.OleDbDataReader = sqlCommand.ExecuteReader

                    ' If no row matches, the controls keep their cleared defaults; if several
                    ' match, the last row's values win.
                    While row.Read
                        txtbox_Местоположение.Text = row.Item(1).ToString
                        txtbox_КадастрНомер.Text = row.Item(2).ToString
                        ' Step 2 counts as done only when both location and cadastral number are
                        ' present.
                        _saveStep2 = txtbox_Местоположение.Text <> "" And txtbox_КадастрНомер.Text <> ""
                        txtbox_НомерГЛР.Text = row.Item(3).ToString
                        osnPred = row.Item(4).ToString
                        vidPol = row.Item(5).ToString
                        srokDeist = row.Item(6).ToString

                        txtbox_НомерГосРегистр.Text = row.Item(7).ToString
                        ' Empty date columns leave the picker unchanged, keeping the value set by
                        ' m_ОчиститьDatePicker.
                        If row.Item(8).ToString <> "" Then datepicker_ДатаГосРег.Value = CDate(row.Item(8))

                        txtbox_НомерАктаПриема.Text = row.Item(9).ToString
                        If row.Item(10).ToString <> "" Then datepicker_ДатаАктПриема.Value = CDate(row.Item(10))

                        chbox_ПроектОсвоен.CheckState = IIf(row.Item(11), CheckState.Checked, CheckState.Unchecked)

                        If row.Item(12).ToString <> "" Then
                            datepicker_СрокОсвоен.Value = CDate(row.Item(12).ToString)
                        End If


                        If row.Item(13).ToString <> "" Then
                            razrab = Trim(row.Item(13).ToString)
                        End If

                        If row.Item(14).ToString <> "" Then datepicker_ДатаПоложЗакл.Value = CDate(row.Item(14))


                        checkbox_ДальГа.CheckState = IIf(row.Item(15), CheckState.Checked, CheckState.Unchecked)
                        checkbox_Возобновлен.CheckState = IIf(row.Item(16), CheckState.Checked, CheckState.Unchecked)
                        checkbox_ЗаключенНовСрок.CheckState = IIf(row.Item(17), CheckState.Checked, CheckState.Unchecked)

                        If row.Item(18).ToString <> "" Then txtbox_НомерДоговораСтар.Text = row.Item(18).ToString
                        If row.Item(19).ToString <> "" Then datepicker_ДатаДоговораСтар.Value = CDate(row.Item(19))
                        If row.Item(20).ToString <> "" Then osnPredStar = row.Item(20).ToString

                    End While
                    row.Close()
                Catch ex As Exception
                    MsgBox(ex.Message, MsgBoxStyle.Exclamation, "Ошибка при заполнении данными формы")
                Finally
                    strConn.Close()
                End Try
            End Using
            ' The leaseholder list is rebuilt after the read so it can be searched for the saved
            ' LeaseholderId.
            m_Functions.m_ОбновитьЛеспользователей_ВводДоговора(Me, "")

            Dim takeLP As Boolean = False

            ' takeLP becomes True if any list item's first column equals LeaseholderId. The loop
            ' does not stop early, but the result is the same.
            For i = 0 To cmbox_Лесопользователь.Items.Count - 1
                If cmbox_Лесопользователь.Items(i)(0) = LeaseholderId Then
                    takeLP = True
                End If
            Next

            ' The forestry is selected before the leaseholder so the leaseholder selection is made
            ' against the refreshed list.
            cmbox_Лесничество.SelectedValue = ForestCode

            ' An unmatched leaseholder is only reported and left unselected, so the save check on
            ' the header part fails until another leaseholder is chosen.
            If takeLP = True Then
                cmbox_Лесопользователь.SelectedValue = LeaseholderId
            Else
                MsgBox("Ранее выбранный лесопользователь введен в другом лесничестве, поэтому не может быть зафиксирован в данном договоре! Вы не сможете внести изменения в данный договор и его сохранить, пока не выберете другого лесопользователя.", MsgBoxStyle.Exclamation, "Ошибка!")
            End If

            If osnPred <> "" Then
                ' The codes are applied as a chain: the use type is selected only if the basis
                ' code exists, and the term only if the use type was accepted. For example, a
                ' valid basis with a use type missing from the combo clears both the use type and
                ' the term.
                If (From r As DataRow In Параметры.ds.Tables("Сп_ОснованиеПредоставленияУчастка").Select("КодОснованияПредоставленияУчастка='" & osnPred & "'")).Count() <> 0 Then
                    cmbox_ОснованиеПредоставления.SelectedValue = osnPred
                    ' The use-type code must exist in the dictionary and also be among the combo's
                    ' current items, which may be fewer than the whole dictionary.
                    If vidPol <> "" And (From r As DataRow In Параметры.ds.Tables("Сп_ВидПраваПользования").Select("КодВидПраваПользования='" & vidPol & "'")).Count() <> 0 _
                        And cmbox_ВидПользования.Items.Cast(Of Object)().Select(Function(item) item(0)).ToList().Contains(vidPol) Then
                        cmbox_ВидПользования.SelectedValue = vidPol
                        ' An empty term code clears the term combo, while a non-empty code that is
                        ' missing from the dictionary leaves the selection untouched.
                        If srokDeist <> "" Then
                            If (From r As DataRow In Параметры.ds.Tables("Сп_СрокДействия").Select("КодСрокДействия='" & srokDeist & "'")).Count() <> 0 Then
                                cmbox_СрокДействия.SelectedValue = srokDeist
                            End If
                        Else
                            cmbox_СрокДействия.SelectedIndex = -1
                        End If
                    Else
                        cmbox_ВидПользования.SelectedIndex = -1
                        cmbox_СрокДействия.SelectedIndex = -1
                    End If
                Else
                    cmbox_ОснованиеПредоставления.SelectedIndex = -1
                    cmbox_ВидПользования.SelectedIndex = -1
                    cmbox_СрокДействия.SelectedIndex = -1
                End If
            End If

            If osnPredStar <> "" Then
                ' The old basis is checked against the same dictionary as the current basis,
                ' although its combo is filled from the "Стар" table.
                If (From r As DataRow In Параметры.ds.Tables("Сп_ОснованиеПредоставленияУчастка").Select("КодОснованияПредоставленияУчастка='" & osnPredStar & "'")).Count() <> 0 Then
                    cmbox_ОснованиеПредСтар.SelectedValue = osnPredStar
                Else
                    cmbox_ОснованиеПредСтар.SelectedIndex = -1
                End If
            End If

            If razrab <> "" Then
                ' A developer name missing from the list is added, so a saved value is always
                ' shown; it is then selected by exact text match.
                If cmbox_РазработчОсвоен.FindStringExact(razrab) = -1 Then
                    cmbox_РазработчОсвоен.Items.Add(razrab)
                End If
                cmbox_РазработчОсвоен.SelectedIndex = cmbox_РазработчОсвоен.FindStringExact(razrab)
            End If

            Return True
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "Ошибка при заполнении данными формы")
            Return False
        End Try
    End Function

#End Region

End Class
