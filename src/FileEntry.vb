' Holds one file's descriptive record and a fixed set of four hashtables that share the same five
' keys. The constructor fills every table, and 获取字段定义 later reads them in index order to build one
' joined string.
Imports System.Runtime.CompilerServices

Class FileEntry

    Public 目录 = "字符串4414", 计数器 = "字符串4512", 设置 = "字符串4550"
    ''' <summary>
    ''' A bound of 3 gives four slots, 0 to 3, which stay Nothing until the constructor assigns
    ''' them.
    ''' </summary>
    Public 合同数据(3) As Hashtable
    Property ID As Long = 0
    Property WenJianLuJing As String = ""
    Property WenJianMingCheng As String = ""
    Property WenJianDaXiao As String = ""
    ''' <summary>
    ''' Formatting Now to whole seconds and parsing it back drops sub-second ticks, and the value is
    ''' fixed when the instance is created.
    ''' </summary>
    Property 开始时间 As Date = CDate(Format(Now(), "yyyy-MM-dd HH:mm:ss"))
    Property 结束时间 As Date = CDate(Format(Now(), "yyyy-MM-dd HH:mm:ss"))
    Function WenJianMiaoShu() As String
        ' Every line ends with Environment.NewLine, the last one included.
        Return $"ID：{ID}{Environment.NewLine}文件路径：{WenJianLuJing.ToString}{Environment.NewLine}文件名称：{WenJianMingCheng.ToString}{Environment.NewLine}文件大小：{WenJianDaXiao.ToString}{Environment.NewLine}"
    End Function


    Sub New()

        合同数据(0) = New Hashtable()
        合同数据(0).Add("字符串1474", "字符串1482")
        合同数据(0).Add("字符串1490", "字符串1482")
        合同数据(0).Add("字符串1498", "字符串1506")
        合同数据(0).Add("字符串1514", "字符串1524")
        合同数据(0).Add("字符串1530", "字符串1524")

        合同数据(1) = New Hashtable()
        合同数据(1).Add("字符串1474", "字符串4708")
        合同数据(1).Add("字符串1490", "字符串4738")
        合同数据(1).Add("字符串1498", "字符串1596")
        合同数据(1).Add("字符串1514", "字符串1524")
        合同数据(1).Add("字符串1530", "字符串1604")

        合同数据(2) = New Hashtable()
        合同数据(2).Add("字符串1474", "字符串4750")
        合同数据(2).Add("字符串1490", "字符串4786")
        合同数据(2).Add("字符串1498", "字符串1596")
        合同数据(2).Add("字符串1514", "字符串1524")
        合同数据(2).Add("字符串1530", "字符串1604")

        合同数据(3) = New Hashtable()
        合同数据(3).Add("字符串1474", "字符串4798")
        合同数据(3).Add("字符串1490", "字符串4828")
        合同数据(3).Add("字符串1498", "字符串1596")
        合同数据(3).Add("字符串1514", "字符串1524")
        合同数据(3).Add("字符串1530", "字符串1604")

    End Sub


    Function 获取字段定义() As String
        Dim 结果 As String = ""
        For i = 0 To 合同数据.Length - 1
            ' Only tables whose "字符串1514" value equals "字符串1524" contribute, and as constructed
            ' all four do.
            If 合同数据(i)("字符串1514").ToString = "字符串1524" Then
                ' The "字符串1876" separator goes only between entries, so two matches A and B give
                ' A-pair, separator, B-pair, and no matches return an empty string.
                If 结果.Length > 0 Then
                    结果 = 结果 & "字符串1876" & 合同数据(i)("字符串1474").ToString & "字符串1882" & 合同数据(i)("字符串1490").ToString
                Else
                    结果 = 合同数据(i)("字符串1474").ToString & "字符串1882" & 合同数据(i)("字符串1490").ToString
                End If
            End If
        Next
        Return 结果
    End Function


End Class
