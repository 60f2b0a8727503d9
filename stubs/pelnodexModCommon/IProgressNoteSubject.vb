' Stand-in for the maker's pelnodexModCommon.IProgressNoteSubject: the twin of cspModCommon.IProgressNoteSubject.
Namespace pelnodexModCommon
    Public Interface IProgressNoteSubject
        Inherits cspModCommon.IProgressNoteSubject
    End Interface
End Namespace
