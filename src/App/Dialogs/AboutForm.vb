Namespace App.Dialogs
Friend Class AboutForm
    Private Sub AboutForm_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        Label1.Text = My.Application.Info.Title
        ' Version.ToString() with no count gives every defined part of the assembly version,
        ' joined by dots.
        Label2.Text = "版本 " & My.Application.Info.Version.ToString()
    End Sub
End Class
End Namespace
