' Stand-in for the maker's pelnodexModCommon.clsSelectionTextColor: the twin of cspModCommon.clsSelectionTextColor (the same members).
Namespace pelnodexModCommon
    Public Class clsSelectionTextColor
        Inherits cspModCommon.clsSelectionTextColor
    End Class
End Namespace
