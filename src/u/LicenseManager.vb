Imports Orders
Imports Licensing

Namespace u
Friend Class LicenseManager
    ''' <summary>
    ''' The machine's hardware id fields, set by the main window at start.
    ''' </summary>
    Public Shared IsAvailableArray() As String
    Public Shared T_IsAvailable As Boolean

    ''' <summary>
    ''' Asks the licence service whether the activation code stored in the INI file fits this
    ''' machine's code, and keeps the answer in T_IsAvailable.
    ''' </summary>
    Public Shared Function CheckUnlock() As Boolean
        Dim 订单 As New PaymentOrder()
        ' The machine code is built as the order form builds it: the first non-empty field.
        Dim 字段 As String = IsAvailableArray.FirstOrDefault(Function(s) s <> "")
        If 字段 IsNot Nothing Then
            订单.YingJianMa = BSCGV.BSMD5.Getstrmd5(字段 & StringTable.cnk(6738))
        End If
        订单.ActivationCode = BSCGV.BSini.ReadINI(StringTable.cnk(6708), StringTable.cnk(6724))
        T_IsAvailable = LicenseReader.IsSerialValid(订单, 订单)
        Return T_IsAvailable
    End Function
End Class
End Namespace
