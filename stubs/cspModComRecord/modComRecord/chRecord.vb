' Stand-in for the maker's cspModComRecord.modComRecord.chRecord: a record that holds the fields its callers read and write.
Namespace cspModComRecord
    Partial Public Module modComRecord
        Public Structure chRecord
            Public Gubun As String
            Public Haesu As Integer
            Public Ilto As Double
            Public SebuGubun As String
            Public gdAuto As Long
            Public Chk As String
            Public JupYmd As String
            Public Yongbup As String
            Public mCodeGubun As String
            Public Auto As Long
            Public Myung As String
            Public Saup As String
            Public Chongto As Integer
            Public Dup1 As String
            Public Etc12 As String
            Public Etc4 As String
            Public Etc5 As String
            Public Jinchal As String
            Public SaveChk As String
            Public Weibgu As String
            Public Ymd As String
            Public oHaesu As Integer
            Public oIlto As Double
            Public sutakChk As String
            Public ysCode As String
            Public Etc11 As String
            Public Etc13 As String
            Public Etc14 As String
            Public Etc15 As String
            Public Etc18 As String
            Public Etc6 As String
            Public JGubun As String
            Public Jungsang As String
            Public Values As String
            Public Yuhyung As String
            Public durNumber As String
            Public hCode As String
            Public jyAuto As Long
            Public oChongto As Integer
            Public orderChongto As Integer
            Public orderCount As String
            Public orderDay As String
            Public orderNumber As String
            Public pojang As String
            Public psyMedi As String
            Public subCode As String
            Public subMyung As String
            Public Chart As String
            Public Dup As Integer
            Public Etc19 As String
            Public Etc20 As String
            Public Etc3 As String
            Public Gumymd As String
            Public Username As String
            Public buBCode As String
            Public jrAuto As Long
            Public oSutak As String
            Public oYongbup As String
            Public Chamgo As String
            Public DC As Integer
        End Structure
    End Module
End Namespace
