Imports DevExpress.LookAndFeel
Imports DevExpress.Skins
Imports Xunit
Imports 新装箱拆码工具

Public Class SkinTests
    <Fact>
    Sub ASkinPickedFromTheGalleryBecomesCurrent()
        Ui.Run(
            Sub(ui)
                Dim gallery = ui.Part(Of DevExpress.XtraBars.RibbonGalleryBarItem)("rgbiSkins").Gallery
                Assert.Equal("DevExpress Style", UserLookAndFeel.Default.SkinName)
                Assert.Contains("Coffee", gallery.Items.Cast(Of ToolStripItem).Select(Function(item) item.Text))
                Try
                    gallery.Items.Cast(Of ToolStripItem).First(Function(item) item.Text = "Coffee").PerformClick()
                    Assert.Equal("Coffee", UserLookAndFeel.Default.SkinName)
                    Assert.Equal(SkinManager.Skins("Coffee"), ui.Grid("GridControl1").BackgroundColor)
                Finally
                    UserLookAndFeel.Default.SetSkinStyle("DevExpress Style")
                End Try
            End Sub)
    End Sub

    <Fact>
    Sub ClosingTheWindowEmptiesDismantle()
        Ui.Run(
            Sub(ui)
                SQLiteHelper.ExecuteNonQuery("insert into Dismantle(Client) values('left')")
                ui.Form.Close()
                Assert.Equal(0L, SQLiteHelper.ExecuteScalar("select count(*) from Dismantle"))
            End Sub)
    End Sub
End Class
