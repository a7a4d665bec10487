' Stand-in for the BSCGV UI library (not served by any registry): MD5 text, INI file and
' registry storage, and the library's form style.
Imports System.IO
Imports System.Security.Cryptography
Imports System.Text
Imports Microsoft.Win32

Namespace BSCGV
    Public NotInheritable Class BSMD5
        ''' <summary>MD5 of the text's UTF-8 bytes, as lower-case hex.</summary>
        Public Shared Function Getstrmd5(ByVal text As String) As String
            Using md5 As MD5 = MD5.Create()
                Dim hash As Byte() = md5.ComputeHash(Encoding.UTF8.GetBytes(text))
                Return String.Concat(Array.ConvertAll(hash, Function(b) b.ToString("x2")))
            End Using
        End Function
    End Class

    ''' <summary>The INI file lies beside the program; the code also goes to the user's registry.</summary>
    Public NotInheritable Class BSini
        Public Shared ReadOnly Property IniPath As String
            Get
                Return Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "config.ini")
            End Get
        End Property

        Public Shared Sub WriteINI(ByVal section As String, ByVal key As String, ByVal value As String)
            Dim lines As New List(Of String)
            If File.Exists(IniPath) Then lines.AddRange(File.ReadAllLines(IniPath, Encoding.UTF8))
            Dim sectionAt As Integer = lines.IndexOf("[" & section & "]")
            If sectionAt < 0 Then
                lines.Add("[" & section & "]")
                sectionAt = lines.Count - 1
            End If
            ' The key's line in the section, or the end of the section when the key is new.
            Dim i As Integer = sectionAt + 1
            Do While i < lines.Count AndAlso Not lines(i).StartsWith("[") AndAlso Not lines(i).StartsWith(key & "=")
                i += 1
            Loop
            If i < lines.Count AndAlso lines(i).StartsWith(key & "=") Then
                lines(i) = key & "=" & value
            Else
                lines.Insert(i, key & "=" & value)
            End If
            File.WriteAllLines(IniPath, lines, Encoding.UTF8)
        End Sub

        ''' <summary>The stored value, or "" when the file, section or key is missing.</summary>
        Public Shared Function ReadINI(ByVal section As String, ByVal key As String) As String
            If Not File.Exists(IniPath) Then Return ""
            Dim inSection As Boolean = False
            For Each line As String In File.ReadAllLines(IniPath, Encoding.UTF8)
                If line.StartsWith("[") Then
                    inSection = (line = "[" & section & "]")
                ElseIf inSection AndAlso line.StartsWith(key & "=") Then
                    Return line.Substring(key.Length + 1)
                End If
            Next
            Return ""
        End Function

        Public Shared Sub SetRegEditCDK(ByVal code As String)
            Using regKey As RegistryKey = Registry.CurrentUser.CreateSubKey("Software\BSCGV")
                regKey.SetValue("CDK", code)
            End Using
        End Sub
    End Class

    Public Module StyleModule
        Public Sub ChangeStyle(ByVal form As Form)
            form.BackColor = Color.White
        End Sub
    End Module
End Namespace
