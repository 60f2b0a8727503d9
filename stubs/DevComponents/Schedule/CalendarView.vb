' Stand-in for DevComponents.DotNetBar.Schedule.CalendarView: shows the appointments of its CalendarModel that fall in
' the selected day, week, month or year (all of them on the time line) as a list, one row an appointment.
Imports DevComponents.Schedule.Model

Namespace DevComponents.DotNetBar.Schedule
    Public Class CalendarView
        Inherits System.Windows.Forms.Panel

        Private ReadOnly list As New ListView With {.Dock = DockStyle.Fill, .View = View.Details, .FullRowSelect = True,
                                                    .HideSelection = False, .ShowItemToolTips = True}
        Private mModel As CalendarModel
        Private mView As eCalendarView = eCalendarView.Day
        Private mDate As Date = Date.Today

        Friend Event PeriodChanged As EventHandler

        Public Sub New()
            list.Columns.Add("시작", 120)
            list.Columns.Add("종료", 120)
            list.Columns.Add("내용", 200)
            list.Columns.Add("담당", 80)
            Controls.Add(list)
            CalendarModel = New CalendarModel
        End Sub

        Public ReadOnly Property BackgroundStyle As New ElementStyle
        Public ReadOnly Property TimeIndicator As New TimeIndicator
        ''' <summary>
        ''' These settings are only stored in this stub and change nothing on screen, whereas
        ''' DotNetBar's CalendarView uses TimeSlotDuration, LabelTimeSlots and HighlightCurrentDay
        ''' to lay out and mark its drawn views.
        ''' </summary>
        Public Property ContainerControlProcessDialogKey As Boolean
        Public Property HighlightCurrentDay As Boolean
        Public Property Is24HourFormat As Boolean
        Public Property LabelTimeSlots As Boolean
        Public Property LicenseKey As String = ""
        Public Property MultiUserTabHeight As Integer
        Public Property TimeSlotDuration As Integer = 30

        Public Property CalendarModel As CalendarModel
            Get
                Return mModel
            End Get
            Set(v As CalendarModel)
                If mModel IsNot Nothing Then RemoveHandler mModel.Appointments.Changed, AddressOf ModelChanged
                mModel = v
                If mModel IsNot Nothing Then AddHandler mModel.Appointments.Changed, AddressOf ModelChanged
                ShowAppointments()
            End Set
        End Property

        Public Property SelectedView As eCalendarView
            Get
                Return mView
            End Get
            Set(v As eCalendarView)
                mView = v
                ShowAppointments()
            End Set
        End Property

        ' The day the shown period is built around; the DateNavigator moves it.
        Friend Property ShownDate As Date
            Get
                Return mDate
            End Get
            Set(v As Date)
                mDate = v.Date
                ShowAppointments()
            End Set
        End Property

        Friend Function PeriodStart() As Date
            Select Case mView
                Case eCalendarView.Week : Return mDate.AddDays(-CInt(mDate.DayOfWeek))
                Case eCalendarView.Month : Return New Date(mDate.Year, mDate.Month, 1)
                Case eCalendarView.Year : Return New Date(mDate.Year, 1, 1)
                Case eCalendarView.TimeLine : Return Date.MinValue
                Case Else : Return mDate
            End Select
        End Function

        Friend Function PeriodEnd() As Date
            Select Case mView
                Case eCalendarView.Week : Return PeriodStart().AddDays(7)
                Case eCalendarView.Month : Return PeriodStart().AddMonths(1)
                Case eCalendarView.Year : Return PeriodStart().AddYears(1)
                Case eCalendarView.TimeLine : Return Date.MaxValue
                Case Else : Return mDate.AddDays(1)
            End Select
        End Function

        Private Sub ModelChanged(sender As Object, e As EventArgs)
            ShowAppointments()
        End Sub

        Private Sub ShowAppointments()
            Dim f = If(Is24HourFormat, "yyyy-MM-dd HH:mm", "yyyy-MM-dd tt h:mm")
            Dim s = PeriodStart(), t = PeriodEnd()
            list.BeginUpdate()
            list.Items.Clear()
            If mModel IsNot Nothing Then
                For Each a In mModel.Appointments.Where(Function(x) x.StartTime < t AndAlso x.EndTime >= s).OrderBy(Function(x) x.StartTime)
                    Dim it = list.Items.Add(a.StartTime.ToString(f))
                    it.SubItems.Add(a.EndTime.ToString(f))
                    it.SubItems.Add(a.Subject)
                    it.SubItems.Add(a.OwnerKey)
                    it.ToolTipText = a.Description
                    it.Tag = a
                    Dim c = Color.FromName(a.CategoryColor)
                    If c.IsKnownColor Then it.BackColor = ControlPaint.LightLight(c)
                Next
            End If
            list.EndUpdate()
            RaiseEvent PeriodChanged(Me, EventArgs.Empty)
        End Sub
    End Class
End Namespace
