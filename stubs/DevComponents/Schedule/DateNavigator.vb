' Stand-in for DevComponents.DotNetBar.Schedule.DateNavigator: a strip with previous/next buttons that moves the
' period its CalendarView shows, and the shown period between them.
Namespace DevComponents.DotNetBar.Schedule
    Public Class DateNavigator
        Inherits System.Windows.Forms.Panel

        Private ReadOnly prevButton As New Button With {.Text = "◀", .Dock = DockStyle.Left, .Width = 30, .FlatStyle = FlatStyle.Flat}
        Private ReadOnly nextButton As New Button With {.Text = "▶", .Dock = DockStyle.Right, .Width = 30, .FlatStyle = FlatStyle.Flat}
        Private ReadOnly period As New Label With {.Dock = DockStyle.Fill, .TextAlign = ContentAlignment.MiddleCenter}
        Private mView As CalendarView

        Public Sub New()
            Controls.Add(period)
            Controls.Add(prevButton)
            Controls.Add(nextButton)
            AddHandler prevButton.Click, Sub() Shift(-1)
            AddHandler nextButton.Click, Sub() Shift(1)
        End Sub

        Public Property CanvasColor As Color
        Public Property DisabledBackColor As Color
        ' DevComponents.DotNetBar panel style (Style.BackColor1.Color...), held as set.
        Public ReadOnly Property Style As New DevComponents.DotNetBar.PanelStyle

        Public Property CalendarView As CalendarView
            Get
                Return mView
            End Get
            Set(v As CalendarView)
                If mView IsNot Nothing Then RemoveHandler mView.PeriodChanged, AddressOf ShowPeriod
                mView = v
                If mView IsNot Nothing Then AddHandler mView.PeriodChanged, AddressOf ShowPeriod
                ShowPeriod(Nothing, EventArgs.Empty)
            End Set
        End Property

        Private Sub Shift(steps As Integer)
            If mView Is Nothing Then Return
            Dim d = mView.ShownDate
            Select Case mView.SelectedView
                Case eCalendarView.Week : d = d.AddDays(7 * steps)
                Case eCalendarView.Month : d = d.AddMonths(steps)
                Case eCalendarView.Year, eCalendarView.TimeLine : d = d.AddYears(steps)
                Case Else : d = d.AddDays(steps)
            End Select
            mView.ShownDate = d
        End Sub

        Private Sub ShowPeriod(sender As Object, e As EventArgs)
            If mView Is Nothing Then
                period.Text = ""
            ElseIf mView.SelectedView = eCalendarView.TimeLine Then
                period.Text = "전체"
            Else
                Dim s = mView.PeriodStart(), t = mView.PeriodEnd().AddDays(-1)
                period.Text = If(s = t, s.ToString("yyyy-MM-dd (ddd)"), s.ToString("yyyy-MM-dd") & " ~ " & t.ToString("yyyy-MM-dd"))
            End If
        End Sub
    End Class
End Namespace
