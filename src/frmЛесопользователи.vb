Imports System.Data.OleDb

''' <summary>
''' A card for one forest user that shows and edits an existing register entry or creates a new one.
''' The caller sets the public fields before Show: Mode, parentName, frmParent, addWhere for an
''' existing entry, and codeLesn for a new one. Load builds the forestry list for Параметры.codeSub
''' with "00" first. For any mode other than "New", it fills the fields from the first row that
''' addWhere selects. Saving inserts with a fresh GUID or updates by Id_LP. When the card was opened
''' from the contract form, saving also refreshes that form's user list and selects this user, and
''' closing shows the form that opened the card.
''' </summary>
Public Class frmЛесопользователи
    ''' <summary>"Edit" - карточка существующего лесопользователя, "New" - новый лесопользователь.</summary>
    Public Mode As String = ""
    ''' <summary>Кто открыл форму: "Contracts" - список договоров, "Contact" - форма договора (frmParent).</summary>
    Public parentName As String = ""
    ''' <summary>"Info" - информация о лесопользователе.</summary>
    Public assignment As String = ""
    Public frmParent As frmВводПравкаДоговора = Nothing
    ''' <summary>Отбор лесопользователя "WHERE A.Id_LP='…'" (A - РеестрЛесопользователей).</summary>
    Public addWhere As String = ""
    ''' <summary>Лесничество нового лесопользователя.</summary>
    Public codeLesn As String = ""

    Private idLP As String = ""

    Private Sub frmЛесопользователи_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' "New" takes priority for the title; otherwise assignment "Info" picks the info title,
        ' and anything else gets the plain one.
        Text = IIf(Mode = "New", "Новый лесопользователь", IIf(assignment = "Info", "Информация о лесопользователе", "Лесопользователь"))
        ' "00" - лесопользователь есть в списке любого лесничества
        Dim tbl As New DataTable
        tbl.Columns.Add("КодЛесничества")
        tbl.Columns.Add("НаименованиеЛесничества")
        tbl.Rows.Add("00", "(все лесничества)")
        ' The list holds only the forestries of the current subject, sorted by code.
        For Each row As DataRow In Параметры.ds.Tables("Словарь_Лесничеств").Select("КодСубъектаРФ='" & Параметры.codeSub & "'", "КодЛесничества")
            tbl.Rows.Add(row("КодЛесничества"), row("НаименованиеЛесничества"))
        Next
        With cmbox_Лесничество
            .DisplayMember = "НаименованиеЛесничества"
            .ValueMember = "КодЛесничества"
            .DataSource = tbl
        End With

        If Mode = "New" Then
            ' A new user starts in the caller's forestry. Load returns without reading the
            ' database, so idLP stays empty until the save creates it.
            cmbox_Лесничество.SelectedValue = codeLesn
            Exit Sub
        End If
        Using cnt As New OleDbConnection(String.Format(Параметры.strConnBD, Параметры.strBD))
            Try
                cnt.Open()
                Dim command As New OleDbCommand("SELECT A.Id_LP, A.Лесопользователь, A.ОПФ_краткое, A.ИНН, A.ЮридическийАдрес, A.ФактическийАдрес, A.КодЛесничества " &
                                                "FROM РеестрЛесопользователей AS A " & addWhere, cnt)
                Using reader = command.ExecuteReader()
                    ' Only the first row fills the form. If no row matches, the fields stay blank
                    ' and idLP stays empty.
                    If reader.Read() Then
                        idLP = reader(0).ToString
                        txtbox_Лесопользователь.Text = reader(1).ToString
                        txtbox_ОПФ.Text = reader(2).ToString
                        txtbox_ИНН.Text = reader(3).ToString
                        txtbox_ЮридическийАдрес.Text = reader(4).ToString
                        txtbox_ФактическийАдрес.Text = reader(5).ToString
                        ' Columns are read by position in the order of the SELECT list.
                        cmbox_Лесничество.SelectedValue = reader(6).ToString
                    End If
                End Using
            Catch ex As Exception
                MsgBox(ex.Message, MsgBoxStyle.Exclamation, "Ошибка при загрузке лесопользователя")
            End Try
        End Using
    End Sub

    Private Sub btn_Сохранить_Click(sender As Object, e As EventArgs) Handles btn_Сохранить.Click
        ' Only the name is required; the other fields may be blank and are saved trimmed.
        If Trim(txtbox_Лесопользователь.Text) = "" Then
            MsgBox("Не введено наименование лесопользователя!", MsgBoxStyle.Exclamation, "Сохранение невозможно")
            Exit Sub
        End If
        Using cnt As New OleDbConnection(String.Format(Параметры.strConnBD, Параметры.strBD))
            Try
                cnt.Open()
                Dim command As OleDbCommand
                If Mode = "New" Then
                    ' Id_LP уникален и между базами лесничеств, которые сводятся загрузкой
                    idLP = Guid.NewGuid.ToString
                    command = New OleDbCommand("INSERT INTO РеестрЛесопользователей (Лесопользователь, ОПФ_краткое, ИНН, ЮридическийАдрес, ФактическийАдрес, КодЛесничества, КодСубъектаРФ, Id_LP) " &
                                               "VALUES (?, ?, ?, ?, ?, ?, ?, ?)", cnt)
                Else
                    command = New OleDbCommand("UPDATE РеестрЛесопользователей SET Лесопользователь=?, ОПФ_краткое=?, ИНН=?, ЮридическийАдрес=?, ФактическийАдрес=?, КодЛесничества=? " &
                                               "WHERE Id_LP=?", cnt)
                End If
                ' The text boxes are in the column order that both statements share, because the ?
                ' markers bind by position.
                For Each txtbox In {txtbox_Лесопользователь, txtbox_ОПФ, txtbox_ИНН, txtbox_ЮридическийАдрес, txtbox_ФактическийАдрес}
                    command.Parameters.AddWithValue("?", Trim(txtbox.Text))
                Next
                ' After the forestry, the subject is added for INSERT only. Id_LP goes last, since
                ' it fills the INSERT's last column and the UPDATE's WHERE.
                command.Parameters.AddWithValue("?", cmbox_Лесничество.SelectedValue.ToString)
                If Mode = "New" Then command.Parameters.AddWithValue("?", Параметры.codeSub)
                command.Parameters.AddWithValue("?", idLP)
                command.ExecuteNonQuery()
                Mode = "Edit"
            Catch ex As Exception
                MsgBox(ex.Message, MsgBoxStyle.Exclamation, "Ошибка при сохранении лесопользователя")
                ' On error the form stays open, keeping what was typed.
                Exit Sub
            End Try
        End Using
        ' Список лесопользователей формы договора - с новыми данными и с этим лесопользователем
        If parentName = "Contact" Then
            ' The register is reloaded from the database first, because the contract form's list
            ' filters a copy of Параметры.ds. The list is then rebuilt with idLP selected.
            m_Functions.m_ОбновитьРеестрЛесопользователей()
            m_Functions.m_ОбновитьЛеспользователей_ВводДоговора(frmParent, idLP)
        End If
        Close()
    End Sub

    Private Sub btn_Выход_Click(sender As Object, e As EventArgs) Handles btn_Выход.Click
        Close()
    End Sub

    ''' <summary>
    ''' Открывшая форма только скрылась, поэтому показывается снова.
    ''' </summary>
    Private Sub frmЛесопользователи_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        ' frmParent must be set whenever parentName is "Contact". "Contracts" shows the default
        ' frmДоговоры, and any other value shows nothing.
        If parentName = "Contact" Then
            frmParent.Show()
        ElseIf parentName = "Contracts" Then
            frmДоговоры.Show()
        End If
    End Sub
End Class
