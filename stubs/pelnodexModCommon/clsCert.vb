' Stand-in for the maker's pelnodexModCommon.clsCert, the twin of cspModCommon.clsCert (no certificate server
' here either): it hands over to cspModCommon.clsCert.
Namespace pelnodexModCommon
    Public Class clsCert
        Inherits cspModCommon.clsCert
    End Class
End Namespace
