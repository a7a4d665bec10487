''' <summary>
''' Shows a new main window and checks that it builds three tabs in the given order with the file
''' list selected. It also checks that startup fills u.LicenseManager.IsAvailableArray with two
''' items, the second being the machine name. The array is cleared first, so the wait can't pass on
''' an earlier test's value.
''' </summary>
Public Class StartTests
    <Fact>
    Public Sub MainWindowLoadsItsThreePagesAndReadsTheHardwareId()
        RunOnUi(Sub()
                    u.LicenseManager.IsAvailableArray = Nothing
                    Dim window As New Views.MainForm()
                    window.Show()
                    Assert.Equal({"开始合并", "组合窗体3", "文件列表"}, window.TabControl1.Controls.Cast(Of TabPage)().Select(Function(p) p.Text).ToArray())
                    Assert.Same(window.FileListTab, window.TabControl1.SelectedTab)
                    Assert.IsType(Of FileListTool.MainForm)(window.FileListSource)
                    Assert.True(PumpUntil(Function() u.LicenseManager.IsAvailableArray IsNot Nothing AndAlso u.LicenseManager.IsAvailableArray.Length = 2))
                    Assert.Equal(Environment.MachineName, u.LicenseManager.IsAvailableArray(1))
                    Assert.False(u.LicenseManager.T_IsAvailable)
                    window.Hide()
                End Sub)
    End Sub
End Class
