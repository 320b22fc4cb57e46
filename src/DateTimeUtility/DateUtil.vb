' Compares DateTime values by formatting each to a fixed digit string and comparing the strings,
' so only the formatted parts count. The date or time part is built or stripped by formatting a
' string and parsing it back with CDate. The three-argument DTEqual relies on JoinDateTime, and
' StrDate relies on SetNullTime.
Namespace DateTimeUtility
''' <summary>
''' 日付に関するユーティリティクラス
''' </summary>
''' <remarks>
''' </remarks>
Public Class DateUtil
    ''' <summary>
    ''' 日付の比較
    ''' </summary>
    ''' <remarks></remarks>
    Public Shared Function DateEqual(ByVal Date1 As DateTime, ByVal Date2 As DateTime) As Boolean
        ' Only year, month and day enter the string, so two values on the same day with different
        ' times are equal.
        Return (Date1.ToString("yyyyMMdd").Equals(Date2.ToString("yyyyMMdd")))
    End Function

    ''' <summary>
    ''' 時刻の比較
    ''' </summary>
    ''' <remarks></remarks>
    Public Shared Function TimeEqual(ByVal Time1 As DateTime, ByVal Time2 As DateTime) As Boolean
        ' Seconds are dropped and the date is ignored: 09:30:15 and 09:30:59 both format to "0930"
        ' and compare equal.
        Return (Time1.ToString("HHmm").Equals(Time2.ToString("HHmm")))
    End Function

    ''' <summary>
    ''' 日時の比較(年月日・時分)
    ''' </summary>
    ''' <remarks></remarks>
    Public Shared Function DTEqual(ByVal DT1 As DateTime, ByVal DT2 As DateTime) As Boolean
        ' Both values are cut to the minute before comparing, so they may differ in seconds and
        ' still be equal.
        Return (DT1.ToString("yyyyMMddHHmm").Equals(DT2.ToString("yyyyMMddHHmm")))
    End Function

    ''' <summary>
    ''' 日付と時刻を結合した日時の比較(年月日・時分)
    ''' </summary>
    ''' <remarks></remarks>
    Public Shared Function DTEqual(ByVal Date1 As DateTime, ByVal Time1 As DateTime, ByVal DT2 As DateTime) As Boolean
        Return (JoinDateTime(Date1, Time1).ToString("yyyyMMddHHmm").Equals(DT2.ToString("yyyyMMddHHmm")))
    End Function

    ''' <summary>
    ''' 時刻をnull(00:00:00)に設定
    ''' </summary>
    ''' <remarks></remarks>
    Public Shared Function SetNullTime(ByVal Value As DateTime) As DateTime
        Return CDate("#" & Value.ToString("M/d/yyyy 00:00:00") & "#")
    End Function

    ''' <summary>
    ''' 日付をnull(01/01/0001)に設定
    ''' </summary>
    ''' <remarks></remarks>
    Public Shared Function SetNullDate(ByVal Value As DateTime) As DateTime
        ' The result keeps the hours and minutes of Value on the first day of year 1, with seconds
        ' zeroed.
        Return CDate("#01/01/0001 " & Value.ToString("HH:mm") & ":00#")
    End Function

    ''' <summary>
    ''' 日時の結合
    ''' </summary>
    ''' <remarks></remarks>
    Public Shared Function JoinDateTime(ByVal dDate As DateTime, ByVal dTime As DateTime) As DateTime
        ' The day comes from dDate and the hours and minutes from dTime; seconds and fractions of
        ' either are dropped.
        Return CDate("#" & dDate.ToString("M/d/yyyy") & " " & dTime.ToString("HH:mm") & ":00#")
    End Function

    ''' <summary>
    ''' DateをString(#M/d/yyyy#)に変換
    ''' </summary>
    ''' <remarks></remarks>
    Public Shared Function DateStr(ByVal Value As DateTime) As String
        Return "#" & Value.ToString("M/d/yyyy") & "#"
    End Function

    ''' <summary>
    ''' StringをDate(yyyy/MM/dd 00:00:00)に変換
    ''' </summary>
    ''' <remarks></remarks>
    Public Shared Function StrDate(ByVal Value As String) As DateTime
        ' Slashes are removed first, so slashed and unslashed input both work, but the year must
        ' have four digits and the month and day two each, because the substrings are taken at
        ' fixed positions.
        Dim v As String = Value.Replace("/", "")
        Dim y As Integer = Integer.Parse(v.Substring(0, 4))
        Dim m As Integer = Integer.Parse(v.Substring(4, 2))
        Dim d As Integer = Integer.Parse(v.Substring(6, 2))

        Return SetNullTime(New DateTime(y, m, d))
    End Function
End Class

End Namespace
