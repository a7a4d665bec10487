Imports ExcelExport
Imports NPOI.HSSF.UserModel
Imports NPOI.SS.UserModel
Imports NPOI.XSSF.UserModel

Public Class SpreadsheetExporterTests
    ''' <summary>
    ''' xUnit creates a new instance of the class for each test, so each test gets its own folder.
    ''' </summary>
    Private ReadOnly folder As String = Path.Combine(Path.GetTempPath(), "export-" & Guid.NewGuid().ToString("N"))

    Public Sub New()
        Directory.CreateDirectory(folder)
    End Sub

    Private Shared Function NumberTable(ByVal rows As Integer) As DataTable
        Dim table As New DataTable()
        table.Columns.Add("序号")
        For i As Integer = 1 To rows
            table.Rows.Add(i.ToString())
        Next
        Return table
    End Function

    ''' <summary>
    ''' HSSFWorkbook reads only the .xls format; it loads the stream fully, so returning from inside
    ''' Using still gives a usable sheet after the file is closed.
    ''' </summary>
    Private Shared Function XlsSheet(ByVal file As String) As ISheet
        Using stream As New FileStream(file, FileMode.Open, FileAccess.Read)
            Return New HSSFWorkbook(stream).GetSheetAt(0)
        End Using
    End Function

    <Fact>
    Public Sub ImportOfBothFormatsDropsTheHeaderRow()
        For Each name As String In {"t.xlsx", "t.xls"}
            Dim file = MergeTests.WriteWorkbook(Path.Combine(folder, name), {"名称", "数量"}, {"甲", "1"}, {"乙", "2"})
            Dim table = MergeTests.ReadWorkbook(file)
            Assert.Equal({"名称", "数量"}, table.Columns.Cast(Of DataColumn)().Select(Function(c) c.ColumnName).ToArray())
            Assert.Equal({"甲", "乙"}, table.Rows.Cast(Of DataRow)().Select(Function(r) CStr(r(0))).ToArray())
        Next
    End Sub

    <Fact>
    Public Sub XlsOfUpTo60000RowsStaysInOneFileAndMoreIsSplit()
        Dim errorInfo As String = ""
        Dim whole As String = Path.Combine(folder, "whole.xls")
        Assert.True(SpreadsheetExporter.TryExportWorkbook(NumberTable(60000), whole, errorInfo))
        ' LastRowNum is zero-based, so 60000 means the header in row 0 plus 60000 data rows.
        Assert.Equal(60000, XlsSheet(whole).LastRowNum)

        Dim split As String = Path.Combine(folder, "split.xls")
        ' One row over the limit means the given path is never created; instead the parts are
        ' named as the path, a string-table text, an index from 0, and a second string-table text.
        Assert.True(SpreadsheetExporter.TryExportWorkbook(NumberTable(60001), split, errorInfo))
        Assert.False(File.Exists(split))
        Dim first = XlsSheet(split & StringTable.cnk(4964) & "0" & StringTable.cnk(4970))
        Dim second = XlsSheet(split & StringTable.cnk(4964) & "1" & StringTable.cnk(4970))
        Assert.Equal(60000, first.LastRowNum)
        Assert.Equal("60000", first.GetRow(60000).GetCell(0).StringCellValue)
        Assert.Equal(1, second.LastRowNum)
        ' Each later part repeats the header row and then continues the numbering, here with the
        ' single remaining row.
        Assert.Equal("序号", second.GetRow(0).GetCell(0).StringCellValue)
        Assert.Equal("60001", second.GetRow(1).GetCell(0).StringCellValue)

        ' 100,000 rows fill two files; no third one holds the header alone.
        Dim more As String = Path.Combine(folder, "more.xls")
        Assert.True(SpreadsheetExporter.TryExportWorkbook(NumberTable(100000), more, errorInfo))
        ' 100000 rows split as 60000 + 40000, so the second part's last row index is 40000.
        Assert.Equal(40000, XlsSheet(more & StringTable.cnk(4964) & "1" & StringTable.cnk(4970)).LastRowNum)
        Assert.False(File.Exists(more & StringTable.cnk(4964) & "2" & StringTable.cnk(4970)))
    End Sub

    <Fact>
    Public Sub AnUnknownExtensionIsRefusedWithItsErrorText()
        Dim file As String = Path.Combine(folder, "table.csv")
        Dim errorInfo As String = ""
        ' The .csv extension is refused by export and by import, each with its own string-table
        ' error, and no file is created.
        Assert.False(SpreadsheetExporter.TryExportWorkbook(NumberTable(1), file, errorInfo))
        Assert.Equal(StringTable.cnk(4924), errorInfo)
        Assert.False(IO.File.Exists(file))
        Assert.False(SpreadsheetExporter.TryImportToDataTable(file, New DataTable(), errorInfo))
        Assert.Equal(StringTable.cnk(5050), errorInfo)
    End Sub

    <Fact>
    Public Sub AFailedWriteIsReportedAndLeavesTheFileClosed()
        ' A link to /dev/full takes no bytes: the write fails as on a full disk.
        Dim file As String = Path.Combine(folder, "full.xlsx")
        ' This needs a system with an ln command and /dev/full; the symlink makes the file look
        ' writable while every write fails.
        Diagnostics.Process.Start("ln", "-s /dev/full " & file).WaitForExit()
        Dim errorInfo As String = ""
        Assert.False(SpreadsheetExporter.TryExportWorkbook(NumberTable(1), file, errorInfo))
        ' The error text must include the exception's type name.
        Assert.Contains("IOException", errorInfo)
        ' A handle left open would refuse this unshared open.
        Using New FileStream(file, FileMode.Open, FileAccess.Write, FileShare.None)
        End Using
    End Sub

    <Fact>
    Public Sub ExportWithTemplateFillsTheTemplate()
        Dim template As String = Path.Combine(folder, "template.xlsx")
        Dim fields As Integer() = {5122, 5130, 5142, 5158, 5174, 5200, 5224}
        Dim columns As Integer() = {7836, 11984, 11996, 12004, 12012, 12024, 12036}
        Dim workbook As New XSSFWorkbook()
        Dim sheet = workbook.CreateSheet(StringTable.cnk(5242))
        ' Row 0 holds two marker cells, row 2 one marker per field, and row 3 a cell that should
        ' end up below the filled rows.
        sheet.CreateRow(0).CreateCell(0).SetCellValue(StringTable.cnk(5096))
        sheet.GetRow(0).CreateCell(1).SetCellValue(StringTable.cnk(5110))
        Dim tableRow = sheet.CreateRow(2)
        For i As Integer = 0 To fields.Length - 1
            tableRow.CreateCell(i).SetCellValue(StringTable.cnk(fields(i)))
        Next
        sheet.CreateRow(3).CreateCell(0).SetCellValue("合计")
        Using stream As New FileStream(template, FileMode.Create)
            workbook.Write(stream)
        End Using
        Dim data As New DataTable()
        For Each id As Integer In columns
            data.Columns.Add(StringTable.cnk(id))
        Next
        data.Rows.Add("x", "a1", "b1", "c1", "d1", "e1", "f1")
        data.Rows.Add("y", "a2", "b2", "c2", "d2", "e2", "f2")
        Dim saved As String = Path.Combine(folder, "saved.xlsx")

        ' The result shows the fourth argument lands in cell 0 of row 0 and the third in cell 1.
        Assert.True(New SpreadsheetExporter().ExportWithTemplate(data, template, "第二部分", "第一部分", saved))
        Dim result As ISheet
        Using stream As New FileStream(saved, FileMode.Open, FileAccess.Read)
            result = New XSSFWorkbook(stream).GetSheet(StringTable.cnk(5242))
        End Using
        Dim text = Function(r As Integer) String.Join(",", result.GetRow(r).Cells.Select(Function(c) c.StringCellValue))
        Assert.Equal("第一部分,第二部分", text(0))
        ' Each data row fills one sheet row starting at the marker row, with the first column
        ' replaced by a running number (x becomes 1, y becomes 2) and the rest kept in order.
        Assert.Equal("1,a1,b1,c1,d1,e1,f1", text(2))
        Assert.Equal("2,a2,b2,c2,d2,e2,f2", text(3))
        ' Two data rows take sheet rows 2 and 3, so the template row that was at 3 moves down to
        ' 4.
        Assert.Equal("合计", text(4))
    End Sub
End Class
