' Tests that drive the contract list forms through the default form instances in MyProject.Forms.
' Choose sets the subject and forestry on the main form and clicks a button. Numbers reads a
' grid's contract numbers, and SelectContract makes a contract the current row before a button is
' clicked. Every form test runs inside a Sandbox block: its Query reads or changes the database,
' and its Messages must stay empty unless the test expects otherwise. The last test calls
' convertDate directly and needs no sandbox.
Imports Pr_6OIP_tmp.My

Public Class ContractsListTests

    ''' <summary>Chooses subject 42 and the forestry on the main form and clicks one of its buttons.</summary>
    Private Shared Sub Choose(codeLes As String, button As Func(Of frmГлавная, Button))
        ' This is the default instance, the same object that later assertions check for visibility
        ' after a list form closes.
        Dim main = MyProject.Forms.frmГлавная
        main.Show()
        ' The subject is set before the forestry. The tests pass "*" where they expect every
        ' forestry's contracts: three numbers, against one for "13".
        main.cmbox_Субъект.SelectedValue = "42"
        main.cmbox_Лесничество.SelectedValue = codeLes
        button(main).PerformClick()
    End Sub

    Private Shared Function Numbers(grid As DataGridView) As String()
        ' The numbers come in the grid's display order. Tests that do not rely on that order sort
        ' the result first.
        Return grid.Rows.Cast(Of DataGridViewRow).Select(Function(r) r.Cells("НомерДоговора").Value.ToString).ToArray()
    End Function

    Private Shared Sub SelectContract(grid As DataGridView, number As String)
        ' Single fails the test unless exactly one row carries the number. Setting CurrentCell to
        ' that row's first cell makes it the current row for the next button click.
        grid.CurrentCell = grid.Rows.Cast(Of DataGridViewRow).Single(Function(r) r.Cells("НомерДоговора").Value.ToString = number).Cells(0)
    End Sub

    <Fact>
    Public Sub ListShowsTheContractsOfTheChosenForestryAndFiltersThem()
        Using box As New Sandbox()
            ' The new name contains both a double quote and an apostrophe, so the leaseholder
            ' filter below must handle both quote characters.
            box.Query("UPDATE РеестрЛесопользователей SET Лесопользователь='Лесхоз ""Д''Арк""' WHERE Id_LP='1'")
            Choose("*", Function(m) m.btn_Договоры)
            Dim list = MyProject.Forms.frmДоговоры
            Assert.True(list.Visible)
            Assert.False(MyProject.Forms.frmГлавная.Visible)
            ' The result is sorted because the grid's order is not part of the expectation.
            Assert.Equal({"12-А", "3-Б", "7"}, Numbers(list.dtGrid).OrderBy(Function(n) n).ToArray())

            ' With "Да" only the terminated contract, 7, remains.
            list.cmbox_ФильтрПрекращен.SelectedItem = "Да"
            list.btn_ФильтрИскать.PerformClick()
            Assert.Equal({"7"}, Numbers(list.dtGrid))
            ' The termination filter goes back to "Все" so that the second search tests the
            ' leaseholder filter alone. Contract 7 belongs to leaseholder 1, as the editor test
            ' shows.
            list.cmbox_ФильтрПрекращен.SelectedItem = "Все"
            list.cmbox_ФильтрЛесполь.SelectedItem = "Лесхоз ""Д'Арк"""
            list.btn_ФильтрИскать.PerformClick()
            Assert.Equal({"7"}, Numbers(list.dtGrid))

            ' Closing the list must show the main form again. Choosing forestry 13 then lists only
            ' 3-Б.
            list.Close()
            Assert.True(MyProject.Forms.frmГлавная.Visible)
            Choose("13", Function(m) m.btn_Договоры)
            Assert.Equal({"3-Б"}, Numbers(MyProject.Forms.frmДоговоры.dtGrid))
            Assert.Empty(box.Messages)
        End Using
    End Sub

    <Fact>
    Public Sub ContractIsDeletedFromTheList()
        Using box As New Sandbox()
            ' The answer is set to OK before the delete click, so any question the form asks is
            ' answered OK.
            box.Answer = DialogResult.OK
            Choose("*", Function(m) m.btn_Договоры)
            Dim list = MyProject.Forms.frmДоговоры
            SelectContract(list.dtGrid, "12-А")
            list.btn_DeleteContract.PerformClick()

            Assert.Equal({"3-Б", "7"}, Numbers(list.dtGrid).OrderBy(Function(n) n).ToArray())
            ' The table is checked as well as the grid, so the deletion must reach the database.
            Assert.Equal({"3-Б", "7"}, box.Query("SELECT НомерДоговора FROM Договоры ORDER BY 1").Rows.Cast(Of DataRow).Select(Function(r) r(0).ToString))
        End Using
    End Sub

    <Fact>
    Public Sub LeaseholderCardIsShownAndSavedFromTheList()
        Using box As New Sandbox()
            Choose("*", Function(m) m.btn_Договоры)
            Dim list = MyProject.Forms.frmДоговоры
            SelectContract(list.dtGrid, "12-А")
            list.btn_Лесопольз.PerformClick()

            ' The card is not a default instance, so it is found through OpenForms.
            Dim card = Application.OpenForms.OfType(Of frmЛесопользователи).Single()
            Assert.False(list.Visible)
            ' These are the fields of the leaseholder of 12-А, Id_LP 2, the row read back below.
            Assert.Equal("Кедр", card.txtbox_Лесопользователь.Text)
            Assert.Equal("4201000002", card.txtbox_ИНН.Text)
            Assert.Equal("01", card.cmbox_Лесничество.SelectedValue)
            card.txtbox_Лесопользователь.Text = "Кедр-2"
            ' The ИНН is left untouched, so the saved row must keep its old value.
            card.cmbox_Лесничество.SelectedValue = "00"
            card.btn_Сохранить.PerformClick()

            Assert.True(list.Visible)
            ' ItemArray follows the column order of the SELECT.
            Assert.Equal({"Кедр-2", "00", "4201000002"}, box.Query("SELECT Лесопользователь, КодЛесничества, ИНН FROM РеестрЛесопользователей WHERE Id_LP='2'").Rows(0).ItemArray)
            Assert.Empty(box.Messages)
        End Using
    End Sub

    <Fact>
    Public Sub TerminatedListOpensAContractAndSelectsItAgainAfterTheEditorCloses()
        Using box As New Sandbox()
            ' Terminating 12-А puts it on the terminated list beside 7. The grid order 12-А then 7
            ' is asserted without sorting.
            box.Query("INSERT INTO Прекращение VALUES ('42', '01', '12-А', '2019-03-05 00:00:00', '100', '2021-02-01 00:00:00')")
            Choose("*", Function(m) m.btn_ДоговорыПрекращенные)
            Dim ended = MyProject.Forms.frmДоговорыПрекращенные
            Assert.Equal({"12-А", "7"}, Numbers(ended.dtGrid))
            SelectContract(ended.dtGrid, "7")
            ended.btn_EditContract.PerformClick()
            Dim editor = Application.OpenForms.OfType(Of frmВводПравкаДоговора).Single()
            Assert.False(ended.Visible)
            ' Contract 7 belongs to forestry 01 and leaseholder 1, and the editor opens in edit
            ' mode.
            Assert.Equal({"Редактирование", "01", "7", "1"}, {editor.mode, editor.ForestCode, editor.cdNum, editor.LeaseholderId})
            editor.Close()

            Assert.True(ended.Visible)
            ' Index 1 is the row of contract 7, so the same contract is current again after the
            ' editor closes.
            Assert.Equal(1, ended.dtGrid.CurrentRow.Index)
            ended.Close()
            Assert.True(MyProject.Forms.frmГлавная.Visible)
            Assert.Empty(box.Messages)
        End Using
    End Sub

    <Fact>
    Public Sub ReportOfTheSelectedContractIsWritten()
        Using box As New Sandbox()
            Choose("*", Function(m) m.btn_Договоры)
            Dim list = MyProject.Forms.frmДоговоры
            SelectContract(list.dtGrid, "12-А")
            list.btn_Отчет.PerformClick()

            ' The search covers all subfolders because the test does not fix the report's
            ' subfolder.
            Dim report = Directory.GetFiles(Path.Combine(box.Folder, "Выходные_документы"), "Отчёт_по_договору.xlsx", SearchOption.AllDirectories).Single()
            Using book As New ClosedXML.Excel.XLWorkbook(report)
                Dim sheet = book.Worksheet("6-ОИП_1_Общие сведения")
                Assert.Equal({"12-А", "АО Кедр"}, {sheet.Cell("C14").GetString(), sheet.Cell("C20").GetString()})
            End Using
        End Using
    End Sub

    <Fact>
    Public Sub ConvertDateReadsTheGridAndPickerFormsDayFirst()
        ' All four values mean 5 March 2019 read day first. The result is written month first.
        For Each value As Object In {"05.03.2019 0:00:00", "05.03.2019", "05/03/2019", New Date(2019, 3, 5)}
            Assert.Equal("#03/05/2019#", m_Functions.convertDate(value))
        Next
    End Sub
End Class
