' Tests for loading another database file into the chosen forestry and for writing the gzipped
' transfer file. Each test pairs a Sandbox with a StartupFolder under Application.StartupPath. The
' import test builds a changed copy of the database through SQLite and sets the Параметры codes.
' It then drives frmИмпорт and reads the outcome back with box.Query. The transfer test drives the
' main form's combos and compares each unzipped file byte for byte with Параметры.strBD.
Imports System.IO.Compression

Public Class ImportExportTests

    ''' <summary>
    ''' Rows: condition replaces forestry 01's contracts with the file's (7 gone, N-1 added, 2
    ''' loaded). updateExisting only rewrites existing ones (12-А). Neither only adds new ones
    ''' (N-1). 3-Б, in forestry 13, never changes.
    ''' </summary>
    <Theory>
    <InlineData(True, False, "12-А*,3-Б,N-1", 2)>
    <InlineData(False, True, "12-А*,3-Б,7", 1)>
    <InlineData(False, False, "12-А,3-Б,7,N-1", 1)>
    Public Sub ImportReplacesUpdatesOrAddsTheContractsOfTheForestry(condition As Boolean, updateExisting As Boolean, expected As String, count As Integer)
        Using box As New Sandbox(), folder As New StartupFolder("Загрузка")
            ' The file to import: the same database, where 12-А (forestry 01) and 3-Б (forestry 13) have
            ' changed, 7 is gone and N-1 is new, with a section row and a new leaseholder.
            Dim file = Path.Combine(folder.Path, "Анжерское.mdb")
            ' The file is a copy of the current database, named .mdb but opened as SQLite.
            IO.File.Copy(Параметры.strBD, file)
            Using cn As New Mono.Data.Sqlite.SqliteConnection("Data Source=" & file), cmd = cn.CreateCommand()
                cn.Open()
                ' Both 12-А and 3-Б are changed, so the expectations show that only forestry 01 is
                ' affected.
                cmd.CommandText = "UPDATE Договоры SET Местоположение = 'новое' WHERE НомерДоговора IN ('12-А', '3-Б');
                    DELETE FROM Договоры WHERE НомерДоговора = '7';
                    INSERT INTO РеестрЛесопользователей (Id_LP, Лесопользователь) VALUES ('4', 'Новый');
                    INSERT INTO Договоры (КодСубъектаРФ, КодЛесничества, НомерДоговора, ДатаДоговора, Id_LP) VALUES ('42', '01', 'N-1', '2021-01-01 00:00:00', '4');
                    INSERT INTO Характеристика VALUES ('42', '01', 'N-1', '2021-01-01 00:00:00', '1100', 3);"
                cmd.ExecuteNonQuery()
            End Using
            Параметры.codeSub = "42"
            Параметры.codeLes = "01"

            Dim frm As New frmИмпорт
            frm.Show()
            frm.chbox_Cond.Checked = condition
            frm.UpdateExistingRadio.Checked = updateExisting
            frm.btn_Импорт.PerformClick()

            ' The star marks a row whose Местоположение came from the file.
            Dim numbers = box.Query("SELECT НомерДоговора || iif(Местоположение = 'новое', '*', '') FROM Договоры ORDER BY 1").Rows
            Assert.Equal(expected, String.Join(",", numbers.Cast(Of DataRow).Select(Function(r) r(0))))
            ' A contract that is written brings its sections and its leaseholder; one that is deleted takes its sections.
            Assert.Equal(If(expected.Contains("N-1"), "1 1", "0 0"), box.Query("SELECT (SELECT count(*) FROM Характеристика WHERE НомерДоговора = 'N-1') || ' ' || " &
                                                                              "(SELECT count(*) FROM РеестрЛесопользователей WHERE Id_LP = '4')").Rows(0)(0))
            ' Contract 7 has two section rows; replacing the forestry's contracts removes them
            ' with it.
            Assert.Equal(If(expected.Contains("7"), 2L, 0L), box.Query("SELECT count(*) FROM Характеристика WHERE НомерДоговора = '7'").Rows(0)(0))
            ' Exactly one message is expected, carrying the loaded count.
            Assert.Equal({"Загружено договоров: " & count}, box.Messages)
        End Using
    End Sub

    <Fact>
    Public Sub TransferFileIsTheDatabaseGzippedAndNamedByTheMainFormsChoice()
        Using box As New Sandbox(withContracts:=False), folder As New StartupFolder("АрхивыДляПересылки")
            Dim main = Pr_6OIP_tmp.My.MyProject.Forms.frmГлавная
            main.Show()
            main.cmbox_Субъект.SelectedValue = "42"
            main.cmbox_ГодR.SelectedItem = "2019"
            main.cmbox_ПериодR.SelectedValue = "2"
            ' "01" names the file after the forestry and "*" leaves the forestry out. Both files
            ' go to the same folder.
            For Each les In {"01", "*"}
                main.cmbox_Лесничество.SelectedValue = les
                Параметры.nameLes = "Кемеровское" ' as the contract report leaves it
                main.btn_Пересылка.PerformClick()

                Dim name = "БД 6 ОИП5.4_Кемеровская область - Кузбасс" & If(les = "*", "", "_Анжерское") & "_2019_12 месяцев.mdb.zip"
                Using gz As New GZipStream(IO.File.OpenRead(Path.Combine(folder.Path, name)), CompressionMode.Decompress), copy As New MemoryStream
                    gz.CopyTo(copy)
                    Assert.Equal(IO.File.ReadAllBytes(Параметры.strBD), copy.ToArray())
                End Using
            Next
            ' Two files, one per choice, and nothing else is written.
            Assert.Equal(2, Directory.GetFiles(folder.Path).Length)
        End Using
    End Sub

    ''' <summary>
    ''' A folder next to the program (Application.StartupPath, the test runner's folder here), empty for
    ''' the test and removed after it.
    ''' </summary>
    Private Class StartupFolder
        Implements IDisposable
        Public ReadOnly Path As String

        Public Sub New(name As String)
            Path = IO.Path.Combine(Application.StartupPath, name)
            ' A folder left over from an earlier run is removed so the test starts empty.
            If Directory.Exists(Path) Then Directory.Delete(Path, True)
            Directory.CreateDirectory(Path)
        End Sub

        Public Sub Dispose() Implements IDisposable.Dispose
            Directory.Delete(Path, True)
        End Sub
    End Class
End Class
