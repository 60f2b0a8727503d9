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
        ''' <summary>True when the rx of the order line has been sent to the review agency (hrx_send 1).</summary>
        Public Shared Function herbsIsSubmit(jrAuto As Double, jyAuto As Double, saup As String, ymd As String) As Boolean
            Return modCommon.DpQuery(Of Integer)(modCommon.DbConnection, "SELECT 1 FROM herbsrx WHERE hrx_jrauto = @jrAuto AND hrx_jyauto = @jyAuto AND hrx_ymd = @ymd AND hrx_send = '1' AND hrx_dc <> '1'",
                                             New With {jrAuto, jyAuto, saup, ymd}, modCommon.WSREC.DBDir).Any()
        End Function
        ''' <summary>True when an rx of the patient's day has been sent.</summary>
        Public Shared Function herbsIsSubmit(saup As String, weibgu As String, chart As String, yuhyung As String, jinchal As String, ymd As String) As Boolean
            Return modCommon.DpQuery(Of Integer)(modCommon.DbConnection, "SELECT 1 FROM herbsrx WHERE hrx_saup = @saup AND hrx_weibgu = @weibgu AND hrx_chart = @chart AND hrx_yuhyung = @yuhyung AND hrx_ymd = @ymd AND hrx_send = '1' AND hrx_dc <> '1'",
                                             New With {saup, weibgu, chart, yuhyung, ymd}, modCommon.WSREC.DBDir).Any()
        End Function
        ''' <summary>Writes the rx (a new one when Auto is 0, else only when Modified): True when written; Auto gets its number.</summary>
        Public Shared Function Save(rx As HerbsRxModel, userId As String) As Boolean
            Dim p = New With {rx.Jrauto, rx.Jyauto, rx.Ymd, rx.Gubun, rx.Skgubun, rx.Skcode, rx.Code, rx.Chongto, rx.Kumak, rx.Send, rx.Auto, userId}
            If rx.Auto = 0 Then
                rx.Auto = modCommon.DpQuery(Of Long)(modCommon.DbConnection,
                    "INSERT INTO herbsrx (hrx_jrauto, hrx_jyauto, hrx_ymd, hrx_gubun, hrx_skgubun, hrx_skcode, hrx_code, hrx_chongto, hrx_kumak, hrx_send, hrx_user) " &
                    "VALUES (@Jrauto, @Jyauto, @Ymd, @Gubun, @Skgubun, @Skcode, @Code, @Chongto, @Kumak, @Send, @userId); SELECT LAST_INSERT_ID();", p, modCommon.WSREC.DBDir).First()
            ElseIf rx.DataState = DataState.Modified Then
                modCommon.DpExecute(modCommon.DbConnection, "UPDATE herbsrx SET hrx_jrauto = @Jrauto, hrx_jyauto = @Jyauto, hrx_skgubun = @Skgubun, hrx_skcode = @Skcode, hrx_user = @userId WHERE hrx_auto = @Auto", p, modCommon.WSREC.DBDir)
            Else
                Return True
            End If
            rx.DataState = DataState.Unchanged
            Return True
        End Function
        ''' <summary>Marks the rx sent (send "1") or not.</summary>
        Public Shared Sub UpdateSend(rxAuto As Long, send As String, userId As String)
            modCommon.DpExecute(modCommon.DbConnection, "UPDATE herbsrx SET hrx_send = @send, hrx_user = @userId WHERE hrx_auto = @rxAuto", New With {rxAuto, send, userId}, modCommon.WSREC.DBDir)
        End Sub
        ''' <summary>Withdraws the rx of the order line with its lines.</summary>
        Public Shared Sub DeleteWithRxl(ymd As String, jrAuto As Double, jyAuto As Double, userId As String)
            modCommon.DpExecute(modCommon.DbConnection, "DELETE l FROM herbsrxl l JOIN herbsrx r ON l.hrxl_rxauto = r.hrx_auto WHERE r.hrx_ymd = @ymd AND r.hrx_jrauto = @jrAuto AND r.hrx_jyauto = @jyAuto AND r.hrx_dc <> '1'", New With {ymd, jrAuto, jyAuto}, modCommon.WSREC.DBDir)
            modCommon.DpExecute(modCommon.DbConnection, "UPDATE herbsrx SET hrx_dc = '1', hrx_user = @userId WHERE hrx_ymd = @ymd AND hrx_jrauto = @jrAuto AND hrx_jyauto = @jyAuto AND hrx_dc <> '1'", New With {ymd, jrAuto, jyAuto, userId}, modCommon.WSREC.DBDir)
        End Sub
        ''' <summary>Withdraws the rxs of the patient's day with their lines.</summary>
        Public Shared Sub DeleteAllWithRxl(saup As String, weibgu As String, chart As String, ymd As String, yuhyung As String, jinchal As String, userId As String)
            Dim p = New With {saup, weibgu, chart, ymd, yuhyung, userId}
            Const w = "hrx_saup = @saup AND hrx_weibgu = @weibgu AND hrx_chart = @chart AND hrx_ymd = @ymd AND hrx_yuhyung = @yuhyung AND hrx_dc <> '1'"
            modCommon.DpExecute(modCommon.DbConnection, "DELETE l FROM herbsrxl l JOIN herbsrx ON l.hrxl_rxauto = hrx_auto WHERE " & w, p, modCommon.WSREC.DBDir)
            modCommon.DpExecute(modCommon.DbConnection, "UPDATE herbsrx SET hrx_dc = '1', hrx_user = @userId WHERE " & w, p, modCommon.WSREC.DBDir)
        End Sub
    End Class
End Namespace
