' Stand-in for the maker's cspCalculateStructure.clsCalculateStructure.wysRecord: a record that holds the fields its callers read and write.
Namespace cspCalculateStructure
    Partial Public Class clsCalculateStructure
        Public Structure wysRecord
            Public Dcode As String
            Public Code As String
            Public ReadResult As String
            Public korMyung As String
            Public Ilto As String
            Public Haesu As String
            Public Yongbup As String
            Public hCode As String
            Public mCode As String
            Public AllCancel As String
            Public yCode As String
        End Structure
    End Class
End Namespace
