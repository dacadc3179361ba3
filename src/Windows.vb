''' <summary>
''' WindowDatabase loads a window catalogue from an Excel workbook into four DataTables and answers
''' lookups on them, and WindowList holds Window objects along with their distinct types.
''' ReadExcelDatabase must run before the tables are used: until then each property returns an empty
''' table with no columns, so the filter in GetResistanceCurve finds no Window_ID column. Each read
''' replaces the table objects, so references that callers took earlier keep the old data.
''' ExcelToDataTable is a separate reader that loads the first sheet of any workbook into a new
''' table of strings through the Open XML SDK. It uses ColumnIndex and GetCellValue to place and
''' decode cells.
''' </summary>
Public Class WindowDatabase
    Protected _WindowsTypes As New DataTable
    Protected _SupportConfigurations As New DataTable
    Protected _Windows As New DataTable
    Protected _ResistanceCurves As New DataTable
    Public ReadOnly Property WindowTypes As DataTable
        Get
            Return _WindowsTypes
        End Get
    End Property
    Public ReadOnly Property SupportConfiguraitons As DataTable
        Get
            Return _SupportConfigurations
        End Get
    End Property
    Public ReadOnly Property Windows As DataTable
        Get
            Return _Windows
        End Get
    End Property
    Public ReadOnly Property ResistanceCurves As DataTable
        Get
            Return _ResistanceCurves
        End Get
    End Property
    ''' <summary>
    ''' Reads the sheets WindowTypes, SupportConfig, Windows and ResistanceCurves in that order. Any
    ''' failure is shown in a message box and is not rethrown. The tables read before the failing
    ''' sheet already hold new data, the failing table is new and may be partly filled, and the
    ''' tables after it keep what they held.
    ''' </summary>
    Public Sub ReadExcelDatabase(ByVal StrFilePath As String)
        Dim MyConn As System.Data.OleDb.OleDbConnection = New System.Data.OleDb.OleDbConnection
        Dim MyDataAdapter As System.Data.OleDb.OleDbDataAdapter
        Dim MySQL As String
        Dim MyCommand As System.Data.OleDb.OleDbCommand
        Try
            ' This needs the ACE OLE DB provider to be installed. HDR=YES makes the first row of
            ' each sheet the column names, and each sheet is named with a trailing $ in the
            ' queries.
            MyConn.ConnectionString = "Provider=Microsoft.ACE.OLEDB.12.0;Data Source=" + StrFilePath + ";Extended Properties=""Excel 12.0;HDR=YES;"""
            MyConn.Open()
            MySQL = "Select * From [WindowTypes$]"
            MyCommand = New System.Data.OleDb.OleDbCommand(MySQL, MyConn)
            MyDataAdapter = New System.Data.OleDb.OleDbDataAdapter(MyCommand)
            _WindowsTypes = New DataTable
            MyDataAdapter.Fill(_WindowsTypes)
            ' From here on the connection is closed before each Fill. Fill opens a closed
            ' connection itself and closes it again, so the later Close calls find it already
            ' closed.
            MyConn.Close()
            MySQL = "Select * From [SupportConfig$]"
            MyCommand = New System.Data.OleDb.OleDbCommand(MySQL, MyConn)
            MyDataAdapter = New System.Data.OleDb.OleDbDataAdapter(MyCommand)
            _SupportConfigurations = New DataTable
            MyDataAdapter.Fill(_SupportConfigurations)
            MyConn.Close()
            MySQL = "Select * From [Windows$]"
            MyCommand = New System.Data.OleDb.OleDbCommand(MySQL, MyConn)
            MyDataAdapter = New System.Data.OleDb.OleDbDataAdapter(MyCommand)
            _Windows = New DataTable
            MyDataAdapter.Fill(_Windows)
            MyConn.Close()
            MySQL = "Select * From [ResistanceCurves$]"
            MyCommand = New System.Data.OleDb.OleDbCommand(MySQL, MyConn)
            MyDataAdapter = New System.Data.OleDb.OleDbDataAdapter(MyCommand)
            _ResistanceCurves = New DataTable
            MyDataAdapter.Fill(_ResistanceCurves)
            MyConn.Close()
        Catch ex As Exception
            MsgBox(ex.ToString)
        Finally
            ' Disposing closes a connection left open by a failed query, so the workbook is not
            ' kept locked.
            MyConn.Dispose()
            MyConn = Nothing
            MyDataAdapter = Nothing
            MyCommand = Nothing
        End Try
    End Sub
    ''' <summary>
    ''' Only the first sheet listed in the workbook is read, and the file is opened read-only. The
    ''' first row gives the column names and is also loaded as a data row, which is removed at the
    ''' end. A repeated header name makes Columns.Add throw, and that exception reaches the caller,
    ''' as does any other failure, including a sheet with no rows.
    ''' </summary>
    Public Function ExcelToDataTable(filename As String) As DataTable
        Try
            Dim dt As New DataTable
            Using document As DocumentFormat.OpenXml.Packaging.SpreadsheetDocument = DocumentFormat.OpenXml.Packaging.SpreadsheetDocument.Open(filename, False)
                Dim workbookPart As DocumentFormat.OpenXml.Packaging.WorkbookPart = document.WorkbookPart
                Dim sheets As IEnumerable(Of DocumentFormat.OpenXml.Spreadsheet.Sheet) = document.WorkbookPart.Workbook.GetFirstChild(Of DocumentFormat.OpenXml.Spreadsheet.Sheets)().Elements(Of DocumentFormat.OpenXml.Spreadsheet.Sheet)()
                Dim relationshipId As String = sheets.First.Id.Value
                Dim worksheetPart As DocumentFormat.OpenXml.Packaging.WorksheetPart = DirectCast(document.WorkbookPart.GetPartById(relationshipId), DocumentFormat.OpenXml.Packaging.WorksheetPart)
                Dim workSheet As DocumentFormat.OpenXml.Spreadsheet.Worksheet = worksheetPart.Worksheet
                Dim sheetData As DocumentFormat.OpenXml.Spreadsheet.SheetData = workSheet.GetFirstChild(Of DocumentFormat.OpenXml.Spreadsheet.SheetData)()
                Dim rows As IEnumerable(Of DocumentFormat.OpenXml.Spreadsheet.Row) = sheetData.Descendants(Of DocumentFormat.OpenXml.Spreadsheet.Row)()
                ' For example, headers stored only in A1 and C1 give column 0 from A, then an
                ' unnamed column 1 for B, then column 2 from C.
                For Each cell As DocumentFormat.OpenXml.Spreadsheet.Cell In rows.ElementAt(0)
                    ' A blank header cell, which the file does not store, gets an unnamed column.
                    Do While dt.Columns.Count < ColumnIndex(cell, dt.Columns.Count)
                        dt.Columns.Add()
                    Loop
                    dt.Columns.Add(GetCellValue(document, cell))
                Next
                For Each row As DocumentFormat.OpenXml.Spreadsheet.Row In rows
                    Dim tempRow As DataRow = dt.NewRow()
                    ' Values are placed by the column of their cell reference, so the blank cells
                    ' that the file does not store shift nothing.
                    For i As Integer = 0 To row.Descendants(Of DocumentFormat.OpenXml.Spreadsheet.Cell)().Count - 1
                        Dim cell = row.Descendants(Of DocumentFormat.OpenXml.Spreadsheet.Cell)().ElementAt(i)
                        Dim column = ColumnIndex(cell, i)
                        ' A data cell past the last header adds unnamed columns up to its index.
                        ' Rows that have no value there hold DBNull.
                        Do While dt.Columns.Count <= column
                            dt.Columns.Add()
                        Loop
                        tempRow(column) = GetCellValue(document, cell)
                    Next
                    dt.Rows.Add(tempRow)
                Next
            End Using
            ' This drops the header row, which the row loop loaded along with the data.
            dt.Rows.RemoveAt(0)
            Return dt
        Catch ex As Exception
            Throw ex
        End Try
    End Function
    ''' <summary>
    ''' Zero-based column of a cell from the letters of its reference, so "C7" gives 2; a cell
    ''' stored without a reference keeps the given position.
    ''' </summary>
    Private Shared Function ColumnIndex(cell As DocumentFormat.OpenXml.Spreadsheet.Cell, position As Integer) As Integer
        If cell.CellReference Is Nothing Then Return position
        ' The letters are read in base 26 with A as 1, so "AB7" gives 1 * 26 + 2 = 28, and minus 1
        ' that is 27.
        Return cell.CellReference.Value.TakeWhile(AddressOf Char.IsLetter).Aggregate(0, Function(n, c) n * 26 + Asc(Char.ToUpper(c)) - 64) - 1
    End Function
    ''' <summary>
    ''' Shared strings are looked up by index in the workbook's shared string table. Any other cell
    ''' type comes back as its raw stored text, so a date comes back as its stored number. A cell
    ''' with no value, or any failed lookup, gives an empty string.
    ''' </summary>
    Public Shared Function GetCellValue(ByVal document As DocumentFormat.OpenXml.Packaging.SpreadsheetDocument, ByVal cell As DocumentFormat.OpenXml.Spreadsheet.Cell) As String
        Try
            If IsNothing(cell.CellValue) Then
                Return ""
            End If
            Dim value As String = cell.CellValue.InnerXml

            If cell.DataType IsNot Nothing AndAlso cell.DataType.Value = DocumentFormat.OpenXml.Spreadsheet.CellValues.SharedString Then
                Dim stringTablePart As DocumentFormat.OpenXml.Packaging.SharedStringTablePart = document.WorkbookPart.SharedStringTablePart
                ' For example, a shared-string cell storing "3" returns the text of the fourth
                ' item in the table.
                Return stringTablePart.SharedStringTable.ChildElements(Integer.Parse(value)).InnerText
            Else
                Return value
            End If
        Catch ex As Exception
            Return ""
        End Try
    End Function
    ''' <summary>
    ''' Points come back in view order, each with kLM set to 1. Metric keeps d and R as stored. Any
    ''' other unit multiplies d by 0.0393701 and R by 0.224808943, so a stored d of 100 becomes
    ''' 3.93701.
    ''' </summary>
    Public Function GetResistanceCurve(SelectedWindowID As Integer, units As frmMain.Units) As List(Of clsResistanceCurve.ResistancePoint)
        If units = frmMain.Units.Metric Then
            Dim DataList As New List(Of clsResistanceCurve.ResistancePoint)
            Dim Datav As New Data.DataView(ResistanceCurves)
            ' The ID is compared as quoted text, so ID 12 gives Window_ID='12'. When no rows
            ' match, the list is empty.
            Datav.RowFilter = "Window_ID='" & SelectedWindowID & "'"
            For Each row As DataRowView In Datav
                Dim dr As New clsResistanceCurve.ResistancePoint
                dr.δ = row("d")
                dr.R = row("R")
                dr.kLM = 1
                DataList.Add(dr)
            Next
            Return DataList
        Else
            Dim DataList As New List(Of clsResistanceCurve.ResistancePoint)
            Dim Datav As New Data.DataView(ResistanceCurves)
            Datav.RowFilter = "Window_ID='" & SelectedWindowID & "'"
            For Each row As DataRowView In Datav
                Dim dr As New clsResistanceCurve.ResistancePoint
                dr.δ = row("d") * 0.0393701
                dr.R = row("R") * 0.224808943
                dr.kLM = 1
                DataList.Add(dr)
            Next
            Return DataList
        End If
    End Function
