Imports ExcelExport

''' <summary>
''' Tests that merging puts the rows of several spreadsheets into one workbook. Input workbooks are
''' built through the program's own exporter, and the result is read back through its importer.
''' WriteWorkbook and ReadWorkbook are also used by the exporter tests; both assert on the Try
''' method's result and use its error text as the failure message. Any test body that touches a
''' window runs through RunOnUi. The window-driven tests go through the file-list, settings and run
''' pages in that order, because the run page merges the file entries and export settings those
''' pages leave on the main window.
''' </summary>
Public Class MergeTests
    Private Shared Function NewFolder() As String
        ' A GUID in "N" form (32 hex digits, no hyphens) makes every folder new, so a directory
        ' listing or a merged file name can't be confused with another test's output.
        Dim folder As String = Path.Combine(Path.GetTempPath(), "merge-" & Guid.NewGuid().ToString("N"))
        Directory.CreateDirectory(folder)
        Return folder
    End Function

    ''' <summary>Writes a workbook whose first row holds the columns, through the program's own export.</summary>
    Friend Shared Function WriteWorkbook(ByVal file As String, ByVal columns As String(), ParamArray rows As String()()) As String
        ' Columns are added by name only, so each has the DataTable default type String; each row
        ' array then fills cells by position.
        Dim table As New DataTable()
        For Each column As String In columns
            table.Columns.Add(column)
        Next
        For Each row As String() In rows
            table.Rows.Add(row)
        Next
        ' The error text doubles as the assertion message, so a failed export says why it failed.
        Dim errorInfo As String = ""
        Assert.True(SpreadsheetExporter.TryExportWorkbook(table, file, errorInfo), errorInfo)
        Return file
    End Function

    ''' <summary>
    ''' The importer fills the empty table it is given; the first sheet row becomes the column names
    ''' and not a data row.
    ''' </summary>
    Friend Shared Function ReadWorkbook(ByVal file As String) As DataTable
        Dim table As New DataTable()
        Dim errorInfo As String = ""
        Assert.True(SpreadsheetExporter.TryImportToDataTable(file, table, errorInfo), errorInfo)
        Return table
    End Function

    Private Shared Function Cells(ByVal table As DataTable) As String()()
        ' Convert.ToString maps DBNull and Nothing to "", so a cell that no source file supplied
        ' compares as an empty string.
        Return table.Rows.Cast(Of DataRow)().Select(Function(r) r.ItemArray.Select(Function(v) Convert.ToString(v)).ToArray()).ToArray()
    End Function

    <Fact>
    Public Sub ListedFilesMergeThroughTheSettingsAndRunPagesIntoOneWorkbook()
        Dim input As String = NewFolder()
        Dim output As String = NewFolder()
        Dim a = WriteWorkbook(Path.Combine(input, "a.xlsx"), {"姓名", "年龄"}, {"张三", "30"}, {"李四", "40"})
        Dim b = WriteWorkbook(Path.Combine(input, "b.xlsx"), {"年龄", "姓名", "城市"}, {"25", "王五", "北京"})
        ' c is an .xls file and the others are .xlsx, so one merge mixes both formats; the three
        ' files also differ in column order and column set.
        Dim c = WriteWorkbook(Path.Combine(input, "c.xls"), {"姓名"}, {"赵六"})
        RunOnUi(Sub()
                    Dim window As Views.MainForm = ShownMainWindow()
                    window.ShowFileListTab()
                    Dim listPage = CType(window.FileListSource, FileListTool.MainForm)
                    listPage.BsButtonEX3.PerformClick()
                    listPage.AddFiles({a, c, b, c})
                    listPage.DataGridView1.CurrentCell = listPage.DataGridView1.Rows(1).Cells(0)
                    listPage.BsButtonEX2.PerformClick()
                    ' Whatever the add and the button press do with the second c, the list must
                    ' end as a, b, c with IDs 1, 2, 3 in list order, and the name field must hold
                    ' just the file name.
                    Assert.Equal({1L, 2L, 3L}, window.GetFileEntries().Select(Function(f) f.ID).ToArray())
                    Assert.Equal({a, b, c}, window.GetFileEntries().Select(Function(f) f.WenJianLuJing).ToArray())
                    Assert.Equal("b.xlsx", window.GetFileEntries()(1).WenJianMingCheng)
                    Dim settings = CType(window.SettingsSource, App.Merging.MergeForm)
                    ' With this option chosen, BuildExportSettings takes the trimmed text box as
                    ' the output folder, as the last test in this class shows.
                    settings.BsRadioButton11.Checked = True
                    settings.BsTextBoxEX1.Text = output
                    Dim runPage = CType(window.RunSource, FileMerge.MergeForm)
                    ' The job must carry the folder typed above, because the merged file is
                    ' expected to land directly in it with an .xlsx extension.
                    Dim job = window.GetExportSettings()
                    Dim errorInfo As String = ""
                    Dim merged As String = runPage.MergeFiles(job, window.GetFileEntries(), errorInfo)

                    Assert.Equal(output, Path.GetDirectoryName(merged))
                    Assert.EndsWith(".xlsx", merged)
                    Dim table = ReadWorkbook(merged)
                    ' Columns are the union in first-seen order: a gives 姓名 and 年龄, b adds 城市, and
                    ' c adds none. Rows keep list order, and b's values are placed by column name,
                    ' not position, so its first value 25 lands under 年龄.
                    Assert.Equal({"姓名", "年龄", "城市"}, table.Columns.Cast(Of DataColumn)().Select(Function(col) col.ColumnName).ToArray())
                    Assert.Equal({({"张三", "30", ""}), ({"李四", "40", ""}), ({"王五", "25", "北京"}), ({"赵六", "", ""})}, Cells(table))
                    ' The run page's log box must start with the job's description and also name
                    ' the merged file path.
                    Assert.StartsWith(job.Describe(), runPage.BsTextBoxEX1.Text)
                    Assert.Contains(merged, runPage.BsTextBoxEX1.Text)
                    ' MergeFiles has to record both a start time and an end time on the job, the
                    ' end no earlier than the start.
                    Assert.True(job.GetEndTime() >= job.GetStartTime())
                End Sub)
    End Sub

    <Fact>
    Public Sub AFileThatCannotBeReadIsReportedAndTheOthersStillMerge()
        Dim folder As String = NewFolder()
        Dim good = WriteWorkbook(Path.Combine(folder, "good.xlsx"), {"编号"}, {"1"})
        Dim broken As String = Path.Combine(folder, "broken.xlsx")
        ' The bad file keeps an .xlsx name, so it fails on its content rather than on the
        ' extension check, which gives a different error.
        File.WriteAllText(broken, "not a workbook")
        RunOnUi(Sub()
                    Dim runPage As New FileMerge.MergeForm()
                    ' A bare job with only OutputLocation set is enough for MergeFiles; no
                    ' settings page is involved.
                    Dim job As New MailMerge.MailMergeJob With {.OutputLocation = folder}
                    ' The broken file is listed first, so the merge must carry on past a failed
                    ' read rather than stop.
                    Dim files As New List(Of FileEntry) From {
                        New FileEntry With {.WenJianLuJing = broken, .WenJianMingCheng = "broken.xlsx"},
                        New FileEntry With {.WenJianLuJing = good, .WenJianMingCheng = "good.xlsx"}}
                    Dim errorInfo As String = ""
                    Dim merged As String = runPage.MergeFiles(job, files, errorInfo)

                    Assert.Equal({({"1"})}, Cells(ReadWorkbook(merged)))
                    ' The failure goes to the run page's log box as the file name followed by the
                    ' fixed text, while the good file's single row still reaches the output.
                    Assert.Contains("broken.xlsx：读取失败 " & StringTable.cnk(4984), runPage.BsTextBoxEX1.Text)
                    ' This run page was created here rather than taken from the main window, so
                    ' the test disposes it.
                    runPage.Dispose()
                End Sub)
    End Sub

    <Fact>
    Public Sub AnEmptyListGivesAWarningAndWritesNothing()
        Dim output As String = NewFolder()
        RunOnUi(Sub()
                    Dim window As Views.MainForm = ShownMainWindow()
                    window.ShowFileListTab()
                    Dim listPage = CType(window.FileListSource, FileListTool.MainForm)
                    listPage.BsButtonEX3.PerformClick()
                    listPage.BsButtonEX4.PerformClick()
                    Dim settings = CType(window.SettingsSource, App.Merging.MergeForm)
                    ' Pressing the two list buttons leaves the list empty and is expected to bring
                    ' the settings tab to the front.
                    Assert.Same(window.SettingsTab, window.TabControl1.SelectedTab)
                    settings.BsRadioButton11.Checked = True
                    settings.BsTextBoxEX1.Text = output
                    ' This button is expected to move on to the run tab.
                    settings.BsButtonEX3.PerformClick()
                    Assert.Same(window.RunTab, window.TabControl1.SelectedTab)
                    ' Each modal box is closed as it appears; exactly one must appear, of type
                    ' DBoxTS.
                    Dim boxes = Answering(Sub(box) box.Close(),
                                          Sub() CType(window.RunSource, FileMerge.MergeForm).BsButtonEX2.PerformClick())

                    Assert.IsType(Of BSCGV.DBoxTS)(Assert.Single(boxes))
                    ' The output folder is new, so any file in it would mean the empty merge still
                    ' wrote something.
                    Assert.Empty(Directory.GetFiles(output))
                End Sub)
    End Sub

    <Fact>
    Public Sub SettingsPageGivesTheBrowsedFolderWhenChosenAndTheDesktopOtherwise()
        Dim desktop As String = Environment.GetFolderPath(Environment.SpecialFolder.Desktop)
        RunOnUi(Sub()
                    Using settings As New App.Merging.MergeForm()
                        settings.BsRadioButton11.Checked = True
                        ' Spaces around the typed path are trimmed off.
                        settings.BsTextBoxEX1.Text = " /data/out "
                        Assert.Equal("/data/out", settings.BuildExportSettings().OutputLocation)
                        ' Text that is only whitespace falls back to the desktop, even with the
                        ' folder option chosen.
                        settings.BsTextBoxEX1.Text = "  "
                        Assert.Equal(desktop, settings.BuildExportSettings().OutputLocation)
                        settings.BsTextBoxEX1.Text = "/data/out"
                        ' With the other option chosen the typed folder is ignored, even though it
                        ' is valid.
                        settings.BsRadioButton12.Checked = True
                        Assert.Equal(desktop, settings.BuildExportSettings().OutputLocation)
                    End Using
                End Sub)
    End Sub
End Class
