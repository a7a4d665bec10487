Public Class StartTests
    <Fact>
    Public Sub MainWindowLoadsItsThreePagesAndReadsTheHardwareId()
        RunOnUi(Sub()
                    Dim window As Views.MainForm = ShownMainWindow()
                    Dim pages = window.TabControl1.TabPages
                    Assert.Equal({"开始合并", "组合窗体3", "文件列表"}, window.TabControl1.Controls.Cast(Of TabPage)().Select(Function(p) p.Text).ToArray())
                    Assert.Same(window.ActiveTab, window.TabControl1.SelectedTab)
                    Assert.Contains(Environment.MachineName, u.LicenseManager.IsAvailableArray)
                    Assert.False(u.LicenseManager.T_IsAvailable)
                End Sub)
    End Sub
End Class
