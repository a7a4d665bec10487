' Stand-in for the order and licence service behind CallDispatcher.aag. The real service is a
' sign-in and billing server that is not rebuilt here: this one answers every request with a
' refusal, a JSON object whose status member (StringTable.cnk(3264)) is not the success value
' (StringTable.cnk(3276)). No setting, date or argument makes it accept.
Imports ah

Namespace ai
    Public NotInheritable Class CallDispatcher
        Public Shared Function aag(ByVal address As Object, ByVal method As Object, ByVal parameters As Object, ByVal format As Object, ByVal action As Object) As Object
            Return "{""" & StringTable.cnk(3264) & """:""refused""}"
        End Function
    End Class
End Namespace
