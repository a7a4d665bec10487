Namespace FileListTool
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

    '注意: 以下过程是 Windows 窗体设计器所必需的
    '可以使用 Windows 窗体设计器修改它。  
    '不要使用代码编辑器修改它。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.BsButtonEX1 = New BSCGV.BS.CG.WindowUI.BSButtonEX()
        Me.BsButtonEX2 = New BSCGV.BS.CG.WindowUI.BSButtonEX()
        Me.BsButtonEX3 = New BSCGV.BS.CG.WindowUI.BSButtonEX()
        Me.BsButtonEX4 = New BSCGV.BS.CG.WindowUI.BSButtonEX()
        Me.DataGridView1 = New System.Windows.Forms.DataGridView()
        Me.Column1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column3 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column4 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog()
        Me.Panel1.SuspendLayout()
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.BsButtonEX1)
        Me.Panel1.Controls.Add(Me.BsButtonEX2)
        Me.Panel1.Controls.Add(Me.BsButtonEX3)
        Me.Panel1.Controls.Add(Me.BsButtonEX4)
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
        Me.BsButtonEX1.Text = "添加文件"
        Me.BsButtonEX1.UseVisualStyleBackColor = True
        '
        'BsButtonEX2
        '
        Me.BsButtonEX2.Cursor = System.Windows.Forms.Cursors.Hand
        Me.BsButtonEX2.Location = New System.Drawing.Point(113, 17)
        Me.BsButtonEX2.Name = "BsButtonEX2"
        Me.BsButtonEX2.Size = New System.Drawing.Size(95, 32)
        Me.BsButtonEX2.TabIndex = 2
        Me.BsButtonEX2.Text = "移除"
        Me.BsButtonEX2.UseVisualStyleBackColor = True
        '
        'BsButtonEX3
        '
        Me.BsButtonEX3.Cursor = System.Windows.Forms.Cursors.Hand
        Me.BsButtonEX3.Location = New System.Drawing.Point(214, 17)
        Me.BsButtonEX3.Name = "BsButtonEX3"
        Me.BsButtonEX3.Size = New System.Drawing.Size(95, 32)
        Me.BsButtonEX3.TabIndex = 3
        Me.BsButtonEX3.Text = "清空"
        Me.BsButtonEX3.UseVisualStyleBackColor = True
        '
        'BsButtonEX4
        '
        Me.BsButtonEX4.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BsButtonEX4.BSDefaultControlColorFirst = System.Drawing.Color.FromArgb(CType(CType(254, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(30, Byte), Integer))
        Me.BsButtonEX4.BSDefaultTxtColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.BsButtonEX4.Cursor = System.Windows.Forms.Cursors.Hand
        Me.BsButtonEX4.Location = New System.Drawing.Point(693, 17)
        Me.BsButtonEX4.Name = "BsButtonEX4"
        Me.BsButtonEX4.Size = New System.Drawing.Size(95, 32)
        Me.BsButtonEX4.TabIndex = 4
        Me.BsButtonEX4.Text = "下一步"
        Me.BsButtonEX4.UseVisualStyleBackColor = True
        '
        'DataGridView1
        '
        Me.DataGridView1.AllowUserToAddRows = False
        Me.DataGridView1.AllowUserToDeleteRows = False
        Me.DataGridView1.BackgroundColor = System.Drawing.Color.White
        Me.DataGridView1.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Column1, Me.Column2, Me.Column3, Me.Column4})
        Me.DataGridView1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.DataGridView1.Location = New System.Drawing.Point(0, 0)
        Me.DataGridView1.MultiSelect = False
        Me.DataGridView1.Name = "DataGridView1"
        Me.DataGridView1.ReadOnly = True
        Me.DataGridView1.RowHeadersVisible = False
        Me.DataGridView1.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.DataGridView1.Size = New System.Drawing.Size(800, 389)
        Me.DataGridView1.TabIndex = 0
        '
        'Column1
        '
        Me.Column1.HeaderText = "ID"
        Me.Column1.Name = "Column1"
        Me.Column1.Width = 50
        '
        'Column2
        '
        Me.Column2.HeaderText = "文件名称"
        Me.Column2.Name = "Column2"
        Me.Column2.Width = 180
        '
        'Column3
        '
        Me.Column3.HeaderText = "文件路径"
        Me.Column3.Name = "Column3"
        Me.Column3.Width = 440
        '
        'Column4
        '
        Me.Column4.HeaderText = "文件大小"
        Me.Column4.Name = "Column4"
        Me.Column4.Width = 110
        '
        'OpenFileDialog1
        '
        Me.OpenFileDialog1.Filter = "Excel文件|*.xls;*.xlsx"
        Me.OpenFileDialog1.Multiselect = True
        '
        'MainForm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(800, 450)
        Me.Controls.Add(Me.DataGridView1)
        Me.Controls.Add(Me.Panel1)
        Me.Name = "MainForm"
        Me.Text = "文件列表"
        Me.Panel1.ResumeLayout(False)
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents BsButtonEX1 As BSCGV.BS.CG.WindowUI.BSButtonEX
    Friend WithEvents BsButtonEX2 As BSCGV.BS.CG.WindowUI.BSButtonEX
    Friend WithEvents BsButtonEX3 As BSCGV.BS.CG.WindowUI.BSButtonEX
    Friend WithEvents BsButtonEX4 As BSCGV.BS.CG.WindowUI.BSButtonEX
    Friend WithEvents DataGridView1 As System.Windows.Forms.DataGridView
    Friend WithEvents Column1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column3 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column4 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents OpenFileDialog1 As System.Windows.Forms.OpenFileDialog
End Class
End Namespace
