Namespace BarcodeApp
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class BarcodeForm
    Inherits System.Windows.Forms.Form

    ' Form 重写 Dispose，以清理组件列表。
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing Then

                If Not (components Is Nothing) Then

                    components.Dispose()

                End If

            End If
        Finally
            MyBase.Dispose(disposing)
        End Try

    End Sub

    'Windows 窗体设计器所必需的
    Private components As System.ComponentModel.IContainer


    '注意:  以下过程是 Windows 窗体设计器所必需的
    '可以在 Windows 窗体设计器中修改它。  
    '不要使用代码编辑器修改它。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.txtImg = New System.Windows.Forms.PictureBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.Panel1 = New System.Windows.Forms.Panel()
        CType(Me.txtImg, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        Me.txtImg.BackColor = Color.White
        Me.txtImg.Cursor = System.Windows.Forms.Cursors.Hand
        Me.txtImg.Location = New System.Drawing.Point(79, 34)
        Me.txtImg.Margin = New Padding(2)
        Me.txtImg.Name = "txtImg"
        Me.txtImg.Size = New System.Drawing.Size(145, 145)
        Me.txtImg.TabIndex = 19
        Me.txtImg.TabStop = False
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("微软雅黑", 10.5!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label2.ForeColor = Color.FromArgb(64, 64, 64)
        Me.Label2.Location = New System.Drawing.Point(118, 208)
        Me.Label2.Margin = New Padding(2, 0, 2, 0)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(107, 19)
        Me.Label2.TabIndex = 21
        Me.Label2.Text = "微信扫码支付"
        Me.Timer1.Interval = 2000
        Me.Panel1.BackgroundImage = ExcelTableMerge.Resources.ResourceStrings.GetThirdBitmap()
        Me.Panel1.BackgroundImageLayout = ImageLayout.Stretch
        Me.Panel1.Location = New System.Drawing.Point(79, 202)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(32, 31)
        Me.Panel1.TabIndex = 22
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(250, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(309, 260)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.txtImg)
        Me.DoubleBuffered = True
        Me.FormBorderStyle = FormBorderStyle.FixedSingle
        Me.HelpButton = True
        Me.Margin = New Padding(2)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "订单支付"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "订单支付"
        CType(Me.txtImg, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents txtImg As System.Windows.Forms.PictureBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
End Class
End Namespace
