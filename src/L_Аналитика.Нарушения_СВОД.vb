' Builds the consolidated violations report for one use-right kind (Num) as an Excel workbook
' filled from an Excel template, one row per forestry plus a totals row. Flow: the template check,
' then a row-count query to see that contracts of that kind exist, then the period and subject
' header read from с_Вход. A single late-bound Excel instance then opens each template, fills the
' header cells and per-forestry aggregates, and saves a copy under a dated output folder. Query
' results reach the sheet through CFRXLOut. A separate count of the same query fixes where the
' totals row, grid and signature go.
Imports System.Data.OleDb

Partial Module L_Аналитика

    Public Sub L_Нарушения_СВОД(Num As String)
        Dim selectString As String = ""
        ' The Using block disposes the connection on every exit path, including the early Exit Sub
        ' when a template is missing, before the connection was ever opened.
        Using conn = New OleDbConnection(String.Format(strConnBD, strBD))
            ' Declared outside Try as a late-bound Object so the Catch can still reach it and quit
            ' Excel; it stays Nothing until the data checks pass.
            Dim objXL = Nothing
            Try
                ' i is the first sheet row that receives data (9) and is reset per workbook; iStr
                ' is reused as a row counter by several queries.
                Dim i As Integer = 9, iStr As Integer = 0
                ' The process working directory, not necessarily the executable's folder; Шаблоны
                ' and Выходные_документы are both resolved under it.
                Dim expfile As String = System.IO.Directory.GetCurrentDirectory

                Dim Period As String = ""
                Dim SubjectName As String = ""

                L_СозданиеПапки_ПодПапки()

                Dim fileExcel1, fileDir As String
                Dim myCommand3 As OleDbCommand
                Dim myReader3, myReader4 As OleDbDataReader
                Dim fileExcel As String

                ' Template base names, each expected as <name>.xlsx in Шаблоны. The last 13
                ' characters of every name are dropped when naming the output, so each entry must
                ' end in a 13-character suffix such as "_СВОД_субъект".
                Dim lstDoc As New List(Of String) From {"7_Ответственность за нарушения_СВОД_субъект"}
                ' Sheet names filled in every opened template; each template must contain all of
                ' them or the sheet lookup fails and the Catch runs.
                Dim lstRazdel As New List(Of String) From {"Нарушения_СВОД_субъект"}


                ' All templates are checked before the database or Excel is touched, so a missing
                ' file exits with nothing to clean up.
                For iDoc = 0 To lstDoc.Count - 1
                    fileExcel1 = expfile & "\Шаблоны\" & lstDoc.Item(iDoc) & ".xlsx"
                    ' Dir returns an empty string when the path does not exist.
                    If Dir(fileExcel1) = "" Then
                        MsgBox("В текущей директории не найден файл шаблона " & lstDoc.Item(iDoc) & ".xlsx")
                        Exit Sub
                    End If
                Next

                conn.Open()

                ' Existence test only: it counts contracts whose use-right code equals Num, with
                ' single quotes doubled so Num stays inside the SQL string literal.
                selectString = "SELECT distinct Договоры.КодВидПраваПользования, Сп_ВидПраваПользования.ВидПраваПользования " &
                                " FROM Договоры INNER JOIN Сп_ВидПраваПользования ON Договоры.КодВидПраваПользования = Сп_ВидПраваПользования.КодВидПраваПользования " &
                                "  WHERE Договоры.КодВидПраваПользования='" & Replace(Num, "'", "''") & "'"
                myCommand3 = New OleDbCommand(selectString, conn)
                myReader3 = myCommand3.ExecuteReader()
                iStr = 0
                While myReader3.Read
                    iStr = iStr + 1
                End While
                myReader3.Close()

                ' Zero matching contracts means no report; the user gets "Нет данных!!!" and Excel
                ' is never started.
                If iStr <> 0 Then

                    ' No WHERE clause, so every row of с_Вход is joined; the loop below keeps the
                    ' values of whichever row comes last.
                    selectString = "SELECT Словарь_СубъектовРФ.НаименованиеСубъектаРФ, с_Вход.Год, Сп_ПериодОтчёта.Наименование " &
                        " FROM (с_Вход INNER JOIN Словарь_СубъектовРФ ON с_Вход.КодСубъектаРФ = Словарь_СубъектовРФ.КодСубъектаРФ) INNER JOIN Сп_ПериодОтчёта ON с_Вход.Период = Сп_ПериодОтчёта.КодПериодаОтчёта;"
                    myCommand3 = New OleDbCommand(selectString, conn)
                    myReader3 = myCommand3.ExecuteReader()
                    ' Only the last row read is kept. If the table is empty, Period and SubjectName stay
                    ' "" and cells B3 and B4 come out blank.
                    While myReader3.Read
                        ' Column 2 is the period name and column 1 the year, giving a header such
                        ' as "за 1 квартал 2018 года".
                        Period = "за " & myReader3.Item(2) & " " & myReader3.Item(1) & " года"
                        ' Column 0 is the subject name, which goes to B4.
                        SubjectName = myReader3.Item(0)
                    End While
                    myReader3.Close()

                    ' A single Excel instance serves every template. It is quit after all files
                    ' are saved, or in the Catch on error 55.
                    objXL = CreateObject("Excel.Application")
                    ' One pass per template; each pass produces its own output file.
                    For I_lstDoc = 0 To lstDoc.Count - 1
                        fileExcel1 = expfile & "\Шаблоны\" & lstDoc.Item(I_lstDoc) & ".xlsx"
                        ' The date folder is built without zero padding, so a run on 5 March 2018
                        ' writes to ...\Выходные_документы\2018_3_5.
                        fileDir = expfile & "\Выходные_документы\" & Year(Now) & "_" & Month(Now) & "_" & Microsoft.VisualBasic.Day(Now)

                        ' Num "1" and "2" pick the аренда and ПБП prefixes; any other code falls
                        ' through to БП.
                        If Num = "1" Then ' Аренда
                            ' Worked name: "7_Ответственность за нарушения_СВОД_субъект" minus its
                            ' last 13 characters gives "7_Ответственность за нарушения", so the
                            ' file becomes 6-ОИП_аренда_7_Ответственность за нарушения.xlsx.
                            fileExcel = fileDir & "\6-ОИП_аренда_" & Left(lstDoc.Item(I_lstDoc), Len(lstDoc.Item(I_lstDoc)) - 13) & ".xlsx"
                        ElseIf Num = "2" Then ' ПБП
                            fileExcel = fileDir & "\6-ОИП_ПБП_" & Left(lstDoc.Item(I_lstDoc), Len(lstDoc.Item(I_lstDoc)) - 13) & ".xlsx"
                        Else
                            fileExcel = fileDir & "\6-ОИП_БП_" & Left(lstDoc.Item(I_lstDoc), Len(lstDoc.Item(I_lstDoc)) - 13) & ".xlsx"
                        End If

                        ' A previous output of the same day is deleted first so SaveAs writes to a
                        ' free path; if that file is held open the delete raises an error that the
                        ' Catch reports.
                        If Dir(fileExcel) <> "" Then Kill(fileExcel)

                        ' Same query as the existence test; here each returned row (one per
                        ' distinct kind name for this code) drives one fill of the template.
                        selectString = "SELECT distinct Договоры.КодВидПраваПользования, Сп_ВидПраваПользования.ВидПраваПользования " &
                                        " FROM Договоры INNER JOIN Сп_ВидПраваПользования ON Договоры.КодВидПраваПользования = Сп_ВидПраваПользования.КодВидПраваПользования " &
                                      "  WHERE Договоры.КодВидПраваПользования='" & Replace(Num, "'", "''") & "'"
                        myCommand3 = New OleDbCommand(selectString, conn)
                        myReader3 = myCommand3.ExecuteReader()
                        While myReader3.Read

                            ' Row pointer back to 9 so every workbook starts its data block at the
                            ' same row.
                            i = 9
                            ' Opening the template makes it the active workbook; the sheet lookup,
                            ' SaveAs and close below all go through ActiveWorkbook and rely on
                            ' that.
                            myWB = objXL.Workbooks.Open(filename:=fileExcel1)

                            For i_lst = 0 To lstRazdel.Count - 1
                                myWS = objXL.ActiveWorkbook.Sheets(lstRazdel(i_lst))

                                ' B2 gets the use-right kind name from the current row; B3 and B4
                                ' take the header values read earlier.
                                myWS.cells(2, 2).value = myReader3.Item(1)
                                myWS.cells(3, 2).value = Period ' за 1 квартал 2018 года
                                myWS.cells(4, 2).value = SubjectName

                                ' One row per forestry that has at least one contract of kind Num.
                                ' Each violation code 010–200 gets a pair of columns: volume then
                                ' damage sum, or a literal 'X' where only damage applies. The LEFT
                                ' JOIN keeps contracts without violations, whose IIf tests fail
                                ' and add 0, so such forestries still appear with zeros. Twenty
                                ' codes times two columns plus the name gives the 41 columns
                                ' formatted below.
                                selectString = " SELECT Словарь_Лесничеств.НаименованиеЛесничества, " &
                                               "'X' AS 0101, " &
                                               "Sum(IIf([КодВидыНарушений]='010',[СуммаНачисленногоУщерба],0)) AS 0102, " &
                                               "'X' AS 0201, " &
                                               "Sum(IIf([КодВидыНарушений]='020',[СуммаНачисленногоУщерба],0)) AS 0202, " &
                                               "'X' AS 0301, " &
                                               "Sum(IIf([КодВидыНарушений]='030',[СуммаНачисленногоУщерба],0)) AS 0302, " &
                                               "Sum(IIf([КодВидыНарушений]='040',[ОбъемНарушения],0)) AS 0401, " &
                                               "Sum(IIf([КодВидыНарушений]='040',[СуммаНачисленногоУщерба],0)) AS 0402, " &
                                               "Sum(IIf([КодВидыНарушений]='050',[ОбъемНарушения],0)) AS 0501, " &
                                               "Sum(IIf([КодВидыНарушений]='050',[СуммаНачисленногоУщерба],0)) AS 0502, " &
                                               "Sum(IIf([КодВидыНарушений]='060',[ОбъемНарушения],0)) AS 0601, " &
                                               "Sum(IIf([КодВидыНарушений]='060',[СуммаНачисленногоУщерба],0)) AS 0602, " &
                                               "'X' AS 0701, " &
                                               "Sum(IIf([КодВидыНарушений]='070',[СуммаНачисленногоУщерба],0)) AS 0702, " &
                                               "Sum(IIf([КодВидыНарушений]='080',[ОбъемНарушения],0)) AS 0801, " &
                                               "Sum(IIf([КодВидыНарушений]='080',[СуммаНачисленногоУщерба],0)) AS 0802, " &
                                               "Sum(IIf([КодВидыНарушений]='090',[ОбъемНарушения],0)) AS 0901, " &
                                               "Sum(IIf([КодВидыНарушений]='090',[СуммаНачисленногоУщерба],0)) AS 0902, " &
                                               "Sum(IIf([КодВидыНарушений]='100',[ОбъемНарушения],0)) AS 1001, " &
                                               "Sum(IIf([КодВидыНарушений]='100',[СуммаНачисленногоУщерба],0)) AS 1002, " &
                                               "Sum(IIf([КодВидыНарушений]='110',[ОбъемНарушения],0)) AS 1101, " &
                                               "Sum(IIf([КодВидыНарушений]='110',[СуммаНачисленногоУщерба],0)) AS 1102, " &
                                               "Sum(IIf([КодВидыНарушений]='120',[ОбъемНарушения],0)) AS 1201, " &
                                               "Sum(IIf([КодВидыНарушений]='120',[СуммаНачисленногоУщерба],0)) AS 1202, " &
                                               "Sum(IIf([КодВидыНарушений]='130',[ОбъемНарушения],0)) AS 1301, " &
                                               "Sum(IIf([КодВидыНарушений]='130',[СуммаНачисленногоУщерба],0)) AS 1302, " &
                                               "Sum(IIf([КодВидыНарушений]='140',[ОбъемНарушения],0)) AS 1401, " &
                                               "Sum(IIf([КодВидыНарушений]='140',[СуммаНачисленногоУщерба],0)) AS 1402, " &
                                               "Sum(IIf([КодВидыНарушений]='150',[ОбъемНарушения],0)) AS 1501, " &
                                               "Sum(IIf([КодВидыНарушений]='150',[СуммаНачисленногоУщерба],0)) AS 1502, " &
                                               "Sum(IIf([КодВидыНарушений]='160',[ОбъемНарушения],0)) AS 1601, " &
                                               "Sum(IIf([КодВидыНарушений]='160',[СуммаНачисленногоУщерба],0)) AS 1602, " &
                                               "'X' AS 1701, " &
                                               "Sum(IIf([КодВидыНарушений]='170',[СуммаНачисленногоУщерба],0)) AS 1702, " &
                                               "'X' AS 1801, " &
                                               "Sum(IIf([КодВидыНарушений]='180',[СуммаНачисленногоУщерба],0)) AS 1802, " &
                                               "'X' AS 1901, " &
                                               "Sum(IIf([КодВидыНарушений]='190',[СуммаНачисленногоУщерба],0)) AS 1902, " &
                                               "'X' AS 2001, " &
                                               "Sum(IIf([КодВидыНарушений]='200',[СуммаНачисленногоУщерба],0)) AS 2002 " &
                                               " FROM РеестрЛесопользователей INNER JOIN ((Словарь_Лесничеств INNER JOIN (Договоры INNER JOIN Сп_ВидПраваПользования ON Договоры.КодВидПраваПользования = Сп_ВидПраваПользования.КодВидПраваПользования) ON (Словарь_Лесничеств.КодЛесничества = Договоры.КодЛесничества) AND (Словарь_Лесничеств.КодСубъектаРФ = Договоры.КодСубъектаРФ)) LEFT JOIN Нарушения ON (Договоры.ДатаДоговора = Нарушения.ДатаДоговора) AND (Договоры.НомерДоговора = Нарушения.НомерДоговора) AND (Договоры.КодЛесничества = Нарушения.КодЛесничества) AND (Договоры.КодСубъектаРФ = Нарушения.КодСубъектаРФ)) ON РеестрЛесопользователей.Id_LP = Договоры.Id_LP  " &
                                               " WHERE(((Сп_ВидПраваПользования.КодВидПраваПользования) = '" & Replace(Num, "'", "''") & "')) GROUP BY Словарь_Лесничеств.НаименованиеЛесничества; "
                                ' Progress form text shows the shortened document name and, on a
                                ' new line, the kind name.
                                L_Выполнение_ПБ.Show()
                                L_Выполнение_ПБ.LabelFile.Text = "Заполнение файла " & Left(lstDoc.Item(I_lstDoc), Len(lstDoc.Item(I_lstDoc)) - 13) & vbCrLf & myReader3.Item(1)

                                ' The per-forestry result goes to the sheet starting at row i,
                                ' column 1.
                                CFRXLOut(myWS, selectString, i, 1)

                                ' The same query is run again only to count its rows, since
                                ' nothing returned from CFRXLOut is used to locate the end of the
                                ' data block.
                                myCommand3 = New OleDbCommand(selectString, conn)
                                myReader4 = myCommand3.ExecuteReader()
                                iStr = 0
                                While myReader4.Read
                                    iStr = iStr + 1
                                End While
                                myReader4.Close()

                                ' Same columns and joins as the per-forestry query, but grouped by
                                ' the constant 'Итого ', so all forestries collapse into a single
                                ' totals row labelled "Итого ".
                                selectString = " SELECT 'Итого ' as НаименованиеЛесничества, " &
                                               "'X' AS 0101, " &
                                               "Sum(IIf([КодВидыНарушений]='010',[СуммаНачисленногоУщерба],0)) AS 0102, " &
                                               "'X' AS 0201, " &
                                               "Sum(IIf([КодВидыНарушений]='020',[СуммаНачисленногоУщерба],0)) AS 0202, " &
                                               "'X' AS 0301, " &
                                               "Sum(IIf([КодВидыНарушений]='030',[СуммаНачисленногоУщерба],0)) AS 0302, " &
                                               "Sum(IIf([КодВидыНарушений]='040',[ОбъемНарушения],0)) AS 0401, " &
                                               "Sum(IIf([КодВидыНарушений]='040',[СуммаНачисленногоУщерба],0)) AS 0402, " &
                                               "Sum(IIf([КодВидыНарушений]='050',[ОбъемНарушения],0)) AS 0501, " &
                                               "Sum(IIf([КодВидыНарушений]='050',[СуммаНачисленногоУщерба],0)) AS 0502, " &
                                               "Sum(IIf([КодВидыНарушений]='060',[ОбъемНарушения],0)) AS 0601, " &
                                               "Sum(IIf([КодВидыНарушений]='060',[СуммаНачисленногоУщерба],0)) AS 0602, " &
                                               "'X' AS 0701, " &
                                               "Sum(IIf([КодВидыНарушений]='070',[СуммаНачисленногоУщерба],0)) AS 0702, " &
                                               "Sum(IIf([КодВидыНарушений]='080',[ОбъемНарушения],0)) AS 0801, " &
                                               "Sum(IIf([КодВидыНарушений]='080',[СуммаНачисленногоУщерба],0)) AS 0802, " &
                                               "Sum(IIf([КодВидыНарушений]='090',[ОбъемНарушения],0)) AS 0901, " &
                                               "Sum(IIf([КодВидыНарушений]='090',[СуммаНачисленногоУщерба],0)) AS 0902, " &
                                               "Sum(IIf([КодВидыНарушений]='100',[ОбъемНарушения],0)) AS 1001, " &
                                               "Sum(IIf([КодВидыНарушений]='100',[СуммаНачисленногоУщерба],0)) AS 1002, " &
                                               "Sum(IIf([КодВидыНарушений]='110',[ОбъемНарушения],0)) AS 1101, " &
                                               "Sum(IIf([КодВидыНарушений]='110',[СуммаНачисленногоУщерба],0)) AS 1102, " &
                                               "Sum(IIf([КодВидыНарушений]='120',[ОбъемНарушения],0)) AS 1201, " &
                                               "Sum(IIf([КодВидыНарушений]='120',[СуммаНачисленногоУщерба],0)) AS 1202, " &
                                               "Sum(IIf([КодВидыНарушений]='130',[ОбъемНарушения],0)) AS 1301, " &
                                               "Sum(IIf([КодВидыНарушений]='130',[СуммаНачисленногоУщерба],0)) AS 1302, " &
                                               "Sum(IIf([КодВидыНарушений]='140',[ОбъемНарушения],0)) AS 1401, " &
                                               "Sum(IIf([КодВидыНарушений]='140',[СуммаНачисленногоУщерба],0)) AS 1402, " &
                                               "Sum(IIf([КодВидыНарушений]='150',[ОбъемНарушения],0)) AS 1501, " &
                                               "Sum(IIf([КодВидыНарушений]='150',[СуммаНачисленногоУщерба],0)) AS 1502, " &
                                               "Sum(IIf([КодВидыНарушений]='160',[ОбъемНарушения],0)) AS 1601, " &
                                               "Sum(IIf([КодВидыНарушений]='160',[СуммаНачисленногоУщерба],0)) AS 1602, " &
                                               "'X' AS 1701, " &
                                               "Sum(IIf([КодВидыНарушений]='170',[СуммаНачисленногоУщерба],0)) AS 1702, " &
                                               "'X' AS 1801, " &
                                               "Sum(IIf([КодВидыНарушений]='180',[СуммаНачисленногоУщерба],0)) AS 1802, " &
                                               "'X' AS 1901, " &
                                               "Sum(IIf([КодВидыНарушений]='190',[СуммаНачисленногоУщерба],0)) AS 1902, " &
                                               "'X' AS 2001, " &
                                               "Sum(IIf([КодВидыНарушений]='200',[СуммаНачисленногоУщерба],0)) AS 2002 " &
                                               " FROM РеестрЛесопользователей INNER JOIN ((Словарь_Лесничеств INNER JOIN (Договоры INNER JOIN Сп_ВидПраваПользования ON Договоры.КодВидПраваПользования = Сп_ВидПраваПользования.КодВидПраваПользования) ON (Словарь_Лесничеств.КодЛесничества = Договоры.КодЛесничества) AND (Словарь_Лесничеств.КодСубъектаРФ = Договоры.КодСубъектаРФ)) LEFT JOIN Нарушения ON (Договоры.ДатаДоговора = Нарушения.ДатаДоговора) AND (Договоры.НомерДоговора = Нарушения.НомерДоговора) AND (Договоры.КодЛесничества = Нарушения.КодЛесничества) AND (Договоры.КодСубъектаРФ = Нарушения.КодСубъектаРФ)) ON РеестрЛесопользователей.Id_LP = Договоры.Id_LP  " &
                                               " WHERE(((Сп_ВидПраваПользования.КодВидПраваПользования) = '" & Replace(Num, "'", "''") & "')) GROUP BY 'Итого '; "
                                ' Totals land directly below the data: with 3 forestries in rows
                                ' 9–11, iStr is 3 and the totals go to row 12.
                                CFRXLOut(myWS, selectString, i + iStr, 1)

                                ФорматированиеФайла(myWS, (i + iStr), 41)

                                СтрокаЖирно(myWS, (i + iStr), 1, 41)
                                ' The grid spans from row 9 down to the totals row across 41
                                ' columns, and is drawn only when at least one forestry row was
                                ' found.
                                If iStr <> 0 Then
                                    Сетка(myWS, 9, 1, (i + iStr), 41)
                                End If
                                ' The signature block starts two rows below the totals, at column
                                ' 36; with totals on row 12 it starts on row 14.
                                L_Подпись(myWS, (i + iStr + 2), 36)

                                ' Leaves A1 selected so the saved file opens at the top of the
                                ' sheet.
                                myWS.cells(1, 1).select
                                myWS = Nothing
                            Next
                            L_Выполнение_ПБ.LabelFile.Text = "Сохранение файла " & Left(lstDoc.Item(I_lstDoc), Len(lstDoc.Item(I_lstDoc)) - 13) & vbCrLf & myReader3.Item(1)

                            ' SaveAs writes the filled workbook to the output path; the template
                            ' file itself is not overwritten.
                            objXL.ActiveWorkbook.SaveAs(fileExcel)
                            ' Closing with False skips a save prompt, since the data is already
                            ' written by SaveAs.
                            objXL.ActiveWorkbook.close(False)
                            myWB = Nothing

                        End While
                        ' The reader must be closed before the next template pass reuses the
                        ' connection for a new reader.
                        myReader3.Close()
                    Next

                    ' Excel is quit once, after every template has been saved.
                    objXL.quit
                    objXL = Nothing

                    ' Explicit close before the messages; the Using block would also dispose the
                    ' connection.
                    conn.Close()
                    L_Выполнение_ПБ.Close()
                    ' The folder in the message is recomputed from the current date rather than
                    ' taken from fileDir.
                    MsgBox("Файлы сохранены в папку \Выходные_документы\" & Year(Now) & "_" & Month(Now) & "_" & Microsoft.VisualBasic.Day(Now) & "\")
                Else
                    MsgBox("Нет данных!!!")
                End If

            Catch ex As Exception
                ' Err.Number is filled from the caught exception; code 55 gets its own message and
                ' only a quit of the Excel instance, if one was started.
                If Err.Number = 55 Then
                    MsgBox("Файл с именем 6-ОИП_Договоры_7_Нарушения.xlsx открыт. Закройте файл и повторите операцию.")
                    If objXL IsNot Nothing Then objXL.quit
                Else
                    ' Any other error shows its number and message, then hands Excel cleanup to
                    ' KillKillEXCEL.
                    MsgBox(Err.Number & ": " & ex.Message)
                    KillKillEXCEL()
                End If
                ' Closing an OleDbConnection that is already closed or never opened does nothing,
                ' so this is reached on any error path.
                conn.Close()
            End Try
        End Using
    End Sub

End Module
