' Stand-in for ExcelUtility's template export (not served by any registry), doing the work with
' NPOI. A template sheet holds placeholder texts: a part formatter puts a value in each cell that
' holds its placeholder; a table formatter repeats the row that holds its row placeholder once per
' item, each placeholder cell in that row taking its formatter's value.
Imports System.IO
Imports System.Linq
Imports NPOI.SS.UserModel

Namespace ExcelUtility
    Public MustInherit Class FormatterBuilder
        Friend MustOverride Sub Apply(ByVal sheet As ISheet)

        Friend Shared Function FindCells(ByVal sheet As ISheet, ByVal placeholders As ICollection(Of String)) As List(Of ICell)
            Dim found As New List(Of ICell)
            For r As Integer = sheet.FirstRowNum To sheet.LastRowNum
                Dim row As IRow = sheet.GetRow(r)
                If row Is Nothing Then Continue For
                found.AddRange(row.Cells.Where(Function(c) c.CellType = CellType.String AndAlso placeholders.Contains(c.StringCellValue)))
            Next
            Return found
        End Function
    End Class

    Public Class SheetFormatterContainer
        Private ReadOnly builders As New List(Of FormatterBuilder)

        Public Sub AppendFormatterBuilder(ByVal builder As FormatterBuilder)
            builders.Add(builder)
        End Sub

        Friend Sub Apply(ByVal sheet As ISheet)
            For Each builder As FormatterBuilder In builders
                builder.Apply(sheet)
            Next
        End Sub
    End Class

    Public Class PartFormatterBuilder
        Inherits FormatterBuilder

        Private ReadOnly values As New Dictionary(Of String, Object)

        Public Sub AddFormatter(ByVal placeholder As String, ByVal value As Object)
            values(placeholder) = value
        End Sub

        Friend Overrides Sub Apply(ByVal sheet As ISheet)
            For Each cell As ICell In FindCells(sheet, values.Keys)
                cell.SetCellValue(Convert.ToString(values(cell.StringCellValue)))
            Next
        End Sub
    End Class

    Public Class TableFormatterBuilder(Of T)
        Inherits FormatterBuilder

        Private ReadOnly items As List(Of T)
        Private ReadOnly rowPlaceholder As String
        Private ReadOnly formatters As New Dictionary(Of String, Func(Of T, Object))

        Public Sub New(ByVal items As IEnumerable(Of T), ByVal rowPlaceholder As String)
            Me.items = items.ToList()
            Me.rowPlaceholder = rowPlaceholder
        End Sub

        Public Sub AddFormatters(ByVal formatters As Dictionary(Of String, Func(Of T, Object)))
            For Each pair As KeyValuePair(Of String, Func(Of T, Object)) In formatters
                Me.formatters(pair.Key) = pair.Value
            Next
        End Sub

        Friend Overrides Sub Apply(ByVal sheet As ISheet)
            Dim marker As ICell = FindCells(sheet, {rowPlaceholder}).FirstOrDefault()
            If marker Is Nothing Then Throw New InvalidDataException("模板中没有表格行：" & rowPlaceholder)
            Dim templateRow As IRow = marker.Row
            Dim columns As List(Of ICell) = templateRow.Cells.Where(Function(c) c.CellType = CellType.String AndAlso formatters.ContainsKey(c.StringCellValue)).ToList()
            If items.Count > 1 AndAlso templateRow.RowNum < sheet.LastRowNum Then
                sheet.ShiftRows(templateRow.RowNum + 1, sheet.LastRowNum, items.Count - 1)
            End If
            For k As Integer = items.Count - 1 To 0 Step -1
                Dim row As IRow = If(k = 0, templateRow, sheet.CreateRow(templateRow.RowNum + k))
                For Each template As ICell In columns
                    Dim cell As ICell = If(row.GetCell(template.ColumnIndex), row.CreateCell(template.ColumnIndex))
                    cell.CellStyle = template.CellStyle
                    cell.SetCellValue(Convert.ToString(formatters(template.StringCellValue)(items(k))))
                Next
            Next
        End Sub
    End Class

    Public NotInheritable Class Export
        ''' <summary>Fills the named sheet of the template and saves the workbook; returns the saved path.</summary>
        Public Shared Function ToExcelWithTemplate(ByVal templatePath As String, ByVal sheetName As String, ByVal container As SheetFormatterContainer, ByVal savePath As String) As String
            Dim workbook As IWorkbook
            Using input As New FileStream(templatePath, FileMode.Open, FileAccess.Read)
                workbook = WorkbookFactory.Create(input)
            End Using
            Dim sheet As ISheet = workbook.GetSheet(sheetName)
            If sheet Is Nothing Then Throw New InvalidDataException("模板中没有工作表：" & sheetName)
            container.Apply(sheet)
            Using output As New FileStream(savePath, FileMode.Create, FileAccess.Write)
                workbook.Write(output)
            End Using
            Return savePath
        End Function
    End Class
End Namespace
