' Stand-in for the maker's cspModCommon order-entry helpers: the fee-code look-ups of an order line (modCommon.ysRepSeek,
' mediListSeek, SellerDateSeek, dpCodeSeek, jyReduceSeek), YsRepository, CsChk, BhData,
' ReimbursementLog.DrugQuantityAdjuster (pharmacy dispensing rows of ch + yyyyMM), OrderLink.OrderLinkLib and EMR인증.JyGubun.
Imports MySql.Data.MySqlClient
Imports cspCalculateStructure.clsCalculateStructure

Namespace cspModCommon
    Partial Public Module modCommon
        Private Function OrderSeekTable(db As String, sql As String, ParamArray values As Object()) As DataTable
            Using cmd = ParamCommand(db, sql, values), c = cmd.Connection, da As New MySqlDataAdapter(cmd)
                Dim dt As New DataTable
                da.Fill(dt)
                Return dt
            End Using
        End Function

        ''' <summary>
        ''' False when the code (ys, 한방 hys) is stopped on ymd; with a replacement code (ys_dcode) of the stop the
        ''' message names it. msgNo leaves the message out.
        ''' </summary>
        Public Function ysRepSeek(hanbang As Boolean, ysCode As String, ymd As String, msgNo As Boolean, silent As Boolean, ByRef repCode As String) As Boolean
            Dim t = OrderSeekTable("", $"SELECT ys_jungji, ys_dcode FROM {If(hanbang, "h", "")}ys WHERE ys_code = @p0", ysCode)
            If t.Rows.Count = 0 Then Return True
            Dim jungji = Trim(t.Rows(0)("ys_jungji") & "")
            If jungji = "" OrElse jungji > ymd Then Return True
            repCode = Trim(t.Rows(0)("ys_dcode") & "")
            If Not msgNo AndAlso Not silent Then
                Msg($"{ysCode} 은(는) {Format(Val(jungji), "0000-00-00")}부터 사용이 중지된 코드입니다.!!" & If(repCode <> "", $" (대체코드 : {repCode})", ""), MessageBoxButtons.OK, 1, "")
            End If
            Return False
        End Function

        ''' <summary>The flag ("1" listed) of a code in the medicine list of a kind (gubun "0": the psychotropic list) on ymd.</summary>
        Public Function mediListSeek(gubun As String, code As String, ymd As String) As String
            Dim t = OrderSeekTable("", "SELECT ml_flag FROM medilist WHERE ml_gubun = @p0 AND ml_code = @p1 AND ml_ymd <= @p2 ORDER BY ml_ymd DESC LIMIT 1", gubun, code, ymd)
            Return If(t.Rows.Count = 0, "", Trim(t.Rows(0)(0) & ""))
        End Function

        ''' <summary>True when the drug's (yCode) supply is stopped by its seller on ymd (the message is shown).</summary>
        Public Function SellerDateSeek(yCode As String, ymd As String) As Boolean
            Dim t = OrderSeekTable("", "SELECT sd_ymd, sd_myung FROM sellerdate WHERE sd_ycode = @p0 AND sd_ymd <= @p1 ORDER BY sd_ymd DESC LIMIT 1", yCode, ymd)
            If t.Rows.Count = 0 Then Return False
            Msg($"{yCode} {Trim(t.Rows(0)("sd_myung") & "")} 은(는) {Format(Val(t.Rows(0)("sd_ymd") & ""), "0000-00-00")}부터 공급이 중단된 약품입니다.!!", MessageBoxButtons.OK, 1, "")
            Return True
        End Function

        ''' <summary>The outside institution number (dp_yoyangkiho) of a consignment code.</summary>
        Public Function dpCodeSeek(dpGubun As String, dpCode As String) As String
            Dim t = OrderSeekTable("", "SELECT dp_yoyangkiho FROM dp WHERE dp_gubun = @p0 AND dp_code = @p1", dpGubun, dpCode)
            Return If(t.Rows.Count = 0, "", Trim(t.Rows(0)(0) & ""))
        End Function

        ''' <summary>The dose reductions of an order (jyreduce of the site database), oldest first; reduceAuto &gt; 0 gives that one alone.</summary>
        Public Function jyReduceSeek(jrAuto As Integer, jyAuto As Integer, saup As String, reduceAuto As Integer) As List(Of cspModels.Jinryo.JyReduce)
            Return DpQuery(Of cspModels.Jinryo.JyReduce)(DbConnection,
                "SELECT * FROM jyreduce WHERE jyr_jrauto = @jr AND jyr_jyauto = @jy AND (@ra = 0 OR jyr_auto = @ra) ORDER BY jyr_auto",
                New With {.jr = jrAuto, .jy = jyAuto, .ra = reduceAuto}, WSREC.JinryoDir & saup).ToList()
        End Function
    End Module

    Public Class YsRepository
        ''' <summary>True when the code is a 지참약 (a patient's own drug: ys_jobang '지참').</summary>
        Public Shared Function IsJichamExists(ysCode As String) As Boolean
            Return modCommon.DpQuery(Of String)(modCommon.DbConnection, "SELECT ys_code FROM ys WHERE ys_code = @c AND ys_jobang = '지참'", New With {.c = ysCode}, modCommon.WSREC.DBDir).Any()
        End Function
    End Class

    Public Module CsChk
        ''' <summary>True when the code has a drug note to show on entry (ys_etc5 of ys/hys), given in message.</summary>
        Public Function MedinfoEtc1Chk(hanbang As Boolean, ysCode As String, ByRef message As String) As Boolean
            message = modCommon.DpQuery(Of String)(modCommon.DbConnection, $"SELECT ys_etc5 FROM {If(hanbang, "h", "")}ys WHERE ys_code = @c", New With {.c = ysCode}, modCommon.WSREC.DBDir).FirstOrDefault()
            message = Trim(message & "")
            Return message <> ""
        End Function
    End Module

    Public Class BhModel
        Public Property Chart As String = ""
        Public Property Yuhyung As String = ""
        Public Property Chymd As String = ""
    End Class
    Public Class BhData
        ''' <summary>The insurance types (bh) of a chart of a kind (bh_gubun), under the extra condition given, latest first.</summary>
        Public Shared Function GetList(chart As String, gubun As String, condition As String) As List(Of BhModel)
            Dim t = modCommon.My_SELECT(modCommon.DbConnection, $"SELECT bh_chart, bh_yuhyung, bh_chymd FROM bh WHERE bh_chart = '{MySqlHelper.EscapeString(If(chart, ""))}' AND bh_gubun = '{MySqlHelper.EscapeString(If(gubun, ""))}' {condition} ORDER BY bh_chymd DESC", modCommon.WSREC.DBDir)
            Return t.Rows.Cast(Of DataRow).Select(Function(r) New BhModel With {.Chart = r(0) & "", .Yuhyung = r(1) & "", .Chymd = r(2) & ""}).ToList()
        End Function
    End Class

    Namespace ReimbursementLog
        ''' <summary>The pharmacy's dispensing rows (ch + yyyyMM of the shared database) of orders.</summary>
        Public Class DrugQuantityAdjuster
            Private Shared Function Tbl(ymd As String) As String
                Return "ch" & Left(ymd, 6)
            End Function
            ''' <summary>True when the order's dispensing row is done (ch_chk &gt;= 1); its quantity and auto come back in qty/chAuto.</summary>
            Public Shared Function JojeChk(ysCode As String, jrAuto As Double, jyAuto As Double, chart As String, ymd As String, msgShow As Boolean,
                                           bCode As String, ByRef qty As Object, ByRef chAuto As Integer, dcToo As Boolean) As Boolean
                If Not modCommon.TableExist(modCommon.DbConnection, "", modCommon.WSREC.DBDir, Tbl(ymd), False) Then Return False
                Dim t = modCommon.My_SELECT(modCommon.DbConnection, $"SELECT ch_auto, ch_chk, ch_ilto FROM {Tbl(ymd)} WHERE ch_chart = '{MySqlHelper.EscapeString(chart)}' AND ch_jrauto = {Val(jrAuto)} AND ch_jyauto = {Val(jyAuto)} AND ch_yscode = '{MySqlHelper.EscapeString(ysCode)}'" & If(dcToo, "", " AND ch_dc <> '1'") & " ORDER BY ch_auto DESC LIMIT 1", modCommon.WSREC.DBDir)
                If t.Rows.Count = 0 OrElse Val(t.Rows(0)("ch_chk") & "") < 1 Then Return False
                chAuto = CInt(t.Rows(0)("ch_auto")) : qty = Val(t.Rows(0)("ch_ilto") & "")
                Return True
            End Function
            Public Shared Function IsJojeChecked(chart As String, ymd As String, ysCode As String, jrAuto As Double, jyAuto As Double) As Boolean
                Return JojeChk(ysCode, jrAuto, jyAuto, chart, ymd, False, "", Nothing, 0, False)
            End Function
            ''' <summary>The ch_auto of an order's dispensing row in chTbl (0 when none).</summary>
            Public Shared Function GetChAutoFromJoje(chTbl As String, jrAuto As Double, jyAuto As Double, bCode As String, hanbang As Boolean) As Integer
                If Not modCommon.TableExist(modCommon.DbConnection, "", modCommon.WSREC.DBDir, chTbl, False) Then Return 0
                Dim t = modCommon.My_SELECT(modCommon.DbConnection, $"SELECT ch_auto FROM {chTbl} WHERE ch_jrauto = {Val(jrAuto)} AND ch_jyauto = {Val(jyAuto)} AND ch_gubun = '{MySqlHelper.EscapeString(If(bCode, ""))}' AND ch_dc <> '1' LIMIT 1", modCommon.WSREC.DBDir)
                Return If(t.Rows.Count = 0, 0, CInt(t.Rows(0)(0)))
            End Function
            ''' <summary>Marks a dispensing row stopped ("DC") or reduced ("감량") with the new and the former quantities.</summary>
            Public Shared Sub DCOutageSetting(chTbl As String, chAuto As Integer, kind As String, ilto As Double, haesu As Double, chongto As Double, oIlto As Double, oHaesu As Double, oChongto As Double)
                modCommon.My_EXECUTE(modCommon.DbConnection, $"UPDATE {chTbl} SET ch_dc = '{If(kind = "DC", "1", "0")}', ch_outage = '{MySqlHelper.EscapeString(kind)}', ch_ilto = {ilto}, ch_haesu = {haesu}, ch_chongto = {chongto}, ch_oilto = {oIlto}, ch_ohaesu = {oHaesu}, ch_ochongto = {oChongto} WHERE ch_auto = {chAuto}", modCommon.WSREC.DBDir)
            End Sub
        End Class
    End Namespace

    Namespace OrderLink
        ''' <summary>Hands an order line to the programs listening for sent orders.</summary>
        Public Class OrderLinkLib
            Public Shared ReadOnly Property Instance As New OrderLinkLib
            Public ReadOnly Property Listeners As New List(Of Action(Of jyRecord, Boolean))
            Public Sub SendOrder(rec As jyRecord, hanbang As Boolean)
                For Each l In Listeners
                    l(rec, hanbang)
                Next
            End Sub
        End Class
    End Namespace

    Namespace EMR인증
        ''' <summary>The kind of an order line for the EMR certification (투약, 주사, 처치...).</summary>
        Public Class JyGubun
            Public Shared Function Is투약주사(yakgu As String, hCode As String, mCode As String) As Boolean
                Return Trim(hCode) = "03" Or Trim(hCode) = "04"
            End Function
            Public Shared Function GetText(gubun As String, yakgu As String, hCode As String, mCode As String, ysCode As String) As String
                Select Case Trim(hCode)
                    Case "03" : Return "투약"
                    Case "04" : Return "주사"
                    Case "" : Return If(gubun, "")
                    Case Else : Return If(String.IsNullOrEmpty(gubun), "처치", gubun)
                End Select
            End Function
        End Class
    End Namespace
End Namespace
