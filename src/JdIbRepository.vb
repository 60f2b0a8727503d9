' Builds MySQL query text for several inpatient list screens, runs each query, and returns either
' a row count or a sorted, enriched list of JdIbModel. Each list has a private GetQueryString…
' builder and a public Count/Models pair. The count methods run the builder with isCount true and
' count the rows read. Most Models methods map each row through a JdIbModel SetDataOf… method,
' then call SetSort and SetOtherData. All builders share the constructor's readonly fields and the
' lazily cached StationSql filter; escaped values are spliced into single-quoted literals, and
' schema and table names are backtick-quoted.
Imports cspModCommon
Imports cspModCommon.DoctorData
Imports cspVarSetup

''' <summary>
''' Every filter value is fixed in the constructor and the fields are ReadOnly, so querying another
''' date, department or page needs a new instance.
''' </summary>
Public Class JdIbRepository
    ''' <summary>
    ''' Read only by StationSql, which uses its Bu and Jinchal members.
    ''' </summary>
    Private ReadOnly _mUsrR As clsVarSetup.userRecord
    ''' <summary>
    ''' Derived by GetSaup from the jinchal and ymd passed to the constructor, not passed in
    ''' directly. It is used both in ch_saup filters and as the suffix of the monthly-table schema
    ''' name.
    ''' </summary>
    Private ReadOnly _saup As String
    ''' <summary>
    ''' Compared as a string against the *_ymd columns. Its first six characters serve as the month
    ''' prefix in LIKE filters and in monthly table names.
    ''' </summary>
    Private ReadOnly _ymd As String
    Private ReadOnly _jinchal As String
    ''' <summary>
    ''' Flips every ch_kwamok and con_kwamok test between &gt;= '80' and &lt; '80'. It also decides
    ''' whether WSREC.MisDir or WSREC.JinryoDir prefixes the schema of the monthly tables.
    ''' </summary>
    Private ReadOnly _hanbang As Boolean
    ''' <summary>
    ''' Drives three decisions: whether StationSql applies, the IsJinryo relaxation, and which sort
    ''' SetSort uses.
    ''' </summary>
    Private ReadOnly _pgName As String

    ''' <summary>
    ''' "none" marks the value as not yet computed. An empty string is a legitimate cached result
    ''' meaning no station filter, so a separate sentinel is needed to avoid recomputing it.
    ''' </summary>
    Private _stationSql As String = "none"
    Private ReadOnly Property StationSql As String
        Get
            If _stationSql = "none" Then
                ' Only the pages 병동등록 and 병동기록지 with user Bu "11" get a station list from
                ' stationSeek. The result is inserted unescaped into the HAVING
                ' LEFT(BscodeJinchal, 3) IN ( … ) clauses, so it must already be SQL list text.
                _stationSql = If((_pgName = "병동등록" OrElse _pgName = "병동기록지") AndAlso _mUsrR.Bu = "11", stationSeek(_mUsrR.Jinchal), "")
            End If
            Return _stationSql
        End Get
    End Property

    Private ReadOnly Property IsJinryo As Boolean
        Get
            ' Right returns the whole string when it is shorter than the requested length, so
            ' short page names simply fail the match. The 수납등록 case counts only while WSREC.NonYn
            ' is False.
            Return Microsoft.VisualBasic.Right(_pgName, 3) = "진료실" OrElse (WSREC.NonYn = False AndAlso Microsoft.VisualBasic.Right(_pgName, 4) = "수납등록")
        End Get
    End Property

    Private Shared Function EscapeSql(value As String) As String
        ' Nothing becomes an empty string, so a missing value produces '' in the SQL instead of
        ' throwing.
        If value Is Nothing Then Return ""
        ' Escapes only the content; every caller still wraps the result in single quotes itself.
        Return MySql.Data.MySqlClient.MySqlHelper.EscapeString(value)
    End Function

    Private Shared Function QuoteIdentifier(name As String) As String
        ' Doubling embedded backticks keeps the name a single identifier. Nothing yields an empty
        ' quoted name.
        Return "`" & If(name, "").Replace("`", "``") & "`"
    End Function

    ''' <summary>
    ''' Completion chooses the jsd_chk set: ('11','12') when False, ('13') when True. isCount
    ''' decides between a bare SELECT 1 and the full column list plus the ldldata subquery.
    ''' </summary>
    Private Function GetQueryStringOf퇴원리스트(isCount As Boolean, Optional Completion As Boolean = False) As String
        Dim ymd As String = EscapeSql(_ymd)
        Dim result As String
        If isCount Then
            ' Callers count the rows read rather than asking for COUNT(*), so the GROUP BY below
            ' still gives one row per group.
            result = "
SELECT 1 "
        Else
            ' ldldata returns the latest non-cancelled ltcdrglist row whose start date falls in
            ' _ymd's month, as "ldl_etc11;ldl_etc4", with ldl_etc11 defaulting to '0'.
            result = "
SELECT jsd_chart, jsd_gubun, jsd_chk, jsd_ymd, jsd_time, it_chart, it_ibymd, it_ibtime, it_suname, it_jinchal, it_gubun, it_teymd, it_fymd, it_np, it_etc6, it_etc7, it_etc8, it_gongsang, it_enctype, it_birthday, it_sex, it_etc21, ch_yuhyung, ch_saup, ch_jabo, ch_etc2, ch_etc4, ch_etc9, it_auto, ch_auto
,(SELECT  CONCAT(IFNULL(ldl_etc11, '0'),';', IFNULL(ldl_etc4, '')) FROM ltcdrglist WHERE ldl_saup = ch_saup AND ldl_chart = it_chart AND ldl_ibymd = it_ibymd AND ldl_yuhyung = ch_yuhyung AND ldl_startymd LIKE '" & Microsoft.VisualBasic.Left(ymd, 6) & "%' AND ldl_dc <> '1' ORDER BY ldl_startymd DESC LIMIT 1) ldldata "
        End If
        ' The full query always needs BscodeJinchal. The count query needs it only when StationSql
        ' adds the HAVING below, which refers to the alias and would fail without it.
        If isCount = False OrElse StationSql <> "" Then
            ' BscodeJinchal is bsh_bscode padded or cut to 9 characters, followed by bsh_jinchal,
            ' taken from the newest bsh row on or before _ymd. For example, "A01" and "05" give
            ' "A01      05", so LEFT(…, 3) is "A01" and SUBSTRING(…, 10, 2) is "05".
            result &= vbCrLf & ",(SELECT CONCAT(RPAD(bsh_bscode, 9, ' '), bsh_jinchal) FROM bsh WHERE bsh_chart = jsd_chart AND bsh_ibymd = it_ibymd AND bsh_ymd <= '" & ymd & "' ORDER BY bsh_ymd DESC LIMIT 1) BscodeJinchal "
        End If
        ' The joins are LEFT OUTER, but the WHERE tests on ch_ columns compare NULL and fail. Rows
        ' without a matching ich row are therefore dropped, as with an inner join.
        result &= vbCrLf & "FROM jsd
