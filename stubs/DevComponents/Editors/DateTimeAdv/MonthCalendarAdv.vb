' Stand-in for DevComponents.Editors.DateTimeAdv.MonthCalendarAdv as reached through DateTimeInput.MonthCalendar:
' the settings of the drop-down calendar. The calendar itself is the one the DateTimePicker drops down; when it is
' made invisible the owner edits with up/down arrows instead.
Namespace DevComponents.Editors.DateTimeAdv
    Public Class MonthCalendarAdv
        Friend Changed As Action
        Private mVisible As Boolean = True

        Public ReadOnly Property BackgroundStyle As New DevComponents.DotNetBar.ElementStyle
        Public ReadOnly Property CommandsBackgroundStyle As New DevComponents.DotNetBar.ElementStyle
        Public ReadOnly Property NavigationBackgroundStyle As New DevComponents.DotNetBar.ElementStyle
        Public Property CalendarDimensions As New Size(1, 1)
        Public Property DaySize As Size
        Public Property DisplayMonth As Date = Date.Today
        Public Property TodayButtonVisible As Boolean
        Public Property ClearButtonVisible As Boolean

        Public Property Visible As Boolean
            Get
                Return mVisible
            End Get
            Set(v As Boolean)
                mVisible = v
                Changed?.Invoke()
            End Set
        End Property
    End Class
End Namespace
