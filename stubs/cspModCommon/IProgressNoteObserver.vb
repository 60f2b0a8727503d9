' Stand-in for the maker's cspModCommon.IProgressNoteObserver: a screen told of progress-note text.
Namespace cspModCommon

    Public Interface IProgressNoteObserver
        Sub UpdateProgress(progress As String)
        Sub UpdateProgressWithColor(progress As String)
    End Interface
End Namespace
