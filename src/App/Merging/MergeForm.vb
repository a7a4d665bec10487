' Gathers mail-merge options from pairs of radio buttons, plus a folder text box, into a
' MailMerge.MailMergeJob built fresh on each BuildExportSettings call. The browse button fills the
' folder text box that BuildExportSettings reads later. Two other buttons hand navigation back to
' the main form's tabs. Closing the form is cancelled, so its control state stays in place between
' uses.
Imports BSCGV.BS.CG.WindowUI
Imports NPOI.HSSF.UserModel
Imports NPOI.SS.UserModel
Imports NPOI.XSSF.UserModel

Namespace App.Merging
Friend Class MergeForm
    ''' <summary>
    ''' Each setting stores the Text of the first radio button of a pair when it is checked;
    ''' otherwise it stores the other button's Text without checking it.
    ''' </summary>
    Public Function BuildExportSettings() As MailMerge.MailMergeJob
        Dim canShu = New MailMerge.MailMergeJob

        '获取 数据模式
        If BsRadioButton1.Checked = True Then
            canShu.DataMode = BsRadioButton1.Text
        Else
            canShu.DataMode = BsRadioButton2.Text
        End If

        '合并内容
        If BsRadioButton4.Checked = True Then
            canShu.HeBingNeiRong = BsRadioButton4.Text
        Else
            canShu.HeBingNeiRong = BsRadioButton3.Text
        End If

        '合并结果
        If BsRadioButton6.Checked = True Then
            canShu.HeBingJieGuo = BsRadioButton6.Text
        Else
            canShu.HeBingJieGuo = BsRadioButton5.Text
        End If

        If BsRadioButton8.Checked = True Then
            canShu.HasHeader = BsRadioButton8.Text
        Else
            canShu.HasHeader = BsRadioButton7.Text
        End If

        If BsRadioButton10.Checked = True Then
            canShu.BaoCunLeiXing = BsRadioButton10.Text
        Else
            canShu.BaoCunLeiXing = BsRadioButton9.Text
        End If

        ' The Desktop is used either when BsRadioButton12 is checked or when the folder box is
        ' empty or only whitespace; otherwise the trimmed folder text is used.
        If BsRadioButton12.Checked = True Then
            canShu.OutputLocation = Environment.GetFolderPath(Environment.SpecialFolder.Desktop)
        Else
            If BsTextBoxEX1.Text.Trim() <> "" Then
                canShu.OutputLocation = BsTextBoxEX1.Text.Trim()
            Else
                canShu.OutputLocation = Environment.GetFolderPath(Environment.SpecialFolder.Desktop)
            End If
        End If

        If BsCheckBox1.Checked = True Then
            canShu.HeBingWanCheng = ""
        Else
            canShu.HeBingWanCheng = ""
        End If

        BuildExportSettings = canShu
    End Function

    Private Sub MergeForm_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load

    End Sub

    Private Sub MergeForm_FormClosing(sender As System.Object, e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        ' Every close request is cancelled here, so the form is kept rather than closed.
        e.Cancel = True
    End Sub

    Private Sub BsButtonEX1_Click(sender As System.Object, e As System.EventArgs) Handles BsButtonEX1.Click
        '浏览按钮单击事件
        If FolderBrowserDialog1.ShowDialog() = Windows.Forms.DialogResult.OK Then
            ' Only an OK result replaces the folder text; cancelling keeps the earlier path.
            BsTextBoxEX1.Text = FolderBrowserDialog1.SelectedPath
        End If
    End Sub

    Private Sub BsButtonEX3_Click(sender As System.Object, e As System.EventArgs) Handles BsButtonEX3.Click
        ' Switches the main form to its run tab.
        My.Forms.Views_MainForm.ShowRunTab()
    End Sub

    Private Sub BsButtonEX2_Click(sender As System.Object, e As System.EventArgs) Handles BsButtonEX2.Click
        My.Forms.Views_MainForm.ShowFileListTab()
    End Sub
End Class
End Namespace
