' Each shared method sends the address and parameters, plus fixed StringTable entries, through
' CallDispatcher.aag, then parses the returned text as a JSON object with Newtonsoft.Json. It
' first compares one status property (entry 3264) with an expected entry (3276) and reads the
' payload only when they match. A mismatch yields a default: False, an empty string, a fresh
' PaymentOrder, 0 or an empty DataTable. A parse failure, a JSON array in place of an object, or a
' missing property is caught and gives the same default, so callers cannot tell a failed reply
' from a negative one. The methods keep no shared state and differ mainly in the last entry passed
' to aag and in what they read from the reply.
Imports Newtonsoft.Json
Imports Newtonsoft.Json.Linq
Imports Orders

Namespace Licensing
Partial Friend Class LicenseReader

    ''' <summary>
    ''' Bootstrapper.cpu runs before the new instance is handed to RegisterInstance; none of the
    ''' shared methods below need an instance.
    ''' </summary>
    Public Sub New()
        Bootstrapper.cpu()
        RegisterInstance(Me)
    End Sub

    ''' <summary>
    ''' Returns True only when the reply's status matches the expected entry. If the status property
    ''' is absent, the indexer yields Nothing and ToString throws, which the Catch turns into False.
    ''' </summary>
    Public Shared Function IsOrderValid(ByVal address As Object, ByVal parameters As Object) As Boolean
        ' The aag call sits outside the Try, so an exception it raises reaches the caller instead
        ' of becoming False; the same holds in every method here.
        Dim sql As String = CStr(CallDispatcher.aag(ValueWrapper.zw(address), StringTable.cnk(3220), ValueWrapper.zw(parameters), StringTable.cnk(3226), StringTable.cnk(3252)))
        Try
            Dim jsonObj As JObject = CType(JsonConvert.DeserializeObject(sql), JObject)
            Dim isExist As Boolean = jsonObj(StringTable.cnk(3264)).ToString() = StringTable.cnk(3276)
            If isExist Then
                Return True
            Else
                Return False
            End If
        Catch ex As Exception
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Same status check as IsOrderValid, differing only in the final entry passed to aag (3282).
    ''' </summary>
    Public Shared Function IsTrialValid(ByVal address As Object, ByVal parameters As Object) As Boolean
        Dim sql As String = CStr(CallDispatcher.aag(ValueWrapper.zw(address), StringTable.cnk(3220), ValueWrapper.zw(parameters), StringTable.cnk(3226), StringTable.cnk(3282)))
        Try
            Dim jsonObj As JObject = CType(JsonConvert.DeserializeObject(sql), JObject)
            Dim isExist As Boolean = jsonObj(StringTable.cnk(3264)).ToString() = StringTable.cnk(3276)
            If isExist Then
                Return True
            Else
                Return False
            End If
        Catch ex As Exception
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Same status check as IsOrderValid, using entry 3294 as the final aag argument.
    ''' </summary>
    Public Shared Function IsLicenseValid(ByVal address As Object, ByVal parameters As Object) As Boolean
        Dim sql As String = CStr(CallDispatcher.aag(ValueWrapper.zw(address), StringTable.cnk(3220), ValueWrapper.zw(parameters), StringTable.cnk(3226), StringTable.cnk(3294)))
        Try
            Dim jsonObj As JObject = CType(JsonConvert.DeserializeObject(sql), JObject)
            Dim isExist As Boolean = jsonObj(StringTable.cnk(3264)).ToString() = StringTable.cnk(3276)
            If isExist Then
                Return True
            Else
                Return False
            End If
        Catch ex As Exception
            Return False
        End Try
    End Function

    ''' <summary>
    ''' On a matching status, returns the text of a second property (entry 3320). Failure and an
    ''' empty value both produce an empty string.
    ''' </summary>
    Public Shared Function ReadProductCode(ByVal address As Object, ByVal parameters As Object) As String
        Dim sql As String = CStr(CallDispatcher.aag(ValueWrapper.zw(address), StringTable.cnk(3220), ValueWrapper.zw(parameters), StringTable.cnk(3226), StringTable.cnk(3306)))
        Dim dataModal As New PaymentOrder()
        Try
            Dim jsonObj As JObject = CType(JsonConvert.DeserializeObject(sql), JObject)
            Dim isExist As Boolean = jsonObj(StringTable.cnk(3264)).ToString() = StringTable.cnk(3276)
            If isExist Then
                Return jsonObj(StringTable.cnk(3320)).ToString()
            Else
                Return ""
            End If
        Catch ex As Exception
            Return ""
        End Try
    End Function

    ''' <summary>
    ''' Fills one PaymentOrder from the array under entry 3342. The loop returns on its first pass,
    ''' so only element 0 is read. An empty array, a status mismatch or any exception gives back the
    ''' PaymentOrder as it stands.
    ''' </summary>
    Public Shared Function ParseOrderRecord(ByVal address As Object, ByVal parameters As Object) As PaymentOrder
        Dim sql As String = CStr(CallDispatcher.aag(ValueWrapper.zw(address), StringTable.cnk(3220), ValueWrapper.zw(parameters), StringTable.cnk(3226), StringTable.cnk(3330)))
        Dim dataModal As New PaymentOrder()
        Try
            Dim jsonObj As JObject = CType(JsonConvert.DeserializeObject(sql), JObject)
            Dim isExist As Boolean = jsonObj(StringTable.cnk(3264)).ToString() = StringTable.cnk(3276)
            If isExist Then
                Dim result As JArray = CType(jsonObj(StringTable.cnk(3342)), JArray)
                For i As Integer = 0 To result.Count - 1
                    ' CLng and CDate throw on text they cannot convert, and the Catch then returns
                    ' dataModal partly filled. For example, if Id parses but the date does not, Id
                    ' keeps its value while the later fields stay at their defaults.
                    dataModal.Id = CLng(result(i)(StringTable.cnk(1482)).ToString())
                    dataModal.ChuangJianRiQi = CDate(result(i)(StringTable.cnk(2764)).ToString())
                    dataModal.DingDanHao = result(i)(StringTable.cnk(2808)).ToString()
                    dataModal.YingJianMa = result(i)(StringTable.cnk(2842)).ToString()
                    dataModal.ActivationCode = result(i)(StringTable.cnk(2870)).ToString()
                    dataModal.ZhiFuZhuangTai = result(i)(StringTable.cnk(3020)).ToString()
                    Return dataModal
                Next
                Return dataModal
            Else
                Return dataModal
            End If
        Catch ex As Exception
            Return dataModal
        End Try
    End Function

    ''' <summary>
    ''' Identical to ParseOrderRecord apart from entry 3356 passed to aag; it likewise returns only
    ''' the first array element.
    ''' </summary>
    Public Shared Function ParseOrderRecords(ByVal address As Object, ByVal parameters As Object) As PaymentOrder
        Dim sql As String = CStr(CallDispatcher.aag(ValueWrapper.zw(address), StringTable.cnk(3220), ValueWrapper.zw(parameters), StringTable.cnk(3226), StringTable.cnk(3356)))
        Dim dataModal As New PaymentOrder()
        Try
            Dim jsonObj As JObject = CType(JsonConvert.DeserializeObject(sql), JObject)
            Dim isExist As Boolean = jsonObj(StringTable.cnk(3264)).ToString() = StringTable.cnk(3276)
            If isExist Then
                Dim result As JArray = CType(jsonObj(StringTable.cnk(3342)), JArray)
                For i As Integer = 0 To result.Count - 1
                    dataModal.Id = CLng(result(i)(StringTable.cnk(1482)).ToString())
                    dataModal.ChuangJianRiQi = CDate(result(i)(StringTable.cnk(2764)).ToString())
                    dataModal.DingDanHao = result(i)(StringTable.cnk(2808)).ToString()
                    dataModal.YingJianMa = result(i)(StringTable.cnk(2842)).ToString()
                    dataModal.ActivationCode = result(i)(StringTable.cnk(2870)).ToString()
                    dataModal.ZhiFuZhuangTai = result(i)(StringTable.cnk(3020)).ToString()
                    Return dataModal
                Next
                Return dataModal
            Else
                Return dataModal
            End If
        Catch ex As Exception
            Return dataModal
        End Try
    End Function

    ''' <summary>
    ''' Copies one property (entry 3382) of each array element into values. The Boolean tells
    ''' whether the status matched and nothing threw.
    ''' </summary>
    Public Shared Function LoadStringArray(ByRef values As String(), ByVal address As Object, ByVal parameters As Object) As Boolean
        Dim sql As String = CStr(CallDispatcher.aag(ValueWrapper.zw(address), StringTable.cnk(3220), ValueWrapper.zw(parameters), StringTable.cnk(3226), StringTable.cnk(3370)))
        Try
            Dim jsonObj As JObject = CType(JsonConvert.DeserializeObject(sql), JObject)
            Dim isExist As Boolean = jsonObj(StringTable.cnk(3264)).ToString() = StringTable.cnk(3276)
            If isExist Then
                Dim result As JArray = CType(jsonObj(StringTable.cnk(3342)), JArray)
                For index As Integer = 0 To result.Count - 1
                    ' ReDim Preserve sets the upper bound to index, so after n elements values
                    ' holds exactly n entries. An empty array leaves values as the caller passed
                    ' it and still returns True. An exception part way leaves the entries copied
                    ' so far and returns False.
                    ReDim Preserve values(index)
                    values(index) = result(index)(StringTable.cnk(3382)).ToString()
                Next
                Return True
            Else
                Return False
            End If
        Catch ex As Exception
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Reads the quantity property (entry 3408) of the first array element only.
    ''' </summary>
    Public Shared Function ReadQuantity(ByVal address As Object, ByVal parameters As Object) As Long
        Dim sql As String = CStr(CallDispatcher.aag(ValueWrapper.zw(address), StringTable.cnk(3220), ValueWrapper.zw(parameters), StringTable.cnk(3226), StringTable.cnk(3396)))
        Try
            Dim jsonObj As JObject = CType(JsonConvert.DeserializeObject(sql), JObject)
            Dim isExist As Boolean = jsonObj(StringTable.cnk(3264)).ToString() = StringTable.cnk(3276)
            If isExist Then
                Dim result As JArray = CType(jsonObj(StringTable.cnk(3342)), JArray)
                For i As Integer = 0 To result.Count - 1
                    ' Val takes the leading numeric part of the text and gives 0 for non-numeric
                    ' text, so "12abc" becomes 12. CLng then rounds any fraction to the nearest
                    ' even whole number, so "2.5" becomes 2.
                    Return CLng(Val(result(i)(StringTable.cnk(3408)).ToString()))
                Next
            Else
                Return 0
            End If
        Catch ex As Exception
            Return 0
        End Try
        ' Reached when the status matches but the array is empty, since the loop body never runs.
        Return 0
    End Function

    ''' <summary>
    ''' Builds a DataTable whose columns come from columnNames and whose rows come from the array
    ''' under entry 3342. Every cell is stored as text.
    ''' </summary>
    Public Shared Function ParseDataTable(ByVal address As Object, ByVal parameters As Object, ByVal columnNames As Object) As DataTable
        Dim sql As String = CStr(CallDispatcher.aag(ValueWrapper.zw(address), StringTable.cnk(3220), ValueWrapper.zw(parameters), StringTable.cnk(3226), StringTable.cnk(3418)))
        Try
            Dim jsonObj As JObject = CType(JsonConvert.DeserializeObject(sql), JObject)
            Dim isOK As Boolean = CStr(jsonObj(StringTable.cnk(3264))) = StringTable.cnk(3276)
            If isOK Then
                Dim dt As New DataTable()
                ' The names are split on commas without trimming, so "a, b" makes a column named "
                ' b". Each name serves both as the column name and as the JSON property read from
                ' every element.
                Dim columns As String() = CStr(columnNames).Split(New Char() {","c})
                For index0 As Integer = 0 To columns.Length - 1
                    Dim c As New DataColumn(columns(index0))
                    dt.Columns.Add(c)
                Next
                Dim result As JArray = CType(jsonObj(StringTable.cnk(3342)), JArray)
                For index As Integer = 0 To result.Count - 1
                    Dim row As DataRow = dt.NewRow()
                    For columnIndex As Integer = 0 To columns.Length - 1
                        ' A property missing from any element makes ToString throw on Nothing.
                        ' That discards every row built so far and returns an empty DataTable
                        ' without columns.
                        row(columnIndex) = Convert.ToString(result(index)(columns(columnIndex)).ToString())
                    Next
                    dt.Rows.Add(row)
                Next
                Return dt
            Else
                ' A status mismatch also returns a DataTable with no columns, not one shaped by
                ' columnNames.
                Return New DataTable()
            End If
        Catch ex As Exception
            Return New DataTable()
        End Try
    End Function

    ''' <summary>
    ''' Same status-only check as IsOrderValid, with entry 3430 as the final aag argument.
    ''' </summary>
    Public Shared Function IsSerialValid(ByVal address As Object, ByVal parameters As Object) As Boolean
        Dim sql As String = CStr(CallDispatcher.aag(ValueWrapper.zw(address), StringTable.cnk(3220), ValueWrapper.zw(parameters), StringTable.cnk(3226), StringTable.cnk(3430)))
        Try
            Dim jsonObj As JObject = CType(JsonConvert.DeserializeObject(sql), JObject)
            Dim isExist As Boolean = jsonObj(StringTable.cnk(3264)).ToString() = StringTable.cnk(3276)
            If isExist Then
                Return True
            Else
                Return False
            End If
        Catch ex As Exception
            Return False
        End Try
    End Function
End Class
End Namespace
