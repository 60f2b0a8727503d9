' Stand-in for the maker's cspCalculateStructure.clsCalculateStructure.hCheopDataListRecord: a record that holds the fields its callers read and write.
Namespace cspCalculateStructure
    Partial Public Class clsCalculateStructure
        Public Class hCheopDataListRecord
            Public Sungbun As String
            Public Yakjae As String
            Public Code As String
            Public Volumn As Double
            Public Danwi As String
            Public Auto As Long
            Public Status As String
            Public Dup As String
            Public cdAuto As Long
        End Class
    End Class
End Namespace
