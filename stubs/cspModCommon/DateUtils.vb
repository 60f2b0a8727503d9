' Stand-in for the maker's cspModCommon.DateUtils: date ranges walked by month, by day blocks and by week.
Namespace cspModCommon

    Public Class DateUtils
        ''' <summary>The first day of each month from s's month to e's month.</summary>
        Public Shared Iterator Function LoopMonthRange(s As Date, e As Date) As IEnumerable(Of Date)
            Dim d = New Date(s.Year, s.Month, 1)
            While d <= e
                Yield d
                d = d.AddMonths(1)
            End While
        End Function
        ''' <summary>s..e cut into blocks of days days: (first, last) of each.</summary>
        Public Shared Iterator Function LoopDayRange(s As Date, e As Date, days As Integer) As IEnumerable(Of Tuple(Of Date, Date))
            Dim d = s.Date
            While d <= e.Date
                Dim last = d.AddDays(days - 1)
                If last > e.Date Then last = e.Date
                Yield Tuple.Create(d, last)
                d = last.AddDays(1)
            End While
        End Function
        ''' <summary>The week (Sunday to Saturday) holding d.</summary>
        Public Shared Function RangeOfWeek(d As Date) As WeekRange
            Dim b = d.Date.AddDays(-CInt(d.DayOfWeek))
            Return New WeekRange With {.Begin = b, .Last = b.AddDays(6)}
        End Function
        Public Class WeekRange
            Public Property Begin As Date
            Public Property Last As Date
        End Class
    End Class
End Namespace
