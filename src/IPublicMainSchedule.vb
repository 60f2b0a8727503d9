''' <summary>
''' Base contract with a read-only ScheduleX date, inherited by IPublicMain.
''' </summary>
Public Interface IPublicMainSchedule
    ReadOnly Property ScheduleX As Date
End Interface
