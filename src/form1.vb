Imports DevExpress.XtraBars
Imports DevExpress.XtraBars.Helpers
Imports DevExpress.LookAndFeel
Imports DevExpress.Skins
Imports DevExpress.UserSkins
Imports DevExpress.XtraPrinting
Imports System.ComponentModel
Imports System.Text
Public Class form1
    ''' <summary>
    ''' Set by Residue: pairs per carton after flooring each size.
    ''' </summary>
    Dim flooredPairs As Integer
    Dim ExcelFile As String = ""
    Dim SQLiteData As New SQLiteHelper
    Dim OldCMData As New DataTable
    Dim FeatureCodeData As New DataTable

#Region "皮肤"
    Public Sub InitSkins()
        SkinManager.EnableFormSkins()
        BonusSkins.Register()
        UserLookAndFeel.Default.SetSkinStyle("DevExpress Style")

    End Sub
    Private Sub InitSkinGallery()
        SkinHelper.InitSkinGallery(rgbiSkins, True)
    End Sub
#End Region
    Sub New()
        InitSkins()
        InitializeComponent()
        InitSkinGallery()
    End Sub
#Region "退出"
    Private Sub BarButtonItem2_ItemClick(sender As System.Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles BarButtonItem2.ItemClick
        ' Drops the working results before the process ends.
        SQLiteData.DBOperate("delete from Dismantle")
        End
    End Sub
#End Region
#Region "拆箱"
    ''' <summary>
    ''' Sums the floored per-carton pair counts of sizes 33 to 48 (columns 4 to 19) into
    ''' flooredPairs, given the carton count in column 21. When flooredPairs equals column 20, the
    ''' row splits evenly.
    ''' </summary>
    Sub Residue(ByVal row As Integer)

        Dim arr(16) As Decimal
        flooredPairs = 0
        For i As Integer = 4 To 19
            If Not Trim(OldCMData.Rows(row).Item(i).ToString) = "" And Not Trim(OldCMData.Rows(row).Item(i).ToString) = "0" Then

                arr(i - 4) = Int(OldCMData.Rows(row).Item(i).ToString / OldCMData.Rows(row).Item(21).ToString)

            End If
        Next

        For i = 0 To arr.Length - 1
            flooredPairs = flooredPairs + arr(i)
        Next

    End Sub
    ''' <summary>
    ''' Splits one row by largest remainders. Example: sizes 7, 13, 10 over 5 cartons of 6 give
    ''' shares 1.4, 2.6, 2.0, floored to 1, 2, 2 (5 in all, margin 1). Size 34 has the largest
    ''' fraction, so it gets 3. Standards 7, 4.33 and 5 give 4 cartons of 1/3/2, leaving 3/1/2.
    ''' Those 6 pairs fill one carton, so the function stores both parts and returns True. Otherwise
    ''' it returns False and the caller repeats with the leftovers.
    ''' </summary>
    Function Residue2(ByVal row As Integer, ByVal sk As Integer) As Boolean
        Dim margin As Integer
        Dim dr As DataRow
        For i As Integer = 4 To 19
            dr = FeatureCodeData.NewRow()
            dr.Item("Client") = OldCMData.Rows(row).Item(0).ToString
            dr.Item("Category") = OldCMData.Rows(row).Item(1).ToString
            dr.Item("Sample") = OldCMData.Rows(row).Item(2).ToString
            dr.Item("Modify") = OldCMData.Rows(row).Item(3).ToString
            dr.Item("Size") = OldCMData.Columns(i).ColumnName
            dr.Item("Feature") = Val(OldCMData.Rows(row).Item(i).ToString)
            ' Val turns blank cells into 0, so blank sizes get no pairs.
            dr.Item("devann") = Int(Val(OldCMData.Rows(row).Item(i).ToString) / OldCMData.Rows(row).Item(21).ToString)
            dr.Item("Margin") = OldCMData.Rows(row).Item(20).ToString - flooredPairs
            dr.Item("Original") = OldCMData.Rows(row).Item(20).ToString
            dr.Item("Remark") = OldCMData.Rows(row).Item(23).ToString
            ' The fraction is kept to eight decimal places and used only for the sort.
            dr.Item("DecimalValue") = "0." + (Val(OldCMData.Rows(row).Item(i).ToString) / OldCMData.Rows(row).Item(21).ToString).ToString("0.00000000").Split(".")(1)
            FeatureCodeData.Rows.Add(dr)
        Next

        ' Margin is the per-carton shortfall. That many sizes, those with the largest fractional
        ' shares, each get one extra pair per carton so the carton reaches column 20.
        margin = FeatureCodeData.Rows(0).Item("margin")        '定义可循环数
        Dim view As DataView = FeatureCodeData.Copy.DefaultView
        ' Ties on the fraction go to the smaller size, so the same input always rounds the same
        ' way.
        view.Sort = "DecimalValue desc,Size asc"   '排序它
        For i As Integer = 0 To margin - 1
            ' The view sorts a copy, so each pick is mapped back to its live row by id.
            Dim x() As DataRow = FeatureCodeData.Select("id='" & view(i).Item("id") & "'")
            x(0).Item("devann") = Int(x(0).Item("devann")) + 1
        Next
        For i As Integer = 0 To FeatureCodeData.Rows.Count - 1
            Dim rowa As DataRow = FeatureCodeData.Rows(i)
            If rowa.Item("devann") > 0 Then
                rowa.Item("Standard") = Val(rowa.Item("Feature")) / rowa.Item("devann").ToString
            Else
                rowa.Item("Standard") = 0
            End If
        Next
        ' If every size is blank or zero, no Standard is positive and data1 is empty. The next
        ' line then throws, and DoWork reports it as an import error.
        Dim data1() As DataRow = FeatureCodeData.Select("Standard >0", "Standard asc") '取最小的标准拆残数
        ' Int floors the smallest ratio, so number is how many cartons every size can still fill
        ' at this mix.
        Dim number As Integer = Int(data1(0).Item("Standard"))

        For i As Integer = 0 To FeatureCodeData.Rows.Count - 1
            Dim rowa As DataRow = FeatureCodeData.Rows(i)
            rowa.Item("Remainder") = rowa.Item("Feature") - rowa.Item("devann") * number
            rowa.Item("Number") = number
        Next

        Dim nn As Integer = FeatureCodeData.Compute("Sum(Remainder)", "") 'nn是总残数
        For i As Integer = 0 To FeatureCodeData.Rows.Count - 1
            Dim rowa As DataRow = FeatureCodeData.Rows(i)
            rowa.Item("Pieces") = nn / rowa.Item("Original")
        Next

        '执行往拆箱表插入数据
        If nn = Int(OldCMData.Rows(row).Item(20).ToString) Then
            Residue2 = True
            For j As Integer = 0 To FeatureCodeData.Rows.Count - 1

                ' Writing leftovers back by position assumes FeatureCodeData holds only this row's
                ' 16 sizes in column order. SaveBatch keeps that true by clearing the table
                ' after each batch.
                OldCMData.Rows(row).Item(j + 4) = FeatureCodeData.Rows(j).Item("Remainder")
                OldCMData.Rows(row).Item(21) = FeatureCodeData.Rows(j).Item("Pieces")

            Next

            SQLiteData.DBOperate("insert Into Dismantle(Client,Category,Sample,Modify,m33,m34,m35,m36,m37,m38,m39,m40,m41,m42,m43,m44,m45,m46,m47,m48,number,Original,Remark)values('" & SqlValue(OldCMData.Rows(row).Item(0).ToString) & "','" & SqlValue(OldCMData.Rows(row).Item(1).ToString) & "','" & SqlValue(OldCMData.Rows(row).Item(2).ToString) & "','" & SqlValue(OldCMData.Rows(row).Item(3).ToString) & "','" & SqlValue(OldCMData.Rows(row).Item(4).ToString) & "','" & SqlValue(OldCMData.Rows(row).Item(5).ToString) & "','" & SqlValue(OldCMData.Rows(row).Item(6).ToString) & "','" & SqlValue(OldCMData.Rows(row).Item(7).ToString) & "','" & SqlValue(OldCMData.Rows(row).Item(8).ToString) & "','" & SqlValue(OldCMData.Rows(row).Item(9).ToString) & "','" & SqlValue(OldCMData.Rows(row).Item(10).ToString) & "','" & SqlValue(OldCMData.Rows(row).Item(11).ToString) & "','" & SqlValue(OldCMData.Rows(row).Item(12).ToString) & "','" & SqlValue(OldCMData.Rows(row).Item(13).ToString) & "','" & SqlValue(OldCMData.Rows(row).Item(14).ToString) & "','" & SqlValue(OldCMData.Rows(row).Item(15).ToString) & "','" & SqlValue(OldCMData.Rows(row).Item(16).ToString) & "','" & SqlValue(OldCMData.Rows(row).Item(17).ToString) & "','" & SqlValue(OldCMData.Rows(row).Item(18).ToString) & "','" & SqlValue(OldCMData.Rows(row).Item(19).ToString) & "','" & SqlValue(OldCMData.Rows(row).Item(21).ToString) & "','" & SqlValue(OldCMData.Rows(row).Item(20).ToString) & "','" & SqlValue(OldCMData.Rows(row).Item(23).ToString) & "') ")
            SaveBatch()

        End If

    End Function
#End Region
#Region "执行拆箱"
    Private Sub BarButtonItem4_ItemClick(sender As System.Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles BarButtonItem4.ItemClick
        If gridView1.RowCount = 0 Then
            MsgBox("没有数据可拆箱！")
            Exit Sub
        End If
        ' RunWorkerAsync throws while the worker is busy, so the button stays off until the run
        ' completes.
        BarButtonItem4.Enabled = False

        Me.ProgressBar2.Visible = True
        Me.BgWorker.RunWorkerAsync(Me)
    End Sub
#End Region
#Region "新装箱拆码专用汇总方法"
    ''' <summary>
    ''' Writes the current batch to FeatureCode and pivots its per-size devann counts into one
    ''' Dismantle row per group. It then empties FeatureCode and FeatureCodeData for the next call.
    ''' </summary>
    Sub SaveBatch()
        For i As Integer = 0 To FeatureCodeData.Rows.Count - 1

            Dim strsql As New StringBuilder
            strsql.Append("insert Into FeatureCode(id,Client,Category,Sample,Modify,Size,Feature,devann,Margin,Standard,Remainder,Original,Number,Pieces,Remark) values(")
            strsql.Append("'" + SqlValue(FeatureCodeData.Rows(i).Item("id").ToString) + "',")
            strsql.Append("'" + SqlValue(FeatureCodeData.Rows(i).Item("Client").ToString) + "',")
            strsql.Append("'" + SqlValue(FeatureCodeData.Rows(i).Item("Category").ToString) + "',")
            strsql.Append("'" + SqlValue(FeatureCodeData.Rows(i).Item("Sample").ToString) + "',")
            strsql.Append("'" + SqlValue(FeatureCodeData.Rows(i).Item("Modify").ToString) + "',")
            strsql.Append("'" + SqlValue(FeatureCodeData.Rows(i).Item("Size").ToString) + "',")
            strsql.Append("'" + SqlValue(FeatureCodeData.Rows(i).Item("Feature").ToString) + "',")
            strsql.Append("'" + SqlValue(FeatureCodeData.Rows(i).Item("devann").ToString) + "',")
            strsql.Append("'" + SqlValue(FeatureCodeData.Rows(i).Item("Margin").ToString) + "',")
            strsql.Append("'" + SqlValue(FeatureCodeData.Rows(i).Item("Standard").ToString) + "',")
            strsql.Append("'" + SqlValue(FeatureCodeData.Rows(i).Item("Remainder").ToString) + "',")
            strsql.Append("'" + SqlValue(FeatureCodeData.Rows(i).Item("Original").ToString) + "',")
            strsql.Append("'" + SqlValue(FeatureCodeData.Rows(i).Item("Number").ToString) + "',")
            strsql.Append("'" + SqlValue(FeatureCodeData.Rows(i).Item("Pieces").ToString) + "',")
            strsql.Append("'" + SqlValue(FeatureCodeData.Rows(i).Item("Remark").ToString) + "')")
            SQLiteData.DBOperate(strsql.ToString)

        Next
        ' The insert has no column list, so Dismantle's columns must come in this select's order.
        ' Only sizes named 'M33' to 'M48' are summed, and Size comes from the spreadsheet header.
        SQLiteData.DBOperate("insert Into Dismantle SELECT Client,Category,Sample,Modify,Original,m33,m34,m35,m36,m37,m38,m39,m40,m41,m42,m43,m44,m45,m46,m47,m48,number,Remark from (select Client,Category,Sample,Modify,Original,sum((case size when 'M33' then devann end)) as M33,sum((case size when 'M34' then devann end))as M34,sum((case size when 'M35' then devann end))as M35,sum((case size when 'M36' then devann end))as M36,sum((case size when 'M37' then devann end))as M37,sum((case size when 'M38' then devann end))as M38,sum((case size when 'M39' then devann end))as M39,sum((case size when 'M40' then devann end))as M40,sum((case size when 'M41' then devann end))as M41,sum((case size when 'M42' then devann end))as M42,sum((case size when 'M43' then devann end))as M43,sum((case size when 'M44' then devann end))as M44,sum((case size when 'M45' then devann end))as M45,sum((case size when 'M46' then devann end))as M46,sum((case size when 'M47' then devann end))as M47,sum((case size when 'M48' then devann end))as M48,number,Remark from FeatureCode group by Client, Category, Sample, Modify,Number,Original,Remark)a ")
        SQLiteData.DBOperate("delete from FeatureCode")
        FeatureCodeData.Rows.Clear()
    End Sub

    ''' <summary>
    ''' Doubles single quotes so values can sit inside quoted SQL literals.
    ''' </summary>
    Private Function SqlValue(ByVal value As String) As String
        Return value.Replace("'", "''")
    End Function
