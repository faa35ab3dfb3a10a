Option Strict Off
Option Explicit On

Module Параметры

  Public Version As String = "5.4" 'Версия 2020 года

  ''' <summary>
  ''' Built from Version, so Version must stay declared above it, because module fields initialize
  ''' in declaration order. With "5.4" the file name is "БД 6 ОИП5.4.mdb", with no space before the
  ''' version.
  ''' </summary>
  Public nameBD As String = "БД 6 ОИП" & Version & ".mdb"
  Public strBD As String = Application.StartupPath & "\" & nameBD
  ''' <summary>
  ''' {0} is a placeholder for the database path, so this string must be formatted before a
  ''' connection can open.
  ''' </summary>
  Public strConnBD As String = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source='{0}';Persist Security Info=False;"

  Public cn As New OleDb.OleDbConnection
  Public ds As New DataSet

  Public codeSub As String = "" ' для первоначального отладки сюда заносим код ФО
  Public codeLes As String = "" ' для первоначального отладки сюда заносим код лесничества

  Public codeYear As String = ""
  Public codePeriod As String = ""
  Public numPeriod As String = ""

  Public nameSub As String = ""
  Public nameLes As String = ""

  'массив таблиц для озстки базы
  Public listTables As String() = {"с_Вход"}

  ' для поиска повторяющихся ИНН в книге Excel
  Public file_ПовторИНН As String = (Application.StartupPath & "\Повтор ИНН.txt")
  ' для поиска ИНН, прошедших 2 проверки в книге Excel
  Public file_ПроверкаИНН As String = (Application.StartupPath & "\Проверка ИНН.txt")
  ' для вывода ошибок контроля результатов после загрузки книги Excel
  Public file_ОшибокКонтроля As String = (Application.StartupPath & "\Ошибки.txt")

  Public cnn As New OleDb.OleDbConnection

  Public fileProtocol As String = (Application.StartupPath & "\ПротоколЗагрузки.txt")
  Public appCodeBD As String = "90"

  Public myWB = New Object
  Public myWS = New Object

  Public strНадписьОбОрганизации As String = "© ФГБУ «Brinevik», 2016-2020 (версия " & Version & ") " & vbCrLf & "Информационная поддержка (000) 555 01 23" & vbCrLf
  Public tmp_Год As String = "2019"

End Module
