Imports ah

Namespace ad
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class OrderForm
    Inherits System.Windows.Forms.Form

    'Form 重写 Dispose，以清理组件列表。
    <System.Diagnostics.DebuggerNonUserCode()>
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

    '注意:  以下过程是 Windows 窗体设计器所必需的
    '可以使用 Windows 窗体设计器修改它。
    '不要使用代码编辑器修改它。
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Me.BsPanel1 = New BSCGV.BS.CG.WindowUI.BSPanel
        Me.BsButton1 = New BSCGV.BS.CG.WindowUI.BSButton
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.WebBrowser1 = New System.Windows.Forms.WebBrowser
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.BackgroundWorker2 = New System.ComponentModel.BackgroundWorker
        Me.Timer2 = New System.Windows.Forms.Timer(Me.components)
        Me.Label1 = New System.Windows.Forms.Label
        Me.BsTextBoxEX1 = New BSCGV.BS.CG.WindowUI.BSTextBoxEX
        Me.Label6 = New System.Windows.Forms.Label
        Me.Label7 = New System.Windows.Forms.Label
        Me.BsButtonEX1 = New BSCGV.BS.CG.WindowUI.BSButtonEX
        Me.BsButtonEX2 = New BSCGV.BS.CG.WindowUI.BSButtonEX
        Me.LinkLabel1 = New System.Windows.Forms.LinkLabel
        Me.BsPanel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'BsPanel1
        '
        Me.BsPanel1.BorderColor = System.Drawing.Color.FromArgb(CType(CType(24, Byte), Integer), CType(CType(144, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.BsPanel1.BorderWidth = 0
        Me.BsPanel1.BSFrameButton = True
        Me.BsPanel1.BSFrameLeft = True
        Me.BsPanel1.BSFrameRight = True
        Me.BsPanel1.BSFrameTop = True
        Me.BsPanel1.BSIcoImage = Nothing
        Me.BsPanel1.BSIcoSize = New System.Drawing.Size(16, 16)
        Me.BsPanel1.BSSegmentingLineColor = System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer))
        Me.BsPanel1.BSText = ""
        Me.BsPanel1.BSTextColor = System.Drawing.Color.FromArgb(CType(CType(102, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(102, Byte), Integer))
        Me.BsPanel1.BSTextFont = New System.Drawing.Font(StringTable.cnk(10358), 10.0!, System.Drawing.FontStyle.Bold)
        Me.BsPanel1.BSTopLineColor = System.Drawing.Color.FromArgb(CType(CType(65, Byte), Integer), CType(CType(132, Byte), Integer), CType(CType(188, Byte), Integer))
        Me.BsPanel1.BSTopLineHeight = 1
        Me.BsPanel1.BSTopLinewidth = 7
        Me.BsPanel1.Controls.Add(Me.BsButton1)
        Me.BsPanel1.Controls.Add(Me.Label4)
        Me.BsPanel1.Controls.Add(Me.Label3)
        Me.BsPanel1.Controls.Add(Me.Label2)
        Me.BsPanel1.CornerRadius = 1
        Me.BsPanel1.Location = New System.Drawing.Point(23, 36)
        Me.BsPanel1.Name = StringTable.cnk(10370)
        Me.BsPanel1.Size = New System.Drawing.Size(236, 280)
        Me.BsPanel1.TabIndex = 0
        '
        'BsButton1
        '
        Me.BsButton1.BSColorMode = BSCGV.BS.CG.WindowUI.BSButton.BSCOLORTYPR.DefaultControlColor
        Me.BsButton1.BSDefaultControlColor = System.Drawing.Color.FromArgb(CType(CType(65, Byte), Integer), CType(CType(132, Byte), Integer), CType(CType(188, Byte), Integer))
        Me.BsButton1.BSDefaultTxtColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.BsButton1.BSFocusedControlColor = System.Drawing.Color.FromArgb(CType(CType(25, Byte), Integer), CType(CType(112, Byte), Integer), CType(CType(168, Byte), Integer))
        Me.BsButton1.BSFocusedTxtColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.BsButton1.BSHeightLightControlColor = System.Drawing.Color.FromArgb(CType(CType(85, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(208, Byte), Integer))
        Me.BsButton1.BSHeightLightTxtColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.BsButton1.BSLine_DefaultControlColor = System.Drawing.Color.FromArgb(CType(CType(25, Byte), Integer), CType(CType(112, Byte), Integer), CType(CType(168, Byte), Integer))
        Me.BsButton1.BSLine_FocusedControlColor = System.Drawing.Color.FromArgb(CType(CType(25, Byte), Integer), CType(CType(112, Byte), Integer), CType(CType(168, Byte), Integer))
        Me.BsButton1.BSLine_HeightLightControlColor = System.Drawing.Color.FromArgb(CType(CType(25, Byte), Integer), CType(CType(112, Byte), Integer), CType(CType(168, Byte), Integer))
        Me.BsButton1.CornerRadius = 20
        Me.BsButton1.Cursor = System.Windows.Forms.Cursors.Hand
        Me.BsButton1.Enabled = False
        Me.BsButton1.Font = New System.Drawing.Font(StringTable.cnk(10358), 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.BsButton1.Image = Nothing
        Me.BsButton1.Location = New System.Drawing.Point(26, 195)
        Me.BsButton1.Name = StringTable.cnk(10466)
        Me.BsButton1.Size = New System.Drawing.Size(187, 42)
        Me.BsButton1.TabIndex = 6
        Me.BsButton1.Text = StringTable.cnk(10884)
        Me.BsButton1.UseVisualStyleBackColor = True
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font(StringTable.cnk(10358), 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label4.Location = New System.Drawing.Point(148, 114)
        Me.Label4.Name = StringTable.cnk(324)
        Me.Label4.Size = New System.Drawing.Size(39, 25)
        Me.Label4.TabIndex = 3
        Me.Label4.Text = StringTable.cnk(10896)
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font(StringTable.cnk(10358), 45.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label3.Location = New System.Drawing.Point(59, 71)
        Me.Label3.Name = StringTable.cnk(214)
        Me.Label3.Size = New System.Drawing.Size(71, 80)
        Me.Label3.TabIndex = 2
        Me.Label3.Text = StringTable.cnk(3220)
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font(StringTable.cnk(10358), 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label2.Location = New System.Drawing.Point(41, 114)
        Me.Label2.Name = StringTable.cnk(158)
        Me.Label2.Size = New System.Drawing.Size(23, 25)
        Me.Label2.TabIndex = 1
        Me.Label2.Text = StringTable.cnk(10906)
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        '
        'WebBrowser1
        '
        Me.WebBrowser1.Location = New System.Drawing.Point(12, -8)
        Me.WebBrowser1.MinimumSize = New System.Drawing.Size(20, 20)
        Me.WebBrowser1.Name = StringTable.cnk(10912)
        Me.WebBrowser1.Size = New System.Drawing.Size(92, 56)
        Me.WebBrowser1.TabIndex = 10
        Me.WebBrowser1.Url = New System.Uri("http://www.selvatra.com/trading/webcode.php", System.UriKind.Absolute)
        Me.WebBrowser1.Visible = False
        '
        'BackgroundWorker2
        '
        Me.BackgroundWorker2.WorkerReportsProgress = True
        Me.BackgroundWorker2.WorkerSupportsCancellation = True
        '
        'Timer2
        '
        Me.Timer2.Interval = 500
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(280, 36)
        Me.Label1.Name = StringTable.cnk(130)
        Me.Label1.Size = New System.Drawing.Size(41, 12)
        Me.Label1.TabIndex = 11
        Me.Label1.Text = StringTable.cnk(2842)
        '
        'BsTextBoxEX1
        '
        Me.BsTextBoxEX1.BSBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.BsTextBoxEX1.BSCornerRadius = 0
        Me.BsTextBoxEX1.BSFocusedColor = System.Drawing.Color.FromArgb(CType(CType(160, Byte), Integer), CType(CType(30, Byte), Integer), CType(CType(144, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.BsTextBoxEX1.BSFocusedLine = False
        Me.BsTextBoxEX1.BSFont = New System.Drawing.Font(StringTable.cnk(122), 9.0!)
        Me.BsTextBoxEX1.BSInputType = BSCGV.BS.CG.WindowUI.BSTextBoxEX.EditType.Normal
        Me.BsTextBoxEX1.BSLeftImage = Nothing
        Me.BsTextBoxEX1.BSMargin = 8
        Me.BsTextBoxEX1.BSmErrColor = System.Drawing.Color.FromArgb(CType(CType(140, Byte), Integer), CType(CType(245, Byte), Integer), CType(CType(34, Byte), Integer), CType(CType(45, Byte), Integer))
        Me.BsTextBoxEX1.BSmOutLineColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.BsTextBoxEX1.BSOutLineType = BSCGV.BS.CG.WindowUI.BSTextBoxEX.BSLINETYPR.LShape
        Me.BsTextBoxEX1.BSOutLineWidth = 1
        Me.BsTextBoxEX1.BSPasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.BsTextBoxEX1.BSRegexOnfoo = False
        Me.BsTextBoxEX1.BSRegexTxt = Nothing
        Me.BsTextBoxEX1.BSRegexTxtTooltip = Nothing
        Me.BsTextBoxEX1.BSRightImage = Nothing
        Me.BsTextBoxEX1.BSRunDotted = False
        Me.BsTextBoxEX1.BSText = ""
        Me.BsTextBoxEX1.BSTooltip = ""
        Me.BsTextBoxEX1.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.BsTextBoxEX1.Location = New System.Drawing.Point(282, 67)
        Me.BsTextBoxEX1.Name = StringTable.cnk(8512)
        Me.BsTextBoxEX1.ReadOnly = True
        Me.BsTextBoxEX1.SelectedText = ""
        Me.BsTextBoxEX1.SelectionStart = 0
        Me.BsTextBoxEX1.Size = New System.Drawing.Size(276, 30)
        Me.BsTextBoxEX1.TabIndex = 12
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font(StringTable.cnk(122), 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label6.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label6.Location = New System.Drawing.Point(278, 118)
        Me.Label6.Name = StringTable.cnk(498)
        Me.Label6.Size = New System.Drawing.Size(98, 21)
        Me.Label6.TabIndex = 13
        Me.Label6.Text = StringTable.cnk(10938)
        '
        'Label7
        '
        Me.Label7.AutoEllipsis = True
        Me.Label7.Location = New System.Drawing.Point(280, 160)
        Me.Label7.Name = StringTable.cnk(624)
        Me.Label7.Size = New System.Drawing.Size(276, 69)
        Me.Label7.TabIndex = 14
        Me.Label7.Text = StringTable.cnk(10950)
        '
        'BsButtonEX1
        '
        Me.BsButtonEX1.BSColorMode = BSCGV.BS.CG.WindowUI.BSButtonEX.BSCOLORTYPR.None
        Me.BsButtonEX1.BSDefaultControlColorFirst = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.BsButtonEX1.BSDefaultControlColorSecond = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.BsButtonEX1.BSDefaultTxtColor = System.Drawing.Color.FromArgb(CType(CType(95, Byte), Integer), CType(CType(95, Byte), Integer), CType(CType(95, Byte), Integer))
        Me.BsButtonEX1.BSFocusedControlColorFirst = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.BsButtonEX1.BSFocusedControlColorSecond = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.BsButtonEX1.BSFocusedTxtColor = System.Drawing.Color.FromArgb(CType(CType(9, Byte), Integer), CType(CType(109, Byte), Integer), CType(CType(207, Byte), Integer))
        Me.BsButtonEX1.BSGradientAngle = 90.0!
        Me.BsButtonEX1.BSHeightLightControlColorFirst = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.BsButtonEX1.BSHeightLightControlColorSecond = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.BsButtonEX1.BSHeightLightTxtColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.BsButtonEX1.BSLine_DefaultControlColorFirst = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(217, Byte), Integer), CType(CType(217, Byte), Integer))
        Me.BsButtonEX1.BSLine_DefaultControlColorSecond = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(217, Byte), Integer), CType(CType(217, Byte), Integer))
        Me.BsButtonEX1.BSLine_FocusedControlColorFirst = System.Drawing.Color.FromArgb(CType(CType(9, Byte), Integer), CType(CType(109, Byte), Integer), CType(CType(207, Byte), Integer))
        Me.BsButtonEX1.BSLine_FocusedControlColorSecond = System.Drawing.Color.FromArgb(CType(CType(9, Byte), Integer), CType(CType(109, Byte), Integer), CType(CType(207, Byte), Integer))
        Me.BsButtonEX1.BSLine_HeightLightControlColorFirst = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.BsButtonEX1.BSLine_HeightLightControlColorSecond = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.BsButtonEX1.BSOutLineType = BSCGV.BS.CG.WindowUI.BSButtonEX.BSLINETYPR.Rectangle
        Me.BsButtonEX1.BSOutLineWidth = 1.0!
        Me.BsButtonEX1.BSRunDotted = False
        Me.BsButtonEX1.Cursor = System.Windows.Forms.Cursors.Hand
        Me.BsButtonEX1.Image = Nothing
        Me.BsButtonEX1.Location = New System.Drawing.Point(456, 233)
        Me.BsButtonEX1.Name = StringTable.cnk(7590)
        Me.BsButtonEX1.Size = New System.Drawing.Size(100, 28)
        Me.BsButtonEX1.TabIndex = 15
        Me.BsButtonEX1.Text = StringTable.cnk(11072)
        Me.BsButtonEX1.UseVisualStyleBackColor = True
        '
        'BsButtonEX2
        '
        Me.BsButtonEX2.BSColorMode = BSCGV.BS.CG.WindowUI.BSButtonEX.BSCOLORTYPR.DefaultControlColor
        Me.BsButtonEX2.BSDefaultControlColorFirst = System.Drawing.Color.FromArgb(CType(CType(65, Byte), Integer), CType(CType(132, Byte), Integer), CType(CType(188, Byte), Integer))
        Me.BsButtonEX2.BSDefaultControlColorSecond = System.Drawing.Color.FromArgb(CType(CType(65, Byte), Integer), CType(CType(132, Byte), Integer), CType(CType(188, Byte), Integer))
        Me.BsButtonEX2.BSDefaultTxtColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.BsButtonEX2.BSFocusedControlColorFirst = System.Drawing.Color.FromArgb(CType(CType(25, Byte), Integer), CType(CType(112, Byte), Integer), CType(CType(168, Byte), Integer))
        Me.BsButtonEX2.BSFocusedControlColorSecond = System.Drawing.Color.FromArgb(CType(CType(25, Byte), Integer), CType(CType(112, Byte), Integer), CType(CType(168, Byte), Integer))
        Me.BsButtonEX2.BSFocusedTxtColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.BsButtonEX2.BSGradientAngle = 90.0!
        Me.BsButtonEX2.BSHeightLightControlColorFirst = System.Drawing.Color.FromArgb(CType(CType(85, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(208, Byte), Integer))
        Me.BsButtonEX2.BSHeightLightControlColorSecond = System.Drawing.Color.FromArgb(CType(CType(85, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(208, Byte), Integer))
        Me.BsButtonEX2.BSHeightLightTxtColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.BsButtonEX2.BSLine_DefaultControlColorFirst = System.Drawing.Color.FromArgb(CType(CType(25, Byte), Integer), CType(CType(112, Byte), Integer), CType(CType(168, Byte), Integer))
        Me.BsButtonEX2.BSLine_DefaultControlColorSecond = System.Drawing.Color.FromArgb(CType(CType(25, Byte), Integer), CType(CType(112, Byte), Integer), CType(CType(168, Byte), Integer))
        Me.BsButtonEX2.BSLine_FocusedControlColorFirst = System.Drawing.Color.FromArgb(CType(CType(25, Byte), Integer), CType(CType(112, Byte), Integer), CType(CType(168, Byte), Integer))
        Me.BsButtonEX2.BSLine_FocusedControlColorSecond = System.Drawing.Color.FromArgb(CType(CType(25, Byte), Integer), CType(CType(112, Byte), Integer), CType(CType(168, Byte), Integer))
        Me.BsButtonEX2.BSLine_HeightLightControlColorFirst = System.Drawing.Color.FromArgb(CType(CType(25, Byte), Integer), CType(CType(112, Byte), Integer), CType(CType(168, Byte), Integer))
        Me.BsButtonEX2.BSLine_HeightLightControlColorSecond = System.Drawing.Color.FromArgb(CType(CType(25, Byte), Integer), CType(CType(112, Byte), Integer), CType(CType(168, Byte), Integer))
        Me.BsButtonEX2.BSOutLineType = BSCGV.BS.CG.WindowUI.BSButtonEX.BSLINETYPR.Rectangle
        Me.BsButtonEX2.BSOutLineWidth = 1.0!
        Me.BsButtonEX2.BSRunDotted = False
        Me.BsButtonEX2.Cursor = System.Windows.Forms.Cursors.Hand
        Me.BsButtonEX2.Image = Nothing
        Me.BsButtonEX2.Location = New System.Drawing.Point(456, 276)
        Me.BsButtonEX2.Name = StringTable.cnk(7550)
        Me.BsButtonEX2.Size = New System.Drawing.Size(100, 28)
        Me.BsButtonEX2.TabIndex = 16
        Me.BsButtonEX2.Text = StringTable.cnk(11084)
        Me.BsButtonEX2.UseVisualStyleBackColor = True
        '
        'LinkLabel1
        '
        Me.LinkLabel1.AutoSize = True
        Me.LinkLabel1.Location = New System.Drawing.Point(280, 240)
        Me.LinkLabel1.Name = StringTable.cnk(7782)
        Me.LinkLabel1.Size = New System.Drawing.Size(101, 12)
        Me.LinkLabel1.TabIndex = 17
        Me.LinkLabel1.TabStop = True
        Me.LinkLabel1.Text = StringTable.cnk(11098)
        '
        'OrderForm
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(584, 347)
        Me.Controls.Add(Me.WebBrowser1)
        Me.Controls.Add(Me.LinkLabel1)
        Me.Controls.Add(Me.BsButtonEX2)
        Me.Controls.Add(Me.BsButtonEX1)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.BsTextBoxEX1)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.BsPanel1)
        Me.DoubleBuffered = True
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.HelpButton = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = StringTable.cnk(11130)
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = StringTable.cnk(11130)
        Me.BsPanel1.ResumeLayout(False)
        Me.BsPanel1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents BsPanel1 As BSCGV.BS.CG.WindowUI.BSPanel
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents BsButton1 As BSCGV.BS.CG.WindowUI.BSButton
    Friend WithEvents WebBrowser1 As System.Windows.Forms.WebBrowser
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents BackgroundWorker2 As System.ComponentModel.BackgroundWorker
    Friend WithEvents Timer2 As System.Windows.Forms.Timer
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents BsTextBoxEX1 As BSCGV.BS.CG.WindowUI.BSTextBoxEX
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents BsButtonEX1 As BSCGV.BS.CG.WindowUI.BSButtonEX
    Friend WithEvents BsButtonEX2 As BSCGV.BS.CG.WindowUI.BSButtonEX
    Friend WithEvents LinkLabel1 As System.Windows.Forms.LinkLabel
End Class
End Namespace
