Namespace Views
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class MainForm
    Inherits System.Windows.Forms.Form

    'Form 重写 Dispose，以清理组件列表。
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Windows 窗体设计器所必需的
    Private components As System.ComponentModel.IContainer

    '注意: 以下过程为 Windows 窗体设计器所必需的
    '可以使用 Windows 窗体设计器修改它。  
    '不要使用代码编辑器修改它。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(MainForm))
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip()
        Me.关于AToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.查看帮助HToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.联系客服QToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.解锁限制UToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.StatusStrip1 = New System.Windows.Forms.StatusStrip()
        Me.ToolStripStatusLabel1 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip()
        Me.TabControl1 = New BSCGV.BSTabPage.TabControl()
        Me.BackgroundWorker1 = New System.ComponentModel.BackgroundWorker()
        Me.MenuStrip1.SuspendLayout()
        Me.StatusStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'MenuStrip1
        '
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.关于AToolStripMenuItem1, Me.查看帮助HToolStripMenuItem, Me.联系客服QToolStripMenuItem1, Me.解锁限制UToolStripMenuItem})
        Me.MenuStrip1.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.Size = New System.Drawing.Size(854, 25)
        Me.MenuStrip1.TabIndex = 0
        Me.MenuStrip1.Text = "MenuStrip1"
        '
        '关于AToolStripMenuItem1
        '
        Me.关于AToolStripMenuItem1.Name = "关于AToolStripMenuItem1"
        Me.关于AToolStripMenuItem1.Size = New System.Drawing.Size(60, 21)
        Me.关于AToolStripMenuItem1.Text = "关于(&A)"
        '
        '查看帮助HToolStripMenuItem
        '
        Me.查看帮助HToolStripMenuItem.Name = "查看帮助HToolStripMenuItem"
        Me.查看帮助HToolStripMenuItem.Size = New System.Drawing.Size(85, 21)
        Me.查看帮助HToolStripMenuItem.Text = "查看帮助(&H)"
        '
        '联系客服QToolStripMenuItem1
        '
        Me.联系客服QToolStripMenuItem1.Name = "联系客服QToolStripMenuItem1"
        Me.联系客服QToolStripMenuItem1.Size = New System.Drawing.Size(86, 21)
        Me.联系客服QToolStripMenuItem1.Text = "联系客服(&Q)"
        '
        '解锁限制UToolStripMenuItem
        '
        Me.解锁限制UToolStripMenuItem.Name = "解锁限制UToolStripMenuItem"
        Me.解锁限制UToolStripMenuItem.Size = New System.Drawing.Size(85, 21)
        Me.解锁限制UToolStripMenuItem.Text = "解锁限制"
        '
        'StatusStrip1
        '
        Me.StatusStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripStatusLabel1})
        Me.StatusStrip1.Location = New System.Drawing.Point(0, 493)
        Me.StatusStrip1.Name = "StatusStrip1"
        Me.StatusStrip1.Size = New System.Drawing.Size(854, 22)
        Me.StatusStrip1.TabIndex = 2
        Me.StatusStrip1.Text = "StatusStrip1"
        '
        'ToolStripStatusLabel1
        '
        Me.ToolStripStatusLabel1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.ToolStripStatusLabel1.Name = "ToolStripStatusLabel1"
        Me.ToolStripStatusLabel1.Size = New System.Drawing.Size(380, 17)
        Me.ToolStripStatusLabel1.Text = "ToolStripLabel1"
        '
        'ToolStrip1
        '
        Me.ToolStrip1.AutoSize = False
        Me.ToolStrip1.Location = New System.Drawing.Point(0, 25)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.Size = New System.Drawing.Size(854, 16)
        Me.ToolStrip1.TabIndex = 4
        Me.ToolStrip1.Text = "ToolStrip1"
        '
        'TabControl1
        '
        Me.TabControl1.BackColor = System.Drawing.Color.Transparent
        Me.TabControl1.BackHighColor = System.Drawing.Color.Transparent
        Me.TabControl1.BackLowColor = System.Drawing.Color.White
        Me.TabControl1.BorderColor = System.Drawing.Color.FromArgb(CType(CType(141, Byte), Integer), CType(CType(178, Byte), Integer), CType(CType(227, Byte), Integer))
        Me.TabControl1.BorderColorDisabled = System.Drawing.Color.FromArgb(CType(CType(141, Byte), Integer), CType(CType(178, Byte), Integer), CType(CType(227, Byte), Integer))
        Me.TabControl1.CloseButtonVisible = True
        Me.TabControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TabControl1.KeyCloseEnabled = False
        Me.TabControl1.KeyTabEnabled = False
        Me.TabControl1.Location = New System.Drawing.Point(0, 41)
        Me.TabControl1.MenuRenderer = Nothing
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.Size = New System.Drawing.Size(854, 452)
        Me.TabControl1.SmoothingMode = System.Drawing.Drawing2D.SmoothingMode.HighQuality
        Me.TabControl1.TabBackHighColor = System.Drawing.Color.White
        Me.TabControl1.TabBackHighColorDisabled = System.Drawing.Color.White
        Me.TabControl1.TabBackLowColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.TabControl1.TabBackLowColorDisabled = System.Drawing.Color.FromArgb(CType(CType(191, Byte), Integer), CType(CType(219, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.TabControl1.TabBorderEnhanced = True
        Me.TabControl1.TabCloseButtonImage = Nothing
        Me.TabControl1.TabCloseButtonImageDisabled = Nothing
        Me.TabControl1.TabCloseButtonImageHot = Nothing
        Me.TabControl1.TabCloseButtonSize = New System.Drawing.Size(14, 14)
        Me.TabControl1.TabCloseButtonVisible = False
        Me.TabControl1.TabGlassGradient = True
        Me.TabControl1.TabHeight = 25
        Me.TabControl1.TabIconSize = New System.Drawing.Size(0, 0)
        Me.TabControl1.TabIndex = 5
        Me.TabControl1.TabLeftOffset = 1
        Me.TabControl1.TabMinimumWidth = 80
        Me.TabControl1.TabOffset = -8
        Me.TabControl1.TabPadLeft = 20
        Me.TabControl1.TabTop = 1
        Me.TabControl1.TopSeparator = False
        '
        'BackgroundWorker1
        '
        Me.BackgroundWorker1.WorkerReportsProgress = True
        Me.BackgroundWorker1.WorkerSupportsCancellation = True
        '
        'MainForm
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.ClientSize = New System.Drawing.Size(854, 515)
        Me.Controls.Add(Me.TabControl1)
        Me.Controls.Add(Me.ToolStrip1)
        Me.Controls.Add(Me.StatusStrip1)
        Me.Controls.Add(Me.MenuStrip1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.HelpButton = True
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.MainMenuStrip = Me.MenuStrip1
        Me.MaximizeBox = False
        Me.Name = "MainForm"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Excel表格合并工具"
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        Me.StatusStrip1.ResumeLayout(False)
        Me.StatusStrip1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents MenuStrip1 As System.Windows.Forms.MenuStrip
    Friend WithEvents StatusStrip1 As System.Windows.Forms.StatusStrip
    Friend WithEvents ToolStrip1 As System.Windows.Forms.ToolStrip
    Friend WithEvents TabControl1 As BSCGV.BSTabPage.TabControl
    Friend WithEvents 关于AToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 查看帮助HToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 联系客服QToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 解锁限制UToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents BackgroundWorker1 As System.ComponentModel.BackgroundWorker
    Friend WithEvents ToolStripStatusLabel1 As System.Windows.Forms.ToolStripStatusLabel
End Class
End Namespace
