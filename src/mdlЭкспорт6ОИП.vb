' Packages the application database for transfer. СоздатьПересФайл builds a name from the version,
' the subject, an optional second name and the year and period chosen on the main form, and copies
' the database file under that name into the АрхивыДляПересылки folder. Compress then writes the
' copy out as a GZip stream with a .zip suffix, and the uncompressed copy is deleted. Errors go to
' the user in a message box rather than being rethrown.
Imports System.IO
Imports Принятие6ОИП
Imports System.Runtime.InteropServices
Imports System.Globalization.CultureInfo
Imports System.Reflection
Imports System.IO.Stream
Imports System.IO.Compression

Module mdlЭкспорт6ОИП


    Public Sub СоздатьПересФайл(nameSub As String, nameLes As String, Period As String)
        Try
            Cursor.Current = Cursors.WaitCursor
            ' When nameLes is "(Все)", its segment and underscore are left out, so the name runs
            ' version_nameSub_year_period.
            Dim nameFile As String = "БД 6 ОИП" & Параметры.Version & "_" & nameSub & IIf(nameLes <> "(Все)", "_" & nameLes, "") & "_" & frmГлавная.cmbox_ГодR.Text & "_" & frmГлавная.cmbox_ПериодR.Text
            Dim pathNameFile As String = Application.StartupPath & "\АрхивыДляПересылки\"
            ' File.Copy below does not overwrite, so a leftover copy from an earlier run is
            ' removed first.
            If File.Exists(pathNameFile & L_АктВыполненияРабот.Кавычки(nameFile) & ".mdb") Then
                File.Delete(pathNameFile & L_АктВыполненияРабот.Кавычки(nameFile) & ".mdb")
            End If
            If Directory.Exists(pathNameFile & L_АктВыполненияРабот.Кавычки(nameFile) & ".mdb") Then
                MsgBox("В папке АрхивыДляПересылки есть ПАПКА с именем " & pathNameFile & L_АктВыполненияРабот.Кавычки(nameFile) & ".mdb" & vbNewLine & "Удалите ее и снова попробуйте создать архив для пересылки", MsgBoxStyle.Exclamation, "Ошибка")
                Exit Sub
            End If
            ' Compress must run before the copy is deleted. If either step throws, the Catch shows
            ' the message, and the Finally still restores the cursor, as it also does after Exit
            ' Sub.
            File.Copy(Параметры.strBD, pathNameFile & L_АктВыполненияРабот.Кавычки(nameFile) & ".mdb")
            Compress(pathNameFile & L_АктВыполненияРабот.Кавычки(nameFile) & ".mdb")
            File.Delete(pathNameFile & L_АктВыполненияРабот.Кавычки(nameFile) & ".mdb")
            MsgBox("Создан транспортный файл " & vbNewLine & L_АктВыполненияРабот.Кавычки(nameFile) & ".mdb.zip" & vbNewLine & " и помещен в папку АрхивыДляПересылки", MsgBoxStyle.Information, "Выполнено")
        Catch ex As Exception
            MsgBox("Ошибка при создании транспортного файла!" & vbNewLine & ex.Message, MsgBoxStyle.Exclamation, "Ошибка")
        Finally
            Cursor.Current = Cursors.Default
        End Try
    End Sub

    'Метод для сжатия фала
    Private Sub Compress(ByVal nameFile As String)
        Dim fileToCompress As New FileInfo(nameFile)
        Using originalFileStream As FileStream = fileToCompress.OpenRead()
            ' Hidden files and files already ending in .zip are skipped, and nothing is written
            ' for them.
            If (File.GetAttributes(fileToCompress.FullName) And FileAttributes.Hidden) <> FileAttributes.Hidden And fileToCompress.Extension <> ".zip" Then
                ' File.Create replaces any earlier archive of the same name.
                Using compressedFileStream As FileStream = File.Create(fileToCompress.FullName + ".zip")
                    Using compressionStream As New GZipStream(compressedFileStream, CompressionMode.Compress)
                        originalFileStream.CopyTo(compressionStream)
                        Console.WriteLine("Compressed {0} from {1} to {2} bytes.", fileToCompress.Name, fileToCompress.Length.ToString(), compressedFileStream.Length.ToString())
                    End Using
                End Using
            End If
        End Using
    End Sub


End Module

''' <summary>
''' Exception type that adds only a parameterless constructor and a message constructor to
''' Exception.
''' </summary>
Public Class MyException
    Inherits Exception

    Public Sub New()
    End Sub

    Public Sub New(message As String)
        MyBase.New(message)
    End Sub
End Class
