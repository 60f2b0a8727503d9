' Stand-in for the maker's pelnodexModCommon.RequestKind, the twin of cspModCommon.RequestKind: the same named values
' (they are cspModCommon's, so both twins' signing calls take them).
Namespace pelnodexModCommon
    Public NotInheritable Class RequestKind
        Private Sub New()
        End Sub
        Public Shared ReadOnly RQK_n As cspModCommon.RequestKind = cspModCommon.RequestKind.RQK_n
        Public Shared ReadOnly Chart As cspModCommon.RequestKind = cspModCommon.RequestKind.Chart
        Public Shared ReadOnly 처방 As cspModCommon.RequestKind = cspModCommon.RequestKind.처방
        Public Shared ReadOnly 경과기록 As cspModCommon.RequestKind = cspModCommon.RequestKind.경과기록
        Public Shared ReadOnly 간호기록지 As cspModCommon.RequestKind = cspModCommon.RequestKind.간호기록지
        Public Shared ReadOnly FirstChart As cspModCommon.RequestKind = cspModCommon.RequestKind.FirstChart
        Public Shared ReadOnly EmrV4 As cspModCommon.RequestKind = cspModCommon.RequestKind.EmrV4
        Public Shared ReadOnly OTC As cspModCommon.RequestKind = cspModCommon.RequestKind.OTC
        Public Shared ReadOnly 수정 As cspModCommon.RequestKind = cspModCommon.RequestKind.수정
        Public Shared ReadOnly 판독전송 As cspModCommon.RequestKind = cspModCommon.RequestKind.판독전송
        Public Shared ReadOnly vs As cspModCommon.RequestKind = cspModCommon.RequestKind.vs
    End Class
End Namespace
