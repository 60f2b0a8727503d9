' Stand-in for the maker's pelnodexModCommon.BesikListModel: the twin of cspModCommon.BesikListModel.
Namespace pelnodexModCommon
    Public Class BesikListModel
        Inherits cspModCommon.BesikListModel
    End Class
End Namespace
