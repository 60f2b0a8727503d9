' Stand-in for the maker's cspCalculateStructure.clsCalculateStructure.JyReduceStructure: a record that holds the fields its callers read and write.
Namespace cspCalculateStructure
    Partial Public Class clsCalculateStructure
        Public Structure JyReduceStructure
            Public jyAuto As Long
            Public jrAuto As Long
            Public Ymd As String
            Public ilto As String
            Public haesu As String
            Public yongbup As String
            Public oilto As String
            Public ohaesu As String
            Public oyongbup As String
            Public User As String
            Public UserDate As String
            Public jyData As jyRecord
            Public Auto As Long
        End Structure
    End Class
End Namespace
