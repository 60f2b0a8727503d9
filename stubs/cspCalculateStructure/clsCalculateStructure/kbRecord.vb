' Stand-in for the maker's cspCalculateStructure.clsCalculateStructure.kbRecord: a record that holds the fields its callers read and write.
Namespace cspCalculateStructure
    Partial Public Class clsCalculateStructure
        Public Structure kbRecord
            Public Gyobu As Integer
            Public Gigan As String
            Public Chongto As Integer
        End Structure
    End Class
End Namespace
