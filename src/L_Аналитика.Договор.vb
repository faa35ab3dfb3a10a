' Builds a per-contract Excel report from an OleDb database by filling a workbook template through
' late-bound Excel automation. L_Договор runs top to bottom: it checks the grid and the template,
' removes any earlier output, and runs a header query whose row count decides whether any Excel
' work happens. It then makes one pass over the sheet-name list, where each sheet index has its
' own query and its own cell layout. The four contract key values are captured once and bound to
' each parameterised query through a shared delegate. The module-level variables myWB, myWS and
' nameLes are written here, and the progress form L_Выполнение_ПБ is closed on both the success
' path and the error path.
Imports System.Data.OleDb
Imports System.IO

Partial Module L_Аналитика
    '------------------------------------------------------------------------------------------------------------------------------------
    '-------------------------------------------------------Аналитика по договору------------------------------------------------------
    '------------------------------------------------------------------------------------------------------------------------------------

    Public Sub L_Договор()
        ' This routine reads the contract selected in frmДоговоры.dtGrid and fills the template
        ' sheets from the queries below. It then saves the result as Отчёт_по_договору.xlsx in
        ' today's output folder. Every query on the contract's own data filters on the same four key fields.
        Dim strSQL As String
        Dim strCodeLes, strNumDog, strDateDogr As String

        ' The connection string is built by formatting strConnBD with strBD. The connection is
        ' opened only after the grid and template checks pass, and the Using block disposes it on
        ' every exit, including the early Exit Sub returns.
        Using cn As OleDbConnection = New OleDbConnection(String.Format(strConnBD, strBD))
            Try


                ' SelectedRows(0) below needs at least one row in the grid. An empty grid exits
                ' here with a message; any other failure while reading the selection lands in the
                ' Catch block.
                If frmДоговоры.dtGrid.RowCount = 0 Then
                    MsgBox("Нет договоров!!!")
                    Exit Sub
                End If

                ' The key values are read as text from the first selected row, so they are bound
                ' to the queries as strings.
                strCodeLes = frmДоговоры.dtGrid.SelectedRows(0).Cells("КодЛесничества").Value.ToString
                strNumDog = frmДоговоры.dtGrid.SelectedRows(0).Cells("НомерДоговора").Value.ToString
                ' CDate turns the cell into a Date and the assignment turns it back into text.
                ' DateValue then keeps only the date part, so a value of the 15th at 10:30 becomes
                ' the 15th at 00:00. Parsing the text follows the current culture.
                strDateDogr = CDate(frmДоговоры.dtGrid.SelectedRows(0).Cells("ДатаДоговора").Value.ToString)
                Dim dateDogr As Date = DateValue(strDateDogr)

                'параметры отбора по договору: субъект, лесничество, номер и дата договора
                Dim addDogParams As Action(Of OleDbCommand) = Sub(c As OleDbCommand)
                                                                  ' OleDb matches "?" placeholders by the order in
                                                                  ' which parameters are added, not by name. Every
                                                                  ' WHERE clause below must therefore list subject,
                                                                  ' forestry, contract number and date in exactly this
                                                                  ' order. codeSub fills the subject slot.
                                                                  c.Parameters.AddWithValue("?", codeSub)
                                                                  c.Parameters.AddWithValue("?", strCodeLes)
                                                                  c.Parameters.AddWithValue("?", strNumDog)
                                                                  ' The date is added with an explicit OleDbType.Date
                                                                  ' so that ДатаДоговора is compared as a date, not as
                                                                  ' text formatted by the culture.
                                                                  c.Parameters.Add("?", OleDbType.Date).Value = dateDogr
                                                              End Sub

                strSQL = ""
                ' nFirstRow and nFirstCol are the first data cell of the current sheet; each sheet block below sets them.
                Dim nFirstRow As Integer = 14
                Dim nFirstCol As Integer = 3
                ' n_t counts the rows returned by the header query. Zero means the selected key
                ' did not match the joined tables, and the run ends with "Нет данных!!!" without
                ' starting Excel.
                Dim n_t As Integer
                ' Template and output paths are built from the process's current working
                ' directory, which need not be the executable's folder.
                Dim pathFiles = System.IO.Directory.GetCurrentDirectory
                ' strPeriod and strOrgAnalit start empty and stay empty if their queries return
                ' nothing; the empty text is still written into the header cells.
                Dim strPeriod As String = ""
                Dim strOrgAnalit As String = ""
                ' The folder name uses unpadded year, month and day joined by underscores, so
                ' month 3 and day 5 give "..._3_5", not "..._03_05".
                Dim path_t As String = pathFiles & "\Выходные_документы\" & Year(Now) & "_" & Month(Now) & "_" & Microsoft.VisualBasic.Day(Now)
                ' This first check uses the fixed template name; the listFile loop below rebuilds
                ' path1 from each list entry.
                Dim path1 As String = pathFiles & "\Шаблоны\6-ОИП_Отчет по договору.xlsx"
                'проверка наличия файла
                If Dir(path1, vbNormal) = "" Then
                    MsgBox("В текущей директории не найден файл шаблона 6-ОИП_Отчет по договору.xlsx")
                    cn.Close()
                    Exit Sub
                End If

                ' Called before any file is deleted from path_t or saved into it.
                L_СозданиеПапки_ПодПапки()
                '----------------------------------------------------------------
                'удаление файла аналитики 
                Dim pathFile As String = path_t & "\Отчёт_по_договору.xlsx"
                ' Removing the old report before any work starts means a failed run leaves no
                ' earlier report behind. If Kill fails, control goes to the Catch block.
                If Dir(pathFile, vbNormal) <> "" Then
                    Kill(pathFile)
                End If
                '----------------------------------------------------------------  
                Dim listFile As New List(Of String) From {"6-ОИП_Отчет по договору"}
                ' The position of each name selects the If-branch that fills that sheet: index 0
                ' is general data and index 7 is termination. The names must match the template's
                ' tab names exactly, including the entry with a space instead of an underscore, or
                ' the Sheets lookup fails.
                Dim listSheet As New List(Of String) From {"6-ОИП_1_Общие сведения", "6-ОИП_2_Характеристика", "6-ОИП_3_Объемы_исп_заг_древ.", "6-ОИП_4_Объемы_исп_другие", "6-ОИП_5_Ар.плата", _
                                                "6-ОИП_6_Объемы_меропр", "6-ОИП 7_Нарушения", "6-ОИП_8_Прекращение"}

                'проверка наличия файлов шаблонов, с которыми работает программа 
                For iFile As Integer = 0 To listFile.Count - 1
                    ' listFile entries hold names without the extension, so ".xlsx" is appended
                    ' here and again when the workbook is opened.
                    path1 = pathFiles & "\Шаблоны\" & listFile(iFile) & ".xlsx"
                    'проверка наличия файла
                    If Dir(path1, vbNormal) = "" Then
                        MsgBox("В текущей директории не найден файл шаблона " & listFile(iFile) & ".xlsx")
                        Exit Sub
                    End If
                Next
                '----------------------------------------------------------------  
                'Шапка таблицы
                '---------------------------------------------------------
                cn.Open()
                ' Inner joins to the forestry and subject dictionaries mean that a contract
                ' without matching dictionary rows returns no row. Columns 4 and 5 supply the
                ' subject name and the forestry name for the header cells.
                strSQL = "SELECT Договоры.КодСубъектаРФ, Договоры.КодЛесничества, Договоры.НомерДоговора, Договоры.ДатаДоговора, Словарь_СубъектовРФ.НаименованиеСубъектаРФ, " & _
                            "Словарь_Лесничеств.НаименованиеЛесничества " & _
                             " FROM (Договоры INNER JOIN Словарь_Лесничеств ON (Договоры.КодЛесничества = Словарь_Лесничеств.КодЛесничества) AND " & _
                            "(Договоры.КодСубъектаРФ = Словарь_Лесничеств.КодСубъектаРФ)) INNER JOIN Словарь_СубъектовРФ ON" & _
                            " Договоры.КодСубъектаРФ = Словарь_СубъектовРФ.КодСубъектаРФ " & _
                             " WHERE (((Договоры.КодСубъектаРФ)=?) AND ((Договоры.КодЛесничества)=?) AND " & _
                             "((Договоры.НомерДоговора)=?) AND ((Договоры.ДатаДоговора)=?));"
                '---------------------------------------------------------
                Dim cmd As New OleDbCommand(strSQL, cn)
                ' Same key binding as every detail query, in the same placeholder order.
                addDogParams(cmd)
                ' Each reader in this routine is closed before the next command runs on the same
                ' connection.
                Dim sdr As OleDbDataReader = cmd.ExecuteReader
                '----------------------------------------------------------------
                n_t = 0
                ' If several rows come back, the last one wins for strOrgAnalit and nameLes, while
                ' n_t still counts all of them.
                While sdr.Read()
                    n_t = n_t + 1
                    strOrgAnalit = sdr(4) '"Организация проведения аналитики"
                    nameLes = sdr(5) '"Наименование организации лесхоза"
                End While
                sdr.Close()
                '----------------------------------------------------------------
                'если есть данные, то переносим их    
                If n_t <> 0 Then

                    ' This query has no WHERE clause and no parameters, so it reads every joined
                    ' row of с_Вход. Only the last row shapes the period text "за <period name>
                    ' <year> года", built from column 2 and then column 1.
                    strSQL = "SELECT Словарь_СубъектовРФ.НаименованиеСубъектаРФ, с_Вход.Год, Сп_ПериодОтчёта.Наименование " & _
                        " FROM (с_Вход INNER JOIN Словарь_СубъектовРФ ON с_Вход.КодСубъектаРФ = Словарь_СубъектовРФ.КодСубъектаРФ) INNER JOIN" & _
                        " Сп_ПериодОтчёта ON с_Вход.Период = Сп_ПериодОтчёта.КодПериодаОтчёта;"
                    cmd = New OleDbCommand(strSQL, cn)
                    sdr = cmd.ExecuteReader
                    While sdr.Read()
                        strPeriod = "за " & sdr(2) & " " & sdr(1) & " года"
                    End While
                    sdr.Close()

                    ' Excel is created late-bound, so every call on myExcelApp, myWB and myWS is
                    ' resolved at run time. A misspelt member fails only when that line runs.
                    Dim myExcelApp As Object = CreateObject("Excel.Application")
                    'вставляем данные в лист 6-ОИП_1_Общие сведения 
                    For iL As Integer = 0 To listFile.Count - 1
                        ' Each template in listFile is opened, filled, saved under pathFile and
                        ' closed in turn.
                        path1 = pathFiles & "\Шаблоны\" & listFile(iL) & ".xlsx"
                        'программная настройка переменных
                        myWB = myExcelApp.Workbooks.Open(filename:=path1)
                        '-------------------------------------------------------------------------------------

                        'статический перебор листов в файле аналитики 
                        '-------------------------------------------------------------------------------------

                        For i_t As Integer = 0 To listSheet.Count - 1
                            ' The If chain is keyed on the list index, so each branch hard-codes
                            ' the row range, the code column and the value columns of one template
                            ' sheet.
                            If i_t = 0 Then
                                ' Set for consistency with the other branches; the writes in this
                                ' branch use the literal row 14 and column 3.
                                nFirstRow = 14
                                nFirstCol = 3
                                'программная настройка переменных
                                myWS = myExcelApp.ActiveWorkbook.Sheets(listSheet(i_t))
                                '----------------------------------------------------------------
                                myWS.select()

                                With L_Выполнение_ПБ
                                    ' The progress form is shown on the first sheet of each
                                    ' template, and its label names the file being filled.
                                    .Show()
                                    .LabelFile.Text = "Заполнение файла " & listFile(iL)
                                End With

                                ' The period, subject name and forestry name go into the fixed
                                ' cells A5, A7 and A9 of the first sheet.
                                myWS.cells(5, 1).value = strPeriod
                                myWS.cells(7, 1).value = strOrgAnalit
                                myWS.cells(9, 1).value = nameLes


                                ' The 27 selected columns are written in order into rows 14 to 40
                                ' of column C, so the column order must match the template rows.
                                ' ОснованиеПредоставленияУчастка and Полное are split across two
                                ' string pieces but form one field name. Left and right joins keep
                                ' the contract row even when a lookup row is missing. IIf turns
                                ' the yes/no flags into 'да' or an empty string.
                                strSQL = "SELECT Договоры.НомерДоговора, Договоры.ДатаДоговора, Договоры.НомерГосРегистрации, Договоры.ДатаГосРегистрации, " & _
                               "Договоры.КадастровыйНомер, Договоры.НомерУчетнойЗаписиГЛР, [ОПФ_краткое] & ' ' & [Лесопользователь] AS ПолНаимЛесопол, " & _
                               "РеестрЛесопользователей.ИНН, РеестрЛесопользователей.ЮридическийАдрес, РеестрЛесопользователей.ФактическийАдрес, " & _
                               " IIf(Договоры.[ДальГa]<>0,'да','') AS ДальГа, Сп_ОснованиеПредоставленияУчастка.ОснованиеПредоставленияУчастка" & _
                               "Полное, Сп_ВидПраваПользования.ВидПраваПользования, Договоры.ПереченьВидовИспользования, Сп_СрокДействия.СрокДействия, " & _
                               " IIf(Договоры.[Возобновлен]<>0,'да','') AS Возобновлен, Договоры.НомерАктаПП, Договоры.ДатаАктаПП, " & _
                               "IIf(Договоры.[НаличиеПроектаОсвоения]<>0,'да','') AS НаличиеПО, Договоры.СрокДействияПроекта, Договоры.РазработчикПроекта, " & _
                               "Договоры.ДатаВыдачиПоложительного, Договоры.Местоположение, IIf(Договоры.[ЗаключенНовСрок]<>0,'да','') AS НовСрок, " & _
                               " Договоры.НомерДоговораСтар, Договоры.ДатаДоговораСтар, Сп_ОснованиеПредоставленияУчастка_1.ОснованиеПредоставленияУчастка AS В1 " & _
                               " FROM (РеестрЛесопользователей RIGHT JOIN (((Договоры LEFT JOIN Сп_ОснованиеПредоставленияУчастка ON " & _
                               "Договоры.КодОснованияПредоставленияУчастка = Сп_ОснованиеПредоставленияУчастка.КодОснованияПредоставленияУчастка)" & _
                               " LEFT JOIN Сп_ВидПраваПользования ON Договоры.КодВидПраваПользования = Сп_ВидПраваПользования.КодВидПраваПользования)" & _
                               " LEFT JOIN Сп_СрокДействия ON Договоры.КодСрокДействия = Сп_СрокДействия.КодСрокДействия) ON" & _
                               " РеестрЛесопользователей.Id_LP = Договоры.Id_LP) LEFT JOIN Сп_ОснованиеПредоставленияУчастка AS Сп_ОснованиеПредоставленияУчастка_1" & _
                               " ON Договоры.КодОснованияПредоставленияУчасткаСтар = Сп_ОснованиеПредоставленияУчастка_1.КодОснованияПредоставленияУчастка" & _
                               "  WHERE (((Договоры.КодСубъектаРФ)=?) AND ((Договоры.КодЛесничества)=?) AND ((Договоры.НомерДоговора)=?) " & _
                               "AND ((Договоры.ДатаДоговора)=?));"
                                '---------------------------------------------------------
                                cmd = New OleDbCommand(strSQL, cn)
                                addDogParams(cmd)
                                ' Each branch declares its own sdr1, scoped to that If block.
                                Dim sdr1 As OleDbDataReader = cmd.ExecuteReader
                                While sdr1.Read()
                                    ' Column i1 goes to row 14 + i1. For example, i1 = 6
                                    ' (ПолНаимЛесопол) lands in row 20, and i1 = 26 (В1) lands in
                                    ' row 40. Every column is written, including Null ones.
                                    For i1 As Integer = 0 To 26
                                        myWS.cells(14 + i1, 3).value = sdr1(i1)
                                    Next
                                End While
                                sdr1.Close()
                            ElseIf i_t = 1 Then
                                '---------------------------------------------------------
                                nFirstRow = 6
                                ' On this sheet each row's code sits in column C (nFirstCol - 1)
                                ' and its value goes into column D.
                                nFirstCol = 4
                                'программная настройка переменных
                                myWS = myExcelApp.ActiveWorkbook.Sheets(listSheet(i_t))
                                '----------------------------------------------------------------
                                myWS.select()
                                '----------------------------------------------------------------
                                strSQL = "SELECT Сп_Характеристика.КодСтроки, Характеристика.Значение " & _
                                    " FROM Характеристика INNER JOIN Сп_Характеристика ON Характеристика.КодХарактеристики = Сп_Характеристика.КодХарактеристики " & _
                                    " WHERE (((Характеристика.КодСубъектаРФ)=?) AND ((Характеристика.КодЛесничества)=?) AND " & _
                                    "((Характеристика.НомерДоговора)=?) AND ((Характеристика.ДатаДоговора)=?));"
                                '---------------------------------------------------------
                                cmd = New OleDbCommand(strSQL, cn)
                                addDogParams(cmd)
                                Dim sdr1 As OleDbDataReader = cmd.ExecuteReader
                                ' Selecting the first data cell only moves Excel's cursor; the
                                ' writes below address cells directly.
                                myWS.cells(nFirstRow, nFirstCol).select()
                                'получаем первую строки подстановки
                                While sdr1.Read()
                                    ' Each record's КодСтроки is searched for in rows 6 to 30. The
                                    ' first matching row gets the value and Exit For stops the
                                    ' search, so a code found nowhere in that range is dropped
                                    ' silently.
                                    For i1 As Integer = 0 To 24
                                        If myWS.cells(nFirstRow + i1, nFirstCol - 1).value = sdr1(0) Then
                                            ' Null values are skipped, so a template cell keeps
                                            ' whatever the template already holds there.
                                            If sdr1(1) IsNot DBNull.Value Then
                                                myWS.cells(nFirstRow + i1, nFirstCol).value = sdr1(1)
                                            End If
                                            Exit For
                                        End If
                                    Next
                                End While
                                sdr1.Close()
                                '---------------------------------------------------------

                            ElseIf i_t = 2 Then
                                '---------------------------------------------------------
                                'Объемы работ по заготовке древесины
                                nFirstRow = 8
                                ' Codes are read from column B and values written to columns C
                                ' onward, starting at row 8.
                                nFirstCol = 3
                                'программная настройка переменных
                                myWS = myExcelApp.ActiveWorkbook.Sheets(listSheet(i_t))
                                '----------------------------------------------------------------
                                myWS.select()
                                strSQL = "SELECT Сп_ВидИcпользованияЛесов.КодСтроки, ОбъемыЗаготовкиДревесины.ПлощадьРубокУстан, ОбъемыЗаготовкиДревесины.ПлощадьФакИспольз, " & _
                               "ОбъемыЗаготовкиДревесины.ЗащитУстВсего, ОбъемыЗаготовкиДревесины.ЗащитУстСплош, ОбъемыЗаготовкиДревесины.ЗащитУстВыбор, " & _
                               "ОбъемыЗаготовкиДревесины.ЗащитФактВсего, ОбъемыЗаготовкиДревесины.ЗащитФактСплош, ОбъемыЗаготовкиДревесины.ЗащитФактВыбор, " & _
                               "ОбъемыЗаготовкиДревесины.ЭксплУстВсего, ОбъемыЗаготовкиДревесины.ЭксплУстСплош, ОбъемыЗаготовкиДревесины.ЭксплУстВыбор, " & _
                               "ОбъемыЗаготовкиДревесины.ЭксплФактВсего, ОбъемыЗаготовкиДревесины.ЭксплФактСплош, ОбъемыЗаготовкиДревесины.ЭксплФактВыбор, " & _
                               "ОбъемыЗаготовкиДревесины.ВсегоУстВсего, ОбъемыЗаготовкиДревесины.ВсегоУстСплош, ОбъемыЗаготовкиДревесины.ВсегоУстВыбор, " & _
                               "ОбъемыЗаготовкиДревесины.ВсегоФактВсего, ОбъемыЗаготовкиДревесины.ВсегоФактСплош, ОбъемыЗаготовкиДревесины.ВсегоФактВыбор " & _
                               " FROM ОбъемыЗаготовкиДревесины INNER JOIN Сп_ВидИcпользованияЛесов ON ОбъемыЗаготовкиДревесины.КодВидИcпользованияЛесов = Сп_ВидИcпользованияЛесов.КодВидИcпользованияЛесов" & _
                               "  WHERE (((ОбъемыЗаготовкиДревесины.КодСубъектаРФ)=?) AND ((ОбъемыЗаготовкиДревесины.КодЛесничества)=?) " & _
                               "AND ((ОбъемыЗаготовкиДревесины.НомерДоговора)=?) AND ((ОбъемыЗаготовкиДревесины.ДатаДоговора)=?));"
                                '---------------------------------------------------------
                                cmd = New OleDbCommand(strSQL, cn)
                                addDogParams(cmd)
                                Dim sdr1 As OleDbDataReader = cmd.ExecuteReader
                                myWS.cells(nFirstRow, nFirstCol).select()
                                'получаем первую строки подстановки
                                While sdr1.Read()
                                    ' Rows 8 to 35 are searched for the code. On a match, the 20
                                    ' value columns map to columns 3 to 22. For example, j1 = 0
                                    ' (ПлощадьРубокУстан) goes to column C and j1 = 19
                                    ' (ВсегоФактВыбор) goes to column V.
                                    For i1 As Integer = 0 To 27
                                        If myWS.cells(nFirstRow + i1, nFirstCol - 1).value = sdr1(0) Then
                                            For j1 As Integer = 0 To 19
                                                If sdr1(j1 + 1) IsNot DBNull.Value Then
                                                    myWS.cells(nFirstRow + i1, nFirstCol + j1).value = sdr1(j1 + 1)
                                                End If
                                            Next
                                            Exit For
                                        End If
                                    Next

                                End While
                                sdr1.Close()

                            ElseIf i_t = 3 Then
                                '---------------------------------------------------------
                                nFirstRow = 6
                                ' Codes are in column C and the five values go to columns D to H,
                                ' starting at row 6.
                                nFirstCol = 4
                                'программная настройка переменных
                                myWS = myExcelApp.ActiveWorkbook.Sheets(listSheet(i_t))
                                '----------------------------------------------------------------
                                myWS.select()
                                '----------------------------------------------------------------
                                strSQL = "SELECT Сп_ВидИcпользованияЛесов.КодСтроки, ОбъемыЗаготовкиНеДревесины.ПлощадьУстан, ОбъемыЗаготовкиНеДревесины.ПлощадьФакИспольз, " & _
                                "ОбъемыЗаготовкиНеДревесины.ОбъёмУстанЕжегод, ОбъемыЗаготовкиНеДревесины.ФактЗаготовлено, ОбъемыЗаготовкиНеДревесины.ФактЗаготовленоДревесины " & _
                                " FROM ОбъемыЗаготовкиНеДревесины INNER JOIN Сп_ВидИcпользованияЛесов ON ОбъемыЗаготовкиНеДревесины.КодВидИcпользованияЛесов = Сп_ВидИcпользованияЛесов.КодВидИcпользованияЛесов" & _
                                "  WHERE (((ОбъемыЗаготовкиНеДревесины.КодСубъектаРФ)=?) AND ((ОбъемыЗаготовкиНеДревесины.КодЛесничества)=?) " & _
                                "AND ((ОбъемыЗаготовкиНеДревесины.НомерДоговора)=?) AND ((ОбъемыЗаготовкиНеДревесины.ДатаДоговора)=?)); "
                                '----------------------------------------------------------------
                                cmd = New OleDbCommand(strSQL, cn)
                                addDogParams(cmd)
                                Dim sdr1 As OleDbDataReader = cmd.ExecuteReader
                                myWS.cells(nFirstRow, nFirstCol).select()
                                'получаем первую строки подстановки
                                While sdr1.Read()
                                    ' The search covers 82 rows, 6 through 87. Field j1 + 1 lands
                                    ' in column 4 + j1, so ФактЗаготовленоДревесины (j1 = 4) goes
                                    ' to column H.
                                    For i1 As Integer = 0 To 81
                                        If myWS.cells(nFirstRow + i1, nFirstCol - 1).value = sdr1(0) Then
                                            For j1 As Integer = 0 To 4
                                                If sdr1(j1 + 1) IsNot DBNull.Value Then
                                                    myWS.cells(nFirstRow + i1, nFirstCol + j1).value = sdr1(j1 + 1)
                                                End If
                                            Next
                                            Exit For
                                        End If
                                    Next

                                End While
                                sdr1.Close()
                            ElseIf i_t = 4 Then
                                '---------------------------------------------------------
                                nFirstRow = 7
                                ' Rows are matched on КодПериодаАП from АренднаяПлата itself, not
                                ' on a dictionary row code; the codes sit in column B.
                                nFirstCol = 3
                                'программная настройка переменных
                                myWS = myExcelApp.ActiveWorkbook.Sheets(listSheet(i_t))
                                '----------------------------------------------------------------
                                myWS.select()

                                strSQL = "SELECT АренднаяПлата.КодПериодаАП, АренднаяПлата.АренднаяПлата, АренднаяПлата.ФедеральныйБюджет, АренднаяПлата.БюджетСубъекта, АренднаяПлата.ФактАренднаяПлата, " & _
                                "АренднаяПлата.ФактФедеральныйБюджет, АренднаяПлата.ФактБюджетСубъекта " & _
                                " FROM АренднаяПлата " & _
                                " WHERE (((АренднаяПлата.КодСубъектаРФ)=?) AND ((АренднаяПлата.КодЛесничества)=?) AND ((АренднаяПлата.НомерДоговора)=?) AND ((АренднаяПлата.ДатаДоговора)=?));"

                                cmd = New OleDbCommand(strSQL, cn)
                                addDogParams(cmd)
                                Dim sdr1 As OleDbDataReader = cmd.ExecuteReader
                                myWS.cells(nFirstRow, nFirstCol).select()
                                'получаем первую строки подстановки
                                While sdr1.Read()
                                    ' Only three rows, 7 to 9, are searched, so a period code
                                    ' outside them is not written. The six payment fields go to
                                    ' columns C to H.
                                    For i1 As Integer = 0 To 2
                                        If myWS.cells(nFirstRow + i1, nFirstCol - 1).value = sdr1(0) Then
                                            For j1 As Integer = 0 To 5
                                                If sdr1(j1 + 1) IsNot DBNull.Value Then
                                                    myWS.cells(nFirstRow + i1, nFirstCol + j1).value = sdr1(j1 + 1)
                                                End If
                                            Next
                                            Exit For
                                        End If
                                    Next

                                End While
                                sdr1.Close()

                            ElseIf i_t = 5 Then
                                '---------------------------------------------------------
                                nFirstRow = 6
                                ' Here the code column is nFirstCol - 2 (column C), so column D is
                                ' skipped. Values start in column E, from row 6.
                                nFirstCol = 5
                                'программная настройка переменных
                                myWS = myExcelApp.ActiveWorkbook.Sheets(listSheet(i_t))
                                '----------------------------------------------------------------
                                myWS.select()
                                strSQL = "SELECT Сп_ВидыМероприятий.КодСтроки, ОбъемыМероприятий.ОбъёмУстанЕжегод, ОбъемыМероприятий.ФактВыполнение, " & _
                                "ОбъемыМероприятий.СуммаРасходов " & _
                                " FROM ОбъемыМероприятий INNER JOIN Сп_ВидыМероприятий ON ОбъемыМероприятий.КодВидыМероприятий = " & _
                                "Сп_ВидыМероприятий.КодВидыМероприятий " & _
                                " WHERE (((ОбъемыМероприятий.КодСубъектаРФ)=?) AND ((ОбъемыМероприятий.КодЛесничества)=?) AND " & _
                                "((ОбъемыМероприятий.НомерДоговора)=?) AND ((ОбъемыМероприятий.ДатаДоговора)=?));"

                                cmd = New OleDbCommand(strSQL, cn)
                                addDogParams(cmd)
                                Dim sdr1 As OleDbDataReader = cmd.ExecuteReader
                                myWS.cells(nFirstRow, nFirstCol).select()
                                'получаем первую строки подстановки
                                While sdr1.Read()
                                    ' Rows 6 to 92 are searched, and the three fields go to
                                    ' columns E, F and G. For example, СуммаРасходов (j1 = 2)
                                    ' lands in column 7.
                                    For i1 As Integer = 0 To 86
                                        If myWS.cells(nFirstRow + i1, nFirstCol - 2).value = sdr1(0) Then
                                            For j1 As Integer = 0 To 2
                                                If sdr1(j1 + 1) IsNot DBNull.Value Then
                                                    myWS.cells(nFirstRow + i1, nFirstCol + j1).value = sdr1(j1 + 1)
                                                End If
                                            Next
                                            Exit For
                                        End If
                                    Next

                                End While
                                sdr1.Close()


                            ElseIf i_t = 6 Then
                                '---------------------------------------------------------
                                nFirstRow = 5
                                ' Codes are in column C; the violation volume goes to column D and
                                ' the damage sum to column E, from row 5.
                                nFirstCol = 4
                                'программная настройка переменных
                                myWS = myExcelApp.ActiveWorkbook.Sheets(listSheet(i_t))
                                '----------------------------------------------------------------
                                myWS.select()
                                strSQL = "SELECT Сп_ВидыНарушений.КодСтроки, [ОбъемНарушения], [СуммаНачисленногоУщерба] " & _
                                " FROM Нарушения INNER JOIN Сп_ВидыНарушений ON Нарушения.КодВидыНарушений = Сп_ВидыНарушений.КодВидыНарушений" & _
                                "  WHERE (((Нарушения.КодСубъектаРФ)=?) AND ((Нарушения.КодЛесничества)=?) AND ((Нарушения.НомерДоговора)=?) AND ((Нарушения.ДатаДоговора)=?));"

                                cmd = New OleDbCommand(strSQL, cn)
                                addDogParams(cmd)
                                Dim sdr1 As OleDbDataReader = cmd.ExecuteReader
                                myWS.cells(nFirstRow, nFirstCol).select()
                                'получаем первую строки подстановки
                                While sdr1.Read()
                                    ' Rows 5 to 24 are searched for the violation row code.
                                    For i1 As Integer = 0 To 19
                                        If myWS.cells(nFirstRow + i1, nFirstCol - 1).value = sdr1(0) Then
                                            ' A D cell that already holds "Х" in the template is
                                            ' left unchanged. Both conditions are evaluated
                                            ' because And, unlike AndAlso, does not short-circuit.
                                            If sdr1(1) IsNot DBNull.Value And myWS.cells(nFirstRow + i1, nFirstCol).value <> "Х" Then
                                                myWS.cells(nFirstRow + i1, nFirstCol).value = sdr1(1)

                                            End If
                                            ' The damage sum is written whenever it is not Null,
                                            ' whatever column D holds.
                                            If sdr1(2) IsNot DBNull.Value Then
                                                myWS.cells(nFirstRow + i1, nFirstCol + 1).value = sdr1(2)
                                            End If
                                            Exit For
                                        End If
                                    Next

                                End While
                                sdr1.Close()


                            ElseIf i_t = 7 Then
                                '---------------------------------------------------------
                                nFirstRow = 7
                                ' The termination reason code is matched in column B, and its date
                                ' is written to column C, from row 7.
                                nFirstCol = 3
                                'программная настройка переменных
                                myWS = myExcelApp.ActiveWorkbook.Sheets(listSheet(i_t))
                                '----------------------------------------------------------------
                                myWS.select()
                                strSQL = "SELECT Сп_ОснованияПрекращения.КодСтроки, Прекращение.ДатаПрекращения " & _
                                 " FROM Сп_ОснованияПрекращения INNER JOIN Прекращение ON Сп_ОснованияПрекращения.КодОснованияПрекращения = Прекращение.КодОснованияПрекращения " & _
                                 " WHERE (((Прекращение.КодСубъектаРФ)=?) AND ((Прекращение.КодЛесничества)=?) AND " & _
                                 "((Прекращение.НомерДоговора)=?) AND ((Прекращение.ДатаДоговора)=?));"

                                cmd = New OleDbCommand(strSQL, cn)
                                addDogParams(cmd)
                                Dim sdr1 As OleDbDataReader = cmd.ExecuteReader
                                myWS.cells(nFirstRow, nFirstCol).select()
                                'получаем первую строки подстановки
                                While sdr1.Read()
                                    ' Only rows 7 to 14 are searched, and the date is written
                                    ' without a Null check.
                                    For i1 As Integer = 0 To 7
                                        If myWS.cells(nFirstRow + i1, nFirstCol - 1).value = sdr1(0) Then
                                            myWS.cells(nFirstRow + i1, nFirstCol).value = sdr1(1)
                                            Exit For
                                        End If
                                    Next


                                End While
                                sdr1.Close()

                            End If
                            ' Selecting A1 before leaving each sheet makes the saved workbook open
                            ' at the top-left corner; myWS is then released before the next sheet.
                            myWS.cells(1, 1).select()
                            myWS = Nothing
                        Next
                        '-------------------------------------------------------------------------------------
                        myExcelApp.ActiveWorkbook.Sheets(listSheet(0)).select()
                        ' The progress label changes before the save, which can be the slowest
                        ' step.
                        With L_Выполнение_ПБ
                            .LabelFile.Text = "Сохранение файла Отчёт_по_договору.xlsx"
                        End With

                        'сохраняем акт под окончательным именем 
                        '------------------------------------------------------------------------------------- 
                        If Dir(pathFile, vbNormal) <> "" Then
                            Kill(pathFile)
                        End If
                        ' SaveAs writes the filled workbook under the output name, so the template
                        ' file on disk stays unchanged.
                        myExcelApp.ActiveWorkbook.SaveAs(pathFile)
                        ' Closing with False skips a second save, because the content was already
                        ' written by SaveAs.
                        myExcelApp.ActiveWorkbook.close(False)
                        myWB = Nothing
                        '-------------------------------------------------------------------------------------   
                    Next

                    ' Excel is quit after every template is processed, and then the reference is
                    ' dropped.
                    myExcelApp.quit()
                    myExcelApp = Nothing
                    cn.Close()
                    ' The progress form is closed only after Excel has quit and the connection is
                    ' closed, just before the success message.
                    L_Выполнение_ПБ.Close()

                    MsgBox("Отчёт по договору сохранён в папку " & path_t)
                Else
                    ' Reached when the header query returned no rows for the selected key.
                    MsgBox("Нет данных!!!")
                End If
            Catch ex As Exception
                ' Err.Number reflects the caught exception under VB's error model. Number 55 is
                ' reported as the output report being open elsewhere.
                If Err.Number = 55 Then
                    MsgBox("Файл с именем Отчёт_по_договору.xlsx открыт. Закройте файл и повторите операцию.")
                Else
                    ' Any other error shows the runtime number and message, and KillKillEXCEL runs
                    ' before the common cleanup.
                    MsgBox(Err.Number & ": " & ex.Message)
                    KillKillEXCEL()
                End If
                ' Cleanup runs on both error branches. The progress form is closed even if the
                ' failure happened before it was shown.
                cn.Close()
                L_Выполнение_ПБ.Close()
            End Try
        End Using

    End Sub


End Module
