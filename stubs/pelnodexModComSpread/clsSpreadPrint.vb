' Stand-in for the maker's pelnodexModComSpread.clsSpreadPrint, the twin of cspModComSpread.clsSpreadPrint.
Namespace pelnodexModComSpread
    Public Class clsSpreadPrint
        Inherits cspModComSpread.clsSpreadPrint
    End Class
End Namespace
