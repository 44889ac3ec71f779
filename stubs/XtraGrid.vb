' Stand-in for the DevExpress grid (XtraGrid) and its export: the grid control is a DataGridView
' that shows its DataSource through the columns of its main view, and writes itself to Excel with
' NPOI.
Imports System.IO
Imports DevExpress.Utils
Imports DevExpress.XtraEditors.Controls
Imports DevExpress.XtraEditors.Repository
Imports DevExpress.XtraGrid.Columns
Imports DevExpress.XtraGrid.Views.Base
Imports DevExpress.XtraGrid.Views.Grid
Imports DevExpress.XtraPrinting
Imports NPOI.HSSF.UserModel
Imports NPOI.SS.UserModel
Imports NPOI.XSSF.UserModel

Namespace DevExpress.XtraGrid

    Public Class GridControl
        Inherits DataGridView
        Public MainView As GridView
        Public MenuManager As Object
        Public ReadOnly LevelTree As New GridLevelNode
        Public ReadOnly RepositoryItems As New List(Of RepositoryItem)
        Public ReadOnly ViewCollection As New List(Of BaseView)

        Public Sub New()
            AutoGenerateColumns = False
            AllowUserToAddRows = False
        End Sub

        Protected Overrides Sub OnCellBeginEdit(e As DataGridViewCellCancelEventArgs)
            e.Cancel = Not MainView.OptionsBehavior.Editable
            MyBase.OnCellBeginEdit(e)
        End Sub

        Protected Overrides Sub OnDataBindingComplete(e As DataGridViewBindingCompleteEventArgs)
            MyBase.OnDataBindingComplete(e)
            MainView.NumberRows()
        End Sub

        ''' <summary>
        ''' Writes one sheet named options.SheetName: the visible columns' captions in their order,
        ''' then every row, each value as text. A path ending in .xlsx gets an .xlsx workbook, any
        ''' other an Excel 97-2003 one.
        ''' </summary>
        Public Sub ExportToXls(filePath As String, options As XlsExportOptions)
            Dim book As IWorkbook = If(filePath.EndsWith(".xlsx", StringComparison.OrdinalIgnoreCase), New XSSFWorkbook(), New HSSFWorkbook())
            Dim sheet = book.CreateSheet(options.SheetName)
            Dim shown = Columns.Cast(Of DataGridViewColumn).Where(Function(c) c.Visible).OrderBy(Function(c) c.DisplayIndex).ToList()
            Dim header = sheet.CreateRow(0)
            For i = 0 To shown.Count - 1
                header.CreateCell(i).SetCellValue(shown(i).HeaderText)
            Next
            For Each gridRow As DataGridViewRow In Rows
                Dim line = sheet.CreateRow(gridRow.Index + 1)
                For i = 0 To shown.Count - 1
                    line.CreateCell(i).SetCellValue(Convert.ToString(gridRow.Cells(shown(i).Index).Value))
                Next
            Next
            Using file As New FileStream(filePath, FileMode.Create)
                book.Write(file)
            End Using
        End Sub
    End Class

    Public Class GridLevelNode
        Public RelationName As String
        Public ReadOnly Nodes As New List(Of GridLevelNode)
    End Class

    Public Class GridSummaryItem
    End Class

    ''' <summary>
    ''' The grid has no grouping, so a group summary is only held.
    ''' </summary>
    Public Class GridGroupSummaryItem
        Inherits GridSummaryItem

        Public Sub New(summaryType As Data.SummaryItemType, fieldName As String, showInGroupColumn As GridColumn, displayFormat As String)
        End Sub
    End Class

End Namespace

Namespace DevExpress.XtraGrid.Views.Base

    Public Class BaseView
    End Class

End Namespace

