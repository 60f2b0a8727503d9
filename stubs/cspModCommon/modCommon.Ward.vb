' Stand-in for the maker's cspModCommon.modCommon module (ward part): the order-line, medication-record and
' code look-ups of the ward screens, the month table prefix and small colour and image helpers.
Imports cspCalculateStructure.clsCalculateStructure

Namespace cspModCommon
    Partial Public Module modCommon
        ''' <summary>The prefix of the month order tables (jy + yyyyMM).</summary>
        Public JYTABLE As String = "jy"

        Private Function First(Of T)(db As String, sql As String, param As Object) As T
            Return DpQueryFirst(Of T)(DbConnection, sql, param, db)
        End Function

        ''' <summary>The name of an order line of a month table (db + saup); "" when none.</summary>
        Public Function jyNameSeek(db As String, table As String, jyAuto As Object, saup As String, chart As String, ymd As String, Optional full As Boolean = False) As String
            If Not TableManagement.Instance.Exists(db & saup, table) Then Return ""
            Return If(First(Of String)(db & saup, $"SELECT jy_myung FROM {table} WHERE jy_auto = @a AND jy_chart = @c", New With {.a = Val(jyAuto), .c = chart}), "")
        End Function

        ''' <summary>The order line number of a visit's code and dup; 0 when none.</summary>
        Public Function jyAutoSeek(db As String, table As String, jrAuto As Double, saup As String, ymd As String, dup As Integer, ysCode As String) As Double
            Return First(Of Double)(db & saup, $"SELECT jy_auto FROM {table} WHERE jy_jrauto = @r AND jy_ymd = @y AND jy_dup = @d AND jy_yscode = @c AND jy_dc <> '1' ORDER BY jy_auto DESC LIMIT 1",
                                    New With {.r = jrAuto, .y = ymd, .d = dup, .c = ysCode})
        End Function

        ''' <summary>The dup of the medication record of an order line that day; 0 when none.</summary>
        Public Function mdDupSeek(jyAuto As Double, saup As String, chart As String, ymd As String, table As String) As Integer
            Return First(Of Integer)(WSREC.DBDir, $"SELECT md_dup FROM {table} WHERE md_jyauto = @j AND md_saup = @s AND md_chart = @c AND md_ymd = @y AND md_dc <> '1' LIMIT 1",
                                     New With {.j = jyAuto, .s = saup, .c = chart, .y = ymd})
        End Function

        ''' <summary>The next dup of the chart's medication records that day.</summary>
        Public Function mdMaxDupSeek(saup As String, chart As String, ymd As String, hanbang As Boolean) As Integer
            Return First(Of Integer)(WSREC.DBDir, $"SELECT IFNULL(MAX(md_dup), 0) + 1 FROM {If(hanbang, "hmd", "md")} WHERE md_saup = @s AND md_chart = @c AND md_ymd = @y",
                                     New With {.s = saup, .c = chart, .y = ymd})
        End Function

        ''' <summary>The medication record of an order line that day; 0 when none.</summary>
        Public Function mdAutoSeek(saup As String, chart As String, ymd As String, jyAuto As Double, hanbang As Boolean) As Long
            Return First(Of Long)(WSREC.DBDir, $"SELECT md_auto FROM {If(hanbang, "hmd", "md")} WHERE md_jyauto = @j AND md_saup = @s AND md_chart = @c AND md_ymd = @y AND md_dc <> '1' ORDER BY md_auto DESC LIMIT 1",
                                  New With {.j = jyAuto, .s = saup, .c = chart, .y = ymd})
        End Function

        ''' <summary>Fills an order line from the fee/drug code (ys): name, kinds, unit price; False when the code is unknown.</summary>
        Public Function ysSeek(ysCode As String, ByRef ysMyung As String, ilto As Double, ymd As String, gonghyu As String, yuhyung As String,
                               ByRef jy As jyRecord, userId As String) As Boolean
            Dim r = ActingRecordChecker.Row("SELECT * FROM ys WHERE ys_code = @c LIMIT 1", New With {.c = ysCode}, WSREC.DBDir)
            If r Is Nothing Then Return False
            Dim s = Function(k As String) If(r.ContainsKey(k), r(k) & "", "")
            jy.ysCode = ysCode : jy.Myung = If(ysMyung <> "", ysMyung, s("ys_myung")) : ysMyung = jy.Myung
            jy.hCode = s("ys_hcode") : jy.mCode = s("ys_mcode") : jy.Gu = s("ys_gu") : jy.Danga = Val(s("ys_danga"))
            jy.Ilto = If(ilto = 0, 1, ilto) : jy.Haesu = 1 : jy.Chongto = 1 : jy.Htoyak = 1 : jy.Bs = "1" : jy.Username = userId
            jy.Simya = If(gonghyu = "1", "1", "0")
            Return True
        End Function

        ''' <summary>The birthday of the chart's patient (wj); gives the sex.</summary>
        Public Function wjBirthSeek(chart As String, ByRef sex As String) As String
            Dim r = ActingRecordChecker.Row("SELECT wj_birthday, wj_sex FROM wj WHERE wj_chart = @c", New With {.c = chart}, WSREC.DBDir)
            If r Is Nothing Then Return ""
            sex = r("wj_sex") & ""
            Return r("wj_birthday") & ""
        End Function

        ''' <summary>"1" when the day is a Sunday (공휴), else "0".</summary>
        Public Function GonghyuCheck(ymd As String) As String
            Dim d As Date
            If Not Date.TryParseExact(ymd, "yyyyMMdd", Nothing, Globalization.DateTimeStyles.None, d) Then Return "0"
            Return If(d.DayOfWeek = DayOfWeek.Sunday, "1", "0")
        End Function

        ''' <summary>Brings the visit's order summary (jr_jy) up to date with its order lines.</summary>
        Public Sub jrInfoAdd(db As String, jrTable As String, jyTable As String, saup As String, weibgu As String, chart As String,
                             yuhyung As String, jinchal As String, ymd As String)
            DpExecute(DbConnection, $"UPDATE {jrTable} SET jr_jy = IF(EXISTS(SELECT 1 FROM {jyTable} WHERE jy_jrauto = jr_auto AND jy_dc <> '1'), '1', '0') WHERE jr_saup = @s AND jr_weibgu = @w AND jr_chart = @c AND jr_ymd = @y AND jr_dc <> '1'",
                      New With {.s = saup, .w = weibgu, .c = chart, .y = ymd}, db)
        End Sub

        ''' <summary>The name of a usage (용법) code: the code table entry (kt 'yb'), else the code itself.</summary>
        Public Function YongbupNameSeek(conn As Object, hCode As String, yongbup As String, Optional wecode As String = "", Optional hanbang As Boolean = False) As String
            Dim n = First(Of String)(WSREC.DBDir, "SELECT kt_myung FROM kt WHERE kt_code = 'yb' AND kt_kita = @y LIMIT 1", New With {.y = yongbup})
            Return If(String.IsNullOrEmpty(n), yongbup, n)
        End Function

        ''' <summary>The order history table of a chart.</summary>
        Public Function HistoryTableNameSeek(chart As String, hanbang As Boolean) As String
            Return If(hanbang, "hdd", "dd")
        End Function

        ''' <summary>A colour from "RRGGBB".</summary>
        Public Function ConvertToRbg(hex As String) As Color
            Dim v = Convert.ToInt32(hex.TrimStart("#"c), 16)
            Return Color.FromArgb((v >> 16) And 255, (v >> 8) And 255, v And 255)
        End Function

        ''' <summary>The check-box images by number (even unchecked, odd checked; 6/7 green).</summary>
        Public Function MakeImage(index As Integer) As Image
            Dim colors = {Color.Gray, Color.Gray, Color.Red, Color.Red, Color.Blue, Color.Blue, Color.Green, Color.Green}
            Dim bmp As New Bitmap(13, 13)
            Using g = Graphics.FromImage(bmp), p As New Pen(colors(Math.Max(0, Math.Min(7, index))), 2)
                g.Clear(Color.White)
                g.DrawRectangle(p, 1, 1, 10, 10)
                If index Mod 2 = 1 Then g.DrawLines(p, {New Point(3, 6), New Point(5, 9), New Point(10, 3)})
            End Using
            Return bmp
        End Function
    End Module
End Namespace
