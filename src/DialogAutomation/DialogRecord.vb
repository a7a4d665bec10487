' A record object: the constructor gives every field a default and builds eight lookup tables from
' StringTable text, and callers then read and write values through plain properties and the time
' get/set methods. BuildSelector walks those tables in index order and joins the ones whose flag
' entry matches a fixed value into one string. ToReport turns the scalar values into labelled
' multi-line text. The methods share only the instance fields, and no call order is required, but
' ToReport needs every string property to be non-Nothing.
Namespace DialogAutomation
Partial Friend Class DialogRecord

    ''' <summary>
    ''' These are declared As Object, so calls on them, such as ParameterTables(i)(key) and .Length
    ''' in BuildSelector, are resolved late at run time.
    ''' </summary>
    Public Title, ClassName, ControlName, ParameterTables As Object

    ''' <summary>
    ''' In this statement m_DuiHuaKuangMingCheng takes the As Object of the name after it, so both
    ''' it and m_ShuRuCanShu1 are Object while their properties expose String, and the getters
    ''' convert on return.
    ''' </summary>
    Private m_RecordId As Long, m_DuiHuaKuangMingCheng, m_ShuRuCanShu1 As Object, m_ShuRuCanShu2 As Long, m_ShuRuCanShu3 As Decimal, m_FanHuiCanShu1 As Object, m_FanHuiCanShu2 As Long, m_FanHuiCanShu3 As Decimal
    Private m_StartTime As DateTime
    Private m_EndTime As DateTime

    Public Sub New()
        ' This runs before any field below is assigned, so whatever receives the instance still
        ' sees Title, ClassName, ControlName and ParameterTables as Nothing.
        RegisterInstance(Me)
        Title = StringTable.cnk(778)
        ClassName = StringTable.cnk(990)
        ControlName = StringTable.cnk(1082)
        ' Upper bound 7 gives eight slots, 0 to 7, and each stays Nothing until a block below
        ' fills it. BuildSelector reads every slot, so every slot must hold a table.
        ParameterTables = New Hashtable(7) {}
        m_RecordId = 0
        m_DuiHuaKuangMingCheng = ""
        m_ShuRuCanShu1 = ""
        m_ShuRuCanShu2 = 0
        m_ShuRuCanShu3 = 0
        m_FanHuiCanShu1 = ""
        m_FanHuiCanShu2 = 0
        m_FanHuiCanShu3 = 0
        ' Formatting Now with the cnk(1432) pattern and parsing it back with CDate keeps only the
        ' parts that pattern writes out, and the parse uses the current culture. Now is read again
        ' on the next line, so the two times can differ.
        m_StartTime = CDate(Format(Now, StringTable.cnk(1432)))
        m_EndTime = CDate(Format(Now, StringTable.cnk(1432)))
        ' Each table gets the same five keys. BuildSelector joins the cnk(1474) and cnk(1490)
        ' entries and tests the cnk(1514) entry as a flag. Every table here stores the same
        ' cnk(1524) lookup under that flag that BuildSelector compares against.
        ParameterTables(0) = New Hashtable
        ParameterTables(0).Add(StringTable.cnk(1474), StringTable.cnk(1482))
        ParameterTables(0).Add(StringTable.cnk(1490), StringTable.cnk(1482))
        ParameterTables(0).Add(StringTable.cnk(1498), StringTable.cnk(1506))
        ParameterTables(0).Add(StringTable.cnk(1514), StringTable.cnk(1524))
        ParameterTables(0).Add(StringTable.cnk(1530), StringTable.cnk(1524))
        ParameterTables(1) = New Hashtable
        ParameterTables(1).Add(StringTable.cnk(1474), StringTable.cnk(1538))
        ParameterTables(1).Add(StringTable.cnk(1490), StringTable.cnk(1582))
        ParameterTables(1).Add(StringTable.cnk(1498), StringTable.cnk(1596))
        ParameterTables(1).Add(StringTable.cnk(1514), StringTable.cnk(1524))
        ParameterTables(1).Add(StringTable.cnk(1530), StringTable.cnk(1604))
        ParameterTables(2) = New Hashtable
        ParameterTables(2).Add(StringTable.cnk(1474), StringTable.cnk(1610))
        ParameterTables(2).Add(StringTable.cnk(1490), StringTable.cnk(1638))
        ParameterTables(2).Add(StringTable.cnk(1498), StringTable.cnk(1596))
        ParameterTables(2).Add(StringTable.cnk(1514), StringTable.cnk(1524))
        ParameterTables(2).Add(StringTable.cnk(1530), StringTable.cnk(1604))
        ParameterTables(3) = New Hashtable
        ParameterTables(3).Add(StringTable.cnk(1474), StringTable.cnk(1652))
        ParameterTables(3).Add(StringTable.cnk(1490), StringTable.cnk(1680))
        ParameterTables(3).Add(StringTable.cnk(1498), StringTable.cnk(1506))
        ParameterTables(3).Add(StringTable.cnk(1514), StringTable.cnk(1524))
        ParameterTables(3).Add(StringTable.cnk(1530), StringTable.cnk(1604))
        ParameterTables(4) = New Hashtable
        ParameterTables(4).Add(StringTable.cnk(1474), StringTable.cnk(1694))
        ParameterTables(4).Add(StringTable.cnk(1490), StringTable.cnk(1722))
        ParameterTables(4).Add(StringTable.cnk(1498), StringTable.cnk(1736))
        ParameterTables(4).Add(StringTable.cnk(1514), StringTable.cnk(1524))
        ParameterTables(4).Add(StringTable.cnk(1530), StringTable.cnk(1604))
        ParameterTables(5) = New Hashtable
        ParameterTables(5).Add(StringTable.cnk(1474), StringTable.cnk(1744))
        ParameterTables(5).Add(StringTable.cnk(1490), StringTable.cnk(1774))
        ParameterTables(5).Add(StringTable.cnk(1498), StringTable.cnk(1596))
        ParameterTables(5).Add(StringTable.cnk(1514), StringTable.cnk(1524))
        ParameterTables(5).Add(StringTable.cnk(1530), StringTable.cnk(1604))
        ParameterTables(6) = New Hashtable
        ParameterTables(6).Add(StringTable.cnk(1474), StringTable.cnk(1788))
        ParameterTables(6).Add(StringTable.cnk(1490), StringTable.cnk(1818))
        ParameterTables(6).Add(StringTable.cnk(1498), StringTable.cnk(1506))
        ParameterTables(6).Add(StringTable.cnk(1514), StringTable.cnk(1524))
        ParameterTables(6).Add(StringTable.cnk(1530), StringTable.cnk(1604))
        ParameterTables(7) = New Hashtable
        ParameterTables(7).Add(StringTable.cnk(1474), StringTable.cnk(1832))
        ParameterTables(7).Add(StringTable.cnk(1490), StringTable.cnk(1862))
        ParameterTables(7).Add(StringTable.cnk(1498), StringTable.cnk(1736))
        ParameterTables(7).Add(StringTable.cnk(1514), StringTable.cnk(1524))
        ParameterTables(7).Add(StringTable.cnk(1530), StringTable.cnk(1604))
    End Sub

    ''' <summary>
    ''' 由选中的列生成选择字符串
    ''' </summary>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function BuildSelector() As String
        Dim i As Integer
        Dim str As String
        str = ""
        For i = 0 To ParameterTables.Length - 1
            ' A table is used only when its flag equals cnk(1524). A missing key returns Nothing
            ' from the Hashtable, and ToString then throws here.
            If ParameterTables(i)(StringTable.cnk(1514)).ToString() = StringTable.cnk(1524) Then
                ' The cnk(1876) separator goes only between entries. For example, if only tables 0
                ' and 2 pass, the result is a0 & cnk(1882) & b0 & cnk(1876) & a2 & cnk(1882) & b2,
                ' where a and b are each table's cnk(1474) and cnk(1490) entries.
                If str.Length > 0 Then
                    str = str & StringTable.cnk(1876) & ParameterTables(i)(StringTable.cnk(1474)).ToString() & StringTable.cnk(1882) & ParameterTables(i)(StringTable.cnk(1490)).ToString()
                Else
                    str = ParameterTables(i)(StringTable.cnk(1474)).ToString() & StringTable.cnk(1882) & ParameterTables(i)(StringTable.cnk(1490)).ToString()
                End If
            End If
        Next
        ' The result is an empty string when no table passes the flag test.
        Return str
    End Function

    ''' <summary>
    ''' ID
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Property RecordId() As Long
        Set(ByVal value As Long)
            m_RecordId = value
        End Set
        Get
            Return m_RecordId
        End Get
    End Property

    Public Property DuiHuaKuangMingCheng() As String
        Set(ByVal value As String)
            ' The setter accepts Nothing, which would make ToReport throw. The constructor starts
            ' this value as an empty string.
            m_DuiHuaKuangMingCheng = value
        End Set
        Get
            Return m_DuiHuaKuangMingCheng
        End Get
    End Property

    Public Property ShuRuCanShu1() As String
        Set(ByVal value As String)
            m_ShuRuCanShu1 = value
        End Set
        Get
            Return m_ShuRuCanShu1
        End Get
    End Property

    Public Property ShuRuCanShu2() As Long
        Set(ByVal value As Long)
            m_ShuRuCanShu2 = value
        End Set
        Get
            Return m_ShuRuCanShu2
        End Get
    End Property

    Public Property ShuRuCanShu3() As Decimal
        Set(ByVal value As Decimal)
            m_ShuRuCanShu3 = value
        End Set
        Get
            Return m_ShuRuCanShu3
        End Get
    End Property

    Public Property FanHuiCanShu1() As String
        Set(ByVal value As String)
            m_FanHuiCanShu1 = value
        End Set
        Get
            Return m_FanHuiCanShu1
        End Get
    End Property

    Public Property FanHuiCanShu2() As Long
        Set(ByVal value As Long)
            m_FanHuiCanShu2 = value
        End Set
        Get
            Return m_FanHuiCanShu2
        End Get
    End Property

    Public Property FanHuiCanShu3() As Decimal
        Set(ByVal value As Decimal)
            m_FanHuiCanShu3 = value
        End Set
        Get
            Return m_FanHuiCanShu3
        End Get
    End Property

    Public Function ToReport() As String
        ' The report is eight lines in a fixed order, each a cnk label, then the value, then a
        ' NewLine, which also follows the last line. Numeric values use current-culture ToString
        ' formatting. Any string property holding Nothing makes ToString throw.
        Return StringTable.cnk(1894) & RecordId.ToString() & Environment.NewLine & StringTable.cnk(1904) & DuiHuaKuangMingCheng.ToString() & Environment.NewLine & StringTable.cnk(1920) & ShuRuCanShu1.ToString() & Environment.NewLine & StringTable.cnk(1936) & ShuRuCanShu2.ToString() & Environment.NewLine & StringTable.cnk(1952) & ShuRuCanShu3.ToString() & Environment.NewLine & StringTable.cnk(1968) & FanHuiCanShu1.ToString() & Environment.NewLine & StringTable.cnk(1984) & FanHuiCanShu2.ToString() & Environment.NewLine & StringTable.cnk(2000) & FanHuiCanShu3.ToString() & Environment.NewLine
    End Function

    ''' <summary>
    ''' Start and end times are stored exactly as given, with no check that the end follows the
    ''' start.
    ''' </summary>
    Public Function GetStartTime() As DateTime
        Return m_StartTime
    End Function

    Public Sub SetStartTime(ByVal value As DateTime)
        m_StartTime = value
    End Sub

    Public Function GetEndTime() As DateTime
        Return m_EndTime
    End Function

    Public Sub SetEndTime(ByVal value As DateTime)
        m_EndTime = value
    End Sub
End Class
End Namespace
