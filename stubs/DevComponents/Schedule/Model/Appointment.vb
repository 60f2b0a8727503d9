' Stand-in for DevComponents.Schedule.Model.Appointment: one appointment of a calendar model.
Namespace DevComponents.Schedule.Model
    Public Class Appointment
        Public Const CategoryOrange As String = "Orange"
        Public Const TimerMarkerOutOfOffice As String = "OutOfOffice"

        Public Property StartTime As Date
        Public Property EndTime As Date
        Public Property OwnerKey As String = ""
        Public Property Subject As String = ""
        Public Property Description As String = ""
        Public Property CategoryColor As String = ""
        Public Property TimeMarkedAs As String = ""
        Public Property Tag As Object
    End Class
End Namespace
