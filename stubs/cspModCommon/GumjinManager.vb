' Stand-in for the maker's cspModCommon.GumjinManager: the health-check program's statuses (exam database,
' table exam_status) and its judgment screen, which is not part of this program.
Namespace cspModCommon
    Public Class GumjinManager
        ''' <summary>The status text of each check kind of the examinee (questionnaire / judgment).</summary>
        Public Shared Function ConvertStatus(eiAuto As Object, ymd As String) As Dictionary(Of String, String)
            Dim res As New Dictionary(Of String, String)
            Dim dt = modCommon.My_SELECT(modCommon.DbConnection, $"SELECT es_gen_qn, es_gen_pr, es_cancer_qn, es_cancer_pr, es_infant_qn, es_infant_pr FROM exam_status WHERE es_eiauto = {CInt(Val(eiAuto & ""))}", "exam")
            If dt.Rows.Count = 0 Then Return res
            Dim r = dt.Rows(0)
            For Each kv In {("일반검진", "gen"), ("암검진", "cancer"), ("영유아검진", "infant")}
                res(kv.Item1) = $"{If(Trim(r($"es_{kv.Item2}_qn") & "") = "1", "문진", "")}{If(Trim(r($"es_{kv.Item2}_pr") & "") = "1", "/판정", "")}"
            Next
            Return res
        End Function

        ''' <summary>The insurance type code of a health-check type (exam code group 검진유형).</summary>
        Public Shared Function GumjinYuhyungSeek(eiYuhyung As Integer) As String
            Return modCommon.CodeMyungSeek("검진유형", Format(eiYuhyung, "00"), False, "", False)
        End Function

        ''' <summary>Opens the health-check program's judgment list for the examinee (not part of this program).</summary>
        Public Shared Sub CallLoadPanjeungWait(eiAuto As Object, yuhyung As String)
        End Sub
    End Class
End Namespace
