' Stand-in for the maker's pelnodexModCommon.clsIt: the twin of cspModCommon.clsIt (the same members).
Namespace pelnodexModCommon
    Public Class clsIt
        Inherits cspModCommon.clsIt
    End Class
End Namespace
