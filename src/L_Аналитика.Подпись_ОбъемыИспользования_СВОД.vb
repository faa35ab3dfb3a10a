' Builds the summary Excel report of use volumes for one right-of-use code. The code is first
' checked against Договоры, and the header text is read from с_Вход. For each matching right type,
' a fresh copy of a template is filled with per-forestry aggregates, a total row, formatting, a
' grid and a pasted signature block, then saved under a dated output folder. L_Подпись is called
' from that loop to copy the signature block from its own template through a second Excel instance
' and the clipboard. Both subs assign the same myWB variable, so after the signature is pasted the
' report workbook is reached only through myExcel.ActiveWorkbook.
Imports System.Data.OleDb
Imports System.IO

Partial Module L_Аналитика

    ''' <summary>
    ''' Opens Подпись.xlsx from the Шаблоны folder under the current directory in a separate Excel
    ''' instance and pastes its signature block onto myWS; a missing template only shows a message
    ''' and leaves myWS unchanged.
    ''' </summary>
    Public Sub L_Подпись(ByVal myWS As Object, ByVal myRow As Integer, ByVal myCol As Integer)

        Dim strIz As String = Directory.GetCurrentDirectory()
        Dim strInput As String = strIz & "\Шаблоны\Подпись.xlsx"

        If Dir(strInput) = "" Then
            MsgBox("В текущей директории не найден файл шаблона Подпись.xlsx")
            Exit Sub

        End If

        Dim myExcel As Object = Nothing
        Try

            myExcel = CreateObject("Excel.Application")

            myWB = myExcel.Workbooks.Open(filename:=strInput)

            ' This 6x6 block is pasted with its top-left cell at (myRow, myCol), covering columns
            ' myCol to myCol + 5.
            myWB.Sheets("Подпись").Range(myWB.Sheets("Подпись").cells(1, 1), myWB.Sheets("Подпись").cells(6, 6)).copy

            ' Worksheet.Paste puts the clipboard at the current selection, so the copy and this
            ' selection must both come before the paste.
            myWS.Range(myWS.Cells(myRow, myCol), myWS.cells(myRow + 5, myCol + 5)).Select

            myWS.Paste

            myWB.Close

            ' Clearing myWB here also drops the caller's reference to its report workbook, since
            ' the same variable is shared.
            myWB = Nothing
            myExcel.Quit
            myExcel = Nothing
        Catch ex As Exception
            MsgBox(ex.Message)
            ' Only this instance is quit: the caller's Excel still holds its report.
            If myExcel IsNot Nothing Then myExcel.Quit
        End Try


    End Sub

    ''' <summary>
    ''' Num is inserted into every query as a quoted literal (Num = 2 gives ='2') and also picks the
    ''' output file name.
    ''' </summary>
    Public Sub L_ОбъемыИспользования_СВОД(ByVal Num As Integer)
        Dim sql As String = ""

        Using conn As New OleDbConnection(String.Format(strConnBD, strBD))
            Try

                Dim str_row As Integer = 10
                Dim str_int As Integer = 1
                Dim k As Integer = 0
                Dim strIz As String = Directory.GetCurrentDirectory()
                Dim myExcel
                Dim strCurr As String = ""
                Dim strSu As String = ""


                Call L_АктВыполненияРабот.L_СозданиеПапки_ПодПапки()
                Dim strInput As String = strIz & "\Шаблоны\По количеству видов_СВОД_субъект.xlsx"

                ' The template is checked before the connection is opened, so a missing file exits
                ' with nothing to close; Using still disposes conn.
                If Dir(strInput) = "" Then
                    MsgBox("В текущей директории не найден файл шаблона Объемы использования_по количеству видов_СВОД_субъект.xlsx")
                    Exit Sub

                End If


                conn.Open()
                sql = "SELECT distinct Договоры.КодВидПраваПользования, Сп_ВидПраваПользования.ВидПраваПользования " & _
" FROM Договоры INNER JOIN Сп_ВидПраваПользования ON Договоры.КодВидПраваПользования = Сп_ВидПраваПользования.КодВидПраваПользования  " & _
" WHERE Договоры.КодВидПраваПользования='" & Num & "'"
                Dim command As New OleDbCommand(sql, conn)
                Dim dr As OleDbDataReader = command.ExecuteReader()
                k = 0
                While dr.Read()
                    k = k + 1
                End While
                dr.Close()

                ' k counts distinct (code, name) pairs for Num; zero means no contract has this
                ' code, and no workbook is created.
                If k = 0 Then

                    MsgBox("Нет данных!!!")

                Else



                    ' From here strIz is the output folder: working directory, Выходные_документы,
                    ' then year_month_day with unpadded numbers, so month 3 gives _3_ rather than
                    ' _03_.
                    strIz = strIz & "\Выходные_документы\" & Year(Now) & "_" & Month(Now) & "_" & Microsoft.VisualBasic.Day(Now)


                    sql = "SELECT Словарь_СубъектовРФ.НаименованиеСубъектаРФ, с_Вход.Год, Сп_ПериодОтчёта.Наименование " & _
" FROM (с_Вход INNER JOIN Словарь_СубъектовРФ ON с_Вход.КодСубъектаРФ = Словарь_СубъектовРФ.КодСубъектаРФ)" & _
" INNER JOIN Сп_ПериодОтчёта ON с_Вход.Период = Сп_ПериодОтчёта.КодПериодаОтчёта;"
                    command = New OleDbCommand(sql, conn)
                    dr = command.ExecuteReader()

                    ' Each row overwrites strCurr and strSu, so only the last row read from с_Вход
                    ' ends up in the report header.
                    While dr.Read()
                        strCurr = "за " & dr(2) & " " & dr(1) & " года"
                        strSu = dr(0)

                    End While
                    dr.Close()


                    sql = "SELECT distinct Договоры.КодВидПраваПользования, Сп_ВидПраваПользования.ВидПраваПользования " & _
" FROM Договоры INNER JOIN Сп_ВидПраваПользования ON Договоры.КодВидПраваПользования = Сп_ВидПраваПользования.КодВидПраваПользования  " & _
" WHERE Договоры.КодВидПраваПользования='" & Num & "'"
                    command = New OleDbCommand(sql, conn)
                    dr = command.ExecuteReader()

                    myExcel = CreateObject("Excel.Application")

                    While dr.Read()

                        ' Each right type gets a fresh template copy, with data starting at row 10
                        ' below the header rows.
                        str_row = 10

                        myWB = myExcel.Workbooks.Open(filename:=strInput)

                        myWS = myExcel.ActiveWorkbook.Sheets("Объемы_кол-во видов_СВОД")
                        myWS.cells(2, 1).value = dr(1)
                        myWS.cells(3, 1).value = strCurr
                        myWS.cells(4, 1).value = strSu

                        ' One row per forestry with 11 columns: name, contract count, total
                        ' SqrAll, then count and area for contracts whose
                        ' Count-КодВидИcпользованияЛесов value is 1, 2, 3 and above 3; the 11
                        ' matches the width passed to the bold, formatting and grid helpers below.
                        sql = "SELECT Словарь_Лесничеств.НаименованиеЛесничества, " & _
"Count([Договоры].[НомерДоговора] & [Договоры].[ДатаДоговора]) AS 123456, " & _
"Sum(Договоры.SqrAll) AS 123457, " & _
"Sum(IIf([СведенияИспЛесов].[Count-КодВидИcпользованияЛесов]=1,1,0)) AS 123458, " & _
"Sum(IIf([СведенияИспЛесов].[Count-КодВидИcпользованияЛесов]=1,[SqrAll],0)) AS 123459, " & _
"Sum(IIf([СведенияИспЛесов].[Count-КодВидИcпользованияЛесов]=2,1,0)) AS 123460, " & _
"Sum(IIf([СведенияИспЛесов].[Count-КодВидИcпользованияЛесов]=2,[SqrAll],0)) AS 123461, " & _
"Sum(IIf([СведенияИспЛесов].[Count-КодВидИcпользованияЛесов]=3,1,0)) AS 123462, " & _
"Sum(IIf([СведенияИспЛесов].[Count-КодВидИcпользованияЛесов]=3,[SqrAll],0)) AS 123463, " & _
"Sum(IIf([СведенияИспЛесов].[Count-КодВидИcпользованияЛесов]>3,1,0)) AS 123464, " & _
"Sum(IIf([СведенияИспЛесов].[Count-КодВидИcпользованияЛесов]>3,[SqrAll],0)) AS 123465 " & _
" FROM (Договоры INNER JOIN Словарь_Лесничеств ON (Договоры.КодСубъектаРФ = Словарь_Лесничеств.КодСубъектаРФ) AND (Договоры.КодЛесничества = Словарь_Лесничеств.КодЛесничества))" & _
" INNER JOIN СведенияИспЛесов ON (Договоры.ДатаДоговора = СведенияИспЛесов.ДатаДоговора)" & _
" AND (Договоры.НомерДоговора = СведенияИспЛесов.НомерДоговора)" & _
" AND (Договоры.КодЛесничества = СведенияИспЛесов.КодЛесничества)" & _
" AND (Договоры.КодСубъектаРФ = СведенияИспЛесов.КодСубъектаРФ)" & _
" AND (Договоры.КодВидПраваПользования = СведенияИспЛесов.КодВидПраваПользования) " & _
" WHERE (((Договоры.КодВидПраваПользования)='" & Num & "')) " & _
" GROUP BY Словарь_Лесничеств.НаименованиеЛесничества;"

                        L_Выполнение_ПБ.Show()
                        L_Выполнение_ПБ.LabelFile.Text = "Заполнение 6-ОИП_Количество видов " & vbNewLine & dr(1)

                        Call CFRXLOut(myWS, sql, str_row, str_int)

                        command = New OleDbCommand(sql, conn)
                        Dim dr2 As OleDbDataReader = command.ExecuteReader()
                        ' The same query is run again only to count its rows, so str_row can be
                        ' moved past the block written from row 10; 4 forestries put the total on
                        ' row 14.
                        k = 0
                        While dr2.Read()
                            k = k + 1
                        End While
                        dr2.Close()

                        str_row = str_row + k

                        ' Derives the total query from the grouped one: Mid from character 27
                        ' skips "SELECT Словарь_Лесничеств." (26 characters), and the length drops
                        ' the final 53 characters, " GROUP BY
                        ' Словарь_Лесничеств.НаименованиеЛесничества;". The name column becomes
                        ' the constant 'Итого ' and the aggregates collapse to one row, so any
                        ' edit to the start or end of the query text must keep these counts.
                        sql = "SELECT " & Chr(39) & "Итого " & Chr(39) & " as " & Mid(sql, 27, Len(sql) - 26 - 53)


                        Call CFRXLOut(myWS, sql, str_row, str_int)

                        Call СтрокаЖирно(myWS, str_row, str_int, 11)
                        str_row = str_row + 1

                        Dim strNum As String
                        ' 1 and 2 select the аренда and ПБП file names; every other code falls to
                        ' the БП name.
                        If Num = "1" Then
                            strNum = strIz & "\6-ОИП_аренда_Объемы_КолВидов.xlsx"
                        ElseIf Num = "2" Then
                            strNum = strIz & "\6-ОИП_ПБП_Объемы_КолВидов.xlsx"

                        Else
                            strNum = strIz & "\6-ОИП_БП_Объемы_КолВидов.xlsx"
                        End If

                        L_Выполнение_ПБ.LabelFile.Text = "Сохранение файла 6-ОИП_Объемы_КолВидов " & vbNewLine & dr(1)

                        ' str_row - 1 is the total row, the last row of the table.
                        Call ФорматированиеФайла(myWS, str_row - 1, 11)

                        Call Сетка(myWS, 10, 1, str_row - 1, 11)

                        ' One blank row is left below the total; starting at column 6, the
                        ' 6-column block spans columns 6 to 11, flush with the table's right edge.
                        Call L_Подпись(myWS, str_row + 1, 6)
                        myWS.cells(1, 1).select

                        ' The old file is deleted first so SaveAs writes to a path with no
                        ' existing file.
                        If Dir(strNum) <> "" Then
                            Kill(strNum)

                        End If


                        ' ActiveWorkbook, not myWB, is saved because L_Подпись has just cleared
                        ' myWB.
                        myExcel.ActiveWorkbook.SaveAs(strNum)

                        myExcel.ActiveWorkbook.close

                        myWB = Nothing

                    End While
                    dr.Close()
                    myExcel.quit

                    myExcel = Nothing

                    conn.Close()

                    L_Выполнение_ПБ.Close()

                    MsgBox("Файлы сохранены в папку " & "\Выходные_документы\" & Year(Now) & "_" & Month(Now) & "_" & Microsoft.VisualBasic.Day(Now) & "\")

                End If
            Catch ex As Exception
                ' On any failure the connection is closed and KillKillEXCEL is called.
                MsgBox(ex.Message)
                conn.Close()
                Call KillKillEXCEL()
            End Try
        End Using
    End Sub
End Module
