' Holds one payment order's data: an id, order number, hardware code, activation code, payment
' item, amounts, status, dates and a remark, plus three receipt text fields and eleven key/value
' tables. The constructor runs the shared bootstrap step first and then gives every field a
' default (empty strings and current-time dates) and builds the tables, so a new instance can go
' straight to BuildReceipt or JoinTableEntries. BuildReceipt renders only the order fields as
' labeled lines, while JoinTableEntries reads only the tables. Every label, key and table value
' comes from StringTable.cnk by index, so both methods depend on those entries.
Namespace Orders
Partial Friend Class PaymentOrder
    ''' <summary>
    ''' These fields and Tables are declared without a type, so they are Object; the constructor
    ''' assigns string-table text here and an 11-element Hashtable array to Tables.
    ''' </summary>
    Public ReceiptTitle
    Public ReceiptHeader
    Public ReceiptFooter
    Public Tables

    Private _id As Long
    Public Property Id() As Long
        Get
            Id = _id
        End Get
        Set(value As Long)
            _id = value
        End Set
    End Property

    Private _createdDate As DateTime
    Public Property ChuangJianRiQi() As DateTime
        Get
            ChuangJianRiQi = _createdDate
        End Get
        Set(value As DateTime)
            _createdDate = value
        End Set
    End Property

    ''' <summary>
    ''' This and the other untyped backing fields below are Object, so each String property converts
    ''' the value on get and set.
    ''' </summary>
    Private _orderNumber
    Public Property DingDanHao() As String
        Get
            DingDanHao = _orderNumber
        End Get
        Set(value As String)
            _orderNumber = value
        End Set
    End Property

    Private _hardwareCode
    Public Property YingJianMa() As String
        Get
            YingJianMa = _hardwareCode
        End Get
        Set(value As String)
            _hardwareCode = value
        End Set
    End Property

    Private _activationCode
    Public Property ActivationCode() As String
        Get
            ActivationCode = _activationCode
        End Get
        Set(value As String)
            _activationCode = value
        End Set
    End Property

    Private _paymentItem
    Public Property ZhiFuXiangMu() As String
        Get
            ZhiFuXiangMu = _paymentItem
        End Get
        Set(value As String)
            _paymentItem = value
        End Set
    End Property

    Private _paymentAmount
    Public Property PaymentAmount() As String
        Get
            PaymentAmount = _paymentAmount
        End Get
        Set(value As String)
            _paymentAmount = value
        End Set
    End Property

    Private _actualAmount
    Public Property ActualAmount() As String
        Get
            ActualAmount = _actualAmount
        End Get
        Set(value As String)
            _actualAmount = value
        End Set
    End Property

    Private _paymentStatus
    Public Property ZhiFuZhuangTai() As String
        Get
            ZhiFuZhuangTai = _paymentStatus
        End Get
        Set(value As String)
            _paymentStatus = value
        End Set
    End Property

    Private _paymentDate As DateTime
    Public Property PaymentDate() As DateTime
        Get
            PaymentDate = _paymentDate
        End Get
        Set(value As DateTime)
            _paymentDate = value
        End Set
    End Property

    Private _remark
    Public Property Remark() As String
        Get
            Remark = _remark
        End Get
        Set(value As String)
            _remark = value
        End Set
    End Property

    ''' <summary>
    ''' Sync and check times are exposed through get/set method pairs rather than properties, and
    ''' neither appears in BuildReceipt's output.
    ''' </summary>
    Private _syncTime As DateTime
    Public Function GetSyncTime() As DateTime
        Return _syncTime
    End Function

    Public Sub SetSyncTime(value As DateTime)
        _syncTime = value
    End Sub

    Private _checkTime As DateTime
    Public Function GetCheckTime() As DateTime
        Return _checkTime
    End Function

    Public Sub SetCheckTime(value As DateTime)
        _checkTime = value
    End Sub

    ''' <summary>
    ''' Although Shared, it is called from every constructor, so Bootstrapper.cpu runs once per new
    ''' PaymentOrder, not once per process.
    ''' </summary>
    Friend Shared Sub Bootstrap()
        Bootstrapper.cpu()
    End Sub

    ''' <summary>
    ''' 序列化表示
    ''' </summary>
    ''' <returns>字符串表示</returns>
    Public Function BuildReceipt() As String
        ' Builds eleven label-plus-value lines in a fixed order, each ending with
        ' Environment.NewLine, so the result always ends with a newline. Dates go through
        ' DateTime.ToString, so their text follows the current culture. A string property holding
        ' Nothing makes its .ToString call throw; the constructor's empty-string defaults keep a
        ' fresh order clear of that.
        Return StringTable.cnk(1894) + Id.ToString() + Environment.NewLine _
            + StringTable.cnk(3090) + ChuangJianRiQi.ToString() + Environment.NewLine _
            + StringTable.cnk(3104) + DingDanHao.ToString() + Environment.NewLine _
            + StringTable.cnk(3116) + YingJianMa.ToString() + Environment.NewLine _
            + StringTable.cnk(3128) + ActivationCode.ToString() + Environment.NewLine _
            + StringTable.cnk(3140) + ZhiFuXiangMu.ToString() + Environment.NewLine _
            + StringTable.cnk(3154) + PaymentAmount.ToString() + Environment.NewLine _
            + StringTable.cnk(3168) + ActualAmount.ToString() + Environment.NewLine _
            + StringTable.cnk(3182) + ZhiFuZhuangTai.ToString() + Environment.NewLine _
            + StringTable.cnk(3196) + PaymentDate.ToString() + Environment.NewLine _
            + StringTable.cnk(3210) + Remark.ToString() + Environment.NewLine
    End Function

    ''' <summary>
    ''' For each table whose cnk(1514) value equals cnk(1524), takes its cnk(1474) and cnk(1490)
    ''' values joined by cnk(1882), and separates pairs with cnk(1876). Example: two matching tables
    ''' holding (a, b) and (c, d) give a + cnk(1882) + b + cnk(1876) + c + cnk(1882) + d.
    ''' </summary>
    Public Function JoinTableEntries() As String
        Dim result As String = ""
        ' An empty Tables array gives lastIndex -1, so the loop is skipped and the empty string is
        ' returned. Each element must be a Hashtable holding all three keys read below, because a
        ' missing key yields Nothing and its .ToString throws.
        Dim lastIndex As Integer = Tables.Length - 1
        For index As Integer = 0 To lastIndex
            ' As the constructor builds them, all eleven tables hold cnk(1524) under this key, so
            ' every one is included until a caller changes that value.
            If Tables(index)(StringTable.cnk(1514)).ToString() = StringTable.cnk(1524) Then
                ' The separator goes only in front of pairs after the first, so the result never
                ' starts or ends with cnk(1876).
                If result.Length > 0 Then
                    result = result + StringTable.cnk(1876) + Tables(index)(StringTable.cnk(1474)).ToString() + StringTable.cnk(1882) + Tables(index)(StringTable.cnk(1490)).ToString()
                Else
                    result = Tables(index)(StringTable.cnk(1474)).ToString() + StringTable.cnk(1882) + Tables(index)(StringTable.cnk(1490)).ToString()
                End If
            End If
        Next
        Return result
    End Function

    ''' <summary>
    ''' 隐式构造
    ''' </summary>
    ''' <remarks>隐式构造</remarks>
    Public Sub New()
        ' Runs before any field is assigned, so the bootstrap step sees an instance holding only
        ' Visual Basic default values.
        Bootstrap()
        nk(Me)
        ReceiptTitle = StringTable.cnk(2016)
        ReceiptHeader = StringTable.cnk(2244)
        ReceiptFooter = StringTable.cnk(2342)
        ' The 10 here is the upper bound, giving 11 slots with indices 0 through 10, every one
        ' filled below.
        Tables = New Hashtable(10) {}
        _id = 0
        ' Formatting Now with the string-table pattern and parsing it back with CDate keeps only
        ' the parts that pattern renders, and the parse follows the current culture; the same step
        ' seeds all four date fields.
        _createdDate = CDate(Format(Now, StringTable.cnk(1432)))
        _orderNumber = ""
        _hardwareCode = ""
        _activationCode = ""
        _paymentItem = ""
        _paymentAmount = ""
        _actualAmount = ""
        _paymentStatus = ""
        _paymentDate = CDate(Format(Now, StringTable.cnk(1432)))
        _remark = ""
        _syncTime = CDate(Format(Now, StringTable.cnk(1432)))
        _checkTime = CDate(Format(Now, StringTable.cnk(1432)))

        ' Every table gets the same five keys; Tables(0) differs from the rest in holding
        ' cnk(1482) under both keys JoinTableEntries prints and cnk(1524) rather than cnk(1604)
        ' under cnk(1530).
        Tables(0) = New Hashtable()
        Tables(0).Add(StringTable.cnk(1474), StringTable.cnk(1482))
        Tables(0).Add(StringTable.cnk(1490), StringTable.cnk(1482))
        Tables(0).Add(StringTable.cnk(1498), StringTable.cnk(1506))
        Tables(0).Add(StringTable.cnk(1514), StringTable.cnk(1524))
        Tables(0).Add(StringTable.cnk(1530), StringTable.cnk(1524))

        ' Tables 1 through 10 each carry their own pair of printed values, and all hold cnk(1524)
        ' and cnk(1604) under the last two keys; only tables 1 and 9 hold cnk(2776) under
        ' cnk(1498), the others cnk(1596).
        Tables(1) = New Hashtable()
        Tables(1).Add(StringTable.cnk(1474), StringTable.cnk(2732))
        Tables(1).Add(StringTable.cnk(1490), StringTable.cnk(2764))
        Tables(1).Add(StringTable.cnk(1498), StringTable.cnk(2776))
        Tables(1).Add(StringTable.cnk(1514), StringTable.cnk(1524))
        Tables(1).Add(StringTable.cnk(1530), StringTable.cnk(1604))

        Tables(2) = New Hashtable()
        Tables(2).Add(StringTable.cnk(1474), StringTable.cnk(2784))
        Tables(2).Add(StringTable.cnk(1490), StringTable.cnk(2808))
        Tables(2).Add(StringTable.cnk(1498), StringTable.cnk(1596))
        Tables(2).Add(StringTable.cnk(1514), StringTable.cnk(1524))
        Tables(2).Add(StringTable.cnk(1530), StringTable.cnk(1604))

        Tables(3) = New Hashtable()
        Tables(3).Add(StringTable.cnk(1474), StringTable.cnk(2818))
        Tables(3).Add(StringTable.cnk(1490), StringTable.cnk(2842))
        Tables(3).Add(StringTable.cnk(1498), StringTable.cnk(1596))
        Tables(3).Add(StringTable.cnk(1514), StringTable.cnk(1524))
        Tables(3).Add(StringTable.cnk(1530), StringTable.cnk(1604))

        Tables(4) = New Hashtable()
        Tables(4).Add(StringTable.cnk(1474), StringTable.cnk(2852))
        Tables(4).Add(StringTable.cnk(1490), StringTable.cnk(2870))
        Tables(4).Add(StringTable.cnk(1498), StringTable.cnk(1596))
        Tables(4).Add(StringTable.cnk(1514), StringTable.cnk(1524))
        Tables(4).Add(StringTable.cnk(1530), StringTable.cnk(1604))

        Tables(5) = New Hashtable()
        Tables(5).Add(StringTable.cnk(1474), StringTable.cnk(2880))
        Tables(5).Add(StringTable.cnk(1490), StringTable.cnk(2908))
        Tables(5).Add(StringTable.cnk(1498), StringTable.cnk(1596))
        Tables(5).Add(StringTable.cnk(1514), StringTable.cnk(1524))
        Tables(5).Add(StringTable.cnk(1530), StringTable.cnk(1604))

        Tables(6) = New Hashtable()
        Tables(6).Add(StringTable.cnk(1474), StringTable.cnk(2920))
        Tables(6).Add(StringTable.cnk(1490), StringTable.cnk(2942))
        Tables(6).Add(StringTable.cnk(1498), StringTable.cnk(1596))
        Tables(6).Add(StringTable.cnk(1514), StringTable.cnk(1524))
        Tables(6).Add(StringTable.cnk(1530), StringTable.cnk(1604))

        Tables(7) = New Hashtable()
        Tables(7).Add(StringTable.cnk(1474), StringTable.cnk(2954))
        Tables(7).Add(StringTable.cnk(1490), StringTable.cnk(2976))
        Tables(7).Add(StringTable.cnk(1498), StringTable.cnk(1596))
        Tables(7).Add(StringTable.cnk(1514), StringTable.cnk(1524))
        Tables(7).Add(StringTable.cnk(1530), StringTable.cnk(1604))

        Tables(8) = New Hashtable()
        Tables(8).Add(StringTable.cnk(1474), StringTable.cnk(2988))
        Tables(8).Add(StringTable.cnk(1490), StringTable.cnk(3020))
        Tables(8).Add(StringTable.cnk(1498), StringTable.cnk(1596))
        Tables(8).Add(StringTable.cnk(1514), StringTable.cnk(1524))
        Tables(8).Add(StringTable.cnk(1530), StringTable.cnk(1604))

        Tables(9) = New Hashtable()
        Tables(9).Add(StringTable.cnk(1474), StringTable.cnk(3032))
        Tables(9).Add(StringTable.cnk(1490), StringTable.cnk(3054))
        Tables(9).Add(StringTable.cnk(1498), StringTable.cnk(2776))
        Tables(9).Add(StringTable.cnk(1514), StringTable.cnk(1524))
        Tables(9).Add(StringTable.cnk(1530), StringTable.cnk(1604))

        ' Index 10 is the last slot the array allows, so adding another table means enlarging the
        ' bound in the array declaration too.
        Tables(10) = New Hashtable()
        Tables(10).Add(StringTable.cnk(1474), StringTable.cnk(3066))
        Tables(10).Add(StringTable.cnk(1490), StringTable.cnk(3082))
        Tables(10).Add(StringTable.cnk(1498), StringTable.cnk(1596))
        Tables(10).Add(StringTable.cnk(1514), StringTable.cnk(1524))
        Tables(10).Add(StringTable.cnk(1530), StringTable.cnk(1604))
    End Sub

End Class
End Namespace
