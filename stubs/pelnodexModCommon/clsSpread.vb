' Stand-in for the maker's pelnodexModCommon.clsSpread: the twin of cspModCommon.clsSpread (the same members).
Namespace pelnodexModCommon
    Public Class clsSpread
        Inherits cspModCommon.clsSpread
    End Class
End Namespace
