' Stand-in for the maker's cspModCommon.KtModel: one row of the kt code table; kt_code is a two-digit group and a
' two-digit code ("2701": group 27, code 01).
Namespace cspModCommon
    Public Structure KtModel
        Public Property group As String
        Public Property code As String
        Public Property myung As String
        Public Property kita As String
    End Structure
End Namespace
