' Stand-in for the maker's pelnodexModCommon.CsLog: the twin of cspModCommon.CsLog (the same members).
Namespace pelnodexModCommon
    Public Class CsLog
        Inherits cspModCommon.CsLog
    End Class
End Namespace
