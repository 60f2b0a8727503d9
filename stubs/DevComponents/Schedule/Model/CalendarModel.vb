' Stand-in for DevComponents.Schedule.Model.CalendarModel: the data a CalendarView shows.
Namespace DevComponents.Schedule.Model
    Public Class CalendarModel
        Public ReadOnly Property Appointments As New AppointmentCollection
    End Class
End Namespace
