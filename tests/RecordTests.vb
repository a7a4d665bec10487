Imports DialogAutomation
Imports MailMerge
Imports Orders

Public Class RecordTests
    ''' <summary>
    ''' An expected entry is the key text, the separator text, then the value text, each taken from
    ''' the string table.
    ''' </summary>
    Private Shared Function Entry(ByVal key As Integer, ByVal value As Integer) As String
        Return StringTable.cnk(key) & StringTable.cnk(1882) & StringTable.cnk(value)
    End Function

    ''' <summary>
    ''' All tables are flagged at first; then only tables 1 and 3; then none.
    ''' </summary>
    Private Shared Sub CheckJoin(ByVal tables As Hashtable(), ByVal join As Func(Of String), ByVal pairs As Integer(,))
        ' For FileEntry's four pairs, the expected join after switching off all but tables 1 and 3
        ' is Entry(4708, 4738), the join separator, then Entry(4798, 4828).
        Dim all = Enumerable.Range(0, pairs.GetLength(0)).Select(Function(i) Entry(pairs(i, 0), pairs(i, 1)))
        Assert.Equal(String.Join(StringTable.cnk(1876), all), join())
        For i As Integer = 0 To tables.Length - 1
            ' Only the value "off" is used to unflag a table, and it is stored under the same
            ' string-table key in every record's tables.
            If i <> 1 AndAlso i <> 3 Then tables(i)(StringTable.cnk(1514)) = "off"
        Next
        Assert.Equal(Entry(pairs(1, 0), pairs(1, 1)) & StringTable.cnk(1876) & Entry(pairs(3, 0), pairs(3, 1)), join())
        tables(1)(StringTable.cnk(1514)) = "off"
        tables(3)(StringTable.cnk(1514)) = "off"
        ' With no table flagged the join must be an empty string, not a lone separator.
        Assert.Equal("", join())
    End Sub

    Private Shared Function Report(ParamArray lines As (Label As String, Value As String)()) As String
        ' Every line, the last one included, ends with Environment.NewLine, so a report ends in a
        ' line break.
        Return String.Concat(lines.Select(Function(line) line.Label & line.Value & Environment.NewLine))
    End Function

    <Fact>
    Public Sub EachRecordJoinsOnlyItsFlaggedTablesInIndexOrder()
        Dim dialog As New DialogRecord()
        CheckJoin(dialog.ParameterTables, AddressOf dialog.BuildSelector,
                  {{1482, 1482}, {1538, 1582}, {1610, 1638}, {1652, 1680}, {1694, 1722}, {1744, 1774}, {1788, 1818}, {1832, 1862}})
        Dim job As New MailMergeJob()
        CheckJoin(job.ConfigTables, AddressOf job.BuildCommandLine,
                  {{1482, 1482}, {4032, 4056}, {4068, 4098}, {4110, 4138}, {4150, 4178}, {4190, 4220}, {4232, 4260}, {4272, 4304}})
        Dim order As New PaymentOrder()
        CheckJoin(order.Tables, AddressOf order.JoinTableEntries,
                  {{1482, 1482}, {2732, 2764}, {2784, 2808}, {2818, 2842}, {2852, 2870}, {2880, 2908}, {2920, 2942}, {2954, 2976}, {2988, 3020}, {3032, 3054}, {3066, 3082}})
        Dim file As New FileEntry()
        CheckJoin(file.合同数据, AddressOf file.获取字段定义, {{1482, 1482}, {4708, 4738}, {4750, 4786}, {4798, 4828}})
    End Sub

    <Fact>
    Public Sub EachReportGivesItsLinesInOrderEachEndingInANewLine()
        Dim cnk As Func(Of Integer, String) = AddressOf StringTable.cnk
        Dim dialog As New DialogRecord With {.RecordId = 7, .DuiHuaKuangMingCheng = "名称", .ShuRuCanShu1 = "入一", .ShuRuCanShu2 = 2, .ShuRuCanShu3 = 3D,
                                             .FanHuiCanShu1 = "返一", .FanHuiCanShu2 = 4, .FanHuiCanShu3 = 5D}
        ' The Decimal values 3D and 5D are expected to print as "3" and "5", without a decimal
        ' point.
        Assert.Equal(Report((cnk(1894), "7"), (cnk(1904), "名称"), (cnk(1920), "入一"), (cnk(1936), "2"), (cnk(1952), "3"),
                            (cnk(1968), "返一"), (cnk(1984), "4"), (cnk(2000), "5")), dialog.ToReport())

        Dim job As New MailMergeJob With {.JobId = 1, .DataMode = "模式", .HeBingNeiRong = "内容", .HeBingJieGuo = "结果", .HasHeader = "表头",
                                          .BaoCunLeiXing = "类型", .OutputLocation = "/out", .HeBingWanCheng = "完成"}
        Assert.Equal(Report((cnk(1894), "1"), (cnk(4316), "模式"), (cnk(4330), "内容"), (cnk(4344), "结果"), (cnk(4358), "表头"),
                            (cnk(4372), "类型"), (cnk(4386), "/out"), (cnk(4400), "完成")), job.Describe())

        Dim day As New Date(2026, 12, 1, 8, 30, 0)
        Dim order As New PaymentOrder With {.Id = 9, .ChuangJianRiQi = day, .DingDanHao = "单号", .YingJianMa = "硬件", .ActivationCode = "激活",
                                            .ZhiFuXiangMu = "项目", .PaymentAmount = "10", .ActualAmount = "8", .ZhiFuZhuangTai = "状态",
                                            .PaymentDate = day.AddDays(1), .Remark = "备注"}
        ' Dates are expected in Date.ToString form, so the expected text follows the current
        ' culture.
        Assert.Equal(Report((cnk(1894), "9"), (cnk(3090), day.ToString()), (cnk(3104), "单号"), (cnk(3116), "硬件"), (cnk(3128), "激活"),
                            (cnk(3140), "项目"), (cnk(3154), "10"), (cnk(3168), "8"), (cnk(3182), "状态"),
                            (cnk(3196), day.AddDays(1).ToString()), (cnk(3210), "备注")), order.BuildReceipt())

        Dim file As New FileEntry With {.ID = 5, .WenJianLuJing = "/in/b.xlsx", .WenJianMingCheng = "b.xlsx", .WenJianDaXiao = "1.00 KB"}
        ' FileEntry's labels are literal strings ending in a full-width colon, not string-table
        ' entries.
        Assert.Equal(Report(("ID：", "5"), ("文件路径：", "/in/b.xlsx"), ("文件名称：", "b.xlsx"), ("文件大小：", "1.00 KB")), file.WenJianMiaoShu())
    End Sub
End Class
