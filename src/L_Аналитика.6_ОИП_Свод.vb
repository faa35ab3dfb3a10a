' Builds the consolidated 6-ОИП report workbook for one subject, optionally narrowed to one
' forestry, from the contract and harvest tables reached through OleDb. The routine reads codeSub
' and codeLes from Параметры and takes the report date and heading from с_Вход. It then checks
' that the subject has any contracts and, if so, fills a copy of the template sheet by sheet. Each
' of the three sheets stands for one right-of-use code, 1 to 3 in sheet order, and is filled by
' matching query row codes against the codes already printed in column 3 of the template. One
' connection serves every query, and each reader is closed before the next command runs on it.
Partial Module L_Аналитика

    Sub L_6_ОИП_Свод()


        ' The connection string is formed by putting strBD into strConnBD; the Using block
        ' disposes the connection on every exit, including the early Exit Sub paths that do not
        ' call Close.
        Using connection As New System.Data.OleDb.OleDbConnection(String.Format(strConnBD, strBD))
            Try
                Dim codeSub As String = Параметры.codeSub
                Dim codeLes As String = Параметры.codeLes
                Dim strSQL As String = ""
                Dim cntDatas As Integer = 0
                Dim i As Integer
                Dim j As Integer

                Dim path As String = System.IO.Directory.GetCurrentDirectory()
                Dim excel_current As System.Object
                Dim dateD As String = ""
                Dim headerD As String = ""
                ' The folder name is built from today's year, month and day without zero padding,
                ' so month 3 and day 5 end the name in "_3_5", not "_03_05".
                Dim pathResult As String = path & "\Выходные_документы\" & Year(Now) & "_" & Month(Now) & "_" & Microsoft.VisualBasic.Day(Now)
                Dim file As String = path & "\Шаблоны\Сведения о договорах_субъект.xlsx"
                ' Dir returns an empty string when no file matches, so a missing template stops
                ' the report before the database is opened.
                If Dir(file) = "" Then
                    MsgBox("В текущей директории не найден файл шаблона Сведения о договорах_субъект.xlsx")
                    connection.Close()
                    Exit Sub
                End If

                Call L_СозданиеПапки_ПодПапки()

                ' The three lists run in parallel by index: DBSheets(j) is filled with
                ' right-of-use code j+1 and its data block starts at row NStart(j), so a new sheet
                ' needs an entry in both. The Аренда block starts at row 13, the other two at row
                ' 5.
                Dim fileTemplates As New List(Of String)({"Сведения о договорах_субъект"})
                Dim DBSheets As New List(Of String)({"Аренда", "ПБП", "БП"})
                Dim NStart As New List(Of Integer)({13, 5, 5})

                ' This repeats the check above for every entry in fileTemplates, so a template
                ' added to the list is checked too; this exit leaves closing the connection to
                ' Using.
                For i = 0 To fileTemplates.Count - 1
                    file = path & "\Шаблоны\" & fileTemplates(i) & ".xlsx"
                    If Dir(file) = "" Then
                        MsgBox("В текущей директории не найден файл шаблона " + fileTemplates(i) + ".xlsx")
                        Exit Sub
                    End If
                Next

                ' {0} is the right-of-use code. {1} narrows the subject's contracts to the chosen
                ' forestry when there is one, so each "?" part takes codeSub and then codeLes, as
                ' in the presence query below. Wood harvest is one row, code 10, for use kind
                ' '01000', and its non-wood column is 0. Non-wood harvest is grouped by the first
                ' three characters of the use code read as a number, so '02100' becomes 21. The
                ' output columns are, in order, row code, then six values (the count first) for sheet columns
                ' 4 to 9.
                Dim sLes As String = If(codeLes = "*", "", " and ((Договоры.КодЛесничества)=?)")
                Dim strSQL_1 = "SELECT L_6_ОИП_Свод.КодСтроки, L_6_ОИП_Свод.КолДоговоров, L_6_ОИП_Свод.[Sum-SqrAll], L_6_ОИП_Свод.[Sum-ПлощадьФакИспольз], L_6_ОИП_Свод.[Sum-ВсегоУстВсего], L_6_ОИП_Свод.[Sum-ВсегоФактВсего], L_6_ОИП_Свод.ВсегоФактВсегоНедрев  FROM (SELECT 10 AS КодСтроки, Count(Договоры.НомерДоговора) AS [КолДоговоров], Sum(Договоры.SqrAll) AS [Sum-SqrAll], Sum(ОбъемыЗаготовкиДревесины.ПлощадьФакИспольз) AS [Sum-ПлощадьФакИспольз], Sum(ОбъемыЗаготовкиДревесины.ВсегоУстВсего) AS [Sum-ВсегоУстВсего], Sum(ОбъемыЗаготовкиДревесины.ВсегоФактВсего) AS [Sum-ВсегоФактВсего], 0 AS ВсегоФактВсегоНедрев, Договоры.КодВидПраваПользования " +
                                        " FROM Договоры INNER JOIN ОбъемыЗаготовкиДревесины ON (Договоры.ДатаДоговора = ОбъемыЗаготовкиДревесины.ДатаДоговора) AND (Договоры.НомерДоговора = ОбъемыЗаготовкиДревесины.НомерДоговора) AND (Договоры.КодЛесничества = ОбъемыЗаготовкиДревесины.КодЛесничества) AND (Договоры.КодСубъектаРФ = ОбъемыЗаготовкиДревесины.КодСубъектаРФ)" +
                                        " WHERE ((Договоры.КодСубъектаРФ)=?){1} GROUP BY ОбъемыЗаготовкиДревесины.КодВидИcпользованияЛесов, 10, 0, Договоры.КодВидПраваПользования" +
                                        " HAVING(((ОбъемыЗаготовкиДревесины.КодВидИcпользованияЛесов) = '01000')) UNION SELECT Val(Left([КодВидИcпользованияЛесов],3)) AS КодСтроки, Count(ОбъемыЗаготовкиНеДревесины.НомерДоговора) AS [Count-НомерДоговора], Sum(ОбъемыЗаготовкиНеДревесины.ПлощадьУстан) AS [Sum-SqrAll], Sum(ОбъемыЗаготовкиНеДревесины.ПлощадьФакИспольз) AS [Sum-ПлощадьФакИспольз], Sum(ОбъемыЗаготовкиНеДревесины.ОбъёмУстанЕжегод) AS [Sum-ОбъёмУстанЕжегод], Sum(ОбъемыЗаготовкиНеДревесины.ФактЗаготовлено) AS [Sum-ФактЗаготовлено], Sum(ОбъемыЗаготовкиНеДревесины.ФактЗаготовленоДревесины) AS [Sum-ФактЗаготовленоДревесины], Договоры.КодВидПраваПользования" +
                                        " FROM Договоры INNER JOIN ОбъемыЗаготовкиНеДревесины ON (Договоры.ДатаДоговора = ОбъемыЗаготовкиНеДревесины.ДатаДоговора) AND (Договоры.НомерДоговора = ОбъемыЗаготовкиНеДревесины.НомерДоговора) AND (Договоры.КодЛесничества = ОбъемыЗаготовкиНеДревесины.КодЛесничества) AND (Договоры.КодСубъектаРФ = ОбъемыЗаготовкиНеДревесины.КодСубъектаРФ) WHERE ((Договоры.КодСубъектаРФ)=?){1} GROUP BY Val(Left([КодВидИcпользованияЛесов],3)), Договоры.КодВидПраваПользования) as L_6_ОИП_Свод WHERE (((L_6_ОИП_Свод.КодВидПраваПользования)='{0}'));"
                ' Total wood volume taken under non-wood uses for one right-of-use code; it has
                ' one "?" for codeSub, plus one for codeLes when {1} holds the forestry filter.
                Dim strSQL_2 = "SELECT Sum(ОбъемыЗаготовкиНеДревесины.ФактЗаготовленоДревесины) AS [Sum-ФактЗаготовленоДревесины]" +
                                        "  FROM Договоры INNER JOIN ОбъемыЗаготовкиНеДревесины ON (Договоры.ДатаДоговора = ОбъемыЗаготовкиНеДревесины.ДатаДоговора) AND (Договоры.НомерДоговора = ОбъемыЗаготовкиНеДревесины.НомерДоговора) AND (Договоры.КодЛесничества = ОбъемыЗаготовкиНеДревесины.КодЛесничества) AND (Договоры.КодСубъектаРФ = ОбъемыЗаготовкиНеДревесины.КодСубъектаРФ) WHERE (((Договоры.КодВидПраваПользования)='{0}') and ((Договоры.КодСубъектаРФ)=?){1});"
                ' Counts contracts and sums their SqrAll area for one right-of-use code from
                ' Договоры alone, so contracts with no harvest rows are counted as well.
                Dim strSQL_3 = "SELECT Count(Договоры.НомерДоговора) AS [Count-НомерДоговора], Sum(Договоры.SqrAll) AS [Sum-SqrAll]" +
                                        "  FROM Договоры" +
                                        "  WHERE (((Договоры.КодВидПраваПользования)='{0}') and ((Договоры.КодСубъектаРФ)=?){1});"

                connection.Open()

                'Определяем заголовки
                strSQL = "SELECT Словарь_СубъектовРФ.НаименованиеСубъектаРФ, с_Вход.Год, с_Вход.Период " +
                                        " FROM (с_Вход INNER JOIN Словарь_СубъектовРФ ON с_Вход.КодСубъектаРФ = Словарь_СубъектовРФ.КодСубъектаРФ) INNER JOIN Сп_ПериодОтчёта ON с_Вход.Период = Сп_ПериодОтчёта.КодПериодаОтчёта;"
                Dim myCommandHeader As New System.Data.OleDb.OleDbCommand(strSQL, connection)
                Dim myReaderHeader As System.Data.OleDb.OleDbDataReader = myCommandHeader.ExecuteReader()
                ' Only the last row read is kept. Период 2 gives 1 January of the following year
                ' and any other period gives 1 July of the same year, so Год N with Период 2 gives
                ' "01.01." followed by N+1, and with Период 1 gives "01.07." followed by N.
                While myReaderHeader.Read = True
                    If myReaderHeader(2) = 2 Then
                        dateD = "01.01." & (Val(myReaderHeader(1)) + 1)
                    Else
                        dateD = "01.07." & myReaderHeader(1)
                    End If
                    headerD = myReaderHeader(0)
                End While
                myReaderHeader.Close()

                ' With a forestry chosen, every forestry name joined to с_Вход is appended to the
                ' heading, each followed by " лесничество".
                If codeLes <> "*" Then
                    strSQL = "SELECT Словарь_Лесничеств.НаименованиеЛесничества " +
                                    " FROM Словарь_Лесничеств INNER JOIN с_Вход ON (Словарь_Лесничеств.КодЛесничества = с_Вход.КодЛесничества) AND (Словарь_Лесничеств.КодСубъектаРФ = с_Вход.КодСубъектаРФ);"
                    myCommandHeader = New System.Data.OleDb.OleDbCommand(strSQL, connection)
                    myReaderHeader = myCommandHeader.ExecuteReader()
                    While myReaderHeader.Read = True
                        headerD &= " " & myReaderHeader(0) & " лесничество"
                    End While
                    myReaderHeader.Close()
                End If
                Dim nameOfSubject As String = ""

                strSQL = "SELECT Словарь_СубъектовРФ.НаименованиеСубъектаКратко FROM Словарь_СубъектовРФ WHERE (((Словарь_СубъектовРФ.КодСубъектаРФ)=?));"

                myCommandHeader = New System.Data.OleDb.OleDbCommand(strSQL, connection)
                ' A Nothing codeSub is sent as an empty string, which matches no subject, so
                ' nameOfSubject then stays empty.
                myCommandHeader.Parameters.AddWithValue("@codeSub", If(codeSub, ""))
                myReaderHeader = myCommandHeader.ExecuteReader()
                While myReaderHeader.Read = True
                    nameOfSubject = myReaderHeader(0)
                End While
                myReaderHeader.Close()
                Dim resOutFile As String
                ' The whole-subject file is named after the subject's short name, while a forestry
                ' file uses the codes, so codeSub "50" with codeLes "3" ends the name in
                ' "_50_3.xlsx".
                If codeLes = "*" Then
                    resOutFile = pathResult & "\" & nameOfSubject & "_Форма 6-ОИП_Свод_" & dateD & ".xlsx"
                Else
                    resOutFile = pathResult & "\Форма 6-ОИП_Свод_" & dateD & "_" & codeSub & "_" & codeLes & ".xlsx"
                End If

                ' An earlier report with the same name is deleted first; if Kill fails, the error
                ' goes to the handler below.
                If Dir(resOutFile) <> "" Then Kill(resOutFile)

                If codeLes = "*" Then
                    strSQL = "SELECT Договоры.КодСубъектаРФ, Договоры.КодЛесничества, Договоры.НомерДоговора, Договоры.ДатаДоговора, Словарь_СубъектовРФ.НаименованиеСубъектаРФ " +
                                                                    " FROM Договоры INNER JOIN Словарь_СубъектовРФ ON Договоры.КодСубъектаРФ = Словарь_СубъектовРФ.КодСубъектаРФ " +
                                                                    " WHERE (((Договоры.КодСубъектаРФ)=?));"
                Else
                    strSQL = "SELECT Договоры.КодСубъектаРФ, Договоры.КодЛесничества, Договоры.НомерДоговора, Договоры.ДатаДоговора, Словарь_СубъектовРФ.НаименованиеСубъектаРФ " +
                                            " FROM Договоры INNER JOIN Словарь_СубъектовРФ ON Договоры.КодСубъектаРФ = Словарь_СубъектовРФ.КодСубъектаРФ " +
                                            " WHERE (((Договоры.КодСубъектаРФ)=?) and ((Договоры.КодЛесничества)=?));"
                End If
                ' This query is used only to count matching contracts; when cntDatas stays 0,
                ' Excel is never started and only "Нет данных!!!" is shown.
                Dim myCommand As New System.Data.OleDb.OleDbCommand(strSQL, connection)
                myCommand.Parameters.AddWithValue("@codeSub", If(codeSub, ""))
                If codeLes <> "*" Then myCommand.Parameters.AddWithValue("@codeLes", If(codeLes, ""))
                Dim myReader As System.Data.OleDb.OleDbDataReader = myCommand.ExecuteReader()
                cntDatas = 0
                While myReader.Read = True
                    cntDatas += 1
                End While
                myReader.Close()

                If cntDatas <> 0 Then

                    'открываем файл книги Excel
                    excel_current = CreateObject("Excel.Application")
                    For i = 0 To fileTemplates.Count - 1
                        file = path & "\Шаблоны\" & fileTemplates(i) & ".xlsx"
                        myWB = excel_current.Workbooks.Open(filename:=file)
                        For j = 0 To DBSheets.Count - 1
                            myWS = excel_current.ActiveWorkbook.Sheets(DBSheets(j))
                            myWS.select
                            L_Выполнение_ПБ.Show()
                            L_Выполнение_ПБ.LabelFile.Text = "Заполнение файла " + fileTemplates(i)
                            ' Only the first sheet, Аренда, receives the date in C9 and the
                            ' heading in A5.
                            If j = 0 Then
                                myWS.cells(9, 3).value = dateD
                                myWS.cells(5, 1).value = headerD
                            End If
                            ' j + 1 becomes the right-of-use code {0}, so Аренда gets code 1, ПБП
                            ' 2 and БП 3; sLes fills both {1} places.
                            strSQL = String.Format(strSQL_1, j + 1, sLes)
                            myCommand = New System.Data.OleDb.OleDbCommand(strSQL, connection)
                            ' OleDb binds "?" markers by position, so values must be added in text
                            ' order: codeSub then codeLes for the first union part, then the same
                            ' pair for the second.
                            For n = 1 To 2 ' once for each part of the union
                                myCommand.Parameters.AddWithValue("@codeSub", If(codeSub, ""))
                                If codeLes <> "*" Then myCommand.Parameters.AddWithValue("@codeLes", If(codeLes, ""))
                            Next
                            myReader = myCommand.ExecuteReader()
                            While myReader.Read = True
                                ' Each result row is checked against the 44 code cells in column 3
                                ' starting at NStart(j); on ПБП, a row with code 21 is written
                                ' wherever column 3 holds 21 between rows 5 and 48, into columns 4
                                ' to 9. Cells that hold "х" are left as they are.
                                For k = 0 To 43
                                    If myReader(0) = myWS.cells(NStart(j) + k, 3).value Then

                                        For i_dat = 0 To 5
                                            If myWS.cells(NStart(j) + k, 4 + i_dat).value <> "х" Then
                                                myWS.cells(NStart(j) + k, 4 + i_dat).value = myReader(i_dat + 1)
                                            End If
                                        Next
                                    End If
                                Next
                            End While
                            myReader.Close()
                            strSQL = String.Format(strSQL_2, j + 1, sLes)
                            myCommand = New System.Data.OleDb.OleDbCommand(strSQL, connection)
                            myCommand.Parameters.AddWithValue("@codeSub", If(codeSub, ""))
                            If codeLes <> "*" Then myCommand.Parameters.AddWithValue("@codeLes", If(codeLes, ""))
                            myReader = myCommand.ExecuteReader()
                            While myReader.Read = True
                                ' The last row of the block, NStart(j) + 43, takes this sum in
                                ' column 9; it is written after the matching loop, so it replaces
                                ' whatever that loop put there.
                                myWS.cells(NStart(j) + 43, 9).value = myReader(0)
                            End While
                            myReader.Close()

                            strSQL = String.Format(strSQL_3, j + 1, sLes)
                            myCommand = New System.Data.OleDb.OleDbCommand(strSQL, connection)
                            myCommand.Parameters.AddWithValue("@codeSub", If(codeSub, ""))
                            If codeLes <> "*" Then myCommand.Parameters.AddWithValue("@codeLes", If(codeLes, ""))
                            myReader = myCommand.ExecuteReader()
                            While myReader.Read = True
                                ' Contract count and total area go to columns 4 and 5 of the same
                                ' last row, again replacing values from the matching loop.
                                myWS.cells(NStart(j) + 43, 4).value = myReader(0)
                                myWS.cells(NStart(j) + 43, 5).value = myReader(1)
                            End While
                            myReader.Close()
                            ' Selecting A1 before moving on means each sheet is saved with A1 as
                            ' its active cell.
                            myWS.cells(1, 1).select()
                            myWS = Nothing
                        Next j

                        ' The first sheet is made active before saving, so the saved file opens on
                        ' Аренда.
                        excel_current.ActiveWorkbook.Sheets(DBSheets(0)).select()
                        L_Выполнение_ПБ.LabelFile.Text = "Сохранение файла Форма 6-ОИП_Свод_" + dateD + "_" + codeSub + ".xlsx"
                        If Dir(resOutFile) <> "" Then Kill(resOutFile)
                        ' SaveAs writes the filled workbook to resOutFile, so the template on disk
                        ' is unchanged; close(False) then closes it without asking to save again.
                        excel_current.ActiveWorkbook.SaveAs(resOutFile)
                        excel_current.ActiveWorkbook.close(False)
                        myWB = Nothing
                    Next i
                    ' Excel is quit only after every template has been saved and closed.
                    excel_current.quit()
                    excel_current = Nothing

                    connection.Close()
                    L_Выполнение_ПБ.Close()

                    MsgBox("Отчёт по договору сохранён в папку " & pathResult)
                Else
                    MsgBox("Нет данных!!!")
                End If


            Catch ex As Exception
                ' Runtime error 55 is the Visual Basic "file already open" error.
                If Err.Number = 55 Then
                    MsgBox("Файл с именем Отчёт_по_договору.xlsx открыт. Закройте файл и повторите операцию.")
                Else
                    MsgBox(Err.Number & ": " & ex.Message)
                    ' Any other error is shown with its number, and then KillKillEXCEL is called.
                    Call KillKillEXCEL()
                End If
                ' The connection and the progress form are closed on the error path as well as on
                ' the success path above.
                connection.Close()
                L_Выполнение_ПБ.Close()
            End Try
        End Using


    End Sub

End Module
