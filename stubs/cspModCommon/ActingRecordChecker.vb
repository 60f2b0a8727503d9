' Stand-in for the maker's cspModCommon.ActingRecordChecker: the medication acting (투약 시행) records of an order
' line: its time slots, the md/hmd row that holds the checks, and the acting state written back to jy/ji and jr.
Imports MySql.Data.MySqlClient

Namespace cspModCommon
    Public Class ActingRecordChecker
        ''' <summary>One time slot of an order line: the time, the check (1 done, 2 held) and the nurse.</summary>
        Public Structure TimeStampRecord
            Public tTime As String
            Public Chk As String
            Public User As String
            ''' <summary>Why the dose was not given (md_sayuN).</summary>
            Public mitoyakSayu As String
        End Structure

        ''' <summary>One medication record (table md, hmd for herbal) with its six slots.</summary>
        Public Structure mdRecord
            Public Auto As Long, jyAuto As Long, Dup As Integer, Haesu As Integer, actingHaesu As Integer, tActing As Integer
            Public Saup, Chart, IbYmd, Ymd, Teymd, Yuhyung, bsCode, Jinchal, Suname, ilto, hCode, mCode, Yongbup, YongbupName,
                   Chamgo, ysCode, Username, Etc1, Etc3, actUser, actDate As String
            Public Chk() As String, User() As String, Time() As String
            Public Sub New(init As Boolean)
                ReDim Chk(6) : ReDim User(6) : ReDim Time(6)
                For i = 0 To 6
                    Chk(i) = "" : User(i) = "" : Time(i) = ""
                Next
                Saup = "" : Chart = "" : IbYmd = "" : Ymd = "" : Teymd = "" : Yuhyung = "" : bsCode = "" : Jinchal = "" : Suname = ""
                ilto = "" : hCode = "" : mCode = "" : Yongbup = "" : YongbupName = "" : Chamgo = "" : ysCode = "" : Username = ""
                Etc1 = "" : Etc3 = "" : actUser = "" : actDate = ""
            End Sub
        End Structure

        ''' <summary>The usual dosing times of one to six doses a day.</summary>
        Private Shared ReadOnly DoseTimes As String()() = {
            New String() {}, New String() {"09:00"}, New String() {"09:00", "18:00"}, New String() {"09:00", "13:00", "18:00"},
            New String() {"09:00", "13:00", "18:00", "21:00"}, New String() {"06:00", "09:00", "13:00", "18:00", "21:00"},
            New String() {"02:00", "06:00", "10:00", "14:00", "18:00", "22:00"}}

        ''' <summary>Codes stamped as a single dose: the 'yf' entries of the code table (kt).</summary>
        Public Shared Function GetYfList() As List(Of String)
            Return DpQuery(Of String)(DbConnection, "SELECT kt_myung FROM kt WHERE kt_code = @c", New With {.c = "yf"}, WSREC.DBDir).ToList()
        End Function

        ''' <summary>Fills slots 1..haesu with the acting times given on the order (HH:mm, comma separated) or the usual ones.</summary>
        Public Shared Sub TimeStamp(ByRef tStamp() As TimeStampRecord, hCode As String, haesu As Integer, yongbup As String, hanbang As Boolean,
                                    actingTime As String, ysCode As String, a As Object, b As Object, c As Object)
            Dim given = Split(Trim(actingTime & ""), ",").Select(Function(t) Trim(t)).Where(Function(t) IsDate(t)).ToArray()
            Dim n = Math.Max(0, Math.Min(6, haesu))
            Dim times = If(given.Length >= n AndAlso n > 0, given, DoseTimes(n))
            For i = 1 To UBound(tStamp)
                tStamp(i).tTime = If(i <= n AndAlso i <= times.Length, times(i - 1), "")
                tStamp(i).Chk = "" : tStamp(i).User = ""
            Next
        End Sub

        ''' <summary>Reads the md/hmd row of the order line into the slots; gives its dup, user and number.</summary>
        Public Shared Sub MdRead(jyAuto As Double, saup As String, haesu As Integer, yongbup As String, ByRef tStamp() As TimeStampRecord,
                                 chart As String, ymd As String, ByRef mdDup As Integer, ByRef mdUser As String, ByRef mdAuto As Integer,
                                 ByRef mdDup1 As Integer, ByRef mdUser1 As String, ByRef tActing As Boolean, hanbang As Boolean)
            Dim r = Row($"SELECT * FROM {If(hanbang, "hmd", "md")} WHERE md_jyauto = @j AND md_saup = @s AND md_chart = @c AND md_ymd = @y AND md_dc <> '1' ORDER BY md_auto DESC LIMIT 1",
                        New With {.j = jyAuto, .s = saup, .c = chart, .y = ymd}, WSREC.DBDir)
            If r Is Nothing Then Return
            mdAuto = CInt(r("md_auto")) : mdDup = CInt(Val(r("md_dup") & "")) : mdUser = r("md_username") & ""
            mdDup1 = mdDup : mdUser1 = mdUser
            For i = 1 To Math.Min(6, UBound(tStamp))
                Dim t = Trim(r("md_time" & i) & "").Replace(":", "")
                If t.Length >= 4 AndAlso IsNumeric(t) Then tStamp(i).tTime = Left(t, 2) & ":" & Mid(t, 3, 2)
                tStamp(i).Chk = Trim(r("md_chk" & i) & "")
                tStamp(i).User = Trim(r("md_user" & i) & "")
                If r.ContainsKey("md_sayu" & i) Then tStamp(i).mitoyakSayu = Trim(r("md_sayu" & i) & "")
                If Val(tStamp(i).Chk) >= 1 Then tActing = True
            Next
        End Sub

        Public Shared Function mdAutoSeek(saup As String, chart As String, ymd As String, jyAuto As Double, Optional hanbang As Boolean = False) As Long
            Return modCommon.mdAutoSeek(saup, chart, ymd, jyAuto, hanbang)
        End Function

        Private Shared Function MdValues(md As mdRecord) As Dictionary(Of String, Object)
            Dim d As New Dictionary(Of String, Object) From {
                {"md_saup", md.Saup}, {"md_chart", md.Chart}, {"md_ibymd", md.IbYmd}, {"md_ymd", md.Ymd}, {"md_teymd", md.Teymd},
                {"md_yuhyung", md.Yuhyung}, {"md_bscode", md.bsCode}, {"md_jinchal", md.Jinchal}, {"md_suname", md.Suname},
                {"md_ilto", Val(md.ilto)}, {"md_haesu", md.Haesu}, {"md_hcode", md.hCode}, {"md_mcode", md.mCode}, {"md_yongbup", md.Yongbup},
                {"md_chamgo", md.Chamgo}, {"md_yscode", md.ysCode}, {"md_jyauto", md.jyAuto}, {"md_etc1", md.Etc1}}
            For i = 1 To 6
                d("md_chk" & i) = md.Chk(i) : d("md_user" & i) = md.User(i) : d("md_time" & i) = md.Time(i)
            Next
            Return d
        End Function

        ''' <summary>The first row of a parameterised query by column name; Nothing when none.</summary>
        Friend Shared Function Row(sql As String, param As Object, db As String) As IDictionary(Of String, Object)
            Using c As New MySqlConnection(DbConnection.ConnectionString)
                c.Open() : c.ChangeDatabase(db)
                Using cmd As New MySqlCommand(sql, c)
                    For Each p In param.GetType().GetProperties()
                        cmd.Parameters.AddWithValue("@" & p.Name, p.GetValue(param))
                    Next
                    Using r = cmd.ExecuteReader()
                        If Not r.Read() Then Return Nothing
                        Return Enumerable.Range(0, r.FieldCount).ToDictionary(Function(i) r.GetName(i), Function(i) If(r.IsDBNull(i), Nothing, r.GetValue(i)))
                    End Using
                End Using
            End Using
        End Function

        Private Shared Sub Run(sql As String, d As Dictionary(Of String, Object))
            Using c As New MySqlConnection(DbConnection.ConnectionString)
                c.Open() : c.ChangeDatabase(WSREC.DBDir)
                Using cmd As New MySqlCommand(sql, c)
                    For Each kv In d
                        cmd.Parameters.AddWithValue("@" & kv.Key, If(kv.Value, ""))
                    Next
                    cmd.ExecuteNonQuery()
                End Using
            End Using
        End Sub

        ''' <summary>Adds the record (next dup of the day) and its log row.</summary>
        Public Shared Sub InsertMd(table As String, md As mdRecord, hanbang As Boolean, userId As String, userName As String,
                                   Optional sign As Boolean = False, Optional signAuto As Double = 0)
            Dim d = MdValues(md)
            d("md_dup") = mdMaxDupSeek(md.Saup, md.Chart, md.Ymd, hanbang)
            d("md_username") = userId : d("md_dc") = "0"
            Run($"INSERT INTO {table} ({String.Join(", ", d.Keys)}) VALUES ({String.Join(", ", d.Keys.Select(Function(k) "@" & k))})", d)
            d("md_auto") = modCommon.mdAutoSeek(md.Saup, md.Chart, md.Ymd, md.jyAuto, hanbang)
            Run($"INSERT INTO {table}log ({String.Join(", ", d.Keys)}) VALUES ({String.Join(", ", d.Keys.Select(Function(k) "@" & k))})", d)
        End Sub

        ''' <summary>Writes the slots and texts of the record md.Auto.</summary>
        Public Shared Sub UpdateMd(table As String, md As mdRecord, userId As String, Optional sign As Boolean = False)
            Dim d = MdValues(md)
            d("md_etc2") = userId
            Run($"UPDATE {table} SET {String.Join(", ", d.Keys.Select(Function(k) k & " = @" & k))} WHERE md_auto = @md_auto",
                New Dictionary(Of String, Object)(d) From {{"md_auto", md.Auto}})
        End Sub

        ''' <summary>Writes the acting state of an order line (jy or ji of the month): state, count done, user and time.</summary>
        Public Shared Sub UpdateJy(table As String, db As String, actingHaesu As Integer, tActing As Integer, user As String, time As String,
                                   auto As Double, ymd As String)
            Dim p = Left(table, 2)
            DpExecute(DbConnection, $"UPDATE {table} SET {p}_etc15 = @s, {p}_etc11 = @n, {p}_etc1 = @u WHERE {p}_auto = @a",
                      New With {.s = CStr(tActing), .n = CStr(actingHaesu), .u = If(user = "" AndAlso time = "", "", user & vbTab & time), .a = auto}, db)
        End Sub

        ''' <summary>The ji row of an order line (gives its value); 0 when none.</summary>
        Public Shared Function JiAutoSeek(db As String, table As String, jrAuto As Double, saup As String, ymd As String, ysCode As String,
                                          jyAuto As Double, ByRef value As String) As Integer
            Dim r = Row($"SELECT ji_auto, ji_etc15 FROM {table} WHERE ji_jrauto = @r AND ji_jyauto = @j AND ji_saup = @s AND ji_ymd = @y AND ji_code = @c LIMIT 1",
                        New With {.r = jrAuto, .j = jyAuto, .s = saup, .y = ymd, .c = ysCode}, db)
            If r Is Nothing Then Return 0
            value = r("ji_etc15") & ""
            Return CInt(r("ji_auto"))
        End Function

        ''' <summary>Marks the visit acted (jr_gyobu) when any of its order lines is.</summary>
        Public Shared Sub JrActingSave(hanbang As Boolean, db As String, jrAuto As Double, chart As String, ymd As String)
            If jrAuto = 0 OrElse Len(ymd) < 6 Then Return
            Dim m = Left(ymd, 6)
            DpExecute(DbConnection, $"UPDATE jr{m} SET jr_gyobu = EXISTS(SELECT 1 FROM jy{m} WHERE jy_jrauto = jr_auto AND jy_etc15 = '1' AND jy_gu <> 'M' AND jy_dc <> '1') WHERE jr_auto = @a AND jr_chart = @c",
                      New With {.a = jrAuto, .c = chart}, db)
        End Sub
        ' ---- the same for slot arrays of another record type with the fields tTime, Chk and User
        Private Shared Function ToOwn(Of T)(a() As T) As TimeStampRecord()
            Dim r(UBound(a)) As TimeStampRecord
            For i = 0 To UBound(a)
                Dim o As Object = a(i)
                If o Is Nothing Then Continue For
                r(i).tTime = CStr(If(o.GetType().GetField("tTime")?.GetValue(o), ""))
                r(i).Chk = CStr(If(o.GetType().GetField("Chk")?.GetValue(o), ""))
                r(i).User = CStr(If(o.GetType().GetField("User")?.GetValue(o), ""))
            Next
            Return r
        End Function
        Private Shared Sub FromOwn(Of T)(own() As TimeStampRecord, a() As T)
            For i = 0 To Math.Min(UBound(a), UBound(own))
                Dim o As Object = If(CObj(a(i)), Activator.CreateInstance(GetType(T)))
                For Each f In {("tTime", own(i).tTime), ("Chk", own(i).Chk), ("User", own(i).User)}
                    o.GetType().GetField(f.Item1)?.SetValue(o, f.Item2)
                Next
                a(i) = CType(o, T)
            Next
        End Sub
        Public Shared Sub TimeStamp(Of T)(ByRef tStamp() As T, hCode As String, haesu As Integer, yongbup As String, hanbang As Boolean,
                                          actingTime As String, ysCode As String, a As Object, b As Object, c As Object)
            Dim own = ToOwn(tStamp)
            TimeStamp(own, hCode, haesu, yongbup, hanbang, actingTime, ysCode, a, b, c)
            FromOwn(own, tStamp)
        End Sub
        Public Shared Sub MdRead(Of T)(jyAuto As Double, saup As String, haesu As Integer, yongbup As String, ByRef tStamp() As T,
                                       chart As String, ymd As String, ByRef mdDup As Integer, ByRef mdUser As String, ByRef mdAuto As Integer,
                                       ByRef mdDup1 As Integer, ByRef mdUser1 As String, ByRef tActing As Boolean, hanbang As Boolean)
            Dim own = ToOwn(tStamp)
            MdRead(jyAuto, saup, haesu, yongbup, own, chart, ymd, mdDup, mdUser, mdAuto, mdDup1, mdUser1, tActing, hanbang)
            FromOwn(own, tStamp)
        End Sub

        ''' <summary>The extra condition (SQL text kept in baselist, group Acting, code Condition or HCondition for 한방)
        ''' that picks the order lines shown for acting; "" when none is set.</summary>
        Public Shared Sub GetList_ActingSetting(hanbang As Boolean, ByRef condition As String)
            condition = Trim(modCommon.BaseListValue("Acting", If(hanbang, "HCondition", "Condition")))
        End Sub

        ''' <summary>True when an order line of the visit (the day's lines in jyTable of db) has been acted.</summary>
        Public Shared Function ActingDataExists(db As String, jyTable As String, saup As String, weibgu As String, chart As String, yuhyung As String,
                                                jinchal As String, ymd As String, Optional hanbang As Boolean = False) As Boolean
            If Not DataRows.TableExists(db, jyTable) Then Return False
            Return DataRows.Exists($"SELECT 1 FROM {jyTable} WHERE jy_saup = @saup AND jy_weibgu = @weibgu AND jy_chart = @chart AND jy_yuhyung = @yuhyung AND jy_jinchal = @jinchal AND jy_ymd = @ymd AND jy_etc15 >= '1' AND jy_dc <> '1' LIMIT 1",
                                   New With {saup, weibgu, chart, yuhyung, jinchal, ymd}, db)
        End Function

        ''' <summary>Links the day's lab requests of the patient (gd tables of the shared database) to the visit.</summary>
        Public Shared Sub gdSave(hanbang As Boolean, chart As String, jrAuto As Double, ymd As String)
            Dim db = modCommon.WSREC.DBDir
            For Each t In modCommon.DpQuery(Of String)(modCommon.DbConnection, "SELECT TABLE_NAME FROM information_schema.TABLES WHERE TABLE_SCHEMA = @db AND TABLE_NAME REGEXP @p",
                                                        New With {db, .p = If(hanbang, "^hgd[0-9]+$", "^gd[0-9]+$")}, db).ToList()
                modCommon.DpExecute(modCommon.DbConnection, $"UPDATE {t} SET gd_jrauto = @jrAuto WHERE gd_chart = @chart AND gd_ymd = @ymd AND (gd_jrauto IS NULL OR gd_jrauto = 0)",
                                    New With {jrAuto, chart, ymd}, db)
            Next
        End Sub

        ' ---- pickup (약 수령): jy_puuser/jy_pudate on each order line; on the visit jr_etc3 for its live lines and
        ' jr_etc4 for its discontinued ones ("0" none, "1" some, "2" all picked up), jr_etc29 for discontinued lines.
        Private Shared Function PickupState(db As String, jyTable As String, jrAuto As Double, dc As Boolean) As String
            If Not DataRows.TableExists(db, jyTable) Then Return "0"
            Dim r = Row($"SELECT COUNT(*) AS n, SUM(IFNULL(jy_pudate, '') <> '') AS p FROM {jyTable} WHERE jy_jrauto = @jrAuto AND jy_bs = '1' AND {If(dc, "jy_dc = '1'", "jy_dc <> '1'")}",
                        New With {jrAuto}, db)
            Dim n = CLng(Val(r("n") & "")), p = CLng(Val(r("p") & ""))
            Return If(n = 0 OrElse p = 0, "0", If(p < n, "1", "2"))
        End Function
        Public Shared Sub jrPickupedSeek(hanbang As Boolean, db As String, jrAuto As Double, chart As String, ymd As String, ByRef jr3 As String, ByRef jr4 As String)
            jr3 = PickupState(db, "jy" & Left(ymd, 6), jrAuto, False)
            jr4 = PickupState(db, "jy" & Left(ymd, 6), jrAuto, True)
        End Sub
        ''' <summary>For jr_etc29: "1" when a discontinued line of the visit was picked up, "0" when none was, "" when no line is discontinued.</summary>
        Public Shared Function jrDCPickupedSeek(hanbang As Boolean, db As String, jrAuto As Double, ymd As String) As String
            Dim jy = "jy" & Left(ymd, 6)
            If Not DataRows.TableExists(db, jy) Then Return ""
            If Not DataRows.Exists($"SELECT 1 FROM {jy} WHERE jy_jrauto = @jrAuto AND jy_dc = '1' LIMIT 1", New With {jrAuto}, db) Then Return ""
            Return If(PickupState(db, jy, jrAuto, True) = "0", "0", "1")
        End Function
        ''' <summary>Marks the order lines (autos listed by month table) of a patient picked up by the user at time
        ''' (count 0 clears the mark); bs is the pickup kind written to jy_bs when given.</summary>
        Public Shared Sub JyPickupSave(hanbang As Boolean, db As String, chart As String, bs As String, lines As Dictionary(Of String, List(Of String)),
                                       count As Integer, user As String, time As String, Optional cancel As Boolean = False, Optional note As String = "")
            For Each kv In lines
                If kv.Value.Count = 0 OrElse Not DataRows.TableExists(db, kv.Key) Then Continue For
                Dim clear = cancel OrElse count = 0
                modCommon.DpExecute(modCommon.DbConnection, $"UPDATE {kv.Key} SET jy_puuser = @u, jy_pudate = @d{If(bs <> "", ", jy_bs = @bs", "")} WHERE jy_chart = @chart AND jy_auto IN @ids",
                                    New With {.u = If(clear, "", user), .d = If(clear, "", time), bs, chart, .ids = kv.Value.Select(Function(v) CLng(Val(v))).ToArray()}, db)
            Next
        End Sub
        ''' <summary>Writes the pickup state (jr_etc3, jr_etc4) of the visits of the order lines listed by month.</summary>
        Public Shared Sub JrPickupSave(hanbang As Boolean, db As String, lines As Dictionary(Of String, List(Of String)), chart As String, user As String, time As String)
            For Each kv In lines
                Dim m = Right(kv.Key, 6), jy = "jy" & m
                If kv.Value.Count = 0 OrElse Not DataRows.TableExists(db, jy) OrElse Not DataRows.TableExists(db, kv.Key) Then Continue For
                For Each jrAuto In modCommon.DpQuery(Of Long)(modCommon.DbConnection, $"SELECT DISTINCT jy_jrauto FROM {jy} WHERE jy_auto IN @ids",
                                                               New With {.ids = kv.Value.Select(Function(v) CLng(Val(v))).ToArray()}, db).ToList()
                    Dim jr3 = "", jr4 = ""
                    jrPickupedSeek(hanbang, db, jrAuto, chart, m, jr3, jr4)
                    modCommon.DpExecute(modCommon.DbConnection, $"UPDATE {kv.Key} SET jr_etc3 = @jr3, jr_etc4 = @jr4 WHERE jr_auto = @jrAuto", New With {jr3, jr4, jrAuto}, db)
                Next
            Next
        End Sub
    End Class
End Namespace
