' Stand-in for the plug-in cspEMRJupsu.dll, class clsEMRJupsu: the health-screening eligibility check asks the national
' insurer's server, which is not here. Plain stand-in: it tells the user so.
Namespace cspEMRJupsu
    Public Class clsEMRJupsu
        Public Sub ShowExamCheck(user As Object, place As String, auto As Double)
            cspModCommon.modCommon.Msg($"검진대상자 조회 서버에 연결할 수 없습니다. ({place})")
        End Sub
    End Class
End Namespace
