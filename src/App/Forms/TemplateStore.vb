Namespace App.Forms
''' <summary>
''' A plain page; nothing opens it yet (MainForm.ShowTemplateTab has no caller).
''' </summary>
Friend Class TemplateStore
    Inherits System.Windows.Forms.Form

    Public Sub New()
        Me.Text = "模板管理"
    End Sub
End Class
End Namespace
