' Stand-in for the maker's cspCalculateStructure.clsCalculateStructure.mdRecord: one acting (투약) record of an order,
' with its six check/user/time slots.
Namespace cspCalculateStructure
    Partial Public Class clsCalculateStructure
        Public Structure mdRecord
            Public Auto As Long
            Public jyAuto As Long
            Public Saup As String
            Public Chart As String
            Public Ymd As String
            Public hCode As String
            Public mCode As String
            Public ysCode As String
            Public Etc1 As String
            Public ilto As String
            Public Haesu As Integer
            Public Yongbup As String
            Public Chamgo As String
            Public Username As String
            Public Chk() As String
            Public User() As String
            Public Time() As String
            ''' <summary>A record with its slots (1 to 6) made ready and empty.</summary>
            Public Sub New(init As Boolean)
                ReDim Chk(6) : ReDim User(6) : ReDim Time(6)
                For i = 0 To 6
                    Chk(i) = "" : User(i) = "" : Time(i) = ""
                Next
                Saup = "" : Chart = "" : Ymd = "" : hCode = "" : mCode = "" : ysCode = "" : Etc1 = "" : ilto = ""
                Yongbup = "" : Chamgo = "" : Username = ""
            End Sub
        End Structure
    End Class
End Namespace
