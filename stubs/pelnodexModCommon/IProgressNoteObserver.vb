' Stand-in for the maker's pelnodexModCommon.IProgressNoteObserver: the twin of cspModCommon.IProgressNoteObserver (the same members, so a screen is an observer of both).
Namespace pelnodexModCommon
    Public Interface IProgressNoteObserver
        Inherits cspModCommon.IProgressNoteObserver
    End Interface
End Namespace
