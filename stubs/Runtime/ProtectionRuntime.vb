' Stand-in for the protection runtime the program was built with. Its string table is not
' decoded: every id gives the placeholder "字符串" & id, the form FileEntry.vb holds the same ids
' in; id 1432 is the date pattern that FileEntry.vb spells out for its Format/CDate round trip.
' The start-up and registration hooks do nothing.
Imports System.Runtime.CompilerServices

Namespace ah
    Public NotInheritable Class StringTable
        Public Shared Function cnk(ByVal id As Integer) As String
            If id = 1432 Then
                Return "yyyy-MM-dd HH:mm:ss"
            End If
            Return "字符串" & id
        End Function

        Public Shared Function GetString(ByVal id As Integer) As String
            Return cnk(id)
        End Function
    End Class
End Namespace

Namespace ai
    Public NotInheritable Class Bootstrapper
        Public Shared Sub cpu()
        End Sub

        Public Shared Sub Run()
        End Sub
    End Class

    Public Module RuntimeHooks
        Public Sub RegisterInstance(ByVal instance As Object)
        End Sub

        Public Sub InitializeRuntime(ByVal instance As Object)
        End Sub

        Public Sub nk(ByVal instance As Object)
        End Sub
    End Module

    Public NotInheritable Class ValueWrapper
        Public Shared Function zw(ByVal value As Object) As Object
            Return RuntimeHelpers.GetObjectValue(value)
        End Function
    End Class
End Namespace
