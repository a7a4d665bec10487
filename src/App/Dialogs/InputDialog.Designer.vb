Namespace App.Dialogs
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class InputDialog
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
        Me.BsButtonEX1 = New BSCGV.BS.CG.WindowUI.BSButtonEX()
        Me.BsButtonEX2 = New BSCGV.BS.CG.WindowUI.BSButtonEX()
        Me.BsTextBoxEX1 = New BSCGV.BS.CG.WindowUI.BSTextBoxEX()
        Me.SuspendLayout()
        '
        'BsButtonEX1
        '
        Me.BsButtonEX1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BsButtonEX1.BSColorMode = CType(6, BSCGV.BS.CG.WindowUI.BSButtonEX.BSCOLORTYPR)
        Me.BsButtonEX1.BSDefaultControlColorFirst = System.Drawing.Color.FromArgb(CType(CType(254, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(30, Byte), Integer))
        Me.BsButtonEX1.BSDefaultControlColorSecond = System.Drawing.Color.FromArgb(CType(CType(254, Byte), Integer), CType(CType(139, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.BsButtonEX1.BSDefaultTxtColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.BsButtonEX1.BSFocusedControlColorFirst = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(119, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.BsButtonEX1.BSFocusedControlColorSecond = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(119, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.BsButtonEX1.BSFocusedTxtColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.BsButtonEX1.BSGradientAngle = 90.0!
        Me.BsButtonEX1.BSHeightLightControlColorFirst = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(159, Byte), Integer), CType(CType(20, Byte), Integer))
        Me.BsButtonEX1.BSHeightLightControlColorSecond = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(159, Byte), Integer), CType(CType(20, Byte), Integer))
        Me.BsButtonEX1.BSHeightLightTxtColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.BsButtonEX1.BSLine_DefaultControlColorFirst = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(119, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.BsButtonEX1.BSLine_DefaultControlColorSecond = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(119, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.BsButtonEX1.BSLine_FocusedControlColorFirst = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(119, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.BsButtonEX1.BSLine_FocusedControlColorSecond = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(119, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.BsButtonEX1.BSLine_HeightLightControlColorFirst = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(119, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.BsButtonEX1.BSLine_HeightLightControlColorSecond = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(119, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.BsButtonEX1.BSOutLineType = CType(0, BSCGV.BS.CG.WindowUI.BSButtonEX.BSLINETYPR)
        Me.BsButtonEX1.BSOutLineWidth = 1.0!
        Me.BsButtonEX1.BSRunDotted = False
        Me.BsButtonEX1.Cursor = System.Windows.Forms.Cursors.Hand
        Me.BsButtonEX1.Image = Nothing
        Me.BsButtonEX1.Location = New System.Drawing.Point(349, 158)
        Me.BsButtonEX1.Name = "BsButtonEX1"
        Me.BsButtonEX1.Size = New System.Drawing.Size(100, 32)
        Me.BsButtonEX1.TabIndex = 1
        Me.BsButtonEX1.Text = "确定"
        Me.BsButtonEX1.UseVisualStyleBackColor = True
        '
        'BsButtonEX2
        '
        Me.BsButtonEX2.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BsButtonEX2.BSColorMode = CType(7, BSCGV.BS.CG.WindowUI.BSButtonEX.BSCOLORTYPR)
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
        Me.BsButtonEX2.BSOutLineType = CType(0, BSCGV.BS.CG.WindowUI.BSButtonEX.BSLINETYPR)
        Me.BsButtonEX2.BSOutLineWidth = 1.0!
        Me.BsButtonEX2.BSRunDotted = False
        Me.BsButtonEX2.Cursor = System.Windows.Forms.Cursors.Hand
        Me.BsButtonEX2.Image = Nothing
        Me.BsButtonEX2.Location = New System.Drawing.Point(258, 158)
        Me.BsButtonEX2.Name = "BsButtonEX2"
        Me.BsButtonEX2.Size = New System.Drawing.Size(85, 32)
        Me.BsButtonEX2.TabIndex = 2
        Me.BsButtonEX2.Text = "取消"
        Me.BsButtonEX2.UseVisualStyleBackColor = True
        '
        'BsTextBoxEX1
        '
        Me.BsTextBoxEX1.BSBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.BsTextBoxEX1.BSCornerRadius = 0
        Me.BsTextBoxEX1.BSFocusedColor = System.Drawing.Color.FromArgb(CType(CType(160, Byte), Integer), CType(CType(30, Byte), Integer), CType(CType(144, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.BsTextBoxEX1.BSFocusedLine = False
        Me.BsTextBoxEX1.BSFont = New System.Drawing.Font("宋体", 9.0!)
        Me.BsTextBoxEX1.BSInputType = CType(7, BSCGV.BS.CG.WindowUI.BSTextBoxEX.EditType)
        Me.BsTextBoxEX1.BSLeftImage = Nothing
        Me.BsTextBoxEX1.BSLeftImageSize = New System.Drawing.Size(20, 20)
        Me.BsTextBoxEX1.BSMargin = 8
        Me.BsTextBoxEX1.BSmErrColor = System.Drawing.Color.FromArgb(CType(CType(140, Byte), Integer), CType(CType(245, Byte), Integer), CType(CType(34, Byte), Integer), CType(CType(45, Byte), Integer))
        Me.BsTextBoxEX1.BSmOutLineColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.BsTextBoxEX1.BSMultiline = True
        Me.BsTextBoxEX1.BSOutLineType = CType(0, BSCGV.BS.CG.WindowUI.BSTextBoxEX.BSLINETYPR)
        Me.BsTextBoxEX1.BSOutLineWidth = 1
        Me.BsTextBoxEX1.BSPasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.BsTextBoxEX1.BSRegexOnfoo = False
        Me.BsTextBoxEX1.BSRegexTxt = Nothing
        Me.BsTextBoxEX1.BSRegexTxtTooltip = Nothing
        Me.BsTextBoxEX1.BSRightImage = Nothing
        Me.BsTextBoxEX1.BSRunDotted = False
        Me.BsTextBoxEX1.BSScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.BsTextBoxEX1.BSText = ""
        Me.BsTextBoxEX1.BSTooltip = ""
        Me.BsTextBoxEX1.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.BsTextBoxEX1.Location = New System.Drawing.Point(12, 22)
        Me.BsTextBoxEX1.Name = "BsTextBoxEX1"
        Me.BsTextBoxEX1.SelectedText = ""
        Me.BsTextBoxEX1.SelectionStart = 0
        Me.BsTextBoxEX1.Size = New System.Drawing.Size(434, 118)
        Me.BsTextBoxEX1.TabIndex = 0
        '
        'InputDialog
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.ClientSize = New System.Drawing.Size(458, 205)
        Me.Controls.Add(Me.BsTextBoxEX1)
        Me.Controls.Add(Me.BsButtonEX2)
        Me.Controls.Add(Me.BsButtonEX1)
        Me.DoubleBuffered = True
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.HelpButton = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "InputDialog"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "InputDialog"
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents BsButtonEX1 As BSCGV.BS.CG.WindowUI.BSButtonEX
    Friend WithEvents BsButtonEX2 As BSCGV.BS.CG.WindowUI.BSButtonEX
    Friend WithEvents BsTextBoxEX1 As BSCGV.BS.CG.WindowUI.BSTextBoxEX
End Class
End Namespace
