' Stand-in for the maker's pelnodexModCommon.BesikListData: the twin of cspModCommon.BesikListData, giving the pelnodex model.
Namespace pelnodexModCommon
    Public Class BesikListData
        Inherits cspModCommon.BesikListData
        Public Shared Shadows Function GetModel(fields As String, where As String) As BesikListModel
            Return GetList(Of BesikListModel)(fields, where).FirstOrDefault()
        End Function
    End Class
End Namespace
