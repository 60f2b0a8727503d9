' Stand-in for the maker's cspCalculateStructure.clsCalculateStructure.ddRecord: a record that holds the fields its callers read and write.
Namespace cspCalculateStructure
    Partial Public Class clsCalculateStructure
        Public Structure ddRecord
            Public Ymd As String
            Public Code As String
            Public Gubun As String
            Public Myung As String
            Public CellGubun As String
            Public Jinchal As String
            Public Gupyeo As String
            Public Yuhyung As String
            Public mcSeq As Integer
            Public Weibgu As String
            Public Dup As String
            Public Saup As String
            Public Yewe As String
            Public Chart As String
            Public Chamgo As String
            Public Etc3 As String
            Public Haesu As String
            Public Ilto As String
            Public Chongto As String
            Public Etc2 As String
            Public Yongbup As String
            Public Basis As String
            Public Chim As String
            Public Hyul1 As String
            Public Hyul2 As String
            Public Hyul3 As String
            Public ObjectData As Object
            Public Seq As String
            Public Chojae As String
            Public Etc4 As String
            Public junyongMyung As String
            Public Tag As Object
            Public seCode As String
            Public Etc1 As String
            Public Etc5 As String
            Public SkTabSelected As Boolean
            Public hCode As String
            Public mCode As String
        End Structure
    End Class
End Namespace
