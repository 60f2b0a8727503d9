''' <summary>
''' Holds assembly-internal string fields for one date (Ymd), including display text and a doctor
''' name.
''' </summary>
Public Class CalendarDisplayInfo
    Friend Property Ymd As String
    Friend Property Weibgu As String
    Friend Property Dd As String
    Friend Property Yuhyung As String
    Friend Property Jinchal As String
    Friend Property Chojae As String
    Friend Property CalText As String
    Friend Property 위탁진료 As String
    Friend Property DoctorMyung As String
End Class
