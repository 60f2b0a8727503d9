' Stand-in for the maker's cspModCommon.clsKicho: look-ups over the base code tables (diagnosis names, the claim
' item of a usage).
Namespace cspModCommon
    Partial Public Class clsKicho
        ''' <summary>The Korean name of diagnosis code in force on ymd (sk, or hsk for 한방); "" when none.</summary>
        Public Shared Function skMyungSeek(code As String, ymd As String, hanbang As Boolean) As String
            Return Trim(modCommon.ReadString(modCommon.DpQueryFirst(Of String)(modCommon.DbConnection,
                $"SELECT sk_kormyung FROM {If(hanbang, "hsk", "sk")} WHERE sk_code = @code AND sk_ymd <= @ymd ORDER BY sk_ymd DESC LIMIT 1",
                New With {.code = If(code, ""), .ymd = If(ymd, "")}, modCommon.WSREC.DBDir)))
        End Function

        ''' <summary>The claim item (항/목) that a usage (용법) puts an order under: the usage row (kt 'yb') names it in
        ''' kt_hcode/kt_mcode; hCode and mCode stay as they are when it names none.</summary>
        Public Shared Sub mCodeSeek(hanbang As Boolean, yongbup As String, ByRef hCode As String, ByRef mCode As String)
            If Trim(If(yongbup, "")) = "" Then Return
            Dim dt = modCommon.DpQuery(Of (h As String, m As String))(modCommon.DbConnection,
                "SELECT kt_hcode, kt_mcode FROM kt WHERE kt_code = 'yb' AND kt_kita = @yongbup LIMIT 1", New With {yongbup}, modCommon.WSREC.DBDir).ToList()
            If dt.Count = 0 OrElse Trim(modCommon.ReadString(dt(0).h)) = "" Then Return
            hCode = Trim(dt(0).h) : mCode = Trim(modCommon.ReadString(dt(0).m))
        End Sub
    End Class
End Namespace
