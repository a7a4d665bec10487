Imports System.IO
Imports ExcelExport
Imports MailMerge

Namespace FileMerge
Friend Class MergeForm
    ''' <summary>
    ''' Merges the files into one new .xlsx workbook in the job's output folder and logs each step.
    ''' Rows of all files go into one table, columns matched by name; a file that cannot be read is
    ''' logged and left out. Returns the workbook's path, "" when the export fails (errorInfo says
    ''' why), or Nothing when there is no file, and then nothing is written.
    ''' </summary>
    Public Function MergeFiles(ByVal job As MailMergeJob, ByVal files As List(Of FileEntry), ByRef errorInfo As String) As String
        If files.Count = 0 Then
            Return Nothing
        End If
        job.SetStartTime(Now)
        BsTextBoxEX1.Text = job.Describe()
        Dim 合并表 As New DataTable()
        For Each entry As FileEntry In files
            Dim 表 As New DataTable()
            Dim 错误 As String = ""
            If SpreadsheetExporter.TryImportToDataTable(entry.WenJianLuJing, 表, 错误) Then
                ' A column first seen in this file is added to the merged table.
                合并表.Merge(表, False, MissingSchemaAction.Add)
                写日志(entry.WenJianMingCheng & "：已读取 " & 表.Rows.Count & " 行")
            Else
                写日志(entry.WenJianMingCheng & "：读取失败 " & 错误)
            End If
        Next
        Dim 输出路径 As String = Path.Combine(job.OutputLocation, "合并结果_" & Format(Now, "yyyyMMddHHmmss") & ".xlsx")
        If Not SpreadsheetExporter.TryExportWorkbook(合并表, 输出路径, errorInfo) Then
            写日志("导出失败：" & errorInfo)
            Return ""
        End If
        job.SetEndTime(Now)
        写日志("合并结果：" & 输出路径)
        Return 输出路径
    End Function

    Private Sub 写日志(ByVal line As String)
        BsTextBoxEX1.AppendText(line & Environment.NewLine)
    End Sub

    Private Sub BsButtonEX1_Click(sender As System.Object, e As System.EventArgs) Handles BsButtonEX1.Click
        '上一步
        My.Forms.Views_MainForm.ShowSettingsTab()
    End Sub

    Private Sub BsButtonEX2_Click(sender As System.Object, e As System.EventArgs) Handles BsButtonEX2.Click
        '开始合并
        Dim 错误 As String = ""
        Dim 输出路径 As String = MergeFiles(My.Forms.Views_MainForm.GetExportSettings(), My.Forms.Views_MainForm.GetFileEntries(), 错误)
        If 输出路径 Is Nothing Then
            Dim 提示框 As New BSCGV.DBoxTS("提示", "请先在文件列表中添加要合并的Excel文件。")
            提示框.ShowDialog()
        ElseIf 输出路径 = "" Then
            Dim 错误框 As New BSCGV.DBoxERR("错误", 错误)
            错误框.ShowDialog()
        Else
            Dim 完成框 As New BSCGV.DBoxOK("完成", "合并完成：" & 输出路径)
            完成框.ShowDialog()
        End If
    End Sub
End Class
End Namespace
