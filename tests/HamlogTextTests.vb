''' <summary>
''' Checks the log parser used by the program on Shift-JIS fixed-width records: cutting a record
''' into fields by byte width, mapping a frequency string to a band number, and turning the date,
''' time and zone fields into a month or a date. UTC records are moved by nine hours for the month,
''' and two-digit years split between 2049 and 1950.
''' </summary>
Public Class HamlogTextTests

    Private ReadOnly log As New yqc.HamlogText

    <Fact>
    Public Sub SplitLogItemCutsFieldsByShiftJisBytes()
        ' The name 山田 takes four of its twelve bytes; the rest of the record keeps its place.
        Dim record = "JA1ABC " & "   " & "100101" & "PM95  " & "7.005  " & "CW " & "山田        " & "J  " &
            "230115" & "1200" & "J" & "599" & "579" & "東京都".PadRight(25) & New String(" "c, 108)

        Dim items = log.SplitLogItem(record)

        ' The record is 200 Shift-JIS bytes, the same width Driver.Record builds. Only the first
        ' fourteen of the sixteen fields are checked.
        Assert.Equal(16, items.Length)
        Assert.Equal({"JA1ABC", "", "100101", "PM95", "7.005", "CW", "山田", "J", "230115", "1200", "J", "599", "579", "東京都"},
                     items.Take(14).ToArray())
        ' A record cut to 150 characters ends before its last fields, so cutting them fails.
        Assert.Throws(Of ArgumentOutOfRangeException)(Sub() log.SplitLogItem(record.Substring(0, 150)))
    End Sub

    ''' <summary>
    ''' Bands run from 1 to 15 in the order listed. A bare "14" or "24" still matches its band, and
    ''' an unmatched string such as "7/14" or "475k" gives 16.
    ''' </summary>
    <Theory>
    <InlineData("1.910", 1), InlineData("3.525", 2), InlineData("7.005", 3), InlineData("10.120", 4)>
    <InlineData("14", 5), InlineData("14.025", 5), InlineData("18.080", 6), InlineData("21.200", 7)>
    <InlineData("24", 8), InlineData("24.9", 8), InlineData("28.500", 9), InlineData("50.100", 10)>
    <InlineData("144.10", 11), InlineData("145.00", 11), InlineData("430.00", 12), InlineData("1200.0", 13)>
    <InlineData("2400", 14), InlineData("5600", 15), InlineData("7/14", 16), InlineData("475k", 16)>
    Public Sub BandDecodeFollowsTheOrderOfItsRules(freq As String, band As Integer)
        Assert.Equal(band, log.BandDecode(freq))
    End Sub

    <Fact>
    Public Sub GetYearMonthMovesUtcByNineHoursAndReadsTwoDigitYears()
        ' 20:00 UTC plus nine hours is 05:00 on 1 February, so the month moves. The same time in J
        ' stays in January.
        Assert.Equal(New DateTime(2023, 2, 1), log.GetYearMonth("230131", "2000", "U"))
        Assert.Equal(New DateTime(2023, 1, 1), log.GetYearMonth("230131", "2000", "J"))
        ' Two-digit year 49 reads as 2049 and 50 as 1950.
        Assert.Equal(New DateTime(2049, 12, 1), log.GetYearMonth("491231", "0000", "J"))
        Assert.Equal(New DateTime(1950, 1, 1), log.GetYearMonth("500101", "0000", "J"))
    End Sub

    <Fact>
    Public Sub GetDateTimeKeepsLocalTimeAndConvertsUtc()
        Assert.Equal(New DateTime(2023, 1, 31, 20, 5, 0), log.GetDateTime("230131", "2005", "J"))
        ' A U time comes back as local time, so converting it back to UTC restores 20:05 whatever
        ' the machine's zone.
        Dim utc = log.GetDateTime("230131", "2005", "U")
        Assert.Equal(DateTimeKind.Local, utc.Kind)
        Assert.Equal(New DateTime(2023, 1, 31, 20, 5, 0), utc.ToUniversalTime())
    End Sub

End Class
