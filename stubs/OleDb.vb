' Stand-in for the Jet OLE DB provider (System.Data.OleDb), which Mono does not implement.
' It opens the program's database, an SQLite file, through Mono.Data.Sqlite, and translates the
' Jet SQL that the program uses into SQLite SQL. Dates are kept as the text 'yyyy-MM-dd HH:mm:ss'
' in DATETIME columns, Yes/No columns as BOOLEAN 0/1.
Imports System.Data.Common
Imports System.Globalization
Imports System.Text
Imports System.Text.RegularExpressions
Imports Mono.Data.Sqlite

Namespace Global.System.Data.OleDb

    ''' <summary>
    ''' Commands turn their Jet text into SQLite through JetSql, bind their parameters in the order
    ''' of the markers, and run on the connection's SqliteConnection, joining its open transaction.
    ''' Readers register with their connection, so Close can end them before it rolls back and
    ''' disposes. OleDbType has only the Date member here, with the same value 7 as in
    ''' System.Data.OleDb.
    ''' </summary>
    Public Enum OleDbType
        [Date] = 7
    End Enum

    Public Class OleDbConnection
        Implements IDisposable

        Public Property ConnectionString As String = ""
        Friend Sqlite As SqliteConnection
        Friend Transaction As OleDbTransaction
        Friend Readers As New List(Of OleDbDataReader)
        Private ColumnTypes As New Dictionary(Of String, Dictionary(Of String, String))(StringComparer.OrdinalIgnoreCase)

        Public Sub New()
        End Sub

        Public Sub New(connectionString As String)
            Me.ConnectionString = connectionString
        End Sub

        Public Sub Open()
            If Sqlite IsNot Nothing Then Throw New InvalidOperationException("The connection is already open.")
            ' Data Source='path' (Jet) or Data Source=path (ACE); the other keys are ignored.
            Dim m As Match = Regex.Match(ConnectionString, "(?:^|;)\s*Data Source\s*=\s*(?:'([^']*)'|""([^""]*)""|([^;]*))", RegexOptions.IgnoreCase)
            If Not m.Success Then Throw New ArgumentException("No Data Source in the connection string.")
            Dim path As String = (m.Groups(1).Value & m.Groups(2).Value & m.Groups(3).Value).Trim().Replace("\", "/")
            ' A missing file raises IO.FileNotFoundException here, while System.Data.OleDb reports
            ' it as an OleDbException, so a Catch written for OleDbException does not catch it
            ' with this stub.
            If Not IO.File.Exists(path) Then Throw New IO.FileNotFoundException("Could not find file '" & path & "'.", path)
            Dim csb As New SqliteConnectionStringBuilder()
            csb.DataSource = path
            csb.FailIfMissing = True
            Sqlite = New SqliteConnection(csb.ConnectionString)
            Sqlite.Open()
        End Sub

        Public Sub Close()
            If Sqlite Is Nothing Then Return
            For Each r As OleDbDataReader In Readers.ToArray()
                r.Close()
            Next
            If Transaction IsNot Nothing Then Transaction.Rollback()
            Sqlite.Dispose()
            Sqlite = Nothing
        End Sub

        Public Sub Dispose() Implements IDisposable.Dispose
            Close()
        End Sub

        Public Function BeginTransaction() As OleDbTransaction
            If Sqlite Is Nothing Then Throw New InvalidOperationException("The connection is not open.")
            ' There is no check for a transaction already pending: a second call replaces the one
            ' held in Transaction, whereas System.Data.OleDb throws InvalidOperationException
            ' because it does not support parallel transactions.
            Transaction = New OleDbTransaction(Me, Sqlite.BeginTransaction())
            Return Transaction
        End Function

        ' The declared type of a column, upper case, or "" when the table or column is unknown.
        Friend Function ColumnType(table As String, column As String) As String
            If Not ColumnTypes.ContainsKey(table) Then
                Dim cols As New Dictionary(Of String, String)(StringComparer.OrdinalIgnoreCase)
                Using cmd As New SqliteCommand("PRAGMA table_info(""" & table.Replace("""", """""") & """)", Sqlite)
                    Using r As SqliteDataReader = cmd.ExecuteReader()
                        While r.Read()
                            cols(r("name").ToString()) = r("type").ToString().ToUpperInvariant()
                        End While
                    End Using
                End Using
                ColumnTypes(table) = cols
            End If
            Dim t As String = ""
            ColumnTypes(table).TryGetValue(column, t)
            Return If(t, "")
        End Function
    End Class

    Public Class OleDbTransaction
        Private ReadOnly Conn As OleDbConnection
        Friend ReadOnly Sqlite As SqliteTransaction

        Friend Sub New(conn As OleDbConnection, tr As SqliteTransaction)
            Me.Conn = conn
            Sqlite = tr
        End Sub

        Public Sub Commit()
            Sqlite.Commit()
            Conn.Transaction = Nothing
        End Sub

        Public Sub Rollback()
            Sqlite.Rollback()
            Conn.Transaction = Nothing
        End Sub
    End Class

    ' Parameters are bound by position, as Jet binds them; their names are not used.
    Public Class OleDbParameter
        Public Property OleDbType As OleDbType
        Public Property Value As Object
    End Class

    Public Class OleDbParameterCollection
        Inherits ObjectModel.Collection(Of OleDbParameter)

        ''' <summary>
        ''' The name argument is dropped and the parameter gets no ParameterName, unlike
        ''' System.Data.OleDb, where Add and AddWithValue store it; AddWithValue below drops it the
        ''' same way.
        ''' </summary>
        Public Overloads Function Add(name As String, type As OleDbType) As OleDbParameter
            Dim p As New OleDbParameter With {.OleDbType = type}
            Add(p)
            Return p
        End Function

        Public Function AddWithValue(name As String, value As Object) As OleDbParameter
            Dim p As New OleDbParameter With {.Value = value}
            Add(p)
            Return p
        End Function
    End Class

    Public Class OleDbCommand

        Public Property CommandText As String = ""
        Public Property Connection As OleDbConnection
        Public Property Transaction As OleDbTransaction
        Public ReadOnly Property Parameters As New OleDbParameterCollection

        Public Sub New()
        End Sub

        Public Sub New(cmdText As String, connection As OleDbConnection)
            CommandText = cmdText
            Me.Connection = connection
        End Sub

        Public Function ExecuteNonQuery() As Integer
            Using cmd As SqliteCommand = MakeCommand()
                Return cmd.ExecuteNonQuery()
            End Using
        End Function

        Public Function ExecuteScalar() As Object
            Using cmd As SqliteCommand = MakeCommand()
                Return cmd.ExecuteScalar()
            End Using
        End Function

        Public Function ExecuteReader() As OleDbDataReader
            Dim cmd As SqliteCommand = MakeCommand()
            Try
                Return New OleDbDataReader(Connection, cmd, cmd.ExecuteReader())
            Catch
                cmd.Dispose()
                Throw
            End Try
        End Function

        ' Translates the SQL and binds the parameters in the order of the "?" marks.
        Private Function MakeCommand() As SqliteCommand
            If Connection Is Nothing OrElse Connection.Sqlite Is Nothing Then Throw New InvalidOperationException("The connection is not open.")
            Dim targets As New List(Of String)
            Dim sql As String = JetSql.Translate(CommandText, Connection, targets)
            Dim cmd As New SqliteCommand(sql, Connection.Sqlite)
            ' The command's own Transaction property is ignored and the connection's pending
            ' transaction is joined instead; System.Data.OleDb throws InvalidOperationException
            ' when a command runs on a connection in a local transaction without that transaction
            ' set on the command.
            If Connection.Transaction IsNot Nothing Then cmd.Transaction = Connection.Transaction.Sqlite
            For i As Integer = 0 To Parameters.Count - 1
                Dim target As String = If(i < targets.Count, targets(i), "")
                cmd.Parameters.Add(New SqliteParameter("@p" & i, JetSql.ParameterValue(Parameters(i), target)))
            Next
            Return cmd
        End Function
    End Class

    Public Class OleDbDataReader
        Inherits DbDataReader

        Private ReadOnly Conn As OleDbConnection
        Private ReadOnly Cmd As SqliteCommand
        Private Reader As SqliteDataReader

        Friend Sub New(conn As OleDbConnection, cmd As SqliteCommand, reader As SqliteDataReader)
            Me.Conn = conn
            Me.Cmd = cmd
            Me.Reader = reader
            conn.Readers.Add(Me)
        End Sub

        Public Overrides Sub Close()
            If Reader Is Nothing Then Return
            Reader.Close()
            Cmd.Dispose()
            Reader = Nothing
            Conn.Readers.Remove(Me)
        End Sub

        Protected Overrides Sub Dispose(disposing As Boolean)
            If disposing Then Close()
            MyBase.Dispose(disposing)
        End Sub

        ''' <summary>
        ''' After Close, Reader is Nothing, so Read and the other members that use it raise
        ''' NullReferenceException here, where System.Data.OleDb raises InvalidOperationException
        ''' for a closed reader.
        ''' </summary>
        Public Overrides Function Read() As Boolean
            Return Reader.Read()
        End Function

        Public Overrides Function NextResult() As Boolean
            ' Always False, so only one result set is read, where System.Data.OleDb moves on to a
            ' further result set when the provider returns one.
            Return False
        End Function

        Public Overrides ReadOnly Property IsClosed As Boolean
            Get
                Return Reader Is Nothing
            End Get
        End Property

        Public Overrides ReadOnly Property HasRows As Boolean
            Get
                Return Reader.HasRows
            End Get
        End Property

        Public Overrides ReadOnly Property FieldCount As Integer
            Get
                Return Reader.FieldCount
            End Get
        End Property

        Public Overrides ReadOnly Property Depth As Integer
            Get
                Return 0
            End Get
        End Property

        Public Overrides ReadOnly Property RecordsAffected As Integer
            Get
                ' This stays at -1 even when INSERT, UPDATE or DELETE text runs through
                ' ExecuteReader, where System.Data.OleDb gives the number of rows changed.
                Return -1
            End Get
        End Property

        Default Public Overrides ReadOnly Property Item(ordinal As Integer) As Object
            Get
                Return GetValue(ordinal)
            End Get
        End Property

        Default Public Overrides ReadOnly Property Item(name As String) As Object
            Get
                Return GetValue(GetOrdinal(name))
            End Get
        End Property

        Public Overrides Function GetValue(ordinal As Integer) As Object
            Return Reader.GetValue(ordinal)
        End Function

        Public Overrides Function GetValues(values() As Object) As Integer
            Dim n As Integer = Math.Min(values.Length, FieldCount)
            For i As Integer = 0 To n - 1
                values(i) = GetValue(i)
            Next
            Return n
        End Function

        Public Overrides Function IsDBNull(ordinal As Integer) As Boolean
            Return Reader.IsDBNull(ordinal)
        End Function

        ' SQLite reads a parenthesized join as a subquery and names a column that occurs in two
        ' of its tables "name:1"; Jet names it "name".
        Public Overrides Function GetName(ordinal As Integer) As String
            Return Regex.Replace(Reader.GetName(ordinal), ":\d+$", "")
        End Function

        Public Overrides Function GetOrdinal(name As String) As Integer
            For i As Integer = 0 To FieldCount - 1
                ' The match is case-insensitive from the start, and it is made on the name after
                ' GetName strips ":n", so "name" finds the first of "name" and "name:1".
                ' System.Data.OleDb tries a case-sensitive match first.
                If String.Equals(GetName(i), name, StringComparison.OrdinalIgnoreCase) Then Return i
            Next
            Throw New IndexOutOfRangeException(name)
        End Function

        Public Overrides Function GetFieldType(ordinal As Integer) As Type
            Return Reader.GetFieldType(ordinal)
        End Function

        Public Overrides Function GetDataTypeName(ordinal As Integer) As String
            Return Reader.GetDataTypeName(ordinal)
        End Function

        ' Column names and types only, with no keys, for DataTable.Load.
        Public Overrides Function GetSchemaTable() As DataTable
            Dim t As New DataTable("SchemaTable")
            t.Columns.Add("ColumnName", GetType(String))
            t.Columns.Add("ColumnOrdinal", GetType(Integer))
            t.Columns.Add("ColumnSize", GetType(Integer))
            t.Columns.Add("DataType", GetType(Type))
            t.Columns.Add("AllowDBNull", GetType(Boolean))
            For i As Integer = 0 To FieldCount - 1
                t.Rows.Add(GetName(i), i, -1, GetFieldType(i), True)
            Next
            Return t
        End Function

        Public Overrides Function GetEnumerator() As IEnumerator
            Return New DbEnumerator(Me)
        End Function

        ''' <summary>
        ''' This and the typed getters below convert the stored value with CBool, CByte, CInt and
        ''' the like, so a 0/1 flag or a text that converts is accepted. System.Data.OleDb performs
        ''' no conversion and throws InvalidCastException when the column holds another type.
        ''' </summary>
        Public Overrides Function GetBoolean(ordinal As Integer) As Boolean
            Return CBool(GetValue(ordinal))
        End Function

        Public Overrides Function GetByte(ordinal As Integer) As Byte
            Return CByte(GetValue(ordinal))
        End Function

        Public Overrides Function GetBytes(ordinal As Integer, dataOffset As Long, buffer() As Byte, bufferOffset As Integer, length As Integer) As Long
            Return Reader.GetBytes(ordinal, dataOffset, buffer, bufferOffset, length)
        End Function

        Public Overrides Function GetChar(ordinal As Integer) As Char
            Return CChar(GetValue(ordinal))
        End Function

        Public Overrides Function GetChars(ordinal As Integer, dataOffset As Long, buffer() As Char, bufferOffset As Integer, length As Integer) As Long
            Return Reader.GetChars(ordinal, dataOffset, buffer, bufferOffset, length)
        End Function

        Public Overrides Function GetDateTime(ordinal As Integer) As Date
            Return CDate(GetValue(ordinal))
        End Function

        Public Overrides Function GetDecimal(ordinal As Integer) As Decimal
            Return CDec(GetValue(ordinal))
        End Function

        Public Overrides Function GetDouble(ordinal As Integer) As Double
            Return CDbl(GetValue(ordinal))
        End Function

        Public Overrides Function GetFloat(ordinal As Integer) As Single
            Return CSng(GetValue(ordinal))
        End Function

        Public Overrides Function GetGuid(ordinal As Integer) As Guid
            Return Reader.GetGuid(ordinal)
        End Function

        Public Overrides Function GetInt16(ordinal As Integer) As Short
            Return CShort(GetValue(ordinal))
        End Function

        Public Overrides Function GetInt32(ordinal As Integer) As Integer
            Return CInt(GetValue(ordinal))
        End Function

        Public Overrides Function GetInt64(ordinal As Integer) As Long
            Return CLng(GetValue(ordinal))
        End Function

        Public Overrides Function GetString(ordinal As Integer) As String
            Return CStr(GetValue(ordinal))
        End Function
    End Class

    ' Jet SQL to SQLite SQL, for the Jet SQL that the program uses.
    Friend NotInheritable Class JetSql
        Private Shared ReadOnly TokenPattern As New Regex(
            "\s+|'(?:[^']|'')*'|\[[^\]]*\]|#[0-9/:.\- APMapm]+#|\d+(?:\.\d+)?(?![\w])|\w+|<>|<=|>=|\|\||.",
            RegexOptions.Compiled)
        Private Shared ReadOnly DateText As String = "yyyy-MM-dd HH:mm:ss"

        ' Returns the SQLite text. targets gets, for each "?" in order, the declared type of the
        ' column it is written into (by an UPDATE's SET or an INSERT's VALUES), or "".
        Public Shared Function Translate(sql As String, conn As OleDbConnection, targets As List(Of String)) As String
            Dim t As New List(Of String)
            For Each m As Match In TokenPattern.Matches(sql)
                t.Add(m.Value)
            Next

            ' Single tokens.
            Dim nParam As Integer = 0
            Dim groupDepth As Integer = -1
            Dim depth As Integer = 0
            For i As Integer = 0 To t.Count - 1
                Dim s As String = t(i)
                Dim prev As String = PrevToken(t, i)
                If s = "(" Then
                    depth += 1
                ElseIf s = ")" Then
                    depth -= 1
                    If depth < groupDepth Then groupDepth = -1
                ElseIf s.StartsWith("#") AndAlso s.Length > 1 Then
                    ' #MM/dd/yyyy# (Jet reads date literals the US way).
                    t(i) = "'" & Date.Parse(s.Trim("#"c), CultureInfo.InvariantCulture).ToString(DateText, CultureInfo.InvariantCulture) & "'"
                ElseIf s = "!" Then
                    t(i) = "."
                ElseIf s = "?" Then
                    t(i) = "@p" & nParam
                    nParam += 1
                ElseIf Char.IsDigit(s(0)) AndAlso Not IsNumber(s) Then
                    ' A name that starts with a digit, e.g. 6_ОбъемыМероприятий_договоры.
                    t(i) = "[" & s & "]"
                ElseIf IsNumber(s) AndAlso (String.Equals(prev, "AS", StringComparison.OrdinalIgnoreCase) OrElse (i > 0 AndAlso t(i - 1) = ".")) Then
                    ' A numeric alias (AS 010001) or a numeric column name after a dot.
                    t(i) = "[" & s & "]"
                ElseIf IsNumber(s) AndAlso groupDepth = depth AndAlso (prev = "," OrElse String.Equals(prev, "BY", StringComparison.OrdinalIgnoreCase)) Then
                    ' Jet groups by a constant where SQLite takes the column of that position.
                    Dim nxt As String = NextToken(t, i)
                    If nxt = "" OrElse nxt = "," OrElse nxt = ")" OrElse nxt = ";" OrElse IsWord(nxt, "HAVING", "ORDER", "UNION") Then t(i) = s & "+0"
                ElseIf IsWord(s, "BY") AndAlso IsWord(prev, "GROUP") Then
                    groupDepth = depth
                ElseIf IsWord(s, "HAVING", "ORDER", "UNION") OrElse s = ";" Then
                    If depth = groupDepth Then groupDepth = -1
                End If
            Next

            ' Val, Left and Right, innermost first.
            For i As Integer = t.Count - 1 To 0 Step -1
                If Not IsWord(t(i), "Val", "Left", "Right") Then Continue For
                Dim open As Integer = NextIndex(t, i)
                If open < 0 OrElse t(open) <> "(" Then Continue For
                Dim close As Integer = MatchingParen(t, open)
                Dim args As List(Of String) = SplitArgs(t, open + 1, close - 1)
                Dim repl As String
                If IsWord(t(i), "Val") Then
                    repl = "CAST(" & args(0) & " AS REAL)"
                ElseIf IsWord(t(i), "Left") Then
                    repl = "substr(" & args(0) & ", 1, " & args(1) & ")"
                Else
                    repl = "substr(" & args(0) & ", -(" & args(1) & "))"
                End If
                t.RemoveRange(i, close - i + 1)
                t.Insert(i, repl)
            Next

            ' a & b & c: Jet joins Null as "", so each operand goes through ifnull.
            Dim i2 As Integer = -1
            Do While i2 < t.Count - 1
                i2 += 1
                Dim i As Integer = i2
                If t(i) <> "&" Then Continue Do
                Dim first As Integer = OperandStart(t, i - 1)
                Dim parts As New List(Of String)
                Dim j As Integer = first
                Dim last As Integer = i
                Do
                    parts.Add(String.Concat(t.GetRange(j, last - j)).Trim())
                    j = last + 1
                    last = OperandEnd(t, j)
                    If last >= t.Count OrElse t(last) <> "&" Then
                        parts.Add(String.Concat(t.GetRange(j, last - j)).Trim())
                        Exit Do
                    End If
                Loop
                Dim repl As String = " (" & String.Join(" || ", parts.Select(Function(p) "ifnull(" & p & ", '')")) & ") "
                t.RemoveRange(first, last - first)
                t.Insert(first, repl)
                i2 = first
            Loop

            ' Text written into numeric and date columns, as Jet converts it.
            For i As Integer = 0 To nParam - 1
                targets.Add("")
            Next
            Dim verb As Integer = NextIndex(t, -1)
            If verb >= 0 AndAlso IsWord(t(verb), "UPDATE") Then
                Dim k As Integer = NextIndex(t, verb)
                Dim table As String = Unbracket(t(k))
                k = NextIndex(t, k)
                If k >= 0 AndAlso IsWord(t(k), "SET") Then
                    Do
                        Dim col As Integer = NextIndex(t, k)
                        Dim eq As Integer = NextIndex(t, col)
                        Dim v As Integer = NextIndex(t, eq)
                        If v < 0 OrElse t(eq) <> "=" Then Exit Do
                        Dim after As Integer = NextIndex(t, v)
                        If after < 0 OrElse t(after) = "," OrElse IsWord(t(after), "WHERE") OrElse t(after) = ";" Then
                            SetTarget(t, v, table, Unbracket(t(col)), conn, targets)
                        End If
                        k = ValueEnd(t, v)
                        If k >= t.Count OrElse t(k) <> "," Then Exit Do
                    Loop
                End If
            ElseIf verb >= 0 AndAlso IsWord(t(verb), "INSERT") Then
                Dim k As Integer = NextIndex(t, NextIndex(t, verb))
                Dim table As String = Unbracket(t(k))
                Dim open As Integer = NextIndex(t, k)
                If open >= 0 AndAlso t(open) = "(" Then
                    Dim cols As List(Of String) = SplitArgs(t, open + 1, MatchingParen(t, open) - 1)
                    Dim vOpen As Integer = NextIndex(t, NextIndex(t, MatchingParen(t, open)))
                    If vOpen >= 0 AndAlso t(vOpen) = "(" Then
                        Dim n As Integer = 0
                        Dim v As Integer = NextIndex(t, vOpen)
                        Do While v >= 0 AndAlso n < cols.Count
                            Dim after As Integer = NextIndex(t, v)
                            If after >= 0 AndAlso (t(after) = "," OrElse t(after) = ")") Then
                                SetTarget(t, v, table, Unbracket(cols(n)), conn, targets)
                            End If
                            Dim e As Integer = ValueEnd(t, v)
                            If e >= t.Count OrElse t(e) <> "," Then Exit Do
                            n += 1
                            v = NextIndex(t, e)
                        Loop
                    End If
                End If
            End If
            Return String.Concat(t)
        End Function

        ' The value of a parameter as SQLite stores it.
        Public Shared Function ParameterValue(p As OleDbParameter, target As String) As Object
            Dim v As Object = p.Value
            If v Is Nothing OrElse TypeOf v Is DBNull Then Return DBNull.Value
            If TypeOf v Is Date Then Return CDate(v).ToString(DateText, CultureInfo.InvariantCulture)
            If TypeOf v Is Boolean Then Return If(CBool(v), 1, 0)
            If TypeOf v Is Decimal Then Return CDbl(v)
            If TypeOf v Is String Then
                If p.OleDbType = OleDbType.Date Then Return ConvertText(CStr(v), "DATETIME")
                If target <> "" Then Return ConvertText(CStr(v), target)
            End If
            Return v
        End Function

        ' Text in the current culture, converted to what a column of that declared type holds:
        ' a Double, a date text, or the text unchanged.
        Private Shared Function ConvertText(s As String, type As String) As Object
            If type.Contains("DATE") OrElse type.Contains("TIME") Then
                Dim d As Date
                If Date.TryParse(s, CultureInfo.CurrentCulture, DateTimeStyles.None, d) Then Return d.ToString(DateText, CultureInfo.InvariantCulture)
            ElseIf type.Contains("BOOL") OrElse type.Contains("BIT") Then
                Dim b As Boolean
                If Boolean.TryParse(s, b) Then Return If(b, 1, 0)
            ElseIf type.Contains("INT") OrElse type.Contains("REAL") OrElse type.Contains("DOUB") OrElse type.Contains("FLOA") OrElse type.Contains("NUM") OrElse type.Contains("DEC") OrElse type.Contains("CURR") Then
                Dim n As Double
                If Double.TryParse(s, NumberStyles.Float Or NumberStyles.AllowThousands, CultureInfo.CurrentCulture, n) Then Return n
                If Double.TryParse(s, NumberStyles.Float, CultureInfo.InvariantCulture, n) Then Return n
            End If
            Return s
        End Function

        ' Token v is the whole value written into table.column: a quoted literal is converted in
        ' place, a parameter marker is noted for its parameter.
        Private Shared Sub SetTarget(t As List(Of String), v As Integer, table As String, column As String, conn As OleDbConnection, targets As List(Of String))
            Dim type As String = conn.ColumnType(table, column)
            If type = "" Then Return
            If t(v).StartsWith("'") Then
                Dim o As Object = ConvertText(t(v).Substring(1, t(v).Length - 2).Replace("''", "'"), type)
                If TypeOf o Is Double Then
                    t(v) = CDbl(o).ToString("R", CultureInfo.InvariantCulture)
                ElseIf TypeOf o Is Integer Then
                    t(v) = o.ToString()
                Else
                    t(v) = "'" & CStr(o).Replace("'", "''") & "'"
                End If
            ElseIf t(v).StartsWith("@p") Then
                targets(CInt(t(v).Substring(2))) = type
            End If
        End Sub

        Private Shared Function IsNumber(s As String) As Boolean
            Return Regex.IsMatch(s, "^\d+(\.\d+)?$")
        End Function

        Private Shared Function IsWord(s As String, ParamArray words() As String) As Boolean
            For Each w As String In words
                If String.Equals(s, w, StringComparison.OrdinalIgnoreCase) Then Return True
            Next
            Return False
        End Function

        Private Shared Function Unbracket(s As String) As String
            If s.StartsWith("[") Then Return s.Substring(1, s.Length - 2)
            Return s.Trim()
        End Function

        ' Index of the next token after i that is not white space, or -1.
        Private Shared Function NextIndex(t As List(Of String), i As Integer) As Integer
            If i < -1 Then Return -1
            For j As Integer = i + 1 To t.Count - 1
                If t(j).Trim() <> "" Then Return j
            Next
            Return -1
        End Function

        Private Shared Function NextToken(t As List(Of String), i As Integer) As String
            Dim j As Integer = NextIndex(t, i)
            Return If(j < 0, "", t(j))
        End Function

        Private Shared Function PrevToken(t As List(Of String), i As Integer) As String
            For j As Integer = i - 1 To 0 Step -1
                If t(j).Trim() <> "" Then Return t(j)
            Next
            Return ""
        End Function

        Private Shared Function MatchingParen(t As List(Of String), open As Integer) As Integer
            Dim d As Integer = 0
            For j As Integer = open To t.Count - 1
                If t(j) = "(" Then d += 1
                If t(j) = ")" Then d -= 1
                If d = 0 Then Return j
            Next
            Throw New InvalidOperationException("Unbalanced parentheses in: " & String.Concat(t))
        End Function

        ' The texts of the comma-separated items between tokens first and last.
        Private Shared Function SplitArgs(t As List(Of String), first As Integer, last As Integer) As List(Of String)
            Dim args As New List(Of String)
            Dim sb As New StringBuilder
            Dim d As Integer = 0
            For j As Integer = first To last
                If t(j) = "(" Then d += 1
                If t(j) = ")" Then d -= 1
                If t(j) = "," AndAlso d = 0 Then
                    args.Add(sb.ToString().Trim())
                    sb.Clear()
                Else
                    sb.Append(t(j))
                End If
            Next
            args.Add(sb.ToString().Trim())
            Return args
        End Function

        ' The end (exclusive) of the value that starts at token v: the next "," or ")" or WHERE
        ' at the same depth.
        Private Shared Function ValueEnd(t As List(Of String), v As Integer) As Integer
            Dim d As Integer = 0
            For j As Integer = v To t.Count - 1
                If t(j) = "(" Then d += 1
                If t(j) = ")" Then
                    If d = 0 Then Return j
                    d -= 1
                End If
                If d = 0 AndAlso (t(j) = "," OrElse t(j) = ";" OrElse IsWord(t(j), "WHERE")) Then Return j
            Next
            Return t.Count
        End Function

        ' A token that ends an operand of &: & binds looser than arithmetic and tighter than
        ' comparison and logic.
        Private Shared Function IsBoundary(s As String) As Boolean
            Return s = "," OrElse s = ";" OrElse s = "=" OrElse s = "<>" OrElse s = "<" OrElse s = ">" OrElse s = "<=" OrElse s = ">=" OrElse s = "&" OrElse
                IsWord(s, "SELECT", "FROM", "WHERE", "AND", "OR", "NOT", "ON", "AS", "WHEN", "THEN", "ELSE", "END", "GROUP", "BY", "HAVING", "ORDER",
                       "LIKE", "IS", "IN", "BETWEEN", "SET", "VALUES", "UNION", "DISTINCT")
        End Function

        ' The first token of the operand that ends at token i.
        Private Shared Function OperandStart(t As List(Of String), i As Integer) As Integer
            Dim d As Integer = 0
            For j As Integer = i To 0 Step -1
                If t(j) = ")" Then d += 1
                If t(j) = "(" Then
                    If d = 0 Then Return j + 1
                    d -= 1
                End If
                If d = 0 AndAlso IsBoundary(t(j)) Then Return j + 1
            Next
            Return 0
        End Function

        ' The end (exclusive) of the operand that starts at token i.
        Private Shared Function OperandEnd(t As List(Of String), i As Integer) As Integer
            Dim d As Integer = 0
            For j As Integer = i To t.Count - 1
                If t(j) = "(" Then d += 1
                If t(j) = ")" Then
                    If d = 0 Then Return j
                    d -= 1
                End If
                If d = 0 AndAlso IsBoundary(t(j)) Then Return j
            Next
            Return t.Count
        End Function
    End Class

End Namespace
