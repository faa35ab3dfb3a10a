' Stand-in for Microsoft Excel, which the reports drive through CreateObject("Excel.Application")
' and late binding. Mono's CreateObject creates the class with ProgId "Excel.Application" below.
' Only the members the program calls are here; the workbooks are handled by ClosedXML, and
' QueryTables run their SQL through the OleDb stand-in.
Imports System.Data.OleDb
Imports System.Runtime.InteropServices
Imports ClosedXML.Excel

Namespace Excel

    <ProgId("Excel.Application")>
    Public Class Application
        Private ReadOnly open As New List(Of Workbook)
        ''' <summary>Copy and Paste share one clipboard across Application instances, as Excel does.</summary>
        Friend Shared Clipboard As Range

        Public ReadOnly Property Workbooks As New Workbooks(Me)

        ''' <summary>The workbook opened last and not closed yet.</summary>
        Public ReadOnly Property ActiveWorkbook As Workbook
            Get
                Return If(open.Count = 0, Nothing, open(open.Count - 1))
            End Get
        End Property

        Public Sub Quit()
            open.Clear()
        End Sub

        Friend Sub Add(wb As Workbook)
            open.Add(wb)
        End Sub

        Friend Sub Remove(wb As Workbook)
            open.Remove(wb)
        End Sub
    End Class

    Public Class Workbooks
        Private ReadOnly app As Application

        Friend Sub New(app As Application)
            Me.app = app
        End Sub

        Public Function Open(Filename As String) As Workbook
            Dim wb As New Workbook(app, New XLWorkbook(FilePath(Filename)))
            app.Add(wb)
            Return wb
        End Function
    End Class

    Public Class Workbook
        Private ReadOnly app As Application
        Friend ReadOnly Book As XLWorkbook
        Private ReadOnly wrappers As New Dictionary(Of IXLWorksheet, Worksheet)
        Friend Active As Worksheet

        Friend Sub New(app As Application, book As XLWorkbook)
            Me.app = app
            Me.Book = book
        End Sub

        ''' <summary>A sheet by its name or its 1-based position.</summary>
        Public Function Sheets(Index As Object) As Worksheet
            Dim ws As IXLWorksheet = If(TypeOf Index Is String, Book.Worksheet(CStr(Index)), Book.Worksheet(CInt(Index)))
            If Not wrappers.ContainsKey(ws) Then wrappers(ws) = New Worksheet(Me, ws)
            Return wrappers(ws)
        End Function

        Public Sub SaveAs(Filename As String)
            If Active IsNot Nothing Then
                For Each ws In Book.Worksheets
                    ws.TabSelected = ws Is Active.Sheet
                Next
                Active.Sheet.SetTabActive()
            End If
            Book.SaveAs(FilePath(Filename))
        End Sub

        ''' <summary>Closes the workbook without saving it.</summary>
        Public Sub Close(Optional SaveChanges As Object = Nothing)
            app.Remove(Me)
        End Sub
    End Class

    Public Class Worksheet
        Friend ReadOnly Book As Workbook
        Friend ReadOnly Sheet As IXLWorksheet
        ''' <summary>The range last selected on this sheet: Paste puts the clipboard at its top left.</summary>
        Friend Selection As Range

        Friend Sub New(book As Workbook, sheet As IXLWorksheet)
            Me.Book = book
            Me.Sheet = sheet
            Selection = Cells(1, 1)
        End Sub

        Public Sub [Select]()
            Book.Active = Me
        End Sub

        Public Function Cells(RowIndex As Integer, ColumnIndex As Integer) As Range
            Return New Range(Me, RowIndex, ColumnIndex, RowIndex, ColumnIndex)
        End Function

        ''' <summary>The rectangle between two cells.</summary>
        Public Function Range(Cell1 As Range, Cell2 As Range) As Range
            Return New Range(Me, Math.Min(Cell1.Row1, Cell2.Row1), Math.Min(Cell1.Col1, Cell2.Col1),
                             Math.Max(Cell1.Row2, Cell2.Row2), Math.Max(Cell1.Col2, Cell2.Col2))
        End Function

        ''' <summary>Whole rows: a number or "first:last".</summary>
        Public Function Rows(RowIndex As Object) As Range
            Dim parts = CStr(RowIndex).Split(":"c)
            Return New Range(Me, CInt(parts(0)), 1, CInt(parts(parts.Length - 1)), XLHelper.MaxColumnNumber)
        End Function

        ''' <summary>A whole column by its number.</summary>
        Public Function Columns(ColumnIndex As Integer) As Range
            Return New Range(Me, 1, ColumnIndex, XLHelper.MaxRowNumber, ColumnIndex)
        End Function

        Public ReadOnly Property QueryTables As New QueryTables(Me)

        ''' <summary>Pastes the range last copied, in any Application, at the selection.</summary>
        Public Sub Paste()
            Application.Clipboard.Area.CopyTo(Sheet.Cell(Selection.Row1, Selection.Col1))
        End Sub
    End Class

    Public Class Range
        Friend ReadOnly Ws As Worksheet
        Friend ReadOnly Row1, Col1, Row2, Col2 As Integer

        Friend Sub New(ws As Worksheet, row1 As Integer, col1 As Integer, row2 As Integer, col2 As Integer)
            Me.Ws = ws
            Me.Row1 = row1
            Me.Col1 = col1
            Me.Row2 = row2
            Me.Col2 = col2
        End Sub

        Friend ReadOnly Property Area As IXLRange
            Get
                Return Ws.Sheet.Range(Row1, Col1, Row2, Col2)
            End Get
        End Property

        ''' <summary>
        ''' The top left cell's value: Nothing when empty, Double for a number, String for text.
        ''' Setting writes every cell of the range; Nothing and DBNull empty it.
        ''' </summary>
        Public Property Value As Object
            Get
                Dim v = Ws.Sheet.Cell(Row1, Col1).Value
                If TypeOf v Is String AndAlso CStr(v) = "" Then Return Nothing
                Return v
            End Get
            Set(v As Object)
                For Each c In Area.Cells()
                    If v Is Nothing OrElse TypeOf v Is DBNull Then
                        c.Clear(XLClearOptions.Contents)
                    ElseIf TypeOf v Is String Then
                        c.SetValue(CStr(v))
                    ElseIf TypeOf v Is Date Then
                        c.SetValue(CDate(v))
                    ElseIf TypeOf v Is Boolean Then
                        c.SetValue(CBool(v))
                    ElseIf IsNumeric(v) Then
                        c.SetValue(CDbl(v))
                    Else
                        c.SetValue(v.ToString())
                    End If
                Next
            End Set
        End Property

        Public Sub [Select]()
            Ws.Select()
            Ws.Selection = Me
        End Sub

        Public Sub Copy()
            Application.Clipboard = Me
        End Sub

        ''' <summary>Deletes whole rows, or the cells shifting the ones below up (xlUp) or left.</summary>
        Public Sub Delete(Optional Shift As Object = Nothing)
            If Col1 = 1 AndAlso Col2 = XLHelper.MaxColumnNumber Then
                Ws.Sheet.Rows(Row1, Row2).Delete()
            Else
                Area.Delete(If(Shift IsNot Nothing AndAlso CInt(Shift) = xlToLeft, XLShiftDeletedCells.ShiftCellsLeft, XLShiftDeletedCells.ShiftCellsUp))
            End If
        End Sub

        ''' <summary>Width of the first column, in characters.</summary>
        Public Property ColumnWidth As Double
            Get
                Return Ws.Sheet.Column(Col1).Width
            End Get
            Set(w As Double)
                For c As Integer = Col1 To Col2
                    Ws.Sheet.Column(c).Width = w
                Next
            End Set
        End Property

        Public ReadOnly Property Borders As New Borders(Me)

        Public ReadOnly Property Font As New Font(Me)

        Public WriteOnly Property VerticalAlignment As Integer
            Set(a As Integer)
                Area.Style.Alignment.Vertical = If(a = xlTop, XLAlignmentVerticalValues.Top, If(a = xlBottom, XLAlignmentVerticalValues.Bottom, XLAlignmentVerticalValues.Center))
            End Set
        End Property

        Public WriteOnly Property HorizontalAlignment As Integer
            Set(a As Integer)
                Area.Style.Alignment.Horizontal = If(a = xlLeft, XLAlignmentHorizontalValues.Left, If(a = xlRight, XLAlignmentHorizontalValues.Right, XLAlignmentHorizontalValues.Center))
            End Set
        End Property

        Public WriteOnly Property WrapText As Boolean
            Set(w As Boolean)
                Area.Style.Alignment.WrapText = w
            End Set
        End Property

        Private Const xlToLeft As Integer = -4159, xlTop As Integer = -4160, xlBottom As Integer = -4107
        Private Const xlLeft As Integer = -4131, xlRight As Integer = -4152
    End Class

    Public Class Borders
        Private ReadOnly r As Range

        Friend Sub New(r As Range)
            Me.r = r
        End Sub

        ''' <summary>Thin lines round every cell of the range; xlLineStyleNone (-4142) removes them.</summary>
        Public WriteOnly Property LineStyle As Integer
            Set(s As Integer)
                Dim b = If(s = -4142, XLBorderStyleValues.None, XLBorderStyleValues.Thin)
                r.Area.Style.Border.OutsideBorder = b
                r.Area.Style.Border.InsideBorder = b
            End Set
        End Property
    End Class

    Public Class Font
        Private ReadOnly r As Range

        Friend Sub New(r As Range)
            Me.r = r
        End Sub

        Public WriteOnly Property Bold As Boolean
            Set(b As Boolean)
                r.Area.Style.Font.Bold = b
            End Set
        End Property
    End Class

    Public Class QueryTables
        Private ReadOnly ws As Worksheet

        Friend Sub New(ws As Worksheet)
            Me.ws = ws
        End Sub

        ''' <summary>Connection is "OLEDB;" and an OLE DB connection string.</summary>
        Public Function Add(Connection As String, Destination As Range, Sql As String) As QueryTable
            Return New QueryTable(Connection.Substring(Connection.IndexOf(";"c) + 1), Destination, Sql)
        End Function
    End Class

    Public Class QueryTable
        Private ReadOnly connection As String
        Private ReadOnly destination As Range
        Private ReadOnly sql As String

        Public Property RefreshStyle As Integer

        Friend Sub New(connection As String, destination As Range, sql As String)
            Me.connection = connection
            Me.destination = destination
            Me.sql = sql
        End Sub

        ''' <summary>
        ''' Runs the query and puts a row of field names and then the records at the destination,
        ''' inserting as many whole rows, so what stood there moves down: the xlInsertEntireRows (2) that
        ''' the program sets as RefreshStyle, the only style it uses.
        ''' </summary>
        Public Function Refresh(Optional BackgroundQuery As Object = Nothing) As Boolean
            Dim names As New List(Of String)
            Dim records As New List(Of Object())
            Using cn As New OleDbConnection(connection)
                cn.Open()
                Using dr = New OleDbCommand(sql, cn).ExecuteReader()
                    For f As Integer = 0 To dr.FieldCount - 1
                        names.Add(dr.GetName(f))
                    Next
                    While dr.Read()
                        Dim values(dr.FieldCount - 1) As Object
                        dr.GetValues(values)
                        records.Add(values)
                    End While
                End Using
            End Using
            Dim ws = destination.Ws
            ws.Sheet.Row(destination.Row1).InsertRowsAbove(records.Count + 1)
            ' The new rows come plain, not in the format of the row above them.
            ws.Sheet.Rows(destination.Row1, destination.Row1 + records.Count).Clear(XLClearOptions.AllFormats)
            For f As Integer = 0 To names.Count - 1
                ws.Cells(destination.Row1, destination.Col1 + f).Value = names(f)
                For r As Integer = 0 To records.Count - 1
                    ws.Cells(destination.Row1 + 1 + r, destination.Col1 + f).Value = records(r)(f)
                Next
            Next
            Return True
        End Function
    End Class

    Friend Module Paths
        ''' <summary>The program joins paths with "\"; ClosedXML is given "/".</summary>
        Friend Function FilePath(path As String) As String
            Return path.Replace("\"c, "/"c)
        End Function
    End Module

End Namespace
