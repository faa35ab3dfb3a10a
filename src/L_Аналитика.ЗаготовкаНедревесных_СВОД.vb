' Builds one Excel report workbook from a template for a single right-of-use code. It fills each
' of four sheets with per-forestry sums of usage records, followed by a totals row. The method
' first checks that the template exists and that at least one contract carries the code. It then
' reads the subject name and reporting period for the sheet headers and starts one late-bound
' Excel instance. For every sheet it runs a grouped query, then the same query without grouping
' for the totals, then calls shared helpers for formatting, grid and signature. The lists of sheet
' names, queries and column counts are parallel, indexed by sheet number, and must stay in the
' same order.
#Region "Imports"

Imports System.Data.OleDb

#End Region

Partial Module L_Аналитика

#Region "Отчеты коммерческие"

#Region "Отчет по использованию древесины"
    ''' <summary>
    ''' Num is the right-of-use code. It is inserted into every query as quoted text and also picks
    ''' the output file prefix. Results are reported only through message boxes and the saved file;
    ''' nothing is returned.
    ''' </summary>
    Public Sub L_Отчеты_ЗаготовкаНедревесных_СВОД(Num As Integer)
        Dim sSQL As String = ""
        ' The connection string is the configured format with the database path substituted, and
        ' Using disposes the connection on every exit path, including the early Exit Sub for a
        ' missing template.
        Using adoCn As New OleDbConnection(String.Format(Параметры.strConnBD, Параметры.strBD))
            ' Declared outside the Try so the Catch can quit Excel; it stays Nothing until Excel
            ' is created, which is why the Catch tests IsNot Nothing.
            Dim oExcel As Object = Nothing
            Try
                ' Row 11 is the first data row on every sheet; rows 2 to 4 of column B receive the
                ' header text written later.
                Dim rIndex As Integer = 11
                ' Reused as a counter, first for matching contracts and then, per sheet, for the
                ' number of detail rows, which positions the totals row.
                Dim a As Integer = 0
                ' Templates are looked up under Шаблоны and output goes under Выходные_документы,
                ' both relative to the process working directory.
                Dim ПутьТекКаталога As String = System.IO.Directory.GetCurrentDirectory()
                ' If the header query returns no rows, s1 and s2 stay empty and the header cells
                ' are written blank.
                Dim s1 As String = ""
                Dim s2 As String = ""
                Dim TemplateFile As String
                Dim str2 As String
                Dim strFile As String
                ' Runs before the template check, so it is executed even when the method then
                ' exits for a missing template.
                L_АктВыполненияРабот.L_СозданиеПапки_ПодПапки()
                ' Only one template. Dropping its last 13 characters ("_СВОД_субъект") gives the
                ' output base name "4_Объемы использования".
                Dim MassFiles As List(Of String) = New List(Of String) From {"4_Объемы использования_СВОД_субъект"}

                ' Sheet names in the template. Index s here must match MassSQL(s) and
                ' smallMass(s); a name absent from the template makes the Sheets lookup throw,
                ' which ends in the general error branch.
                Dim Massdtabs As List(Of String) = New List(Of String) From {"Объемы использования_СВОД_суб", "4_1_Объемы недревесных_СВОД_суб",
                                                                      "4_2_Объемы пищ и лек_СВОД_суб", "4_3_Объемы сельского х_СВОД_суб"}
                ' One row per forestry. For each use code 02000 through 19000 (18 codes) there are
                ' six columns, aliased as the code plus a digit, e.g. 020001 to 020006: a count of
                ' matching records (sum of 1), then sums of ПлощадьУстан, ПлощадьФакИспольз,
                ' ОбъёмУстанЕжегод, ФактЗаготовлено and ФактЗаготовленоДревесины. Codes other than
                ' 02000 and 04000 get the literal 'X' in columns 4 and 5. The joins keep only
                ' contracts that have volume records matched on date, number, forestry and
                ' subject.
                Dim dt1 As String = "SELECT Словарь_Лесничеств.НаименованиеЛесничества, Sum(IIf([КодВидИcпользованияЛесов]='02000',1,0)) AS 020001, Sum(IIf([КодВидИcпользованияЛесов]='02000',[ПлощадьУстан],0)) AS 020002, Sum(IIf([КодВидИcпользованияЛесов]='02000',[ПлощадьФакИспольз],0)) AS 020003, Sum(IIf([КодВидИcпользованияЛесов]='02000',[ОбъёмУстанЕжегод],0)) AS 020004, Sum(IIf([КодВидИcпользованияЛесов]='02000',[ФактЗаготовлено],0)) AS 020005,  Sum(IIf([КодВидИcпользованияЛесов]='02000',[ФактЗаготовленоДревесины],0)) AS 020006, Sum(IIf([КодВидИcпользованияЛесов]='03000',1,0)) AS 030001, Sum(IIf([КодВидИcпользованияЛесов]='03000',[ПлощадьУстан],0)) AS 030002, Sum(IIf([КодВидИcпользованияЛесов]='03000',[ПлощадьФакИспольз],0)) AS 030003, 'X' AS 030004, 'X' AS 030005, Sum(IIf([КодВидИcпользованияЛесов]='03000',[ФактЗаготовленоДревесины],0)) AS 030006,  Sum(IIf([КодВидИcпользованияЛесов]='04000',1,0)) AS 040001, Sum(IIf([КодВидИcпользованияЛесов]='04000',[ПлощадьУстан],0)) AS 040002, Sum(IIf([КодВидИcпользованияЛесов]='04000',[ПлощадьФакИспольз],0)) AS 040003, Sum(IIf([КодВидИcпользованияЛесов]='04000',[ОбъёмУстанЕжегод],0)) AS 040004, Sum(IIf([КодВидИcпользованияЛесов]='04000',[ФактЗаготовлено],0)) AS 040005, Sum(IIf([КодВидИcпользованияЛесов]='04000',[ФактЗаготовленоДревесины],0)) AS 040006,  Sum(IIf([КодВидИcпользованияЛесов]='05000',1,0)) AS 050001, Sum(IIf([КодВидИcпользованияЛесов]='05000',[ПлощадьУстан],0)) AS 050002, Sum(IIf([КодВидИcпользованияЛесов]='05000',[ПлощадьФакИспольз],0)) AS 050003, 'X' AS 050004, 'X' AS 050005, Sum(IIf([КодВидИcпользованияЛесов]='05000',[ФактЗаготовленоДревесины],0)) AS 050006, Sum(IIf([КодВидИcпользованияЛесов]='06000',1,0)) AS 060001, Sum(IIf([КодВидИcпользованияЛесов]='06000',[ПлощадьУстан],0)) AS 060002,  Sum(IIf([КодВидИcпользованияЛесов]='06000',[ПлощадьФакИспольз],0)) AS 060003, 'X' AS 060004, 'X' AS 060005, Sum(IIf([КодВидИcпользованияЛесов]='06000',[ФактЗаготовленоДревесины],0)) AS 060006, Sum(IIf([КодВидИcпользованияЛесов]='07000',1,0)) AS 070001, Sum(IIf([КодВидИcпользованияЛесов]='07000',[ПлощадьУстан],0)) AS 070002, Sum(IIf([КодВидИcпользованияЛесов]='07000',[ПлощадьФакИспольз],0)) AS 070003, 'X' AS 070004, 'X' AS 070005,  Sum(IIf([КодВидИcпользованияЛесов]='07000',[ФактЗаготовленоДревесины],0)) AS 070006, Sum(IIf([КодВидИcпользованияЛесов]='08000',1,0)) AS 080001, Sum(IIf([КодВидИcпользованияЛесов]='08000',[ПлощадьУстан],0)) AS 080002, Sum(IIf([КодВидИcпользованияЛесов]='08000',[ПлощадьФакИспольз],0)) AS 080003, 'X' AS 080004, 'X' AS 080005, Sum(IIf([КодВидИcпользованияЛесов]='08000',[ФактЗаготовленоДревесины],0)) AS 080006, Sum(IIf([КодВидИcпользованияЛесов]='09000',1,0)) AS 090001,  Sum(IIf([КодВидИcпользованияЛесов]='09000',[ПлощадьУстан],0)) AS 090002, Sum(IIf([КодВидИcпользованияЛесов]='09000',[ПлощадьФакИспольз],0)) AS 090003, 'X' AS 090004, 'X' AS 090005, Sum(IIf([КодВидИcпользованияЛесов]='09000',[ФактЗаготовленоДревесины],0)) AS 090006, Sum(IIf([КодВидИcпользованияЛесов]='10000',1,0)) AS 100001, Sum(IIf([КодВидИcпользованияЛесов]='10000',[ПлощадьУстан],0)) AS 100002, Sum(IIf([КодВидИcпользованияЛесов]='10000',[ПлощадьФакИспольз],0)) AS 100003,  'X' AS 100004, 'X' AS 100005, Sum(IIf([КодВидИcпользованияЛесов]='10000',[ФактЗаготовленоДревесины],0)) AS 100006, Sum(IIf([КодВидИcпользованияЛесов]='11000',1,0)) AS 110001, Sum(IIf([КодВидИcпользованияЛесов]='11000',[ПлощадьУстан],0)) AS 110002, Sum(IIf([КодВидИcпользованияЛесов]='11000',[ПлощадьФакИспольз],0)) AS 110003, 'X' AS 110004, 'X' AS 110005, Sum(IIf([КодВидИcпользованияЛесов]='11000',[ФактЗаготовленоДревесины],0)) AS 110006, Sum(IIf([КодВидИcпользованияЛесов]='12000',1,0)) AS 120001,  Sum(IIf([КодВидИcпользованияЛесов]='12000',[ПлощадьУстан],0)) AS 120002, Sum(IIf([КодВидИcпользованияЛесов]='12000',[ПлощадьФакИспольз],0)) AS 120003, 'X' AS 120004, 'X' AS 120005, Sum(IIf([КодВидИcпользованияЛесов]='12000',[ФактЗаготовленоДревесины],0)) AS 120006, Sum(IIf([КодВидИcпользованияЛесов]='13000',1,0)) AS 130001, Sum(IIf([КодВидИcпользованияЛесов]='13000',[ПлощадьУстан],0)) AS 130002, Sum(IIf([КодВидИcпользованияЛесов]='13000',[ПлощадьФакИспольз],0)) AS 130003, 'X' AS 130004,  'X' AS 130005, Sum(IIf([КодВидИcпользованияЛесов]='13000',[ФактЗаготовленоДревесины],0)) AS 130006, Sum(IIf([КодВидИcпользованияЛесов]='14000',1,0)) AS 140001, Sum(IIf([КодВидИcпользованияЛесов]='14000',[ПлощадьУстан],0)) AS 140002, Sum(IIf([КодВидИcпользованияЛесов]='14000',[ПлощадьФакИспольз],0)) AS 140003, 'X' AS 140004, 'X' AS 140005, Sum(IIf([КодВидИcпользованияЛесов]='14000',[ФактЗаготовленоДревесины],0)) AS 140006, Sum(IIf([КодВидИcпользованияЛесов]='15000',1,0)) AS 150001,  Sum(IIf([КодВидИcпользованияЛесов]='15000',[ПлощадьУстан],0)) AS 150002, Sum(IIf([КодВидИcпользованияЛесов]='15000',[ПлощадьФакИспольз],0)) AS 150003, 'X' AS 150004, 'X' AS 150005, Sum(IIf([КодВидИcпользованияЛесов]='15000',[ФактЗаготовленоДревесины],0)) AS 150006, Sum(IIf([КодВидИcпользованияЛесов]='16000',1,0)) AS 160001, Sum(IIf([КодВидИcпользованияЛесов]='16000',[ПлощадьУстан],0)) AS 160002, Sum(IIf([КодВидИcпользованияЛесов]='16000',[ПлощадьФакИспольз],0)) AS 160003, 'X' AS 160004,  'X' AS 160005, Sum(IIf([КодВидИcпользованияЛесов]='16000',[ФактЗаготовленоДревесины],0)) AS 160006, Sum(IIf([КодВидИcпользованияЛесов]='17000',1,0)) AS 170001, Sum(IIf([КодВидИcпользованияЛесов]='17000',[ПлощадьУстан],0)) AS 170002, Sum(IIf([КодВидИcпользованияЛесов]='17000',[ПлощадьФакИспольз],0)) AS 170003, 'X' AS 170004, 'X' AS 170005, Sum(IIf([КодВидИcпользованияЛесов]='17000',[ФактЗаготовленоДревесины],0)) AS 170006, Sum(IIf([КодВидИcпользованияЛесов]='18000',1,0)) AS 180001,  Sum(IIf([КодВидИcпользованияЛесов]='18000',[ПлощадьУстан],0)) AS 180002, Sum(IIf([КодВидИcпользованияЛесов]='18000',[ПлощадьФакИспольз],0)) AS 180003, 'X' AS 180004, 'X' AS 180005, Sum(IIf([КодВидИcпользованияЛесов]='18000',[ФактЗаготовленоДревесины],0)) AS 180006, Sum(IIf([КодВидИcпользованияЛесов]='19000',1,0)) AS 190001,  Sum(IIf([КодВидИcпользованияЛесов]='19000',[ПлощадьУстан],0)) AS 190002, Sum(IIf([КодВидИcпользованияЛесов]='19000',[ПлощадьФакИспольз],0)) AS 190003, 'X' AS 190004, 'X' AS 190005, Sum(IIf([КодВидИcпользованияЛесов]='19000',[ФактЗаготовленоДревесины],0)) AS 190006  FROM (Договоры INNER JOIN Словарь_Лесничеств ON (Договоры.КодЛесничества = Словарь_Лесничеств.КодЛесничества) AND (Договоры.КодСубъектаРФ = Словарь_Лесничеств.КодСубъектаРФ)) INNER JOIN ОбъемыЗаготовкиНеДревесины ON (Договоры.ДатаДоговора = ОбъемыЗаготовкиНеДревесины.ДатаДоговора)  AND (Договоры.НомерДоговора = ОбъемыЗаготовкиНеДревесины.НомерДоговора) AND (Договоры.КодЛесничества = ОбъемыЗаготовкиНеДревесины.КодЛесничества) AND (Договоры.КодСубъектаРФ = ОбъемыЗаготовкиНеДревесины.КодСубъектаРФ) "
                ' Same layout for code 03000 (with 'X' in columns 4 and 5) and its sub-codes 03100
                ' to 03800, which carry real values in columns 4 and 5 and 'X' in column 6. That
                ' is 9 codes times 6 columns plus the name, 55 columns.
                Dim dt2 As String = "SELECT Словарь_Лесничеств.НаименованиеЛесничества, Sum(IIf([КодВидИcпользованияЛесов]='03000',1,0)) AS 030001, Sum(IIf([КодВидИcпользованияЛесов]='03000',[ПлощадьУстан],0)) AS 030002, Sum(IIf([КодВидИcпользованияЛесов]='03000',[ПлощадьФакИспольз],0)) AS 030003, 'X' AS 030004, 'X' AS 030005, Sum(IIf([КодВидИcпользованияЛесов]='03000',[ФактЗаготовленоДревесины],0)) AS 030006, Sum(IIf([КодВидИcпользованияЛесов]='03100',1,0)) AS 031001,  Sum(IIf([КодВидИcпользованияЛесов]='03100',[ПлощадьУстан],0)) AS 031002, Sum(IIf([КодВидИcпользованияЛесов]='03100',[ПлощадьФакИспольз],0)) AS 031003, Sum(IIf([КодВидИcпользованияЛесов]='03100',[ОбъёмУстанЕжегод],0)) AS 031004, Sum(IIf([КодВидИcпользованияЛесов]='03100',[ФактЗаготовлено],0)) AS 031005, 'X' AS 031006, Sum(IIf([КодВидИcпользованияЛесов]='03200',1,0)) AS 032001, Sum(IIf([КодВидИcпользованияЛесов]='03200',[ПлощадьУстан],0)) AS 032002,  Sum(IIf([КодВидИcпользованияЛесов]='03200',[ПлощадьФакИспольз],0)) AS 032003, Sum(IIf([КодВидИcпользованияЛесов]='03200',[ОбъёмУстанЕжегод],0)) AS 032004, Sum(IIf([КодВидИcпользованияЛесов]='03200',[ФактЗаготовлено],0)) AS 032005, 'X' AS 032006, Sum(IIf([КодВидИcпользованияЛесов]='03300',1,0)) AS 033001, Sum(IIf([КодВидИcпользованияЛесов]='03300',[ПлощадьУстан],0)) AS 033002, Sum(IIf([КодВидИcпользованияЛесов]='03300',[ПлощадьФакИспольз],0)) AS 033003,  Sum(IIf([КодВидИcпользованияЛесов]='03300',[ОбъёмУстанЕжегод],0)) AS 033004, Sum(IIf([КодВидИcпользованияЛесов]='03300',[ФактЗаготовлено],0)) AS 033005, 'X' AS 033006, Sum(IIf([КодВидИcпользованияЛесов]='03400',1,0)) AS 034001, Sum(IIf([КодВидИcпользованияЛесов]='03400',[ПлощадьУстан],0)) AS 034002, Sum(IIf([КодВидИcпользованияЛесов]='03400',[ПлощадьФакИспольз],0)) AS 034003, Sum(IIf([КодВидИcпользованияЛесов]='03400',[ОбъёмУстанЕжегод],0)) AS 034004,  Sum(IIf([КодВидИcпользованияЛесов]='03400',[ФактЗаготовлено],0)) AS 034005, 'X' AS 034006, Sum(IIf([КодВидИcпользованияЛесов]='03500',1,0)) AS 035001, Sum(IIf([КодВидИcпользованияЛесов]='03500',[ПлощадьУстан],0)) AS 035002, Sum(IIf([КодВидИcпользованияЛесов]='03500',[ПлощадьФакИспольз],0)) AS 035003, Sum(IIf([КодВидИcпользованияЛесов]='03500',[ОбъёмУстанЕжегод],0)) AS 035004, Sum(IIf([КодВидИcпользованияЛесов]='03500',[ФактЗаготовлено],0)) AS 035005, 'X' AS 035006,  Sum(IIf([КодВидИcпользованияЛесов]='03600',1,0)) AS 036001, Sum(IIf([КодВидИcпользованияЛесов]='03600',[ПлощадьУстан],0)) AS 036002, Sum(IIf([КодВидИcпользованияЛесов]='03600',[ПлощадьФакИспольз],0)) AS 036003, Sum(IIf([КодВидИcпользованияЛесов]='03600',[ОбъёмУстанЕжегод],0)) AS 036004, Sum(IIf([КодВидИcпользованияЛесов]='03600',[ФактЗаготовлено],0)) AS 036005, 'X' AS 036006, Sum(IIf([КодВидИcпользованияЛесов]='03700',1,0)) AS 037001,  Sum(IIf([КодВидИcпользованияЛесов]='03700',[ПлощадьУстан],0)) AS 037002, Sum(IIf([КодВидИcпользованияЛесов]='03700',[ПлощадьФакИспольз],0)) AS 037003, Sum(IIf([КодВидИcпользованияЛесов]='03700',[ОбъёмУстанЕжегод],0)) AS 037004, Sum(IIf([КодВидИcпользованияЛесов]='03700',[ФактЗаготовлено],0)) AS 037005, 'X' AS 037006, Sum(IIf([КодВидИcпользованияЛесов]='03800',1,0)) AS 038001, Sum(IIf([КодВидИcпользованияЛесов]='03800',[ПлощадьУстан],0)) AS 038002,  Sum(IIf([КодВидИcпользованияЛесов]='03800',[ПлощадьФакИспольз],0)) AS 038003, Sum(IIf([КодВидИcпользованияЛесов]='03800',[ОбъёмУстанЕжегод],0)) AS 038004, Sum(IIf([КодВидИcпользованияЛесов]='03800',[ФактЗаготовлено],0)) AS 038005, 'X' AS 038006  FROM (Договоры INNER JOIN Словарь_Лесничеств ON (Договоры.КодЛесничества = Словарь_Лесничеств.КодЛесничества) AND (Договоры.КодСубъектаРФ = Словарь_Лесничеств.КодСубъектаРФ)) INNER JOIN ОбъемыЗаготовкиНеДревесины ON (Договоры.ДатаДоговора = ОбъемыЗаготовкиНеДревесины.ДатаДоговора) AND (Договоры.НомерДоговора = ОбъемыЗаготовкиНеДревесины.НомерДоговора) AND (Договоры.КодЛесничества = ОбъемыЗаготовкиНеДревесины.КодЛесничества) AND (Договоры.КодСубъектаРФ = ОбъемыЗаготовкиНеДревесины.КодСубъектаРФ) "
                ' Code 04000 with all six columns filled, plus sub-codes 04100 to 04900 with 'X'
                ' in column 6. That is 10 codes times 6 plus the name, 61 columns.
                Dim dt3 As String = "SELECT Словарь_Лесничеств.НаименованиеЛесничества, Sum(IIf([КодВидИcпользованияЛесов]='04000',1,0)) AS 040001, Sum(IIf([КодВидИcпользованияЛесов]='04000',[ПлощадьУстан],0)) AS 040002, Sum(IIf([КодВидИcпользованияЛесов]='04000',[ПлощадьФакИспольз],0)) AS 040003, Sum(IIf([КодВидИcпользованияЛесов]='04000',[ОбъёмУстанЕжегод],0)) AS 040004, Sum(IIf([КодВидИcпользованияЛесов]='04000',[ФактЗаготовлено],0)) AS 040005, Sum(IIf([КодВидИcпользованияЛесов]='04000',[ФактЗаготовленоДревесины],0)) AS 040006,  Sum(IIf([КодВидИcпользованияЛесов]='04100',1,0)) AS 041001, Sum(IIf([КодВидИcпользованияЛесов]='04100',[ПлощадьУстан],0)) AS 041002, Sum(IIf([КодВидИcпользованияЛесов]='04100',[ПлощадьФакИспольз],0)) AS 041003, Sum(IIf([КодВидИcпользованияЛесов]='04100',[ОбъёмУстанЕжегод],0)) AS 041004, Sum(IIf([КодВидИcпользованияЛесов]='04100',[ФактЗаготовлено],0)) AS 041005, 'X' AS 041006, Sum(IIf([КодВидИcпользованияЛесов]='04200',1,0)) AS 042001,  Sum(IIf([КодВидИcпользованияЛесов]='04200',[ПлощадьУстан],0)) AS 042002, Sum(IIf([КодВидИcпользованияЛесов]='04200',[ПлощадьФакИспольз],0)) AS 042003, Sum(IIf([КодВидИcпользованияЛесов]='04200',[ОбъёмУстанЕжегод],0)) AS 042004, Sum(IIf([КодВидИcпользованияЛесов]='04200',[ФактЗаготовлено],0)) AS 042005, 'X' AS 042006, Sum(IIf([КодВидИcпользованияЛесов]='04300',1,0)) AS 043001, Sum(IIf([КодВидИcпользованияЛесов]='04300',[ПлощадьУстан],0)) AS 043002, Sum(IIf([КодВидИcпользованияЛесов]='04300',[ПлощадьФакИспольз],0)) AS 043003,  Sum(IIf([КодВидИcпользованияЛесов]='04300',[ОбъёмУстанЕжегод],0)) AS 043004, Sum(IIf([КодВидИcпользованияЛесов]='04300',[ФактЗаготовлено],0)) AS 043005, 'X' AS 043006, Sum(IIf([КодВидИcпользованияЛесов]='04400',1,0)) AS 044001, Sum(IIf([КодВидИcпользованияЛесов]='04400',[ПлощадьУстан],0)) AS 044002, Sum(IIf([КодВидИcпользованияЛесов]='04400',[ПлощадьФакИспольз],0)) AS 044003, Sum(IIf([КодВидИcпользованияЛесов]='04400',[ОбъёмУстанЕжегод],0)) AS 044004,  Sum(IIf([КодВидИcпользованияЛесов]='04400',[ФактЗаготовлено],0)) AS 044005, 'X' AS 044006, Sum(IIf([КодВидИcпользованияЛесов]='04500',1,0)) AS 045001, Sum(IIf([КодВидИcпользованияЛесов]='04500',[ПлощадьУстан],0)) AS 045002, Sum(IIf([КодВидИcпользованияЛесов]='04500',[ПлощадьФакИспольз],0)) AS 045003, Sum(IIf([КодВидИcпользованияЛесов]='04500',[ОбъёмУстанЕжегод],0)) AS 045004, Sum(IIf([КодВидИcпользованияЛесов]='04500',[ФактЗаготовлено],0)) AS 045005, 'X' AS 045006, Sum(IIf([КодВидИcпользованияЛесов]='04600',1,0)) AS 046001,  Sum(IIf([КодВидИcпользованияЛесов]='04600',[ПлощадьУстан],0)) AS 046002, Sum(IIf([КодВидИcпользованияЛесов]='04600',[ПлощадьФакИспольз],0)) AS 046003, Sum(IIf([КодВидИcпользованияЛесов]='04600',[ОбъёмУстанЕжегод],0)) AS 046004, Sum(IIf([КодВидИcпользованияЛесов]='04600',[ФактЗаготовлено],0)) AS 046005, 'X' AS 046006, Sum(IIf([КодВидИcпользованияЛесов]='04700',1,0)) AS 047001, Sum(IIf([КодВидИcпользованияЛесов]='04700',[ПлощадьУстан],0)) AS 047002, Sum(IIf([КодВидИcпользованияЛесов]='04700',[ПлощадьФакИспольз],0)) AS 047003,  Sum(IIf([КодВидИcпользованияЛесов]='04700',[ОбъёмУстанЕжегод],0)) AS 047004, Sum(IIf([КодВидИcпользованияЛесов]='04700',[ФактЗаготовлено],0)) AS 047005, 'X' AS 047006, Sum(IIf([КодВидИcпользованияЛесов]='04800',1,0)) AS 048001, Sum(IIf([КодВидИcпользованияЛесов]='04800',[ПлощадьУстан],0)) AS 048002, Sum(IIf([КодВидИcпользованияЛесов]='04800',[ПлощадьФакИспольз],0)) AS 048003, Sum(IIf([КодВидИcпользованияЛесов]='04800',[ОбъёмУстанЕжегод],0)) AS 048004, Sum(IIf([КодВидИcпользованияЛесов]='04800',[ФактЗаготовлено],0)) AS 048005,  'X' AS 048006, Sum(IIf([КодВидИcпользованияЛесов]='04900',1,0)) AS 049001, Sum(IIf([КодВидИcпользованияЛесов]='04900',[ПлощадьУстан],0)) AS 049002, Sum(IIf([КодВидИcпользованияЛесов]='04900',[ПлощадьФакИспольз],0)) AS 049003, Sum(IIf([КодВидИcпользованияЛесов]='04900',[ОбъёмУстанЕжегод],0)) AS 049004, Sum(IIf([КодВидИcпользованияЛесов]='04900',[ФактЗаготовлено],0)) AS 049005, 'X' AS 049006  FROM (Договоры INNER JOIN Словарь_Лесничеств ON (Договоры.КодЛесничества = Словарь_Лесничеств.КодЛесничества) AND (Договоры.КодСубъектаРФ = Словарь_Лесничеств.КодСубъектаРФ)) INNER JOIN ОбъемыЗаготовкиНеДревесины ON (Договоры.ДатаДоговора = ОбъемыЗаготовкиНеДревесины.ДатаДоговора) AND (Договоры.НомерДоговора = ОбъемыЗаготовкиНеДревесины.НомерДоговора) AND (Договоры.КодЛесничества = ОбъемыЗаготовкиНеДревесины.КодЛесничества) AND (Договоры.КодСубъектаРФ = ОбъемыЗаготовкиНеДревесины.КодСубъектаРФ) "
                ' Code 06000 plus sub-codes 06100 to 06700. The sub-codes fill only the count and
                ' the two area columns, with 'X' in columns 4 to 6. That is 8 codes times 6 plus
                ' the name, 49 columns.
                Dim dt4 As String = "SELECT Словарь_Лесничеств.НаименованиеЛесничества, Sum(IIf([КодВидИcпользованияЛесов]='06000',1,0)) AS 060001, Sum(IIf([КодВидИcпользованияЛесов]='06000',[ПлощадьУстан],0)) AS 060002, Sum(IIf([КодВидИcпользованияЛесов]='06000',[ПлощадьФакИспольз],0)) AS 060003, 'X' AS 060004, 'X' AS 060005, Sum(IIf([КодВидИcпользованияЛесов]='06000',[ФактЗаготовленоДревесины],0)) AS 060006, Sum(IIf([КодВидИcпользованияЛесов]='06100',1,0)) AS 061001, Sum(IIf([КодВидИcпользованияЛесов]='06100',[ПлощадьУстан],0)) AS 061002,  Sum(IIf([КодВидИcпользованияЛесов]='06100',[ПлощадьФакИспольз],0)) AS 061003, 'X' AS 061004, 'X' AS 061005, 'X' AS 061006, Sum(IIf([КодВидИcпользованияЛесов]='06200',1,0)) AS 062001, Sum(IIf([КодВидИcпользованияЛесов]='06200',[ПлощадьУстан],0)) AS 062002, Sum(IIf([КодВидИcпользованияЛесов]='06200',[ПлощадьФакИспольз],0)) AS 062003, 'X' AS 062004, 'X' AS 062005, 'X' AS 062006, Sum(IIf([КодВидИcпользованияЛесов]='06300',1,0)) AS 063001, Sum(IIf([КодВидИcпользованияЛесов]='06300',[ПлощадьУстан],0)) AS 063002,  Sum(IIf([КодВидИcпользованияЛесов]='06300',[ПлощадьФакИспольз],0)) AS 063003, 'X' AS 063004, 'X' AS 063005, 'X' AS 063006, Sum(IIf([КодВидИcпользованияЛесов]='06400',1,0)) AS 064001, Sum(IIf([КодВидИcпользованияЛесов]='06400',[ПлощадьУстан],0)) AS 064002, Sum(IIf([КодВидИcпользованияЛесов]='06400',[ПлощадьФакИспольз],0)) AS 064003, 'X' AS 064004, 'X' AS 064005, 'X' AS 064006, Sum(IIf([КодВидИcпользованияЛесов]='06500',1,0)) AS 065001, Sum(IIf([КодВидИcпользованияЛесов]='06500',[ПлощадьУстан],0)) AS 065002,  Sum(IIf([КодВидИcпользованияЛесов]='06500',[ПлощадьФакИспольз],0)) AS 065003, 'X' AS 065004, 'X' AS 065005, 'X' AS 065006, Sum(IIf([КодВидИcпользованияЛесов]='06600',1,0)) AS 066001, Sum(IIf([КодВидИcпользованияЛесов]='06600',[ПлощадьУстан],0)) AS 066002, Sum(IIf([КодВидИcпользованияЛесов]='06600',[ПлощадьФакИспольз],0)) AS 066003, 'X' AS 066004, 'X' AS 066005, 'X' AS 066006, Sum(IIf([КодВидИcпользованияЛесов]='06700',1,0)) AS 067001, Sum(IIf([КодВидИcпользованияЛесов]='06700',[ПлощадьУстан],0)) AS 067002,  Sum(IIf([КодВидИcпользованияЛесов]='06700',[ПлощадьФакИспольз],0)) AS 067003, 'X' AS 067004, 'X' AS 067005, 'X' AS 067006  FROM (Договоры INNER JOIN Словарь_Лесничеств ON (Договоры.КодЛесничества = Словарь_Лесничеств.КодЛесничества) AND (Договоры.КодСубъектаРФ = Словарь_Лесничеств.КодСубъектаРФ)) INNER JOIN ОбъемыЗаготовкиНеДревесины ON (Договоры.ДатаДоговора = ОбъемыЗаготовкиНеДревесины.ДатаДоговора) AND (Договоры.НомерДоговора = ОбъемыЗаготовкиНеДревесины.НомерДоговора) AND (Договоры.КодЛесничества = ОбъемыЗаготовкиНеДревесины.КодЛесничества) AND (Договоры.КодСубъектаРФ = ОбъемыЗаготовкиНеДревесины.КодСубъектаРФ)"
                ' Query order must match Massdtabs, so query s fills sheet s.
                Dim MassSQL As List(Of String) = New List(Of String) From {dt1, dt2, dt3, dt4}
                ' The code is compared as text, so Num = 2 produces ='2'. The same filter is
                ' reused for both the detail and the totals query.
                Dim WhereNum As String = "WHERE (((Договоры.КодВидПраваПользования)='" & CStr(Num) & "'))"
                ' Appended only to the detail query. The totals query leaves it off, so the sums
                ' collapse into a single row over all forestries.
                Dim GruppOrder As String = "GROUP BY Словарь_Лесничеств.НаименованиеЛесничества  ORDER BY Словарь_Лесничеств.НаименованиеЛесничества;"

                ' Column count of each query, including the name column: 1 + 18×6 = 109, 1 + 9×6 =
                ' 55, 1 + 10×6 = 61 and 1 + 8×6 = 49. Used as the report width for formatting, the
                ' grid and the signature column.
                Dim smallMass As List(Of Integer) = New List(Of Integer) From {109, 55, 61, 49}
                Dim oCom As OleDbCommand
                Dim oDr As OleDbDataReader
                Dim oDr0 As OleDbDataReader
                ' Every template is checked before the connection opens, so a missing file stops
                ' the run before any database or Excel work.
                For k = 0 To MassFiles.Count - 1
                    TemplateFile = ПутьТекКаталога & "\Шаблоны\" & MassFiles(k) & ".xlsx"
                    If Dir(TemplateFile) = "" Then
                        MsgBox("В текущей директории не найден файл шаблона " & MassFiles(k) & ".xlsx")
                        Exit Sub
                    End If
                Next
                adoCn.Open()
                ' Existence check. The report goes ahead only if some contract with this code
                ' joins to the right-of-use lookup.
                sSQL = "SELECT distinct Договоры.КодВидПраваПользования, Сп_ВидПраваПользования.ВидПраваПользования " &
    " FROM Договоры INNER JOIN Сп_ВидПраваПользования ON Договоры.КодВидПраваПользования = Сп_ВидПраваПользования.КодВидПраваПользования   " &
    "WHERE Договоры.КодВидПраваПользования='" & CStr(Num) & "'"

                oCom = New OleDbCommand(sSQL, adoCn)
                oDr = oCom.ExecuteReader()
                a = 0
                ' Only the number of rows matters here; column values are not read.
                While oDr.Read
                    a += 1
                End While
                oDr.Close()

                If a <> 0 Then
                    ' No WHERE clause. The header values come from whatever rows с_Вход holds.
                    sSQL = "SELECT Словарь_СубъектовРФ.НаименованиеСубъектаРФ, с_Вход.Год, Сп_ПериодОтчёта.Наименование " &
    " FROM (с_Вход INNER JOIN Словарь_СубъектовРФ ON с_Вход.КодСубъектаРФ = Словарь_СубъектовРФ.КодСубъектаРФ) INNER JOIN Сп_ПериодОтчёта ON с_Вход.Период = Сп_ПериодОтчёта.КодПериодаОтчёта;"
                    oCom = New OleDbCommand(sSQL, adoCn)
                    oDr = oCom.ExecuteReader()
                    ' Each row overwrites s1 and s2, so when several rows exist the last one read
                    ' supplies the header.
                    While oDr.Read
                        ' Column 2 is the period name and column 1 the year, giving text of the
                        ' form "за <period> <year> года".
                        s1 = "за " & oDr(2) & " " & oDr(1) & " года"
                        s2 = oDr(0)
                    End While
                    oDr.Close()


                    ' A single late-bound Excel instance serves every file and is quit after the
                    ' loop, or in the Catch on error 55. On any other error, KillKillEXCEL is
                    ' called instead.
                    oExcel = CreateObject("Excel.Application")
                    For i = 0 To MassFiles.Count - 1
                        TemplateFile = ПутьТекКаталога & "\Шаблоны\" & MassFiles(i) & ".xlsx"
                        ' Output folder named year_month_day from the current date, with no zero
                        ' padding on month or day.
                        str2 = ПутьТекКаталога & "\Выходные_документы\" & Year(Now()) & "_" & Month(Now()) & "_" & Microsoft.VisualBasic.DateAndTime.Day(Now())
                        ' Num is an Integer compared with a string; VB converts for the
                        ' comparison. Code 1 gives the "аренда" prefix, 2 gives "ПБП", and any
                        ' other value gives "БП".
                        If Num = "1" Then
                            ' For Num = 1 the file becomes 6-ОИП_аренда_4_Объемы
                            ' использования.xlsx inside the dated folder.
                            strFile = str2 & "\6-ОИП_аренда_" & Microsoft.VisualBasic.Left(MassFiles(i), Len(MassFiles(i)) - 13) & ".xlsx"
                        ElseIf Num = "2" Then
                            strFile = str2 & "\6-ОИП_ПБП_" & Microsoft.VisualBasic.Left(MassFiles(i), Len(MassFiles(i)) - 13) & ".xlsx"
                        Else
                            strFile = str2 & "\6-ОИП_БП_" & Microsoft.VisualBasic.Left(MassFiles(i), Len(MassFiles(i)) - 13) & ".xlsx"
                        End If
                        ' An existing output file is deleted first so SaveAs writes a new file
                        ' instead of meeting an existing one.
                        If Dir(strFile) <> "" Then Kill(strFile)
                        ' The existence query is run again to get the right-of-use name in column
                        ' 1. Each returned row opens the template, fills it and saves to strFile.
                        sSQL = "SELECT distinct Договоры.КодВидПраваПользования, Сп_ВидПраваПользования.ВидПраваПользования " &
                        " FROM Договоры INNER JOIN Сп_ВидПраваПользования ON Договоры.КодВидПраваПользования = Сп_ВидПраваПользования.КодВидПраваПользования   WHERE Договоры.КодВидПраваПользования='" & CStr(Num) & "' "
                        oCom = New OleDbCommand(sSQL, adoCn)
                        oDr = oCom.ExecuteReader()
                        While oDr.Read
                            ' The template is opened fresh and later saved under a new name, so
                            ' the template file on disk is not modified.
                            myWB = oExcel.Workbooks.Open(filename:=TemplateFile)
                            For s = 0 To Massdtabs.Count - 1
                                ' Reset for each sheet, so every sheet's data starts on row 11.
                                rIndex = 11
                                ' The sheet is looked up through ActiveWorkbook, which relies on
                                ' the just-opened template being the active workbook.
                                myWS = oExcel.ActiveWorkbook.Sheets(Massdtabs(s))
                                myWS.Select()
                                ' Header cells: B2 receives the right-of-use name, B3 the period
                                ' text and B4 the subject name.
                                myWS.cells(2, 2).value = oDr(1)
                                myWS.cells(3, 2).value = s1
                                myWS.cells(4, 2).value = s2
                                ' The detail query is the sheet's SELECT plus the code filter,
                                ' grouping and ordering by forestry name.
                                sSQL = MassSQL(s) & " " & WhereNum & " " & GruppOrder
                                ' The form is shown on every sheet pass and its label updated; it
                                ' is closed only after all files are saved.
                                L_Выполнение_ПБ.Show()
                                L_Выполнение_ПБ.LabelFile.Text = "Заполнение файла " & Microsoft.VisualBasic.Left(MassFiles(i), Len(MassFiles(i)) - 13) & vbCrLf & oDr(1)
                                ' The helper receives the detail query, start row 11 and start
                                ' column 1.
                                L_program.CFRXLOut(myWS, sSQL, rIndex, 1)
                                ' The same detail query is executed again just to count its rows,
                                ' because the totals row must go directly below the detail block.
                                oCom = New OleDbCommand(sSQL, adoCn)
                                oDr0 = oCom.ExecuteReader()
                                a = 0
                                While oDr0.Read
                                    a += 1
                                End While
                                oDr0.Close()

                                ' The first 26 characters of each query are "SELECT
                                ' Словарь_Лесничеств.", so Right keeps everything from
                                ' "НаименованиеЛесничества, Sum(..." onward. The result reads
                                ' SELECT 'Итого ' AS НаименованиеЛесничества, followed by the same
                                ' sums and filter with no GROUP BY. That yields one totals row
                                ' whose first cell is "Итого".
                                sSQL = "SELECT 'Итого ' AS " & Microsoft.VisualBasic.Right(MassSQL(s), Len(MassSQL(s)) - 26) & WhereNum
                                ' Totals row position: with 3 forestries the details occupy rows
                                ' 11 to 13, so the totals go to row 14.
                                L_program.CFRXLOut(myWS, sSQL, rIndex + a, 1)
                                ' Formatting and bolding both receive the totals row and the sheet
                                ' width from smallMass(s).
                                L_program.ФорматированиеФайла(myWS, rIndex + a, smallMass(s))
                                L_program.СтрокаЖирно(myWS, rIndex + a, 1, smallMass(s))
                                ' The grid is drawn from row 11 down to the totals row across the
                                ' sheet's columns, and only when detail rows exist. With no detail
                                ' rows the totals sit on row 11 without a grid.
                                If a <> 0 Then
                                    L_program.Сетка(myWS, 11, 1, rIndex + a, smallMass(s))
                                Else
                                End If
                                ' The signature goes two rows below the totals row, five columns
                                ' left of the last one. For example, sheet 0 with 3 detail rows
                                ' puts it at row 16, column 104.
                                L_Подпись(myWS, rIndex + a + 2, smallMass(s) - 5)

                                ' Each sheet is left with A1 selected, and the sheet reference is
                                ' released before the next sheet is fetched.
                                myWS.cells(1, 1).select()
                                myWS = Nothing

                            Next s
                            ' The first sheet is selected before saving, so the saved workbook
                            ' opens on it.
                            oExcel.ActiveWorkbook.Sheets(1).select()

                            L_Выполнение_ПБ.LabelFile.Text = "Сохранение файла " & Microsoft.VisualBasic.Left(MassFiles(i), Len(MassFiles(i)) - 13) & vbCrLf & oDr(1)
                            oExcel.ActiveWorkbook.SaveAs(strFile)
                            ' Closed with False because SaveAs has already written the file, so
                            ' there is no save prompt.
                            oExcel.ActiveWorkbook.close(False)
                            myWB = Nothing
                        End While
                        ' Each reader is closed before the next file pass reuses oDr.
                        oDr.Close()

                    Next i
                    ' The one Excel instance is quit only after every file has been produced.
                    oExcel.quit()
                    oExcel = Nothing

                    adoCn.Close()
                    L_Выполнение_ПБ.Close()
                    ' The message shows the folder relative to the working directory, built from
                    ' the same date parts as str2.
                    MsgBox("Файлы сохранены в папку " & "\Выходные_документы\" & Year(Now()) & "_" & Month(Now()) & "_" & Microsoft.VisualBasic.DateAndTime.Day(Now()) & "\")
                Else
                    ' Reached when no contract with this code matches, before Excel is started.
                    MsgBox("Нет данных!!!")
                End If
            Catch ex As Exception
                ' Visual Basic runtime error 55 means "file already open". In this branch the
                ' message is shown and this run's Excel is quit, not killed.
                If Err.Number = 55 Then
                    ' The file name in the message is fixed text and does not depend on Num.
                    MsgBox("Файл с именем " & "6-ОИП_Договоры_4_Объемы использования.xlsx " + "открыт. Закройте файл и повторите операцию.")
                    ' Excel is quit only if it was already created, since oExcel stays Nothing
                    ' before that point.
                    If oExcel IsNot Nothing Then oExcel.quit()
                Else
                    ' Any other error shows its number and message, and Excel is then handled by
                    ' KillKillEXCEL instead of quit.
                    MsgBox(Err.Number & ": " & ex.Message)
                    L_program.KillKillEXCEL()
                End If
                ' Closing here, then disposal by Using, leaves the connection closed on the error
                ' path as well.
                adoCn.Close()
            End Try
        End Using
    End Sub

#End Region


#End Region 'Отчеты коммерческие

End Module
