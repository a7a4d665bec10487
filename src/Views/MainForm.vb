' Hosts a main window whose tab control holds child forms. Each form is built on first request,
' reshown while its page still exists, or rebuilt once the page has been disposed. Every show call
' records its page in a growing navigation list with a current index, and NavigateTab steps
' through that list by an offset. On load, three pages are built and a background worker fetches a
' pointer from a native DLL. When the worker completes, the pointer is read as an ANSI string,
' split on '|' into the license manager's array, and CheckUnlock is called.
Imports NPOI.SS.UserModel
Imports NPOI.HSSF.UserModel
Imports ExcelUtility
Imports System.Runtime.InteropServices
Imports BSCGV.BSTabPage
Imports System.ComponentModel
Imports System.Drawing.Drawing2D
Imports System.Windows.Forms


Namespace Views
Partial Class MainForm
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Each hosted page uses three fields: Source holds the child form, Tab holds the page returned
    ''' by TabPages.Add, and Loaded records that the page was built at least once. Loaded is never
    ''' reset, so a closed page is detected through the page's IsDisposed instead.
    ''' </summary>
    Public FileListSource As Object
    Public FileListTab As Object
    Public FileListLoaded As Boolean
    Public SettingsSource As Object
    Public SettingsTab As Object
    Public SettingsLoaded As Boolean
    Public RunSource As Object
    Public RunTab As Object
    Public RunLoaded As Boolean
    Public FilterSource As Object
    Public FilterTab As Object
    Public FilterLoaded As Boolean
    Public TemplateSource As Object
    Public TemplateTab As Object
    Public TemplateLoaded As Boolean
    ''' <summary>
    ''' History of shown pages, with one entry per Show call, so the same page can appear many
    ''' times. TabControlList_Index is the current position and stays -1 until the first page is
    ''' added.
    ''' </summary>
    Private TabControlList() As Object
    Private TabControlList_Index As Integer = -1
    ''' <summary>
    ''' Written by BackgroundWorker1 on its worker thread and read only in RunWorkerCompleted, after
    ''' DoWork has finished.
    ''' </summary>
    Private TabControlList_A As IntPtr
    Public HelpSource As Object
    Public HelpTab As Object
    Public HelpLoaded As Boolean

    ''' <summary>
    ''' Native entry point that takes no arguments and returns a pointer, which is later read as an
    ''' ANSI string.
    ''' </summary>
    <DllImport("QueryInformation32.dll", EntryPoint:="HearID32", ExactSpelling:=True, CharSet:=CharSet.Ansi, SetLastError:=True)> _
    Private Shared Function HearID32() As IntPtr
    End Function

    Sub New()
        ' 该调用是 Windows 窗体设计器所必需的。
        InitializeComponent()
    End Sub

    Private Sub MainForm_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load
        ' The order sets the history to Run, Settings, FileList, with the index at 2. The worker
        ' starts only after these pages exist.
        ShowRunTab()
        ShowSettingsTab()
        ShowFileListTab()
        BackgroundWorker1.RunWorkerAsync()
    End Sub

    ''' <summary>
    ''' ShowFileListTab must have run first, or FileListSource is Nothing and the call fails.
    ''' </summary>
    Public Function GetFileEntries() As List(Of FileEntry)
        Return CType(FileListSource, FileListTool.MainForm).GetFileEntries()
    End Function

    ''' <summary>
    ''' ShowSettingsTab must have run first, so that SettingsSource holds the settings form.
    ''' </summary>
    Public Function GetExportSettings() As MailMerge.MailMergeJob
        Return CType(SettingsSource, App.Merging.MergeForm).BuildExportSettings()
    End Function

    ''' <summary>
    ''' FileListLoaded is set only when the page is first built. Once it is True, FileListTab holds a
    ''' page. If the user closed that page, it is disposed, so a fresh form is built instead of
    ''' showing a dead one.
    ''' </summary>
    Public Sub ShowFileListTab()
        If FileListLoaded = False Then
            FileListSource = New FileListTool.MainForm
            ' On first build the page is added, but SetToTabPackShow is not called here, unlike in
            ' the rebuild branch below.
            FileListTab = Me.TabControl1.TabPages.Add(FileListSource)
            FileListLoaded = True
        Else
            If CType(FileListTab, BSCGV.BSTabPage.TabPage).IsDisposed = False Then
                Me.TabControl1.TabPages.SetToTabPackShow(FileListTab)
            Else
                ' The old page was disposed, so FileListSource is replaced and later calls to
                ' GetFileEntries read from the new form.
                FileListSource = New FileListTool.MainForm
                FileListTab = Me.TabControl1.TabPages.Add(FileListSource)
                Me.TabControl1.TabPages.SetToTabPackShow(FileListTab)
            End If
        End If
        TabControlList_Add(FileListTab)
    End Sub

    ''' <summary>
    ''' Same pattern as ShowFileListTab, with SettingsLoaded and SettingsTab.
    ''' </summary>
    Public Sub ShowSettingsTab()
        If SettingsLoaded = False Then
            SettingsSource = New App.Merging.MergeForm
            SettingsTab = Me.TabControl1.TabPages.Add(SettingsSource)
            SettingsLoaded = True
        Else
            If CType(SettingsTab, BSCGV.BSTabPage.TabPage).IsDisposed = False Then
                Me.TabControl1.TabPages.SetToTabPackShow(SettingsTab)
            Else
                SettingsSource = New App.Merging.MergeForm
                SettingsTab = Me.TabControl1.TabPages.Add(SettingsSource)
                Me.TabControl1.TabPages.SetToTabPackShow(SettingsTab)
            End If
        End If
        TabControlList_Add(SettingsTab)
    End Sub

    ''' <summary>
    ''' Same build, reshow or rebuild rule as ShowFileListTab, for the page holding a
    ''' FileMerge.MergeForm.
    ''' </summary>
    Public Sub ShowRunTab()
        If RunLoaded = False Then
            RunSource = New FileMerge.MergeForm
            RunTab = Me.TabControl1.TabPages.Add(RunSource)
            RunLoaded = True
        Else
            If CType(RunTab, BSCGV.BSTabPage.TabPage).IsDisposed = False Then
                Me.TabControl1.TabPages.SetToTabPackShow(RunTab)
            Else
                RunSource = New FileMerge.MergeForm
                RunTab = Me.TabControl1.TabPages.Add(RunSource)
                Me.TabControl1.TabPages.SetToTabPackShow(RunTab)
            End If
        End If
        TabControlList_Add(RunTab)
    End Sub

    Public Sub ShowFilterTab()
        If FilterLoaded = False Then
            FilterSource = New App.Forms.FilterSet
            FilterTab = Me.TabControl1.TabPages.Add(FilterSource)
            FilterLoaded = True
        Else
            If CType(FilterTab, BSCGV.BSTabPage.TabPage).IsDisposed = False Then
                Me.TabControl1.TabPages.SetToTabPackShow(FilterTab)
            Else
                FilterSource = New App.Forms.FilterSet
                FilterTab = Me.TabControl1.TabPages.Add(FilterSource)
                Me.TabControl1.TabPages.SetToTabPackShow(FilterTab)
            End If
        End If
        TabControlList_Add(FilterTab)
    End Sub

    Public Sub ShowTemplateTab()
        If TemplateLoaded = False Then
            TemplateSource = New App.Forms.TemplateStore
            TemplateTab = Me.TabControl1.TabPages.Add(TemplateSource)
            TemplateLoaded = True
        Else
            If CType(TemplateTab, BSCGV.BSTabPage.TabPage).IsDisposed = False Then
                Me.TabControl1.TabPages.SetToTabPackShow(TemplateTab)
            Else
                TemplateSource = New App.Forms.TemplateStore
                TemplateTab = Me.TabControl1.TabPages.Add(TemplateSource)
                Me.TabControl1.TabPages.SetToTabPackShow(TemplateTab)
            End If
        End If
        TabControlList_Add(TemplateTab)
    End Sub

    ''' <summary>
    ''' Appends the page to the navigation list and moves the index to it.
    ''' </summary>
    Private Sub TabControlList_Add(ByVal page As Object)
        If TabControlList Is Nothing Then
            ReDim TabControlList(0)
        Else
            ' ReDim Preserve with the old length as upper bound grows the array by one. With 2
            ' entries it becomes 3, and the new page goes in slot 2. After stepping back with
            ' NavigateTab, this still appends at the end rather than dropping later entries.
            ReDim Preserve TabControlList(TabControlList.Length)
        End If
        TabControlList(TabControlList.Length - 1) = page
        TabControlList_Index = TabControlList.Length - 1
    End Sub

    ''' <summary>
    ''' Moves through the history by a relative offset, such as -1 for back. With 3 entries and
    ''' index 2, offset -1 shows entry 1 and sets the index to 1. An offset that would leave the
    ''' range 0 to Length-1 does nothing.
    ''' </summary>
    Private Sub NavigateTab(ByVal offset As Integer)
        If TabControlList Is Nothing Then
            Return
        End If
        If TabControlList_Index + offset < 0 Or TabControlList_Index + offset > TabControlList.Length - 1 Then
            Return
        End If
        Me.TabControl1.TabPages.SetToTabPackShow(TabControlList(TabControlList_Index + offset))
        TabControlList_Index = TabControlList_Index + offset
    End Sub

    ''' <summary>
    ''' End stops the program at once when the main form begins closing, without raising further
    ''' closing events for other open forms.
    ''' </summary>
    Private Sub MainForm_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        End
    End Sub

    Private Sub 解锁限制UToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles 解锁限制UToolStripMenuItem.Click
        ' Both dialogs are shown modally, so this handler returns only after the chosen one
        ' closes.
        If Not u.LicenseManager.T_IsAvailable Then
            Dim s As New ad.OrderForm
            s.ShowDialog()
        Else
            Dim box As New BSCGV.DBoxTS("", "")
            box.ShowDialog()
        End If
    End Sub

    Private Sub BackgroundWorker1_DoWork(ByVal sender As Object, ByVal e As System.ComponentModel.DoWorkEventArgs) Handles BackgroundWorker1.DoWork
        ' Runs off the UI thread, so the native call does not block the form while it loads. Its
        ' result is only stored here.
        TabControlList_A = HearID32()
    End Sub

    Private Sub BackgroundWorker1_RunWorkerCompleted(ByVal sender As Object, ByVal e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles BackgroundWorker1.RunWorkerCompleted
        Dim s As String
        ' Runs on the UI thread once DoWork ends. The ANSI string is split on '|', so each field
        ' becomes one element of IsAvailableArray; a string "a|b" gives two elements. CheckUnlock
        ' is called only after the array has been replaced.
        ReDim u.LicenseManager.IsAvailableArray(0)
        s = Marshal.PtrToStringAnsi(TabControlList_A)
        u.LicenseManager.IsAvailableArray = s.Split("|"c)
        u.LicenseManager.CheckUnlock()
    End Sub

    Private Sub 关于AToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 关于AToolStripMenuItem1.Click
        Dim about As New App.Dialogs.AboutForm
        about.ShowDialog()
    End Sub

    Private Sub 联系客服QToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 联系客服QToolStripMenuItem1.Click
        Process.Start("")
    End Sub

    Public Sub ShowHelpTab()
        If HelpLoaded = False Then
            ' Builds App.Forms.MainForm as the help page, following the same build, reshow or
            ' rebuild rule as the other Show methods.
            HelpSource = New App.Forms.MainForm
            HelpTab = Me.TabControl1.TabPages.Add(HelpSource)
            HelpLoaded = True
        Else
            If CType(HelpTab, BSCGV.BSTabPage.TabPage).IsDisposed = False Then
                Me.TabControl1.TabPages.SetToTabPackShow(HelpTab)
            Else
                HelpSource = New App.Forms.MainForm
                HelpTab = Me.TabControl1.TabPages.Add(HelpSource)
                Me.TabControl1.TabPages.SetToTabPackShow(HelpTab)
            End If
        End If
        TabControlList_Add(HelpTab)
    End Sub

    ''' <summary>
    ''' Each click adds another history entry, even when the help page is only reshown.
    ''' </summary>
    Private Sub 查看帮助HToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 查看帮助HToolStripMenuItem.Click
        ShowHelpTab()
    End Sub

End Class
End Namespace
