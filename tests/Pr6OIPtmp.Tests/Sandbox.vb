Imports System.Reflection

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' One test's world: its own copy of the database (Параметры.strBD points at it), its own current
''' directory with the templates, a fresh Параметры.ds, and a timer that closes each MsgBox dialog
''' that opens and keeps its text.
''' </summary>
Public Class Sandbox
    Implements IDisposable

    Public Shared ReadOnly RepoRoot As String = FindRoot()
    Public ReadOnly Folder As String = Path.Combine(Path.GetTempPath(), "6oip-" & Guid.NewGuid().ToString("N"))
    Public ReadOnly Messages As New List(Of String)
    ''' <summary>The answer given to each dialog (Yes, No, OK …).</summary>
    Public Answer As DialogResult = DialogResult.Yes
    Private ReadOnly oldDirectory As String = Environment.CurrentDirectory
    Private WithEvents closer As New Timer With {.Interval = 50}

    Public Sub New(Optional withContracts As Boolean = True)
        Directory.CreateDirectory(Folder)
        Dim scripts = New List(Of String) From {Path.Combine(RepoRoot, "src", "БД 6 ОИП5.4.sql")}
        If withContracts Then scripts.Add(Path.Combine(RepoRoot, "tests", "Pr6OIPtmp.Tests", "data", "contracts.sql"))
        Параметры.strBD = Path.Combine(Folder, Параметры.nameBD)
        Using cn As New Mono.Data.Sqlite.SqliteConnection("Data Source=" & Параметры.strBD)
            cn.Open()
            For Each script In scripts
                Using cmd = cn.CreateCommand()
                    cmd.CommandText = File.ReadAllText(script)
                    cmd.ExecuteNonQuery()
                End Using
            Next
        End Using
        Dim templates = Path.Combine(RepoRoot, "src", "Шаблоны")
        Directory.CreateDirectory(Path.Combine(Folder, "Шаблоны"))
        For Each template In If(Directory.Exists(templates), Directory.GetFiles(templates), {})
            File.Copy(template, Path.Combine(Folder, "Шаблоны", Path.GetFileName(template)))
        Next
        Environment.CurrentDirectory = Folder
        Параметры.ds = New DataSet
        closer.Start()
    End Sub

    ''' <summary>Runs a query on the test's database and returns its rows.</summary>
    Public Function Query(sql As String) As DataTable
        Dim tbl As New DataTable
        Using cn As New Mono.Data.Sqlite.SqliteConnection("Data Source=" & Параметры.strBD)
            cn.Open()
            Using cmd = cn.CreateCommand()
                cmd.CommandText = sql
                tbl.Load(cmd.ExecuteReader())
            End Using
        End Using
        Return tbl
    End Function

    Private Sub closer_Tick(sender As Object, e As EventArgs) Handles closer.Tick
        For Each f In Application.OpenForms.Cast(Of Form)().ToList()
            If f.GetType().FullName = "System.Windows.Forms.MessageBox+MessageBoxForm" Then
                Messages.Add(CStr(f.GetType().GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(f)))
                f.DialogResult = Answer
            End If
        Next
    End Sub

    Private Shared Function FindRoot() As String
        Dim dir = AppDomain.CurrentDomain.BaseDirectory
        Do Until File.Exists(Path.Combine(dir, "src", "Pr6OIPtmp.vbproj"))
            dir = Path.GetDirectoryName(dir.TrimEnd(Path.DirectorySeparatorChar))
        Loop
        Return dir
    End Function

    Public Sub Dispose() Implements IDisposable.Dispose
        closer.Stop()
        For Each f In Application.OpenForms.Cast(Of Form)().ToList()
            f.Dispose()
        Next
        Environment.CurrentDirectory = oldDirectory
        Try
            Directory.Delete(Folder, True)
        Catch
        End Try
    End Sub
End Class
