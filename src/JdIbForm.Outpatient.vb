' Builds the outpatient form's patient lists and the counts shown on its tabs. Query builders
' (jdQuery, gjQuery) return SQL text, or an empty string when the query must not run. The callers
' treat that empty string as a signal to stop, so the count refresh in Jinryo_WereSum runs its
' queries as a chain in a fixed order. Jinryo_IbDaegi fills the "입원대기" sheet row by row and
' formats ages through GetAgeText2 and GetAgeText. WereSoundAlert reuses the count form of jdQuery
' and beeps when the waiting count grows between calls.
Imports cspCalculateStructure
Imports System.Text.RegularExpressions
Imports cspControls
Imports DevComponents.DotNetBar
Imports cspModels
Imports cspModCommon
Imports cspModComSpread
Partial Public Class JdIbForm
    Inherits System.Windows.Forms.UserControl
    Implements IByEntrySettingsObserver
    Implements IPatientListView

    ''' <summary>
    ''' Finds the exam type of order ejAuto, then reads that person's exam rows for that type or
    ''' 'ZZ'. If the order row is missing it returns "" and leaves gjHangMok unchanged.
    ''' </summary>
    Private Function gjYhHmSeek(ByVal ejAuto As Integer, ByVal eiAuto As Integer, ByRef gjHangMok As String) As String
        Dim SQL As String
        Dim result As String = ""
        Dim dt As DataTable
        Dim gjYhAT As String = ""

        Dim returnValue As String

        SQL = String.Format(" SELECT go_yuhyung FROM exam_gumjinorder WHERE go_ejauto = {0}", ejAuto)
        dt = My_SELECT(DbConnection, SQL, "exam")
        ' Only the first order row is used when several match.
        If dt.Rows.Count <> 0 Then
            gjYhAT = dt.Rows(0)("go_yuhyung")
        Else
            returnValue = ""
            Return returnValue
        End If


        SQL = String.Format(" SELECT eg_auto, eg_eiauto, eg_yuhyung, eg_pyam_pay_pttn_cd, eg_sba_rat_cd, eg_a106 FROM exam_gumjin
             WHERE eg_eiauto = {0} AND eg_yuhyung in ('{1}', 'ZZ') ORDER BY eg_yuhyung ", eiAuto, gjYhAT)
        dt = My_SELECT(DbConnection, SQL, "exam")

        ' Each matching row overwrites result and gjHangMok, so the last A0, A5 or D1–D7 row in
        ' eg_yuhyung order decides the outcome. 'ZZ' rows and any other codes match no case and
        ' leave the earlier value in place.
        If dt.Rows.Count <> 0 Then
            For Each DtRow As DataRow In dt.Rows
                Select Case DtRow("eg_yuhyung")
                    Case "A0"
                        ' With a non-empty pay code and rate "무료", only the code is returned.
                        ' Otherwise the rate is appended in brackets: pay code P with rate S gives
                        ' "P(S)", and an empty code with "무료" gives "(무료)".
                        If DtRow("eg_pyam_pay_pttn_cd") <> "" AndAlso DtRow("eg_sba_rat_cd") = "무료" Then
                            result = DtRow("eg_pyam_pay_pttn_cd")
                        Else
                            result = DtRow("eg_pyam_pay_pttn_cd") & "(" & DtRow("eg_sba_rat_cd") & ")"
                        End If
                        gjHangMok = "일반검진"
                    Case "A5"
                        If DtRow("eg_pyam_pay_pttn_cd") <> "" AndAlso DtRow("eg_sba_rat_cd") = "무료" Then
                            result = DtRow("eg_pyam_pay_pttn_cd")
                        Else
                            result = DtRow("eg_pyam_pay_pttn_cd") & "(" & DtRow("eg_sba_rat_cd") & ")"
                        End If
                        gjHangMok = "생애검진"
                    Case "D1", "D2", "D3", "D4", "D5", "D6", "D7"
                        If DtRow("eg_pyam_pay_pttn_cd") <> "" AndAlso DtRow("eg_sba_rat_cd") = "무료" Then
                            result = DtRow("eg_pyam_pay_pttn_cd")
                        Else
                            result = DtRow("eg_pyam_pay_pttn_cd") & "(" & DtRow("eg_sba_rat_cd") & ")"
                        End If
                        gjHangMok = "암검진"
                End Select
            Next
        End If

        returnValue = result

        Return returnValue
    End Function


    ''' <summary>
    ''' Returns "" when exam_jupsu is absent, so the caller skips the 건강검진 count instead of querying
    ''' a missing table. tJinchal does not affect the SQL.
    ''' </summary>
    Private Function gjQuery(ByVal Fields As String, ByVal Ymd As String, ByVal tJinchal As String) As String
        Dim returnValue As String
        If TableManagement.Instance.Exists("exam", "exam_jupsu") = False Then
            returnValue = ""
            Return returnValue
        End If

        Dim SQL As String
        ' Fields "1" selects only a constant because callers need just the row count. Any other
        ' value joins exam_injuk to get the name.
        If Fields = "1" Then
            SQL = "SELECT 1 FROM exam_jupsu WHERE 1=1 "
        Else
            SQL = " SELECT ej_auto, ej_eiauto, ej_ymd, ej_chart, ej_yuhyung, ej_boryu, ej_jinchal, ej_sayu, ei_auto, ei_name FROM exam_jupsu, exam_injuk 
            WHERE 1=1
            AND ei_auto = ej_eiauto "
        End If

        SQL &= String.Format(" AND ej_dc <> '1' 
              AND ej_ymd = '{0}' 
              AND ej_jupsuyn = 'Y' ", Ymd)

        If Fields = "1" Then
            SQL &= " ORDER BY NULL "
        Else
            SQL &= " ORDER BY ej_auto, ej_indate "
        End If


        returnValue = SQL
        Return returnValue
    End Function

    ''' <summary>
    ''' The sheet is emptied first, so stale rows are gone even when the query is skipped or returns
    ''' nothing.
    ''' </summary>
    Private Sub Jinryo_IbDaegi(ByVal Ymd As String, ByVal tJinchal As String)
        Dim SheetView = sprList.Sheets("입원대기")
        SheetView.RowCount = 0
        Dim sql = jsdQuery("", Ymd, tJinchal)
        If sql = "" Then Return
        Dim dt = My_SELECT(DbConnection, sql, WSREC.DBDir)

        If dt.Rows.Count <= 0 Then
            dt.Dispose()
            SheetView = Nothing
            Return
        End If

        ' Layout is suspended only after the empty-result check, so every early return happens
        ' before any SuspendLayout call.
        sprList.SuspendLayout()
        ' Rows are allocated up front so that each indexed cell assignment below lands on an
        ' existing row.
        SheetView.RowCount = dt.Rows.Count
        ' The doctor lookup is built once per refresh and reused by DocName for every row.
        Dim dics = DoctorDicSetting(Ymd)
        Dim row = -1

        For Each dtRow As DataRow In dt.Rows
            Dim jdR As New JdIbRecord
            jdR.Saup = Trim(dtRow("jsd_saup") & "")
            jdR.Ymd = Trim(dtRow("jsd_ymd") & "")
            jdR.Time = Trim(dtRow("jsd_time") & "")
            jdR.Chart = Trim(dtRow("jsd_chart") & "")
            jdR.Yuhyung = Trim(dtRow("jsd_yuhyung") & "")
            jdR.Jinchal = Trim(dtRow("jsd_jinchal") & "")
            jdR.Suname = Trim(dtRow("jsd_suname") & "")
            jdR.Sex = Trim(dtRow("jsd_sex") & "")
            jdR.Nai = Trim(dtRow("jsd_nai") & "")
            jdR.BirthDay = wjBirthSeek(jdR.Chart, jdR.Sex)

            row += 1
            ' The chart cell's Tag keeps the whole record and the name cell's Tag keeps its key
            ' string, so later handlers can recover the row's data from the cells.
            SheetView.Cells(row, SheetView.Columns("차트번호").Index).Tag = jdR
            SheetView.Cells(row, SheetView.Columns("수진자명").Index).Tag = GetKeyString(jdR)
            SheetView.Cells(row, SheetView.Columns("시간").Index).Value = getDate(jdR.Time, Date.MinValue).ToString("HH:mm:ss")
            SheetView.Cells(row, SheetView.Columns("차트번호").Index).Value = jdR.Chart
            SheetView.Cells(row, SheetView.Columns("수진자명").Index).Value = jdR.Suname
            SheetView.Cells(row, SheetView.Columns("유형").Index).Value = CodeMyungSeek("유형", jdR.Yuhyung, False, "", False)
            SheetView.Cells(row, SheetView.Columns("성별").Index).Value = jdR.Sex
            SheetView.Cells(row, SheetView.Columns("나이").Index).Value = GetAgeText2(jdR)
            ' The numeric age goes to a hidden column beside the formatted text in "나이".
            CellX(SheetView, row, "숫자나이").Value = AgeByDays(Ymd, jdR.BirthDay)
            SheetView.Columns("숫자나이").Visible = False

            SheetView.Cells(row, SheetView.Columns("진료실").Index).Value = DocName(dics, jdR.Jinchal)
        Next

        sprList.ResumeLayout()
        dt.Dispose()
        SheetView = Nothing

    End Sub

    ''' <summary>
    ''' Skipped when alerts are off, in the 수납 mode, or when no exam room is set.
    ''' </summary>
    Sub WereSoundAlert()
        If Not UseWereSoundAlert Then Return
        If IsSunap Then Return


        Dim tJinchal As String = Public_Main.PJINCHAL
        If tJinchal = "" Then Return
        Dim sql = jdQuery("1", Format(Public_Main.Schedule, "yyyyMMdd"), tJinchal)
        If sql = "" Then Return
        Dim dt = My_SELECT(DbConnection, sql, WSREC.DBDir)
        Dim intCount = dt.Rows.Count

        ' A Static local is initialised only on the first call, with that call's count. The first
        ' call therefore never beeps, and later calls compare against the count from the previous
        ' call.
        Static _previousAlertCount As Integer = intCount

        If intCount > _previousAlertCount Then
            My.Computer.Audio.PlaySystemSound(System.Media.SystemSounds.Beep)
        End If
        _previousAlertCount = intCount
    End Sub


    Public Sub Jinryo_WereSum(ByVal Ymd As String, ByVal tJinchal As String)
        Dim intCount As Integer
        Dim intBoryuCount As Integer
        Dim SQL As String
        Dim dt As DataTable

        ' With counts hidden, the tabs get plain labels and no query runs.
        If BaseListR.진료실.환자수표시안함 Then
            Tab_Item0.Text = If(Strings.Right(PgName, 4) = "수납등록", "수납", "진료")
            Tab_Item1.Text = "전체"
            Tab_Item2.Text = "완료"
            Tab_Item3.Text = If(UseOptometry, "검안실", "")
            Tab_Item4.Text = "검사실"
            Tab_Item5.Text = "방사선실"
            Tab_Item6.Text = "물리치료실"
            Tab_Item7.Text = "수술예약"

            If BaseListR.검진실.검진사용 Then
                Tab_Item8.Text = "건강검진"
            End If
            Return
        End If

        If Ymd = "" Then Ymd = Format(Public_Main.Schedule, "yyyyMMdd")

        ' The 수납 mode counts through sdQuery. Otherwise jdQuery rows are split by jd_boryu: '1'
        ' counts as 보류 and every other value as 대기. The second query of each pair passes True to
        ' drop the per-room filter for the "전체" tab.
        Select Case IsSunap
            Case True
                SQL = sdQuery("1", Ymd, tJinchal, False)
                If SQL = "" Then Return
                dt = My_SELECT(DbConnection, SQL, WSREC.DBDir)
                Tab_Item0.Text = "수납(" & dt.Rows.Count & ")"
                dt.Dispose()

                SQL = sdQuery("1", Ymd, tJinchal, True)
                If SQL = "" Then Return
                dt = My_SELECT(DbConnection, SQL, WSREC.DBDir)

                Tab_Item1.Text = "전체(" & dt.Rows.Count & ")"
                dt.Dispose()

            Case Else
                SQL = jdQuery("1", Ymd, tJinchal)
                If SQL = "" Then Return
                dt = My_SELECT(DbConnection, SQL, WSREC.DBDir)

                intCount = dt.Select("jd_boryu <> '1' ").Length
                intBoryuCount = dt.Select("jd_boryu = '1' ").Length

                Tab_Item0.Text = "진료(대기-" & intCount & ",보류-" & intBoryuCount & ")"
                dt.Dispose()

                SQL = jdQuery("1", Ymd, tJinchal, True)
                If SQL = "" Then Return
                dt = My_SELECT(DbConnection, SQL, WSREC.DBDir)

                intCount = dt.Select("jd_boryu <> '1' ").Length
                intBoryuCount = dt.Select("jd_boryu = '1' ").Length

                Tab_Item1.Text = "전체(대기-" & intCount & ",보류-" & intBoryuCount & ")"
                dt.Dispose()
        End Select


        ' The remaining tabs update as a nested chain. When a query builder returns "", every
        ' later tab keeps its previous text. The optometry count is the exception: it depends only
        ' on the completion query being built.
        SQL = wereCompleteQuery("1", Ymd, tJinchal, Nothing)
        If SQL <> "" Then
            dt = My_SELECT(DbConnection, SQL, WSREC.DBDir)

            Tab_Item2.Text = "완료(" & dt.Rows.Count & ")"
            dt.Dispose()

            If UseOptometry = True Then
                Dim result = OptometryData.GetList(Nothing, Nothing, Ymd, "2", Nothing, "0", Nothing, "1")
                Tab_Item3.Text = $"검안실({result.Count})"
            Else
                Tab_Item3.Text = ""
            End If

            SQL = gdQuery("1", "03", Public_Main.Weibgu, Ymd, tJinchal)
            If SQL <> "" Then
                dt = My_SELECT(DbConnection, SQL, WSREC.DBDir)
                Tab_Item4.Text = "검사실(" & dt.Rows.Count & ")"
                dt.Dispose()

                SQL = gdQuery("1", "05", Public_Main.Weibgu, Ymd, tJinchal)
                If SQL <> "" Then
                    dt = My_SELECT(DbConnection, SQL, WSREC.DBDir)
                    Tab_Item5.Text = "방사선실(" & dt.Rows.Count & ")"
                    dt.Dispose()

                    SQL = gdQuery("1", "04", Public_Main.Weibgu, Ymd, tJinchal) '물리치료실
                    If SQL <> "" Then
                        dt = My_SELECT(DbConnection, SQL, WSREC.DBDir)
                        Tab_Item6.Text = "물리치료실(" & dt.Rows.Count & ")"
                        dt.Dispose()

                        SQL = ykQuery("1", Ymd, tJinchal)
                        If SQL <> "" Then
                            dt = My_SELECT(DbConnection, SQL, WSREC.DBDir)
                            Tab_Item7.Text = "수술예약(" & dt.Rows.Count & ")"
                            dt.Dispose()

                            If BaseListR.검진실.검진사용 Then
                                SQL = gjQuery("1", Ymd, tJinchal)
                                If SQL <> "" Then
                                    dt = My_SELECT(DbConnection, SQL, "exam")
                                    Tab_Item8.Text = "건강검진(" & dt.Rows.Count & ")"
                                    dt.Dispose()
                                End If
                            End If

                        End If
                    End If
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Builds the waiting-list SQL. Fields "1" gives a count-only query with no useful ordering.
    ''' Any other value selects all columns with a display order.
    ''' </summary>
    Private Function jdQuery(ByVal Fields As String, ByVal Ymd As String, ByVal tJinchal As String, Optional ByVal ALL As Boolean = False) As String
        Dim strTime As String
        Dim SQL As String

        Dim returnValue As String

        strTime = Format(Date.Now, "HHmm")

        If Fields = "1" Then
            SQL = " SELECT jd_boryu FROM jd "
        Else
            SQL = " SELECT * FROM jd "
        End If

        SQL &= "WHERE 1=1 "

        ' HHmm strings have a fixed width, so text comparison matches clock order. For example,
        ' "0130" widens the range to the previous day as well, while "0201" keeps the single day.
        ' The previous day comes from formatting Val(Ymd) as "0000-00-00", parsing it, subtracting
        ' a day and reformatting it as yyyyMMdd.
        If strTime >= "0000" And strTime <= "0200" Then
            SQL &= " AND jd_ymd >= '" & Format(CDate(Format(Val(Ymd), "0000-00-00")).AddDays(-1), "yyyyMMdd") & "' "
            SQL &= " AND jd_ymd <= '" & Ymd & "' "
        Else
            SQL &= " AND jd_ymd = '" & Ymd & "' "
        End If

        ' The ER view, chosen by user Bu "10" or the calendar checkbox, shows only ER rows and
        ' bypasses every JDaegi filter. The normal view always excludes ER rows.
        If Trim(CurrentUser.Bu) = "10" OrElse Me.Public_Main.frmCalendar.IsErChecked() Then
            SQL &= " AND jd_er = 'Y' "
        Else
            If Not ALL Then
                Select Case Trim(WSREC.JDaegi)
                    Case "2"
                        Dim gubun As String = ""
                        If Trim(WSREC.JDaegi) = "2" Then

                            ' JinchalCheck's reply starts with a flag. "N" means the remainder is
                            ' shown as a message and "" is returned, which stops the callers.
                            ' Otherwise characters two and three become the jd_saup filter.
                            Dim tmpDaeCd As String = JinchalCheck(tJinchal, Ymd)

                            If Mid(tmpDaeCd, 1, 1) = "N" Then
                                Msg(Mid(tmpDaeCd, 2), MessageBoxButtons.OK, 1, "")
                                Return ""
                            Else
                                gubun = Mid(tmpDaeCd, 2, 2)
                            End If
                        End If
                        SQL &= "  AND jd_saup = '" & gubun & "' "
                    Case "3"
                        If SettingsBool.진료실_진료대기리스트전체환자보기 Then
                            '아무것도 안함
                        Else
                            SQL &= "  AND jd_jinchal = '" & tJinchal & "' "
                        End If
                    Case "4"
                        ' Mode "4" differs from "3" only in that it also skips the room filter
                        ' when the main form has no exam room set.
                        If SettingsBool.진료실_진료대기리스트전체환자보기 Then
                            '전체환자를 보고
                        Else
                            If Trim(Me.Public_Main.PJINCHAL) <> "" Then
                                SQL &= "  AND jd_jinchal = '" & tJinchal & "' "
                            End If
                        End If
                    Case Else
                End Select
            End If

            SQL &= "  AND jd_er <> 'Y' "

        End If

        ' These two string comparisons split rows on '80', so the two modes never list the same
        ' row.
        If Me.Public_Main.Hanbang = False Then
            SQL &= "  AND jd_etc1 < '80' "
        Else
            SQL &= "  AND jd_etc1 >= '80' "
        End If

        SQL &= "  AND jd_check NOT IN ('2', '4', '5', '6') 
              AND jd_etc24 <> 'C' "

        ' Each interlock option keeps rows whose two flags are both '1', or whose first flag is
        ' not '1' and whose second flag is empty. IFNULL makes NULLs count as empty here.
        If WSREC.AutoRegist Then
            If WSREC.ARinterlockP = "1" Then '가입원 제외
                SQL &= " AND ((jd_etc6 = '1' AND jd_etc12 = '1') OR (IFNULL(jd_etc6, '') <> '1' AND IFNULL(jd_etc12, '') = '')) "
            ElseIf WSREC.ARinterlockP = "2" Then '가퇴원 제외
                SQL &= " AND  ((jd_etc14 = '1' AND jd_etc16 = '1') OR (IFNULL(jd_etc14, '') <> '1' AND IFNULL(jd_etc16, '') = '' )) "
            End If
        End If

        If Fields = "1" Then
            SQL &= " ORDER BY NULL "
        Else
            ' The 15th character of Setup40 being "Y" selects a purely chronological order.
            ' Otherwise jd_etc7, jd_check and jd_boryu are sorted ahead of the time.
            If UCase(Mid(WSREC.Setup40, 15, 1)) = "Y" Then
                SQL &= "ORDER BY jd_ymd ASC, jd_time ASC "
            Else
                SQL &= "ORDER BY jd_ymd ASC, IFNULL(jd_etc7, '') DESC, jd_check DESC, jd_boryu ASC, jd_time ASC "
            End If
        End If

        returnValue = SQL

        Return returnValue
    End Function

    ''' <summary>
    ''' Any failure, such as a non-numeric part or a missing "/" in the infant age, produces an
    ''' empty age text instead of an exception.
    ''' </summary>
    Private Function GetAgeText2(jdR As JdIbRecord) As String
        Try
            ' A blank cached birthday is looked up again by chart and sex.
            Dim jdBirthDay As String = If(jdR.BirthDay = "", wjBirthSeek(jdR.Chart, jdR.Sex), jdR.BirthDay)

            If BaseListR.진료실.영아나이표시월일 Then
                ' YoungAgeSeek's result is split on "/". Part 0 is treated as months and part 1 as
                ' days, and the month-and-day form is used only below 12 months. For example,
                ' "5/3" gives "  5개월 3일".
                Dim arrYoungAge = Split(YoungAgeSeek(ChartDate, jdBirthDay, jdR.Chart), "/")
                If CDbl(arrYoungAge(0)) < 12 Then
                    Dim youngAge = arrYoungAge(0)
                    Dim youngLeadZeroAge = arrYoungAge(0).ToString.PadLeft(3, " ")
                    Return String.Format("{0}개월 {1}일", youngLeadZeroAge, arrYoungAge(1))
                End If
                Return GetAgeText(jdR.Nai, jdR.Gaewol)
            End If

            Return GetAgeText(jdR.Nai, jdR.Gaewol)
        Catch ex As Exception
            Return ""
        End Try
    End Function

    ''' <summary>
    ''' Takes the first run of digits in age and pads it with spaces to width 3. Under 8 years, as
    ''' read by Val, the month count is appended. For example, "7" gives "  7세 {month}개월" and "45"
    ''' gives " 45세". An age with no digits yields "   세" plus the months, because Val returns 0.
    ''' </summary>
    Private Function GetAgeText(ByVal age As String, ByVal month As Integer) As String
        Dim leadZeroAge = Regex.Match(age, "\d+").Value.ToString().PadLeft(3, " ")
        Return String.Format("{0}세", leadZeroAge) & If(Val(age) < 8, $" {month}개월", "")

    End Function

End Class
