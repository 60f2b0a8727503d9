' Stand-in for DevComponents.DotNetBar.Schedule.TimeIndicator: the current-time marker of a CalendarView, kept as set.
Namespace DevComponents.DotNetBar.Schedule
    Public Class TimeIndicator
        Public Property BorderColor As Color
        Public Property Tag As Object
    End Class
End Namespace
