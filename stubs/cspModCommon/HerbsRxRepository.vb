' Stand-in for the maker's cspModCommon.HerbsRxRepository: the 첩약 prescriptions (herbsrx) kept for an order, with their lines (herbsrxl).
Namespace cspModCommon
    Public Class HerbsRxRepository
        ''' <summary>The rx kept for the visit jrAuto and order jyAuto on ymd with its lines; Nothing when none.</summary>
        Public Shared Function GetModelWithRxl(ymd As String, jrAuto As Object, jyAuto As Object) As HerbsRxModel
            Dim p = New With {.ymd = If(ymd, ""), .jr = CLng(Val(modCommon.ReadString(jrAuto))), .jy = CLng(Val(modCommon.ReadString(jyAuto)))}
            Dim rx = modCommon.DpQueryFirst(Of HerbsRxModel)(modCommon.DbConnection,
                "SELECT hrx_auto AS Auto, hrx_jrauto AS Jrauto, hrx_jyauto AS Jyauto, hrx_ymd AS Ymd, hrx_gubun AS Gubun, hrx_skgubun AS Skgubun, " &
                "hrx_skcode AS Skcode, hrx_code AS Code, hrx_chongto AS Chongto, hrx_kumak AS Kumak, hrx_send AS Send FROM herbsrx " &
                "WHERE hrx_ymd = @ymd AND hrx_jrauto = @jr AND hrx_jyauto = @jy AND hrx_dc <> '1' LIMIT 1", p, modCommon.WSREC.DBDir)
            If rx Is Nothing Then Return Nothing
            rx.Rxls = modCommon.DpQuery(Of Object)(modCommon.DbConnection, "SELECT * FROM herbsrxl WHERE hrxl_rxauto = @auto ORDER BY hrxl_auto",
                                                  New With {.auto = rx.Auto}, modCommon.WSREC.DBDir).ToList()
            Return rx
        End Function
    End Class
End Namespace
