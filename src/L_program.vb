Imports System.Data.OleDb

''' <summary>
''' Общие процедуры отчётов L_Аналитика: вывод запроса на лист Excel и оформление листа.
''' </summary>
Module L_program

    ''' <summary>
    ''' Выполняет запрос на своём соединении с базой и пишет записи на лист с ячейки (nRow, nCol):
    ''' запись за записью по строкам, поля по столбцам, без строки заголовков. Null - пустая ячейка.
    ''' </summary>
    Public Sub CFRXLOut(ByVal ws As Object, ByVal sql As String, ByVal nRow As Integer, ByVal nCol As Integer)
        Using cn As New OleDbConnection(String.Format(Параметры.strConnBD, Параметры.strBD))
            cn.Open()
            Using dr As OleDbDataReader = New OleDbCommand(sql, cn).ExecuteReader()
                Dim r As Integer = nRow
                While dr.Read()
                    For f As Integer = 0 To dr.FieldCount - 1
                        If dr(f) Is DBNull.Value Then
                            ws.Cells(r, nCol + f).Value = Nothing
                        Else
                            ws.Cells(r, nCol + f).Value = dr(f)
                        End If
                    Next
                    r += 1
                End While
            End Using
        End Using
    End Sub

    ''' <summary>Сетка: тонкие границы у всех ячеек прямоугольника (row1, col1) - (row2, col2).</summary>
    Public Sub Сетка(ByVal ws As Object, ByVal row1 As Integer, ByVal col1 As Integer, ByVal row2 As Integer, ByVal col2 As Integer)
        ws.Range(ws.Cells(row1, col1), ws.Cells(row2, col2)).Borders.LineStyle = 1 ' xlContinuous
    End Sub

    ''' <summary>Жирный шрифт строки nRow в столбцах col1 - col2 (строка Итого).</summary>
    Public Sub СтрокаЖирно(ByVal ws As Object, ByVal nRow As Integer, ByVal col1 As Integer, ByVal col2 As Integer)
        ws.Range(ws.Cells(nRow, col1), ws.Cells(nRow, col2)).Font.Bold = True
    End Sub

    ''' <summary>Таблица отчёта до строки lastRow и столбца lastCol: выравнивание по центру по вертикали.</summary>
    Public Sub ФорматированиеФайла(ByVal ws As Object, ByVal lastRow As Integer, ByVal lastCol As Integer)
        ws.Range(ws.Cells(1, 1), ws.Cells(lastRow, lastCol)).VerticalAlignment = -4108 ' xlCenter
    End Sub

    ''' <summary>
    ''' Формат столбца наименования (первого) до строки lastRow: перенос по словам, по левому краю;
    ''' таблица до столбца lastCol выравнивается по центру по вертикали.
    ''' </summary>
    Public Sub ФорматированиеФайла_QueryTables(ByVal ws As Object, ByVal lastRow As Integer, ByVal lastCol As Integer)
        ФорматированиеФайла(ws, lastRow, lastCol)
        With ws.Range(ws.Cells(1, 1), ws.Cells(lastRow, 1))
            .HorizontalAlignment = -4131 ' xlLeft
            .WrapText = True
        End With
    End Sub

    ''' <summary>Возвращает столбцам 1 - nCols ширину, сохранённую до вывода запроса.</summary>
    Public Sub L_РедактированиеФайла(ByVal ws As Object, ByVal nCols As Integer, ByVal widths() As Decimal)
        For c As Integer = 0 To nCols - 1
            ws.Columns(c + 1).ColumnWidth = widths(c)
        Next
    End Sub

    ''' <summary>
    ''' Завершает процессы Excel, которые оставил отчёт, прерванный ошибкой. Вызывается из Catch,
    ''' поэтому сама ошибок не выдаёт.
    ''' </summary>
    Public Sub KillKillEXCEL()
        Try
            For Each p As Process In Process.GetProcessesByName("EXCEL")
                p.Kill()
            Next
        Catch
        End Try
    End Sub

    ''' <summary>
    ''' Сжатие базы Параметры.strBD: Jet пишет сжатую копию в новый файл, копия заменяет базу.
    ''' </summary>
    Public Sub СжатьБазу()
        Dim tmp As String = Параметры.strBD & ".tmp"
        If Dir(tmp) <> "" Then Kill(tmp)
        CreateObject("JRO.JetEngine").CompactDatabase(String.Format(Параметры.strConnBD, Параметры.strBD), String.Format(Параметры.strConnBD, tmp))
        FileCopy(tmp, Параметры.strBD)
        Kill(tmp)
    End Sub

End Module
