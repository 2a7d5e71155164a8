Public Enum LogItem
    callsign
    ext
    code
    gl
    freq
    mode
    name
    qsl
    _date
    time
    tz
    myrst
    his
    qth
    rmk1
    rmk2
End Enum

Public Class HamlogText
    ''' <summary>
    ''' Byte widths of the 16 fields in LogItem order. They sum to 200, so a record must encode to
    ''' at least 200 bytes or GetString throws.
    ''' </summary>
    Dim LogItemLength() As Integer = {7, 3, 6, 6, 7, 3, 12, 3, 6, 4, 1, 3, 3, 28, 54, 54}
    Public ReadOnly BandList() As String = {"1.9", "3.5", "7", "10", "14", "18", "21", "24", "28", "50", "144", "430", "1200", "2400", "5600", "etc"}
    Dim noOfLogItemValue As Integer = LogItemLength.Length

    ReadOnly Property NoOfLogItem() As Integer
        Get
            Return noOfLogItemValue
        End Get
    End Property

    Public Function SplitLogItem(ByVal buff As String) As String()
        Dim src() As Byte
        Dim ret() As String
        Dim curpos As Integer

        ' Code page 932 is Shift JIS, so the widths count bytes. A double-byte character takes two
        ' bytes of its field.
        Dim sjis As System.Text.Encoding = System.Text.Encoding.GetEncoding(932)
        src = sjis.GetBytes(buff)
        ReDim ret(noOfLogItemValue - 1)
        curpos = 0
        For i As Integer = 0 To noOfLogItemValue - 1
            ' Each field starts where the previous one ended, so the widths are applied in LogItem
            ' order. Trim removes the space padding.
            ret(i) = sjis.GetString(src, curpos, LogItemLength(i)).Trim
            curpos += LogItemLength(i)
        Next
        Return ret
    End Function

    ''' <summary>
    ''' Returns a 1-based position in BandList, so subtract one to index it. 16 means "etc". The
    ''' order of tests matters: "144" and "145" must skip the 14 test to reach 11, and "24.9"
    ''' gives 8 while "2400" gives 14.
    ''' </summary>
    Public Function BandDecode(ByVal freq As String) As Integer
        'return area no / BandList
        If Text.RegularExpressions.Regex.IsMatch(freq, "^.*\/.*") Then
            ' A frequency containing "/" is treated as "etc", whatever its digits are.
            Return 16
        ElseIf Text.RegularExpressions.Regex.IsMatch(freq, "^1\..*") Then
            Return 1
        ElseIf Text.RegularExpressions.Regex.IsMatch(freq, "^3\..*") Then
            Return 2
        ElseIf Text.RegularExpressions.Regex.IsMatch(freq, "^7.*") Then
            Return 3
        ElseIf Text.RegularExpressions.Regex.IsMatch(freq, "^10.*") Then
            Return 4
        ElseIf Text.RegularExpressions.Regex.IsMatch(freq, "^14$|^14[^45].*") Then
            Return 5
        ElseIf Text.RegularExpressions.Regex.IsMatch(freq, "^18.*") Then
            Return 6
        ElseIf Text.RegularExpressions.Regex.IsMatch(freq, "^21.*") Then
            Return 7
        ElseIf Text.RegularExpressions.Regex.IsMatch(freq, "^24$|^24[^0-9].*") Then
            Return 8
        ElseIf Text.RegularExpressions.Regex.IsMatch(freq, "^2[89].*") Then
            Return 9
        ElseIf Text.RegularExpressions.Regex.IsMatch(freq, "^5[0-5].*") Then
            Return 10
        ElseIf Text.RegularExpressions.Regex.IsMatch(freq, "^14[45].*") Then
            Return 11
        ElseIf Text.RegularExpressions.Regex.IsMatch(freq, "^43.*") Then
            Return 12
        ElseIf Text.RegularExpressions.Regex.IsMatch(freq, "^12.*") Then
            Return 13
        ElseIf Text.RegularExpressions.Regex.IsMatch(freq, "^24[0-9].*") Then
            Return 14
        ElseIf Text.RegularExpressions.Regex.IsMatch(freq, "^5[6-9].*") Then
            Return 15
        Else
            Return 16
        End If
    End Function

    Public Function GetDateTime(ByVal _date As String, ByVal time As String, ByVal tz As String) As DateTime
        Dim dd, hh, mm, year, month As Integer
        Dim ret As DateTime

        ' The date is yymmdd and the time is hhmm. Implicit conversion to Integer throws on
        ' non-digit text.
        year = _date.Substring(0, 2)
        month = _date.Substring(2, 2)
        dd = _date.Substring(4, 2)
        hh = time.Substring(0, 2)
        mm = time.Substring(2, 2)

        ' Two-digit years pivot at 50, so 49 gives 2049 and 50 gives 1950.
        If year < 50 Then year += 2000 Else year += 1900
        ret = New DateTime(year, month, dd, hh, mm, 0)
        ' Only "U" converts. The DateTime is Unspecified, so ToLocalTime treats it as UTC and
        ' shifts it to the machine's zone; any other tz value keeps the logged time.
        If tz = "U" Then
            ret = ret.ToLocalTime
        End If
        Return ret
    End Function

    Public Function GetYearMonth(ByVal _date As String, ByVal time As String, ByVal tz As String) As DateTime
        Dim dd, hh, mm, year, month As Integer
        ' This is a fixed nine-hour offset, independent of the machine's time zone, unlike
        ' GetDateTime.
        Dim timeDiff As New TimeSpan(9, 0, 0)
        Dim ret As DateTime

        year = _date.Substring(0, 2)
        month = _date.Substring(2, 2)
        dd = _date.Substring(4, 2)
        hh = time.Substring(0, 2)
        mm = time.Substring(2, 2)

        If year < 50 Then year += 2000 Else year += 1900
        ret = New DateTime(year, month, dd, hh, mm, 0)
        If tz = "U" Then
            ' UTC times are shifted first, so the month can roll over. For example, 990331 1630 U
            ' becomes 1999-04-01 01:30.
            ret = ret.Add(timeDiff).Date
        End If
        ' Only the year and month survive, pinned to day 1. The example above yields 1999-04-01.
        ret = New DateTime(ret.Year, ret.Month, 1)
        Return ret
    End Function

End Class
