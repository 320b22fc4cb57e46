Imports MOManager.DateTimeUtility

''' <summary>
''' Checks the DateUtil helpers against fixed dates, and GetNextID against the working folder's Data
''' files.
''' </summary>
Public Class DateUtilTests
    <Fact>
    Public Sub ComparisonsLookOnlyAtTheirOwnParts()
        ' DateEqual looks at the calendar date only, so 01:00 and 23:59 on the same day are equal.
        Assert.True(DateUtil.DateEqual(#3/5/2020 1:00:00 AM#, #3/5/2020 11:59:00 PM#))
        Assert.False(DateUtil.DateEqual(#3/5/2020#, #3/6/2020#))
        ' TimeEqual ignores the date and the seconds, so 14:27:05 and 14:27:59 match. The next
        ' line shows that 14:27 and 02:27 do not, so hours are compared on the 24-hour clock.
        Assert.True(DateUtil.TimeEqual(#1/1/2001 2:27:05 PM#, #3/5/2020 2:27:59 PM#))
        Assert.False(DateUtil.TimeEqual(#3/5/2020 2:27:00 PM#, #3/5/2020 2:27:00 AM#))
        Assert.True(DateUtil.DTEqual(#3/5/2020 2:27:05 PM#, #3/5/2020 2:27:59 PM#))
        Assert.False(DateUtil.DTEqual(#3/5/2020 2:27:00 PM#, #3/6/2020 2:27:00 PM#))
        ' With three arguments, the date of the first and the time of the second are joined and
        ' compared with the third, down to the minute.
        Assert.True(DateUtil.DTEqual(#3/5/2020 9:00:00 AM#, #1/1/2001 2:27:00 PM#, #3/5/2020 2:27:30 PM#))
        Assert.False(DateUtil.DTEqual(#3/5/2020#, #1/1/2001 2:27:00 PM#, #3/5/2020 2:28:00 PM#))
    End Sub

    <Fact>
    Public Sub NullTimeNullDateAndJoin()
        Assert.Equal(#3/5/2020#, DateUtil.SetNullTime(#3/5/2020 2:27:45 PM#))
        ' SetNullDate moves the time onto 0001-01-01 and drops the seconds, as JoinDateTime does
        ' below.
        Assert.Equal(New Date(1, 1, 1, 14, 27, 0), DateUtil.SetNullDate(#3/5/2020 2:27:45 PM#))
        Assert.Equal(#3/5/2020 2:27:00 PM#, DateUtil.JoinDateTime(#3/5/2020 11:00:00 PM#, #1/1/2001 2:27:45 PM#))
    End Sub

    <Fact>
    Public Sub DateStrIsARowFilterLiteral()
        Assert.Equal("#3/5/2020#", DateUtil.DateStr(#3/5/2020 2:27:45 PM#))
        Dim table As New DataTable
        table.Columns.Add("D", GetType(Date))
        table.Rows.Add(#3/5/2020#)
        table.Rows.Add(#5/3/2020#)
        ' DataTable.Select reads the literal month first: only March 5 matches, not May 3.
        Assert.Equal({#3/5/2020#}, table.Select("D = " & DateUtil.DateStr(#3/5/2020#)).Select(Function(r) CDate(r("D"))))
    End Sub

    <Fact>
    Public Sub StrDateReadsYearMonthDayWithOrWithoutSlashes()
        Assert.Equal(#3/5/2020#, DateUtil.StrDate("2020/03/05"))
        Assert.Equal(#3/5/2020#, DateUtil.StrDate("20200305"))
        ' A month and day without leading zeros are refused.
        Assert.ThrowsAny(Of Exception)(Function() DateUtil.StrDate("2020/3/5"))
    End Sub

    <Fact>
    Public Sub NextIdIsOneMoreThanTheHighestInTheFileOrOneForAnEmptyFile()
        ' Malls.xml holds row 41 from the prepare step, so the next ID is 42; once every order row
        ' is removed, the next ID is 1.
        Run(Sub(main)
                Assert.Equal("42", MOManager.modCommon.GetNextID("Malls"))
                Dim orders As DataTable = ReadData("Orders.xml")
                orders.Rows.Clear()
                Using db As New MOManager.XMLDatabase.XmlDb(".\Data", "Orders.xml", Text.Encoding.UTF8)
                    Assert.True(db.SaveAll(orders))
                End Using
                Assert.Equal("1", MOManager.modCommon.GetNextID("Orders"))
            End Sub, Sub() AddRow("Malls.xml", 41, "楽天", "", "", True))
    End Sub
End Class
