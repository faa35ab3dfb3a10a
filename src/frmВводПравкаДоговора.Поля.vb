' Holds the form's state: four parallel seven-entry lists that pair each detail table with its
' reference table, code column and row filter, two column maps keyed by field name, and the
' columns to hide. The same position in tableName_Tbles, tableName_Dicts, strCodes and listWhere
' describes one table, so these lists must keep the same length and order. Dispose releases the
' component container before the base form.
Imports VB = Microsoft.VisualBasic
Imports ADODB


Imports System.Windows.Forms
Imports System.ComponentModel

Partial Public Class frmВводПравкаДоговора
    Inherits System.Windows.Forms.Form

    'Является обязательной для конструктора форм Windows Forms
    Private components As System.ComponentModel.IContainer

    Dim _saveStep1 As Boolean = False
    Dim _saveStep2 As Boolean = False
    Dim _saveStep3 As Boolean = False
    Dim _saveStep4 As Boolean = False
    Dim frmContracts_ As frmДоговоры = Nothing
    Dim frmContractsEnd_ As frmДоговорыПрекращенные = Nothing

    Public cd_ПредоствУч As String = ""
    Public cd_ПраваПольз As String = ""
    Public cd_СрокПольз As String = ""
    Public cd_Разработчик As String = ""
    ''' <summary>
    ''' Positions line up with tableName_Dicts, strCodes and listWhere; for example, position 2
    ''' pairs Прекращение with Сп_ОснованияПрекращения and КодОснованияПрекращения, with no filter.
    ''' </summary>
    Dim tableName_Tbles As New List(Of String) From {"ОбъемыМероприятий", "Нарушения", "Прекращение", "ОбъемыЗаготовкиНеДревесины", "ОбъемыЗаготовкиДревесины", "Характеристика", "АренднаяПлата"}
    ''' <summary>
    ''' Positions 3 and 4 name the same reference table and differ only by their listWhere filter,
    ''' КодЧасти='5' versus КодЧасти='3-4'.
    ''' </summary>
    Dim tableName_Dicts As New List(Of String) From {"Сп_ВидыМероприятий", "Сп_ВидыНарушений", "Сп_ОснованияПрекращения", "Сп_ВидИcпользованияЛесов", "Сп_ВидИcпользованияЛесов", "Сп_Характеристика", "Сп_ПериодАренднаяПлата"}
    Dim strCodes As New List(Of String) From {"КодВидыМероприятий", "КодВидыНарушений", "КодОснованияПрекращения", "КодВидИcпользованияЛесов", "КодВидИcпользованияЛесов", "КодХарактеристики", "КодПериодаАП"}

    ''' <summary>
    ''' Each value is a string of digits from 0 to 6, the same range as the positions of the
    ''' seven-entry lists; ПлощадьФакИспольз carries two digits, 3 and 4.
    ''' </summary>
    Dim listCol_Tble As New Dictionary(Of String, String) From {
                            {"ПлощадьУстан", "3"}, {"ПлощадьРубокУстан", "4"}, {"ПлощадьФакИспольз", "34"}, {"ОбъёмУстанЕжегод", "03"},
                            {"ФактВыполнение", "0"}, {"СуммаРасходов", "0"}, {"ОбъемНарушения", "1"}, {"СуммаНачисленногоУщерба", "1"},
                            {"ДатаПрекращения", "2"}, {"ФактЗаготовлено", "3"}, {"ФактЗаготовленоДревесины", "3"},
                            {"ЗащитУстВсего", "4"}, {"ЗащитУстСплош", "4"}, {"ЗащитУстВыбор", "4"},
                            {"ЗащитФактВсего", "4"}, {"ЗащитФактСплош", "4"}, {"ЗащитФактВыбор", "4"},
                            {"ЭксплУстВсего", "4"}, {"ЭксплУстСплош", "4"}, {"ЭксплУстВыбор", "4"},
                            {"ЭксплФактВсего", "4"}, {"ЭксплФактСплош", "4"}, {"ЭксплФактВыбор", "4"},
                            {"ВсегоУстВсего", "4"}, {"ВсегоУстСплош", "4"}, {"ВсегоУстВыбор", "4"},
                            {"ВсегоФактВсего", "4"}, {"ВсегоФактСплош", "4"}, {"ВсегоФактВыбор", "4"},
                            {"Значение", "5"},
                            {"АренднаяПлата", "6"}, {"ФедеральныйБюджет", "6"}, {"БюджетСубъекта", "6"},
                            {"ФактАренднаяПлата", "6"}, {"ФактФедеральныйБюджет", "6"}, {"ФактБюджетСубъекта", "6"},
                            {"dt", "6"}
                        }


    ''' <summary>
    ''' Uses the same digit encoding as listCol_Tble; Доступ and КодСтроки list all seven digits.
    ''' </summary>
    Dim listCol_Dict As New Dictionary(Of String, String) From {
        {"Доступ", "0123456"}, {"КодСтроки", "0123456"}, {"КодСтроки24ОИП", "013"},
        {"Сумма", "013456"}, {"Сумма2", "4"}, {"ЕдИзм", "0135"}, {"КодЧасти", "3"}
        }
    ''' <summary>
    ''' An empty string means no filter at that position.
    ''' </summary>
    Dim listWhere As New List(Of String) From {"", "", "", "КодЧасти='5'", "КодЧасти='3-4'", "", ""}
    Dim listHiddenColumns As New List(Of String) From {"КодСубъектаРФ", "КодЛесничества", "НомерДоговора", "ДатаДоговора", "Доступ", "Сумма", "Сумма2", "КодВидИcпользованияЛесов", "КодЧасти", "КодСтроки24ОИП", "КодВидыМероприятий", "КодВидыНарушений", "КодОснованияПрекращения", "dt", "КодПериодаАП", "КодХарактеристики"}
    Dim resDalGa As Boolean = False

    ''' <summary>
    ''' InitializeComponent builds the controls, so it must run before any of them is used.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    'Форма переопределяет dispose для очистки списка компонентов.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            ' The Finally block disposes the base form even if releasing the components throws.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

End Class