#End Region
#Region "显示配码拆箱Data"
    Private Sub ShowZXCMData()
        Dim zxcmdata As New DataTable
        zxcmdata = SQLiteData.DBOperate("select * from Dismantle order by Client,Category,Sample,Modify,Remark,number")
        GridControl1.DataSource = zxcmdata
        GridView2.BestFitColumns()
        gridControl.Refresh()
    End Sub
#End Region
#Region "加载Excel中的数据到GridControl中"
    Private Sub BarButtonItem3_ItemClick(sender As System.Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles BarButtonItem3.ItemClick
        ' Removes the previous file's results so the new split starts from empty tables.
        SQLiteData.DBOperate("delete from Dismantle")
        SQLiteData.DBOperate("delete from FeatureCode")
        FeatureCodeData.Rows.Clear()
        gridControl.DataSource = Nothing
        GridControl1.DataSource = Nothing
        ' Export stays off until a split finishes.
        BarButtonItem5.Enabled = False
        OpenFileDialog1.Filter = "所有文件(*.*)|*.*|Excel2003文件(*.xls)|*.xls|Excel2007文件(*.xlsx)|*.xlsx"
        OpenFileDialog1.ValidateNames = True
        OpenFileDialog1.CheckFileExists = True
        OpenFileDialog1.CheckPathExists = True

        If Me.OpenFileDialog1.ShowDialog() = DialogResult.OK Then
            If OpenFileDialog1.FileName = "" Then
                MessageBox.Show("没有选择Excel文件！无法进行数据导入")
                Return
            Else
                ExcelFile = OpenFileDialog1.FileName
                LoadExcel(ExcelFile)
                BarButtonItem4.Enabled = True
            End If


        End If
    End Sub
    Sub LoadExcel(ByVal filename As String)
        Try

            If 1 = 1 Then
                '定义一个DataSet
                Dim Dataset As New DataSet
                '数据链接字符串
                Dim connstring As String = _
                    String.Format("Provider = Microsoft.ACE.OLEDB.12.0 ; Data Source = '{0}';Extended Properties=Excel 8.0" _
                                  , filename)
                '获取Excel文件第一个Sheet表名

                Dim tablename As String = GetExcelFirstTableName(connstring)
                '清除Dataset的所有表
                Dataset.Tables.Clear()
                '清除Dataset内容
                Dataset.Clear()
                '创建OleDbConnection实例
                Dim myconnection As New OleDb.OleDbConnection(connstring)
                Dim mydataadapter As New OleDb.OleDbDataAdapter(String.Format("select * from [{0}]", tablename), myconnection)
                '填充Dataset
                mydataadapter.Fill(Dataset)
                '装载成GridControl
                Me.gridControl.DataSource = Dataset.Tables(0)
                ' A copy, so the leftovers written during the split do not change what gridView1
                ' shows.
                OldCMData = Dataset.Tables(0).Copy
                gridView1.PopulateColumns()
                gridView1.BestFitColumns()

            End If

        Catch ex As Exception
            MessageBox.Show("从电子表格文件中装载数据异常！", ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' 获取Excel文件的第一个工作表的名称
    ''' </summary>
    Public Function GetExcelFirstTableName(ByVal connectstring As String)
        Dim ole As New OleDb.OleDbConnection(connectstring)
        Dim table As DataTable
        Dim tn As String = String.Empty
        If ole.State = ConnectionState.Closed Then
            ole.Open()
            table = ole.GetOleDbSchemaTable(OleDb.OleDbSchemaGuid.Tables, Nothing)
            ' Column 2 of the OLE DB tables schema is TABLE_NAME.
            tn = table.Rows(0).Item(2)
        End If
        Return tn
    End Function
#End Region
#Region "程序关闭"
    Private Sub form1_FormClosed(sender As Object, e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        SQLiteData.DBOperate("delete from Dismantle")
    End Sub
#End Region
#Region "进度条"
    Private Sub BgWorker_ProgressChanged(ByVal sender As Object, _
                                       ByVal e As System.ComponentModel.ProgressChangedEventArgs) _
                                       Handles BgWorker.ProgressChanged
        ' 更新 进度条
        Me.ProgressBar2.Value = e.ProgressPercentage
    End Sub

    Private Sub BgWorker_RunWorkerCompleted(ByVal sender As Object, _
                                            ByVal e As System.ComponentModel.RunWorkerCompletedEventArgs) _
                                            Handles BgWorker.RunWorkerCompleted
        ' On error or cancel, the progress bar stays visible and the split button stays disabled
        ' until the next import.
        If e.Error IsNot Nothing Then
            MessageBox.Show("出错!" & e.Error.Message)

        ElseIf e.Cancelled Then
            MessageBox.Show("已终止下载!")
        Else
            MessageBox.Show("完成!")
            ShowZXCMData()
            Me.ProgressBar2.Visible = False
            Me.ProgressBar2.Value = 0
            BarButtonItem5.Enabled = True
            BarButtonItem4.Enabled = False
            ' Reloads the spreadsheet because the split overwrote OldCMData rows with leftovers.
            LoadExcel(ExcelFile)
        End If
    End Sub
    Private WithEvents BgWorker As New System.ComponentModel.BackgroundWorker
#End Region
#Region "遍历，导入计算"
    ''' <summary>
    ''' Runs on the worker thread. Each row is first reduced by Residue2 batches and then gets its
    ''' even split. Rows of OldCMData are overwritten with leftovers along the way.
    ''' </summary>
    Private Sub BgWorker_DoWork(ByVal sender As Object,
                         ByVal e As System.ComponentModel.DoWorkEventArgs) _
                         Handles BgWorker.DoWork

        Dim BgWorker As BackgroundWorker = CType(sender, BackgroundWorker)
        FeatureCodeData.Rows.Clear()
        Dim rowMax = OldCMData.Rows.Count

        Try
            For i As Integer = 0 To OldCMData.Rows.Count - 1
                Residue(i)
                If flooredPairs <> Int(OldCMData.Rows(i).Item(20).ToString) Then
                    ' Each False pass stores one batch and replaces the row with its leftovers and
                    ' new carton count. It then checks whether the leftovers now split evenly.
                    Do Until Residue2(i, flooredPairs)
                        For j As Integer = 0 To FeatureCodeData.Rows.Count - 1

                            OldCMData.Rows(i).Item(j + 4) = FeatureCodeData.Rows(j).Item("Remainder")
                            OldCMData.Rows(i).Item(21) = FeatureCodeData.Rows(j).Item("Pieces")

                        Next
                        SaveBatch()
                        Residue(i)
                        If flooredPairs = Int(OldCMData.Rows(i).Item(20)) Then Exit Do
                    Loop

                End If
                ' In the even split, each size is its quantity divided by the carton count in
                ' column 21.
                If flooredPairs = Int(OldCMData.Rows(i).Item(20).ToString) Then

                    SQLiteData.DBOperate("insert Into Dismantle(Client,Category,Sample,Modify,m33,m34,m35,m36,m37,m38,m39,m40,m41,m42,m43,m44,m45,m46,m47,m48,number,Original,Remark)values('" & SqlValue(OldCMData.Rows(i).Item(0).ToString) & "','" & SqlValue(OldCMData.Rows(i).Item(1).ToString) & "','" & SqlValue(OldCMData.Rows(i).Item(2).ToString) & "','" & SqlValue(OldCMData.Rows(i).Item(3).ToString) & "','" & IIf(OldCMData.Rows(i).Item(4).ToString Is "", 0, Val(OldCMData.Rows(i).Item(4).ToString) / OldCMData.Rows(i).Item(21).ToString) & "','" & IIf(OldCMData.Rows(i).Item(5).ToString Is "", 0, Val(OldCMData.Rows(i).Item(5).ToString) / OldCMData.Rows(i).Item(21).ToString) & "','" & IIf(OldCMData.Rows(i).Item(6).ToString Is "", 0, Val(OldCMData.Rows(i).Item(6).ToString) / OldCMData.Rows(i).Item(21).ToString) & "','" & IIf(OldCMData.Rows(i).Item(7).ToString Is "", 0, Val(OldCMData.Rows(i).Item(7).ToString) / OldCMData.Rows(i).Item(21).ToString) & "','" & IIf(OldCMData.Rows(i).Item(8).ToString Is "", 0, Val(OldCMData.Rows(i).Item(8).ToString) / OldCMData.Rows(i).Item(21).ToString) & "','" & IIf(OldCMData.Rows(i).Item(9).ToString Is "", 0, Val(OldCMData.Rows(i).Item(9).ToString) / OldCMData.Rows(i).Item(21).ToString) & "','" & IIf(OldCMData.Rows(i).Item(10).ToString Is "", 0, Val(OldCMData.Rows(i).Item(10).ToString) / OldCMData.Rows(i).Item(21).ToString) & "','" & IIf(OldCMData.Rows(i).Item(11).ToString Is "", 0, Val(OldCMData.Rows(i).Item(11).ToString) / OldCMData.Rows(i).Item(21).ToString) & "','" & IIf(OldCMData.Rows(i).Item(12).ToString Is "", 0, Val(OldCMData.Rows(i).Item(12).ToString) / OldCMData.Rows(i).Item(21).ToString) & "','" & IIf(OldCMData.Rows(i).Item(13).ToString Is "", 0, Val(OldCMData.Rows(i).Item(13).ToString) / OldCMData.Rows(i).Item(21).ToString) & "','" & IIf(OldCMData.Rows(i).Item(14).ToString Is "", 0, Val(OldCMData.Rows(i).Item(14).ToString) / OldCMData.Rows(i).Item(21).ToString) & "','" & IIf(OldCMData.Rows(i).Item(15).ToString Is "", 0, Val(OldCMData.Rows(i).Item(15).ToString) / OldCMData.Rows(i).Item(21).ToString) & "','" & IIf(OldCMData.Rows(i).Item(16).ToString Is "", 0, Val(OldCMData.Rows(i).Item(16).ToString) / OldCMData.Rows(i).Item(21).ToString) & "','" & IIf(OldCMData.Rows(i).Item(17).ToString Is "", 0, Val(OldCMData.Rows(i).Item(17).ToString) / OldCMData.Rows(i).Item(21).ToString) & "','" & IIf(OldCMData.Rows(i).Item(18).ToString Is "", 0, Val(OldCMData.Rows(i).Item(18).ToString) / OldCMData.Rows(i).Item(21).ToString) & "','" & IIf(OldCMData.Rows(i).Item(19).ToString Is "", 0, Val(OldCMData.Rows(i).Item(19).ToString) / OldCMData.Rows(i).Item(21).ToString) & "','" & SqlValue(OldCMData.Rows(i).Item(21).ToString) & "','" & SqlValue(OldCMData.Rows(i).Item(20).ToString) & "','" & SqlValue(OldCMData.Rows(i).Item(23).ToString) & "') ")
                    SaveBatch()
                End If
                ' Integer percent, so 3 rows report 33, 67 and 100.
                BgWorker.ReportProgress(((i + 1) * 100) / rowMax)
                Threading.Thread.Sleep(10)

            Next
        Catch ex As Exception
            ' The rethrown exception reaches RunWorkerCompleted as e.Error.
            Throw New Exception("导入的配码拆箱数据异常！请检查是否标准！" + ex.Message)
        End Try

    End Sub
#End Region
#Region "窗体加载，初始化"
    Private Sub form1_Load(sender As Object, e As EventArgs) Handles Me.Load
        BgWorker.WorkerReportsProgress = True
        BgWorker.WorkerSupportsCancellation = True

        SQLiteData.DBConnection()
        FeatureCodeData.Columns.Add("id")
        ' id links the sorted copy back to the live rows in Residue2 and is also written to
        ' FeatureCode.
        FeatureCodeData.Columns("id").AutoIncrement = True
        FeatureCodeData.Columns("id").AutoIncrementSeed = 1
        FeatureCodeData.Columns("id").AutoIncrementStep = 1
        FeatureCodeData.Columns.Add("Client")
        FeatureCodeData.Columns.Add("Category")
        FeatureCodeData.Columns.Add("Sample")
        FeatureCodeData.Columns.Add("Modify")
        FeatureCodeData.Columns.Add("Size")
        FeatureCodeData.Columns.Add("Feature")
        FeatureCodeData.Columns.Add("devann")
        FeatureCodeData.Columns.Add("Margin")
        ' Standard, DecimalValue and Remainder are typed so that Select, Sort and Compute work on
        ' numbers. The untyped columns hold strings.
        FeatureCodeData.Columns.Add("Standard", Type.GetType("System.Decimal"))
        FeatureCodeData.Columns.Add("Remainder", Type.GetType("System.Int32"))
        FeatureCodeData.Columns.Add("Original")
        FeatureCodeData.Columns.Add("Number")
        FeatureCodeData.Columns.Add("Pieces")
        FeatureCodeData.Columns.Add("Remark")
        FeatureCodeData.Columns.Add("DecimalValue", Type.GetType("System.Decimal"))

        SQLiteData.DBOperate("delete from Dismantle")
        SQLiteData.DBOperate("delete from FeatureCode")
        FeatureCodeData.Rows.Clear()
        gridView1.OptionsBehavior.Editable = False
    End Sub
#End Region
#Region "导出"
    Private Sub BarButtonItem5_ItemClick(sender As System.Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles BarButtonItem5.ItemClick
        Dim excelOptions As New XlsExportOptions
        Dim strPath As String = ""
        If GridView2.RowCount = 0 Then
            MsgBox("没有数据可导出！")
            Exit Sub
        End If
        SaveFileDialog1.Filter = "xls Files(*.xls)|*.xls|xlsx Files(*.xlsx)|*.xlsx"
        SaveFileDialog1.FileName = "配码拆箱明细"
        If SaveFileDialog1.ShowDialog() <> DialogResult.OK Then Exit Sub
        If Not SaveFileDialog1.FileName = "" Then
            strPath = SaveFileDialog1.FileName
            excelOptions.ExportMode = XlsExportMode.SingleFile
            excelOptions.TextExportMode = TextExportMode.Text
            excelOptions.SheetName = "配码拆箱明细"
            GridControl1.ExportToXls(strPath, excelOptions)
        Else
            Exit Sub
        End If
    End Sub
#End Region
#Region "序号自增"
    Private Sub GridView2_CustomDrawRowIndicator(ByVal sender As System.Object, ByVal e As DevExpress.XtraGrid.Views.Grid.RowIndicatorCustomDrawEventArgs) Handles GridView2.CustomDrawRowIndicator
        ' Shows 1-based row numbers.
        If (e.Info.IsRowIndicator Or e.RowHandle >= 0) Then
            e.Info.DisplayText = (e.RowHandle + 1).ToString
        End If
        GridView2.IndicatorWidth = 30
    End Sub
    Private Sub gridView1_CustomDrawRowIndicator(ByVal sender As System.Object, ByVal e As DevExpress.XtraGrid.Views.Grid.RowIndicatorCustomDrawEventArgs) Handles gridView1.CustomDrawRowIndicator
        If (e.Info.IsRowIndicator Or e.RowHandle >= 0) Then
            e.Info.DisplayText = (e.RowHandle + 1).ToString
        End If
        gridView1.IndicatorWidth = 30
    End Sub
#End Region

End Class
