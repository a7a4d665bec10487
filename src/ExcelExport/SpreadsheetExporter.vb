' Moves tabular data between DataTable objects and Excel workbooks through NPOI, using the XSSF
' types for .xlsx and the HSSF types for .xls. An export builds the whole workbook in memory, with
' a header row of column names and one text cell per value. It then serializes the workbook into a
' MemoryStream and hands that stream to TrySaveBytesToFile. An .xls export with more than 60000
' data rows is passed to TryExportHssfWorkbook, which writes one file per page of up to 60000
' rows. An import reads the first sheet back into a DataTable the caller supplies, and a template
' export fills a template through ExcelUtility formatter builders.
Imports System.IO
Imports NPOI.XSSF.UserModel
Imports NPOI.HSSF.UserModel
Imports ExcelUtility

Namespace ExcelExport

    ''' <summary>
    ''' Excel 导入导出
    ''' </summary>
    Friend Class SpreadsheetExporter

        ''' <summary>
        ''' 把DataTable导出到Excel文件（.xlsx 或 .xls），工作表为FORMAT，第1行为列名；
        ''' .xls 超过60000行时分成多个文件导出
        ''' </summary>
        ''' <returns>bool 是否成功</returns>
        Public Shared Function TryExportWorkbook(ByVal targetData As Object, ByVal outputFile As Object, ByRef errorInfo As String) As Boolean
            ' Errors inside either format branch are caught and returned as the full exception
            ' text in errorInfo. On success errorInfo is left as the caller passed it.
            Dim ret As Boolean
            ' The output path's extension picks the format. The match is case-sensitive, so ".XLSX"
            ' falls to the error branch.
            Dim extension As String = Path.GetExtension(CStr(outputFile))
            If extension = ".xlsx" Then
                Try
                    ' The workbook is complete in memory before anything touches the disk, so a
                    ' failure while cells are being filled writes no output file.
                    Dim workbook As New XSSFWorkbook
                    Dim sheet As XSSFSheet = DirectCast(workbook.CreateSheet("FORMAT"), XSSFSheet)
                    Dim headRow As XSSFRow = DirectCast(sheet.CreateRow(0), XSSFRow)
                    ' targetData must be a DataTable; any other object makes DirectCast throw, and
                    ' the Catch below turns that into a False result.
                    Dim table As DataTable = DirectCast(targetData, DataTable)

                    '列名
                    For i As Integer = 0 To table.Columns.Count - 1
                        headRow.CreateCell(i).SetCellValue(table.Columns(i).ColumnName)
                    Next

                    For i As Integer = 0 To table.Rows.Count - 1
                        ' Table row i goes to sheet row i + 1 because row 0 holds the headers, so
                        ' three table rows fill sheet rows 1 to 3.
                        Dim row As XSSFRow = DirectCast(sheet.CreateRow(i + 1), XSSFRow)
                        For j As Integer = 0 To table.Columns.Count - 1
                            ' Every value is written as text through ToString, so numbers and
                            ' dates become string cells and DBNull becomes an empty string.
                            row.CreateCell(j).SetCellValue(table.Rows(i)(j).ToString)
                        Next
                    Next

                    Dim ms As New MemoryStream

                    workbook.Write(ms)
                    TrySaveBytesToFile(ms, outputFile)
                    workbook = Nothing
                    ms.Close()
                    ms.Dispose()
                    ret = True
                Catch ex As Exception
                    ' ex.ToString carries the exception type, message and stack trace, not just
                    ' the message.
                    errorInfo = ex.ToString
                    ret = False
                End Try

            ElseIf extension = ".xls" Then
                Try
                    Dim table As DataTable = DirectCast(targetData, DataTable)
                    ' Tables of up to 60000 rows stay in one file. With 60000 rows, 59999 < 60000
                    ' holds and the table is written here. With 60001 rows the test gives 60000,
                    ' so the table goes to the split export.
                    If table.Rows.Count - 1 < 60000 Then
                        Dim hssfworkbook As New HSSFWorkbook
                        Dim sheet As HSSFSheet = DirectCast(hssfworkbook.CreateSheet("FORMAT"), HSSFSheet)
                        Dim headRow As HSSFRow = DirectCast(sheet.CreateRow(0), HSSFRow)

                        '列名
                        For i As Integer = 0 To table.Columns.Count - 1
                            headRow.CreateCell(i).SetCellValue(table.Columns(i).ColumnName)
                        Next

                        For i As Integer = 0 To table.Rows.Count - 1
                            Dim row As HSSFRow = DirectCast(sheet.CreateRow(i + 1), HSSFRow)
                            For j As Integer = 0 To table.Columns.Count - 1
                                row.CreateCell(j).SetCellValue(table.Rows(i)(j).ToString)
                            Next
                        Next

                        Dim ms As New MemoryStream

                        hssfworkbook.Write(ms)
                        TrySaveBytesToFile(ms, outputFile)
                        hssfworkbook = Nothing
                        ms.Close()
                        ms.Dispose()
                        ret = True
                    Else
                        '超过60000行，分文件导出
                        ret = TryExportHssfWorkbook(targetData, outputFile)
                    End If
                Catch ex As Exception
                    ' TryExportHssfWorkbook does not catch its own exceptions, so a failure during
                    ' a split export is reported here too.
                    errorInfo = ex.ToString
                    ret = False
                End Try

            Else
                ' No file is written for an unrecognised extension; errorInfo gets a message from
                ' StringTable.
                errorInfo = StringTable.cnk(4924)
                ret = False
            End If

            Return ret
        End Function

        ''' <summary>
        ''' 把DataTable导出到多个.xls文件，每个文件最多60000行
        ''' </summary>
        Public Shared Function TryExportHssfWorkbook(ByVal targetData As Object, ByVal outputFile As Object) As Boolean
            ' rowTotal lets the last page stop at the table's end instead of filling a whole
            ' 60000-row range.
            Dim rowTotal As Long = 0
            Dim pageCount As Long = 0
            Dim table As DataTable = DirectCast(targetData, DataTable)
            ' Integer division drops the fraction, so pages 0 to pageCount cover every row and no
            ' more. For example, 100,000 rows give 99,999 \ 60,000 = 1, so two files are written.
            pageCount = (table.Rows.Count - 1) \ 60000
            rowTotal = table.Rows.Count

            ' Each page gets its own workbook, sheet and header row, so every output file can be
            ' read on its own.
            For page As Long = 0 To pageCount
                Dim hssfworkbook As New HSSFWorkbook
                Dim sheet As HSSFSheet = DirectCast(hssfworkbook.CreateSheet("FORMAT"), HSSFSheet)
                Dim headRow As HSSFRow = DirectCast(sheet.CreateRow(0), HSSFRow)

                '列名
                For i As Integer = 0 To table.Columns.Count - 1
                    headRow.CreateCell(i).SetCellValue(table.Columns(i).ColumnName)
                Next

                ' rowIndex restarts at 0 on each page, so the data in every file starts at sheet
                ' row 1 whatever page it comes from.
                Dim rowIndex As Long = 0
                Dim startIndex As Long = page * 60000
                ' Page 1 covers table rows 60000 to 119999. On the last page the range may run
                ' past the table, and the check below cuts it off.
                Dim endIndex As Long = page * 60000 + 60000 - 1

                For i As Long = startIndex To endIndex
                    ' This test is true once i is past the last row index. With 100000 rows, page
                    ' 1 exits at i = 100000 after writing 40000 rows.
                    If i + 1 > rowTotal Then
                        Exit For
                    End If
                    Dim row As HSSFRow = DirectCast(sheet.CreateRow(CInt(rowIndex + 1)), HSSFRow)
                    For j As Integer = 0 To table.Columns.Count - 1
                        row.CreateCell(j).SetCellValue(table.Rows(CInt(i))(j).ToString)
                    Next
                    rowIndex += 1
                Next

                Dim ms As New MemoryStream

                hssfworkbook.Write(ms)
                ' The file name is the full output path, including its extension, followed by a
                ' StringTable string, the page number and a second StringTable string. Each page
                ' therefore goes to its own file.
                TrySaveBytesToFile(ms, CStr(outputFile) & StringTable.cnk(4964) & CStr(page) & StringTable.cnk(4970))
                hssfworkbook = Nothing
                ms.Close()
                ms.Dispose()
            Next

            ' True is returned whenever the loop finishes; failures surface as exceptions, not as
            ' False.
            Return True
        End Function

        ''' <summary>
        ''' 把内存流写入文件
        ''' </summary>
        Public Shared Function TrySaveBytesToFile(ByVal stream As Object, ByVal filePath As Object) As Boolean
            ' FileMode.Create truncates an existing file at filePath, or creates the file if there
            ' is none.
            Dim fs As New FileStream(CStr(filePath), FileMode.Create, FileAccess.Write)
            ' stream must be a MemoryStream. ToArray copies its whole contents wherever its
            ' position stands, so the caller need not rewind after writing.
            Dim data As Byte() = DirectCast(stream, MemoryStream).ToArray()
            Try
                fs.Write(data, 0, data.Length)
                fs.Flush()
            Finally
                ' A failed write still closes the file before its error goes to the caller.
                fs.Close()
                fs.Dispose()
            End Try
            data = Nothing
            ' The method has no False path; a failed open or write throws to the caller.
            Return True
        End Function

        ''' <summary>
        ''' 读取Excel文件第1个工作表到DataTable，第1行为列名
        ''' </summary>
        Public Shared Function TryImportToDataTable(ByVal excelFile As Object, ByRef table As DataTable, ByRef errorInfo As String) As Boolean
            ' Failures are reported as False with a message in errorInfo; the table may already
            ' hold columns or rows added before the failure.
            Dim ret As Boolean
            Dim filePath As String = CStr(excelFile)
            Dim extension As String = Path.GetExtension(filePath)
            Try
                If extension = ".xlsx" Then
                    Try
                        Dim workbook As XSSFWorkbook
                        ' The Using block closes the file once the workbook has loaded, so the
                        ' file is not held open while rows are copied.
                        Using fs As New FileStream(filePath, FileMode.Open, FileAccess.Read)
                            workbook = New XSSFWorkbook(fs)
                        End Using
                        Dim sheet As XSSFSheet = DirectCast(workbook.GetSheetAt(0), XSSFSheet)
                        ' The enumerator also yields the header row. That row is added as a data
                        ' row and removed after the loop.
                        Dim rows As IEnumerator = sheet.GetRowEnumerator()

                        '列名
                        For j As Integer = 0 To sheet.GetRow(0).LastCellNum - 1
                            ' Columns are added to the caller's table, so it must already exist.
                            ' The header cells of row 0 are read with StringCellValue and set the
                            ' column count.
                            table.Columns.Add(sheet.GetRow(0).GetCell(j).StringCellValue)
                        Next

                        While rows.MoveNext()
                            Dim row As XSSFRow = DirectCast(rows.Current, XSSFRow)
                            Dim dr As DataRow = table.NewRow()
                            ' LastCellNum is one past the last cell index, so the loop reaches the
                            ' last cell in the row; gaps before it come back from GetCell as
                            ' Nothing.
                            For i As Integer = 0 To row.LastCellNum - 1
                                Dim cell As XSSFCell = DirectCast(row.GetCell(i), XSSFCell)
                                If cell Is Nothing Then
                                    dr(i) = Nothing
                                Else
                                    ' ToString gives each cell's text form, so every imported
                                    ' value is a string, whatever the cell type.
                                    dr(i) = cell.ToString()
                                End If
                            Next
                            table.Rows.Add(dr)
                        End While

                        '去掉列名行
                        table.Rows.RemoveAt(0)
                        ret = True
                    Catch ex As Exception
                        ' errorInfo is a StringTable prefix followed by the full exception text.
                        errorInfo = StringTable.cnk(4984) & ex.ToString
                        ret = False
                    End Try

                ElseIf extension = ".xls" Then
                    ' This branch repeats the .xlsx steps with the HSSF types for the older binary
                    ' format.
                    Try
                        Dim workbook As HSSFWorkbook
                        Using fs As New FileStream(filePath, FileMode.Open, FileAccess.Read)
                            workbook = New HSSFWorkbook(fs)
                        End Using
                        Dim sheet As HSSFSheet = DirectCast(workbook.GetSheetAt(0), HSSFSheet)
                        Dim rows As IEnumerator = sheet.GetRowEnumerator()

                        '列名
                        For j As Integer = 0 To sheet.GetRow(0).LastCellNum - 1
                            table.Columns.Add(sheet.GetRow(0).GetCell(j).StringCellValue)
                        Next

                        While rows.MoveNext()
                            Dim row As HSSFRow = DirectCast(rows.Current, HSSFRow)
                            Dim dr As DataRow = table.NewRow()
                            For i As Integer = 0 To row.LastCellNum - 1
                                Dim cell As HSSFCell = DirectCast(row.GetCell(i), HSSFCell)
                                If cell Is Nothing Then
                                    dr(i) = Nothing
                                Else
                                    dr(i) = cell.ToString()
                                End If
                            Next
                            table.Rows.Add(dr)
                        End While

                        '去掉列名行
                        table.Rows.RemoveAt(0)
                        ret = True
                    Catch ex As Exception
                        errorInfo = StringTable.cnk(4984) & ex.ToString
                        ret = False
                    End Try

                Else
                    ' For an unrecognised extension the file is never opened.
                    errorInfo = StringTable.cnk(5050)
                    ret = False
                End If
            Catch ex As Exception
                ' This outer handler catches only errors raised outside the two inner Try blocks.
                errorInfo = StringTable.cnk(5050) & ex.ToString
                ret = False
            End Try

            Return ret
        End Function

        ''' <summary>
        ''' 把DataGridView的内容转成DataTable，列名取列标题
        ''' </summary>
        Public Shared Function BuildDataTableFromGrid(ByVal grid As Object) As DataTable
            ' Every column is created without a type, so it defaults to String and holds text
            ' only.
            Dim dt As New DataTable
            Dim view As DataGridView = DirectCast(grid, DataGridView)

            For i As Integer = 0 To view.Columns.Count - 1
                ' The header text becomes the column name. Two columns with the same header make
                ' Columns.Add throw a DuplicateNameException.
                Dim column As New DataColumn(view.Columns(i).HeaderText.ToString)
                dt.Columns.Add(column)
            Next

            ' Rows.Count includes the grid's blank new-row entry when users may add rows, so that
            ' entry is copied as a row of empty strings.
            For i As Integer = 0 To view.Rows.Count - 1
                Dim row As DataRow = dt.NewRow
                For j As Integer = 0 To view.Columns.Count - 1
                    ' Convert.ToString turns a Nothing cell value into an empty string instead of
                    ' throwing.
                    row(j) = Convert.ToString(view.Rows(i).Cells(j).Value)
                Next
                dt.Rows.Add(row)
            Next

            Return dt
        End Function

        ''' <summary>
        ''' 按模板导出Excel，第1列写入序号
        ''' </summary>
        ''' <returns>bool 导出的文件是否存在</returns>
        Public Function ExportWithTemplate(ByVal data As DataTable, ByVal templateFile As String, ByVal partTwoValue As String, ByVal partOneValue As String, ByVal saveFile As String) As Boolean
            '序号
            For i As Integer = 0 To data.Rows.Count - 1
                ' Column 0 of the caller's table is overwritten in place with 1-based numbers, so
                ' the first row gets 1 and the tenth gets 10. The change remains in data after the
                ' call returns.
                data.Rows(i)(0) = i + 1
            Next

            ' The container gets its builders in order: two single-value parts, then the part that
            ' repeats for each table row.
            Dim container As New SheetFormatterContainer

            Dim partOne As New PartFormatterBuilder
            partOne.AddFormatter(StringTable.cnk(5096), partOneValue)
            container.AppendFormatterBuilder(partOne)

            Dim partTwo As New PartFormatterBuilder
            partTwo.AddFormatter(StringTable.cnk(5110), partTwoValue)
            container.AppendFormatterBuilder(partTwo)

            ' Select with no filter returns every row. Each dictionary entry maps a template key
            ' to a lambda that reads one named column from the current row.
            Dim tableBuilder As New TableFormatterBuilder(Of DataRow)(data.Select(), StringTable.cnk(5122))
            tableBuilder.AddFormatters(New Dictionary(Of String, Func(Of DataRow, Object)) From {
                {StringTable.cnk(5122), Function(row As DataRow) row(StringTable.cnk(7836))},
                {StringTable.cnk(5130), Function(row As DataRow) row(StringTable.cnk(11984))},
                {StringTable.cnk(5142), Function(row As DataRow) row(StringTable.cnk(11996))},
                {StringTable.cnk(5158), Function(row As DataRow) row(StringTable.cnk(12004))},
                {StringTable.cnk(5174), Function(row As DataRow) row(StringTable.cnk(12012))},
                {StringTable.cnk(5200), Function(row As DataRow) row(StringTable.cnk(12024))},
                {StringTable.cnk(5224), Function(row As DataRow) row(StringTable.cnk(12036))}
            })
            container.AppendFormatterBuilder(tableBuilder)

            Dim excelFile As String = ""
            Try
                ' Any failure inside the template export is swallowed and reported only as False.
                excelFile = Export.ToExcelWithTemplate(templateFile, StringTable.cnk(5242), container, saveFile)
            Catch ex As Exception
                Return False
            End Try

            ' Success is judged by whether the path returned by the template export exists on
            ' disk, not by the call completing.
            Return File.Exists(excelFile)
        End Function

    End Class

End Namespace
