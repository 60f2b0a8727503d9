' Stand-in for the maker's cspModCommon.clsCalcModule: the 첩약 look-ups its callers use (a herb's ingredient code,
' the patient's accident acceptance number, whether the auto-insurance herbal consent is on file).
Namespace cspModCommon
    Public Class clsCalcModule
        ''' <summary>The ingredient code (hyj_sungbun) of herb code in the herb table of gubun ("" when none).</summary>
        Public Shared Function hyakjaeSungbunSeek(code As String, gubun As String) As String
            Return Trim(modCommon.ReadString(modCommon.DpQueryFirst(Of String)(modCommon.DbConnection,
                "SELECT hyj_sungbun FROM hyakjae WHERE hyj_code = @code AND hyj_gubun = @gubun",
                New With {.code = If(code, ""), .gubun = If(gubun, "")}, modCommon.WSREC.DBDir)))
        End Function
        ''' <summary>The accident acceptance number (사고접수번호) on the patient's record for an auto-insurance (07) visit.</summary>
        Public Shared Function aceeptNOSeek(chart As String, yuhyung As String, ymd As String) As String
            If Trim(yuhyung) <> "07" Then Return ""
            Return Trim(modCommon.ReadString(modCommon.DpQueryFirst(Of String)(modCommon.DbConnection,
                "SELECT wj_acceptno FROM wj WHERE wj_chart = @chart", New With {.chart = If(chart, "")}, modCommon.WSREC.DBDir)))
        End Function
        ''' <summary>True when the patient's latest consent on or before ymd (not withdrawn) agrees to everything (status 1).</summary>
        Public Shared Function herbsCarConsentCheck(chart As String, ymd As String) As Boolean
            Dim status = modCommon.DpQueryFirst(Of String)(modCommon.DbConnection,
                "SELECT hcc_status FROM herbscarconsent WHERE hcc_chart = @chart AND hcc_ymd <= @ymd AND hcc_dc <> '1' ORDER BY hcc_ymd DESC, hcc_auto DESC LIMIT 1",
                New With {.chart = If(chart, ""), .ymd = If(ymd, "")}, modCommon.WSREC.DBDir)
            Return Trim(modCommon.ReadString(status)) = "1"
        End Function
    End Class
End Namespace
