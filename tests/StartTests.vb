Imports Xunit
Imports 新装箱拆码工具

Public Class StartTests
    <Fact>
    Sub LoadShowsTheRibbonAndEmptiesTheWorkTables()
        SQLiteHelper.ExecuteNonQuery("insert into Dismantle(Client) values('old')")
        SQLiteHelper.ExecuteNonQuery("insert into FeatureCode(Client) values('old')")
        Ui.Run(
            Sub(ui)
                Dim ribbon = ui.Part(Of DevExpress.XtraBars.Ribbon.RibbonControl)("ribbonControl")
                Assert.Equal({"样式", "退出", "导入", "拆箱", "导出"}, ribbon.Items.Skip(1).Select(Function(item) item.Caption))
                Assert.Equal(0L, SQLiteHelper.ExecuteScalar("select count(*) from Dismantle"))
                Assert.Equal(0L, SQLiteHelper.ExecuteScalar("select count(*) from FeatureCode"))
            End Sub)
    End Sub

    <Fact>
    Sub SelectPagingReturnsThePageAndCountsTheRowsTheConditionSelects()
        Dim connection = "data source=" & IO.Path.Combine(Ui.Folder, "paging.db")
        SQLiteHelper.ExecuteNonQuery(connection, "create table t(n integer)", CommandType.Text)
        For n = 1 To 5
            SQLiteHelper.ExecuteNonQuery(connection, "insert into t values(@n)", CommandType.Text, New System.Data.SQLite.SQLiteParameter("@n", n))
        Next
        Dim total As Integer
        Dim page = SQLiteHelper.SelectPaging(connection, "t", "n", "n > 1", "n desc", 2, 2, total)
        Assert.Equal({3L, 2L}, page.Rows.Cast(Of DataRow).Select(Function(row) row("n")))
        Assert.Equal(4, total)
    End Sub

    <Fact>
    Sub DBOperateRunsAStatementOutsideTheKeywordListOnce()
        Dim data As New SQLiteHelper
        data.DBConnection()
        data.DBOperate("replace into Dismantle(Client) values('once')")
        Assert.Equal(1L, SQLiteHelper.ExecuteScalar("select count(*) from Dismantle where Client = 'once'"))
        data.DBOperate("delete from Dismantle")
    End Sub
End Class
