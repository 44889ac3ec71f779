' Stand-in for the Excel OLE DB provider (Microsoft.ACE.OLEDB.12.0, a Windows component) behind
' System.Data.OleDb: it reads the workbook named by the connection string's Data Source with NPOI,
' .xls and .xlsx alike.
Imports System.Data.Common
Imports System.IO
Imports System.Text.RegularExpressions
Imports NPOI.SS.UserModel

Namespace OleDb

    Public Class OleDbSchemaGuid
        Public Shared ReadOnly Tables As New Guid("c8b52229-5cf3-11ce-ade5-00aa0044773d")
    End Class

    Public Class OleDbConnection
        Private ReadOnly ConnectionString As String
        Public State As ConnectionState = ConnectionState.Closed
        Friend Workbook As IWorkbook

        Public Sub New(connectionString As String)
            Me.ConnectionString = connectionString
        End Sub

        Public Sub Open()
            Dim settings As New DbConnectionStringBuilder With {.ConnectionString = ConnectionString}
            Using file As New FileStream(CStr(settings("Data Source")), FileMode.Open, FileAccess.Read)
                Workbook = WorkbookFactory.Create(file)
            End Using
            State = ConnectionState.Open
        End Sub

        ''' <summary>
        ''' The tables schema: one row a sheet, in workbook order, with TABLE_NAME "sheet$".
        ''' </summary>
        Public Function GetOleDbSchemaTable(schema As Guid, restrictions As Object()) As DataTable
            Dim table As New DataTable
            table.Columns.Add("TABLE_CATALOG")
            table.Columns.Add("TABLE_SCHEMA")
            table.Columns.Add("TABLE_NAME")
            For i = 0 To Workbook.NumberOfSheets - 1
                table.Rows.Add(Nothing, Nothing, Workbook.GetSheetName(i) & "$")
            Next
            Return table
        End Function
    End Class

    Public Class OleDbDataAdapter
        Private ReadOnly SelectCommandText As String
        Private ReadOnly Connection As OleDbConnection

        Public Sub New(selectCommandText As String, connection As OleDbConnection)
            Me.SelectCommandText = selectCommandText
            Me.Connection = connection
        End Sub

        ''' <summary>
        ''' Fills a table with the sheet named in "select * from [sheet$]": the header row names the
        ''' columns, numbers stay numbers and blank cells are DBNull.
        ''' </summary>
        Public Function Fill(dataSet As DataSet) As Integer
            If Connection.State = ConnectionState.Closed Then Connection.Open()
            Dim sheetName = Regex.Match(SelectCommandText, "\[(.*)\$\]").Groups(1).Value
            Dim sheet = Connection.Workbook.GetSheet(sheetName)
            Dim table = dataSet.Tables.Add(sheetName & "$")
            Dim header = sheet.GetRow(sheet.FirstRowNum)
            For c = 0 To header.LastCellNum - 1
                table.Columns.Add(header.GetCell(c).ToString, GetType(Object))
            Next
            For r = sheet.FirstRowNum + 1 To sheet.LastRowNum
                Dim line = sheet.GetRow(r)
                If line Is Nothing Then Continue For
                table.Rows.Add(table.Columns.Cast(Of DataColumn).Select(Function(column) CellValue(line.GetCell(column.Ordinal))).ToArray())
            Next
            Return table.Rows.Count
        End Function

        Private Shared Function CellValue(cell As ICell) As Object
            If cell Is Nothing Then Return DBNull.Value
            Select Case If(cell.CellType = CellType.Formula, cell.CachedFormulaResultType, cell.CellType)
                Case CellType.Numeric
                    Return cell.NumericCellValue
                Case CellType.String
                    Return cell.StringCellValue
                Case CellType.Boolean
                    Return cell.BooleanCellValue
                Case Else
                    Return DBNull.Value
            End Select
        End Function
    End Class

End Namespace
