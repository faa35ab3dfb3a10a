' Builds a summary workbook of wood and non-wood harvest figures for one subject code, for
' comparison with 9-ГЛР. The single procedure first reads header text from с_Вход. It then picks
' one of two layouts: one row per forestry when codeLes is "*", or one row per right-of-use type
' for a single forestry. It counts the rows of the chosen query and, if there are any, fills an
' Excel template through late binding. Shared state lives in Параметры: the connection string, the
' subject and forestry codes, and the workbook and sheet handles that the output helpers read.
Partial Module L_Аналитика
    ''' <summary>
    ''' The sheet layout is fixed: the totals row goes to row 11 and detail rows start at row 12.
    ''' With 3 detail rows the filled block spans rows 11 to 14 and 20 columns, matching the 20
    ''' fields that every query below returns.
    ''' </summary>
    Sub L_9_ГЛР_Свод()
        ' The Using block disposes the connection even when an early Exit Sub or an exception
        ' leaves the Try.
        Using myConn As New OleDb.OleDbConnection(String.Format(Параметры.strConnBD, Параметры.strBD))
            Try
                Dim codeSub As String = Параметры.codeSub
                ' A value of "*" selects the all-forestries layout; any other value is taken as
                ' one forestry code within the subject.
                Dim codeLes As String = Параметры.codeLes
                Dim strSQL As String = ""
                Dim strSQLItogo As String = ""

                ' This is the row where query output starts on the sheet. Adding the detail row
                ' count to it gives the last filled row passed to the formatting call.
                Dim nowIspo As Integer = 11
                ' Holds the number of detail rows the main query returns; zero skips the report
                ' and shows a message instead.
                Dim nowKolVo As Integer = 0

                ' Becomes header text of the form "за <period name> <year> года", written to cell
                ' B3.
                Dim strYear As String = ""
                ' Holds the subject name, or the forestry name in single-forestry mode; it is
                ' written to cell B4.
                Dim myName As String = ""
                ' Holds the caption for the first column, written to cell A9; it depends on which
                ' layout is chosen.
                Dim myPravoPolz As String = ""

                Dim myDir As String
                myDir = System.IO.Directory.GetCurrentDirectory()

                Dim newFolder As String
                ' Month and day are not zero-padded, and every report produced on the same day
                ' lands in the same folder.
                newFolder = myDir & "\Выходные_документы\" & Year(Now) & "_" & Month(Now) & "_" & Microsoft.VisualBasic.Day(Now)

                Dim TekFile As String

                TekFile = myDir & "\Шаблоны\" & "Шаблон для сравнения с ГЛР" & ".xlsx"
                ' Dir returns an empty string when the path does not exist, so this stops before
                ' the database is opened or Excel is started.
                If Dir(TekFile) = "" Then
                    MsgBox("В текущей директории не найден файл шаблона Шаблон для сравнения с ГЛР.xlsx")
                    myConn.Close()
                    Exit Sub
                End If

                ' Runs before any output path is used, because SaveAs into newFolder fails if that
                ' folder is absent.
                L_АктВыполненияРабот.L_СозданиеПапки_ПодПапки()

                ' ListFile and ListPolysheet work as a pair: every listed sheet is filled in every
                ' listed template, and each template is saved to TekFileSav.
                Dim ListFile As New List(Of String) From {"Шаблон для сравнения с ГЛР"}
                Dim ListPolysheet As New List(Of String) From {"для сравнения с 9-ГЛР"}

                ' Checks every template up front, so a missing one ends the run before any query
                ' or Excel work.
                For k As Integer = 0 To ListFile.Count - 1
                    TekFile = myDir & "\Шаблоны\" & ListFile(k) & ".xlsx"
                    If Dir(TekFile) = "" Then
                        MsgBox("В текущей директории не найден файл шаблона " & ListFile(k) & ".xlsx")
                        Exit Sub
                    End If
                Next

                ' All four queries return 20 columns in the same order. They are: a caption; the
                ' wood volume summed from rows with code '01000'; a sum of
                ' ФактЗаготовленоДревесины over non-wood rows whose code ends in '000';
                ' ФактЗаготовлено for '02000'; area sums for each remaining code; and a literal
                ' 'X' placed between the 16000 and 17000 columns. In each string, {0} is the
                ' subject code and {1} the forestry code, filled by String.Format below.
                Dim strSQLLes, strSQLLesItogo, strSQLOneLesItogo, strSQLDog As String

                'Заготовка древесины по Лесничествам
                strSQLLes = "SELECT Словарь_Лесничеств.НаименованиеЛесничества, ЗагДр.ОбъёмыЗагДр, ЗагНедр.[00000], ЗагНедр.[02000], ЗагНедр.[03000], ЗагНедр.[04000], ЗагНедр.[05000], ЗагНедр.[06000], ЗагНедр.[07000], ЗагНедр.[08000], ЗагНедр.[09000], ЗагНедр.[10000], ЗагНедр.[12000], ЗагНедр.[13000], ЗагНедр.[14000], ЗагНедр.[15000], ЗагНедр.[16000], 'X' AS 11000,  ЗагНедр.[17000], ЗагНедр.[18000]  FROM (Словарь_Лесничеств LEFT JOIN (Select ОбъемыЗаготовкиДревесины.КодСубъектаРФ, ОбъемыЗаготовкиДревесины.КодЛесничества, Sum(ВсегоФактВсего) As ОбъёмыЗагДр FROM ОбъемыЗаготовкиДревесины WHERE (((ОбъемыЗаготовкиДревесины.КодВидИcпользованияЛесов)='01000')) GROUP BY ОбъемыЗаготовкиДревесины.КодСубъектаРФ, ОбъемыЗаготовкиДревесины.КодЛесничества)  AS ЗагДр ON (Словарь_Лесничеств.КодСубъектаРФ = ЗагДр.КодСубъектаРФ) AND (Словарь_Лесничеств.КодЛесничества = ЗагДр.КодЛесничества)) LEFT JOIN (SELECT ОбъемыЗаготовкиНеДревесины.КодСубъектаРФ, ОбъемыЗаготовкиНеДревесины.КодЛесничества, Sum(IIf(Right(КодВидИcпользованияЛесов,3)='000',ФактЗаготовленоДревесины,0)) AS 00000, Sum(IIf(КодВидИcпользованияЛесов='02000',ФактЗаготовлено,0))AS 02000, Sum(IIf(КодВидИcпользованияЛесов='03000',ПлощадьФакИспольз,0)) AS 03000, Sum(IIf(КодВидИcпользованияЛесов='04000',ПлощадьФакИспольз,0)) AS 04000, Sum(IIf(КодВидИcпользованияЛесов='05000',ПлощадьФакИспольз,0)) AS 05000, Sum(IIf(КодВидИcпользованияЛесов='06000',ПлощадьФакИспольз,0)) AS 06000, Sum(IIf(КодВидИcпользованияЛесов='07000',ПлощадьФакИспольз,0)) AS 07000, Sum(IIf(КодВидИcпользованияЛесов='08000',ПлощадьФакИспольз,0)) AS 08000, Sum(IIf(КодВидИcпользованияЛесов='09000',ПлощадьФакИспольз,0)) AS 09000, Sum(IIf(КодВидИcпользованияЛесов='10000',ПлощадьФакИспольз,0)) AS 10000, Sum(IIf(КодВидИcпользованияЛесов='12000',ПлощадьФакИспольз,0)) AS 12000, Sum(IIf(КодВидИcпользованияЛесов='13000',ПлощадьФакИспольз,0)) AS 13000, Sum(IIf(КодВидИcпользованияЛесов='14000',ПлощадьФакИспольз,0)) AS 14000, Sum(IIf(КодВидИcпользованияЛесов='15000',ПлощадьФакИспольз,0)) AS 15000, Sum(IIf(КодВидИcпользованияЛесов='16000',ПлощадьФакИспольз,0)) AS 16000, Sum(IIf(КодВидИcпользованияЛесов='17000',ПлощадьФакИспольз,0)) AS 17000, Sum(IIf(КодВидИcпользованияЛесов='18000',ПлощадьФакИспольз,0)) AS 18000 FROM ОбъемыЗаготовкиНеДревесины GROUP BY ОбъемыЗаготовкиНеДревесины.КодСубъектаРФ, ОбъемыЗаготовкиНеДревесины.КодЛесничества)  AS ЗагНедр ON (Словарь_Лесничеств.КодСубъектаРФ = ЗагНедр.КодСубъектаРФ) AND (Словарь_Лесничеств.КодЛесничества = ЗагНедр.КодЛесничества)  WHERE (((Словарь_Лесничеств.КодСубъектаРФ)='{0}'))  ORDER BY Словарь_Лесничеств.НаименованиеЛесничества;"

                'Итого по всем лсничествам
                strSQLLesItogo = "SELECT 'Итого ' AS НаименованиеСубъекта, Sum(ЗагДр.ОбъёмыЗагДр) AS [Sum-ОбъёмыЗагДр], Sum(ЗагНедр.[00000]) AS [Sum-00000], Sum(ЗагНедр.[02000]) AS [Sum-02000], Sum(ЗагНедр.[03000]) AS [Sum-03000], Sum(ЗагНедр.[04000]) AS [Sum-04000], Sum(ЗагНедр.[05000]) AS [Sum-05000], Sum(ЗагНедр.[06000]) AS [Sum-06000], Sum(ЗагНедр.[07000]) AS [Sum-07000], Sum(ЗагНедр.[08000]) AS [Sum-08000], Sum(ЗагНедр.[09000]) AS [Sum-09000], Sum(ЗагНедр.[10000]) AS [Sum-10000], Sum(ЗагНедр.[12000]) AS [Sum-12000], Sum(ЗагНедр.[13000]) AS [Sum-13000], Sum(ЗагНедр.[14000]) AS [Sum-14000], Sum(ЗагНедр.[15000]) AS [Sum-15000], Sum(ЗагНедр.[16000]) AS [Sum-16000], 'X' AS 11000, Sum(ЗагНедр.[17000]) AS [Sum-17000], Sum(ЗагНедр.[18000]) AS [Sum-18000]  FROM (Словарь_Лесничеств LEFT JOIN (SELECT ОбъемыЗаготовкиДревесины.КодСубъектаРФ, ОбъемыЗаготовкиДревесины.КодЛесничества, Sum(ВсегоФактВсего) AS ОбъёмыЗагДр FROM ОбъемыЗаготовкиДревесины WHERE (((ОбъемыЗаготовкиДревесины.КодВидИcпользованияЛесов)='01000')) GROUP BY ОбъемыЗаготовкиДревесины.КодСубъектаРФ, ОбъемыЗаготовкиДревесины.КодЛесничества)  AS ЗагДр ON (Словарь_Лесничеств.КодСубъектаРФ = ЗагДр.КодСубъектаРФ) AND (Словарь_Лесничеств.КодЛесничества = ЗагДр.КодЛесничества)) LEFT JOIN (SELECT ОбъемыЗаготовкиНеДревесины.КодСубъектаРФ, ОбъемыЗаготовкиНеДревесины.КодЛесничества, Sum(IIf(Right(КодВидИcпользованияЛесов,3)='000',ФактЗаготовленоДревесины,0)) AS 00000, Sum(IIf(КодВидИcпользованияЛесов='02000',ФактЗаготовлено,0)) AS 02000, Sum(IIf(КодВидИcпользованияЛесов='03000',ПлощадьФакИспольз,0)) AS 03000, Sum(IIf(КодВидИcпользованияЛесов='04000',ПлощадьФакИспольз,0)) AS 04000, Sum(IIf(КодВидИcпользованияЛесов='05000',ПлощадьФакИспольз,0)) AS 05000, Sum(IIf(КодВидИcпользованияЛесов='06000',ПлощадьФакИспольз,0)) AS 06000, Sum(IIf(КодВидИcпользованияЛесов='07000',ПлощадьФакИспольз,0)) AS 07000, Sum(IIf(КодВидИcпользованияЛесов='08000',ПлощадьФакИспольз,0)) AS 08000, Sum(IIf(КодВидИcпользованияЛесов='09000',ПлощадьФакИспольз,0)) AS 09000, Sum(IIf(КодВидИcпользованияЛесов='10000',ПлощадьФакИспольз,0)) AS 10000, Sum(IIf(КодВидИcпользованияЛесов='12000',ПлощадьФакИспольз,0)) AS 12000, Sum(IIf(КодВидИcпользованияЛесов='13000',ПлощадьФакИспольз,0)) AS 13000, Sum(IIf(КодВидИcпользованияЛесов='14000',ПлощадьФакИспольз,0)) AS 14000, Sum(IIf(КодВидИcпользованияЛесов='15000',ПлощадьФакИспольз,0)) AS 15000, Sum(IIf(КодВидИcпользованияЛесов='16000',ПлощадьФакИспольз,0)) AS 16000, Sum(IIf(КодВидИcпользованияЛесов='17000',ПлощадьФакИспольз,0)) AS 17000, Sum(IIf(КодВидИcпользованияЛесов='18000',ПлощадьФакИспольз,0)) AS 18000 FROM ОбъемыЗаготовкиНеДревесины GROUP BY ОбъемыЗаготовкиНеДревесины.КодСубъектаРФ, ОбъемыЗаготовкиНеДревесины.КодЛесничества)  AS ЗагНедр ON (Словарь_Лесничеств.КодСубъектаРФ = ЗагНедр.КодСубъектаРФ) AND (Словарь_Лесничеств.КодЛесничества = ЗагНедр.КодЛесничества)  WHERE (((Словарь_Лесничеств.КодСубъектаРФ)='{0}')) GROUP BY '-';"

                'Итого по одному лесничеству
                strSQLOneLesItogo = "SELECT 'Итого' as НаименованиеЛесничества, ЗагДр.ОбъёмыЗагДр, ЗагНедр.[00000], ЗагНедр.[02000], ЗагНедр.[03000], ЗагНедр.[04000], ЗагНедр.[05000], ЗагНедр.[06000], ЗагНедр.[07000], ЗагНедр.[08000], ЗагНедр.[09000], ЗагНедр.[10000], ЗагНедр.[12000], ЗагНедр.[13000], ЗагНедр.[14000], ЗагНедр.[15000], ЗагНедр.[16000], 'X' AS 11000, ЗагНедр.[17000], ЗагНедр.[18000]  FROM (Словарь_Лесничеств LEFT JOIN (Select ОбъемыЗаготовкиДревесины.КодСубъектаРФ, ОбъемыЗаготовкиДревесины.КодЛесничества, Sum(ВсегоФактВсего) As ОбъёмыЗагДр FROM ОбъемыЗаготовкиДревесины WHERE (((ОбъемыЗаготовкиДревесины.КодВидИcпользованияЛесов)='01000') and ((ОбъемыЗаготовкиДревесины.КодСубъектаРФ)='{0}') AND ((ОбъемыЗаготовкиДревесины.КодЛесничества)='{1}')) GROUP BY ОбъемыЗаготовкиДревесины.КодСубъектаРФ, ОбъемыЗаготовкиДревесины.КодЛесничества)  AS ЗагДр ON (Словарь_Лесничеств.КодСубъектаРФ = ЗагДр.КодСубъектаРФ) AND (Словарь_Лесничеств.КодЛесничества = ЗагДр.КодЛесничества)) LEFT JOIN (SELECT ОбъемыЗаготовкиНеДревесины.КодСубъектаРФ, ОбъемыЗаготовкиНеДревесины.КодЛесничества, Sum(IIf(Right(КодВидИcпользованияЛесов,3)='000',ФактЗаготовленоДревесины,0)) AS 00000, Sum(IIf(КодВидИcпользованияЛесов='02000',ФактЗаготовлено,0)) AS 02000, Sum(IIf(КодВидИcпользованияЛесов='03000',ПлощадьФакИспольз,0)) AS 03000, Sum(IIf(КодВидИcпользованияЛесов='04000',ПлощадьФакИспольз,0)) AS 04000, Sum(IIf(КодВидИcпользованияЛесов='05000',ПлощадьФакИспольз,0)) AS 05000, Sum(IIf(КодВидИcпользованияЛесов='06000',ПлощадьФакИспольз,0)) AS 06000, Sum(IIf(КодВидИcпользованияЛесов='07000',ПлощадьФакИспольз,0)) AS 07000, Sum(IIf(КодВидИcпользованияЛесов='08000',ПлощадьФакИспольз,0)) AS 08000, Sum(IIf(КодВидИcпользованияЛесов='09000',ПлощадьФакИспольз,0)) AS 09000, Sum(IIf(КодВидИcпользованияЛесов='10000',ПлощадьФакИспольз,0)) AS 10000, Sum(IIf(КодВидИcпользованияЛесов='12000',ПлощадьФакИспольз,0)) AS 12000, Sum(IIf(КодВидИcпользованияЛесов='13000',ПлощадьФакИспольз,0)) AS 13000, Sum(IIf(КодВидИcпользованияЛесов='14000',ПлощадьФакИспольз,0)) AS 14000, Sum(IIf(КодВидИcпользованияЛесов='15000',ПлощадьФакИспольз,0)) AS 15000, Sum(IIf(КодВидИcпользованияЛесов='16000',ПлощадьФакИспольз,0)) AS 16000, Sum(IIf(КодВидИcпользованияЛесов='17000',ПлощадьФакИспольз,0)) AS 17000, Sum(IIf(КодВидИcпользованияЛесов='18000',ПлощадьФакИспольз,0)) AS 18000 FROM ОбъемыЗаготовкиНеДревесины where ( ((ОбъемыЗаготовкиНеДревесины.КодСубъектаРФ)='{0}') AND ((ОбъемыЗаготовкиНеДревесины.КодЛесничества)='{1}')) GROUP BY ОбъемыЗаготовкиНеДревесины.КодСубъектаРФ, ОбъемыЗаготовкиНеДревесины.КодЛесничества)  AS ЗагНедр ON (Словарь_Лесничеств.КодСубъектаРФ = ЗагНедр.КодСубъектаРФ) AND (Словарь_Лесничеств.КодЛесничества = ЗагНедр.КодЛесничества)  WHERE (((Словарь_Лесничеств.КодСубъектаРФ)='{0}') and ((Словарь_Лесничеств.КодЛесничества)='{1}'))  ORDER BY Словарь_Лесничеств.НаименованиеЛесничества;"

                'Заготовка древесины по типам договоров
                strSQLDog = "SELECT Сп_ВидПраваПользования.ВидПраваПользования, Sum(ЗагДр.ОбъёмыЗагДр) AS [Sum-ОбъёмыЗагДр], Sum(ЗагНедр.[00000]) AS [Sum-00000], Sum(ЗагНедр.[02000]) AS [Sum-02000], Sum(ЗагНедр.[03000]) AS [Sum-03000], Sum(ЗагНедр.[04000]) AS [Sum-04000], Sum(ЗагНедр.[05000]) AS [Sum-05000], Sum(ЗагНедр.[06000]) AS [Sum-06000], Sum(ЗагНедр.[07000]) AS [Sum-07000], Sum(ЗагНедр.[08000]) AS [Sum-08000], Sum(ЗагНедр.[09000]) AS [Sum-09000], Sum(ЗагНедр.[10000]) AS [Sum-10000], Sum(ЗагНедр.[12000]) AS [Sum-12000], Sum(ЗагНедр.[13000]) AS [Sum-13000], Sum(ЗагНедр.[14000]) AS [Sum-14000], Sum(ЗагНедр.[15000]) AS [Sum-15000], Sum(ЗагНедр.[16000]) AS [Sum-16000], 'X' AS 11000, Sum(ЗагНедр.[17000]) AS [Sum-17000], Sum(ЗагНедр.[18000]) AS [Sum-18000]  FROM ((Договоры LEFT JOIN (SELECT ОбъемыЗаготовкиНеДревесины.КодСубъектаРФ, ОбъемыЗаготовкиНеДревесины.КодЛесничества, ОбъемыЗаготовкиНеДревесины.НомерДоговора, ОбъемыЗаготовкиНеДревесины.ДатаДоговора, Sum(IIf(Right(КодВидИcпользованияЛесов,3)='000',ФактЗаготовленоДревесины,0)) AS 00000, Sum(IIf(КодВидИcпользованияЛесов='02000',ФактЗаготовлено,0)) AS 02000, Sum(IIf(КодВидИcпользованияЛесов='03000',ПлощадьФакИспольз,0)) AS 03000, Sum(IIf(КодВидИcпользованияЛесов='04000',ПлощадьФакИспольз,0)) AS 04000, Sum(IIf(КодВидИcпользованияЛесов='05000',ПлощадьФакИспольз,0)) AS 05000, Sum(IIf(КодВидИcпользованияЛесов='06000',ПлощадьФакИспольз,0)) AS 06000, Sum(IIf(КодВидИcпользованияЛесов='07000',ПлощадьФакИспольз,0)) AS 07000, Sum(IIf(КодВидИcпользованияЛесов='08000',ПлощадьФакИспольз,0)) AS 08000, Sum(IIf(КодВидИcпользованияЛесов='09000',ПлощадьФакИспольз,0)) AS 09000, Sum(IIf(КодВидИcпользованияЛесов='10000',ПлощадьФакИспольз,0)) AS 10000, Sum(IIf(КодВидИcпользованияЛесов='12000',ПлощадьФакИспольз,0)) AS 12000, Sum(IIf(КодВидИcпользованияЛесов='13000',ПлощадьФакИспольз,0)) AS 13000, Sum(IIf(КодВидИcпользованияЛесов='14000',ПлощадьФакИспольз,0)) AS 14000, Sum(IIf(КодВидИcпользованияЛесов='15000',ПлощадьФакИспольз,0)) AS 15000, Sum(IIf(КодВидИcпользованияЛесов='16000',ПлощадьФакИспольз,0)) AS 16000, Sum(IIf(КодВидИcпользованияЛесов='17000',ПлощадьФакИспольз,0)) AS 17000, Sum(IIf(КодВидИcпользованияЛесов='18000',ПлощадьФакИспольз,0)) AS 18000 FROM ОбъемыЗаготовкиНеДревесины WHERE (((ОбъемыЗаготовкиНеДревесины.КодСубъектаРФ)='{0}') AND ((ОбъемыЗаготовкиНеДревесины.КодЛесничества)='{1}')) GROUP BY ОбъемыЗаготовкиНеДревесины.КодСубъектаРФ, ОбъемыЗаготовкиНеДревесины.КодЛесничества, ОбъемыЗаготовкиНеДревесины.НомерДоговора, ОбъемыЗаготовкиНеДревесины.ДатаДоговора)  AS ЗагНедр ON (Договоры.ДатаДоговора = ЗагНедр.ДатаДоговора) AND (Договоры.НомерДоговора = ЗагНедр.НомерДоговора) AND (Договоры.КодЛесничества = ЗагНедр.КодЛесничества) AND (Договоры.КодСубъектаРФ = ЗагНедр.КодСубъектаРФ)) LEFT JOIN (SELECT ОбъемыЗаготовкиДревесины.КодСубъектаРФ, ОбъемыЗаготовкиДревесины.КодЛесничества, ОбъемыЗаготовкиДревесины.НомерДоговора, ОбъемыЗаготовкиДревесины.ДатаДоговора, Sum(ВсегоФактВсего) AS ОбъёмыЗагДр FROM ОбъемыЗаготовкиДревесины WHERE (((ОбъемыЗаготовкиДревесины.КодВидИcпользованияЛесов)='01000')) and (((ОбъемыЗаготовкиДревесины.КодСубъектаРФ)='{0}') AND ((ОбъемыЗаготовкиДревесины.КодЛесничества)='{1}')) GROUP BY ОбъемыЗаготовкиДревесины.КодСубъектаРФ, ОбъемыЗаготовкиДревесины.КодЛесничества, ОбъемыЗаготовкиДревесины.НомерДоговора, ОбъемыЗаготовкиДревесины.ДатаДоговора)  AS ЗагДр ON (Договоры.ДатаДоговора = ЗагДр.ДатаДоговора) AND (Договоры.НомерДоговора = ЗагДр.НомерДоговора) AND (Договоры.КодЛесничества = ЗагДр.КодЛесничества) AND (Договоры.КодСубъектаРФ = ЗагДр.КодСубъектаРФ)) INNER JOIN Сп_ВидПраваПользования ON Договоры.КодВидПраваПользования = Сп_ВидПраваПользования.КодВидПраваПользования  WHERE (((Договоры.КодСубъектаРФ)='{0}') AND ((Договоры.КодЛесничества)='{1}'))  GROUP BY Сп_ВидПраваПользования.ВидПраваПользования;"

                ' The LEFT JOINs keep forestries and contracts that have no harvest rows, leaving
                ' their sums empty. In the per-contract query, the INNER JOIN to
                ' Сп_ВидПраваПользования drops contracts whose type code has no match there. GROUP
                ' BY '-' in the subject totals collapses all forestries into one row.
                myConn.Open()

                ' This reads the subject name, year and period name for the header from the input
                ' table.
                strSQL = "SELECT Словарь_СубъектовРФ.НаименованиеСубъектаРФ, с_Вход.Год, Сп_ПериодОтчёта.Наименование  FROM (с_Вход INNER JOIN Словарь_СубъектовРФ ON с_Вход.КодСубъектаРФ = Словарь_СубъектовРФ.КодСубъектаРФ) INNER JOIN Сп_ПериодОтчёта ON с_Вход.Период = Сп_ПериодОтчёта.КодПериодаОтчёта;"
                Dim myCmd As New OleDb.OleDbCommand(strSQL, myConn)
                Dim myReader As OleDb.OleDbDataReader = myCmd.ExecuteReader()
                ' If с_Вход holds several rows, the loop keeps the values from the last row read.
                Do While myReader.Read()
                    strYear = "за " & myReader(2) & " " & myReader(1) & " года"
                    myName = myReader(0)
                Loop
                myReader.Close()

                ' For a single forestry, the header name is replaced by that forestry's name with
                ' " лесничество" appended. In "*" mode the subject name from the previous query
                ' stays.
                If codeLes <> "*" Then
                    strSQL = "SELECT Словарь_Лесничеств.НаименованиеЛесничества  FROM Словарь_Лесничеств INNER JOIN с_Вход ON (Словарь_Лесничеств.КодЛесничества = с_Вход.КодЛесничества) AND (Словарь_Лесничеств.КодСубъектаРФ = с_Вход.КодСубъектаРФ);"
                    myCmd = New OleDb.OleDbCommand(strSQL, myConn)
                    myReader = myCmd.ExecuteReader()
                    Do While myReader.Read()
                        myName = myReader(0) & " лесничество"
                    Loop
                    myReader.Close()
                End If

                Dim TekFileSav As String
                TekFileSav = newFolder & "\Сведения для сравнения с 9-ГЛР_Свод.xlsx"
                ' This clears an earlier output from the same day even when the query below turns
                ' out to return no rows.
                If Dir(TekFileSav) <> "" Then
                    Kill(TekFileSav)
                End If

                ' The totals query is chosen to match the detail query's scope. Row 11 then sums
                ' the same data as the rows under it: the whole subject per forestry, or one
                ' forestry's contracts per right-of-use type.
                If codeLes = "*" Then
                    strSQLItogo = String.Format(strSQLLesItogo, Параметры.codeSub)
                    strSQL = String.Format(strSQLLes, Параметры.codeSub)
                    myPravoPolz = "Наименование лесничества"
                Else
                    strSQLItogo = String.Format(strSQLOneLesItogo, Параметры.codeSub, codeLes)
                    strSQL = String.Format(strSQLDog, Параметры.codeSub, codeLes)
                    myPravoPolz = "Вид права пользования"
                End If

                ' The detail query runs here only to count its rows; CFRXLOut receives the same
                ' SQL to write them. The row count therefore matches the written rows only while
                ' the data stays unchanged between the two runs.
                myCmd = New OleDb.OleDbCommand(strSQL, myConn)
                myReader = myCmd.ExecuteReader()
                nowKolVo = 0
                Do While myReader.Read()
                    nowKolVo += 1
                Loop
                myReader.Close()

                ' With no detail rows, Excel is never started and the output file stays deleted.
                If nowKolVo <> 0 Then

                    'Создание объекта ексель - файл ексель будет создаваться в оперативной памяти
                    Dim myExc As Object
                    ' Excel is driven through late binding, so every member call on myExc and the
                    ' sheet handles is resolved only at run time.
                    myExc = CreateObject("Excel.Application")

                    For k As Integer = 0 To ListFile.Count - 1
                        ' The path is rebuilt from the same list that was checked above, so the
                        ' template is known to have existed before the queries ran.
                        TekFile = myDir & "\Шаблоны\" & ListFile(k) & ".xlsx"

                        Параметры.myWB = myExc.Workbooks.Open(filename:=TekFile)

                        ' The sheet handle is kept in Параметры.myWS and released after each
                        ' sheet, so the shared field points only at the sheet currently being
                        ' filled.
                        For p As Integer = 0 To ListPolysheet.Count - 1
                            ' Reset for each sheet so every sheet starts its output at row 11,
                            ' whatever earlier iterations did.
                            nowIspo = 11 'Если было 12

                            Параметры.myWS = myExc.ActiveWorkbook.Sheets(ListPolysheet(p))
                            Параметры.myWS.select()

                            ' The progress form stays open for the whole fill and save and is
                            ' closed after Excel quits, or in the Catch block.
                            L_Выполнение_ПБ.Show()
                            L_Выполнение_ПБ.LabelFile.Text = "Заполнение файла " & ListFile(k)

                            Параметры.myWS.cells(3, 2).value = strYear
                            Параметры.myWS.cells(4, 2).value = myName
                            Параметры.myWS.cells(9, 1).value = myPravoPolz

                            ' Totals go to row 11 and details start at row 12, both from column 1.
                            ' Formatting then covers rows up to 11 + nowKolVo over 20 columns; for
                            ' example, 5 forestries give rows 11 to 16.
                            CFRXLOut(Параметры.myWS, strSQLItogo, 11, 1)
                            ' Rows 12 onward come from the same detail query that was counted
                            ' above.
                            CFRXLOut(Параметры.myWS, strSQL, 12, 1)
                            ФорматированиеФайла_QueryTables(Параметры.myWS, nowIspo + nowKolVo, 20)
                            Параметры.myWS.cells(1, 1).select
                            Параметры.myWS = Nothing
                        Next

                        ' Leaves the first listed sheet active, so the saved workbook opens on it.
                        myExc.ActiveWorkbook.Sheets(ListPolysheet(0)).select()

                        L_Выполнение_ПБ.LabelFile.Text = "Сохранение файла Форма 9-ГЛР_Свод_" & strYear & "_" & Параметры.codeSub & ".xlsx"
                        ' The file is deleted again right before SaveAs, so Excel does not meet an
                        ' existing file with that name.
                        If Dir(TekFileSav) <> "" Then
                            Kill(TekFileSav)
                        End If
                        myExc.ActiveWorkbook.SaveAs(TekFileSav)
                        ' Passing False closes without saving again; the data lives only in the
                        ' SaveAs copy, and the template file keeps its content.
                        myExc.ActiveWorkbook.close(False)
                        Параметры.myWB = Nothing
                    Next

                    ' Quit runs only after every template in ListFile has been saved and closed.
                    myExc.quit()
                    myExc = Nothing

                    ' The connection is closed here; the Using block would also dispose it on
                    ' exit.
                    myConn.Close()
                    L_Выполнение_ПБ.Close()

                    ' The folder shown is the dated folder, not the full file name.
                    MsgBox("Отчёт по договору сохранён в папку " & newFolder)
                Else
                    ' Shown when the detail query for the chosen layout returns no rows.
                    MsgBox("Нет данных!!!")
                End If

            Catch ex As Exception
                ' Err.Number is filled from the caught exception by the VB runtime. Only code 55
                ' gets the request to close the file and try again.
                If Err.Number = 55 Then
                    MsgBox("Файл с именем Отчёт_по_договору.xlsx открыт. Закройте файл и повторите операцию.")
                Else
                    ' Every other error shows its number and message before KillKillEXCEL runs.
                    MsgBox(Err.Number & ": " & ex.Message)
                    ' Called only in this branch, after the user dismisses the message box.
                    Call KillKillEXCEL()
                End If
                ' Runs after both branches. Closing the progress form here covers errors raised
                ' after it was shown.
                myConn.Close()
                L_Выполнение_ПБ.Close()
            End Try
        End Using
    End Sub

End Module
