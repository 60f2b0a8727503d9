Imports MySql.Data.MySqlClient
Imports cspModCommon.modCommon
Imports cspCalculateStructure.clsCalculateStructure
Imports cspVarSetup.clsVarSetup

''' <summary>
''' Shared look-ups and writes over the visit (jr), order (jy, ji, sy), admission (it), lab (gd, ch)
''' and code tables. Values go to the database as parameters @p0, @p1... in argument order.
''' </summary>
Public Module modDataSeek

    ''' <summary>One dose slot of an order: check state, nurse and time.</summary>
    Public Structure TimeStampRecord
        Public Chk As String
        Public User As String
        Public tTime As String
    End Structure

    ''' <summary>A visit with its orders and the month tables they are saved in.</summary>
    Public Structure jinryoRecords
        Public jrR As jrRecord
        Public jyR() As jyRecord
        Public jrTbl As String
        Public jyTbl As String
        Public jiTbl As String
        Public syTbl As String
        Public chTbl As String
        Public laTbl As String
        Public tewonDay As String
        Public repeatDay As Boolean
    End Structure

#Region "parameter helpers"
    Private Function Cn(db As String) As MySqlConnection
        Dim c As New MySqlConnection(DbConnection.ConnectionString)
        c.Open()
        If db <> "" Then c.ChangeDatabase(db)
        Return c
    End Function

    Private Function Cmd(c As MySqlConnection, sql As String, v() As Object) As MySqlCommand
        Dim m As New MySqlCommand(sql, c)
        For i = 0 To v.Length - 1
            m.Parameters.AddWithValue("@p" & i, If(v(i), DBNull.Value))
        Next
        Return m
    End Function

    Friend Function SeekTable(db As String, sql As String, ParamArray v() As Object) As DataTable
        Using c = Cn(db), m = Cmd(c, sql, v), da As New MySqlDataAdapter(m)
            Dim dt As New DataTable
            da.Fill(dt)
            Return dt
        End Using
    End Function

    Friend Function SeekValue(db As String, sql As String, ParamArray v() As Object) As Object
        Dim dt = SeekTable(db, sql, v)
        If dt.Rows.Count = 0 OrElse IsDBNull(dt.Rows(0)(0)) Then Return Nothing
        Return dt.Rows(0)(0)
    End Function

    Friend Function SeekExecute(db As String, sql As String, ParamArray v() As Object) As Long
        Using c = Cn(db), m = Cmd(c, sql, v)
            m.ExecuteNonQuery()
            Return m.LastInsertedId
        End Using
    End Function

    Friend Function SeekTableExists(db As String, table As String) As Boolean
        If table.Contains(".") Then
            db = table.Split("."c)(0) : table = table.Split("."c)(1)
        End If
        Return SeekValue("", "SELECT 1 FROM information_schema.tables WHERE table_schema = @p0 AND table_name = @p1", db, table) IsNot Nothing
    End Function

    ''' <summary>The visit database: the one named, with the site number added when it is not there yet.</summary>
    Private Function SaupDb(db As String, saup As String) As String
        If db = "" OrElse db.EndsWith(Trim(saup)) Then Return db
        Return db & Trim(saup)
    End Function
#End Region

#Region "visits (jr) and orders (jy, ji, sy)"
    ''' <summary>
    ''' jr_auto of the live visit of the patient on the date in a month table (0 when none). The
    ''' ByRef arguments receive the key fields of the visit found.
    ''' </summary>
    Public Function jrAutoSeek(db As String, table As String, Saup As String, Weibgu As String, Chart As String,
                               Yuhyung As String, Jinchal As String, Ymd As String,
                               Optional ByRef jrAuto2 As Object = Nothing, Optional ByRef Saup2 As Object = Nothing,
                               Optional ByRef Weibgu2 As Object = Nothing, Optional ByRef Chart2 As Object = Nothing,
                               Optional ByRef Yuhyung2 As Object = Nothing, Optional ByRef Jinchal2 As Object = Nothing,
                               Optional bohunGubun As String = "", Optional ByRef Gubun2 As Object = Nothing,
                               Optional ByRef Bi2 As Object = Nothing, Optional ByRef bu As Object = Nothing,
                               Optional ByRef boncham2 As Object = Nothing) As Long
        db = SaupDb(db, Saup)
        If Not SeekTableExists(db, table) Then Return 0
        Dim sql = "SELECT jr_auto, jr_saup, jr_weibgu, jr_chart, jr_yuhyung, jr_jinchal FROM " & table &
                  " WHERE jr_saup = @p0 AND jr_chart = @p1 AND jr_ymd = @p2 AND jr_dc <> '1'"
        If Trim(Weibgu) <> "" Then sql &= " AND jr_weibgu = @p3"
        If Trim(Yuhyung) <> "" Then sql &= " AND jr_yuhyung = @p4"
        If Trim(Jinchal) <> "" Then sql &= " AND jr_jinchal = @p5"
        If Trim(bohunGubun) <> "" Then sql &= " AND jr_bohungubun = @p6"
        Dim dt = SeekTable(db, sql & " ORDER BY jr_auto DESC", Saup, Chart, Ymd, Weibgu, Yuhyung, Jinchal, bohunGubun)
        If dt.Rows.Count = 0 Then Return 0
        With dt.Rows(0)
            jrAuto2 = CStr(!jr_auto) : Saup2 = !jr_saup & "" : Weibgu2 = !jr_weibgu & ""
            Chart2 = !jr_chart & "" : Yuhyung2 = !jr_yuhyung & "" : Jinchal2 = !jr_jinchal & ""
            Return CLng(!jr_auto)
        End With
    End Function

    ''' <summary>The order history table of the chart (hanbang or not).</summary>
    Public Function DDTABLESeek(Chart As String, Hanbang As Boolean) As String
        Return HistoryTableNameSeek(Chart, Hanbang)
    End Function

    ''' <summary>Highest order sequence (jy_dup) of a saved visit.</summary>
    Public Function jyMaxSeqSeek(db As String, table As String, Saup As String, jrAuto As Double) As Integer
        db = SaupDb(db, Saup)
        If Not SeekTableExists(db, table) Then Return 0
        Dim prefix = Left(Mid(table, table.LastIndexOf("."c) + 2), 2)
        Return CInt(Val(SeekValue(db, $"SELECT MAX({prefix}_dup) FROM {table} WHERE {prefix}_saup = @p0 AND {prefix}_jrauto = @p1", Saup, jrAuto) & ""))
    End Function

    ''' <summary>Highest live order sequence of a saved visit (cancelled orders left out).</summary>
    Public Function jyMaxDupSeek(db As String, table As String, Saup As String, jrAuto As Double) As Integer
        db = SaupDb(db, Saup)
        If Not SeekTableExists(db, table) Then Return 0
        Dim prefix = Left(Mid(table, table.LastIndexOf("."c) + 2), 2)
        Return CInt(Val(SeekValue(db, $"SELECT MAX({prefix}_dup) FROM {table} WHERE {prefix}_saup = @p0 AND {prefix}_jrauto = @p1 AND {prefix}_dc <> '1'", Saup, jrAuto) & ""))
    End Function

    ''' <summary>Highest order sequence of the patient's visit on the date, found by its key fields.</summary>
    Public Function jyMaxSeqSeekFromChart(db As String, table As String, Saup As String, Weibgu As String, Chart As String,
                                          Yuhyung As String, Jinchal As String, Ymd As String) As Integer
        db = SaupDb(db, Saup)
        If Not SeekTableExists(db, table) Then Return 0
        Dim p = Left(Mid(table, table.LastIndexOf("."c) + 2), 2)
        Return CInt(Val(SeekValue(db, $"SELECT MAX({p}_dup) FROM {table} WHERE {p}_saup = @p0 AND {p}_weibgu = @p1 AND {p}_chart = @p2 AND {p}_yuhyung = @p3 AND {p}_jinchal = @p4 AND {p}_ymd = @p5",
                                  Saup, Weibgu, Chart, Yuhyung, Jinchal, Ymd) & ""))
    End Function

    ''' <summary>ji_auto of the order's record line (0 when none); jiCode receives its code.</summary>
    Public Function jiAutoSeek(db As String, table As String, jrAuto As Double, Saup As String, Ymd As String,
                               ysCode As String, jyAuto As Double, ByRef jiCode As String) As Long
        db = SaupDb(db, Saup)
        If Not SeekTableExists(db, table) Then Return 0
        Dim dt = SeekTable(db, "SELECT ji_auto, ji_yscode FROM " & table & " WHERE ji_saup = @p0 AND ji_jrauto = @p1 AND ji_ymd = @p2 AND ji_yscode = @p3 AND ji_jyauto = @p4 AND ji_dc <> '1' ORDER BY ji_auto DESC",
                            Saup, jrAuto, Ymd, ysCode, jyAuto)
        If dt.Rows.Count = 0 Then Return 0
        jiCode = dt.Rows(0)!ji_yscode & ""
        Return CLng(dt.Rows(0)!ji_auto)
    End Function

    Private Function OrderValues(p As String, jr As jrRecord, jy As jyRecord, userId As String, dateText As String) As Dictionary(Of String, Object)
        Dim d As New Dictionary(Of String, Object) From {
            {p & "_jrauto", jr.Auto}, {p & "_saup", jr.Saup}, {p & "_weibgu", jr.Weibgu}, {p & "_chart", jr.Chart},
            {p & "_yuhyung", jr.Yuhyung}, {p & "_jinchal", jr.Jinchal}, {p & "_ymd", jr.Ymd}, {p & "_dup", jy.Dup},
            {p & "_yscode", jy.ysCode}, {p & "_myung", jy.Myung}, {p & "_hcode", jy.hCode}, {p & "_mcode", jy.mCode},
            {p & "_gu", jy.Gu}, {p & "_bs", jy.Bs}, {p & "_ilto", jy.Ilto}, {p & "_haesu", jy.Haesu},
            {p & "_chongto", jy.Chongto}, {p & "_yongbup", jy.Yongbup}, {p & "_chamgo", jy.Chamgo},
            {p & "_wecode", jy.Wecode}, {p & "_gyobu", jy.Gyobu}, {p & "_username", userId}}
        d(p & "_indate") = If(Trim(dateText) = "", Format(Now, "yyyyMMddHHmmss"), dateText)
        ' The unit price (the sheet's 점수) and the vaccination round of the line go with the order and its change log; the
        ' record line (ji) has neither.
        If p <> "ji" Then d(p & "_danga") = jy.Danga : d(p & "_ybchasu") = jy.ybChasu
        ' An order line's place in its bundle (the bundle's line number and its header's auto).
        If p = "jy" Then d("jy_milto") = jy.mIlto : d("jy_mcauto") = jy.mcAuto
        ' and its consignment: the kind, the institution's code and its number (위탁구분, 위탁코드, 위탁기관).
        If p = "jy" Then d("jy_dpgubun") = jy.dpGubun : d("jy_dpcode") = jy.dpCode : d("jy_sutakkiho") = jy.SutakKiho
        Return d
    End Function

    Private Function InsertRow(db As String, table As String, d As Dictionary(Of String, Object)) As Long
        Dim names = d.Keys.ToList
        Dim sql = $"INSERT INTO {table} ({String.Join(", ", names)}) VALUES ({String.Join(", ", names.Select(Function(n, i) "@p" & i))})"
        Return SeekExecute(db, sql, d.Values.ToArray)
    End Function

    Private Sub UpdateRow(db As String, table As String, d As Dictionary(Of String, Object), keyName As String, key As Object)
        Dim names = d.Keys.ToList
        Dim sql = $"UPDATE {table} SET {String.Join(", ", names.Select(Function(n, i) $"{n} = @p{i}"))} WHERE {keyName} = @p{names.Count}"
        SeekExecute(db, sql, d.Values.Concat({key}).ToArray)
    End Sub

    ''' <summary>Writes a new order line of the visit and returns its jy_auto.</summary>
    Public Function jyTableInsert(db As String, jr As jrRecord, jy As jyRecord, table As String, PJINCHAL As String,
                                  EMRSignAuto As String, EMRDocSignAuto As String, userId As String, newAuto As Double,
                                  Hanbang As Boolean, Optional dateText As String = "") As Double
        db = SaupDb(db, jr.Saup)
        Dim d = OrderValues("jy", jr, jy, userId, dateText)
        If Hanbang Then d("jy_etc23") = jy.JunyongMyung
        d("jy_dc") = "0"
        d("jy_insign") = EMRSignAuto
        If newAuto > 0 Then d("jy_auto") = newAuto
        Dim id = InsertRow(db, table, d)
        Return If(newAuto > 0, newAuto, id)
    End Function

    ''' <summary>Rewrites a saved order line (jy_auto = jy.Auto) and logs the change in the sy table.</summary>
    Public Sub jyTableUpdate(db As String, jr As jrRecord, jy As jyRecord, inserted As Boolean, table As String, syTable As String,
                             PGNAME As String, PJINCHAL As String, EMRSignAuto As String, EMRDocSignAuto As String,
                             user As userRecord, readOnlyDay As Boolean, isWard As Boolean, isPickupTab As Boolean,
                             Hanbang As Boolean, Optional saveGubun As Integer = 0, Optional JdTabTag As String = "")
        If readOnlyDay Then Return
        db = SaupDb(db, jr.Saup)
        Dim d = OrderValues("jy", jr, jy, user.ID, "")
        d.Remove("jy_indate")
        If Hanbang Then d("jy_etc23") = jy.JunyongMyung
        d("jy_update") = Format(Now, "yyyyMMddHHmmss")
        d("jy_upsign") = EMRSignAuto
        UpdateRow(db, table, d, "jy_auto", jy.Auto)
        If Not inserted AndAlso Trim(syTable) <> "" Then syTableInsert(db, jr, jy, syTable, "U", PGNAME, PJINCHAL, EMRSignAuto, EMRDocSignAuto, user.ID, Hanbang, "")
    End Sub

    ''' <summary>Logs one order change (gubun A add, U update, T transfer...) in the sy table.</summary>
    Public Sub syTableInsert(db As String, jr As jrRecord, jy As jyRecord, table As String, gubun As String, PGNAME As String,
                             PJINCHAL As String, EMRSignAuto As String, EMRDocSignAuto As String, userId As String,
                             Hanbang As Boolean, Optional dateText As String = "")
        db = SaupDb(db, jr.Saup)
        Dim d = OrderValues("sy", jr, jy, userId, dateText)
        d("sy_jyauto") = jy.Auto
        d("sy_gubun") = gubun
        d("sy_pgname") = PGNAME
        InsertRow(db, table, d)
    End Sub

    ''' <summary>Writes the record (ji) line of an order.</summary>
    Public Sub jiTableInsert(db As String, jr As jrRecord, jy As jyRecord, table As String, PJINCHAL As String, jiSeq As Integer,
                             EMRSignAuto As String, EMRDocSignAuto As String, userId As String, Optional dateText As String = "")
        db = SaupDb(db, jr.Saup)
        Dim d = OrderValues("ji", jr, jy, userId, dateText)
        d("ji_dup") = jiSeq
        d("ji_jyauto") = jy.Auto
        d("ji_dc") = "0"
        InsertRow(db, table, d)
    End Sub

    ''' <summary>Rewrites the record (ji) line of an order.</summary>
    Public Sub jiTableUpdate(db As String, jr As jrRecord, jy As jyRecord, jiAuto As Double, jiCode As String, table As String,
                             PJINCHAL As String, EMRSignAuto As String, EMRDocSignAuto As String, user As userRecord,
                             readOnlyDay As Boolean, isWard As Boolean, Optional EmrInsuranceCode As Integer = 0)
        If readOnlyDay Then Return
        db = SaupDb(db, jr.Saup)
        Dim d = OrderValues("ji", jr, jy, user.ID, "")
        d.Remove("ji_indate") : d.Remove("ji_dup")
        d("ji_jyauto") = jy.Auto
        d("ji_update") = Format(Now, "yyyyMMddHHmmss")
        UpdateRow(db, table, d, "ji_auto", jiAuto)
    End Sub

    ''' <summary>
    ''' Tells the ward that an order was deleted (or its period changed). The messaging between
    ''' workstations is an outside service: this stand-in only lets the save go on.
    ''' </summary>
    Public Sub DeleteMessageSending(jr As jrRecord, bsCode As String, Code As String, CodeName As String, bCode As String,
                                    periodChange As Boolean, Symd As String, Eymd As String, JoJe As Object, Hanbang As Boolean)
    End Sub
#End Region

#Region "admission (it)"
    ''' <summary>Room (and doctor) of the admission that covers the date.</summary>
    Public Sub IbwonJinchal(Chart As String, Ibymd As String, Ymd As String, ByRef bsCode As String, ByRef Jinchal As String)
        Dim dt = SeekTable(WSREC.DBDir, "SELECT it_bscode, it_jinchal FROM it WHERE it_chart = @p0 AND it_dc <> '1' AND (it_ibymd = @p1 OR (it_ibymd <= @p2 AND (it_teymd = '' OR it_teymd >= @p2))) ORDER BY it_ibymd DESC",
                           Chart, Ibymd, Ymd)
        If dt.Rows.Count = 0 Then Return
        bsCode = Trim(dt.Rows(0)!it_bscode & "")
        Jinchal = Trim(dt.Rows(0)!it_jinchal & "")
    End Sub

    ''' <summary>True when the patient is admitted on the date.</summary>
    Public Function IbwonCheck(Chart As String, Ymd As String) As Boolean
        Return SeekValue(WSREC.DBDir, "SELECT 1 FROM it WHERE it_chart = @p0 AND it_dc <> '1' AND it_ibymd <= @p1 AND (it_teymd = '' OR it_teymd >= @p1)", Chart, Ymd) IsNot Nothing
    End Function

    ''' <summary>Discharge date of the admission that began on Ibymd ("" while admitted).</summary>
    Public Function tewonDateSeek(Chart As String, Ibymd As String) As String
        Return Trim(SeekValue(WSREC.DBDir, "SELECT it_teymd FROM it WHERE it_chart = @p0 AND it_ibymd = @p1 AND it_dc <> '1'", Chart, Ibymd) & "")
    End Function