LEFT OUTER JOIN it ON jsd_chart = it_chart
LEFT OUTER JOIN ich ON it_auto = ch_itauto 
WHERE jsd_gubun = '2' "

        If Completion = False Then
            result &= " " & vbCrLf & "AND jsd_chk  IN  ('11', '12') "
        Else
            result &= " " & vbCrLf & "AND jsd_chk  IN  ('13') "
        End If

        ' it is joined on chart alone, so this removes pairings with admissions whose it_ibymd is
        ' later than the jsd date.
        result &= " " & vbCrLf & "AND jsd_ymd >= it_ibymd "
        If _hanbang = False Then
            result &= " " & vbCrLf & "AND ch_kwamok < '80' "
        Else
            result &= " " & vbCrLf & "AND ch_kwamok >= '80' "
        End If
        ' Active-on-date test. When it_gubun is not '2', an empty ch_endymd counts as still open.
        ' When it_gubun is '2', ch_endymd must be set and not earlier than ymd, because ''
        ' compares below any date string.
        result &= String.Format(" 
AND (( it_gubun <> '2' AND it_ibymd <= '{0}' AND ( ch_startymd <= '{1}' AND ( ch_endymd = '' OR  ch_endymd >= '{2}' )))
OR ( it_gubun = '2' AND it_ibymd <= '{3}' AND ch_startymd <= '{4}' AND  ch_endymd >= '{5}' ))", ymd, ymd, ymd, ymd, ymd, ymd)
        ' Here an empty _saup drops the saup filter entirely. The 진료입원 and 병동 builders compare
        ' ch_saup even when it is empty.
        If _saup <> "" Then
            result &= String.Format(vbCrLf & "AND ch_saup = '{0}' ", EscapeSql(_saup))
        End If
        ' UCase makes the setting case-insensitive. "Y" also admits ch_jabo '4' besides values
        ' below '2'; these are string comparisons.
        If UCase(WSREC.Setup168) = "Y" Then
            result &= vbCrLf & "AND (ch_jabo < '2' OR ch_jabo = '4' ) "
        Else
            result &= vbCrLf & "AND ch_jabo < '2' "
        End If
        ' Collapses the duplicate rows the chart-only join can produce, so each group is one list
        ' entry and one counted row.
        result &= vbCrLf & "GROUP BY jsd_chart, jsd_gubun, jsd_chk, jsd_ymd, it_ibymd, it_jinchal, ch_saup, ch_jabo "
        If StationSql <> "" Then
            ' HAVING is used because MySQL lets HAVING, but not WHERE, refer to the BscodeJinchal
            ' select alias.
            result &= String.Format(vbCrLf & "HAVING LEFT(BscodeJinchal, 3) IN ( {0} ) ", StationSql)
        End If
        ' ORDER BY NULL tells MySQL not to sort the grouped result; ordering is done afterwards by
        ' SetSort.
        result &= vbCrLf & "ORDER BY NULL "
        Return result
    End Function


    ''' <summary>
    ''' The count variant selects ch_gubun so GetCountOf진료입원리스트 can tally sub-totals while counting.
    ''' The full variant adds the decrypted it_jumin through Decryptsql.
    ''' </summary>
    Private Function GetQueryStringOf진료입원리스트(state As JinryoState, isCount As Boolean) As String
        Dim ymd As String = EscapeSql(_ymd)
        Dim result As String
        If isCount Then
            result = vbCrLf & "SELECT ch_gubun "
        Else
            result = String.Format(vbCrLf & "SELECT it_chart, it_ibymd, it_fymd, it_ibtime, it_suname, it_gubun, it_teymd, it_etc3, it_np, it_etc6, it_etc7, it_etc8, it_auto, it_gongsang, it_enctype, it_birthday, it_sex , it_etc21, {0}
,ch_yuhyung, ch_saup, ch_gubun, ch_jabo, ch_etc2, ch_etc4, ch_etc9, ch_kwamok ", Decryptsql("it_jumin", "it_jumin"))
        End If
        ' The ich join matches chart, admission date and it_auto, so only the ich rows of that
        ' exact admission attach.
        result &= String.Format("      
,(SELECT CONCAT(RPAD(bsh_bscode, 9, ' '), bsh_jinchal) FROM bsh WHERE bsh_chart = it_chart AND bsh_ibymd = it_ibymd AND bsh_ymd <= '{0}' ORDER BY bsh_ymd DESC LIMIT 1) BscodeJinchal 
FROM it
LEFT OUTER JOIN ich ON it_chart = ch_chart and it_ibymd = ch_ibymd and  it_auto = ch_itauto ", ymd)

        ' These conditions are appended before WHERE, so they become part of the ich ON
        ' clause. The saup and kwamok limits are dropped only when the all-patients option is
        ' on, the page counts as IsJinryo, and the state is not 진료.
        If (BaseListR.진료실.입원전체탭전체환자조회 = False OrElse IsJinryo = False OrElse state = JinryoState.진료) Then
            ' With _hanbang True, the second line reads ch_kwamok >='80'; otherwise it reads
            ' ch_kwamok <'80'.
            result &= String.Format(vbCrLf & "AND ch_saup = '{0}' 
AND ch_kwamok {1}'80' ", EscapeSql(_saup), If(_hanbang, ">=", "<"))
        End If

        ' This limit also lands in the ON clause. it rows left without a matching ich row keep
        ' NULL ch_ columns, and the date tests in WHERE then reject them.
        If UCase(WSREC.Setup168) = "Y" Then
            result &= vbCrLf & "AND (ch_jabo < '2' OR ch_jabo = '4' ) "
        Else
            result &= vbCrLf & "AND ch_jabo < '2' "
        End If

        result &= vbCrLf & "WHERE it_chart <> '' "

        ' 완료 lists stays whose ch_endymd falls in _ymd's month. Every other state uses the
        ' active-on-date test.
        If state = JinryoState.완료 Then
            result &= String.Format(" 
AND ch_endymd LIKE '{0}%'", Microsoft.VisualBasic.Left(ymd, 6))
        Else
            result &= String.Format(vbCrLf & "AND (( it_gubun <> '2' AND it_ibymd <= '{0}' AND ( ch_startymd <= '{1}' AND ( ch_endymd = '' OR  ch_endymd >= '{2}' )))
      OR ( it_gubun = '2' AND it_ibymd <= '{3}' AND ch_startymd <= '{4}' AND  ch_endymd >= '{5}' )) ", ymd, ymd, ymd, ymd, ymd, ymd)
        End If

        ' Narrows 진료 to the attending code held in characters 10-11 of BscodeJinchal. An
        ' empty _jinchal leaves the list unfiltered.
        If state = JinryoState.진료 AndAlso _jinchal <> "" Then
            ' MySQL accepts this HAVING without a GROUP BY, and it can see the BscodeJinchal alias
            ' where WHERE cannot.
            result &= String.Format("  
HAVING SUBSTRING(BscodeJinchal, 10, 2) = '{0}' ", EscapeSql(_jinchal))
        End If

        ' SetSort reorders the list after loading, so this SQL order mainly fixes the row order
        ' the reader delivers.
        result &= vbCrLf & "    ORDER BY it_chart, it_ibymd, ch_saup, ch_yuhyung, ch_jabo, ch_gubun  "
        Return result
    End Function

    ''' <summary>
    ''' station, when given, replaces the page-level StationSql; ward narrows further, but only
    ''' while some station list applies.
    ''' </summary>
    Private Function GetQueryStringOf병동리스트(station As String, ward As String, isCount As Boolean) As String
        Dim ymd As String = EscapeSql(_ymd)
        Dim stSql As String = Nothing
        If station <> "" Then
            stSql = stationSeek(station)
        End If
        ' In VB, comparing with = treats Nothing as equal to "". So an empty station, or a
        ' stationSeek call that returned "", both fall back to StationSql.
        If stSql = "" Then stSql = StationSql

        Dim result As String

        If isCount Then
            result = vbCrLf & "    SELECT 1 "
            ' The count query adds BscodeJinchal only when the HAVING below will reference it.
            If stSql <> "" Then
                result += String.Format(vbCrLf & "    ,(SELECT CONCAT(RPAD(bsh_bscode, 9, ' '), bsh_jinchal) FROM bsh WHERE bsh_chart = it_chart AND bsh_ibymd = it_ibymd AND bsh_ymd <= '{0}' ORDER BY bsh_ymd DESC LIMIT 1) BscodeJinchal ", ymd)
            End If
            result += vbCrLf & "    FROM it"
        Else
            result = String.Format(vbCrLf & "    SELECT it_chart, it_ibymd, it_fymd, it_ibtime, it_suname, it_gubun, it_teymd, it_etc3, it_np, it_etc6, it_etc7, it_etc8, it_auto, it_gongsang, it_enctype, it_birthday, it_sex , it_etc21, {0}
    ,ch_yuhyung, ch_saup, ch_jabo, ch_etc2, ch_etc4, ch_etc9, ch_kwamok
    ,(SELECT CONCAT(RPAD(bsh_bscode, 9, ' '), bsh_jinchal) FROM bsh WHERE bsh_chart = it_chart AND bsh_ibymd = it_ibymd AND bsh_ymd <= '{1}' ORDER BY bsh_ymd DESC LIMIT 1) BscodeJinchal 
    FROM it ", Decryptsql("it_jumin", "it_jumin"), ymd)
        End If

        ' saup and kwamok always sit in the ON clause here, even when _saup is empty, unlike the
        ' 퇴원 builder.
        result += String.Format("      
    LEFT OUTER JOIN ich ON it_chart = ch_chart and it_ibymd = ch_ibymd and  it_auto = ch_itauto 
    AND ch_saup = '{0}' 
    AND ch_kwamok {1}'80' ", EscapeSql(_saup), If(_hanbang, ">=", "<"))
        If UCase(WSREC.Setup168) = "Y" Then
            result += vbCrLf & "    AND (ch_jabo < '2' OR ch_jabo = '4' ) "
        Else
            result += vbCrLf & "    AND ch_jabo < '2' "
        End If


        ' Grouping by admission and ich keys collapses duplicate ich matches, so each row is one
        ' admission, saup, yuhyung and jabo combination.
        result += String.Format(vbCrLf & "    WHERE it_chart <> ''
    AND (( it_gubun <> '2' AND it_ibymd <= '{0}' AND ( ch_startymd <= '{1}' AND ( ch_endymd = '' OR  ch_endymd >= '{2}' )))
          OR ( it_gubun = '2' AND it_ibymd <= '{3}' AND ch_startymd <= '{4}' AND  ch_endymd >= '{5}' ))
    GROUP BY it_chart, it_ibymd, ch_saup, ch_yuhyung, ch_jabo ", ymd, ymd, ymd, ymd, ymd, ymd)


        If stSql <> "" Then
            result += String.Format(vbCrLf & "    HAVING LEFT(BscodeJinchal, 3) IN ( {0} ) ", stSql)
            If Not String.IsNullOrWhiteSpace(ward) Then
                ' ward must equal one 3-character prefix exactly. With stSql "'A01','A02'" and
                ' ward "A02", only A02 rows remain; a blank ward leaves the whole station list.
                result += String.Format(vbCrLf & "    AND LEFT(BscodeJinchal, 3) = '{0}'", EscapeSql(ward))
            End If
        End If

        result += vbCrLf & "    ORDER BY NULL "

        Return result
    End Function

    ''' <summary>
    ''' kind selects which jr_etc3 and jr_etc4 combination is listed, read from the single monthly
    ''' table of _ymd's month.
    ''' </summary>
    Private Function GetQueryStringOfPickupActing(kind As PickupActingKind, jr As String, isCount As Boolean) As String
        ' The schema is the chosen directory followed by _saup, and the table is jr followed by
        ' the first six characters of _ymd, each backtick-quoted. A shorter _ymd gives a shorter
        ' suffix, because Mid returns what is available.
        Dim jrTable As String = String.Format("{0}.{1}", QuoteIdentifier(If(_hanbang, WSREC.MisDir, WSREC.JinryoDir) & _saup), QuoteIdentifier(jr & Microsoft.VisualBasic.Mid(_ymd, 1, 6)))
        Dim ymd As String = EscapeSql(_ymd)
        Dim result As String

        If isCount = True Then
            result = vbCrLf & "SELECT 1 "
            If StationSql <> "" Then
                result += String.Format(vbCrLf & ",(SELECT CONCAT(RPAD(bsh_bscode, 9, ' '), bsh_jinchal) FROM bsh WHERE bsh_chart = it_chart AND bsh_ibymd = it_ibymd AND bsh_ymd <= '{0}' ORDER BY bsh_ymd DESC LIMIT 1) BscodeJinchal ", ymd)
            End If

            ' String.Format runs on "FROM {0}" before vbCrLf is prepended; the result is the same
            ' as formatting the whole line.
            result += vbCrLf & String.Format("FROM {0}", jrTable)
        Else
            result = String.Format(vbCrLf & "SELECT jr_auto,  jr_saup, jr_chart, jr_jinchal, jr_suname, jr_sex, jr_age, jr_yuhyung, jr_etc1 , jr_etc3, jr_etc4, jr_etc5, it_auto, it_ibymd, it_fymd, it_ibtime, it_gubun, it_teymd, it_birthday, it_gongsang, it_np, it_etc3, it_etc6, it_etc7, it_etc8, it_etc21, ch_auto, ch_jabo, ch_etc2, ch_etc4, ch_etc9 
,(SELECT  CONCAT(IFNULL(ldl_etc11, '0'),';', IFNULL(ldl_etc4, '')) FROM ltcdrglist WHERE ldl_saup = ch_saup AND ldl_chart = it_chart AND ldl_ibymd = it_ibymd AND ldl_yuhyung = ch_yuhyung AND ldl_startymd LIKE '{0}%' AND ldl_dc <> '1' ORDER BY ldl_startymd DESC LIMIT 1) ldldata 
,(SELECT CONCAT(RPAD(bsh_bscode, 9, ' '), bsh_jinchal) FROM bsh WHERE bsh_chart = it_chart AND bsh_ibymd = it_ibymd AND bsh_ymd <= '{1}' ORDER BY bsh_ymd DESC LIMIT 1) BscodeJinchal 
FROM {2}", Microsoft.VisualBasic.Left(ymd, 6), ymd, jrTable)
        End If

        ' Only rows dated exactly _ymd, with jr_weibgu '1' and jr_dc not '1', are kept. The ich
        ' join also matches saup and yuhyung from the jr row.
        result += String.Format(vbCrLf & "LEFT OUTER JOIN it ON jr_chart = it_chart 
LEFT OUTER JOIN ich ON it_chart = ch_chart and it_ibymd = ch_ibymd and jr_saup = ch_saup and jr_yuhyung = ch_yuhyung
WHERE jr_weibgu = '1'
AND jr_ymd = '{0}'
AND jr_dc <> '1'
AND (( it_gubun <> '2' AND it_ibymd <= '{1}' AND ( ch_startymd <= '{2}' AND ( ch_endymd = '' OR  ch_endymd >= '{3}' )))
OR ( it_gubun = '2' AND it_ibymd <= '{4}' AND ch_startymd <= '{5}' AND  ch_endymd >= '{6}' ))",
                                ymd, ymd, ymd, ymd, ymd, ymd, ymd)

        ' Pickup excludes jr_etc3 '2'. Acting needs jr_etc3 '1' or '2' with jr_etc4 not '2'.
        ' Complete needs jr_etc3 not '0' with jr_etc4 '2'. Any other kind value adds no condition.
        Select Case kind
            Case PickupActingKind.Pickup
                result += " 
AND jr_etc3 <> '2'"
            Case PickupActingKind.Acting
                result += vbCrLf & "AND (jr_etc3 = '1' OR jr_etc3 = '2') AND jr_etc4 <> '2' "
            Case PickupActingKind.Complete
                result += vbCrLf & "AND jr_etc3 <> '0'
AND jr_etc4 = '2' "
        End Select

        result += vbCrLf & "GROUP BY jr_auto, jr_saup, jr_chart, jr_jinchal, jr_yuhyung, it_ibymd "
        If StationSql <> "" Then
            result += String.Format(vbCrLf & "HAVING LEFT(BscodeJinchal, 3) IN ( {0} ) ", StationSql)
        End If
        result += vbCrLf & "ORDER BY NULL "

        Return result
    End Function

    ''' <summary>
    ''' Builds one query per month from _ymd to endYmd and joins them with UNION ALL. A month
    ''' whose table does not exist is skipped. With no tables present, a query that returns no
    ''' rows is used.
    ''' </summary>
    Private Function GetQueryStringOfPickupRange(jr As String, endYmd As String, isCount As Boolean) As String
        ' The parsed dates only drive the month loop. The jr_ymd range filter below uses the
        ' escaped original strings.
        Dim dateYmd As DateTime = getDate(_ymd, DateTime.MinValue)
        Dim dateEndYmd As DateTime = getDate(endYmd, DateTime.MinValue)
        Dim ymd As String = EscapeSql(_ymd)
        Dim endYmdSql As String = EscapeSql(endYmd)
        Dim result As String

        Dim sqls As New List(Of String)

        Dim baseDir As String = String.Format("{0}{1}", If(_hanbang, WSREC.MisDir, WSREC.JinryoDir), _saup)
        ' Each date_ yielded by LoopMonthRange is formatted yyyyMM to name that month's table.
        For Each date_ In DateUtils.LoopMonthRange(dateYmd, dateEndYmd)
            Dim tableName = $"{jr}{date_:yyyyMM}"
            ' Existence is checked with the unquoted names before they are rewritten in quoted
            ' form for the SQL.
            If TableManagement.Instance.Exists(baseDir, tableName) Then
                tableName = $"{QuoteIdentifier(baseDir)}.{QuoteIdentifier(tableName)}"

                If isCount Then
                    ' The count branch selects the key columns because the outer GROUP BY groups
                    ' on them. Selecting only 1 would leave the outer query nothing to group by.
                    result = vbCrLf & "SELECT jr_saup, jr_chart, jr_jinchal, jr_yuhyung, it_ibymd "
                    If StationSql <> "" Then
                        result += String.Format(vbCrLf & ",(SELECT CONCAT(RPAD(bsh_bscode, 9, ' '), bsh_jinchal) FROM bsh WHERE bsh_chart = it_chart AND bsh_ibymd = it_ibymd AND bsh_ymd <= '{0}' ORDER BY bsh_ymd DESC LIMIT 1) BscodeJinchal ", ymd)
                    End If

                    result += String.Format(vbCrLf & "FROM {0}", tableName)
                Else
                    result = String.Format(vbCrLf & "SELECT jr_auto,  jr_saup, jr_chart, jr_jinchal, jr_suname, jr_sex, jr_age, jr_yuhyung, jr_etc1, it_np, jr_etc3, jr_etc4, jr_etc5, it_auto, it_ibymd, it_fymd, it_ibtime, it_gubun, it_teymd, it_birthday, it_gongsang, it_etc3, it_etc6, it_etc7, it_etc8, it_etc21, ch_auto, ch_jabo, ch_etc2, ch_etc4, ch_etc9
,(SELECT  CONCAT(IFNULL(ldl_etc11, '0'),';', IFNULL(ldl_etc4, '')) FROM ltcdrglist WHERE ldl_saup = ch_saup AND ldl_chart = it_chart AND ldl_ibymd = it_ibymd AND ldl_yuhyung = ch_yuhyung AND ldl_startymd LIKE '{0}%' AND ldl_dc <> '1' ORDER BY ldl_startymd DESC LIMIT 1) ldldata 
,(SELECT CONCAT(RPAD(bsh_bscode, 9, ' '), bsh_jinchal) FROM bsh WHERE bsh_chart = it_chart AND bsh_ibymd = it_ibymd AND bsh_ymd <= '{1}' ORDER BY bsh_ymd DESC LIMIT 1) BscodeJinchal 
FROM {2}", Microsoft.VisualBasic.Left(ymd, 6), ymd, tableName)
                End If

                ' The two active tests test overlap with the range: the admission and ch_startymd
                ' must be on or before endYmd, and ch_endymd on or after _ymd. Only the Pickup
                ' condition (jr_etc3 <> '2') is applied here.
                result += String.Format(vbCrLf & "LEFT OUTER JOIN it ON jr_chart = it_chart 
LEFT OUTER JOIN ich ON it_chart = ch_chart and it_ibymd = ch_ibymd and jr_saup = ch_saup and jr_yuhyung = ch_yuhyung
WHERE jr_weibgu = '1'
AND jr_ymd >= '{0}'
AND jr_ymd <= '{1}'
AND jr_dc <> '1'
AND (( it_gubun <> '2' AND it_ibymd <= '{2}' AND ( ch_startymd <= '{3}' AND ( ch_endymd = '' OR  ch_endymd >= '{4}' )))
OR ( it_gubun = '2' AND it_ibymd <= '{5}' AND ch_startymd <= '{6}' AND  ch_endymd >= '{7}' ))
AND jr_etc3 <> '2'
GROUP BY jr_auto, jr_saup, jr_chart, jr_jinchal, jr_yuhyung, it_ibymd ",
                                    ymd, endYmdSql, endYmdSql, endYmdSql, ymd, endYmdSql, endYmdSql, ymd)

                If StationSql <> "" Then
                    result += String.Format(vbCrLf & "HAVING LEFT(BscodeJinchal, 3) IN ( {0} ) ", StationSql)
                End If

                sqls.Add(result)
            End If
        Next

        ' A query that returns no rows keeps callers uniform: the count is 0 and the model list is
        ' empty.
        If sqls.Count = 0 Then Return "SELECT 1 FROM DUAL WHERE 1 = 0"

        ' The outer GROUP BY merges the same patient key found in several monthly tables into one
        ' row, so a patient spanning two months is listed and counted once.
        result = String.Format("SELECT * FROM (
{0}
) tbl
GROUP BY jr_saup, jr_chart, jr_jinchal, jr_yuhyung, it_ibymd ", String.Join(vbCrLf & "UNION ALL" & vbCrLf, sqls))

        Return result
    End Function

    ''' <summary>
    ''' Active consults are those started on or before _ymd and not ended before it. Unlike the
    ''' other builders, no saup filter is applied.
    ''' </summary>
    Private Function GetQueryStringOfConsult(toJinchal As String, isCount As Boolean) As Object
        Dim ymd As String = EscapeSql(_ymd)
        Dim result As String
        If isCount Then
            result = vbCrLf & "SELECT 1 "
        Else
            result = vbCrLf & "SELECT consult.*, it_teymd, it_auto, ch_auto, ch_etc4, ch_etc9 "
        End If

        If isCount = False OrElse StationSql <> "" Then
            ' Here the bsh lookup keys on con_chart and con_ibymd from the consult row.
            result += String.Format(vbCrLf & ",(SELECT CONCAT(RPAD(bsh_bscode, 9, ' '), bsh_jinchal) FROM bsh WHERE bsh_chart = con_chart AND bsh_ibymd = con_ibymd AND bsh_ymd <= '{0}' ORDER BY bsh_ymd DESC LIMIT 1) BscodeJinchal ", ymd)
        End If

        result += String.Format(vbCrLf & "FROM consult
LEFT OUTER JOIN it ON con_chart  = it_chart AND con_ibymd = it_ibymd 
LEFT OUTER JOIN ich ON it_auto = ch_itauto 
WHERE con_ymd <= '{0}' 
AND ( con_endymd = '' OR con_endymd >= '{1}') 
AND con_kwamok {2} '80' 
AND ((con_endymd = '' OR con_endymd = '99991231') OR con_endymd >= '{3}' ) 
AND con_dc <> '1' 
AND (( it_gubun <> '2' AND it_ibymd <= '{4}' AND ( ch_startymd <= '{5}' AND ( ch_endymd = '' OR  ch_endymd >= '{6}' )))
OR ( it_gubun = '2' AND it_ibymd <= '{7}' AND ch_startymd <= '{8}' AND  ch_endymd >= '{9}' ))",
ymd, ymd, If(_hanbang, ">=", "<"), ymd, ymd, ymd, ymd, ymd, ymd, ymd)

        ' An empty toJinchal lists consults for all receiving doctors.
        If toJinchal <> "" Then
            result += vbCrLf & "AND con_tojinchal = '" & EscapeSql(toJinchal) & "' "
        End If

        ' One row per chart, admission, consult date and consult type. This is also what the count
        ' path counts.
        result += vbCrLf & "GROUP BY con_chart, con_ibymd, con_ymd, con_gubun "
        If StationSql <> "" Then
            result += String.Format(vbCrLf & "HAVING LEFT(BscodeJinchal, 3) IN ( {0} ) ", StationSql)
        End If

        result += vbCrLf & "ORDER BY NULL"

        Return result
    End Function

    ''' <summary>
    ''' Uses the same monthly-table naming and join as GetQueryStringOfPickupActing, but selects
    ''' jr_etc29 in place of the jr_etc3 and jr_etc4 kind filters.
    ''' </summary>
    Private Function GetQueryStringDC리스트(jr As String, isCount As Boolean) As String
        Dim jrTable As String = String.Format("{0}.{1}", QuoteIdentifier(If(_hanbang, WSREC.MisDir, WSREC.JinryoDir) & _saup), QuoteIdentifier(jr & Microsoft.VisualBasic.Mid(_ymd, 1, 6)))
        Dim ymd As String = EscapeSql(_ymd)
        Dim result As String
        If isCount = True Then
            result = vbCrLf & "SELECT 1 "

            If StationSql <> "" Then
                result += String.Format(vbCrLf & ",(SELECT CONCAT(RPAD(bsh_bscode, 9, ' '), bsh_jinchal) FROM bsh WHERE bsh_chart = it_chart AND bsh_ibymd = it_ibymd AND bsh_ymd <= '{0}' ORDER BY bsh_ymd DESC LIMIT 1) BscodeJinchal ", ymd)
            End If

            result += vbCrLf & String.Format("FROM {0}", jrTable)
        Else
            result = String.Format(vbCrLf & "SELECT jr_auto,  jr_saup, jr_chart, jr_jinchal, jr_suname, jr_sex, jr_age, jr_yuhyung, jr_etc1, jr_etc29, jr_etc5, it_auto, it_ibymd, it_fymd, it_ibtime, it_gubun, it_teymd, it_birthday, it_gongsang, it_np, it_etc3, it_etc6, it_etc7, it_etc8, it_etc21, ch_auto, ch_jabo, ch_etc2, ch_etc4, ch_etc9 
,(SELECT  CONCAT(IFNULL(ldl_etc11, '0'),';', IFNULL(ldl_etc4, '')) FROM ltcdrglist WHERE ldl_saup = ch_saup AND ldl_chart = it_chart AND ldl_ibymd = it_ibymd AND ldl_yuhyung = ch_yuhyung AND ldl_startymd LIKE '{0}%' AND ldl_dc <> '1' ORDER BY ldl_startymd DESC LIMIT 1) ldldata 
,(SELECT CONCAT(RPAD(bsh_bscode, 9, ' '), bsh_jinchal) FROM bsh WHERE bsh_chart = it_chart AND bsh_ibymd = it_ibymd AND bsh_ymd <= '{1}' ORDER BY bsh_ymd DESC LIMIT 1) BscodeJinchal 
FROM {2}", Microsoft.VisualBasic.Left(ymd, 6), ymd, jrTable)
        End If

        result += String.Format(vbCrLf & "LEFT OUTER JOIN it ON jr_chart = it_chart 
LEFT OUTER JOIN ich ON it_chart = ch_chart and it_ibymd = ch_ibymd and jr_saup = ch_saup and jr_yuhyung = ch_yuhyung
WHERE jr_weibgu = '1'
AND jr_ymd = '{0}'", ymd)

        ' By default only jr_etc29 '1' rows are listed. With WSREC.ByEntryAlwaysShowDC on, '0'
        ' rows are included as well.
        If (WSREC.ByEntryAlwaysShowDC) = False Then
            result += " AND jr_etc29 = '1' "
        Else
            result += " AND jr_etc29 IN ('0', '1') "
        End If

        result += String.Format(vbCrLf & "AND (( it_gubun <> '2' AND it_ibymd <= '{0}' AND ( ch_startymd <= '{1}' AND ( ch_endymd = '' OR  ch_endymd >= '{2}' )))
OR ( it_gubun = '2' AND it_ibymd <= '{3}' AND ch_startymd <= '{4}' AND  ch_endymd >= '{5}' ))
GROUP BY jr_auto, jr_saup, jr_chart, jr_jinchal, jr_yuhyung, it_ibymd ", ymd, ymd, ymd, ymd, ymd, ymd)

        If StationSql <> "" Then
            result += String.Format(vbCrLf & "HAVING LEFT(BscodeJinchal, 3) IN ( {0} ) ", StationSql)
        End If

        result += vbCrLf & "ORDER BY NULL "

        Return result
    End Function

    ''' <summary>
    ''' Newest ConsultYmd first, then BsCode, then Suname. ByRef is needed because LINQ builds a new
    ''' list that replaces the caller's variable.
    ''' </summary>
    Private Sub SetSortConsult(ByRef jdibs As List(Of JdIbModel))
        jdibs = jdibs.OrderByDescending(Function(s) s.ConsultYmd).ThenBy(Function(s) s.BsCode).ThenBy(Function(s) s.Suname).ToList
    End Sub
    ''' <summary>
    ''' ByRef because each branch replaces the caller's list with a newly sorted one. Pages ending
    ''' 진료실, 수납등록 or 처방등록 honour the JdIb_IbSortJinchal setting; all others sort by BsCode, then
    ''' Chart.
    ''' </summary>
    Private Sub SetSort(ByRef jdibs As List(Of JdIbModel))
        If (
                Microsoft.VisualBasic.Right(_pgName, 3) = "진료실" OrElse
                Microsoft.VisualBasic.Right(_pgName, 4) = "수납등록" OrElse
                Microsoft.VisualBasic.Right(_pgName, 4) = "처방등록"
        ) Then
            ' A new settings object is read on every call, so a changed setting takes effect on
            ' the next load. An unrecognised value falls to BsCode, then Chart.
            Select Case New My.MySettings().JdIb_IbSortJinchal
                Case "차트번호"
                    jdibs = jdibs.OrderBy(Function(s) s.Chart).ThenBy(Function(s) s.BsCode).ToList
                Case "수진자명"
                    jdibs = jdibs.OrderBy(Function(s) s.Suname).ThenBy(Function(s) s.BsCode).ToList
                Case "진료실"
                    jdibs = jdibs.OrderBy(Function(s) s.Jinchal).ThenBy(Function(s) s.BsCode).ToList
                Case "입원일자"
                    jdibs = jdibs.OrderBy(Function(s) s.AdmissionDate).ThenBy(Function(s) s.BsCode).ThenBy(Function(s) s.Chart).ToList
                Case "유형"
                    jdibs = jdibs.OrderBy(Function(s) s.Yuhyung).ThenBy(Function(s) s.BsCode).ThenBy(Function(s) s.Chart).ToList
                Case "성"
                    jdibs = jdibs.OrderBy(Function(s) s.Gender).ThenBy(Function(s) s.BsCode).ThenBy(Function(s) s.Chart).ToList
                Case Else
                    jdibs = jdibs.OrderBy(Function(s) s.BsCode).ThenBy(Function(s) s.Chart).ToList
            End Select
        Else
            jdibs = jdibs.OrderBy(Function(s) s.BsCode).ThenBy(Function(s) s.Chart).ToList
        End If
    End Sub

    ''' <summary>
    ''' The caller owns the returned Find and disposes it after its lookups.
    ''' </summary>
    Private Function GetDocFind() As DoctorData.Find
        Dim find As New DoctorData.Find
        find.SetFromQuery("doctor_code, doctor_name, doctor_myung, doctor_ymd, doctor_jungji")
        find.SetData()
        Return find
    End Function

    ''' <summary>
    ''' Each lookup table is loaded once per call, keyed by _ymd or _saup, and then applied to every
    ''' model. This avoids a query per row; the tables are disposed at the end.
    ''' </summary>
    Private Overloads Sub SetOtherData(jdibs As List(Of JdIbModel), saR() As SaupRecord, isAllTab As Boolean)
        Dim poDT As DataTable = PoRepository.GetDataTable(_ymd)
        Dim ctDT As DataTable = New ConsultRepository(_ymd).GetDataTable("1")
        Dim jrDT As DataTable = JrRepository.GetDataTableForByEntry(_ymd, saR)
        Dim docFind As DoctorData.Find = GetDocFind()
        Dim ltcdrgDT As DataTable = LtcdrglistRepository.GetDataTable(_ymd)
        Dim mgr As New TewonDaegiManager(_saup)

        For Each jdib In jdibs
            ConsultRepository.SetConsultDataToJdIb(ctDT, jdib)
            JrRepository.SetJrDataToJdIb(jrDT, isAllTab, jdib)
            PoRepository.SetPoDataToJdIb(poDT, jdib)
            LtcdrglistRepository.SetLtcdrgDataToJdIb(ltcdrgDT, jdib)
            ' The doctor name is resolved for the model's own Date, not _ymd.
            jdib.JinchalMyung = docFind.GetDoctorModel(jdib.Jinchal, jdib.Date).myung
            jdib.TeDaegi = mgr.GetTeDaegiString(jdib.Chart, jdib.AdmissionDate)
        Next

        poDT?.Dispose()
        ctDT?.Dispose()
        jrDT?.Dispose()
        docFind?.Dispose()
        ltcdrgDT?.Dispose()
    End Sub

    ''' <summary>
    ''' Loads the saup's JsdModel2 list once and answers many per-row lookups from memory.
    ''' </summary>
    Private Class TewonDaegiManager
        Private _jsdModels As List(Of JsdModel2)
        Public Sub New(saup As String)
            _jsdModels = JsdRepository.GetTewonDaegiList(saup)
        End Sub

        Public Function GetTeDaegiString(chart As String, ibYmd As String) As String
            ' Takes the first entry, in list order, for the chart dated on or after the admission.
            ' The dates are compared as strings, which follows date order only while both use the
            ' same fixed-width digits.
            Dim model As JsdModel2 = _jsdModels.FirstOrDefault(Function(x) x.Chart = chart AndAlso x.Ymd >= ibYmd)
            Dim chk = model?.Chk
            ' With no match, model is Nothing, chk is Nothing, and the Case Else returns "".
            Select Case chk
                Case "11"
                    Return "병동대기"
                Case "12"
                    Return "심사과대기"
                Case "13"
                    Return "퇴원완료"
                Case Else
                    Return ""
            End Select
        End Function
    End Class

    Public Sub New(mUsrR As clsVarSetup.userRecord, ymd As String, jinchal As String, hanbang As Boolean, pgName As String)
        _mUsrR = mUsrR
        ' GetSaup reads only its arguments, so it does not matter that _saup is assigned before
        ' _ymd.
        _saup = GetSaup(jinchal, ymd)
        _ymd = ymd
        _jinchal = jinchal
        _hanbang = hanbang
        _pgName = pgName
    End Sub

    Public Function GetCountOf병동리스트() As Integer
        ' Passing Nothing for station and ward makes the builder fall back to the page-level
        ' StationSql.
        Dim sql As String = GetQueryStringOf병동리스트(Nothing, Nothing, True)
        Using reader As MySql.Data.MySqlClient.MySqlDataReader = MyReader(DbConnection, sql, WSREC.DBDir)
            Dim result As Integer = 0
            Do While reader.Read
                result += 1
            Loop
            Return result
        End Using
    End Function

    Public Function GetModelsOf병동리스트(saR() As SaupRecord, isAllTab As Boolean, station As String, ward As String) As List(Of JdIbModel)
        Dim sql As String = GetQueryStringOf병동리스트(station, ward, False)
        Dim result As New List(Of JdIbModel)
        Using reader As MySql.Data.MySqlClient.MySqlDataReader = My_Reader(DbConnection, sql, WSREC.DBDir)
            Do While reader.Read
                Dim jdibModel As New JdIbModel
                jdibModel.SetDataOf병동리스트(reader, _ymd)
                result.Add(jdibModel)
            Loop
        End Using
        SetSort(result)
        SetOtherData(result, saR, isAllTab)
        Return result
    End Function

    ''' <summary>
    ''' all counts every row; daehag counts ch_gubun "1" and etc counts "2", so other values appear
    ''' only in all. For example, rows "1", "2", "2" and NULL give (4, 1, 2), because &amp; "" turns
    ''' DBNull into "".
    ''' </summary>
    Public Function GetCountOf진료입원리스트(state As JinryoState) As (all As Integer, daehag As Integer, etc As Integer)
        Dim sql As String = GetQueryStringOf진료입원리스트(state, True)
        Using reader As MySql.Data.MySqlClient.MySqlDataReader = MyReader(DbConnection, sql, WSREC.DBDir)
            Dim allCount As Integer = 0
            Dim haCount As Integer = 0
            Dim toCount As Integer = 0
            Do While reader.Read
                Dim chGubun As String = Microsoft.VisualBasic.Trim(CStr(reader("ch_gubun") & ""))
                allCount += 1
                If chGubun = "1" Then
                    haCount += 1
                ElseIf chGubun = "2" Then
                    toCount += 1
                End If
            Loop

            Return (allCount, haCount, toCount)
        End Using
    End Function

    Public Function GetModelsOf진료입원리스트(state As JinryoState, saR() As SaupRecord) As List(Of JdIbModel)
        Dim sql As String = GetQueryStringOf진료입원리스트(state, False)
        Dim result As New List(Of JdIbModel)
        Using reader As MySql.Data.MySqlClient.MySqlDataReader = My_Reader(DbConnection, sql, WSREC.DBDir)
            Do While reader.Read
                Dim jdibModel As New JdIbModel
                jdibModel.SetDataOf진료입원리스트(reader, _ymd)
                result.Add(jdibModel)
            Loop
        End Using
        SetSort(result)
        ' isAllTab is always False for this list.
        SetOtherData(result, saR, False)
        Return result
    End Function

    Public Function GetCountOfPickupActing(kind As PickupActingKind, jr As String) As Integer
        Dim sql As String = GetQueryStringOfPickupActing(kind, jr, True)
        Using reader As MySql.Data.MySqlClient.MySqlDataReader = MyReader(DbConnection, sql, WSREC.DBDir)
            Dim result As Integer = 0
            Do While reader.Read
                result += 1
            Loop
            Return result
        End Using
    End Function

    Public Function GetModelsOfPickupActing(kind As PickupActingKind, jr As String, saR() As SaupRecord, isAllTab As Boolean) As List(Of JdIbModel)
        Dim sql As String = GetQueryStringOfPickupActing(kind, jr, False)
        Dim result As New List(Of JdIbModel)
        Using reader As MySql.Data.MySqlClient.MySqlDataReader = My_Reader(DbConnection, sql, WSREC.DBDir)
            Do While reader.Read
                Dim jdibModel As New JdIbModel
                jdibModel.SetDataOfPickupActing(reader, _ymd)
                result.Add(jdibModel)
            Loop
        End Using
        SetSort(result)
        SetOtherData(result, saR, isAllTab)
        Return result
    End Function

    Public Function GetCountOfConsult(toJinchal As String) As Integer
        Dim sql = GetQueryStringOfConsult(toJinchal, True)
        Using reader As MySql.Data.MySqlClient.MySqlDataReader = MyReader(DbConnection, sql, WSREC.DBDir)
            Dim result As Integer = 0
            Do While reader.Read
                result += 1
            Loop
            Return result
        End Using
    End Function

    Public Function GetModelsOfConsult(toJinchal As String) As List(Of JdIbModel)
        Dim sql = GetQueryStringOfConsult(toJinchal, False)
        Dim result As New List(Of JdIbModel)
        Dim docFind As DoctorData.Find = GetDocFind()
        Using reader As MySql.Data.MySqlClient.MySqlDataReader = My_Reader(DbConnection, sql, WSREC.DBDir)

            Do While reader.Read
                Dim jdibModel As New JdIbModel
                jdibModel.SetDataOfConsult(reader)
                ' Names are resolved for _ymd. This list skips SetOtherData and uses its own sort.
                jdibModel.ToJinchalName = docFind.GetDoctorModel(jdibModel.ToJinchal, _ymd).myung
                jdibModel.FromJinchalName = docFind.GetDoctorModel(jdibModel.FromJinchal, _ymd).myung
                result.Add(jdibModel)
            Loop
        End Using
        docFind?.Dispose()
        SetSortConsult(result)
        Return result
    End Function

    Public Function GetCountOf퇴원완료리스트() As Integer
        ' Completion True selects only the jsd_chk '13' rows.
        Dim sql As String = GetQueryStringOf퇴원리스트(True, True)
        Using reader As MySql.Data.MySqlClient.MySqlDataReader = MyReader(DbConnection, sql, WSREC.DBDir)
            Dim result As Integer = 0
            Do While reader.Read
                result += 1
            Loop
            Return result
        End Using
    End Function

    Public Function GetCountOf퇴원리스트() As Integer
        Dim sql As String = GetQueryStringOf퇴원리스트(True, False)
        Using reader As MySql.Data.MySqlClient.MySqlDataReader = MyReader(DbConnection, sql, WSREC.DBDir)
            Dim result As Integer = 0
            Do While reader.Read
                result += 1
            Loop
            Return result
        End Using
    End Function

    Public Function GetModelsOf퇴원리스트(saR() As SaupRecord, isAllTab As Boolean) As List(Of JdIbModel)
        Dim sql As String = GetQueryStringOf퇴원리스트(False, False)
        Dim result As New List(Of JdIbModel)
        Using reader As MySql.Data.MySqlClient.MySqlDataReader = My_Reader(DbConnection, sql, WSREC.DBDir)
            Do While reader.Read
                Dim jdibModel As New JdIbModel
                jdibModel.SetDataOf퇴원리스트(reader, _ymd)
                result.Add(jdibModel)
            Loop
        End Using
        SetSort(result)
        SetOtherData(result, saR, isAllTab)
        Return result
    End Function

    Public Function GetModelsOf퇴원완료리스트(saR() As SaupRecord, isAllTab As Boolean) As List(Of JdIbModel)
        ' Same row mapper as the 퇴원 list, because both share one builder and the same column set.
        Dim sql As String = GetQueryStringOf퇴원리스트(False, True)
        Dim result As New List(Of JdIbModel)
        Using reader As MySql.Data.MySqlClient.MySqlDataReader = My_Reader(DbConnection, sql, WSREC.DBDir)
            Do While reader.Read
                Dim jdibModel As New JdIbModel
                jdibModel.SetDataOf퇴원리스트(reader, _ymd)
                result.Add(jdibModel)
            Loop
        End Using
        SetSort(result)
        SetOtherData(result, saR, isAllTab)
        Return result
    End Function

    Public Function GetCountOfPickupRange(jr As String, endYmd As String) As Integer
        Dim sql As String = GetQueryStringOfPickupRange(jr, endYmd, True)
        Using reader As MySql.Data.MySqlClient.MySqlDataReader = MyReader(DbConnection, sql, WSREC.DBDir)
            Dim result As Integer = 0
            Do While reader.Read
                result += 1
            Loop
            Return result
        End Using
    End Function

    Public Function GetModelsOfPickupRange(jr As String, endYmd As String, saR() As SaupRecord, isAllTab As Boolean) As List(Of JdIbModel)
        Dim sql As String = GetQueryStringOfPickupRange(jr, endYmd, False)
        Dim result As New List(Of JdIbModel)
        Using reader As MySql.Data.MySqlClient.MySqlDataReader = My_Reader(DbConnection, sql, WSREC.DBDir)
            Do While reader.Read
                Dim jdibModel As New JdIbModel
                ' The range rows use the PickupActing mapper because the range query selects a
                ' matching column set.
                jdibModel.SetDataOfPickupActing(reader, _ymd)
                result.Add(jdibModel)
            Loop
        End Using
        SetSort(result)
        SetOtherData(result, saR, isAllTab)
        Return result
    End Function

    Public Function GetCountOfDC리스트(jr As String) As Integer
        Dim sql As String = GetQueryStringDC리스트(jr, True)
        Using reader As MySql.Data.MySqlClient.MySqlDataReader = MyReader(DbConnection, sql, WSREC.DBDir)
            Dim result As Integer = 0
            Do While reader.Read
                result += 1
            Loop
            Return result
        End Using
    End Function

    Public Function GetModelsOfDC리스트(jr As String, saR() As SaupRecord, isAllTab As Boolean) As List(Of JdIbModel)
        Dim sql As String = GetQueryStringDC리스트(jr, False)
        Dim result As New List(Of JdIbModel)
        Using reader As MySql.Data.MySqlClient.MySqlDataReader = My_Reader(DbConnection, sql, WSREC.DBDir)
            Do While reader.Read
                Dim jdibModel As New JdIbModel
                ' The DC list has its own mapper because it reads jr_etc29 instead of jr_etc3 and
                ' jr_etc4.
                jdibModel.SetDataOfDC리스트(reader, _ymd)
                result.Add(jdibModel)
            Loop
        End Using
        SetSort(result)
        SetOtherData(result, saR, isAllTab)
        Return result
    End Function

End Class
