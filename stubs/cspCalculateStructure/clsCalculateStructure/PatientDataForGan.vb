' Stand-in for the maker's cspCalculateStructure.clsCalculateStructure.PatientDataForGan: a record that holds the fields its callers read and write.
Namespace cspCalculateStructure
    Partial Public Class clsCalculateStructure
        Public Structure PatientDataForGan
            Public Saup As String
            Public Weibgu As String
            Public Chart As String
            Public Suname As String
            Public Yuhyung As String
            Public Ymd As String
            Public Jinchal As String
            Public Ibymd As String
        End Structure
    End Class
End Namespace
