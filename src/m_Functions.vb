Imports System.Data.OleDb
Imports System.Globalization

''' <summary>
''' Общие функции форм договоров: дата для SQL, загрузка списка договоров и лесопользователей,
''' перечень видов использования договора.
''' </summary>
Module m_Functions

    ''' <summary>
    ''' Дата (Date, или текст даты в текущей культуре, со временем или без, или "dd/MM/yyyy"
    ''' датапикера) как литерал #MM/dd/yyyy#, который понимают и Jet, и DataTable.Select.
    ''' </summary>
    Public Function convertDate(ByVal value As Object) As String
        Return "#" & m_Дата(value).ToString("MM\/dd\/yyyy", CultureInfo.InvariantCulture) & "#"
    End Function

    Private Function m_Дата(ByVal value As Object) As Date
        Dim d As Date
        If TypeOf value Is Date Then Return value
        If Date.TryParseExact(value.ToString.Trim, "dd/MM/yyyy", CultureInfo.InvariantCulture, DateTimeStyles.None, d) Then Return d
        Return Date.Parse(value.ToString.Trim).Date
    End Function

    ''' <summary>
    ''' Загружает договоры выбранного субъекта и лесничества ("*" - все) в Параметры.ds "Договоры"
    ''' (13 столбцов в порядке, по которому их читает форма договора) и привязывает таблицу к гриду
    ''' и навигатору через новый BindingSource.
    ''' </summary>
    Public Sub m_ВзятьДанные(ByVal dtGrid As DataGridView, ByRef bsGrid As BindingSource, ByVal bdNavigator As BindingNavigator)
        Dim tbl As New DataTable("Договоры")
        Using cnt As New OleDbConnection(String.Format(Параметры.strConnBD, Параметры.strBD))
            Try
                cnt.Open()
                Dim command As New OleDbCommand("SELECT DISTINCT S1.НаименованиеЛесничества, LP.ОПФ_краткое, LP.Лесопользователь, DG.КодСубъектаРФ AS КодСубъектаРФ, DG.КодЛесничества AS КодЛесничества, DG.НомерДоговора, " +
                                                "DG.ДатаДоговора, DG.Id_LP, DG.КодВидПраваПользования, SP.ВидПраваПользования, DG.SqrAll, DG.ПереченьВидовИспользования, " +
                                                "IIf(PR.КодОснованияПрекращения Is Null,'','Да') AS Прекращен " +
                                                "FROM РеестрЛесопользователей AS LP INNER JOIN (((Словарь_Лесничеств AS S1 INNER JOIN Договоры AS DG ON (S1.КодЛесничества = DG.КодЛесничества) AND " +
                                                "(S1.КодСубъектаРФ = DG.КодСубъектаРФ)) LEFT JOIN Сп_ВидПраваПользования AS SP ON DG.КодВидПраваПользования = SP.КодВидПраваПользования) LEFT JOIN Прекращение AS PR ON " +
                                                "(DG.ДатаДоговора = PR.ДатаДоговора) AND (DG.НомерДоговора = PR.НомерДоговора) AND (DG.КодЛесничества = PR.КодЛесничества) AND " +
                                                "(DG.КодСубъектаРФ = PR.КодСубъектаРФ)) ON LP.Id_LP = DG.Id_LP WHERE DG.КодСубъектаРФ=?" &
                                                IIf(Параметры.codeLes = "*", "", " AND DG.КодЛесничества=?"), cnt)
                command.Parameters.AddWithValue("?", Параметры.codeSub)
                If Параметры.codeLes <> "*" Then command.Parameters.AddWithValue("?", Параметры.codeLes)
                tbl.Load(command.ExecuteReader())
            Catch ex As Exception
                MsgBox(ex.Message, MsgBoxStyle.Exclamation, "Ошибка при загрузке договоров")
            End Try
        End Using
        If Параметры.ds.Tables.Contains("Договоры") Then Параметры.ds.Tables.Remove("Договоры")
        Параметры.ds.Tables.Add(tbl)

        bsGrid = New BindingSource
        bsGrid.DataSource = tbl
        dtGrid.DataSource = bsGrid
        bdNavigator.BindingSource = bsGrid
    End Sub

    ''' <summary>
    ''' Пишет в Договоры.ПереченьВидовИспользования виды использования договора (через "; ",
    ''' имена из Сп_ВидИcпользованияЛесовЧ1) по тому же правилу, что и m_ЗаполнитьВид_dtGrid:
    ''' 01000 - заполнен ВсегоУстВсего, другие - площадь или ежегодный объем. Возвращает "" или
    ''' текст ошибки.
    ''' </summary>
    Public Function m_ВидыИспользования(ByVal codeSub As String, ByVal ForestCode As String, ByVal cdNum As String, ByVal cdDate As String) As String
        Dim dateDog As Date = m_Дата(cdDate)
        Using cnt As New OleDbConnection(String.Format(Параметры.strConnBD, Параметры.strBD))
            Try
                cnt.Open()
                Dim keys As String = "КодСубъектаРФ=? AND КодЛесничества=? AND НомерДоговора=? AND ДатаДоговора=?"
                Dim command As New OleDbCommand("SELECT Наименование FROM Сп_ВидИcпользованияЛесовЧ1 WHERE " &
                                                "КодВидИcпользованияЛесов IN (SELECT КодВидИcпользованияЛесов FROM ОбъемыЗаготовкиДревесины WHERE " & keys &
                                                " AND КодВидИcпользованияЛесов='01000' AND ВсегоУстВсего Is Not Null) OR " &
                                                "КодВидИcпользованияЛесов IN (SELECT КодВидИcпользованияЛесов FROM ОбъемыЗаготовкиНеДревесины WHERE " & keys &
                                                " AND (ПлощадьУстан Is Not Null OR ОбъёмУстанЕжегод Is Not Null)) ORDER BY КодВидИcпользованияЛесов", cnt)
                For i = 1 To 2
                    m_ПараметрыДоговора(command, codeSub, ForestCode, cdNum, dateDog)
                Next
                Dim names As New List(Of String)
                Using reader = command.ExecuteReader()
                    While reader.Read()
                        names.Add(reader(0).ToString)
                    End While
                End Using

                command = New OleDbCommand("UPDATE Договоры SET ПереченьВидовИспользования=? WHERE " & keys, cnt)
                command.Parameters.AddWithValue("?", String.Join("; ", names))
                m_ПараметрыДоговора(command, codeSub, ForestCode, cdNum, dateDog)
                command.ExecuteNonQuery()
                Return ""
            Catch ex As Exception
                Return ex.Message
            End Try
        End Using
    End Function

    ''' <summary>Ключ договора как параметры ? в порядке субъект, лесничество, номер, дата.</summary>
    Private Sub m_ПараметрыДоговора(command As OleDbCommand, codeSub As String, codeLes As String, cdNum As String, cdDate As Date)
        command.Parameters.AddWithValue("?", codeSub)
        command.Parameters.AddWithValue("?", codeLes)
        command.Parameters.AddWithValue("?", cdNum)
        command.Parameters.Add("?", OleDbType.Date).Value = cdDate
    End Sub

    ''' <summary>
    ''' Субъекты Дальневосточного федерального округа, где лесные участки предоставляются по
    ''' Федеральному закону от 01.05.2016 № 119-ФЗ ("дальневосточный гектар").
    ''' </summary>
    Public ReadOnly Property m_ДальГа As Boolean
        Get
            Return {"03", "14", "25", "27", "28", "41", "49", "65", "75", "79", "87"}.Contains(Параметры.codeSub)
        End Get
    End Property

    ''' <summary>
    ''' Заполняет Параметры.ds "РеестрЛесопользователей" лесопользователями субъекта: 0 - Id_LP,
    ''' 1 - наименование, 2 - код лесничества ("00" - любое). Первая строка "0" - лесопользователь
    ''' не выбран.
    ''' </summary>
    Public Sub m_ОбновитьРеестрЛесопользователей()
        Dim tbl As New DataTable("РеестрЛесопользователей")
        tbl.Columns.Add("Id_LP")
        tbl.Columns.Add("Лесопользователь")
        tbl.Columns.Add("КодЛесничества")
        tbl.Rows.Add("0", "(не выбран)", "00")
        Using cnt As New OleDbConnection(String.Format(Параметры.strConnBD, Параметры.strBD))
            Try
                cnt.Open()
                Dim command As New OleDbCommand("SELECT Id_LP, Лесопользователь, КодЛесничества FROM РеестрЛесопользователей WHERE КодСубъектаРФ=? ORDER BY Лесопользователь", cnt)
                command.Parameters.AddWithValue("?", Параметры.codeSub)
                Using reader = command.ExecuteReader()
                    While reader.Read()
                        tbl.Rows.Add(reader(0).ToString, reader(1).ToString, reader(2).ToString)
                    End While
                End Using
            Catch ex As Exception
                MsgBox(ex.Message, MsgBoxStyle.Exclamation, "Ошибка при загрузке лесопользователей")
            End Try
        End Using
        If Параметры.ds.Tables.Contains(tbl.TableName) Then Параметры.ds.Tables.Remove(tbl.TableName)
        Параметры.ds.Tables.Add(tbl)
    End Sub

    ''' <summary>
    ''' Заполняет список лесопользователей формы договора теми, кто есть в лесничестве договора (или
    ''' во всех, "00"), и выбирает s, если он задан (Id_LP).
    ''' </summary>
    Public Sub m_ОбновитьЛеспользователей_ВводДоговора(ByVal frm As frmВводПравкаДоговора, ByVal s As String)
        Dim codeLes As String = frm.ForestCode
        If codeLes = "" Then codeLes = frm.cmbox_Лесничество.SelectedValue.ToString
        Dim view As DataView = Параметры.ds.Tables("РеестрЛесопользователей").Copy.DefaultView
        view.RowFilter = "КодЛесничества='" & codeLes & "' OR КодЛесничества='00'"
        With frm.cmbox_Лесопользователь
            .ValueMember = "Id_LP"
            .DisplayMember = "Лесопользователь"
            .DataSource = view
            If s <> "" Then .SelectedValue = s
        End With
    End Sub

    ''' <summary>
    ''' Открывает папку в файловом менеджере: 2 - Выходные_документы (отчёты, в текущей директории).
    ''' Возвращает "" или текст ошибки.
    ''' </summary>
    Public Function m_OpenFolder(ByVal n As Integer) As String
        Try
            If n <> 2 Then Return "Неизвестная папка " & n
            Dim folder As String = IO.Path.Combine(IO.Directory.GetCurrentDirectory(), "Выходные_документы")
            If Not IO.Directory.Exists(folder) Then Return "Папка " & folder & " ещё не создана: сформируйте отчёт."
            If Environment.OSVersion.Platform = PlatformID.Unix Then
                Process.Start("xdg-open", """" & folder & """")
            Else
                Process.Start(folder)
            End If
            Return ""
        Catch ex As Exception
            Return ex.Message
        End Try
    End Function

End Module
