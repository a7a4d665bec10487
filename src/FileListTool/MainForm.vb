Imports System.IO

Namespace FileListTool
Friend Class MainForm
    ''' <summary>
    ''' The listed files, in list order; each ID is its place in the list, counted from 1.
    ''' </summary>
    Private ReadOnly 文件列表 As New List(Of FileEntry)

    Public Function GetFileEntries() As List(Of FileEntry)
        Return New List(Of FileEntry)(文件列表)
    End Function

    ''' <summary>
    ''' Adds each file to the end of the list, as the add button does with the dialog's choice.
    ''' </summary>
    Public Sub AddFiles(ByVal paths As IEnumerable(Of String))
        For Each 路径 As String In paths
            Dim entry As New FileEntry()
            entry.WenJianLuJing = Path.GetFullPath(路径)
            entry.WenJianMingCheng = Path.GetFileName(路径)
            entry.WenJianDaXiao = Format(New FileInfo(路径).Length / 1024, "0.00") & " KB"
            文件列表.Add(entry)
        Next
        RefreshList()
    End Sub

    ''' <summary>
    ''' Numbers the entries again from 1 and shows them in the grid.
    ''' </summary>
    Private Sub RefreshList()
        DataGridView1.Rows.Clear()
        For i As Integer = 0 To 文件列表.Count - 1
            文件列表(i).ID = i + 1
            DataGridView1.Rows.Add(文件列表(i).ID, 文件列表(i).WenJianMingCheng, 文件列表(i).WenJianLuJing, 文件列表(i).WenJianDaXiao)
        Next
    End Sub

    Private Sub BsButtonEX1_Click(sender As System.Object, e As System.EventArgs) Handles BsButtonEX1.Click
        '添加文件
        If OpenFileDialog1.ShowDialog() = Windows.Forms.DialogResult.OK Then
            AddFiles(OpenFileDialog1.FileNames)
        End If
    End Sub

    Private Sub BsButtonEX2_Click(sender As System.Object, e As System.EventArgs) Handles BsButtonEX2.Click
        '移除选中的文件
        If DataGridView1.CurrentRow IsNot Nothing Then
            文件列表.RemoveAt(DataGridView1.CurrentRow.Index)
            RefreshList()
        End If
    End Sub

    Private Sub BsButtonEX3_Click(sender As System.Object, e As System.EventArgs) Handles BsButtonEX3.Click
        '清空
        文件列表.Clear()
        RefreshList()
    End Sub

    Private Sub BsButtonEX4_Click(sender As System.Object, e As System.EventArgs) Handles BsButtonEX4.Click
        '下一步
        My.Forms.Views_MainForm.ShowSettingsTab()
    End Sub
End Class
End Namespace
