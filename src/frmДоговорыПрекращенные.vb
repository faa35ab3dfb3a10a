Imports System.Data.OleDb

''' <summary>
''' Lists the contracts of the chosen subject and forestry that have a termination record, and opens
''' the selected one in the contract form. The filter comes from Параметры.codeSub and
''' Параметры.codeLes, where "*" means all forestries. On edit, the contract's key is kept in three
''' fields, this form passes itself to the contract form and hides, and m_ВзятьДанные and
''' m_ВыделитьСтроку are public so the list can be reloaded and the row reselected. Closing this
''' form shows the main menu again.
''' </summary>
Public Class frmДоговорыПрекращенные
    ' Ключ договора, открытого на редактирование: по нему строка выделяется снова, когда форма
    ' договора закрывается и список загружается заново
    Private cdLes As String = ""
    Private cdNum As String = ""
    Private cdDate As String = ""

    Private Sub frmДоговорыПрекращенные_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        m_ВзятьДанные()
    End Sub

    Private Sub frmДоговорыПрекращенные_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        ' The main menu was hidden when this form opened, so it is shown again here.
        frmГлавная.Show()
    End Sub

    Private Sub btn_Close_Click(sender As Object, e As EventArgs) Handles btn_Close.Click
        Close()
    End Sub

    ''' <summary>
    ''' Загружает договоры выбранного субъекта и лесничества, у которых есть прекращение (раздел 8).
    ''' </summary>
    Public Sub m_ВзятьДанные()
        Dim tbl As New DataTable
        Using cnt As New OleDbConnection(String.Format(Параметры.strConnBD, Параметры.strBD))
            Try
                cnt.Open()
                ' EXISTS keeps a contract when any Прекращение row matches all four key parts, and
                ' a contract with several such rows still appears once. The LEFT JOIN keeps
                ' contracts without a matching right-of-use entry, with that column blank. The
                ' inner join to РеестрЛесопользователей drops contracts whose Id_LP is not in the
                ' register. The forestry condition is added only when codeLes is not "*".
                Dim command As New OleDbCommand("SELECT S1.НаименованиеЛесничества, LP.ОПФ_краткое, LP.Лесопользователь, DG.КодСубъектаРФ AS КодСубъектаРФ, DG.КодЛесничества AS КодЛесничества, DG.НомерДоговора, " &
                                                "DG.ДатаДоговора, DG.Id_LP, SP.ВидПраваПользования, DG.SqrAll " &
                                                "FROM РеестрЛесопользователей AS LP INNER JOIN ((Словарь_Лесничеств AS S1 INNER JOIN Договоры AS DG ON (S1.КодЛесничества = DG.КодЛесничества) AND " &
                                                "(S1.КодСубъектаРФ = DG.КодСубъектаРФ)) LEFT JOIN Сп_ВидПраваПользования AS SP ON DG.КодВидПраваПользования = SP.КодВидПраваПользования) ON LP.Id_LP = DG.Id_LP " &
                                                "WHERE EXISTS (SELECT * FROM Прекращение AS PR WHERE PR.КодСубъектаРФ = DG.КодСубъектаРФ AND PR.КодЛесничества = DG.КодЛесничества AND " &
                                                "PR.НомерДоговора = DG.НомерДоговора AND PR.ДатаДоговора = DG.ДатаДоговора) AND DG.КодСубъектаРФ=?" &
                                                IIf(Параметры.codeLes = "*", "", " AND DG.КодЛесничества=?") & " ORDER BY S1.НаименованиеЛесничества, DG.НомерДоговора", cnt)
                command.Parameters.AddWithValue("?", Параметры.codeSub)
                ' The forestry parameter is added only when its ? is in the SQL, so the marker and
                ' parameter counts always match.
                If Параметры.codeLes <> "*" Then command.Parameters.AddWithValue("?", Параметры.codeLes)
                tbl.Load(command.ExecuteReader())
            Catch ex As Exception
                MsgBox(ex.Message, MsgBoxStyle.Exclamation, "Ошибка при загрузке прекращенных договоров")
            End Try
        End Using
        ' After a load error the grid is bound to an empty table.
        dtGrid.DataSource = tbl
    End Sub

    ''' <summary>
    ''' Выделяет договор, который открывался на редактирование.
    ''' </summary>
    Public Sub m_ВыделитьСтроку()
        ' Rows are matched on the text of forestry, number and date, as saved from the same cells
        ' in btn_EditContract. The first match wins. If no row matches, the selection is left
        ' unchanged.
        For Each row As DataGridViewRow In dtGrid.Rows
            If row.Cells("КодЛесничества").Value.ToString = cdLes AndAlso row.Cells("НомерДоговора").Value.ToString = cdNum _
               AndAlso row.Cells("ДатаДоговора").Value.ToString = cdDate Then
                dtGrid.FirstDisplayedScrollingRowIndex = row.Index
                ' Setting CurrentCell moves the selection to the found row, after the scroll has
                ' brought it into view.
                dtGrid.CurrentCell = row.Cells(0)
                Exit Sub
            End If
        Next
    End Sub

    Private Sub btn_EditContract_Click(sender As Object, e As EventArgs) Handles btn_EditContract.Click, dtGrid.DoubleClick
        ' With no row selected there is nothing to open, so the click does nothing further.
        If dtGrid.SelectedRows.Count = 0 Then
            MsgBox("Нет записей для редактирования!", MsgBoxStyle.Exclamation, "Отменено")
            Exit Sub
        End If
        Try
            ' The date is the cell value's ToString text in the current culture, and the contract
            ' form receives it in that form.
            cdLes = dtGrid.SelectedRows(0).Cells("КодЛесничества").Value.ToString()
            cdNum = dtGrid.SelectedRows(0).Cells("НомерДоговора").Value.ToString()
            cdDate = dtGrid.SelectedRows(0).Cells("ДатаДоговора").Value.ToString()
            Dim form As New frmВводПравкаДоговора
            form.mode = "Редактирование"
            form.ForestCode = cdLes
            form.cdNum = cdNum
            form.cdDate = cdDate
            form.LeaseholderId = dtGrid.SelectedRows(0).Cells("Id_LP").Value.ToString()
            ' Форма договора по закрытии обновит этот список и покажет его снова
            form.frmContractsEnd = Me
            form.Show()
            ' The form is hidden rather than closed, so this instance stays alive for the contract
            ' form to refresh and show.
            Hide()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "Ошибки")
        End Try
    End Sub
End Class
