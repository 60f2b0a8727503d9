Option Strict Off
Option Explicit On
Imports FarPoint.Win.Spread
Imports cspModCommon.modCommon
Imports MySql.Data.MySqlClient
Imports ComPublic.clsRs
Imports cspCalculateStructure
Imports cspCalculateStructure.clsCalculateStructure
Imports cspVarSetup.clsVarSetup
Imports ComPublic.RcpSearch

Partial Public Class frmSkCodes
    Inherits System.Windows.Forms.UserControl

    ''' <summary>
    ''' Rebuilds the rows of the code grid into JS, which is 1-based with slot 0 left empty, then
    ''' deletes the stored rows the grid replaces and writes every row back through JsReplace. For
    ''' Weibgu "1", and for Weibgu "2" under the older rule, the delete covers a date range split by
    ''' month. Otherwise it covers only JR.Ymd. JR is ByRef because jrEtc10 can be set here.
    ''' </summary>
    Public Sub JsSave(ByRef JR As jrRecord, ByVal it As ittRecord, ByVal wj As wjtRecord, ByRef JS() As jsRecord)
        Dim SQL As String, nJsCnt As Integer, ChagJs As jsRecord, strJrTbl As String, strJsTbl As String, nJrAuto As Double
        strJsTbl = "" : strJrTbl = ""

        ' Slot 0 is never filled, so nJsCnt always equals UBound(JS) and later loops start at 1.
        ReDim JS(0)
        For i As Integer = 0 To SkSpread.Sheets(0).GetLastNonEmptyRow(NonEmptyItemFlag.Data)
            ' nJrAuto is still 0 here, because the real value is looked up only after the old rows
            ' are deleted.
            Dim jsr As jsRecord = GetJsRecord(i, JR, nJrAuto)
            ' Rows with an empty skCode are dropped, so blank grid lines leave no gaps in JS.
            If jsr.skCode = "" Then Continue For
            nJsCnt += 1
            ReDim Preserve JS(nJsCnt)
            JS(nJsCnt) = jsr
        Next

        Dim J As Integer
        ' Dates are yyyyMMdd strings, so a string comparison orders them like dates. No sort is
        ' needed in this case because the save loop later replaces every Symd with JR.Ymd.
        If Trim(JR.Weibgu) = "2" And (UCase(WSREC.Setup176) = "Y" Or Trim(JR.Ymd) >= "20130701") Then
        Else
            nJsCnt = UBound(JS)
            ' Exchange sort ascending by Symd. The save loop switches tables and resets the dup
            ' counter whenever the month or date changes, so each date must form one unbroken run.
            For I As Integer = 1 To nJsCnt - 1
                For J = I + 1 To nJsCnt
                    If JS(I).Symd > JS(J).Symd Then
                        ChagJs = JS(I) : JS(I) = JS(J) : JS(J) = ChagJs
                    End If
                Next
            Next
        End If

        '참조용으로 날자구간내의 js파일을 모두삭제하고 다시 저장
        If Trim(JR.Weibgu) = "1" Or (Trim(JR.Weibgu) = "2" And Not (UCase(WSREC.Setup176) = "Y" Or Trim(JR.Ymd) >= "20130701")) Then
            ' Today as yyyyMMdd, used only to cap an end date that lies in a future month.
            Dim sSymd As String = Format(DateTime.Now, "yyyyMMdd")
            Dim sjrk5 As String

            Dim sTymd1 As String, sTymd As String

            '외래 파일에 저장하는 부분 2017-02-22
            If Trim(JR.Weibgu) = "1" Then
                ' The first letter of Setup42 picks Chungymd or Ibymd as the start date, and an
                ' empty value falls back to JR.Ymd.
                If UCase(Strings.Left(Trim(WSREC.Setup42), 1)) = "Y" Then
                    If Trim(it.Chungymd) = "" Then
                        sjrk5 = JR.Ymd
                    Else
                        sjrk5 = it.Chungymd
                    End If
                Else
                    If Trim(it.Ibymd) = "" Then
                        sjrk5 = JR.Ymd
                    Else
                        sjrk5 = it.Ibymd
                    End If
                End If

                ' The end date is Teymd, or JR.Ymd when Teymd is blank.
                If Trim(it.Teymd) = "" Then
                    sTymd = JR.Ymd
                Else
                    sTymd = it.Teymd
                End If

                '종이차트 사용일자
                sTymd1 = modDataSeek.tewonDateSeek(it.Chart, it.Ibymd) '문서보관된 종이차트사용일자 찾기 
                ' A nonblank date from tewonDateSeek that is earlier than the end date becomes the
                ' end date.
                If Trim(sTymd1) <> "" And (Trim(sTymd) > Trim(sTymd1)) Then sTymd = sTymd1
                ' Example: today 20240315 and sTymd 20240520 gives "20240531", the last possible
                ' day of that month. A day 31 that does not exist is corrected when sD2 is built.
                If Strings.Left(sTymd, 6) > Strings.Left(sSymd, 6) Then sTymd = Strings.Left(sTymd, 6) & "31"
            Else
                If (UCase(WSREC.Setup176) = "Y" Or Trim(JR.Ymd) >= "20130701") Then
                    sjrk5 = JR.Ymd
                    sTymd = JR.Ymd
                Else
                    ' The whole month of JR.Ymd: "20120615" gives "20120601" to "20120631", and
                    ' the impossible day 31 is handled below.
                    sjrk5 = Strings.Left(JR.Ymd, 6) & "01"
                    sTymd = Strings.Left(JR.Ymd, 6) & "31"
                End If
            End If

            Dim sD1 As Date, sD2 As Date
            ' Val plus the "0000-00-00" format turns 20240501 into "2024-05-01". sjrk5 must form a
            ' valid date here, because it has no fallback like sD2.
            sD1 = CDate(Format(Val(sjrk5), "0000-00-00"))
            ' Example: "20240631" fails IsDate, so the fallback builds 2024-06-30 from
            ' DaysInMonth(2024, 6) = 30.
            If IsDate(Format(Val(sTymd), "0000-00-00")) Then
                sD2 = CDate(Format(Val(sTymd), "0000-00-00"))
            Else
                Dim E_Year As Integer, E_Month As Integer
                E_Year = Strings.Left(sTymd, 4)
                E_Month = Mid(sTymd, 5, 2)
                sD2 = CDate(E_Year & "-" & Format(E_Month, "00") & "-" & DateTime.DaysInMonth(E_Year, E_Month))
            End If
            Dim d1 As Date, d2 As Date
            d1 = sD1
            ' One pass per calendar month, compared as yyyyMM strings so the day of the month does
            ' not matter.
            Do While Format(d1, "yyyyMM") <= Format(sD2, "yyyyMM")
                ' Only the first month starts at sD1, and later months start on day 1. For
                ' 2024-01-15 to 2024-03-10 the ranges are 01-15..01-31, 02-01..02-29 and
                ' 03-01..03-10.
                d1 = IIf(d1 = sD1, d1, Format(d1, "yyyy-MM-01"))
                d2 = IIf(Format(d1, "yyyyMM") = Format(sD2, "yyyyMM"), sD2, Format(d1, "yyyy-MM-" & DateTime.DaysInMonth(d1.Year, d1.Month)))
                ' Rows are stored in one table per month, named JSTABLE plus yyyyMM.
                strJsTbl = JSTABLE & Format(d1, "yyyyMM")

                ' The delete runs only for months whose table exists. The schema name passed
                ' depends on Public_Main.Hanbang.
                If TableExist(DbConnection, IIf(Public_Main.Hanbang, "hjinryo", "jinryo"), DBNAME & JR.Saup, strJsTbl, True) Then
                    '진료정보파일에 처방내역이 있는 경우 삭제
                    SQL = " DELETE FROM " & strJsTbl & " "
                    SQL = SQL & " WHERE js_saup = '" & JR.Saup & "' "
                    SQL = SQL & " AND js_weibgu = '" & JR.Weibgu & "' "
                    SQL = SQL & " AND js_chart = '" & JR.Chart & "' "
                    SQL = SQL & " AND js_yuhyung= '" & JR.Yuhyung & "'   "
                    SQL = SQL & " AND js_ymd >= '" & Format(d1, "yyyyMMdd") & "' "
                    SQL = SQL & " AND js_ymd <= '" & Format(d2, "yyyyMMdd") & "' "

                    'json에서 받은 반입된 진료만 defualt처방에 추가 표시하기위해  2024-10-21
                    If (UCase(Trim(PatientSetupRecords(CInt(JR.Saup)).kSetup10)) = "M" Or UCase(Trim(PatientSetupRecords(CInt(JR.Saup)).kSetup28)) = "Y") And Trim(JR.Weibgu) = "2" And Trim(WSREC.Setup250) = "Y" Then
                        ' With these setup flags, only rows of the current Jinchal are removed, so
                        ' rows of other Jinchal values in the range stay.
                        SQL = SQL & " AND js_jinchal = '" & JR.Jinchal & "' "
                    End If

                    My_EXECUTE(DbConnection, SQL, DBNAME & JR.Saup)
                End If
                d1 = d1.AddMonths(1)
            Loop
        Else
            ' Single-day path: the month table of JR.Ymd is created if missing, because rows will
            ' be written into it.
            strJsTbl = JSTABLE & Strings.Left(JR.Ymd, 6)
            TableCreate(DbConnection, "jinryo", DBNAME & JR.Saup, strJsTbl)

            'jr_auto seek
            strJrTbl = JRTABLE & Strings.Left(JR.Ymd, 6)
            ' In this branch the save loop never looks this up again, so every row is written with
            ' this one nJrAuto.
            nJrAuto = modDataSeek.jrAutoSeek(DBNAME, strJrTbl, JR.Saup, JR.Weibgu, JR.Chart, JR.Yuhyung, JR.Jinchal, JR.Ymd, "", "", "", "", "", "", JR.bohunGubun, "", "", Nothing, Nothing)

            SQL = " DELETE FROM " & strJsTbl & " "
            SQL = SQL & " WHERE js_saup = '" & JR.Saup & "' "
            SQL = SQL & " AND js_weibgu = '" & JR.Weibgu & "' "
            SQL = SQL & " AND js_chart = '" & JR.Chart & "' "
            SQL = SQL & " AND js_yuhyung= '" & JR.Yuhyung & "'   "
            ' Only rows of the exact day JR.Ymd are removed, not the whole month.
            SQL = SQL & " AND js_ymd = '" & JR.Ymd & "' "
            'json에서 받은 반입된 진료만 defualt처방에 추가 표시하기위해  2024-10-21
            If (UCase(Trim(PatientSetupRecords(CInt(JR.Saup)).kSetup10)) = "M" Or UCase(Trim(PatientSetupRecords(CInt(JR.Saup)).kSetup28)) = "Y") And Trim(JR.Weibgu) = "2" And Trim(WSREC.Setup250) = "Y" Then
                SQL = SQL & " AND js_jinchal = '" & JR.Jinchal & "' "

                '진내 경우 기존 자동처방은 삭제 안함  2024. 10. 31
                If Trim(JR.Weibgu) = "2" And UCase(WSREC.Setup122) = "Y" And UCase(WSREC.Setup189) = "Y" And (Trim(JR.Yuhyung) = "04" Or Trim(JR.Yuhyung) = "05") Then
                    ' Narrows the delete further to rows whose js_jrauto equals the looked-up
                    ' nJrAuto.
                    SQL = SQL & " AND js_jrauto = " & CStr(nJrAuto) & " "
                End If
            End If
            My_EXECUTE(DbConnection, SQL, DBNAME & JR.Saup)
        End If

        ' PreSymd holds the month of the current table and PrePno the current full date. Both
        ' start empty, so the first row always triggers a table switch and a lookup.
        Dim PreSymd As String, PrePno As String, nDupJs As Integer
        PreSymd = "" : PrePno = "" : nDupJs = 0
        For i As Integer = 1 To nJsCnt
            With JS(i)
                If Trim(.skCode) = "" Then Continue For

                If Trim(JR.Weibgu) = "2" And (UCase(WSREC.Setup176) = "Y" Or Trim(JR.Ymd) >= "20130701") Then
                    ' The table names come from the row's own Symd month before Symd is
                    ' overwritten with JR.Ymd. nDupJs is never reset on this path, so dup runs
                    ' 1..n across all rows.
                    strJsTbl = JSTABLE & Strings.Left(.Symd, 6)
                    strJrTbl = JRTABLE & Strings.Left(.Symd, 6)
                    .Symd = JR.Ymd
                Else
                    ' A new month switches both table names and creates the js table if needed.
                    If Trim(PreSymd) <> Strings.Left(.Symd, 6) Then
                        strJsTbl = JSTABLE & Strings.Left(.Symd, 6)
                        strJrTbl = JRTABLE & Strings.Left(.Symd, 6)
                        TableCreate(DbConnection, "jinryo", DBNAME & JR.Saup, strJsTbl)
                        PreSymd = Strings.Left(.Symd, 6)
                    End If
                    ' A new date restarts dup at 1 and looks up that date's jr auto. The sort
                    ' guarantees each date appears in one run only.
                    If Trim(PrePno) <> Trim(.Symd) Then
                        nDupJs = 0
                        nJrAuto = modDataSeek.jrAutoSeek(DBNAME, strJrTbl, JR.Saup, JR.Weibgu, JR.Chart, JR.Yuhyung, JR.Jinchal, .Symd, "", "", "", "", "", "", JR.bohunGubun, "", "", Nothing, Nothing)
                        PrePno = Trim(.Symd)
                    End If
                End If

                nDupJs += 1
                ' dup numbers the rows that share a date, so rows with the same date stay
                ' distinct.
                JsReplace(strJsTbl, nJrAuto, JR, JS(i), JS(i).Symd, JS(i).Jinchal, nDupJs)

                ' A row is also passed to InfectList.Save when YoungsuPrtProg starts with "Y", Js8
                ' and Js9 are both set, and Js8 is 01–04. JR.jrEtc10 is set to "Y" first, and the
                ' caller sees this through ByRef.
                If UCase(Strings.Left(WSREC.YoungsuPrtProg, 1)) = "Y" Then
                    If Trim(.Js8) <> "" And Trim(.Js9) <> "" Then
                        Dim act_no As String = Trim(.Js8)
                        If act_no = "01" OrElse act_no = "02" OrElse act_no = "03" OrElse act_no = "04" Then
                            JR.jrEtc10 = "Y"
                            InfectList.Save(Public_Main.mUsrR, JR, wj, JS(i))
                        End If
                    End If
                End If

            End With
        Next i

    End Sub

    ''' <summary>
    ''' Batch variant that writes each grid row into the month table of its Symd, but with jr.Auto,
    ''' jr.Ymd and jr.Jinchal. Rows reported by IsSkCodeExists are skipped. The result is True only
    ''' if at least one row was written, and False for an empty grid or when every row was skipped.
    ''' </summary>
    Public Function JsSave(jr As jrRecord, it As ittRecord) As Boolean
        Dim forSaveJsList = GetJsListFromSpread(jr, it)
        Dim insertSuccess As Boolean = False
        If forSaveJsList.Count > 0 Then
            For Each js In forSaveJsList
                Dim jsTbl As String = $"{JSTABLE}{Strings.Left(js.Symd, 6)}"
                Dim BatchOrderJsSave As New BatchOrderJsSave(DBNAME & jr.Saup, jsTbl, jr, js, it)
                If BatchOrderJsSave.IsSkCodeExists = True Then '이미 존재하면
                    Continue For
                End If
                ' The record and its dup number come from BatchOrderJsSave, not from the grid row
                ' as read.
                js = BatchOrderJsSave.GetJsRecord
                Dim dupJs As Integer = BatchOrderJsSave.GetDup
                JsReplace(jsTbl, jr.Auto, jr, js, jr.Ymd, jr.Jinchal, dupJs)

                insertSuccess = True
            Next
        End If

        Return insertSuccess
    End Function

    ''' <summary>
    ''' Same row rule as the sub above, but the list is 0-based, unsorted, and read with a jr auto
    ''' of 0.
    ''' </summary>
    Private Function GetJsListFromSpread(jr As jrRecord, it As ittRecord) As List(Of jsRecord)
        Dim jsList As New List(Of jsRecord)
        For i As Integer = 0 To SkSpread.Sheets(0).GetLastNonEmptyRow(NonEmptyItemFlag.Data)
            Dim js As jsRecord = GetJsRecord(i, jr, 0)
            If js.skCode = "" Then Continue For
            jsList.Add(js)
        Next
        Return jsList
    End Function
    ''' <summary>
    ''' Next dup for the day: IFNULL turns "no rows" into 0, so an empty day yields 1, and a stored
    ''' maximum of 3 yields 4. Only jr's keys are used, not anything from js.
    ''' </summary>
    Private Function GetJsDup(ByVal jsTbl As String, jr As jrRecord, js As jsRecord) As Integer
        Dim sql As String = $"
SELECT IFNULL(MAX(js_dup), 0) maxdup FROM {jsTbl}
WHERE js_saup = '{jr.Saup}'
AND js_weibgu = '{jr.Weibgu}'
AND js_chart = '{jr.Chart}'
AND js_yuhyung = '{jr.Yuhyung}'
AND js_ymd = '{jr.Ymd}' "
        Dim dt As DataTable = My_SELECT(DbConnection, sql, DBNAME & jr.Saup)

        Dim dupJs As Integer = 1
        If dt.Rows.Count > 0 Then
            dupJs = dt.Rows(0)("maxdup") + 1
        End If
        dt.Dispose()

        Return dupJs
    End Function
    ''' <summary>
    ''' Removes a single row by js_auto from the table named js, in the schema of
    ''' CurrentJrRecord.Saup.
    ''' </summary>
    Private Sub JsDelete(jsAuto As Double)
        Dim sql As String = $" DELETE FROM js WHERE js_auto = {jsAuto} "
        My_EXECUTE(DbConnection, sql, DBNAME & CurrentJrRecord.Saup)
    End Sub

    ''' <summary>
    ''' Upsert into the table named js. With NewSave the key is NULL, so the database assigns
    ''' js_auto. Otherwise js.jsAuto is sent, so ON DUPLICATE KEY overwrites that row. js_etc3 and
    ''' js_etc7 are written as empty strings, and js_ibymd is written empty.
    ''' </summary>
    Private Function NewJsReplace(ByVal jsTbl As String, ByVal jrAuto As Long, jr As jrRecord, ByVal js As jsRecord, ByVal ymd As String, ByVal jinchal As String, ByVal dup As Integer, NewSave As Boolean) As Double
        Dim jsAuto As Double = 0
        Dim sql As String, jsValue As String
        If NewSave = True Then
            jsValue = "NULL"
        Else
            jsValue = js.jsAuto
        End If

        sql = $" INSERT INTO js (
             js_auto, js_jrauto, js_saup, js_weibgu, js_chart, js_yuhyung, js_jinchal,
             js_dd, js_ymd, js_ibymd, js_dup, js_skcode, js_kwamok, js_symd, js_sanghae, 
             js_specialcode, js_result, js_username, js_part, js_dockind, js_docmeonheo, js_indate, 
             js_etc1, js_etc2, js_etc3, js_etc4, js_etc5, js_etc6, js_etc7, js_etc8, js_etc9, js_etc10            
             ) VALUES (
            {jsValue}, {jrAuto}, '{jr.Saup}', '{jr.Weibgu}', '{jr.Chart}', '{jr.Yuhyung}', '{jinchal}',
            '{Mid(ymd, 7, 2)}', '{ymd}', '', {dup}, '{MySqlHelper.EscapeString(js.skCode)}', '{MySqlHelper.EscapeString(js.Kwamok)}', '{ymd}', '{MySqlHelper.EscapeString(js.Sanghae)}',
            '{MySqlHelper.EscapeString(js.SpecialCode)}', '{MySqlHelper.EscapeString(js.Result)}', '{MySqlHelper.EscapeString(USERNAME)}', '{MySqlHelper.EscapeString(js.Part)}', '{MySqlHelper.EscapeString(js.Js3)}', '{MySqlHelper.EscapeString(js.Js4)}', DATE_FORMAT(now(),'%Y%m%d%H%i%s'),
            '{MySqlHelper.EscapeString(js.Js1)}', '{MySqlHelper.EscapeString(js.Js2)}', '',  '{SqlStr(js.Etc4, 0)}', '{SqlStr(js.Etc5, 0)}', '{MySqlHelper.EscapeString(js.Etc6)}', '', '{MySqlHelper.EscapeString(js.Js8)}', '{MySqlHelper.EscapeString(js.Js9)}', '{MySqlHelper.EscapeString(js.Js10)}' ) 
            ON DUPLICATE KEY UPDATE
            js_auto = VALUES(js_auto), 
            js_jrauto = VALUES(js_jrauto),
            js_saup = VALUES(js_saup),
            js_weibgu = VALUES(js_weibgu),
            js_chart = VALUES(js_chart),
            js_yuhyung = VALUES(js_yuhyung),
            js_jinchal = VALUES(js_jinchal),
            js_dd = VALUES(js_dd),
            js_ymd = VALUES(js_ymd),
            js_ibymd = VALUES(js_ibymd),
            js_dup = VALUES(js_dup),
            js_skcode = VALUES(js_skcode),
            js_kwamok = VALUES(js_kwamok),
            js_symd = VALUES(js_symd),
            js_sanghae = VALUES(js_sanghae),
            js_specialcode = VALUES(js_specialcode),
            js_result = VALUES(js_result),
            js_username = VALUES(js_username),
            js_part = VALUES(js_part),
            js_dockind = VALUES(js_dockind),
            js_docmeonheo = VALUES(js_docmeonheo),
            js_indate = VALUES(js_indate),
            js_etc1 = VALUES(js_etc1), 
            js_etc2 = VALUES(js_etc2),
            js_etc3 = VALUES(js_etc3),
            js_etc4 = VALUES(js_etc4),
            js_etc5 = VALUES(js_etc5),
            js_etc6 = VALUES(js_etc6),
            js_etc7 = VALUES(js_etc7),
            js_etc8 = VALUES(js_etc8),
            js_etc9 = VALUES(js_etc9),
            js_etc10 = VALUES(js_etc10) "
        ' The result is whatever jsAuto holds after My_EXECUTE, which receives it as its fourth
        ' argument. It stays 0 if that call leaves it unchanged.
        My_EXECUTE(DbConnection, sql, DBNAME & jr.Saup, jsAuto)
        Return jsAuto
    End Function

    ''' <summary>
    ''' REPLACE INTO deletes any row that clashes on a unique key and inserts this one in full, so
    ''' no column of the old row survives. js_ymd and js_symd both get ymd, and js_dd is its day
    ''' part, so "20240315" gives "15".
    ''' </summary>
    Private Sub JsReplace(ByVal jsTbl As String, ByVal jrAuto As Long, jr As jrRecord, ByVal js As jsRecord, ByVal ymd As String, ByVal jinchal As String, ByVal dup As Integer)
        Dim SQL As String = ""

        ' An empty USERNAME is filled from the logged-in user's ID, and it then stays set for
        ' later calls.
        If USERNAME = "" Then USERNAME = Public_Main.mUsrR.ID

        SQL = $"
REPLACE INTO {jsTbl}(
  js_jrauto, js_saup, js_weibgu, js_chart, js_yuhyung, js_jinchal,
  js_dd, js_ymd, js_dup, js_skcode, js_kwamok, js_symd,
  js_sanghae, js_specialcode, js_result, js_username, js_part, js_etc1,
  js_etc2, js_etc3, js_dockind, js_docmeonheo, js_etc4, js_etc5, js_etc6, 
  js_indate, js_etc8, js_etc9, js_etc10 
) VALUES (
{jrAuto}, '{jr.Saup}', '{jr.Weibgu}', '{jr.Chart}', '{jr.Yuhyung}', '{jinchal}',
'{Mid(ymd, 7, 2)}', '{ymd}', {dup}, '{MySqlHelper.EscapeString(js.skCode)}', '{MySqlHelper.EscapeString(js.Kwamok)}', '{ymd}',
'{MySqlHelper.EscapeString(js.Sanghae)}', '{MySqlHelper.EscapeString(js.SpecialCode)}', '{MySqlHelper.EscapeString(js.Result)}', '{MySqlHelper.EscapeString(USERNAME)}', '{MySqlHelper.EscapeString(js.Part)}', '{MySqlHelper.EscapeString(js.Js1)}', 
'{MySqlHelper.EscapeString(js.Js2)}', '', '{MySqlHelper.EscapeString(js.Js3)}', '{MySqlHelper.EscapeString(js.Js4)}', '{SqlStr(js.Etc4, 0)}', '{SqlStr(js.Etc5, 0)}', '{MySqlHelper.EscapeString(js.Etc6)}',
DATE_FORMAT(now(),'%Y%m%d%H%i%s'), '{MySqlHelper.EscapeString(js.Js8)}', '{MySqlHelper.EscapeString(js.Js9)}', '{MySqlHelper.EscapeString(js.Js10)}'
) "
        ' js_indate is taken from the database server clock through now(), not from the client.
        My_EXECUTE(DbConnection, SQL, DBNAME & jr.Saup)
    End Sub
End Class
