Namespace App.Forms
''' <summary>
''' A plain page; nothing opens it yet (MainForm.ShowFilterTab has no caller).
''' </summary>
Friend Class FilterSet
    Inherits System.Windows.Forms.Form

    Public Sub New()
        Me.Text = "筛选设置"
    End Sub
End Class
End Namespace
