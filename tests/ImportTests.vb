Imports Xunit

Public Class ImportTests
    <Fact>
    Sub TheFirstSheetFillsTheTopGridNumbered()
        Dim sheet = Ui.Workbook(".xlsx", Ui.Packing(6, 5, 7, 13, 10), Ui.Packing(3, 10, 10, 20), Ui.Packing(4, 11, 17, 27))
        Ui.Run(
            Sub(ui)
                ui.Form.LoadExcel(sheet)
                Application.DoEvents()
                Dim top = ui.Grid("gridControl")
                Assert.Equal(3, ui.Part(Of DevExpress.XtraGrid.Views.Grid.GridView)("gridView1").RowCount)
                Assert.Equal("客户 M33 M48 小计 件数 合计 备注", String.Join(" ", {0, 4, 19, 20, 21, 22, 23}.Select(Function(c) top.Columns(c).HeaderText)))
                Assert.Equal({"1", "2", "3"}, top.Rows.Cast(Of DataGridViewRow).Select(Function(row) row.HeaderCell.Value))
                Assert.Equal(13.0, top.Rows(0).Cells(5).Value)
                Assert.Equal(DBNull.Value, top.Rows(1).Cells(6).Value)
            End Sub)
    End Sub

    <Fact>
    Sub AFileThatIsNoWorkbookLoadsNothing()
        Dim bad = IO.Path.Combine(Ui.Folder, "bad.xls")
        IO.File.WriteAllText(bad, "no workbook")
        Ui.Run(
            Sub(ui)
                ui.Import(bad)
                Assert.Equal({"从电子表格文件中装载数据异常！"}, ui.Messages)
                Assert.Equal(0, ui.Grid("gridControl").Rows.Count)
            End Sub)
    End Sub
End Class
