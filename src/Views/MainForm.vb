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

    Public JobSource As Object
    Public ActiveTab As Object
    Public Loaded As Boolean
    Public PageSource As Object
    Public PendingTab As Object
    Public Refreshed As Boolean
    Public CacheSource As Object
    Public CachedTab As Object
    Public CacheLoaded As Boolean
    Public FilterSource As Object
    Public FilteredTab As Object
    Public FilterApplied As Boolean
    Public TemplateSource As Object
    Public TemplateTab As Object
    Public TemplateApplied As Boolean
    Private TabControlList() As Object
    Private TabControlList_Index As Integer = -1
    Private TabControlList_A As IntPtr
    Public OptionSource As Object
    Public OptionsTab As Object
    Public OptionsApplied As Boolean

    <DllImport("QueryInformation32.dll", EntryPoint:="HearID32", ExactSpelling:=True, CharSet:=CharSet.Ansi, SetLastError:=True)> _
    Private Shared Function HearID32() As IntPtr
    End Function

    Sub New()
        ' 该调用是 Windows 窗体设计器所必需的。
        InitializeComponent()
    End Sub

    ''' <summary>
    ''' All pages are added in this order, so the file list page is added last. The licence read
    ''' starts only after the pages exist.
    ''' </summary>
    Private Sub DataEXCELManage_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load
        ShowCachedTab()
        ShowPendingTab()
        InitializeTabs()
        BackgroundWorker1.RunWorkerAsync()
    End Sub

    ''' <summary>
    ''' InitializeTabs must have run first, or JobSource is Nothing and the call fails.
    ''' </summary>
    Public Function GetJobList() As List(Of FileEntry)
        Return CType(JobSource, FileListTool.MainForm).GetFileEntries()
    End Function

    ''' <summary>
    ''' ShowPendingTab must have run first, so that PageSource holds the merging form.
    ''' </summary>
    Public Function GetPageSource() As MailMerge.MailMergeJob
        Return CType(PageSource, App.Merging.MergeForm).BuildExportSettings()
    End Function

    ''' <summary>
    ''' Loaded is set only when the page is first built. Once it is True, ActiveTab holds a page. If
    ''' the user closed that page, it is disposed, so a fresh form is built instead of showing a
    ''' dead one.
    ''' </summary>
    Public Sub InitializeTabs()
        If Loaded = False Then
            JobSource = New FileListTool.MainForm
            ActiveTab = Me.TabControl1.TabPages.Add(JobSource)
            Loaded = True
        Else
            If CType(ActiveTab, BSCGV.BSTabPage.TabPage).IsDisposed = False Then
                Me.TabControl1.TabPages.SetToTabPackShow(ActiveTab)
            Else
                JobSource = New FileListTool.MainForm
                ActiveTab = Me.TabControl1.TabPages.Add(JobSource)
                Me.TabControl1.TabPages.SetToTabPackShow(ActiveTab)
            End If
        End If
        ' Each call adds the page to the navigation list, even when the page was already open.
        TabControlList_Add(ActiveTab)
    End Sub

    ''' <summary>
    ''' Same pattern as InitializeTabs, with Refreshed and PendingTab.
    ''' </summary>
    Public Sub ShowPendingTab()
        If Refreshed = False Then
            PageSource = New App.Merging.MergeForm
            PendingTab = Me.TabControl1.TabPages.Add(PageSource)
            Refreshed = True
        Else
            If CType(PendingTab, BSCGV.BSTabPage.TabPage).IsDisposed = False Then
                Me.TabControl1.TabPages.SetToTabPackShow(PendingTab)
            Else
                PageSource = New App.Merging.MergeForm
                PendingTab = Me.TabControl1.TabPages.Add(PageSource)
                Me.TabControl1.TabPages.SetToTabPackShow(PendingTab)
            End If
        End If
        TabControlList_Add(PendingTab)
    End Sub

    Public Sub ShowCachedTab()
        If CacheLoaded = False Then
            CacheSource = New FileMerge.MergeForm
            CachedTab = Me.TabControl1.TabPages.Add(CacheSource)
            CacheLoaded = True
        Else
            If CType(CachedTab, BSCGV.BSTabPage.TabPage).IsDisposed = False Then
                Me.TabControl1.TabPages.SetToTabPackShow(CachedTab)
            Else
                CacheSource = New FileMerge.MergeForm
                CachedTab = Me.TabControl1.TabPages.Add(CacheSource)
                Me.TabControl1.TabPages.SetToTabPackShow(CachedTab)
            End If
        End If
        TabControlList_Add(CachedTab)
    End Sub

    Public Sub ShowFilteredTab()
        If FilterApplied = False Then
            FilterSource = New z.FilterSet
            FilteredTab = Me.TabControl1.TabPages.Add(FilterSource)
            FilterApplied = True
        Else
            If CType(FilteredTab, BSCGV.BSTabPage.TabPage).IsDisposed = False Then
                Me.TabControl1.TabPages.SetToTabPackShow(FilteredTab)
            Else
                FilterSource = New z.FilterSet
                FilteredTab = Me.TabControl1.TabPages.Add(FilterSource)
                Me.TabControl1.TabPages.SetToTabPackShow(FilteredTab)
            End If
        End If
        TabControlList_Add(FilteredTab)
    End Sub

    Public Sub ShowTemplateTab()
        If TemplateApplied = False Then
            TemplateSource = New aa.TemplateStore
            TemplateTab = Me.TabControl1.TabPages.Add(TemplateSource)
            TemplateApplied = True
        Else
            If CType(TemplateTab, BSCGV.BSTabPage.TabPage).IsDisposed = False Then
                Me.TabControl1.TabPages.SetToTabPackShow(TemplateTab)
            Else
                TemplateSource = New aa.TemplateStore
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
            ReDim Preserve TabControlList(TabControlList.Length)
        End If
        TabControlList(TabControlList.Length - 1) = page
        TabControlList_Index = TabControlList.Length - 1
    End Sub

    ''' <summary>
    ''' offset moves within the list of visited pages. A move past either end is ignored and leaves
    ''' the index unchanged.
    ''' </summary>
    Private Sub NavigateTab(ByVal offset As Integer)
        If TabControlList Is Nothing Then
            Return
        End If
        If TabControlList_Index + offset < 0 Or TabControlList_Index + offset > TabControlList.Length - 1 Then
            Return
        End If
        Me.TabControl1.TabPages.SetToTabPackShow(TabControlList(TabControlList_Index + offset))
        ' The index moves only after the page is shown.
        TabControlList_Index = TabControlList_Index + offset
    End Sub

    ''' <summary>
    ''' End stops the whole process at once, so no other close handling runs after this point.
    ''' </summary>
    Private Sub MainForm_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        End
    End Sub

    Private Sub 解锁限制UToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles 解锁限制UToolStripMenuItem.Click
        ' The order form opens only while T_IsAvailable is False.
        If Not u.LicenseManager.T_IsAvailable Then
            Dim s As New ad.OrderForm
            s.ShowDialog()
        Else
            Dim box As New BSCGV.DBoxTS("", "")
            box.ShowDialog()
        End If
    End Sub

    ''' <summary>
    ''' Runs on the worker thread, so the native call cannot hold up the window. Only the raw
    ''' pointer is stored here; it is read in RunWorkerCompleted, which WinForms runs back on the UI
    ''' thread.
    ''' </summary>
    Private Sub BackgroundWorker1_DoWork(ByVal sender As Object, ByVal e As System.ComponentModel.DoWorkEventArgs) Handles BackgroundWorker1.DoWork
        TabControlList_A = HearID32()
    End Sub

    Private Sub BackgroundWorker1_RunWorkerCompleted(ByVal sender As Object, ByVal e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles BackgroundWorker1.RunWorkerCompleted
        Dim s As String
        ReDim u.LicenseManager.IsAvailableArray(0)
        ' If DoWork threw, this handler still runs with TabControlList_A at IntPtr.Zero.
        ' PtrToStringAnsi then returns Nothing, and Split fails.
        s = Marshal.PtrToStringAnsi(TabControlList_A)
        ' The native string is a "|"-separated list; each field becomes one array element in
        ' order, e.g. "a|b" gives {"a", "b"}.
        u.LicenseManager.IsAvailableArray = s.Split("|"c)
        u.LicenseManager.CheckUnlock()
    End Sub

    Private Sub 关于AToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 关于AToolStripMenuItem1.Click
        Dim T As New ac.AboutForm
        T.ShowDialog()
    End Sub

    Private Sub 联系客服QToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 联系客服QToolStripMenuItem1.Click
        Process.Start("")
    End Sub

    Public Sub ShowOptions()
        If OptionsApplied = False Then
            OptionSource = New App.Forms.MainForm
            OptionsTab = Me.TabControl1.TabPages.Add(OptionSource)
            OptionsApplied = True
        Else
            If CType(OptionsTab, BSCGV.BSTabPage.TabPage).IsDisposed = False Then
                Me.TabControl1.TabPages.SetToTabPackShow(OptionsTab)
            Else
                OptionSource = New App.Forms.MainForm
                OptionsTab = Me.TabControl1.TabPages.Add(OptionSource)
                Me.TabControl1.TabPages.SetToTabPackShow(OptionsTab)
            End If
        End If
        TabControlList_Add(OptionsTab)
    End Sub

    Private Sub 查看帮助HToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 查看帮助HToolStripMenuItem.Click
        ShowOptions()
    End Sub

End Class
End Namespace
