' Stand-in for the maker's cspCalculateStructure.clsCalculateStructure.jsRecord: a record that holds the fields its callers read and write.
Namespace cspCalculateStructure
    Partial Public Class clsCalculateStructure
        Public Structure jsRecord
            Public Symd As String
            Public skCode As String
            Public Jinchal As String
            Public Etc4 As String
            Public Js2 As String
            Public Js4 As String
            Public Js1 As String
            Public Js8 As String
            Public SpecialCode As String
            Public Etc6 As String
            Public Js3 As String
            Public Kwamok As String
            Public Js9 As String
            Public Result As String
            Public Sanghae As String
            Public Etc5 As String
            Public Part As String
            Public Js10 As String
            Public jsAuto As Long
            Public Jungji As String
            Public inDate As String
            Public skMyung As String
            Public Imperfect As String
            Public Mansung As String
            Public Ymd As String
            Public Rein As String
            Public Skip As String
            Public Dup As Integer
        End Structure
    End Class
End Namespace
