' Stand-in for the maker's cspModCommon.clsIt: the inpatient (it) helpers: how a ward/room code is shown.
Namespace cspModCommon
    Public Class clsIt
        ''' <summary>The ward/room code as shown (leading zeros of each part dropped: "0101-03" gives "101-3").</summary>
        Public Shared Function GetBsCodeStr(bsCode As String) As String
            Return modCommon.Bstrim(bsCode, 1)
        End Function
    End Class
End Namespace
