Namespace App.Merging
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class MergeForm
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

    '注意: 以下过程是 Windows 窗体设计器所必需的
    '可以使用 Windows 窗体设计器修改它。  
    '不要使用代码编辑器修改它。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.BsButtonEX2 = New BSCGV.BS.CG.WindowUI.BSButtonEX()
        Me.BsButtonEX3 = New BSCGV.BS.CG.WindowUI.BSButtonEX()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.Panel9 = New System.Windows.Forms.Panel()
        Me.BsCheckBox1 = New BSCGV.BS.CG.WindowUI.BSCheckBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Panel8 = New System.Windows.Forms.Panel()
        Me.BsTextBoxEX1 = New BSCGV.BS.CG.WindowUI.BSTextBoxEX()
        Me.BsButtonEX1 = New BSCGV.BS.CG.WindowUI.BSButtonEX()
        Me.BsRadioButton11 = New BSCGV.BS.CG.WindowUI.BSRadioButton()
        Me.BsRadioButton12 = New BSCGV.BS.CG.WindowUI.BSRadioButton()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Panel7 = New System.Windows.Forms.Panel()
        Me.BsRadioButton9 = New BSCGV.BS.CG.WindowUI.BSRadioButton()
        Me.BsRadioButton10 = New BSCGV.BS.CG.WindowUI.BSRadioButton()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Panel6 = New System.Windows.Forms.Panel()
        Me.BsRadioButton7 = New BSCGV.BS.CG.WindowUI.BSRadioButton()
        Me.BsRadioButton8 = New BSCGV.BS.CG.WindowUI.BSRadioButton()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Panel5 = New System.Windows.Forms.Panel()
        Me.BsRadioButton5 = New BSCGV.BS.CG.WindowUI.BSRadioButton()
        Me.BsRadioButton6 = New BSCGV.BS.CG.WindowUI.BSRadioButton()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Panel4 = New System.Windows.Forms.Panel()
        Me.BsRadioButton3 = New BSCGV.BS.CG.WindowUI.BSRadioButton()
        Me.BsRadioButton4 = New BSCGV.BS.CG.WindowUI.BSRadioButton()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.BsRadioButton2 = New BSCGV.BS.CG.WindowUI.BSRadioButton()
        Me.BsRadioButton1 = New BSCGV.BS.CG.WindowUI.BSRadioButton()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.FolderBrowserDialog1 = New System.Windows.Forms.FolderBrowserDialog()
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog()
        Me.Panel1.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.Panel9.SuspendLayout()
        Me.Panel8.SuspendLayout()
        Me.Panel7.SuspendLayout()
        Me.Panel6.SuspendLayout()
        Me.Panel5.SuspendLayout()
        Me.Panel4.SuspendLayout()
        Me.Panel3.SuspendLayout()
        Me.SuspendLayout()
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.BsButtonEX2)
        Me.Panel1.Controls.Add(Me.BsButtonEX3)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel1.Location = New System.Drawing.Point(0, 389)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(800, 61)
        Me.Panel1.TabIndex = 1
        '
        'BsButtonEX2
        '
        Me.BsButtonEX2.BSColorMode = CType(2, BSCGV.BS.CG.WindowUI.BSButtonEX.BSCOLORTYPR)
        Me.BsButtonEX2.BSDefaultControlColorFirst = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.BsButtonEX2.BSDefaultControlColorSecond = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.BsButtonEX2.BSDefaultTxtColor = System.Drawing.Color.FromArgb(CType(CType(95, Byte), Integer), CType(CType(95, Byte), Integer), CType(CType(95, Byte), Integer))
        Me.BsButtonEX2.BSFocusedControlColorFirst = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.BsButtonEX2.BSFocusedControlColorSecond = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.BsButtonEX2.BSFocusedTxtColor = System.Drawing.Color.FromArgb(CType(CType(9, Byte), Integer), CType(CType(109, Byte), Integer), CType(CType(207, Byte), Integer))
        Me.BsButtonEX2.BSGradientAngle = 90.0!
        Me.BsButtonEX2.BSHeightLightControlColorFirst = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.BsButtonEX2.BSHeightLightControlColorSecond = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.BsButtonEX2.BSHeightLightTxtColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.BsButtonEX2.BSLine_DefaultControlColorFirst = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(217, Byte), Integer), CType(CType(217, Byte), Integer))
        Me.BsButtonEX2.BSLine_DefaultControlColorSecond = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(217, Byte), Integer), CType(CType(217, Byte), Integer))
        Me.BsButtonEX2.BSLine_FocusedControlColorFirst = System.Drawing.Color.FromArgb(CType(CType(9, Byte), Integer), CType(CType(109, Byte), Integer), CType(CType(207, Byte), Integer))
        Me.BsButtonEX2.BSLine_FocusedControlColorSecond = System.Drawing.Color.FromArgb(CType(CType(9, Byte), Integer), CType(CType(109, Byte), Integer), CType(CType(207, Byte), Integer))
        Me.BsButtonEX2.BSLine_HeightLightControlColorFirst = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.BsButtonEX2.BSLine_HeightLightControlColorSecond = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.BsButtonEX2.BSOutLineType = CType(0, BSCGV.BS.CG.WindowUI.BSButtonEX.BSLINETYPR)
        Me.BsButtonEX2.BSOutLineWidth = 1.0!
        Me.BsButtonEX2.BSRunDotted = False
        Me.BsButtonEX2.Cursor = System.Windows.Forms.Cursors.Hand
        Me.BsButtonEX2.Image = Nothing
        Me.BsButtonEX2.Location = New System.Drawing.Point(12, 17)
        Me.BsButtonEX2.Name = "BsButtonEX2"
        Me.BsButtonEX2.Size = New System.Drawing.Size(95, 32)
        Me.BsButtonEX2.TabIndex = 4
        Me.BsButtonEX2.Text = "BsButtonEX2"
        Me.BsButtonEX2.UseVisualStyleBackColor = True
        '
        'BsButtonEX3
        '
        Me.BsButtonEX3.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BsButtonEX3.BSColorMode = CType(6, BSCGV.BS.CG.WindowUI.BSButtonEX.BSCOLORTYPR)
        Me.BsButtonEX3.BSDefaultControlColorFirst = System.Drawing.Color.FromArgb(CType(CType(254, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(30, Byte), Integer))
        Me.BsButtonEX3.BSDefaultControlColorSecond = System.Drawing.Color.FromArgb(CType(CType(254, Byte), Integer), CType(CType(139, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.BsButtonEX3.BSDefaultTxtColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.BsButtonEX3.BSFocusedControlColorFirst = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(119, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.BsButtonEX3.BSFocusedControlColorSecond = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(119, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.BsButtonEX3.BSFocusedTxtColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.BsButtonEX3.BSGradientAngle = 90.0!
        Me.BsButtonEX3.BSHeightLightControlColorFirst = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(159, Byte), Integer), CType(CType(20, Byte), Integer))
        Me.BsButtonEX3.BSHeightLightControlColorSecond = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(159, Byte), Integer), CType(CType(20, Byte), Integer))
        Me.BsButtonEX3.BSHeightLightTxtColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.BsButtonEX3.BSLine_DefaultControlColorFirst = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(119, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.BsButtonEX3.BSLine_DefaultControlColorSecond = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(119, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.BsButtonEX3.BSLine_FocusedControlColorFirst = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(119, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.BsButtonEX3.BSLine_FocusedControlColorSecond = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(119, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.BsButtonEX3.BSLine_HeightLightControlColorFirst = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(119, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.BsButtonEX3.BSLine_HeightLightControlColorSecond = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(119, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.BsButtonEX3.BSOutLineType = CType(0, BSCGV.BS.CG.WindowUI.BSButtonEX.BSLINETYPR)
        Me.BsButtonEX3.BSOutLineWidth = 1.0!
        Me.BsButtonEX3.BSRunDotted = False
        Me.BsButtonEX3.Cursor = System.Windows.Forms.Cursors.Hand
        Me.BsButtonEX3.Image = Nothing
        Me.BsButtonEX3.Location = New System.Drawing.Point(693, 17)
        Me.BsButtonEX3.Name = "BsButtonEX3"
        Me.BsButtonEX3.Size = New System.Drawing.Size(95, 32)
        Me.BsButtonEX3.TabIndex = 3
        Me.BsButtonEX3.Text = "BsButtonEX3"
        Me.BsButtonEX3.UseVisualStyleBackColor = True
        '
        'Panel2
        '
        Me.Panel2.BackColor = System.Drawing.Color.White
        Me.Panel2.Controls.Add(Me.Panel9)
        Me.Panel2.Controls.Add(Me.Panel8)
        Me.Panel2.Controls.Add(Me.Panel7)
        Me.Panel2.Controls.Add(Me.Panel6)
        Me.Panel2.Controls.Add(Me.Panel5)
        Me.Panel2.Controls.Add(Me.Panel4)
        Me.Panel2.Controls.Add(Me.Panel3)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel2.Location = New System.Drawing.Point(0, 0)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(800, 389)
        Me.Panel2.TabIndex = 2
        '
        'Panel9
        '
        Me.Panel9.Controls.Add(Me.BsCheckBox1)
        Me.Panel9.Controls.Add(Me.Label7)
        Me.Panel9.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel9.Location = New System.Drawing.Point(0, 294)
        Me.Panel9.Name = "Panel9"
        Me.Panel9.Size = New System.Drawing.Size(800, 49)
        Me.Panel9.TabIndex = 7
        '
        'BsCheckBox1
        '
        Me.BsCheckBox1.AutoSize = True
        Me.BsCheckBox1.BSmcc = System.Drawing.Color.FromArgb(CType(CType(46, Byte), Integer), CType(CType(117, Byte), Integer), CType(CType(35, Byte), Integer))
        Me.BsCheckBox1.Cursor = System.Windows.Forms.Cursors.Hand
        Me.BsCheckBox1.GImage = Nothing
        Me.BsCheckBox1.Location = New System.Drawing.Point(102, 14)
        Me.BsCheckBox1.MinimumSize = New System.Drawing.Size(20, 20)
        Me.BsCheckBox1.Name = "BsCheckBox1"
        Me.BsCheckBox1.Size = New System.Drawing.Size(144, 20)
        Me.BsCheckBox1.TabIndex = 1
        Me.BsCheckBox1.Text = "去掉文件名后缀"
        Me.BsCheckBox1.UseVisualStyleBackColor = True
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(25, 19)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(53, 12)
        Me.Label7.TabIndex = 0
        Me.Label7.Text = "其他设置"
        '
        'Panel8
        '
        Me.Panel8.Controls.Add(Me.BsTextBoxEX1)
        Me.Panel8.Controls.Add(Me.BsButtonEX1)
        Me.Panel8.Controls.Add(Me.BsRadioButton11)
        Me.Panel8.Controls.Add(Me.BsRadioButton12)
        Me.Panel8.Controls.Add(Me.Label6)
        Me.Panel8.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel8.Location = New System.Drawing.Point(0, 245)
        Me.Panel8.Name = "Panel8"
        Me.Panel8.Size = New System.Drawing.Size(800, 49)
        Me.Panel8.TabIndex = 6
        '
        'BsTextBoxEX1
        '
        Me.BsTextBoxEX1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BsTextBoxEX1.BSBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.BsTextBoxEX1.BSCornerRadius = 0
        Me.BsTextBoxEX1.BSFocusedColor = System.Drawing.Color.FromArgb(CType(CType(160, Byte), Integer), CType(CType(30, Byte), Integer), CType(CType(144, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.BsTextBoxEX1.BSFocusedLine = False
        Me.BsTextBoxEX1.BSFont = New System.Drawing.Font("宋体", 9.0!)
        Me.BsTextBoxEX1.BSInputType = CType(7, BSCGV.BS.CG.WindowUI.BSTextBoxEX.EditType)
        Me.BsTextBoxEX1.BSLeftImage = Nothing
        Me.BsTextBoxEX1.BSMargin = 8
        Me.BsTextBoxEX1.BSmErrColor = System.Drawing.Color.FromArgb(CType(CType(140, Byte), Integer), CType(CType(245, Byte), Integer), CType(CType(34, Byte), Integer), CType(CType(45, Byte), Integer))
        Me.BsTextBoxEX1.BSmOutLineColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.BsTextBoxEX1.BSOutLineType = CType(0, BSCGV.BS.CG.WindowUI.BSTextBoxEX.BSLINETYPR)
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
        Me.BsTextBoxEX1.Location = New System.Drawing.Point(281, 9)
        Me.BsTextBoxEX1.Name = "BsTextBoxEX1"
        Me.BsTextBoxEX1.ReadOnly = True
        Me.BsTextBoxEX1.SelectedText = ""
        Me.BsTextBoxEX1.SelectionStart = 0
        Me.BsTextBoxEX1.Size = New System.Drawing.Size(445, 30)
        Me.BsTextBoxEX1.TabIndex = 5
        '
        'BsButtonEX1
        '
        Me.BsButtonEX1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BsButtonEX1.BSColorMode = CType(0, BSCGV.BS.CG.WindowUI.BSButtonEX.BSCOLORTYPR)
        Me.BsButtonEX1.BSDefaultControlColorFirst = System.Drawing.Color.FromArgb(CType(CType(24, Byte), Integer), CType(CType(144, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.BsButtonEX1.BSDefaultControlColorSecond = System.Drawing.Color.FromArgb(CType(CType(24, Byte), Integer), CType(CType(144, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.BsButtonEX1.BSDefaultTxtColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.BsButtonEX1.BSFocusedControlColorFirst = System.Drawing.Color.FromArgb(CType(CType(9, Byte), Integer), CType(CType(109, Byte), Integer), CType(CType(207, Byte), Integer))
        Me.BsButtonEX1.BSFocusedControlColorSecond = System.Drawing.Color.FromArgb(CType(CType(9, Byte), Integer), CType(CType(109, Byte), Integer), CType(CType(207, Byte), Integer))
        Me.BsButtonEX1.BSFocusedTxtColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.BsButtonEX1.BSGradientAngle = 90.0!
        Me.BsButtonEX1.BSHeightLightControlColorFirst = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.BsButtonEX1.BSHeightLightControlColorSecond = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.BsButtonEX1.BSHeightLightTxtColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.BsButtonEX1.BSLine_DefaultControlColorFirst = System.Drawing.Color.FromArgb(CType(CType(24, Byte), Integer), CType(CType(144, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.BsButtonEX1.BSLine_DefaultControlColorSecond = System.Drawing.Color.FromArgb(CType(CType(24, Byte), Integer), CType(CType(144, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.BsButtonEX1.BSLine_FocusedControlColorFirst = System.Drawing.Color.FromArgb(CType(CType(9, Byte), Integer), CType(CType(109, Byte), Integer), CType(CType(207, Byte), Integer))
        Me.BsButtonEX1.BSLine_FocusedControlColorSecond = System.Drawing.Color.FromArgb(CType(CType(9, Byte), Integer), CType(CType(109, Byte), Integer), CType(CType(207, Byte), Integer))
        Me.BsButtonEX1.BSLine_HeightLightControlColorFirst = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.BsButtonEX1.BSLine_HeightLightControlColorSecond = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.BsButtonEX1.BSOutLineType = CType(0, BSCGV.BS.CG.WindowUI.BSButtonEX.BSLINETYPR)
        Me.BsButtonEX1.BSOutLineWidth = 1.0!
        Me.BsButtonEX1.BSRunDotted = False
        Me.BsButtonEX1.Cursor = System.Windows.Forms.Cursors.Hand
        Me.BsButtonEX1.Image = Nothing
        Me.BsButtonEX1.Location = New System.Drawing.Point(732, 10)
        Me.BsButtonEX1.Name = "BsButtonEX1"
        Me.BsButtonEX1.Size = New System.Drawing.Size(56, 28)
        Me.BsButtonEX1.TabIndex = 4
        Me.BsButtonEX1.Text = "浏览"
        Me.BsButtonEX1.UseVisualStyleBackColor = True
        '
        'BsRadioButton11
        '
        Me.BsRadioButton11.AutoSize = True
        Me.BsRadioButton11.BSBorderColor = System.Drawing.Color.FromArgb(CType(CType(24, Byte), Integer), CType(CType(144, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.BsRadioButton11.BSInnerBorderColor = System.Drawing.Color.FromArgb(CType(CType(24, Byte), Integer), CType(CType(144, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.BsRadioButton11.BSOuterBorderColor = System.Drawing.Color.FromArgb(CType(CType(24, Byte), Integer), CType(CType(144, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.BsRadioButton11.Cursor = System.Windows.Forms.Cursors.Hand
        Me.BsRadioButton11.Location = New System.Drawing.Point(207, 14)
        Me.BsRadioButton11.MaxRadius = 8
        Me.BsRadioButton11.MinimumSize = New System.Drawing.Size(22, 22)
        Me.BsRadioButton11.MinRadius = 4
        Me.BsRadioButton11.Name = "BsRadioButton11"
        Me.BsRadioButton11.Size = New System.Drawing.Size(59, 22)
        Me.BsRadioButton11.TabIndex = 3
        Me.BsRadioButton11.Text = "BsRadioButton11"
        Me.BsRadioButton11.UseVisualStyleBackColor = True
        '
        'BsRadioButton12
        '
        Me.BsRadioButton12.AutoSize = True
        Me.BsRadioButton12.BSBorderColor = System.Drawing.Color.FromArgb(CType(CType(24, Byte), Integer), CType(CType(144, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.BsRadioButton12.BSInnerBorderColor = System.Drawing.Color.FromArgb(CType(CType(24, Byte), Integer), CType(CType(144, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.BsRadioButton12.BSOuterBorderColor = System.Drawing.Color.FromArgb(CType(CType(24, Byte), Integer), CType(CType(144, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.BsRadioButton12.Checked = True
        Me.BsRadioButton12.Cursor = System.Windows.Forms.Cursors.Hand
        Me.BsRadioButton12.Location = New System.Drawing.Point(102, 14)
        Me.BsRadioButton12.MaxRadius = 8
        Me.BsRadioButton12.MinimumSize = New System.Drawing.Size(22, 22)
        Me.BsRadioButton12.MinRadius = 4
        Me.BsRadioButton12.Name = "BsRadioButton12"
        Me.BsRadioButton12.Size = New System.Drawing.Size(47, 22)
        Me.BsRadioButton12.TabIndex = 2
        Me.BsRadioButton12.TabStop = True
        Me.BsRadioButton12.Text = "未勾选"
        Me.BsRadioButton12.UseVisualStyleBackColor = True
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(25, 19)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(53, 12)
        Me.Label6.TabIndex = 0
        Me.Label6.Text = "颜色设置"
        '
        'Panel7
        '
        Me.Panel7.Controls.Add(Me.BsRadioButton9)
        Me.Panel7.Controls.Add(Me.BsRadioButton10)
        Me.Panel7.Controls.Add(Me.Label5)
        Me.Panel7.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel7.Location = New System.Drawing.Point(0, 196)
        Me.Panel7.Name = "Panel7"
        Me.Panel7.Size = New System.Drawing.Size(800, 49)
        Me.Panel7.TabIndex = 5
        '
        'BsRadioButton9
        '
        Me.BsRadioButton9.AutoSize = True
        Me.BsRadioButton9.BSBorderColor = System.Drawing.Color.FromArgb(CType(CType(24, Byte), Integer), CType(CType(144, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.BsRadioButton9.BSInnerBorderColor = System.Drawing.Color.FromArgb(CType(CType(24, Byte), Integer), CType(CType(144, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.BsRadioButton9.BSOuterBorderColor = System.Drawing.Color.FromArgb(CType(CType(24, Byte), Integer), CType(CType(144, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.BsRadioButton9.Cursor = System.Windows.Forms.Cursors.Hand
        Me.BsRadioButton9.Location = New System.Drawing.Point(207, 14)
        Me.BsRadioButton9.MaxRadius = 8
        Me.BsRadioButton9.MinimumSize = New System.Drawing.Size(22, 22)
        Me.BsRadioButton9.MinRadius = 4
        Me.BsRadioButton9.Name = "BsRadioButton9"
        Me.BsRadioButton9.Size = New System.Drawing.Size(47, 22)
        Me.BsRadioButton9.TabIndex = 3
        Me.BsRadioButton9.Text = "BsRadioButton9"
        Me.BsRadioButton9.UseVisualStyleBackColor = True
        '
        'BsRadioButton10
        '
        Me.BsRadioButton10.AutoSize = True
        Me.BsRadioButton10.BSBorderColor = System.Drawing.Color.FromArgb(CType(CType(24, Byte), Integer), CType(CType(144, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.BsRadioButton10.BSInnerBorderColor = System.Drawing.Color.FromArgb(CType(CType(24, Byte), Integer), CType(CType(144, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.BsRadioButton10.BSOuterBorderColor = System.Drawing.Color.FromArgb(CType(CType(24, Byte), Integer), CType(CType(144, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.BsRadioButton10.Checked = True
        Me.BsRadioButton10.Cursor = System.Windows.Forms.Cursors.Hand
        Me.BsRadioButton10.Location = New System.Drawing.Point(102, 14)
        Me.BsRadioButton10.MaxRadius = 8
        Me.BsRadioButton10.MinimumSize = New System.Drawing.Size(22, 22)
        Me.BsRadioButton10.MinRadius = 4
        Me.BsRadioButton10.Name = "BsRadioButton10"
        Me.BsRadioButton10.Size = New System.Drawing.Size(53, 22)
        Me.BsRadioButton10.TabIndex = 2
        Me.BsRadioButton10.TabStop = True
        Me.BsRadioButton10.Text = "未勾选"
        Me.BsRadioButton10.UseVisualStyleBackColor = True
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(25, 19)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(53, 12)
        Me.Label5.TabIndex = 0
        Me.Label5.Text = "颜色设置"
        '
        'Panel6
        '
        Me.Panel6.Controls.Add(Me.BsRadioButton7)
        Me.Panel6.Controls.Add(Me.BsRadioButton8)
        Me.Panel6.Controls.Add(Me.Label4)
        Me.Panel6.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel6.Location = New System.Drawing.Point(0, 147)
        Me.Panel6.Name = "Panel6"
        Me.Panel6.Size = New System.Drawing.Size(800, 49)
        Me.Panel6.TabIndex = 4
        '
        'BsRadioButton7
        '
        Me.BsRadioButton7.AutoSize = True
        Me.BsRadioButton7.BSBorderColor = System.Drawing.Color.FromArgb(CType(CType(24, Byte), Integer), CType(CType(144, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.BsRadioButton7.BSInnerBorderColor = System.Drawing.Color.FromArgb(CType(CType(24, Byte), Integer), CType(CType(144, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.BsRadioButton7.BSOuterBorderColor = System.Drawing.Color.FromArgb(CType(CType(24, Byte), Integer), CType(CType(144, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.BsRadioButton7.Cursor = System.Windows.Forms.Cursors.Hand
        Me.BsRadioButton7.Location = New System.Drawing.Point(207, 14)
        Me.BsRadioButton7.MaxRadius = 8
        Me.BsRadioButton7.MinimumSize = New System.Drawing.Size(22, 22)
        Me.BsRadioButton7.MinRadius = 4
        Me.BsRadioButton7.Name = "BsRadioButton7"
        Me.BsRadioButton7.Size = New System.Drawing.Size(59, 22)
        Me.BsRadioButton7.TabIndex = 3
        Me.BsRadioButton7.Text = "BsRadioButton7"
        Me.BsRadioButton7.UseVisualStyleBackColor = True
        '
        'BsRadioButton8
        '
        Me.BsRadioButton8.AutoSize = True
        Me.BsRadioButton8.BSBorderColor = System.Drawing.Color.FromArgb(CType(CType(24, Byte), Integer), CType(CType(144, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.BsRadioButton8.BSInnerBorderColor = System.Drawing.Color.FromArgb(CType(CType(24, Byte), Integer), CType(CType(144, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.BsRadioButton8.BSOuterBorderColor = System.Drawing.Color.FromArgb(CType(CType(24, Byte), Integer), CType(CType(144, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.BsRadioButton8.Checked = True
        Me.BsRadioButton8.Cursor = System.Windows.Forms.Cursors.Hand
        Me.BsRadioButton8.Location = New System.Drawing.Point(102, 14)
        Me.BsRadioButton8.MaxRadius = 8
        Me.BsRadioButton8.MinimumSize = New System.Drawing.Size(22, 22)
        Me.BsRadioButton8.MinRadius = 4
        Me.BsRadioButton8.Name = "BsRadioButton8"
        Me.BsRadioButton8.Size = New System.Drawing.Size(59, 22)
        Me.BsRadioButton8.TabIndex = 2
        Me.BsRadioButton8.TabStop = True
        Me.BsRadioButton8.Text = "未勾选"
        Me.BsRadioButton8.UseVisualStyleBackColor = True
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(25, 19)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(53, 12)
        Me.Label4.TabIndex = 0
        Me.Label4.Text = "颜色设置"
        '
        'Panel5
        '
        Me.Panel5.Controls.Add(Me.BsRadioButton5)
        Me.Panel5.Controls.Add(Me.BsRadioButton6)
        Me.Panel5.Controls.Add(Me.Label3)
        Me.Panel5.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel5.Location = New System.Drawing.Point(0, 98)
        Me.Panel5.Name = "Panel5"
        Me.Panel5.Size = New System.Drawing.Size(800, 49)
        Me.Panel5.TabIndex = 3
        '
        'BsRadioButton5
        '
        Me.BsRadioButton5.AutoSize = True
        Me.BsRadioButton5.BSBorderColor = System.Drawing.Color.FromArgb(CType(CType(24, Byte), Integer), CType(CType(144, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.BsRadioButton5.BSInnerBorderColor = System.Drawing.Color.FromArgb(CType(CType(24, Byte), Integer), CType(CType(144, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.BsRadioButton5.BSOuterBorderColor = System.Drawing.Color.FromArgb(CType(CType(24, Byte), Integer), CType(CType(144, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.BsRadioButton5.Cursor = System.Windows.Forms.Cursors.Hand
        Me.BsRadioButton5.Location = New System.Drawing.Point(207, 14)
        Me.BsRadioButton5.MaxRadius = 8
        Me.BsRadioButton5.MinimumSize = New System.Drawing.Size(22, 22)
        Me.BsRadioButton5.MinRadius = 4
        Me.BsRadioButton5.Name = "BsRadioButton5"
        Me.BsRadioButton5.Size = New System.Drawing.Size(83, 22)
        Me.BsRadioButton5.TabIndex = 3
        Me.BsRadioButton5.Text = "BsRadioButton5"
        Me.BsRadioButton5.UseVisualStyleBackColor = True
        '
        'BsRadioButton6
        '
        Me.BsRadioButton6.AutoSize = True
        Me.BsRadioButton6.BSBorderColor = System.Drawing.Color.FromArgb(CType(CType(24, Byte), Integer), CType(CType(144, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.BsRadioButton6.BSInnerBorderColor = System.Drawing.Color.FromArgb(CType(CType(24, Byte), Integer), CType(CType(144, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.BsRadioButton6.BSOuterBorderColor = System.Drawing.Color.FromArgb(CType(CType(24, Byte), Integer), CType(CType(144, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.BsRadioButton6.Checked = True
        Me.BsRadioButton6.Cursor = System.Windows.Forms.Cursors.Hand
        Me.BsRadioButton6.Location = New System.Drawing.Point(102, 14)
        Me.BsRadioButton6.MaxRadius = 8
        Me.BsRadioButton6.MinimumSize = New System.Drawing.Size(22, 22)
        Me.BsRadioButton6.MinRadius = 4
        Me.BsRadioButton6.Name = "BsRadioButton6"
        Me.BsRadioButton6.Size = New System.Drawing.Size(83, 22)
        Me.BsRadioButton6.TabIndex = 2
        Me.BsRadioButton6.TabStop = True
        Me.BsRadioButton6.Text = "未勾选"
        Me.BsRadioButton6.UseVisualStyleBackColor = True
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(25, 19)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(53, 12)
        Me.Label3.TabIndex = 0
        Me.Label3.Text = "颜色设置"
        '
        'Panel4
        '
        Me.Panel4.Controls.Add(Me.BsRadioButton3)
        Me.Panel4.Controls.Add(Me.BsRadioButton4)
        Me.Panel4.Controls.Add(Me.Label2)
        Me.Panel4.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel4.Location = New System.Drawing.Point(0, 49)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(800, 49)
        Me.Panel4.TabIndex = 2
        '
        'BsRadioButton3
        '
        Me.BsRadioButton3.AutoSize = True
        Me.BsRadioButton3.BSBorderColor = System.Drawing.Color.FromArgb(CType(CType(24, Byte), Integer), CType(CType(144, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.BsRadioButton3.BSInnerBorderColor = System.Drawing.Color.FromArgb(CType(CType(24, Byte), Integer), CType(CType(144, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.BsRadioButton3.BSOuterBorderColor = System.Drawing.Color.FromArgb(CType(CType(24, Byte), Integer), CType(CType(144, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.BsRadioButton3.Cursor = System.Windows.Forms.Cursors.Hand
        Me.BsRadioButton3.Location = New System.Drawing.Point(207, 14)
        Me.BsRadioButton3.MaxRadius = 8
        Me.BsRadioButton3.MinimumSize = New System.Drawing.Size(22, 22)
        Me.BsRadioButton3.MinRadius = 4
        Me.BsRadioButton3.Name = "BsRadioButton3"
        Me.BsRadioButton3.Size = New System.Drawing.Size(83, 22)
        Me.BsRadioButton3.TabIndex = 3
        Me.BsRadioButton3.Text = "BsRadioButton3"
        Me.BsRadioButton3.UseVisualStyleBackColor = True
        '
        'BsRadioButton4
        '
        Me.BsRadioButton4.AutoSize = True
        Me.BsRadioButton4.BSBorderColor = System.Drawing.Color.FromArgb(CType(CType(24, Byte), Integer), CType(CType(144, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.BsRadioButton4.BSInnerBorderColor = System.Drawing.Color.FromArgb(CType(CType(24, Byte), Integer), CType(CType(144, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.BsRadioButton4.BSOuterBorderColor = System.Drawing.Color.FromArgb(CType(CType(24, Byte), Integer), CType(CType(144, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.BsRadioButton4.Checked = True
        Me.BsRadioButton4.Cursor = System.Windows.Forms.Cursors.Hand
        Me.BsRadioButton4.Location = New System.Drawing.Point(102, 14)
        Me.BsRadioButton4.MaxRadius = 8
        Me.BsRadioButton4.MinimumSize = New System.Drawing.Size(22, 22)
        Me.BsRadioButton4.MinRadius = 4
        Me.BsRadioButton4.Name = "BsRadioButton4"
        Me.BsRadioButton4.Size = New System.Drawing.Size(83, 22)
        Me.BsRadioButton4.TabIndex = 2
        Me.BsRadioButton4.TabStop = True
        Me.BsRadioButton4.Text = "未勾选"
        Me.BsRadioButton4.UseVisualStyleBackColor = True
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(25, 19)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(53, 12)
        Me.Label2.TabIndex = 0
        Me.Label2.Text = "颜色设置"
        '
        'Panel3
        '
        Me.Panel3.Controls.Add(Me.BsRadioButton2)
        Me.Panel3.Controls.Add(Me.BsRadioButton1)
        Me.Panel3.Controls.Add(Me.Label1)
        Me.Panel3.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel3.Location = New System.Drawing.Point(0, 0)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(800, 49)
        Me.Panel3.TabIndex = 1
        '
        'BsRadioButton2
        '
        Me.BsRadioButton2.AutoSize = True
        Me.BsRadioButton2.BSBorderColor = System.Drawing.Color.FromArgb(CType(CType(24, Byte), Integer), CType(CType(144, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.BsRadioButton2.BSInnerBorderColor = System.Drawing.Color.FromArgb(CType(CType(24, Byte), Integer), CType(CType(144, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.BsRadioButton2.BSOuterBorderColor = System.Drawing.Color.FromArgb(CType(CType(24, Byte), Integer), CType(CType(144, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.BsRadioButton2.Cursor = System.Windows.Forms.Cursors.Hand
        Me.BsRadioButton2.Enabled = False
        Me.BsRadioButton2.Location = New System.Drawing.Point(207, 14)
        Me.BsRadioButton2.MaxRadius = 8
        Me.BsRadioButton2.MinimumSize = New System.Drawing.Size(22, 22)
        Me.BsRadioButton2.MinRadius = 4
        Me.BsRadioButton2.Name = "BsRadioButton2"
        Me.BsRadioButton2.Size = New System.Drawing.Size(71, 22)
        Me.BsRadioButton2.TabIndex = 3
        Me.BsRadioButton2.Text = "BsRadioButton2"
        Me.BsRadioButton2.UseVisualStyleBackColor = True
        Me.BsRadioButton2.Visible = False
        '
        'BsRadioButton1
        '
        Me.BsRadioButton1.AutoSize = True
        Me.BsRadioButton1.BSBorderColor = System.Drawing.Color.FromArgb(CType(CType(24, Byte), Integer), CType(CType(144, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.BsRadioButton1.BSInnerBorderColor = System.Drawing.Color.FromArgb(CType(CType(24, Byte), Integer), CType(CType(144, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.BsRadioButton1.BSOuterBorderColor = System.Drawing.Color.FromArgb(CType(CType(24, Byte), Integer), CType(CType(144, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.BsRadioButton1.Checked = True
        Me.BsRadioButton1.Cursor = System.Windows.Forms.Cursors.Hand
        Me.BsRadioButton1.Location = New System.Drawing.Point(102, 14)
        Me.BsRadioButton1.MaxRadius = 8
        Me.BsRadioButton1.MinimumSize = New System.Drawing.Size(22, 22)
        Me.BsRadioButton1.MinRadius = 4
        Me.BsRadioButton1.Name = "BsRadioButton1"
        Me.BsRadioButton1.Size = New System.Drawing.Size(71, 22)
        Me.BsRadioButton1.TabIndex = 2
        Me.BsRadioButton1.TabStop = True
        Me.BsRadioButton1.Text = "未勾选"
        Me.BsRadioButton1.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(25, 19)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(53, 12)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "颜色设置"
        '
        'OpenFileDialog1
        '
        Me.OpenFileDialog1.FileName = "OpenFileDialog1"
        '
        'MergeForm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(800, 450)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.Panel1)
        Me.Name = "组合窗体3"
        Me.Text = "组合窗体3"
        Me.Panel1.ResumeLayout(False)
        Me.Panel2.ResumeLayout(False)
        Me.Panel9.ResumeLayout(False)
        Me.Panel9.PerformLayout()
        Me.Panel8.ResumeLayout(False)
        Me.Panel8.PerformLayout()
        Me.Panel7.ResumeLayout(False)
        Me.Panel7.PerformLayout()
        Me.Panel6.ResumeLayout(False)
        Me.Panel6.PerformLayout()
        Me.Panel5.ResumeLayout(False)
        Me.Panel5.PerformLayout()
        Me.Panel4.ResumeLayout(False)
        Me.Panel4.PerformLayout()
        Me.Panel3.ResumeLayout(False)
        Me.Panel3.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents BsButtonEX3 As BSCGV.BS.CG.WindowUI.BSButtonEX
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents BsRadioButton2 As BSCGV.BS.CG.WindowUI.BSRadioButton
    Friend WithEvents BsRadioButton1 As BSCGV.BS.CG.WindowUI.BSRadioButton
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Panel4 As System.Windows.Forms.Panel
    Friend WithEvents BsRadioButton3 As BSCGV.BS.CG.WindowUI.BSRadioButton
    Friend WithEvents BsRadioButton4 As BSCGV.BS.CG.WindowUI.BSRadioButton
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Panel5 As System.Windows.Forms.Panel
    Friend WithEvents BsRadioButton5 As BSCGV.BS.CG.WindowUI.BSRadioButton
    Friend WithEvents BsRadioButton6 As BSCGV.BS.CG.WindowUI.BSRadioButton
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Panel6 As System.Windows.Forms.Panel
    Friend WithEvents BsRadioButton7 As BSCGV.BS.CG.WindowUI.BSRadioButton
    Friend WithEvents BsRadioButton8 As BSCGV.BS.CG.WindowUI.BSRadioButton
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Panel7 As System.Windows.Forms.Panel
    Friend WithEvents BsRadioButton9 As BSCGV.BS.CG.WindowUI.BSRadioButton
    Friend WithEvents BsRadioButton10 As BSCGV.BS.CG.WindowUI.BSRadioButton
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Panel8 As System.Windows.Forms.Panel
    Friend WithEvents BsRadioButton11 As BSCGV.BS.CG.WindowUI.BSRadioButton
    Friend WithEvents BsRadioButton12 As BSCGV.BS.CG.WindowUI.BSRadioButton
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents FolderBrowserDialog1 As System.Windows.Forms.FolderBrowserDialog
    Friend WithEvents OpenFileDialog1 As System.Windows.Forms.OpenFileDialog
    Friend WithEvents BsButtonEX1 As BSCGV.BS.CG.WindowUI.BSButtonEX
    Friend WithEvents BsTextBoxEX1 As BSCGV.BS.CG.WindowUI.BSTextBoxEX
    Friend WithEvents Panel9 As System.Windows.Forms.Panel
    Friend WithEvents BsCheckBox1 As BSCGV.BS.CG.WindowUI.BSCheckBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents BsButtonEX2 As BSCGV.BS.CG.WindowUI.BSButtonEX
End Class
End Namespace
