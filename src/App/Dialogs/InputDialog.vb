' Shows a single-field input form prefilled from the caller's DialogRecord and writes the trimmed
' text back into that same record on confirm. The caller reads the result from the record after
' seeing DialogResult.OK; cancelling returns No and leaves the return field unchanged.
Imports DialogAutomation

Namespace App.Dialogs
Friend Class InputDialog
    Private CanSi As DialogRecord

    Public Sub New(ByRef ee As DialogRecord)
        MyBase.New()
        ChangeStyle(Me)
        ' This call is required by the Windows Form Designer.
        InitializeComponent()
        ' Add any initialization after the InitializeComponent() call.
        CanSi = ee
    End Sub
    Private Sub InputDialog_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load
        Me.Text = CanSi.DuiHuaKuangMingCheng
        BsTextBoxEX1.Text = CanSi.ShuRuCanShu1
        BsTextBoxEX1.BSGetFocus()
    End Sub
    Private Sub Bs_QuXiao(ByVal sender As Object, ByVal e As System.EventArgs) Handles BsButtonEX2.Click
        Me.DialogResult = Windows.Forms.DialogResult.No
    End Sub
    ''' <summary>
    ''' The button click and the Enter key both go through the same confirmation.
    ''' </summary>
    Private Sub v_queding(ByVal sender As Object, ByVal e As System.EventArgs) Handles BsButtonEX1.Click
        确定()
    End Sub
    Private Sub 键盘输入结果(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles BsTextBoxEX1.BSDownEnter
        确定()
    End Sub
    Private Sub 确定()
        ' Whitespace-only text counts as empty, so the form stays open with no result set.
        Dim 为空 As Boolean = (BsTextBoxEX1.Text.Trim() = "")
        If 为空 Then
            Dim 提示框 As New BSCGV.DBoxTS("", "")
            提示框.ShowDialog()
            提示框.Dispose()
            Exit Sub
        End If
        CanSi.FanHuiCanShu1 = BsTextBoxEX1.Text.Trim
        Me.DialogResult = Windows.Forms.DialogResult.OK
    End Sub
End Class
End Namespace
