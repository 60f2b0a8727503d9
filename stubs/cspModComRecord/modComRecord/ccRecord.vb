' Stand-in for the maker's cspModComRecord.modComRecord.ccRecord: a record that holds the fields its callers read and write.
Namespace cspModComRecord
    Partial Public Module modComRecord
        Public Structure ccRecord
            Public Lgroup As String
            Public Mgroup As String
            Public Sgroup As String
            Public Myung As String
            Public Code As String
            Public Etc1 As String
            Public Myung2 As String
        End Structure
    End Module
End Namespace
