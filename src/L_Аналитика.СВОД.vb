Imports System.Data.OleDb

Partial Module L_Аналитика

    ''' <summary>
    ''' The area and stock characteristics of section 2 that add up, one column each.
    ''' </summary>
    Private Const КодыХарактеристики As String = "1100,1110,1120,1130,1170,1200,1210,1300,2100,2110,2120,2130,2140,2210,2220,2230,2240"

    '=========================_6.1_=========================
    ' Свод по лесничествам: договоры, площадь и их признаки по виду права пользования Num
    Sub L_ОбщиеСведения_СВОД(ByVal Num As Integer)
        L_ПоЛесничествам("1_Общие сведения", Num, "",
                         "Count(Договоры.НомерДоговора), Sum(Договоры.SqrAll), Sum(IIf(Договоры.НаличиеПроектаОсвоения<>0,1,0)), " &
                         "Sum(IIf(Договоры.Возобновлен<>0,1,0)), Sum(IIf(Договоры.ЗаключенНовСрок<>0,1,0)), Sum(IIf(Договоры.[ДальГa]<>0,1,0))")
    End Sub

    '=========================_6.2_=========================
    ' Свод по лесничествам: характеристика лесных участков по виду права пользования Num
    Sub L_Отчеты_Характеристика_СВОД(ByVal Num As Integer)
        L_ПоЛесничествам("2_Характеристика", Num, "Характеристика",
                         L_СуммыПоКодам("Характеристика.КодХарактеристики", КодыХарактеристики, "Характеристика.Значение"))
    End Sub

    ''' <summary>
    ''' A summary: a row per forestry of the contracts of right type Num joined to the section table
    ''' (none when table is ""), with the given aggregate columns.
    ''' </summary>
    Private Sub L_ПоЛесничествам(ByVal section As String, ByVal Num As Integer, ByVal table As String, ByVal measures As String)
        Dim from As String = "(Договоры INNER JOIN Словарь_Лесничеств ON (Договоры.КодСубъектаРФ = Словарь_Лесничеств.КодСубъектаРФ) AND (Договоры.КодЛесничества = Словарь_Лесничеств.КодЛесничества))" &
            If(table = "", "", " INNER JOIN " & table & " ON " & L_КлючиДоговора(table)) &
            " WHERE Договоры.КодВидПраваПользования='" & Num & "'"
        L_ОтчетРаздела(section, Num,
                       "SELECT Словарь_Лесничеств.НаименованиеЛесничества, " & measures & " FROM " & from &
                       " GROUP BY Словарь_Лесничеств.НаименованиеЛесничества ORDER BY Словарь_Лесничеств.НаименованиеЛесничества;",
                       "SELECT 'Итого ', " & measures & " FROM " & from & ";")
    End Sub

    ''' <summary>
    ''' The join of a section table to Договоры on the four key columns of a contract.
    ''' </summary>
    Private Function L_КлючиДоговора(ByVal table As String) As String
        Return "(Договоры.ДатаДоговора = " & table & ".ДатаДоговора) AND (Договоры.НомерДоговора = " & table & ".НомерДоговора) AND " &
               "(Договоры.КодЛесничества = " & table & ".КодЛесничества) AND (Договоры.КодСубъектаРФ = " & table & ".КодСубъектаРФ)"
    End Function

    ''' <summary>
    ''' Sum(IIf(codeColumn='code',measure,0)) for each code and, within it, each measure: one
    ''' column per pair, in that order.
    ''' </summary>
    Private Function L_СуммыПоКодам(ByVal codeColumn As String, ByVal codes As String, ByVal measures As String) As String
        Dim list As New List(Of String)
        For Each code As String In Split(codes, ",")
            For Each measure As String In Split(measures, ",")
                list.Add("Sum(IIf(" & codeColumn & "='" & code & "'," & measure & ",0))")
            Next
        Next
        Return Join(list.ToArray, ", ")
    End Function

    ''' <summary>
    ''' Fills the one sheet of template "<section>_СВОД_субъект" (Num = 1, 2, 3) or
    ''' "<section>_Договоры_субъект" (Num = 0): the right type, period and subject in A2:A4, the rows
    ''' of sqlRows from row 10, the bold "Итого" row of sqlTotal under them, the grid and the
    ''' signature. It saves "6-ОИП_<аренда|ПБП|БП|Договоры>_<section>.xlsx" in today's folder.
    ''' </summary>
    Private Sub L_ОтчетРаздела(ByVal section As String, ByVal Num As Integer, ByVal sqlRows As String, ByVal sqlTotal As String)
        Using conn As New OleDbConnection(String.Format(strConnBD, strBD))
            Try
                Dim p As String = IO.Directory.GetCurrentDirectory
                Dim template As String = section & If(Num = 0, "_Договоры_субъект", "_СВОД_субъект")
                Dim wbfile As String = p & "\Шаблоны\" & template & ".xlsx"
                If Dir(wbfile) = "" Then
                    MsgBox("В текущей директории не найден файл шаблона " & template & ".xlsx")
                    Exit Sub
                End If
                Call L_СозданиеПапки_ПодПапки()
                Dim pathFiles As String = p & "\Выходные_документы\" & Year(Now) & "_" & Month(Now) & "_" & Microsoft.VisualBasic.Day(Now)
                Dim pathWbfile As String = pathFiles & "\6-ОИП_" & Choose(Num + 1, "Договоры", "аренда", "ПБП", "БП") & "_" & section & ".xlsx"
                conn.Open()
                ' Заголовок: вид права пользования, период и субъект
                Dim chapter As String = "", yearText As String = "", kind As String = ""
                Dim cmd As New OleDbCommand("SELECT Словарь_СубъектовРФ.НаименованиеСубъектаРФ, с_Вход.Год, Сп_ПериодОтчёта.Наименование " &
                    " FROM (с_Вход INNER JOIN Словарь_СубъектовРФ ON с_Вход.КодСубъектаРФ = Словарь_СубъектовРФ.КодСубъектаРФ) INNER JOIN Сп_ПериодОтчёта ON с_Вход.Период = Сп_ПериодОтчёта.КодПериодаОтчёта;", conn)
                Dim dr As OleDbDataReader = cmd.ExecuteReader
                Do While dr.Read
                    yearText = "за " & dr(2) & " " & dr(1) & " года"
                    chapter = dr(0)
                Loop
                dr.Close()
                cmd = New OleDbCommand("SELECT ВидПраваПользования FROM Сп_ВидПраваПользования WHERE КодВидПраваПользования=?", conn)
                cmd.Parameters.AddWithValue("@Num", CStr(Num))
                dr = cmd.ExecuteReader
                Do While dr.Read
                    kind = dr(0)
                Loop
                dr.Close()
                ' Число строк данных и столбцов
                dr = New OleDbCommand(sqlRows, conn).ExecuteReader
                Dim n As Integer = 0
                Dim nCols As Integer = dr.FieldCount
                Do While dr.Read
                    n = n + 1
                Loop
                dr.Close()
                If n = 0 Then
                    MsgBox("Нет данных!!!")
                    Exit Sub
                End If
                If Dir(pathWbfile) <> "" Then Kill(pathWbfile)

                Dim myXLMain As Object = CreateObject("Excel.Application")
                myWB = myXLMain.Workbooks.Open(filename:=wbfile)
                myWS = myXLMain.ActiveWorkbook.Sheets(1)
                myWS.cells(2, 1).value = kind
                myWS.cells(3, 1).value = yearText
                myWS.cells(4, 1).value = chapter
                L_Выполнение_ПБ.Show()
                L_Выполнение_ПБ.LabelFile.Text = "Заполнение файла " & section & vbCrLf & kind
                Call CFRXLOut(myWS, sqlRows, 10, 1)
                Call CFRXLOut(myWS, sqlTotal, 10 + n, 1)
                Call СтрокаЖирно(myWS, 10 + n, 1, nCols)
                Call Сетка(myWS, 10, 1, 10 + n, nCols)
                Call L_Подпись(myWS, 12 + n, Math.Max(1, nCols - 5))
                myWS.select()
                myWS.cells(1, 1).select()
                myWS = Nothing
                L_Выполнение_ПБ.LabelFile.Text = "Сохранение файла " & section & vbCrLf & kind
                myXLMain.ActiveWorkbook.SaveAs(pathWbfile)
                myXLMain.ActiveWorkbook.close(False)
                myWB = Nothing
                myXLMain.quit()
                conn.Close()
                L_Выполнение_ПБ.Close()
                MsgBox("Файлы сохранены в папку \Выходные_документы\" & Year(Now) & "_" & Month(Now) & "_" & Microsoft.VisualBasic.Day(Now) & "\")
            Catch ex As Exception
                MsgBox(Err.Number & ": " & ex.Message)
                Call KillKillEXCEL()
            End Try
        End Using
    End Sub
End Module
