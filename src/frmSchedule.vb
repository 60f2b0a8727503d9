' Loads one chart's schedule rows from the ptschedule table into a calendar view and lets the user
' switch between day, week, month, year and timeline layouts. On load, each matching row becomes
' one appointment whose owner, times and subject come from its columns. The query runs only once,
' so Chart must be set before the form is shown.
Imports cspModCommon.modCommon
Imports DevComponents
Imports DevComponents.Schedule.Model

Public Class frmSchedule
    ''' <summary>
    ''' Read only by PTSchedule during Load, so changing it afterwards does not reload the calendar.
    ''' </summary>
    Public Chart As String = ""
    Private Sub btn_Day_Click(sender As Object, e As EventArgs) Handles btn_Day.Click
        CalendarView1.SelectedView = DevComponents.DotNetBar.Schedule.eCalendarView.Day
    End Sub
    Private Sub btn_Week_Click(sender As Object, e As EventArgs) Handles btn_Week.Click
        CalendarView1.SelectedView = DevComponents.DotNetBar.Schedule.eCalendarView.Week
    End Sub
    Private Sub btn_Month_Click(sender As Object, e As EventArgs) Handles btn_Month.Click
        CalendarView1.SelectedView = DevComponents.DotNetBar.Schedule.eCalendarView.Month
    End Sub
    Private Sub btn_Year_Click(sender As Object, e As EventArgs) Handles btn_Year.Click
        CalendarView1.SelectedView = DevComponents.DotNetBar.Schedule.eCalendarView.Year
    End Sub
    Private Sub btn_TimeLine_Click(sender As Object, e As EventArgs) Handles btn_TimeLine.Click
        CalendarView1.SelectedView = DevComponents.DotNetBar.Schedule.eCalendarView.TimeLine
    End Sub
    Private Sub frmSchedule_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        PTSchedule()
    End Sub
    Private Sub PTSchedule()


        Dim dt As New DataTable
        Dim sql As String
        sql = ""
        sql += vbLf & "Select * "
        sql += vbLf & "from ptschedule"
        ' Doubling quotes keeps the value inside the SQL literal, so O'Neil becomes 'O''Neil'; a
        ' Nothing chart is treated as an empty string.
        sql += vbLf & "where ps_chart = '" & If(Chart, "").Replace("'", "''") & "'"

        dt = My_SELECT(DbConnection, sql, WSREC.DBDir)

        If dt.Rows.Count > 0 Then
            For r As Integer = 0 To dt.Rows.Count - 1
                Dim A1 As Appointment = New Appointment
                ' Date and time text are joined with a space and converted implicitly to DateTime,
                ' so a row whose joined text cannot be parsed as a date raises an error during
                ' load.
                A1.StartTime = Dtrim(dt.Rows(r)("ps_ymd")) & " " & Ttrim(dt.Rows(r)("ps_stime"))
                A1.EndTime = Dtrim(dt.Rows(r)("ps_ymd")) & " " & Ttrim(dt.Rows(r)("ps_etime"))
                A1.OwnerKey = dt.Rows(r)("ps_suname")
                A1.Subject = "물리치료 " & dt.Rows(r)("ps_ysmyung")
                A1.Description = "Custom description for this appointment"
                A1.CategoryColor = Appointment.CategoryOrange
                A1.TimeMarkedAs = Appointment.TimerMarkerOutOfOffice
                CalendarView1.CalendarModel.Appointments.Add(A1)

            Next
        End If
        dt = Nothing
    End Sub
End Class
