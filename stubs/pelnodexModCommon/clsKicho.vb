' Stand-in for the maker's pelnodexModCommon.clsKicho, the twin of cspModCommon.clsKicho: it hands over to it.
Namespace pelnodexModCommon
    Public Class clsKicho
        Inherits cspModCommon.clsKicho
    End Class
End Namespace
