' Stand-in for the DevComponents.DotNetBar.Schedule enumerations that the screens set.
Namespace DevComponents.DotNetBar.Schedule
    Public Enum eCalendarView
        None
        Day
        Week
        Month
        Year
        TimeLine
    End Enum
End Namespace
