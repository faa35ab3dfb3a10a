Imports System.Data.OleDb

''' <summary>
''' Main menu: it picks the subject, forestry, year and report period, keeps that choice in
''' Параметры and the database, and opens the other forms. On load it reads the reference tables
''' into Параметры.ds, fills the combo boxes, restores the last stored choice from с_Вход, then
''' clears the loading flag and writes the choice once. Each later change writes the choice again. A
''' subject change first rebuilds the forestry list under the loading flag, so the rebuild's own
''' selection events write nothing. Navigation buttons show another form and hide this one;
''' frmДоговорыПрекращенные shows it again when it closes.
''' </summary>
Public Class frmГлавная
    ''' <summary>
    ''' True while the lists are being filled, so that the choice is written only once it is whole.
    ''' </summary>
    Private loading As Boolean = True

    Private Sub frmГлавная_Load(sender As Object, e As EventArgs) Handles Me.Load
        ' The organization caption comes from Параметры.
        lbl_Организация.Text = Параметры.strНадписьОбОрганизации
        Dim tblВход As New DataTable
        Try
            ' The connection string is a format string that takes the database path as {0}. Every
            ' method here opens its own connection this way.
            Using cnt As New OleDbConnection(String.Format(Параметры.strConnBD, Параметры.strBD))
                cnt.Open()
                ' Справочники, которые остальные формы берут из Параметры.ds (первый столбец - код)
                For Each nameTable As String In {"Словарь_СубъектовРФ", "Словарь_Лесничеств", "Сп_ПериодОтчёта", "Сп_ВидПраваПользования", "Сп_ОснованиеПредоставленияУчастка",
                                                 "Сп_ОснованиеПредоставленияУчасткаСтар", "Сп_СрокДействия", "Сп_РазработчикиПроектов", "Сп_ВидИcпользованияЛесовЧ1"}
                    Dim tbl As New DataTable(nameTable)
                    ' ORDER BY 1 sorts each table by its first column, the code. Each table keeps
                    ' its source name, so it can be found as Tables(name). DataTableCollection.Add
                    ' rejects a name that is already present, so ds must not yet hold these
                    ' tables.
                    tbl.Load(New OleDbCommand("SELECT * FROM " & nameTable & " ORDER BY 1", cnt).ExecuteReader())
                    Параметры.ds.Tables.Add(tbl)
                Next
                ' Предыдущий выбор
                tblВход.Load(New OleDbCommand("SELECT КодСубъектаРФ, КодЛесничества, Год, Период FROM с_Вход", cnt).ExecuteReader())
            End Using
        Catch ex As Exception
            ' The form closes on failure. Exit Sub is still needed because Close does not end this
            ' method, and the combo boxes below would otherwise bind to tables that were never
            ' loaded.
            MsgBox("Не удалось открыть базу данных " & Параметры.strBD & vbNewLine & ex.Message, MsgBoxStyle.Exclamation, "Ошибка")
            Me.Close()
            Exit Sub
        End Try

        ' Binding a DataSource raises SelectedIndexChanged, but loading is still True here, so the
        ' handlers return without writing.
        With cmbox_Субъект
            .DisplayMember = "НаименованиеСубъектаРФ"
            .ValueMember = "КодСубъектаРФ"
            .DataSource = Параметры.ds.Tables("Словарь_СубъектовРФ")
        End With
        ' The years run from 2016 to the current year as strings, so the list gains one entry each
        ' new year.
        For iYear = 2016 To Now.Year
            cmbox_ГодR.Items.Add(iYear.ToString)
        Next
        ' The current year is only the default; a stored choice below replaces it.
        cmbox_ГодR.Text = Now.Year.ToString
        With cmbox_ПериодR
            .DisplayMember = "Наименование"
            .ValueMember = "КодПериодаОтчёта"
            .DataSource = Параметры.ds.Tables("Сп_ПериодОтчёта")
        End With

        ' The last row of с_Вход holds the previous choice.
        If tblВход.Rows.Count > 0 Then
            Dim row As DataRow = tblВход.Rows(tblВход.Rows.Count - 1)
            cmbox_Субъект.SelectedValue = row("КодСубъектаРФ").ToString
            ' The forestry list must be rebuilt for the restored subject before its stored
            ' forestry can be selected. Otherwise the list still holds the forestries of whichever
            ' subject was bound first.
            m_СписокЛесничеств()
            cmbox_Лесничество.SelectedValue = row("КодЛесничества").ToString
            ' The year is set through Text because its items are plain strings with no
            ' ValueMember.
            cmbox_ГодR.Text = row("Год").ToString
            cmbox_ПериодR.SelectedValue = row("Период").ToString
        Else
            ' With no stored row, the list is built for the first bound subject and defaults to
            ' "(Все)".
            m_СписокЛесничеств()
        End If

        ' The flag is cleared before writing, so handlers act from here on. The write runs even
        ' when nothing changed, so Параметры always reflects what is on screen.
        loading = False
        m_ЗаписатьВыбор()
    End Sub

    ''' <summary>
    ''' Fills the forestries of the chosen subject, after the entry "(Все)" that stands for all of them.
    ''' </summary>
    Private Sub m_СписокЛесничеств()
        Dim tbl As New DataTable
        tbl.Columns.Add("КодЛесничества")
        tbl.Columns.Add("НаименованиеЛесничества")
        tbl.Rows.Add("*", "(Все)")
        ' The filter matches the subject code and sorts by forestry code. The "*" row always comes
        ' first, so a subject with no forestries gives a list holding only "(Все)". Other code
        ' tests codeLes = "*" to mean all forestries.
        For Each row As DataRow In Параметры.ds.Tables("Словарь_Лесничеств").Select("КодСубъектаРФ='" & cmbox_Субъект.SelectedValue.ToString & "'", "КодЛесничества")
            tbl.Rows.Add(row("КодЛесничества"), row("НаименованиеЛесничества"))
        Next
        With cmbox_Лесничество
            .DisplayMember = "НаименованиеЛесничества"
            .ValueMember = "КодЛесничества"
            ' Assigning DataSource selects the first row, so "(Все)" becomes the selection after
            ' every rebuild.
            .DataSource = tbl
        End With
    End Sub

    ''' <summary>
    ''' Keeps the choice in Параметры and writes it as the one row of с_Вход that every report reads.
    ''' </summary>
    Private Sub m_ЗаписатьВыбор()
        Параметры.codeSub = cmbox_Субъект.SelectedValue.ToString
        Параметры.nameSub = cmbox_Субъект.Text
        Параметры.codeLes = cmbox_Лесничество.SelectedValue.ToString
        Параметры.nameLes = cmbox_Лесничество.Text
        Параметры.codeYear = cmbox_ГодR.Text
        Параметры.codePeriod = cmbox_ПериодR.SelectedValue.ToString
        Try
            Using cnt As New OleDbConnection(String.Format(Параметры.strConnBD, Параметры.strBD))
                cnt.Open()
                ' Every table named in Параметры.listTables is emptied before the insert.
                For Each nameTable As String In Параметры.listTables
                    Dim clean As New OleDbCommand("DELETE FROM " & nameTable, cnt)
                    clean.ExecuteNonQuery()
                Next
                ' OLE DB binds ? markers by position and ignores the parameter names, so the order
                ' of the Add calls must match the column list.
                Dim command As New OleDbCommand("INSERT INTO с_Вход (КодСубъектаРФ, КодЛесничества, Год, Период) VALUES (?, ?, ?, ?)", cnt)
                command.Parameters.AddWithValue("@КодСубъектаРФ", Параметры.codeSub)
                command.Parameters.AddWithValue("@КодЛесничества", Параметры.codeLes)
                command.Parameters.AddWithValue("@Год", Параметры.codeYear)
                command.Parameters.AddWithValue("@Период", Параметры.codePeriod)
                command.ExecuteNonQuery()
            End Using
        Catch ex As Exception
            ' A failure only warns. Параметры has already been updated, so the choice in memory
            ' can differ from the stored row.
            MsgBox("Не удалось сохранить выбор:" & vbNewLine & ex.Message, MsgBoxStyle.Exclamation, "Ошибка")
        End Try
    End Sub

    Private Sub cmbox_Субъект_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbox_Субъект.SelectedIndexChanged
        ' While loading is True, both this handler and the forestry handler return. That guard
        ' keeps the list rebuild from writing a half-set choice, and it also blocks the restore
        ' steps in Load.
        If loading Then Exit Sub
        loading = True
        m_СписокЛесничеств()
        loading = False
        ' One write runs after both the subject and the new forestry selection are settled.
        m_ЗаписатьВыбор()
    End Sub

    ''' <summary>
    ''' One handler serves the other three boxes; a change there only rewrites the choice.
    ''' </summary>
    Private Sub cmbox_Выбор_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbox_Лесничество.SelectedIndexChanged, cmbox_ГодR.SelectedIndexChanged, cmbox_ПериодR.SelectedIndexChanged
        If loading Then Exit Sub
        m_ЗаписатьВыбор()
    End Sub

    Private Sub btn_Договоры_Click(sender As Object, e As EventArgs) Handles btn_Договоры.Click
        frmДоговоры.Show()
        Me.Hide()
    End Sub

    Private Sub btn_ДоговорыПрекращенные_Click(sender As Object, e As EventArgs) Handles btn_ДоговорыПрекращенные.Click
        frmДоговорыПрекращенные.Show()
        Me.Hide()
    End Sub

    Private Sub btn_Отчеты_Click(sender As Object, e As EventArgs) Handles btn_Отчеты.Click
        L_Отчеты.Show()
        Me.Hide()
    End Sub

    Private Sub btn_Импорт_Click(sender As Object, e As EventArgs) Handles btn_Импорт.Click
        ' frmИмпорт does not show this form again when it closes, so it is a dialog over it.
        Using frm As New frmИмпорт
            ' Using disposes the dialog once ShowDialog returns.
            frm.ShowDialog(Me)
        End Using
    End Sub

    Private Sub btn_Пересылка_Click(sender As Object, e As EventArgs) Handles btn_Пересылка.Click
        ' The names as the form shows them: the contract report overwrites Параметры.nameLes.
        mdlЭкспорт6ОИП.СоздатьПересФайл(cmbox_Субъект.Text, cmbox_Лесничество.Text, cmbox_ПериодR.Text)
    End Sub

    Private Sub btn_Выход_Click(sender As Object, e As EventArgs) Handles btn_Выход.Click
        Me.Close()
    End Sub
End Class