End Class
''' <summary>
''' Items are Window objects. WindowTypes is filled only when CompileWindowTypes is called.
''' </summary>
<Serializable()> Public Class WindowList
    Inherits List(Of Window)
    Public WindowTypes As New List(Of String)
    ''' <summary>
    ''' The list is rebuilt from scratch, so it goes stale after items are added or removed until
    ''' this is called again. Contains is case-sensitive, so "Fixed" and "fixed" both stay.
    ''' </summary>
    Public Sub CompileWindowTypes()
        WindowTypes = New List(Of String)
        For Each w As Window In Me
            If Not WindowTypes.Contains(w.Type) Then WindowTypes.Add(w.Type)
        Next
        WindowTypes.Sort()
    End Sub
    ''' <summary>
    ''' The window gets a new resistance curve holding a single point built from (0, 0). The area is
    ''' stored as given and is not derived from the height and width.
    ''' </summary>
    Public Overloads Sub Add(ByVal ID As String, ByVal type As String, ByVal height As Double, ByVal width As Double, ByVal edges As Integer, ByVal area As Double)
        Dim NewWindow As New Window
        NewWindow.ID = ID
        NewWindow.Type = type
        NewWindow.Height = height
        NewWindow.Width = width
        NewWindow.Edges = edges
        NewWindow.Area = area

        Dim R As New ResistanceFunction
        R.Add(New ResistancePoint(0, 0))
        NewWindow.ResistanceCurve = R

        MyBase.Add(NewWindow)
    End Sub
End Class
