Imports NPOI.SS.UserModel
Imports Xunit

Public Class ExportTests
    <Theory>
    <InlineData(".xls")>
    <InlineData(".xlsx")>
    Sub TheBottomGridIsWrittenToAWorkbook(extension As String)
        Dim sheet = Ui.Workbook(".xls", Ui.Packing(6, 5, 7, 13, 10))
        Dim output = IO.Path.Combine(Ui.Folder, "配码拆箱明细" & Guid.NewGuid().ToString("N") & extension)
        Ui.Run(
            Sub(ui)
                ui.Import(sheet)
                ui.Split()
                ui.FileName = output
                ui.Click("BarButtonItem5")
            End Sub)
        Using book = WorkbookFactory.Create(output)
            Dim written = book.GetSheet("配码拆箱明细")
            Dim line = Function(r As Integer) String.Join(" ", written.GetRow(r).Cells.Select(Function(cell) cell.StringCellValue))
            Assert.Equal(1, book.NumberOfSheets)
            Assert.Equal("客户 大类 样品货号 改后货号 M33 M34 M35 M36 M37 M38 M39 M40 M41 M42 M43 M44 M45 M46 M47 M48 装箱量 件数 备注", line(0))
            Assert.Equal("客户A 运动鞋 S-01 M-01 3 1 2 0 0 0 0 0 0 0 0 0 0 0 0 0 6 1 加急", line(1))
            Assert.Equal("客户A 运动鞋 S-01 M-01 1 3 2 0 0 0 0 0 0 0 0 0 0 0 0 0 6 4 加急", line(2))
            Assert.Equal(2, written.LastRowNum)
        End Using
    End Sub

    <Fact>
    Sub AnEmptyBottomGridIsNotExported()
        Ui.Run(
            Sub(ui)
                ui.Part(Of Button)("BarButtonItem5").Enabled = True
                ui.Click("BarButtonItem5")
                Assert.Equal({"没有数据可导出！"}, ui.Messages)
            End Sub)
    End Sub
End Class
