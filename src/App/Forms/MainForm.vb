Namespace App.Forms
''' <summary>
''' The help page: the three steps of a merge.
''' </summary>
Friend Class MainForm
End Class
End Namespace
