' Stand-in for the maker's pelnodexModCommon.ClickColor: the twin of cspModCommon.ClickColor (the same colours).
Namespace pelnodexModCommon
    Public Class ClickColor
        Inherits cspModCommon.ClickColor
    End Class
End Namespace
