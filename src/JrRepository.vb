' Reads and updates jr records spread across one table per month, named by a prefix plus yyyyMM.
' Range queries walk month by month, check that each month's table exists, and join the matching
' SELECTs with UNION ALL into one query. Values from the caller are escaped before they go into
' the SQL text. Other members check whether matching rows exist, collect jr_auto ids, mark rows by
' id, and copy grouped rows from several databases into a JdIb model.
Imports System.Text
Imports cspModCommon
Imports cspCalculateStructure.clsCalculateStructure
Imports ConvenientLib.Common.Sqls

Public Class JrRepository
    Private Shared Function EscapeSql(value As String) As String
        Return MySql.Data.MySqlClient.MySqlHelper.EscapeString(If(value, ""))
    End Function

    ''' <summary>
    ''' Returns an empty list when none of the monthly tables exist. Results are sorted by jr_ymd,
    ''' then jr_yuhyung, then jr_weibgu.
    ''' </summary>
    Public Shared Function GetCalendarDisplayInfos(startDate As Date, endDate As Date, database As String, jrString As String, saup As String, chart As String) As List(Of CalendarDisplayInfo)
        Dim startMonth = startDate
        Dim sqlComposite = New StringBuilder()
        Dim retVal As List(Of CalendarDisplayInfo) = New List(Of CalendarDisplayInfo)

        ' The loop compares yyyyMM strings, not full dates. From 2024-01-31 to 2024-03-02,
        ' startMonth goes Jan 31, Feb 29, Mar 29, so jr202401, jr202402 and jr202403 are checked.
        ' Do...Loop While always checks at least the first month, even when endDate comes before
        ' startDate.
        Do
            Dim jrTbl = jrString + Format(startMonth, "yyyyMM")
            If TableManagement.Instance.Exists(database, jrTbl) Then
                If sqlComposite.ToString <> "" Then
                    sqlComposite.AppendLine(" UNION ALL ")
                End If
                ' The subquery picks the doctor name that was in effect on each row's date: the
                ' newest doctor_ymd on or before jr_ymd, where doctor_jungji is blank or not yet
                ' past.
                sqlComposite.AppendLine($"SELECT jr_ymd, jr_weibgu, jr_dd, jr_yuhyung, jr_jinchal, jr_chojae, jr_caltext, jr_etc23 
                                  ,(SELECT doctor_myung FROM {WSREC.DBDir}.doctor 
                                    WHERE doctor_code = jr_jinchal
                                      AND doctor_ymd <= jr_ymd 
                                      AND (doctor_jungji = '' OR doctor_jungji >= jr_ymd) 
                                    ORDER BY doctor_ymd DESC 
                                    LIMIT 1) doctor_myung
                            FROM {jrTbl}
                            WHERE jr_saup = '{EscapeSql(saup)}'
                            AND jr_chart = '{EscapeSql(chart)}'
                            AND jr_ymd >= '{Format(startDate, "yyyyMMdd")}'
                            AND jr_ymd <= '{Format(endDate, "yyyyMMdd")}'
                            AND jr_dc <> '1'")
            End If
            startMonth = startMonth.AddMonths(1)
        Loop While Format(startMonth, "yyyyMM") <= Format(endDate, "yyyyMM")

        ' This early return is needed because wrapping empty SQL in the outer SELECT would not
        ' make a valid query.
        If sqlComposite.ToString = "" Then Return retVal

        Dim sqlQuery = " SELECT * FROM (" & sqlComposite.ToString & ") tbl ORDER BY jr_ymd ASC, jr_yuhyung ASC, jr_weibgu ASC "

        Using reader = MyReader(DbConnection, sqlQuery, database)
            Do While reader.Read()
                Dim calendar As New CalendarDisplayInfo
                calendar.Ymd = Trim$(reader("jr_ymd") & "")
                calendar.Weibgu = Trim$(reader("jr_weibgu") & "")
                calendar.Dd = Val(Trim$(reader("jr_dd") & ""))
                calendar.Yuhyung = Trim$(reader("jr_yuhyung") & "")
                calendar.Jinchal = Trim$(reader("jr_jinchal") & "")
                calendar.Chojae = Trim$(reader("jr_chojae") & "")
                calendar.CalText = Trim$(reader("jr_caltext") & "")
                calendar.위탁진료 = Trim$(reader("jr_etc23") & "")
                calendar.DoctorMyung = Trim$(reader("doctor_myung") & "")

                retVal.Add(calendar)
            Loop
        End Using

        Return retVal
    End Function

    ''' <summary>
    ''' Collects jr_chojae values for the rIlsu days that start at ymd. It looks at rows of the same
    ''' saup, chart and yuhyung that were written by a different jinchal.
    ''' </summary>
    Public Shared Function GetChojaeList(database As String, jrString As String, ymd As String, jr As jrRecord, rIlsu As Integer) As List(Of String)
        ' A zero or negative day count is raised to 1, so endDate never falls before targetDate.
        If rIlsu <= 0 Then rIlsu = 1

        ' Val turns "20240130" into a number, and the mask turns that into "2024-01-30". With
        ' rIlsu = 3, endDate is 2024-02-01, so both jr202401 and jr202402 are searched.
        Dim targetDate = CDate(Format(Val(ymd), "0000-00-00"))
        Dim endDate As Date = targetDate.AddDays(rIlsu - 1)
        Dim startMonth = targetDate
        Dim sqlComposite As New StringBuilder

        Do
            Dim jrTbl = jrString + Format(startMonth, "yyyyMM")
            If TableManagement.Instance.Exists(database, jrTbl) Then
                If sqlComposite.ToString <> "" Then
                    sqlComposite.AppendLine("UNION ALL")
                End If
                sqlComposite.AppendLine("SELECT jr_chojae FROM " + jrTbl)
                sqlComposite.AppendLine(" WHERE jr_saup = '" + EscapeSql(jr.Saup) + "' ")
                sqlComposite.AppendLine(" AND jr_chart = '" + EscapeSql(jr.Chart) + "' ")
                sqlComposite.AppendLine(" AND jr_yuhyung = '" + EscapeSql(jr.Yuhyung) + "' ")
                sqlComposite.AppendLine(" AND jr_jinchal <> '" + EscapeSql(jr.Jinchal) + "' ")
                sqlComposite.AppendLine(" AND jr_ymd >= '" + Format(targetDate, "yyyyMMdd") + "' ")
                sqlComposite.AppendLine(" AND jr_ymd <= '" + Format(endDate, "yyyyMMdd") + "' ")
                sqlComposite.AppendLine(" AND jr_weibgu = '1' ")
                sqlComposite.AppendLine(" AND jr_dc <> '1' ")
            End If
            startMonth = startMonth.AddMonths(1)
        Loop While Format(startMonth, "yyyyMM") <= Format(endDate, "yyyyMM")

        ' When no monthly table exists the result is Nothing, not an empty list, so callers must
        ' check for Nothing.
        If sqlComposite.ToString = "" Then Return Nothing

        Dim sqlQuery As String = " SELECT * FROM (" + sqlComposite.ToString + ") tbl "

        Dim retVal As List(Of String) = New List(Of String)

        Using reader = MyReader(DbConnection, sqlQuery, database)
            Do While reader.Read()
                retVal.Add(Trim(reader("jr_chojae") & ""))
            Loop
        End Using

        Return retVal
    End Function

    ''' <summary>
    ''' Fills autos with the ids of live rows that share jr's saup, chart, weibgu, date and yuhyung
    ''' but have a different jinchal. The return value is True exactly when at least one such row
    ''' was found. autos is replaced with a new list on every call.
    ''' </summary>
    Public Shared Function TryGetAutosAnotherJinchal(database As String, jrTbl As String, jr As jrRecord, ByRef autos As List(Of Long)) As Boolean
        autos = New List(Of Long)

        Dim sqlQuery = $"
SELECT jr_auto FROM {jrTbl}
WHERE jr_saup = '{EscapeSql(jr.Saup)}'
AND jr_chart = '{EscapeSql(jr.Chart)}'
AND jr_weibgu = '{EscapeSql(jr.Weibgu)}'
AND jr_ymd = '{EscapeSql(jr.Ymd)}'
AND jr_yuhyung = '{EscapeSql(jr.Yuhyung)}'
AND jr_jinchal <> '{EscapeSql(jr.Jinchal)}'
AND jr_dc <> '1' "

        Dim dt = My_SELECT(DbConnection, sqlQuery, database)
        If dt.Rows.Count > 0 Then
            For Each row As DataRow In dt.Rows
                autos.Add(CLng(row("jr_auto")))
            Next
        End If

        dt.Dispose()

        Return autos.Count > 0
    End Function

    ''' <summary>
    ''' Marks each row whose jr_auto is in autos by setting jr_dc to '1'. It also stores the current
    ''' server time as yyyyMMddHHmmss, the sign id and the user's ID. The ids are joined into an IN
    ''' list, the same form TryGetAutosAnotherJinchal produces.
    ''' </summary>
    Public Shared Sub UpdateToDc(mUsrR As cspVarSetup.clsVarSetup.userRecord,
                                 emrSignAuto As String, database As String, jrTbl As String, autos As List(Of Long))
        Dim sqlQuery = $" 
UPDATE {jrTbl} SET 
  jr_dc = '1'
, jr_dcdate = DATE_FORMAT(now(),'%Y%m%d%H%i%s')
, jr_dcsign = '{EscapeSql(emrSignAuto)}'
, jr_dcuser = '{EscapeSql(mUsrR.ID)}'
WHERE jr_auto IN ({String.Join(",", autos)})"

        My_EXECUTE(DbConnection, sqlQuery, database)
    End Sub

    ''' <summary>
    ''' GROUP BY yields one jrRecord per distinct chart, yuhyung and jinchal. These are live rows
    ''' with jr_weibgu '1' on that date.
    ''' </summary>
    Public Shared Function GetModelsByData(database As String, table As String, saup As String, ymd As String) As List(Of jrRecord)
        Dim sqlString = $"
SELECT jr_chart, jr_yuhyung, jr_jinchal FROM {table}
WHERE jr_saup = '{EscapeSql(saup)}'
AND jr_ymd = '{EscapeSql(ymd)}'
AND jr_weibgu = '1' 
AND jr_dc <> '1' 
GROUP BY jr_chart, jr_yuhyung, jr_jinchal "

        Using reader = MyReader(DbConnection, sqlString, database)
            Dim retVal As List(Of jrRecord) = New List(Of jrRecord)
            Do While reader.Read()
                Dim jr As New jrRecord
                ' Only the three selected columns are available to the mapper, so any other fields
                ' of each jrRecord are left at their defaults.
                DataReaderEx.SetFieldsFromStruct(jr, reader)
                retVal.Add(jr)
            Loop
            Return retVal
        End Using
    End Function

    ''' <summary>
    ''' Returns True on the first live matching row with jr_gyobu '1' in any month of the range.
    ''' Tables that do not exist are skipped.
    ''' </summary>
    Public Shared Function AddOrderExists(database As String, startDate As Date, endDate As Date,
                                          saup As String, chart As String, yuhyung As String) As Boolean
        For Each checkDate In DateUtils.LoopMonthRange(startDate, endDate)
            ' This uses the fixed "jr" prefix, unlike the other range methods, which take a prefix
            ' from the caller.
            Dim jrTbl = String.Format("jr{0:yyyyMM}", checkDate)
            If TableManagement.Instance.Exists(database, jrTbl) Then
                Dim sqlQuery = $"
SELECT 1 FROM {jrTbl}
WHERE jr_saup = '{EscapeSql(saup)}'
AND jr_chart = '{EscapeSql(chart)}'
AND jr_weibgu = '1' 
AND jr_yuhyung = '{EscapeSql(yuhyung)}'
AND jr_ymd >= '{startDate:yyyyMMdd}'
AND jr_ymd <= '{endDate:yyyyMMdd}'
AND jr_gyobu = '1'
AND jr_dc <> '1' "

                Using reader = MyReader(DbConnection, sqlQuery, database)
                    If (reader.Read()) Then
                        Return True
                    End If
                End Using
            End If
        Next

        Return False
    End Function

    ''' <summary>
    ''' Builds one DataTable of live rows for the day ymd from saR(1)'s database and from every
    ''' saR(2) to saR(4) whose DBName is not blank. saR(1) must therefore be filled in.
    ''' </summary>
    Public Shared Function GetDataTableForByEntry(ymd As String, ByRef saR As SaupRecord()) As DataTable
        Dim jrTbl = String.Format("jr{0}", Left(ymd, 6))
        Dim fields = "jr_saup, jr_chart, jr_yuhyung, jr_jinchal, jr_auto, jr_etc1, jr_etc3, jr_etc4, jr_etc5, jr_etc21, jr_etc22, jr_gyobu, jr_bohungubun"
        Dim wheres = $"
WHERE jr_ymd = '{EscapeSql(ymd)}' 
AND jr_weibgu = '1' 
AND jr_dc <> '1' "

        ' TableCreate is called for each database's monthly table before that table appears in the
        ' query. The "h" prefix is chosen when the entry's Hanbang flag is set.
        TableCreate(DbConnection, If(saR(1).Hanbang, "h", "") & "jinryo", saR(1).DBName, jrTbl)

        Dim sqlQuery As String = $" 
SELECT {fields} FROM {saR(1).DBName}.{jrTbl} {wheres}"

        For ii = 2 To 4
            If saR(ii).DBName <> "" Then
                TableCreate(DbConnection, If(saR(ii).Hanbang, "h", "") & "jinryo", saR(ii).DBName, jrTbl)
                sqlQuery += $"
UNION ALL 
SELECT {fields} FROM {saR(ii).DBName}.{jrTbl} {wheres}"
            End If
        Next

        ' Grouping by saup, chart, yuhyung and jinchal leaves one row per key, which allows the
        ' four-column primary key set below.
        Dim compositeQuery As String = String.Format(" SELECT * FROM ({0}) tbl 
GROUP BY jr_saup, jr_chart, jr_yuhyung, jr_jinchal ", sqlQuery)

        Dim dt = My_SELECT(DbConnection, compositeQuery, saR(1).DBName)
        dt.PrimaryKey = New DataColumn() {dt.Columns("jr_saup"), dt.Columns("jr_chart"), dt.Columns("jr_yuhyung"), dt.Columns("jr_jinchal")}
        Return dt
    End Function

    ''' <summary>
    ''' Fills jdIb from a table built by GetDataTableForByEntry. jdIb's Saup, Chart, Yuhyung and,
    ''' when isAllTab is false, Jinchal must already be set, because they choose the rows.
    ''' </summary>
    Public Shared Sub SetJrDataToJdIb(dt As DataTable, isAllTab As Boolean, jdIb As JdIbModel)
        With jdIb
            ' Both arrays have 11 slots, but only slots 1 to 10 are used, one per character of a
            ' jr_etc22 value.
            .JrEtc22ArrY = New String(10) {}
            .JrEtc22ArrH = New String(10) {}

            '--------------------------------------------------------------
            ' jdIb.jrAddOrder: jr.gyobu 필드 '1'이면 수가추가

            Dim addSaupEtc22 =
                Sub(tSaup As String, jrEtc22 As String)
                    ' kSetup11 of the patient setup indexed by tSaup decides which array gets
                    ' merged. A slot already holding "1" is never overwritten, so "1" wins across
                    ' every merged saup; for example "0100000000" merged into "1000000000" gives
                    ' "1100000000".
                    If UCase(PatientSetupRecords(CInt(Val(tSaup))).kSetup11) = "Y" Then
                        For ij As Integer = 1 To 10
                            If .JrEtc22ArrH(ij) <> "1" Then .JrEtc22ArrH(ij) = Mid(jrEtc22, ij, 1)
                        Next
                    Else
                        For ij As Integer = 1 To 10
                            If .JrEtc22ArrY(ij) <> "1" Then .JrEtc22ArrY(ij) = Mid(jrEtc22, ij, 1)
                        Next
                    End If
                End Sub

            Dim selRows = dt.Select(String.Format("jr_saup = '{0}' AND jr_chart = '{1}' AND jr_yuhyung = '{2}' {3}",
                                              .Saup, .Chart, .Yuhyung, If(isAllTab, "", " AND jr_jinchal = '" + .Jinchal + "' ")))
            If selRows.Length > 0 Then
                Dim rowData = selRows(0)
                For Each row As DataRow In selRows
                    ' JrAddOrder becomes "1" as soon as any selected row has jr_gyobu "1".
                    ' Otherwise it ends with the value from the last row.
                    If .JrAddOrder <> "1" Then
                        .JrAddOrder = Trim(row("jr_gyobu") & "")
                    End If
                Next

                ' The scalar fields are read from the first selected row only.
                .Boryu = Trim(rowData("jr_etc1") & "")
                .Pickup = Trim(rowData("jr_etc3") & "")
                .Acting = Trim(rowData("jr_etc4") & "")
                .JrEtc22 = Trim(rowData("jr_etc22") & "")
                .JrAuto = CInt(rowData("jr_auto"))
                .Bohun = Trim(rowData("jr_bohungubun") & "")

                ' jr_etc5 holds a user and a date separated by a tab. Both are read only when the
                ' split gives at least two parts.
                Dim jr_etc5 = Split(Trim(rowData("jr_etc5") & ""), ChrW(9))
                If UBound(jr_etc5) > 0 Then
                    .PUUser = jr_etc5(0)
                    .PUDate = jr_etc5(1)
                End If

                Call addSaupEtc22(.Saup, .JrEtc22)
            End If


            ' TaOrder is set to "1" when the same saup, chart and yuhyung has a row under another
            ' jinchal. It is never cleared here.
            selRows = dt.Select("jr_saup = '" + .Saup + "' AND jr_chart = '" + .Chart + "' AND jr_yuhyung = '" + .Yuhyung + "' AND jr_jinchal <> '" + .Jinchal + "' ")
            If selRows.Length > 0 Then .TaOrder = "1"

            ' Any saup other than "01" maps to "01". The other saup's jr_etc22 is merged into the
            ' same flag arrays.
            Dim otherSaup As String = IIf(.Saup = "01", "02", "01")
            selRows = dt.Select("jr_saup = '" + otherSaup + "' AND jr_chart = '" + .Chart + "' AND jr_yuhyung = '" + .Yuhyung + "' ")
            If selRows.Length > 0 Then
                Dim jrEtc22 = Trim(selRows(0)("jr_etc22") & "")
                Call addSaupEtc22(otherSaup, jrEtc22)
            End If
        End With
    End Sub

    ''' <summary>
    ''' Only the monthly table for Ymd's own month is searched, and a missing table gives False.
    ''' </summary>
    Public Shared Function DcPickupExists(database As String, Saup As String, Ymd As String, Chart As String, Yuhyung As String) As Boolean
        Dim ymdYm = Left(Ymd, 6)
        Dim jrTbl = $"jr{ymdYm}"

        If Not TableManagement.Instance.Exists(database, jrTbl) Then
            Return False
        End If

        Dim sqlQuery As String = $"
SELECT 1 FROM {jrTbl}
WHERE jr_saup = '{EscapeSql(Saup)}'
AND jr_chart = '{EscapeSql(Chart)}'
AND jr_weibgu = '1' 
AND jr_yuhyung = '{EscapeSql(Yuhyung)}'
AND jr_ymd = '{EscapeSql(Ymd)}' "

        ' When ByEntryAlwaysShowDC is off, only rows with jr_etc29 '1' count. When it is on, rows
        ' with '0' or '1' count.
        If WSREC.ByEntryAlwaysShowDC = False Then
            sqlQuery &= " AND jr_etc29 = '1' "
        Else
            sqlQuery &= " AND jr_etc29 IN ('0', '1') "
        End If

        Dim dt = My_SELECT(DbConnection, sqlQuery, database)
        For Each rt As DataRow In dt.Rows()
            ' Each row returned holds the literal 1, so any match returns True.
            If rt(0) = 1 Then Return True
        Next

        Return False
    End Function
End Class
