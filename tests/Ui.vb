Imports System.Collections.Concurrent
Imports System.IO
Imports System.Reflection
Imports System.Runtime.ExceptionServices
Imports System.Threading
Imports NPOI.HSSF.UserModel
Imports NPOI.SS.UserModel
Imports NPOI.XSSF.UserModel
Imports Xunit
Imports 新装箱拆码工具

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Runs form1 as the program does: on a thread of its own with a message loop, shown and loaded.
''' A timer answers the modal dialogs it opens: a message box is closed and its text kept in
''' Messages, a file dialog gets FileName typed into it and is accepted.
''' </summary>
Public Class Ui
    Public ReadOnly Form As New form1
    Public ReadOnly Messages As New List(Of String)
    Public FileName As String
    Public Shared ReadOnly Folder As String = Directory.CreateDirectory(Path.Combine(Path.GetTempPath(), Path.GetRandomFileName())).FullName
    Private WithEvents Answerer As New Windows.Forms.Timer With {.Interval = 100, .Enabled = True}

    ''' <summary>
    ''' The one thread that runs every test's form, as the program runs its forms on one thread.
    ''' </summary>
    Private Shared ReadOnly Work As New BlockingCollection(Of Action)
    Private Shared ReadOnly UiThread As Thread = StartUiThread()

    Private Shared Function StartUiThread() As Thread
        Dim started As New Thread(
            Sub()
                SynchronizationContext.SetSynchronizationContext(New WindowsFormsSynchronizationContext())
                For Each item In Work.GetConsumingEnumerable()
                    item()
                Next
            End Sub) With {.IsBackground = True}
        started.SetApartmentState(ApartmentState.STA)
        started.Start()
        Return started
    End Function

    Public Shared Sub Run(body As Action(Of Ui))
        Dim failure As ExceptionDispatchInfo = Nothing
        Using done As New ManualResetEventSlim
            Work.Add(
                Sub()
                    Try
                        Dim ui As New Ui
                        ui.Form.Show()
                        Try
                            body(ui)
                        Finally
                            ui.Form.Close()
                            ui.Answerer.Dispose()
                        End Try
                    Catch ex As Exception
                        failure = ExceptionDispatchInfo.Capture(ex)
                    End Try
                    done.Set()
                End Sub)
            done.Wait()
        End Using
        If failure IsNot Nothing Then failure.Throw()
    End Sub

    Private Sub Answer() Handles Answerer.Tick
        For Each dialog In Application.OpenForms.Cast(Of Form).Where(Function(f) f.Modal).ToArray()
            Dim text = dialog.GetType().GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance)
            If text IsNot Nothing Then
                Messages.Add(CStr(text.GetValue(dialog)))
                dialog.Close()
            Else
                Dim all = Descendants(dialog)
                all.OfType(Of ComboBox).First(Function(box) box.DropDownStyle = ComboBoxStyle.DropDown).Text = FileName
                all.OfType(Of Button).First(Function(button) button.Text = "Open" OrElse button.Text = "Save").PerformClick()
            End If
        Next
    End Sub

    Private Shared Function Descendants(control As Control) As List(Of Control)
        Dim all As New List(Of Control)
        For Each child As Control In control.Controls
            all.Add(child)
            all.AddRange(Descendants(child))
        Next
        Return all
    End Function

    ''' <summary>A member of form1 by name, as its designer declares it.</summary>
    Public Function Part(Of T)(name As String) As T
        Return DirectCast(GetType(form1).GetProperty(name, BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(Form), T)
    End Function

    Public Sub Click(button As String)
        Part(Of Button)(button).PerformClick()
        Application.DoEvents()
    End Sub

    Public Sub WaitFor(done As Func(Of Boolean))
        Dim deadline = DateTime.Now.AddSeconds(20)
        Do Until done()
            If DateTime.Now > deadline Then Throw New TimeoutException()
            Application.DoEvents()
            Thread.Sleep(20)
        Loop
    End Sub

    ''' <summary>Imports a workbook through the 导入 button and its file dialog.</summary>
    Public Sub Import(workbookPath As String)
        FileName = workbookPath
        Click("BarButtonItem3")
    End Sub

    ''' <summary>Clicks 拆箱 and waits until the worker's end has been shown.</summary>
    Public Sub Split()
        Click("BarButtonItem4")
        WaitFor(Function() Messages.Count > 0)
    End Sub

    Public Function Grid(name As String) As DataGridView
        Return Part(Of DataGridView)(name)
    End Function

    ''' <summary>
    ''' A packing sheet with the header form1 reads by position and one row for each entry of rows.
    ''' </summary>
    Public Shared Function Workbook(extension As String, ParamArray rows As Object()()) As String
        Dim book As IWorkbook = If(extension = ".xlsx", New XSSFWorkbook(), New HSSFWorkbook())
        Dim sheet = book.CreateSheet("装箱单")
        Dim header = {"客户", "大类", "样品货号", "改后货号"}.Concat(Enumerable.Range(33, 16).Select(Function(n) "M" & n)).Concat({"小计", "件数", "合计", "备注"})
        For r = 0 To rows.Length
            Dim values = If(r = 0, header.ToArray(), rows(r - 1))
            Dim line = sheet.CreateRow(r)
            For c = 0 To values.Length - 1
                If TypeOf values(c) Is String Then line.CreateCell(c).SetCellValue(CStr(values(c)))
                If TypeOf values(c) Is Integer Then line.CreateCell(c).SetCellValue(CInt(values(c)))
            Next
        Next
        Dim file = Path.Combine(Folder, Path.GetRandomFileName() & extension)
        Using stream = IO.File.Create(file)
            book.Write(stream)
        End Using
        Return file
    End Function

    ''' <summary>One row of a packing sheet: the sizes from M33 on, pairs a carton and cartons.</summary>
    Public Shared Function Packing(pairs As Integer, cartons As Integer, ParamArray sizes As Object()) As Object()
        Return New Object() {"客户A", "运动鞋", "S-01", "M-01"}.Concat(sizes).Concat(Enumerable.Repeat(Of Object)(Nothing, 16 - sizes.Length)).Concat(New Object() {pairs, cartons, pairs * cartons, "加急"}).ToArray()
    End Function
End Class
