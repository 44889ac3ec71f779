Imports Xunit

Public Class SplitTests
    Private Shared ReadOnly Sizes As String() = Enumerable.Range(33, 16).Select(Function(n) "m" & n).ToArray()

    ''' <summary>
    ''' Each Dismantle row, as the bottom grid shows it, written as the first sizes of the row and its
    ''' cartons: "1/3/2x4".
    ''' </summary>
    Private Shared Function Cartons(ui As Ui, sizeCount As Integer) As String()
        Return DirectCast(ui.Grid("GridControl1").DataSource, DataTable).Rows.Cast(Of DataRow).Select(
            Function(row) String.Join("/", Sizes.Take(sizeCount).Select(Function(size) row(size))) & "x" & row("Number").ToString).ToArray()
    End Function

    <Theory>
    <InlineData(6, 5, New Integer() {7, 13, 10}, New String() {"3/1/2x1", "1/3/2x4"})>
    <InlineData(3, 10, New Integer() {10, 20}, New String() {"1/2x10"})>
    <InlineData(4, 11, New Integer() {17, 27}, New String() {"1/3x1", "0/4x2", "2/2x8"})>
    <InlineData(5, 2, New Integer() {5, 5}, New String() {"2/3x1", "3/2x1"})>
    Sub EveryRowIsSplitIntoCartonsThatAddUpToIt(pairs As Integer, cartonCount As Integer, sizeCounts As Integer(), expected As String())
        Dim sheet = Ui.Workbook(".xls", Ui.Packing(pairs, cartonCount, sizeCounts.Cast(Of Object).ToArray()))
        Ui.Run(
            Sub(ui)
                ui.Import(sheet)
                ui.Split()
                Assert.Equal({"完成!"}, ui.Messages)
                Assert.Equal(expected, Cartons(ui, sizeCounts.Length))
                Dim rows = DirectCast(ui.Grid("GridControl1").DataSource, DataTable).Rows.Cast(Of DataRow)
                Assert.Equal(sizeCounts, sizeCounts.Select(Function(count, i) rows.Sum(Function(row) CInt(row(Sizes(i))) * CInt(row("Number")))))
                Assert.Equal(expected.Length, ui.Grid("GridControl1").Rows.Count)
                Assert.Equal("客户", ui.Grid("GridControl1").Columns(0).HeaderText)
                Assert.True(ui.Part(Of Button)("BarButtonItem5").Enabled)
                Assert.False(ui.Part(Of Button)("BarButtonItem4").Enabled)
                Assert.False(ui.Part(Of ProgressBar)("ProgressBar2").Visible)
                Assert.Equal(CDbl(sizeCounts(0)), ui.Grid("gridControl").Rows(0).Cells(4).Value)
            End Sub)
    End Sub

    <Fact>
    Sub ARowWithEverySizeBlankEndsInAnError()
        Dim sheet = Ui.Workbook(".xls", Ui.Packing(6, 5))
        Ui.Run(
            Sub(ui)
                ui.Import(sheet)
                ui.Split()
                Assert.StartsWith("出错!导入的配码拆箱数据异常！请检查是否标准！", ui.Messages.Single())
                Assert.True(ui.Form.Visible)
            End Sub)
    End Sub

    <Fact>
    Sub ASheetWithNoRowsIsNotSplit()
        Dim sheet = Ui.Workbook(".xls")
        Ui.Run(
            Sub(ui)
                ui.Import(sheet)
                ui.Click("BarButtonItem4")
                Assert.Equal({"没有数据可拆箱！"}, ui.Messages)
            End Sub)
    End Sub
End Class
