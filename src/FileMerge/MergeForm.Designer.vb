Namespace FileMerge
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
        Me.BsButtonEX1 = New BSCGV.BS.CG.WindowUI.BSButtonEX()
        Me.BsButtonEX2 = New BSCGV.BS.CG.WindowUI.BSButtonEX()
        Me.BsTextBoxEX1 = New BSCGV.BS.CG.WindowUI.BSTextBoxEX()
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.BsButtonEX1)
        Me.Panel1.Controls.Add(Me.BsButtonEX2)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel1.Location = New System.Drawing.Point(0, 389)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(800, 61)
        Me.Panel1.TabIndex = 1
        '
        'BsButtonEX1
        '
        Me.BsButtonEX1.Cursor = System.Windows.Forms.Cursors.Hand
        Me.BsButtonEX1.Location = New System.Drawing.Point(12, 17)
        Me.BsButtonEX1.Name = "BsButtonEX1"
        Me.BsButtonEX1.Size = New System.Drawing.Size(95, 32)
        Me.BsButtonEX1.TabIndex = 1
        Me.BsButtonEX1.Text = "上一步"
        Me.BsButtonEX1.UseVisualStyleBackColor = True
        '
        'BsButtonEX2
        '
        Me.BsButtonEX2.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BsButtonEX2.BSDefaultControlColorFirst = System.Drawing.Color.FromArgb(CType(CType(254, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(30, Byte), Integer))
        Me.BsButtonEX2.BSDefaultTxtColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.BsButtonEX2.Cursor = System.Windows.Forms.Cursors.Hand
        Me.BsButtonEX2.Location = New System.Drawing.Point(693, 17)
        Me.BsButtonEX2.Name = "BsButtonEX2"
        Me.BsButtonEX2.Size = New System.Drawing.Size(95, 32)
        Me.BsButtonEX2.TabIndex = 2
        Me.BsButtonEX2.Text = "开始合并"
        Me.BsButtonEX2.UseVisualStyleBackColor = True
        '
        'BsTextBoxEX1
        '
        Me.BsTextBoxEX1.BSMultiline = True
        Me.BsTextBoxEX1.BSScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.BsTextBoxEX1.BSBackColor = System.Drawing.Color.White
        Me.BsTextBoxEX1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.BsTextBoxEX1.Location = New System.Drawing.Point(0, 0)
        Me.BsTextBoxEX1.Name = "BsTextBoxEX1"
        Me.BsTextBoxEX1.ReadOnly = True
        Me.BsTextBoxEX1.Size = New System.Drawing.Size(800, 389)
        Me.BsTextBoxEX1.TabIndex = 0
        '
        'MergeForm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(800, 450)
        Me.Controls.Add(Me.BsTextBoxEX1)
        Me.Controls.Add(Me.Panel1)
        Me.Name = "MergeForm"
        Me.Text = "开始合并"
        Me.Panel1.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents BsButtonEX1 As BSCGV.BS.CG.WindowUI.BSButtonEX
    Friend WithEvents BsButtonEX2 As BSCGV.BS.CG.WindowUI.BSButtonEX
    Friend WithEvents BsTextBoxEX1 As BSCGV.BS.CG.WindowUI.BSTextBoxEX
End Class
End Namespace
