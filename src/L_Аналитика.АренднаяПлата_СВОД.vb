' Builds a summary Excel report of planned and actual rent, split into federal and regional budget
' shares, for contracts of the use-right code passed in Num. It first checks that the template is
' present and deletes any earlier output for that code. It then counts matching contracts, reads
' the period and subject headings, and drives Excel through late binding. For each template and
' sheet it writes the per-forestry rows, a totals row, formatting and a signature. It saves the
' workbook under a dated folder, and errors end in a message box.
Imports System.Data.OleDb
Partial Module L_Аналитика
    Sub L_АренднаяПлата_СВОД(ByVal Num As Integer)
        Dim str1 As String = ""
        Using cnFedBud As New OleDbConnection(String.Format(strConnBD, strBD))
            Try
                ' Data rows start at row 10 in column 1, below the title rows 2–4 filled further
                ' down; the grid drawn later also starts at row 10.
                Dim nRow As Integer = 10
                Dim nCol As Integer = 1
                Dim CountPodr As Integer = 0
                Dim p As String = IO.Directory.GetCurrentDirectory
                Dim myXLMain As Object
                Dim chapter As String = ""
                Dim yearText As String = ""
                Call L_СозданиеПапки_ПодПапки()
                Dim wbfile As String
                ' Templates are paired by index only with the output naming; the sheet titles in
                ' the next list are looped separately inside each workbook.
                Dim ArrayWbFile_1 As New List(Of String) From {"5_Арендная плата на текущий год_СВОД_субъект"} 'формы
                Dim ArrayChapterName_1 As New List(Of String) From {"Арендная плата_СВОД_субъект"}    'заголовки на активных листах
                '****************проверка наличия всех шаблонов в локальной папке**************************** 
                For i As Integer = 0 To ArrayWbFile_1.Count - 1
                    ' Dir returns an empty string when no file matches, so the run stops before
                    ' any database or Excel work if a template is absent.
                    wbfile = p & "\Шаблоны\" & ArrayWbFile_1(i) & ".xlsx"
                    If Dir(wbfile) = "" Then
                        MsgBox("В текущей директории не найден файл шаблона " & ArrayWbFile_1(i) & ".xlsx")
                        Exit Sub
                    End If
                Next
                ' The folder name is year_month_day taken from Now, with no zero padding. The
                ' closing message rebuilds the same path.
                Dim pathFiles As String = p & "\Выходные_документы\" & Year(Now) & "_" & Month(Now) & "_" & Microsoft.VisualBasic.Day(Now)
                'проверим наличие файла, если есть, то удаляем его
                Select Case Num
                    Case "1"
                        If Dir(pathFiles & "\6-ОИП_аренда_5_Арендная плата на текущий год.xlsx") <> "" Then
                            Kill(pathFiles & "\6-ОИП_аренда_5_Арендная плата на текущий год.xlsx")
                        End If
                    Case "2"
                        If Dir(pathFiles & "\6-ОИП_ПБП_5_Арендная плата на текущий год.xlsx") <> "" Then
                            Kill(pathFiles & "\6-ОИП_ПБП_5_Арендная плата на текущий год.xlsx")
                        End If
                    Case Else
                        If Dir(pathFiles & "\6-ОИП_БП_5_Арендная плата на текущий год.xlsx") <> "" Then
                            Kill(pathFiles & "\6-ОИП_БП_5_Арендная плата на текущий год.xlsx")
                        End If
                End Select
                cnFedBud.Open()
                ' Num is concatenated straight into the SQL. This query only tests whether any
                ' contract carries the use-right code. Its rows are counted and then discarded.
                str1 = "SELECT distinct Договоры.КодВидПраваПользования, Сп_ВидПраваПользования.ВидПраваПользования " & _
                " FROM Договоры INNER JOIN Сп_ВидПраваПользования ON Договоры.КодВидПраваПользования = Сп_ВидПраваПользования.КодВидПраваПользования  " & _
                " WHERE Договоры.КодВидПраваПользования='" & Num & "'"
                Dim cmdBud4 As New OleDbCommand(str1, cnFedBud)
                Dim drBud4 As OleDbDataReader = cmdBud4.ExecuteReader
                Dim lenChapterDrBud4 As Integer = 0
                Do While drBud4.Read
                    lenChapterDrBud4 = lenChapterDrBud4 + 1
                Loop
                drBud4.Close()
                If lenChapterDrBud4 <> 0 Then 'проверяем попали ли данные в запрос
                    ' Reads the subject and the reporting period used for the title rows.
                    str1 = "SELECT Словарь_СубъектовРФ.НаименованиеСубъектаРФ, с_Вход.Год, Сп_ПериодОтчёта.Наименование " & _
                    " FROM " & _
                    "(с_Вход INNER JOIN Словарь_СубъектовРФ ON " & _
                    "с_Вход.КодСубъектаРФ = Словарь_СубъектовРФ.КодСубъектаРФ) INNER JOIN Сп_ПериодОтчёта ON с_Вход.Период = Сп_ПериодОтчёта.КодПериодаОтчёта;"
                    Dim cmdSD As New OleDbCommand(str1, cnFedBud)
                    Dim drSD As OleDbDataReader = cmdSD.ExecuteReader
                    ' When several rows come back, the last row's values win. When none come back,
                    ' chapter and yearText stay empty.
                    Do While drSD.Read
                        yearText = "за " & drSD(2) & " " & drSD(1) & " года"
                        chapter = drSD(0)
                    Loop
                    drSD.Close()
                    myXLMain = CreateObject("Excel.Application")
                    For i As Integer = 0 To ArrayWbFile_1.Count - 1 'перебираем шаблоны
                        wbfile = p & "\Шаблоны\" & ArrayWbFile_1(i) & ".xlsx"
                        Dim pathWbfile As String
                        If Num = "1" Then
                            ' Left(name, Len−13) drops the trailing "_СВОД_субъект", which is 13
                            ' characters, so the template name becomes "5_Арендная плата на
                            ' текущий год". That matches the file deleted in the Select Case
                            ' above.
                            pathWbfile = pathFiles & "\6-ОИП_аренда_" & Left(ArrayWbFile_1(i), Len(ArrayWbFile_1(i)) - 13) & ".xlsx"
                        ElseIf Num = "2" Then
                            pathWbfile = pathFiles & "\6-ОИП_ПБП_" & Left(ArrayWbFile_1(i), Len(ArrayWbFile_1(i)) - 13) & ".xlsx"
                        Else
                            pathWbfile = pathFiles & "\6-ОИП_БП_" & Left(ArrayWbFile_1(i), Len(ArrayWbFile_1(i)) - 13) & ".xlsx"
                        End If
                        If Dir(pathWbfile) <> "" Then 'если фаил есть, тогда удаляем его
                            Kill(pathWbfile)
                        End If
                        ' This is the same query as the existence check. Each row it returns
                        ' reopens the template and saves it to pathWbfile, and drBud3(1) supplies
                        ' the use-right name for the title.
                        str1 = "SELECT distinct Договоры.КодВидПраваПользования, Сп_ВидПраваПользования.ВидПраваПользования " & _
                        " FROM Договоры INNER JOIN Сп_ВидПраваПользования ON Договоры.КодВидПраваПользования = Сп_ВидПраваПользования.КодВидПраваПользования  " & _
                        " WHERE Договоры.КодВидПраваПользования='" & Num & "'"
                        Dim cmdBud3 As New OleDbCommand(str1, cnFedBud)
                        Dim drBud3 As OleDbDataReader = cmdBud3.ExecuteReader
                        Do While drBud3.Read
                            ' Resetting the row here means each workbook starts its data block at
                            ' row 10 again.
                            nRow = 10
                            myWB = myXLMain.Workbooks.Open(filename:=wbfile)
                            For i1 As Integer = 0 To ArrayChapterName_1.Count - 1
                                ' The template that was just opened is the active workbook, so the
                                ' sheet is found by its title.
                                myWS = myXLMain.ActiveWorkbook.Sheets(ArrayChapterName_1(i1))
                                'заполняем заголовок Субъект, Год отчётности
                                myWS.cells(2, 1).value = drBud3(1)
                                ' Title rows: row 2 holds the use-right name, row 3 the period
                                ' text, and row 4 the subject.
                                myWS.cells(3, 1).value = yearText
                                myWS.cells(4, 1).value = chapter
                                ' One row per forestry name gives seven columns: the name, then
                                ' three planned and three actual sums. Only period code '05' and
                                ' the chosen use-right code are included. The width of seven
                                ' matches the bold and grid calls below.
                                str1 = "SELECT Словарь_Лесничеств.НаименованиеЛесничества, Sum(АренднаяПлата.АренднаяПлата) AS [Sum-АренднаяПлата], Sum(АренднаяПлата.ФедеральныйБюджет) AS [Sum-ФедеральныйБюджет], Sum(АренднаяПлата.БюджетСубъекта) AS [Sum-БюджетСубъекта], Sum(АренднаяПлата.ФактАренднаяПлата) AS [Sum-ФактАренднаяПлата], Sum(АренднаяПлата.ФактФедеральныйБюджет) AS [Sum-ФактФедеральныйБюджет], Sum(АренднаяПлата.ФактБюджетСубъекта) AS [Sum-ФактБюджетСубъекта] " & _
                                " FROM Договоры INNER JOIN (АренднаяПлата INNER JOIN Словарь_Лесничеств ON (АренднаяПлата.КодЛесничества = Словарь_Лесничеств.КодЛесничества) AND (АренднаяПлата.КодСубъектаРФ = Словарь_Лесничеств.КодСубъектаРФ)) ON (Договоры.ДатаДоговора = АренднаяПлата.ДатаДоговора) AND (Договоры.НомерДоговора = АренднаяПлата.НомерДоговора) AND (Договоры.КодЛесничества = АренднаяПлата.КодЛесничества) AND (Договоры.КодСубъектаРФ = АренднаяПлата.КодСубъектаРФ) " & _
                                " WHERE (((АренднаяПлата.КодПериодаАП)='05') AND ((Договоры.КодВидПраваПользования)='" & Num & "')) " & _
                                " GROUP BY Словарь_Лесничеств.НаименованиеЛесничества;"
                                ' The progress form is shown on every pass and closed only after
                                ' all templates are done.
                                L_Выполнение_ПБ.Show()
                                L_Выполнение_ПБ.LabelFile.Text = "Заполнение файла " & Left(ArrayWbFile_1(i), Len(ArrayWbFile_1(i)) - 13) & vbCrLf & drBud3(1)
                                Call CFRXLOut(myWS, str1, nRow, nCol)
                                'собираем количество строк в запросе
                                Dim cmd11 As New OleDbCommand(str1, cnFedBud)
                                ' The same query runs again only to count its rows, because the
                                ' totals row goes directly under the data. With 4 forestries, data
                                ' fill rows 10–13 and the total lands on row 14.
                                Dim dr11 As OleDbDataReader = cmd11.ExecuteReader
                                CountPodr = 0
                                Do While dr11.Read
                                    CountPodr = CountPodr + 1
                                Loop
                                dr11.Close()
                                '********выводим итого 
                                str1 = "SELECT 'Итого ' as НаименованиеЛесничества, Sum(АренднаяПлата.АренднаяПлата) AS [Sum-АренднаяПлата], Sum(АренднаяПлата.ФедеральныйБюджет) AS [Sum-ФедеральныйБюджет], Sum(АренднаяПлата.БюджетСубъекта) AS [Sum-БюджетСубъекта], Sum(АренднаяПлата.ФактАренднаяПлата) AS [Sum-ФактАренднаяПлата], Sum(АренднаяПлата.ФактФедеральныйБюджет) AS [Sum-ФактФедеральныйБюджет], Sum(АренднаяПлата.ФактБюджетСубъекта) AS [Sum-ФактБюджетСубъекта] " & _
                                " FROM Договоры INNER JOIN (АренднаяПлата INNER JOIN Словарь_Лесничеств ON (АренднаяПлата.КодЛесничества = Словарь_Лесничеств.КодЛесничества) AND (АренднаяПлата.КодСубъектаРФ = Словарь_Лесничеств.КодСубъектаРФ)) ON (Договоры.ДатаДоговора = АренднаяПлата.ДатаДоговора) AND (Договоры.НомерДоговора = АренднаяПлата.НомерДоговора) AND (Договоры.КодЛесничества = АренднаяПлата.КодЛесничества) AND (Договоры.КодСубъектаРФ = АренднаяПлата.КодСубъектаРФ) " & _
                                " WHERE (((АренднаяПлата.КодПериодаАП)='05') AND ((Договоры.КодВидПраваПользования)='" & Num & "')) " & _
                                " GROUP BY 'Итого ';"
                                ' The totals query groups by a constant label, so it yields a
                                ' single row of sums over all forestries. It is placed at
                                ' nRow+CountPodr.
                                Call CFRXLOut(myWS, str1, nRow + CountPodr, nCol)
                                ' Only columns 1 to 7 of the totals row are made bold.
                                Call СтрокаЖирно(myWS, nRow + CountPodr, 1, 7)
                                If CountPodr <> 0 Then
                                    ' The grid covers row 10 through the totals row. It is skipped
                                    ' when no forestry rows exist, and then the totals row sits
                                    ' alone on row 10.
                                    Call Сетка(myWS, 10, nCol, nRow + CountPodr, 7)
                                End If
                                ' The signature goes two rows below the totals in column 2: with
                                ' the total on row 14, it starts on row 16.
                                Call L_Подпись(myWS, nRow + CountPodr + 2, 2)
                                ' Selecting the sheet and cell A1 before saving makes the workbook
                                ' open at its top-left corner.
                                myWS.select()
                                myWS.cells(1, 1).select()
                                myWS = Nothing
                            Next 'перебираем заголовки листов
                            L_Выполнение_ПБ.LabelFile.Text = "Сохранение файла " & Left(ArrayWbFile_1(i), Len(ArrayWbFile_1(i)) - 13) & vbCrLf & drBud3(1)
                            myXLMain.ActiveWorkbook.SaveAs(pathWbfile)
                            ' SaveAs has already written the file, so closing with False avoids a
                            ' second save prompt.
                            myXLMain.ActiveWorkbook.close(False)
                            myWB = Nothing
                        Loop
                        drBud3.Close()
                    Next 'перебираем шаблоны
                    ' Excel is quit once, after every template is processed, and the COM reference
                    ' is then released.
                    myXLMain.quit()
                    myXLMain = Nothing
                    cnFedBud.Close()
                    L_Выполнение_ПБ.Close()
                    MsgBox("Файлы сохранены в папку \Выходные_документы\" & Year(Now) & "_" & Month(Now) & "_" & Microsoft.VisualBasic.Day(Now) & "\")
                Else
                    ' This branch is reached when no contract has the requested use-right code.
                    ' Nothing is written in that case.
                    MsgBox("Нет данных!!!")
                    Exit Sub
                End If
            Catch ex As Exception
                ' Error 55 is reported as the output file being open in another program. Every
                ' other error shows its number and text and calls KillKillEXCEL.
                If Err.Number = 55 Then
                    MsgBox("Файл с именем 6-ОИП_5_АренднаяПлата.xlsx открыт. Закройте файл и повторите операцию.")
                Else
                    MsgBox(Err.Number & ": " & ex.Message)
                    Call KillKillEXCEL()
                End If
                ' The connection is closed explicitly here, although the Using block would also
                ' dispose of it on exit.
                cnFedBud.Close()
                Exit Sub
            End Try
        End Using
    End Sub
End Module
