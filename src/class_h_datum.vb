''' <summary>
''' Calendar weeks as ISO 8601 counts them: weeks begin on Monday, and week 1 holds the year's first
''' Thursday.
''' </summary>
Public Class h_datum

    ''' <summary>
    ''' The number of weeks in the year (52 or 53); 28 December always lies in the last one.
    ''' </summary>
    Public Shared Function Woche_anz(ByVal xjahr As Integer) As Integer

        Return CInt(DateDiff(DateInterval.Day, woche_montag_datum(1, xjahr), New Date(xjahr, 12, 28)) \ 7) + 1

    End Function

    ''' <summary>
    ''' The Monday of week xwoche; week 1 holds 4 January.
    ''' </summary>
    Public Shared Function woche_montag_datum(ByVal xwoche As Integer, ByVal xjahr As Integer) As Date

        Dim x4_jaenner As New Date(xjahr, 1, 4)

        Return x4_jaenner.AddDays(-Weekday(x4_jaenner, FirstDayOfWeek.Monday) + 1 + 7 * (xwoche - 1))

    End Function

End Class
