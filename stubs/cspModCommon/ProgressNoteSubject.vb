' Stand-in for the maker's progress-note subject of cspModCommon (served by Bootstrapper): keeps the screens that
' subscribed, with the main window that owns each, and hands them the text a screen sends.
Namespace cspModCommon
    Public Class ProgressNoteSubject
        Implements pelnodexModCommon.IProgressNoteSubject

        Private ReadOnly _observers As New List(Of KeyValuePair(Of Object, IProgressNoteObserver))

        Public ReadOnly Property HasObservers As Boolean Implements IProgressNoteSubject.HasObservers
            Get
                Return _observers.Count > 0
            End Get
        End Property

        Public Sub Subscribe(owner As Object, observer As IProgressNoteObserver) Implements IProgressNoteSubject.Subscribe
            If observer Is Nothing OrElse _observers.Any(Function(o) o.Value Is observer) Then Return
            _observers.Add(New KeyValuePair(Of Object, IProgressNoteObserver)(owner, observer))
        End Sub

        Public Sub Unsubscribe(observer As IProgressNoteObserver) Implements IProgressNoteSubject.Unsubscribe
            _observers.RemoveAll(Function(o) o.Value Is observer)
        End Sub

        Public Sub Notify(progress As String) Implements IProgressNoteSubject.Notify
            For Each o In _observers.ToList()
                o.Value.UpdateProgress(progress)
            Next
        End Sub
    End Class
End Namespace
