' Builds and holds the settings of one mail-merge job and turns them into text. The constructor
' fills eight hashtables that all use the same five keys, presets every property to an empty
' string, and stamps the start and end times with the current time. BuildCommandLine walks those
' tables in index order, keeps the ones whose flag entry matches a given string, and joins their
' name/value pairs. Describe prints the properties one per line. The time accessors read and
' replace the two stored timestamps.
Namespace MailMerge
Partial Friend Class MailMergeJob
    Public StatusMessage As Object
    Public ResultMessage As Object
    Public ErrorMessage As Object
    Public ConfigTables As Object

    Private startTime As DateTime
    Private endTime As DateTime

    Public Property JobId As Long
    Public Property DataMode As String
    Public Property HeBingNeiRong As String
    Public Property HeBingJieGuo As String
    Public Property HasHeader As String
    Public Property BaoCunLeiXing As String
    Public Property OutputLocation As String
    Public Property HeBingWanCheng As String

    Public Sub New()
        Bootstrapper.Run()
        RegisterInstance(Me)
        StatusMessage = StringTable.GetString(3442)
        ResultMessage = StringTable.GetString(3636)
        ErrorMessage = StringTable.GetString(3714)
        ' The bound 7 gives eight slots, indices 0 to 7, which start as Nothing. Each slot is
        ' filled below, and BuildCommandLine indexes every slot, so a slot left as Nothing would
        ' make it throw.
        ConfigTables = New Hashtable(7) {}
        JobId = 0
        DataMode = ""
        HeBingNeiRong = ""
        HeBingJieGuo = ""
        HasHeader = ""
        BaoCunLeiXing = ""
        OutputLocation = ""
        HeBingWanCheng = ""
        ' Now is formatted with a pattern from StringTable and parsed back with CDate. The stored
        ' time therefore keeps only what that pattern keeps, and the text must parse under the
        ' current culture or CDate throws.
        startTime = CDate(Format(Now, StringTable.GetString(1432)))
        endTime = CDate(Format(Now, StringTable.GetString(1432)))

        ' Hashtable.Add throws on a duplicate key, so the five key strings must all differ. In
        ' table 0 the first two keys map to the same value, and its third and fifth values differ
        ' from those used in tables 1 to 7.
        ConfigTables(0) = New Hashtable()
        ConfigTables(0).Add(StringTable.GetString(1474), StringTable.GetString(1482))
        ConfigTables(0).Add(StringTable.GetString(1490), StringTable.GetString(1482))
        ConfigTables(0).Add(StringTable.GetString(1498), StringTable.GetString(1506))
        ConfigTables(0).Add(StringTable.GetString(1514), StringTable.GetString(1524))
        ConfigTables(0).Add(StringTable.GetString(1530), StringTable.GetString(1524))

        ' Tables 1 to 7 share the values of their last three keys and differ only in the first
        ' two.
        ConfigTables(1) = New Hashtable()
        ConfigTables(1).Add(StringTable.GetString(1474), StringTable.GetString(4032))
        ConfigTables(1).Add(StringTable.GetString(1490), StringTable.GetString(4056))
        ConfigTables(1).Add(StringTable.GetString(1498), StringTable.GetString(1596))
        ConfigTables(1).Add(StringTable.GetString(1514), StringTable.GetString(1524))
        ConfigTables(1).Add(StringTable.GetString(1530), StringTable.GetString(1604))

        ConfigTables(2) = New Hashtable()
        ConfigTables(2).Add(StringTable.GetString(1474), StringTable.GetString(4068))
        ConfigTables(2).Add(StringTable.GetString(1490), StringTable.GetString(4098))
        ConfigTables(2).Add(StringTable.GetString(1498), StringTable.GetString(1596))
        ConfigTables(2).Add(StringTable.GetString(1514), StringTable.GetString(1524))
        ConfigTables(2).Add(StringTable.GetString(1530), StringTable.GetString(1604))

        ConfigTables(3) = New Hashtable()
        ConfigTables(3).Add(StringTable.GetString(1474), StringTable.GetString(4110))
        ConfigTables(3).Add(StringTable.GetString(1490), StringTable.GetString(4138))
        ConfigTables(3).Add(StringTable.GetString(1498), StringTable.GetString(1596))
        ConfigTables(3).Add(StringTable.GetString(1514), StringTable.GetString(1524))
        ConfigTables(3).Add(StringTable.GetString(1530), StringTable.GetString(1604))

        ConfigTables(4) = New Hashtable()
        ConfigTables(4).Add(StringTable.GetString(1474), StringTable.GetString(4150))
        ConfigTables(4).Add(StringTable.GetString(1490), StringTable.GetString(4178))
        ConfigTables(4).Add(StringTable.GetString(1498), StringTable.GetString(1596))
        ConfigTables(4).Add(StringTable.GetString(1514), StringTable.GetString(1524))
        ConfigTables(4).Add(StringTable.GetString(1530), StringTable.GetString(1604))

        ConfigTables(5) = New Hashtable()
        ConfigTables(5).Add(StringTable.GetString(1474), StringTable.GetString(4190))
        ConfigTables(5).Add(StringTable.GetString(1490), StringTable.GetString(4220))
        ConfigTables(5).Add(StringTable.GetString(1498), StringTable.GetString(1596))
        ConfigTables(5).Add(StringTable.GetString(1514), StringTable.GetString(1524))
        ConfigTables(5).Add(StringTable.GetString(1530), StringTable.GetString(1604))

        ConfigTables(6) = New Hashtable()
        ConfigTables(6).Add(StringTable.GetString(1474), StringTable.GetString(4232))
        ConfigTables(6).Add(StringTable.GetString(1490), StringTable.GetString(4260))
        ConfigTables(6).Add(StringTable.GetString(1498), StringTable.GetString(1596))
        ConfigTables(6).Add(StringTable.GetString(1514), StringTable.GetString(1524))
        ConfigTables(6).Add(StringTable.GetString(1530), StringTable.GetString(1604))

        ConfigTables(7) = New Hashtable()
        ConfigTables(7).Add(StringTable.GetString(1474), StringTable.GetString(4272))
        ConfigTables(7).Add(StringTable.GetString(1490), StringTable.GetString(4304))
        ConfigTables(7).Add(StringTable.GetString(1498), StringTable.GetString(1596))
        ConfigTables(7).Add(StringTable.GetString(1514), StringTable.GetString(1524))
        ConfigTables(7).Add(StringTable.GetString(1530), StringTable.GetString(1604))
    End Sub

    ''' <summary>
    ''' Returns the joined name/value pairs of the selected tables, or an empty string if no table
    ''' is selected.
    ''' </summary>
    Public Function BuildCommandLine() As String
        Dim result As String = ""
        ' ConfigTables is typed Object, so Length and the indexing below are resolved late, at run
        ' time.
        For index As Integer = 0 To ConfigTables.Length - 1
            ' A table is selected when its entry under key 1514 equals string 1524. The
            ' constructor sets that value in all eight tables, so every table is included unless a
            ' caller changes the entry afterwards.
            If ConfigTables(index)(StringTable.GetString(1514)).ToString() = StringTable.GetString(1524) Then
                ' The outer separator goes only between pairs. With tables A (name a1, value a2)
                ' and B selected, the loop yields a1, sep, a2, then outer-sep, b1, sep, b2, with
                ' no leading or trailing separator.
                If result.Length > 0 Then
                    result = result & StringTable.GetString(1876) & ConfigTables(index)(StringTable.GetString(1474)).ToString() & StringTable.GetString(1882) & ConfigTables(index)(StringTable.GetString(1490)).ToString()
                Else
                    result = ConfigTables(index)(StringTable.GetString(1474)).ToString() & StringTable.GetString(1882) & ConfigTables(index)(StringTable.GetString(1490)).ToString()
                End If
            End If
        Next
        Return result
    End Function

    ''' <summary>
    ''' Each line is a label from StringTable followed by a property value, and every line ends with
    ''' Environment.NewLine, including the last. Calling ToString on a property that has been set to
    ''' Nothing would throw, so properties must hold strings.
    ''' </summary>
    Public Function Describe() As String
        Return StringTable.GetString(1894) & JobId.ToString() & Environment.NewLine & _
            StringTable.GetString(4316) & DataMode.ToString() & Environment.NewLine & _
            StringTable.GetString(4330) & HeBingNeiRong.ToString() & Environment.NewLine & _
            StringTable.GetString(4344) & HeBingJieGuo.ToString() & Environment.NewLine & _
            StringTable.GetString(4358) & HasHeader.ToString() & Environment.NewLine & _
            StringTable.GetString(4372) & BaoCunLeiXing.ToString() & Environment.NewLine & _
            StringTable.GetString(4386) & OutputLocation.ToString() & Environment.NewLine & _
            StringTable.GetString(4400) & HeBingWanCheng.ToString() & Environment.NewLine
    End Function

    ''' <summary>
    ''' The four time accessors copy the values straight through with no checks, so nothing here
    ''' keeps the end time at or after the start time.
    ''' </summary>
    Public Function GetStartTime() As DateTime
        Return startTime
    End Function

    Public Sub SetStartTime(value As DateTime)
        startTime = value
    End Sub

    Public Function GetEndTime() As DateTime
        Return endTime
    End Function

    Public Sub SetEndTime(value As DateTime)
        endTime = value
    End Sub

End Class
End Namespace
