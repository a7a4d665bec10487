Imports System.Text.RegularExpressions

Public Class PagesTests
    <Fact>
    Public Sub HelpMenuShowsOneHelpPageAndBuildsItAnewOnceClosed()
        RunOnUi(Sub()
                    Dim window As Views.MainForm = ShownMainWindow()
                    ' The help menu item must add a help tab, select it, and host an
                    ' App.Forms.MainForm in it.
                    window.查看帮助HToolStripMenuItem.PerformClick()
                    Dim help = window.HelpTab
                    Assert.Same(help, window.TabControl1.SelectedTab)
                    Assert.IsType(Of App.Forms.MainForm)(window.HelpSource)
                    Assert.Equal("查看帮助", CType(help, TabPage).Text)

                    window.ShowFileListTab()
                    ' A second click while the help tab is open reselects the same tab instead of
                    ' adding another one titled 查看帮助.
                    window.查看帮助HToolStripMenuItem.PerformClick()
                    Assert.Same(help, window.HelpTab)
                    Assert.Same(help, window.TabControl1.SelectedTab)
                    Assert.Single(window.TabControl1.Controls.Cast(Of TabPage)().Where(Function(p) p.Text = "查看帮助"))

                    ' The tab is disposed only after queued window messages run, so the test pumps
                    ' messages until disposal or until the 15 s limit.
                    window.TabControl1.CloseShownPage()
                    Assert.True(PumpUntil(Function() CType(help, TabPage).IsDisposed))
                    Assert.DoesNotContain(CType(help, TabPage), window.TabControl1.Controls.Cast(Of TabPage)())
                    ' Once the old tab is gone, the menu item must build a new help tab and select
                    ' it.
                    window.查看帮助HToolStripMenuItem.PerformClick()
                    Assert.NotSame(help, window.HelpTab)
                    Assert.Same(window.HelpTab, window.TabControl1.SelectedTab)
                End Sub)
    End Sub

    <Fact>
    Public Sub SettingsPageRefusesToClose()
        RunOnUi(Sub()
                    Dim window As Views.MainForm = ShownMainWindow()
                    window.ShowSettingsTab()
                    Dim settings = window.SettingsTab
                    ' DoEvents lets any close queued by this call run before the check, so the
                    ' settings tab must survive it and stay selected.
                    window.TabControl1.CloseShownPage()
                    Application.DoEvents()
                    Assert.False(CType(settings, TabPage).IsDisposed)
                    Assert.Same(settings, window.TabControl1.SelectedTab)
                End Sub)
    End Sub

    <Fact>
    Public Sub AboutMenuShowsTheTitleAndVersion()
        RunOnUi(Sub()
                    Dim window As Views.MainForm = ShownMainWindow()
                    ' The about box is modal; Answering presses its button, which must close or
                    ' hide it so the menu click can return.
                    Dim about = Assert.IsType(Of App.Dialogs.AboutForm)(Assert.Single(Answering(Sub(box) CType(box, App.Dialogs.AboutForm).BsButtonEX1.PerformClick(),
                                                                                      Sub() window.关于AToolStripMenuItem1.PerformClick())))
                    Assert.NotEqual("", about.Label1.Text)
                    ' The version must be four dot-separated numbers after the 版本 prefix.
                    Assert.Matches(New Regex("^版本 \d+\.\d+\.\d+\.\d+$"), about.Label2.Text)
                    Assert.False(about.Visible)
                End Sub)
    End Sub
End Class
