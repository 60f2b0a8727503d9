' Stand-in for the maker's cspModCommon.IProgressNoteSubject: tells its observers of progress-note text.
Namespace cspModCommon

    Public Interface IProgressNoteSubject
        ReadOnly Property HasObservers As Boolean
        Sub Subscribe(owner As Object, observer As IProgressNoteObserver)
        Sub Unsubscribe(observer As IProgressNoteObserver)
        Sub Notify(progress As String)
    End Interface
End Namespace
