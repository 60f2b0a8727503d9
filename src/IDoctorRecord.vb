''' <summary>
''' DoctorRecord UI 인터페이스
''' </summary>
Public Interface IDoctorRecord
    ''' <summary>
    ''' The colour variant takes no colour, so the implementer chooses it.
    ''' </summary>
    Sub AppendProgress(text As String)
    Sub AppendProgressWithColor(text As String)
End Interface
