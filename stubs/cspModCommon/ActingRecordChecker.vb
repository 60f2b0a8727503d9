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
                If Val(tStamp(i).Chk) >= 1 Then tActing = True
            Next
        End Sub

        Public Shared Function mdAutoSeek(saup As String, chart As String, ymd As String, jyAuto As Double, hanbang As Boolean) As Long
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
    End Class
End Namespace