#End Region

#Region "lab (gd, ch) and reports"
    ''' <summary>gd_auto of the live lab request of the visit (0 when none).</summary>
    Public Function gdAutoSeek(table As String, Saup As String, Weibgu As String, Chart As String, Yuhyung As String,
                               Jinchal As String, Ymd As String, Gubun As String, Sebugubun As String) As Long
        Return CLng(Val(SeekValue(WSREC.DBDir, "SELECT MAX(gd_auto) FROM " & table & " WHERE gd_saup = @p0 AND gd_weibgu = @p1 AND gd_chart = @p2 AND gd_yuhyung = @p3 AND gd_jinchal = @p4 AND gd_ymd = @p5 AND gd_gubun = @p6 AND gd_sebugubun = @p7 AND gd_dc <> '1'",
                                    Saup, Weibgu, Chart, Yuhyung, Jinchal, Ymd, Gubun, Sebugubun) & ""))
    End Function

    ''' <summary>
    ''' Makes the lab request (gd01..gd05, gd09; hgd.. for hanbang) for each kind of live lab order
    ''' (ch) of the visit that has none yet, and links the orders to it.
    ''' </summary>
    Public Sub gdSave(itemRecord As Object, jr As jrRecord, Hanbang As Boolean, JINSU As Object, user As userRecord, Ymd As String,
                      chTbl As String, tewonDay As String, birthDay As String, bsCode As String, saveGubun As Integer, laTbl As String)
        If Trim(chTbl) = "" OrElse Not SeekTableExists(WSREC.DBDir, chTbl) Then Return
        Dim kinds = SeekTable(WSREC.DBDir, "SELECT DISTINCT ch_gubun, ch_sebugubun FROM " & chTbl & " WHERE ch_saup = @p0 AND ch_weibgu = @p1 AND ch_chart = @p2 AND ch_yuhyung = @p3 AND ch_jinchal = @p4 AND ch_ymd = @p5 AND ch_dc <> '1' AND ch_gdauto = 0",
                              jr.Saup, jr.Weibgu, jr.Chart, jr.Yuhyung, jr.Jinchal, Ymd)
        For Each k As DataRow In kinds.Rows
            Dim gubun = Trim(k!ch_gubun & ""), sebu = Trim(k!ch_sebugubun & "")
            Dim gdTbl = If(Hanbang, "hgd", "gd") & gubun
            If Not SeekTableExists(WSREC.DBDir, gdTbl) Then Continue For
            Dim gdAuto = gdAutoSeek(gdTbl, jr.Saup, jr.Weibgu, jr.Chart, jr.Yuhyung, jr.Jinchal, Ymd, gubun, sebu)
            If gdAuto = 0 Then
                gdAuto = SeekExecute(WSREC.DBDir, "INSERT INTO " & gdTbl & " (gd_jrauto, gd_saup, gd_weibgu, gd_chart, gd_yuhyung, gd_jinchal, gd_ymd, gd_time, gd_gubun, gd_sebugubun, gd_chk, gd_suname, gd_birthday, gd_sex, gd_nai, gd_bscode, gd_okchk, gd_username, gd_dc, gd_indate) " &
                                     "VALUES (@p0, @p1, @p2, @p3, @p4, @p5, @p6, @p7, @p8, @p9, '0', @p10, @p11, @p12, @p13, @p14, '0', @p15, '0', @p16)",
                                     jr.Auto, jr.Saup, jr.Weibgu, jr.Chart, jr.Yuhyung, jr.Jinchal, Ymd, Format(Now, "HHmmss"), gubun, sebu,
                                     jr.Suname, birthDay, jr.Sex, jr.Age, bsCode, user.ID, Format(Now, "yyyyMMddHHmmss"))
            End If
            SeekExecute(WSREC.DBDir, "UPDATE " & chTbl & " SET ch_gdauto = @p0 WHERE ch_saup = @p1 AND ch_weibgu = @p2 AND ch_chart = @p3 AND ch_yuhyung = @p4 AND ch_jinchal = @p5 AND ch_ymd = @p6 AND ch_gubun = @p7 AND ch_sebugubun = @p8 AND ch_dc <> '1' AND ch_gdauto = 0",
                        gdAuto, jr.Saup, jr.Weibgu, jr.Chart, jr.Yuhyung, jr.Jinchal, Ymd, gubun, sebu)
        Next
    End Sub

    ''' <summary>True when a check-up (gd09) request of the visit is still live: the day's orders then stay.</summary>
    Public Function JiwonAllExists(Saup As String, Weibgu As String, Chart As String, Suname As String, Yuhyung As String,
                                   Jinchal As String, Ymd As String, Hanbang As Boolean) As Boolean
        Dim tbl = If(Hanbang, "hgd09", "gd09")
        If Not SeekTableExists(WSREC.DBDir, tbl) Then Return False
        Return SeekValue(WSREC.DBDir, "SELECT 1 FROM " & tbl & " WHERE gd_saup = @p0 AND gd_weibgu = @p1 AND gd_chart = @p2 AND gd_yuhyung = @p3 AND gd_jinchal = @p4 AND gd_ymd = @p5 AND gd_dc <> '1'",
                         Saup, Weibgu, Chart, Yuhyung, Jinchal, Ymd) IsNot Nothing
    End Function

    ''' <summary>Next reading report number of the year of the date.</summary>
    Public Function MaxYeonNO(Ymd As String) As String
        Return CStr(CLng(Val(SeekValue(WSREC.DBDir, "SELECT MAX(CAST(bre_num AS UNSIGNED)) FROM breport WHERE LEFT(bre_ymd, 4) = LEFT(@p0, 4) AND bre_num <> ''", Ymd) & "")) + 1)
    End Function

    ''' <summary>
    ''' True when a lab value is out of the kgs range for the sex and age (children under 8 have
    ''' their own range), or flagged abnormal already; oSign receives ↑ or ↓.
    ''' </summary>
    Public Function abNormalCheck(Sex As String, Nai As String, ysCode As String, subCode As String, Values As String,
                                  Optional ByRef oSign As String = "", Optional tabNormal As String = "", Optional Sayu As String = "") As Boolean
        Dim dt = SeekTable(WSREC.DBDir, "SELECT gs_malehigh, gs_malelow, gs_femalehigh, gs_femalelow, gs_childhigh, gs_childlow FROM kgs WHERE gs_code = @p0 AND gs_subcode = @p1", ysCode, subCode)
        Dim hi As Double = 0, lo As Double = 0
        If dt.Rows.Count > 0 Then
            Dim col = If(Val(Nai) < 8, "gs_child", If(Trim(Sex) = "M", "gs_male", "gs_female"))
            hi = Val(dt.Rows(0)(col & "high") & "")
            lo = Val(dt.Rows(0)(col & "low") & "")
        End If
        If IsNumeric(Values) AndAlso Not (hi = 0 And lo = 0) AndAlso ((hi <> 0 And CDbl(Values) > hi) Or CDbl(Values) < lo) Then
            oSign = If(CDbl(Values) < lo, "↓", "↑")
            Return True
        End If
        Return Trim(tabNormal) = "1"
    End Function
#End Region

#Region "codes and small helpers"
    ''' <summary>Name of an acupoint code (hhy).</summary>
    Public Function hyulNameSeek(hyCode As String) As String
        Return Trim(SeekValue(WSREC.DBDir, "SELECT hy_myung FROM hhy WHERE hy_code = @p0", hyCode) & "")
    End Function

    ''' <summary>
    ''' The 공상 codes and names: the kt group whose header row (code ..00) is named 공상, keyed by
    ''' the last two digits.
    ''' </summary>
    Public Function GetDic_Gongsang() As Dictionary(Of String, String)
        Dim d As New Dictionary(Of String, String)
        For Each r As DataRow In SeekTable(WSREC.DBDir, "SELECT MID(c.kt_code, 3, 2) AS code, c.kt_myung FROM kt h JOIN kt c ON LEFT(c.kt_code, 2) = LEFT(h.kt_code, 2) WHERE MID(h.kt_code, 3, 2) = '00' AND h.kt_myung = @p0 AND MID(c.kt_code, 3, 2) <> '00' ORDER BY c.kt_code", "공상").Rows
            d(r!code & "") = Trim(r!kt_myung & "")
        Next
        Return d
    End Function

    ''' <summary>Birth date yyyyMMdd from a resident number (7th digit gives the century).</summary>
    Public Function birthDaySeek(Jumin As String) As String
        Dim j = Replace(Trim(Jumin & ""), "-", "") & ""
        If j.Length < 7 OrElse Not IsNumeric(Left(j, 6)) Then Return ""
        Dim g = Mid(j, 7, 1)
        Return If("1256".Contains(g), "19", If("3478".Contains(g), "20", "18")) & Left(j, 6)
    End Function

    ''' <summary>The digits of a text only (e.g. "09:30" gives "0930").</summary>
    Public Function stringOutNumeric(s As String) As String
        Return New String((s & "").Where(Function(ch) Char.IsDigit(ch)).ToArray)
    End Function

    ''' <summary>True when the visit days Fymd..Tymd already have a payment (sn yyyy) row.</summary>
    Public Function SunapAuthCheck(Saup As String, Weibgu As String, Chart As String, Yuhyung As String, Jinchal As String,
                                   Fymd As String, Tymd As String) As Boolean
        Dim tbl = "sn" & Left(Fymd, 4)
        If Not SeekTableExists(WSREC.DBDir, tbl) Then Return False
        Return SeekValue(WSREC.DBDir, "SELECT 1 FROM " & tbl & " WHERE sn_saup = @p0 AND sn_weibgu = @p1 AND sn_chart = @p2 AND sn_yuhyung = @p3 AND sn_jinchal = @p4 AND sn_ymd BETWEEN @p5 AND @p6",
                         Saup, Weibgu, Chart, Yuhyung, Jinchal, Fymd, Tymd) IsNot Nothing
    End Function
#End Region

#Region "EMR signature"
    ''' <summary>
    ''' Signs a record for the user: the sign pad / certificate service is outside this program, so
    ''' the signature is the user's ID, date and program written to the yearly emrsign table.
    ''' signText receives the signed text, EMRSignAuto the new row. A user with no ID is refused.
    ''' </summary>
    Public Function EMRSignRequest(user As userRecord, ByRef signText As String, Program As String, Ymd As String,
                                   Jinchal As String, ByRef EMRSignAuto As String, Optional ByRef EMRDocSignAuto As String = "") As Boolean
        If Trim(user.ID & "") = "" Then Return False
        Dim tbl = "emrsign" & Left(Ymd, 4)
        SeekExecute(WSREC.DBDir, "CREATE TABLE IF NOT EXISTS " & tbl & " LIKE emrsign")
        signText = $"{Trim(user.ID)}|{Ymd}|{Program}|{Jinchal}"
        EMRSignAuto = CStr(SeekExecute(WSREC.DBDir, "INSERT INTO " & tbl & " (es_userid, es_program, es_ymd, es_jinchal, es_signtext, es_indate) VALUES (@p0, @p1, @p2, @p3, @p4, @p5)",
                                      user.ID, Program, Ymd, Jinchal, signText, Format(Now, "yyyyMMddHHmmss")))
        Return True
    End Function
#End Region

End Module
