' Stand-in for the maker's pelnodexModCommon.ProgressNoteModel: the twin of cspModCommon.ProgressNoteModel (the same members).
Namespace pelnodexModCommon
    Public Class ProgressNoteModel
        Inherits cspModCommon.ProgressNoteModel
    End Class
End Namespace
