' Stand-in for the maker's cspModCommon.clsCalcModule: the look-ups of herbal (첩약) auto-insurance claims: the
' prescription heads (hcheopdata: cd_status set once submitted, cd_dc '1' when deleted), the accident accept number,
' the patient's consent (wj_etc24 '1') and the ingredient code of a herb (yakga, the latest on or before a day).
Namespace cspModCommon
    Public Class clsCalcModule
        Private Const Live = " AND cd_dc <> '1' AND cd_index <> 2 "
        ''' <summary>The tip of a consigned line: the kind of consignment (01-06), the institution (dp) and the consignment day.</summary>
        Public Shared Function dpMessageMaking(wecode As String, wemun As String, ymd As String, yuhyung As String, weYmd As String) As String
            Dim kinds = {"", "위탁검사", "공동시설", "개방병원", "방사선판독", "마취전문의", "위탁진료"}
            Dim k = CInt(Val(wecode))
            If k < 1 OrElse k > 6 Then Return ""
            Dim kiho = Trim(DataRows.Scalar("SELECT dp_yoyangkiho FROM dp WHERE dp_gubun = @wecode AND dp_code = @wemun", New With {wecode, wemun}))
            Return $"{kinds(k)} 의뢰기관: {wemun}" & If(kiho <> "", $" ({kiho})", "") & If(Trim(weYmd) <> "", $" 의뢰일자: {weYmd}", "")
        End Function
        ''' <summary>True when the herbal prescription of the order line has been submitted.</summary>
        Public Shared Function herbsCarIsSubmit(jrAuto As Double, jyAuto As Double, saup As String, ymd As String) As Boolean
            Return DataRows.Exists($"SELECT 1 FROM hcheopdata WHERE cd_jrauto = @jrAuto AND cd_jyauto = @jyAuto AND cd_saup = @saup AND cd_ymd = @ymd AND IFNULL(cd_status, '') NOT IN ('', '0') {Live} LIMIT 1",
                                   New With {jrAuto, jyAuto, saup, ymd})
        End Function
        ''' <summary>True when a herbal prescription of the patient's day has been submitted.</summary>
        Public Shared Function herbsCarIsSubmit(saup As String, weibgu As String, chart As String, yuhyung As String, jinchal As String, ymd As String) As Boolean
            Return DataRows.Exists($"SELECT 1 FROM hcheopdata WHERE cd_saup = @saup AND cd_chart = @chart AND cd_ymd = @ymd AND cd_jrauto > 0 AND IFNULL(cd_status, '') NOT IN ('', '0') {Live} LIMIT 1",
                                   New With {saup, chart, ymd})
        End Function
        ''' <summary>Marks deleted the herbal prescription of the order line.</summary>
        Public Shared Sub herbsCarDelete(jrAuto As Double, jyAuto As Double, saup As String, ymd As String, Optional user As String = "")
            modCommon.DpExecute(modCommon.DbConnection, $"UPDATE hcheopdata SET cd_dc = '1', cd_dcuser = @user, cd_dcdate = DATE_FORMAT(NOW(), '%Y%m%d%H%i%s') WHERE cd_jrauto = @jrAuto AND cd_jyauto = @jyAuto AND cd_saup = @saup AND cd_ymd = @ymd {Live}",
                                New With {jrAuto, jyAuto, saup, ymd, user}, modCommon.WSREC.DBDir)
        End Sub
        ''' <summary>Marks deleted the herbal prescriptions of the patient's day.</summary>
        Public Shared Sub herbsCarDelete(saup As String, weibgu As String, chart As String, yuhyung As String, jinchal As String, ymd As String,
                                         Optional reason As String = "", Optional user As String = "")
            modCommon.DpExecute(modCommon.DbConnection, $"UPDATE hcheopdata SET cd_dc = '1', cd_dcuser = @user, cd_dcdate = DATE_FORMAT(NOW(), '%Y%m%d%H%i%s') WHERE cd_saup = @saup AND cd_chart = @chart AND cd_ymd = @ymd AND cd_jrauto > 0 {Live}",
                                New With {saup, chart, ymd, user}, modCommon.WSREC.DBDir)
        End Sub
        ''' <summary>The accident accept number of the patient's latest herbal prescription on or before the day.</summary>
        Public Shared Function aceeptNOSeek(chart As String, yuhyung As String, ymd As String) As String
            Return DataRows.Scalar($"SELECT cd_acceptno FROM hcheopdata WHERE cd_chart = @chart AND cd_ymd <= @ymd AND IFNULL(cd_acceptno, '') <> '' {Live} ORDER BY cd_ymd DESC, cd_auto DESC LIMIT 1",
                                   New With {chart, ymd})
        End Function
        ''' <summary>True when the patient has given consent (wj_etc24 "1").</summary>
        Public Shared Function herbsCarConsentCheck(chart As String, ymd As String) As Boolean
            Return Trim(DataRows.Scalar("SELECT wj_etc24 FROM wj WHERE wj_chart = @chart LIMIT 1", New With {chart})) = "1"
        End Function
        ''' <summary>The ingredient code (ya_sungbun) of a herb code, the latest price row on or before ymd ("0": today).</summary>
        Public Shared Function hyakjaeSungbunSeek(code As String, ymd As String) As String
            Dim d = If(Val(ymd) = 0, Date.Today.ToString("yyyyMMdd"), ymd)
            Return Trim(DataRows.Scalar("SELECT ya_sungbun FROM yakga WHERE ya_code = @code AND ya_ymd <= @d ORDER BY ya_ymd DESC LIMIT 1", New With {code, d}))
        End Function
    End Class
End Namespace
