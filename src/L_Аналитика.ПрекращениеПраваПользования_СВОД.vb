Imports System.Data.OleDb

Partial Module L_Аналитика
    'ВСЕ ПРЕКРАЩЕНИЯ ПРАВА
    'Свод по субъекту и видам договоров (не используется в Форме 6-ОИП)
    Public Sub L_ПрекращениеПраваПользования_СВОД(ByVal Num As String)
        Dim StrSQLe As String = ""
        Using cn As New OleDbConnection(String.Format(strConnBD, strBD))
            Dim appXL As Object = Nothing
            Try
                Dim startRow As Integer = 10 'нумерация строк
                Dim i As Integer = 1
                Dim iRazd As Integer = 0
                Dim DirCurrent As String = System.IO.Directory.GetCurrentDirectory 'получение текущей дериктории
                Dim WriteDateStart As String = "", WriteSubjectName As String = "" 'объявление переменных
                Dim FillFileName As String
                Dim SaveFileName As String
                Dim iDog As Integer
                L_СозданиеПапки_ПодПапки() 'вызов функции создания папки
                Dim name_file As New List(Of String) From {"8_Прекращение права пользования_СВОД_субъект"}
                Dim name_List As New List(Of String) From {"Прекращение права_СВОД субъект"}
                For i = 0 To name_file.Count - 1 'цикл для проверки наличия всех файлов-шаблонов
                    FillFileName = DirCurrent & "\Шаблоны\" & name_file(i) & ".xlsx" 'формирование названия файла (стоящего в данный момент в переменной)
                    ' A missing template stops the run before the database is opened or Excel is
                    ' started.
                    If Dir(FillFileName) = "" Then 'проверка наличия файла в папке
                        MsgBox("В текущей директории не найден файл шаблона " & name_file(i) & ".xlsx") 'вывод сообщения, если файл не найден в папке
                        Exit Sub
                    End If
                Next
                'Формирование блока запросов для Заголовков-шапки реестров
                cn.Open()
                ' Doubled single quotes keep Num inside the SQL string literal, so every query
                ' below must embed NumSql, not Num.
                Dim NumSql As String = Replace(Num, "'", "''") 'экранирование кавычек для запросов
                'Проверка наличия данных 
                StrSQLe = "SELECT distinct Договоры.КодВидПраваПользования, Сп_ВидПраваПользования.ВидПраваПользования " & _
                " FROM Договоры INNER JOIN Сп_ВидПраваПользования ON Договоры.КодВидПраваПользования = Сп_ВидПраваПользования.КодВидПраваПользования  " & _
                " WHERE Договоры.КодВидПраваПользования='" & NumSql & "'"
                Dim cmd2 = New OleDbCommand(StrSQLe, cn)
                Dim rid2 As OleDbDataReader = cmd2.ExecuteReader() 'выполнение запроса               
                iRazd = 0 'обнуление переменной
                While rid2.Read()
                    iRazd = iRazd + 1 'увеличение счетчика на единицу
                End While
                rid2.Close()
                ' Zero rows means no agreement of this right type exists, so Excel is never
                ' started and no file is written.
                If iRazd <> 0 Then
                    'наличие данных
                    SaveFileName = Year(Now) & "_" & Month(Now) & "_" & Microsoft.VisualBasic.Day(Now) 'формирование пути сохраняемого файла
                    StrSQLe = "SELECT Словарь_СубъектовРФ.НаименованиеСубъектаРФ, с_Вход.Год, Сп_ПериодОтчёта.Наименование " & _
                             " FROM (с_Вход INNER JOIN Словарь_СубъектовРФ ON с_Вход.КодСубъектаРФ = Словарь_СубъектовРФ.КодСубъектаРФ)" & _
                             " INNER JOIN Сп_ПериодОтчёта ON с_Вход.Период = Сп_ПериодОтчёта.КодПериодаОтчёта;"
                    cmd2 = New OleDbCommand(StrSQLe, cn)
                    Dim rid1 As OleDbDataReader = cmd2.ExecuteReader() 'выполнение запроса  
                    ' заполнение переменных данными из БД ( reader )
                    While rid1.Read()
                        WriteDateStart = "за " & rid1(2) & " " & rid1(1) & " года"
                        WriteSubjectName = rid1.Item(0) 'заполнение значением переменной из запроса 
                    End While
                    rid1.Close()
                    appXL = CreateObject("Excel.Application") 'создание переменной для запуска Excel                
                    Dim y As Integer = 0 'объявление переменных
                    For y = 0 To name_file.Count - 1 'цикл для прохода по количеству выходных файлов
                        FillFileName = DirCurrent & "\Шаблоны\" & name_file(y) & ".xlsx" 'путь к файлу-шаблону
                        ' The dated folder uses year, month and day without zero padding. The
                        ' completion message builds the same name again from Now.
                        Dim SaveFolder As String = DirCurrent & "\Выходные_документы\" & Year(Now) & "_" & Month(Now) & "_" & Microsoft.VisualBasic.Day(Now) 'полный путь к папке выходных файлов
                        If Num = "1" Then
                            ' Dropping the last 13 characters removes "_СВОД_субъект" from the
                            ' template name, leaving "8_Прекращение права пользования" after the
                            ' prefix. Num "1" gives the lease prefix, "2" the ПБП prefix, and any
                            ' other value the БП prefix.
                            SaveFileName = SaveFolder & "\6-ОИП_аренда_" & Left(name_file(y), Len(name_file(y)) - 13) & ".xlsx" 'выходной файл имя.xlsx
                        ElseIf Num = "2" Then
                            SaveFileName = SaveFolder & "\6-ОИП_ПБП_" & Left(name_file(y), Len(name_file(y)) - 13) & ".xlsx" 'выходной файл имя.xlsx
                        Else
                            SaveFileName = SaveFolder & "\6-ОИП_БП_" & Left(name_file(y), Len(name_file(y)) - 13) & ".xlsx" 'выходной файл имя.xlsx
                        End If
                        ' An output file left from an earlier run on the same day is deleted
                        ' first, so SaveAs writes a fresh file.
                        If Dir(SaveFileName) <> "" Then 'проверка наличия файла в папке
                            Kill(SaveFileName) 'удаляет файл из папки
                        End If                
                        'Формирование блока запросов для Заголовков-шапки реестров
                        StrSQLe = "SELECT distinct Договоры.КодВидПраваПользования, Сп_ВидПраваПользования.ВидПраваПользования " & _
                        " FROM Договоры INNER JOIN Сп_ВидПраваПользования ON Договоры.КодВидПраваПользования = Сп_ВидПраваПользования.КодВидПраваПользования  " & _
                        " WHERE Договоры.КодВидПраваПользования='" & NumSql & "'"
                        cmd2 = New OleDbCommand(StrSQLe, cn)
                        Dim rid4 As OleDbDataReader = cmd2.ExecuteReader() 'выполнение запроса  
                        ' заполнение переменных данными из БД ( reader )
                        While rid4.Read()
                            ' Data rows always start at row 10 of the template, below the title
                            ' lines in rows 2 to 4.
                            startRow = 10 'нумерация строк
                            myWB = appXL.Workbooks.Open(filename:=FillFileName) 'открываем рабочую книгу и помещаем её в переменную
                            'Цикл по листам
                            Dim num_l As Integer = 0
                            For num_l = 0 To name_List.Count - 1
                                ' The template must contain a sheet with exactly this name,
                                ' otherwise the lookup throws and the catch block reports it.
                                myWS = appXL.ActiveWorkbook.Sheets(name_List(num_l)) 'помещение листа в переменную 
                                'Подстановка значений в титульной части
                                myWS.cells(2, 1).value = rid4.Item(1)
                                myWS.cells(3, 1).value = WriteDateStart
                                myWS.cells(4, 1).value = WriteSubjectName
                                Dim vb As String
                                ' This returns one row per district. Each termination code 100,
                                ' 200, 300, 400, 500, 610 and 620 gets its own column counted by
                                ' Sum(IIf(...,1,0)), so a district with no terminations of a code
                                ' shows 0. The name plus seven codes gives the 8 columns used by
                                ' the formatting calls below.
                                vb = "SELECT Словарь_Лесничеств.НаименованиеЛесничества, Sum(IIf([КодОснованияПрекращения]='100',1,0)) AS 100, " & _
                                "Sum(IIf([КодОснованияПрекращения]='200',1,0)) AS 200,  " & _
                                "Sum(IIf([КодОснованияПрекращения]='300',1,0)) AS 300, Sum(IIf([КодОснованияПрекращения]='400',1,0)) AS 400, " & _
                                "Sum(IIf([КодОснованияПрекращения]='500',1,0)) AS 500,  " & _
                                "Sum(IIf([КодОснованияПрекращения]='610',1,0)) AS 610, Sum(IIf([КодОснованияПрекращения]='620',1,0)) AS 620  " & _
                                "FROM РеестрЛесопользователей INNER JOIN ((Словарь_Лесничеств INNER JOIN " & _
                                "(Договоры INNER JOIN Сп_ВидПраваПользования ON Договоры.КодВидПраваПользования = Сп_ВидПраваПользования.КодВидПраваПользования)  " & _
                                "ON (Словарь_Лесничеств.КодСубъектаРФ = Договоры.КодСубъектаРФ) AND " & _
                                "(Словарь_Лесничеств.КодЛесничества = Договоры.КодЛесничества)) INNER JOIN Прекращение " & _
                                " ON (Договоры.ДатаДоговора = Прекращение.ДатаДоговора) AND (Договоры.НомерДоговора = Прекращение.НомерДоговора)  " & _
                                "AND (Договоры.КодЛесничества = Прекращение.КодЛесничества) AND " & _
                                "(Договоры.КодСубъектаРФ = Прекращение.КодСубъектаРФ))  " & _
                                "ON РеестрЛесопользователей.Id_LP = Договоры.Id_LP " & _
                                " WHERE(((Сп_ВидПраваПользования.КодВидПраваПользования) = '" & NumSql & "')) GROUP BY Словарь_Лесничеств.НаименованиеЛесничества;"
                                ' Вывод информации о стадии выполнения 
                                L_Выполнение_ПБ.Show()
                                L_Выполнение_ПБ.LabelFile.Text = "Заполнение файла " & Left(name_file(y), Len(name_file(y)) - 13) & vbNewLine & rid4.Item(1)
                                ' Вызов процедуры заполнения данными из БД
                                CFRXLOut(myWS, vb, startRow, 1)
                                '----------------Подсчёт количества строк (groupby или distinjt для подсчёта )-------------------
                                cmd2 = New OleDbCommand(vb, cn)
                                Dim rid3 As OleDbDataReader = cmd2.ExecuteReader() 'выполнение запроса
                                iDog = 0 'обнуление счётчика
                                While rid3.Read()
                                    iDog = iDog + 1
                                End While
                                rid3.Close()
                                Dim StFinit As String
                                ' This uses the same joins and filter as the district query but
                                ' groups by a constant. It returns one row labelled "Итого " with
                                ' the sums over all districts of this right type.
                                StFinit = "SELECT 'Итого ' as НаименованиеЛесничества, Sum(IIf([КодОснованияПрекращения]='100',1,0)) AS 100, " & _
                                "Sum(IIf([КодОснованияПрекращения]='200',1,0)) AS 200,  " & _
                                "Sum(IIf([КодОснованияПрекращения]='300',1,0)) AS 300, Sum(IIf([КодОснованияПрекращения]='400',1,0)) AS 400, " & _
                                "Sum(IIf([КодОснованияПрекращения]='500',1,0)) AS 500,  " & _
                                "Sum(IIf([КодОснованияПрекращения]='610',1,0)) AS 610, Sum(IIf([КодОснованияПрекращения]='620',1,0)) AS 620  " & _
                                "FROM РеестрЛесопользователей INNER JOIN ((Словарь_Лесничеств INNER JOIN " & _
                                "(Договоры INNER JOIN Сп_ВидПраваПользования ON Договоры.КодВидПраваПользования = Сп_ВидПраваПользования.КодВидПраваПользования)  " & _
                                "ON (Словарь_Лесничеств.КодСубъектаРФ = Договоры.КодСубъектаРФ) AND " & _
                                "(Словарь_Лесничеств.КодЛесничества = Договоры.КодЛесничества)) INNER JOIN Прекращение " & _
                                " ON (Договоры.ДатаДоговора = Прекращение.ДатаДоговора) AND (Договоры.НомерДоговора = Прекращение.НомерДоговора)  " & _
                                "AND (Договоры.КодЛесничества = Прекращение.КодЛесничества) AND " & _
                                "(Договоры.КодСубъектаРФ = Прекращение.КодСубъектаРФ))  " & _
                                "ON РеестрЛесопользователей.Id_LP = Договоры.Id_LP " & _
                                " WHERE(((Сп_ВидПраваПользования.КодВидПраваПользования) = '" & NumSql & "')) GROUP BY 'Итого ' ;"
                                CFRXLOut(myWS, StFinit, startRow + iDog, 1)
                                '#################################Форматированиесетка######################################
                                'Установка формата столбца наименования
                                ФорматированиеФайла_QueryTables(myWS, startRow + iDog, 8)
                                СтрокаЖирно(myWS, startRow + iDog, 1, 8)
                                ' The grid spans row 10 through the total row. With no district
                                ' rows it is skipped and only the total row is formatted.
                                If iDog <> 0 Then
                                    Сетка(myWS, 10, 1, startRow + iDog, 8)
                                End If
                                ' The signature goes in column 3, two rows below the total row, so
                                ' a total in row 15 puts it in row 17.
                                L_Подпись(myWS, startRow + iDog + 2, 3)
                                myWS.cells(1, 1).select() 'выделение ячейки для "закрепления" 
                                myWS = Nothing 'мусор
                            Next
                            ' Вывод информации о стадии выполнения 
                            L_Выполнение_ПБ.LabelFile.Text = "Сохранение файла " & Left(name_file(y), Len(name_file(y)) - 13) & vbNewLine & rid4.Item(1)
                            'Сохранение файла
                            appXL.ActiveWorkbook.SaveAs(SaveFileName) 'сохранение выходного файла
                            ' False closes without a save prompt, because the workbook was just
                            ' saved under the new name.
                            appXL.ActiveWorkbook.close(False) 'закрытие файла
                            myWB = Nothing 'убираем в помойку)
                        End While
                        rid4.Close()
                    Next
                    appXL.quit() ' закрытие Excel'я
                    appXL = Nothing 'мусор
                    cn.Close() 'закрытие соединения
                    L_Выполнение_ПБ.Close() ' Закрытие формы прогресса
                    MsgBox("Файлы сохранены в папку \Выходные_документы\" & Year(Now) & "_" & Month(Now) & "_" & Microsoft.VisualBasic.Day(Now) & "\") 'сообщение о месте сохранения файлов
                Else
                    'нет данных
                    MsgBox("Нет данных!!!")
                End If
            Catch exp As Exception
                ' Error 55 is reported as the output file being open elsewhere, and this run's
                ' Excel is quit. Any other error goes to KillKillEXCEL, because appXL.quit is
                ' never reached on this path.
                If Err.Number = 55 Then 'проверка на открытость файла             
                    MsgBox("Файл с именем 6-ОИП_Договоры_8_Прекращение.xlsx открыт. Закройте файл и повторите операцию.") 'сообщение
                    If appXL IsNot Nothing Then appXL.quit() ' закрытие Excel'я
                Else
                    MsgBox(Err.Number & ": " & exp.Message) 'сообщение с номером ошибки и её текстом
                    KillKillEXCEL() 'убить все процессы Excel'я
                End If
                cn.Close() 'закрытие соединения
            End Try
        End Using
    End Sub
End Module
