Imports ClosedXML.Excel

''' <summary>
''' The report routines of L_Аналитика, called as the reports form calls them, with the workbooks
''' they write read back. Figures are those of data/contracts.sql.
''' </summary>
Public Class AnalyticsTests

    ''' <summary>Shows the main form on subject 42, all forestries, 12 months of 2021.</summary>
    Private Shared Sub Choose()
        ' Choose() is called before each report because the report routines read subject,
        ' forestry, year and period from these boxes on the open main form. The value "*" selects
        ' all forestries.
        Dim main = Pr_6OIP_tmp.My.MyProject.Forms.frmГлавная
        main.Show()
        main.cmbox_Субъект.SelectedValue = "42"
        main.cmbox_Лесничество.SelectedValue = "*"
        main.cmbox_ГодR.SelectedItem = "2021"
        main.cmbox_ПериодR.SelectedValue = "2"
    End Sub

    ''' <summary>
    ''' Year, month and day are joined without zero padding, so a one-digit month or day gives a
    ''' one-digit part. The report routines name the output folder the same way, and the message
    ''' checks rely on that.
    ''' </summary>
    Private Shared ReadOnly Today As String = Now.Year & "_" & Now.Month & "_" & Now.Day

    ''' <summary>A workbook written under Выходные_документы\&lt;today&gt;.</summary>
    Private Shared Function Output(box As Sandbox, name As String) As XLWorkbook
        ' The workbook is opened from disk, so each caller wraps it in Using to release the file.
        Return New XLWorkbook(Path.Combine(box.Folder, "Выходные_документы", Today, name))
    End Function

    ''' <summary>
    ''' Checks a summary sheet: the forestry row, a figure in it, the bold Итого row below the
    ''' forestries and the signature block (two rows under it unless signRow says).
    ''' </summary>
    Private Shared Sub Summary(wb As XLWorkbook, sheet As String, row As Integer, col As Integer, figure As Double, signCol As Integer, Optional signRow As Integer = 0)
        Dim ws = wb.Worksheet(sheet)
        ' The "аренда" title sits in column A of row 2, or in column B when A is empty, because
        ' sheet layouts differ.
        Assert.Equal("аренда", ws.Cell(2, If(ws.Cell(2, 1).IsEmpty(), 2, 1)).GetString())
        Assert.Equal("Анжерское", ws.Cell(row, 1).GetString())
        Assert.Equal(figure, ws.Cell(row, col).GetDouble())
        ' The total label has a trailing space, and the comparison is exact.
        Assert.Equal("Итого ", ws.Cell(row + 1, 1).GetString())
        ' The total repeats the forestry figure, so the seeded data gives a single forestry row
        ' above Итого.
        Assert.Equal(figure, ws.Cell(row + 1, col).GetDouble())
        Assert.True(ws.Cell(row + 1, 1).Style.Font.Bold)
        ' With signRow left at 0, the signature row is row + 3. For example, forestry row 10 puts
        ' Итого on row 11 and "Руководитель" on row 13.
        Assert.Equal("Руководитель", ws.Cell(If(signRow = 0, row + 3, signRow), signCol).GetString())
    End Sub

    <Fact>
    Public Sub SummariesOfTheSectionsHaveForestryRowsTotalsAndSignature()
        Using box As New Sandbox()
            Choose()
            ' The argument picks the right of use. Code 1 gives the "аренда" files. Some routines
            ' take it as a number and others as a string.
            L_Аналитика.L_АренднаяПлата_СВОД(1)
            L_Аналитика.L_ОбъемыИспользования_СВОД(1)
            L_Аналитика.L_Нарушения_СВОД("1")
            L_Аналитика.L_Отчеты_ЗаготовкаНедревесных_СВОД(1)
            L_Аналитика.L_Отчеты_ЗаготовкаДревесины_СВОД("1")
            L_Аналитика.L_ОбъемыРабот_СВОД("1")
            ' Each of the six routines adds the same saved-files message once, so the list must
            ' hold exactly six identical entries in call order.
            Assert.Equal(Enumerable.Repeat("Файлы сохранены в папку \Выходные_документы\" & Today & "\", 6), box.Messages)

            Using wb = Output(box, "6-ОИП_аренда_5_Арендная плата на текущий год.xlsx")
                Summary(wb, "Арендная плата_СВОД_субъект", 10, 7, 250000, 2)
            End Using
            Using wb = Output(box, "6-ОИП_аренда_Объемы_КолВидов.xlsx")
                ' 12-А has two kinds of use: timber and non-timber resources
                Summary(wb, "Объемы_кол-во видов_СВОД", 10, 7, 150.5, 6)
            End Using
            Using wb = Output(box, "6-ОИП_аренда_7_Ответственность за нарушения.xlsx")
                ' The violations sheet is wide, so its signature block starts in column 36.
                Summary(wb, "Нарушения_СВОД_субъект", 9, 9, 15000, 36)
                Assert.Equal("X", wb.Worksheet(1).Cell(9, 2).GetString())
            End Using
            Using wb = Output(box, "6-ОИП_аренда_4_Объемы использования.xlsx")
                ' One workbook holds two summary sheets, and each is checked with its own figure
                ' column and signature column.
                Summary(wb, "Объемы использования_СВОД_суб", 11, 9, 10, 104)
                Summary(wb, "4_1_Объемы недревесных_СВОД_суб", 11, 24, 4, 50)
            End Using
            Using wb = Output(box, "6-ОИП_аренда_3_Заготовка древесины.xlsx")
                Summary(wb, "Заготовка древесины_СВОД_субъек", 12, 3, 150.5, 76)
                Summary(wb, "рубка спелых_СВОД_субъект", 12, 22, 20, 76)
            End Using
            Using wb = Output(box, "6-ОИП_аренда_6_Объемы работ_охрана,защита.xlsx")
                ' On these sheets the signature is on row 15, directly under Итого on row 14, so
                ' signRow is passed explicitly.
                Summary(wb, "Объемы работ_охрана,защита", 13, 4, 12000, 50, 15)
                Summary(wb, "Объемы работ_воспроизводство", 13, 43, 9000, 50, 15)
            End Using
        End Using
    End Sub

    <Fact>
    Public Sub TerminationSummaryCountsByBasis()
        Using box As New Sandbox()
            Choose()
            ' Code "2" gives the ПБП termination report rather than a lease one.
            L_Аналитика.L_ПрекращениеПраваПользования_СВОД("2")
            Using wb = Output(box, "6-ОИП_ПБП_8_Прекращение права пользования.xlsx")
                Dim ws = wb.Worksheet("Прекращение права_СВОД субъект")
                ' The sheet has only one forestry row, and the total row follows it directly.
                Assert.Equal({"Анжерское", "Итого "}, {ws.Cell(10, 1).GetString(), ws.Cell(11, 1).GetString()})
                ' contract 7 ended by agreement (200, the second basis)
                Assert.Equal({0.0, 1.0, 0.0}, {ws.Cell(11, 2).GetDouble(), ws.Cell(11, 3).GetDouble(), ws.Cell(11, 4).GetDouble()})
                ' The signature is two rows under Итого on row 11.
                Assert.Equal("Руководитель", ws.Cell(13, 3).GetString())
            End Using
        End Using
    End Sub

    <Fact>
    Public Sub RightWithNoContractsGivesNoData()
        Using box As New Sandbox()
            Choose()
            ' Deleting every contract of right 3 leaves that report with no rows.
            box.Query("DELETE FROM Договоры WHERE КодВидПраваПользования = '3'")
            L_Аналитика.L_Нарушения_СВОД("3")
            ' With no rows, the only message expected is "Нет данных!!!", and no saved-files
            ' message follows.
            Assert.Equal({"Нет данных!!!"}, box.Messages)
            ' Directory.GetFiles throws when the folder is missing, so the dated output folder
            ' must exist even when no workbook is written.
            Assert.Empty(Directory.GetFiles(Path.Combine(box.Folder, "Выходные_документы", Today)))
        End Using
    End Sub

    <Fact>
    Public Sub NineGlrComparisonHasTotalThenForestries()
        Using box As New Sandbox()
            Choose()
            L_Аналитика.L_9_ГЛР_Свод()
            Using wb = Output(box, "Сведения для сравнения с 9-ГЛР_Свод.xlsx")
                Dim ws = wb.Worksheet("для сравнения с 9-ГЛР")
                ' The period heading comes from the year and period chosen in Choose().
                Assert.Equal("за 12 месяцев 2021 года", ws.Cell(3, 2).GetString())
                Assert.Equal("Наименование лесничества", ws.Cell(9, 1).GetString())
                ' row 11 the total, then the four forestries of subject 42 by name
                Assert.Equal({"Итого ", "Анжерское", "Беловское", "Гурьевское", "Кемеровское"}, Enumerable.Range(11, 5).Select(Function(r) ws.Cell(r, 1).GetString()))
                ' The total in column B equals Анжерское's value, so the other three forestries
                ' contribute nothing to that column.
                Assert.Equal({3.6, 3.6}, {ws.Cell(11, 2).GetDouble(), ws.Cell(12, 2).GetDouble()})
                ' In column J the total matches row 15 (Кемеровское), so only that forestry has a
                ' value there.
                Assert.Equal({2.5, 2.5}, {ws.Cell(11, 10).GetDouble(), ws.Cell(15, 10).GetDouble()})
            End Using
        End Using
    End Sub

    <Fact>
    Public Sub SixOipSummaryFillsTheRowsOfTheTemplateCodes()
        Using box As New Sandbox()
            Choose()
            ' a lease of another subject, with its felling, counts in neither report
            box.Query("INSERT INTO Договоры (КодСубъектаРФ, КодЛесничества, НомерДоговора, ДатаДоговора, КодВидПраваПользования, SqrAll) VALUES ('54', '01', '1', '2020-01-01 00:00:00', '1', 40)")
            box.Query("INSERT INTO ОбъемыЗаготовкиДревесины (КодСубъектаРФ, КодЛесничества, НомерДоговора, ДатаДоговора, КодВидИcпользованияЛесов, ПлощадьФакИспольз, ВсегоУстВсего, ВсегоФактВсего) VALUES ('54', '01', '1', '2020-01-01 00:00:00', '01000', 7, 2, 1)")
            L_Аналитика.L_6_ОИП_Свод()
            ' When all forestries are chosen, the file name carries the subject's name.
            Using wb = Output(box, "Кемеровская область_Форма 6-ОИП_Свод_01.01.2022.xlsx")
                Dim lease = wb.Worksheet("Аренда")
                Assert.Equal("01.01.2022", lease.Cell(9, 3).GetString())
                ' code 10 (timber, row 13): contracts, area, used area, set and felled volumes
                Assert.Equal({1, 150.5, 22, 5, 3.6}, Enumerable.Range(4, 5).Select(Function(c) lease.Cell(13, c).GetDouble()))
                Assert.Equal(33.0, lease.Cell(18, 3).GetDouble())
                Assert.Equal(4.0, lease.Cell(18, 8).GetDouble())
                Assert.Equal(150.5, lease.Cell(56, 5).GetDouble())
                Assert.Equal(0.3, wb.Worksheet("ПБП").Cell(48, 9).GetDouble())
                Assert.Equal(2.5, wb.Worksheet("БП").Cell(36, 5).GetDouble())
            End Using
            ' Кемеровское alone: the free use 3-Б, no lease
            Pr_6OIP_tmp.My.MyProject.Forms.frmГлавная.cmbox_Лесничество.SelectedValue = "13"
            ' With a single forestry chosen, the report is written under a name that ends with the
            ' subject and forestry codes instead of the subject's name.
            L_Аналитика.L_6_ОИП_Свод()
            Using wb = Output(box, "Форма 6-ОИП_Свод_01.01.2022_42_13.xlsx")
                ' Row 56 holds 0 while row 13 stays blank, so the two kinds of row are filled
                ' differently when there is no lease.
                Assert.Equal(0.0, wb.Worksheet("Аренда").Cell(56, 4).GetDouble())
                Assert.True(wb.Worksheet("Аренда").Cell(13, 4).IsEmpty())
                ' The БП figure 2.5 is unchanged, because it comes from Кемеровское alone.
                Assert.Equal(2.5, wb.Worksheet("БП").Cell(36, 5).GetDouble())
            End Using
        End Using
    End Sub

    <Fact>
    Public Sub WorksByContractsListsEachContractUnderTheCompactedDatabase()
        Using box As New Sandbox()
            Choose()
            L_Аналитика.L_ОбъемыРабот_договоры_Memo()
            Assert.Equal({"Файлы сохранены в папку \Выходные_документы\" & Today & "\"}, box.Messages)
            ' No file named strBD plus ".tmp" may remain once the report has finished.
            Assert.False(File.Exists(Параметры.strBD & ".tmp"))
            Using wb = Output(box, "6-ОИП_Договоры_6_Объемы работ.xlsx")
                Dim ws = wb.Worksheet("Объемы работ_охрана,защита")
                Assert.Equal("за 12 месяцев 2021 года", ws.Cell(2, 5).GetString())
                ' Contracts are listed one per row from row 12. The empty fourth cell in column B
                ' is the Итого row, which has no contract number.
                Assert.Equal({"12-А", "7", "3-Б", ""}, Enumerable.Range(12, 4).Select(Function(r) ws.Cell(r, 2).GetString()))
                ' Column C holds the contract date as a real date value, not as text.
                Assert.Equal(New Date(2019, 3, 5), ws.Cell(12, 3).GetDateTime())
                Assert.Equal("Итого ", ws.Cell(15, 1).GetString())
                Assert.Equal({12000.0, 1000.0}, {ws.Cell(15, 10).GetDouble(), ws.Cell(15, 13).GetDouble()})
                ' Here the signature is on the row directly after Итого.
                Assert.Equal("Руководитель", ws.Cell(16, 75).GetString())
            End Using
        End Using
    End Sub

End Class