Namespace DevExpress.XtraGrid.Views.Grid

    Public Class GridView
        Inherits BaseView
        Implements ISupportInitialize
        Public ReadOnly Appearance As New GridViewAppearances
        Public BorderStyle As BorderStyles
        Public ReadOnly Columns As New List(Of GridColumn)
        Public GridControl As GridControl
        Public ReadOnly GroupSummary As New List(Of GridSummaryItem)
        Public IndicatorWidth As Integer
        Public Name As String
        Public ReadOnly OptionsBehavior, OptionsView As New ViewOptions
        Public Event CustomDrawRowIndicator(sender As Object, e As RowIndicatorCustomDrawEventArgs)

        Public ReadOnly Property RowCount As Integer
            Get
                Return GridControl.Rows.Count
            End Get
        End Property

        ''' <summary>
        ''' Replaces the columns with one for each column of the data source.
        ''' </summary>
        Public Sub PopulateColumns()
            Columns.Clear()
            For Each field As DataColumn In DirectCast(GridControl.DataSource, DataTable).Columns
                Columns.Add(New GridColumn With {.FieldName = field.ColumnName, .Caption = field.Caption, .Visible = True, .VisibleIndex = Columns.Count})
            Next
            ShowColumns()
        End Sub

        Public Sub BestFitColumns()
            GridControl.AutoResizeColumns(DataGridViewAutoSizeColumnsMode.AllCells)
        End Sub

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
            ShowColumns()
        End Sub

        ''' <summary>
        ''' Puts the columns into the grid in their visible order and binds the data source again.
        ''' </summary>
        Private Sub ShowColumns()
            Dim source = GridControl.DataSource
            GridControl.DataSource = Nothing
            GridControl.Columns.Clear()
            For Each column In Columns.OrderBy(Function(c) c.VisibleIndex)
                Dim shown As New DataGridViewTextBoxColumn With {.DataPropertyName = column.FieldName, .HeaderText = column.Caption, .Visible = column.Visible}
                If column.Width > 0 Then shown.Width = column.Width
                GridControl.Columns.Add(shown)
            Next
            GridControl.DataSource = source
        End Sub

        ''' <summary>
        ''' Asks CustomDrawRowIndicator for each row's indicator text and shows it in the row header.
        ''' </summary>
        Friend Sub NumberRows()
            For Each row As DataGridViewRow In GridControl.Rows
                Dim e As New RowIndicatorCustomDrawEventArgs(row.Index)
                RaiseEvent CustomDrawRowIndicator(Me, e)
                row.HeaderCell.Value = e.Info.DisplayText
            Next
            If IndicatorWidth > 0 Then GridControl.RowHeadersWidth = IndicatorWidth
        End Sub
    End Class

    Public Class ViewOptions
        Public Editable As Boolean = True
        Public ShowGroupPanel As Boolean = True
    End Class

    Public Class GridViewAppearances
        Public ColumnFilterButton, ColumnFilterButtonActive, Empty, EvenRow, FilterCloseButton, FilterPanel,
            FixedLine, FocusedRow, FooterPanel, GroupButton, GroupFooter, GroupPanel, GroupRow, HeaderPanel,
            HideSelectionRow, HorzLine, Preview, Row, RowSeparator, SelectedRow, TopNewRow, VertLine As New AppearanceObject
    End Class

    Public Class RowIndicatorCustomDrawEventArgs
        Inherits EventArgs
        Public ReadOnly RowHandle As Integer
        Public ReadOnly Info As New IndicatorObjectInfoArgs

        Public Sub New(rowHandle As Integer)
            Me.RowHandle = rowHandle
        End Sub
    End Class

    Public Class IndicatorObjectInfoArgs
        Public IsRowIndicator As Boolean = True
        Public DisplayText As String
    End Class

End Namespace

Namespace DevExpress.XtraGrid.Columns

    Public Class GridColumn
        Public Caption, FieldName, Name As String
        Public MinWidth, VisibleIndex, Width As Integer
        Public Visible As Boolean
    End Class

End Namespace

Namespace DevExpress.XtraEditors.Controls

    Public Enum BorderStyles
        Simple
    End Enum

End Namespace

Namespace DevExpress.XtraEditors.Repository

    Public Class RepositoryItem
        Implements ISupportInitialize
        Public Name As String

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class

    Public Class RepositoryItemTextEdit
        Inherits RepositoryItem
        Public AutoHeight As Boolean
    End Class

    Public Class RepositoryItemProgressBar
        Inherits RepositoryItem
        Public ShowTitle As Boolean
        Public StartColor As Color
    End Class

End Namespace

Namespace DevExpress.Data

    Public Enum SummaryItemType
        None
    End Enum

End Namespace

Namespace DevExpress.XtraPrinting

    Public Class XlsExportOptions
        Public ExportMode As XlsExportMode
        Public SheetName As String
        Public TextExportMode As TextExportMode
    End Class

    Public Enum XlsExportMode
        SingleFile
    End Enum

    Public Enum TextExportMode
        Text
    End Enum

End Namespace
