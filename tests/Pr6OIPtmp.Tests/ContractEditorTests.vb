Imports System.Reflection
Imports Pr_6OIP_tmp

''' <summary>
''' The contract editor frmВводПравкаДоговора, opened from the contracts list as the program opens it.
''' </summary>
Public Class ContractEditorTests

    ''' <summary>The main form (session 42, all forestries) and the contracts list over it.</summary>
    Private Shared Function ContractsList() As frmДоговоры
        ' The main form is shown first, since the contracts list works over the session it holds.
        Pr_6OIP_tmp.My.MyProject.Forms.frmГлавная.Show()
        Dim list = Pr_6OIP_tmp.My.MyProject.Forms.frmДоговоры
        list.Show()
        Return list
    End Function

    Private Shared Function Editor() As frmВводПравкаДоговора
        ' Single fails when no editor is open or when more than one is, so exactly one editor may
        ' be open at this point.
        Return Application.OpenForms.OfType(Of frmВводПравкаДоговора)().Single()
    End Function

    ''' <summary>The cell of column name in the grid row whose code column holds code.</summary>
    Private Shared Function Cell(grid As DataGridView, code As String, name As String) As DataGridViewCell
        ' The code is read from the fifth cell (index 4). Single throws when the code is missing
        ' or repeated in the grid, and name picks the column by its name.
        Return grid.Rows.Cast(Of DataGridViewRow)().Single(Function(r) r.Cells(4).Value.ToString() = code).Cells(name)
    End Function

    ''' <summary>The menu that the form has just shown (Mono's ToolStripManager keeps every tool strip).</summary>
    Private Shared Function ShownMenu() As ContextMenuStrip
        ' The private static "toolstrips" field is read by reflection. It holds weak references,
        ' so a target can be Nothing once collected.
        Dim strips = CType(GetType(ToolStripManager).GetField("toolstrips", BindingFlags.NonPublic Or BindingFlags.Static).GetValue(Nothing), List(Of WeakReference))
        ' TryCast drops collected and non-menu entries. The last visible menu is taken as the one
        ' just shown, and Last throws if none is visible.
        Return strips.Select(Function(w) TryCast(w.Target, ContextMenuStrip)).Last(Function(m) m IsNot Nothing AndAlso m.Visible)
    End Function

    ''' <summary>A value of the new contract 15 in a section table, from the row of code (the fifth column).</summary>
    Private Shared Function Value(box As Sandbox, table As String, code As String, column As String) As Object
        Dim codeColumn = box.Query("PRAGMA table_info(" & table & ")").Rows(4)("name").ToString()
        ' The SQL is built by string formatting. Rows(0) throws when contract 15 has no row for
        ' that code.
        Return box.Query(String.Format("SELECT {0} FROM {1} WHERE НомерДоговора='15' AND {2}='{3}'", column, table, codeColumn, code)).Rows(0)(0)
    End Function

    <Fact>
    Public Sub NewContractIsSavedWithEverySectionAndTotalsFollowTheCells()
        Using box As New Sandbox()
            ContractsList().btn_NewContract.PerformClick()
            Dim ed = Editor()
            ' The section pages stay disabled until the contract key has been saved once.
            Assert.False(ed.tabcntrl_Pages.Enabled)
            ed.cmbox_Лесничество.SelectedValue = "02"
            ed.txtbox_НомерДоговора.Text = "15"
            ed.datepicker_ДатаДоговора.Value = New Date(2020, 2, 10)
            ed.cmbox_Лесопользователь.SelectedValue = "1"
            ' This first save writes only the key row of Договоры and enables the pages.
            ed.btn_0_СохранитьДанные.PerformClick()
            Assert.True(ed.tabcntrl_Pages.Enabled)
            ' Dates are stored as text in the form 'yyyy-MM-dd HH:mm:ss', so the lookup must match
            ' that text exactly.
            Assert.Equal(1, box.Query("SELECT * FROM Договоры WHERE КодЛесничества='02' AND НомерДоговора='15' AND ДатаДоговора='2020-02-10 00:00:00'").Rows.Count)

            ed.txtbox_Местоположение.Text = "Беловское лесничество, квартал 5"
            ed.txtbox_КадастрНомер.Text = "42:02:0000000:15"
            ed.cmbox_ОснованиеПредоставления.SelectedValue = "2"
            ed.cmbox_ВидПользования.SelectedValue = "1"
            ed.cmbox_СрокДействия.SelectedValue = "049"
            Cell(ed.dtGrid_2, "1100", "Значение").Value = "20"
            Cell(ed.dtGrid_2, "1110", "Значение").Value = "20"
            ' Cells take text with a decimal comma: "2,5" and "1" add up to the 3.5 asserted
            ' below.
            Cell(ed.VolumesGrid, "01410", "ЭксплУстСплош").Value = "2,5"
            Cell(ed.VolumesGrid, "01410", "ЭксплУстВыбор").Value = "1"
            Cell(ed.dtGrid_4, "02000", "ПлощадьУстан").Value = "3"
            Cell(ed.dtGrid_5, "06", "ФедеральныйБюджет").Value = "100"
            Cell(ed.dtGrid_5, "06", "БюджетСубъекта").Value = "50"
            Cell(ed.dtGrid_6, "10100", "ОбъёмУстанЕжегод").Value = "4"
            Cell(ed.dtGrid_7, "040", "ОбъемНарушения").Value = "0,5"
            ' The end date is typed day.month.year and is read back as a date from Прекращение.
            Cell(ed.dtGrid_8, "200", "ДатаПрекращения").Value = "20.01.2021"

            ' Сплош + Выбор, Защит + Экспл, then the felling kind, the tree group and 01000.
            For Each total In {Cell(ed.VolumesGrid, "01410", "ЭксплУстВсего"), Cell(ed.VolumesGrid, "01410", "ВсегоУстВсего"),
                               Cell(ed.VolumesGrid, "01400", "ВсегоУстВсего"), Cell(ed.VolumesGrid, "01100", "ВсегоУстВсего"),
                               Cell(ed.VolumesGrid, "01000", "ВсегоУстВсего")}
                ' The 3.5 climbs through five levels, from Экспл and Всего of 01410 up to 01000. A
                ' break at any level fails the loop.
                Assert.Equal(3.5, CDbl(total.Value))
            Next
            ' Rent = federal + subject budget; 05 sums its halves.
            Assert.Equal(150, CDbl(Cell(ed.dtGrid_5, "06", "АренднаяПлата").Value))
            Assert.Equal(150, CDbl(Cell(ed.dtGrid_5, "05", "АренднаяПлата").Value))
            ' The top total is computed, so the user cannot edit it.
            Assert.True(Cell(ed.VolumesGrid, "01000", "ВсегоУстВсего").ReadOnly)

            ' This second save writes every section, and it adds only the one success message.
            ed.btn_0_СохранитьДанные.PerformClick()
            Assert.Equal({"Договор сохранен. " & vbNewLine & vbNewLine}, box.Messages)
            Dim dg = box.Query("SELECT Местоположение, КодВидПраваПользования, КодСрокДействия, SqrAll, ПереченьВидовИспользования FROM Договоры WHERE НомерДоговора='15'").Rows(0)
            Assert.Equal({"Беловское лесничество, квартал 5", "1", "049", "20"}, {dg(0), dg(1), dg(2), dg(3)}.Select(Function(v) v.ToString()).ToArray())
            ' ПереченьВидовИспользования is text, so only the two expected entries are checked, by
            ' substring.
            Assert.Contains("- заготовка древесины", dg(4).ToString())
            Assert.Contains("- заготовка живицы", dg(4).ToString())
            Assert.Equal(20.0, Value(box, "Характеристика", "1100", "Значение"))
            Assert.Equal(3.5, Value(box, "ОбъемыЗаготовкиДревесины", "01000", "ВсегоУстВсего"))
            Assert.Equal(1.0, Value(box, "ОбъемыЗаготовкиДревесины", "01410", "ЭксплУстВыбор"))
            Assert.Equal(3.0, Value(box, "ОбъемыЗаготовкиНеДревесины", "02000", "ПлощадьУстан"))
            Assert.Equal(150.0, Value(box, "АренднаяПлата", "05", "АренднаяПлата"))
            Assert.Equal(4.0, Value(box, "ОбъемыМероприятий", "10100", "ОбъёмУстанЕжегод"))
            Assert.Equal(0.5, Value(box, "Нарушения", "040", "ОбъемНарушения"))
            Assert.Equal(New Date(2021, 1, 20), Value(box, "Прекращение", "200", "ДатаПрекращения"))
        End Using
    End Sub

    <Fact>
    Public Sub ExistingContractIsEditedCheckedAndSaved()
        Using box As New Sandbox()
            ' The previous contract 5 that 12-А names, of the same leaseholder in the same forestry.
            box.Query("INSERT INTO Договоры (КодСубъектаРФ, КодЛесничества, НомерДоговора, ДатаДоговора, Id_LP, Местоположение, КодОснованияПредоставленияУчастка) " &
                      "VALUES ('42', '01', '5', '2009-03-01 00:00:00', '2', 'Анжерское лесничество, квартал 12', '2')")
            Dim list = ContractsList()
            list.dtGrid.Rows.Cast(Of DataGridViewRow)().Single(Function(r) r.Cells("НомерДоговора").Value.ToString() = "12-А").Selected = True
            list.btn_EditContract.PerformClick()
            Dim ed = Editor()
            ' The location shown is 12-А's own, not the previous contract 5's.
            Assert.Equal("Анжерское лесничество, кварталы 12-14", ed.txtbox_Местоположение.Text)
            ' All three boxes are checked together with non-short-circuit And.
            Assert.True(ed.ItemCheckBox01000.Checked And ed.ItemCheckBox03000.Checked And Not ed.ItemCheckBox02000.Checked)

            ed.txtbox_НомерГЛР.Text = "42-01-099"
            ' Unticking clears the previous contract; choosing it again fills it back. 12-А itself is not offered.
            ed.checkbox_ЗаключенНовСрок.Checked = False
            ed.checkbox_ЗаключенНовСрок.Checked = True
            ed.btn_AddOldContract.PerformClick()
            Dim menu = ShownMenu()
            Assert.Equal({"5 от 01.03.2009"}, menu.Items.Cast(Of ToolStripItem)().Select(Function(i) i.Text).ToArray())
            ' A click on an item raises the menu's ItemClicked (PerformClick raises only the item's Click).
            GetType(ToolStrip).GetMethod("OnItemClicked", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(menu, {New ToolStripItemClickedEventArgs(menu.Items(0))})
            ' Index 2 is the third tab, which holds VolumesGrid.
            ed.tabcntrl_Pages.SelectedIndex = 2
            Assert.False(ed.VolumesGrid.Columns("Сумма").Visible)
            Cell(ed.VolumesGrid, "01430", "ЭксплУстВыбор").Value = "2"
            ' The total is compared to five decimal places because the sum is a floating value.
            Assert.Equal(5.2, CDbl(Cell(ed.VolumesGrid, "01000", "ВсегоУстВсего").Value), 5)
            ' A new number and a date before 2016, where the ГЛР number stands for the cadastral one:
            ' the data and the sections move with the key.
            ed.txtbox_НомерДоговора.Text = "12-Б"
            ed.datepicker_ДатаДоговора.Value = New Date(2010, 3, 15)
            ed.txtbox_КадастрНомер.Text = ""
            ' The check-all run adds "Ошибок нет" ahead of the save message.
            ed.btn_Контроль_Все.PerformClick()
            ed.btn_0_СохранитьДанные.PerformClick()
            Assert.Equal({"Ошибок нет", "Договор сохранен. " & vbNewLine & vbNewLine}, box.Messages)

            Dim dg = box.Query("SELECT НомерУчетнойЗаписиГЛР, ДатаГосРегистрации, НомерДоговораСтар, ДатаДоговораСтар, КодОснованияПредоставленияУчасткаСтар, Местоположение FROM Договоры WHERE НомерДоговора='12-Б' AND ДатаДоговора='2010-03-15 00:00:00'").Rows(0)
            ' The old-contract fields carry contract 5's number, date and basis code "2", picked
            ' from the menu.
            Assert.Equal({"42-01-099", New Date(2019, 3, 20), "5", New Date(2009, 3, 1), "2", "Анжерское лесничество, кварталы 12-14"}, dg.ItemArray)
            ' UNION ALL returns no rows only when the old key is gone from both Договоры and
            ' Характеристика.
            Assert.Empty(box.Query("SELECT НомерДоговора FROM Договоры WHERE НомерДоговора='12-А' UNION ALL SELECT НомерДоговора FROM Характеристика WHERE НомерДоговора='12-А'").Rows)
            ' All 13 characteristic rows follow the new number and date.
            Assert.Equal(13, box.Query("SELECT * FROM Характеристика WHERE НомерДоговора='12-Б' AND ДатаДоговора='2010-03-15 00:00:00'").Rows.Count)
            ' The changed Выбор value and its sum are stored both at 01400 and at the top code
            ' 01000.
            For Each code In {"01400", "01000"}
                Dim wood = box.Query("SELECT ЭксплУстВыбор, ЭксплУстВсего FROM ОбъемыЗаготовкиДревесины WHERE НомерДоговора='12-Б' AND КодВидИcпользованияЛесов='" & code & "'").Rows(0)
                Assert.Equal(2.0, wood(0))
                Assert.Equal(5.2, CDbl(wood(1)), 5)
            Next

            ed.btn_Close.PerformClick()
            ' Closing the editor leaves the contracts list shown.
            Assert.True(list.Visible)
        End Using
    End Sub

    <Fact>
    Public Sub LeaseholderAddedFromTheEditorIsChosenThere()
        Using box As New Sandbox()
            ContractsList().btn_NewContract.PerformClick()
            Dim ed = Editor()
            ed.cmbox_Лесничество.SelectedValue = "02"
            ed.btn_ДобавитьЛесопользователь.PerformClick()
            ' The leaseholder card opens as a separate form, and Single requires exactly one such
            ' form to be open.
            Dim card = Application.OpenForms.OfType(Of frmЛесопользователи)().Single()
            card.txtbox_Лесопользователь.Text = "Сосна"
            card.btn_Сохранить.PerformClick()

            Assert.True(ed.Visible)
            ' After the card is saved, the editor stays open and selects the new leaseholder.
            Assert.Equal("Сосна", ed.cmbox_Лесопользователь.Text)
            ' The new leaseholder is registered under the forestry chosen in the editor.
            Assert.Equal("02", box.Query("SELECT КодЛесничества FROM РеестрЛесопользователей WHERE Лесопользователь='Сосна'").Rows(0)(0))
            ' No message box is shown along this path.
            Assert.Empty(box.Messages)
        End Using
    End Sub
End Class
