' Stand-in for the BSCGV UI library's message boxes: a title, a message and an OK button.
' DBoxTS is the notice box, DBoxOK the success box and DBoxERR the error box.
Namespace BSCGV
    Public Class DBoxTS
        Inherits Form

        Public ReadOnly MessageLabel As New Label()

        Public Sub New(ByVal title As String, ByVal message As String)
            Dim okButton As New Button() With {.Text = "确定", .DialogResult = DialogResult.OK, .Dock = DockStyle.Bottom, .Height = 32}
            MessageLabel.Text = message
            MessageLabel.Dock = DockStyle.Fill
            MessageLabel.Padding = New Padding(12)
            Text = title
            ClientSize = New Size(320, 140)
            FormBorderStyle = FormBorderStyle.FixedDialog
            MaximizeBox = False
            MinimizeBox = False
            ShowInTaskbar = False
            StartPosition = FormStartPosition.CenterParent
            Controls.Add(MessageLabel)
            Controls.Add(okButton)
            AcceptButton = okButton
            ChangeStyle(Me)
        End Sub
    End Class

    Public Class DBoxOK
        Inherits DBoxTS

        Public Sub New(ByVal title As String, ByVal message As String)
            MyBase.New(title, message)
            MessageLabel.ForeColor = Color.DarkGreen
        End Sub
    End Class

    Public Class DBoxERR
        Inherits DBoxTS

        Public Sub New(ByVal title As String, ByVal message As String)
            MyBase.New(title, message)
            MessageLabel.ForeColor = Color.DarkRed
        End Sub
    End Class
End Namespace
