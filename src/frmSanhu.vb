Option Explicit On

Imports cspModCommon
Imports cspModCommon.modCommon
Imports cspModComSpread.modComSpread
''' <summary>
''' Form that lists the current patient's visit rows month by month over a date range. It shows each
''' row's 후유증상 checkbox and 산재구분 code in sprSanHu, lets the user change those two values in bulk
''' from a context menu, and writes them back per row.
''' </summary>
Public Class frmSanhu
    ''' <summary>
    ''' Late-bound host object read throughout: jr supplies Chart, ymd, weibgu, yuhyung and Saup,
    ''' while jinsu and Hanbang pick tables and database paths. It must be assigned before the form
    ''' loads, because Load calls FirstSetting and IljaLoad, which read it immediately.
    ''' </summary>
    Public Public_Main As Object

    ''' <summary>
    ''' Set in sprSanHu_CellClick: True after a left click on column 0 or 1, False after any other
    ''' mouse button. The menu handlers use it to choose the extra column their block helpers test
    ''' (0 or 1 when True, 2 when False).
    ''' </summary>
    Private HuhyuAll As Boolean

    ''' <summary>
    ''' Fills the header fields and date pickers from Public_Main.jr. With no chart, the fields are
    ''' blanked, the start date becomes today and dtpEYmd keeps its current value. With a chart, the
    ''' range becomes the whole month of jr.ymd: day 01 through the day NalsuGaesan2 returns for
    ''' that year and month.
    ''' </summary>
    Public Sub FirstSetting()
        If Public_Main.Jr.Chart = "" Then
            txtChart.Text = ""
            txtSuname.Text = ""
            dtpSYmd.Value = Format(Now.Date, "yyyy-MM-dd")
            txtWeibgu.Text = ""
            txtWeibgu.Tag = ""
            txtYuhyung.Text = ""
            txtYuhyung.Tag = ""
        Else
            txtChart.Text = Public_Main.jr.chart
            txtSuname.Text = Public_Main.jr.suname
            dtpSYmd.Value = Format(Val(Public_Main.jr.ymd), "0000-00-00")
            ' Only weibgu "1" is shown as 입원; any other value, including empty, shows 외래. Tag
            ' keeps the raw code.
            txtWeibgu.Text = IIf(Public_Main.jr.weibgu = "1", "입원", "외래")
            txtWeibgu.Tag = Public_Main.jr.weibgu
            ' Text gets the looked-up name and Tag keeps the raw code, mirroring txtWeibgu.
            txtYuhyung.Text = CodeMyungSeek("유형", Public_Main.jr.yuhyung, False, "", False)
            txtYuhyung.Tag = Public_Main.jr.yuhyung

            ' Overrides the exact date set a few lines above, so the range starts on day 01 of the
            ' visit month.
            dtpSYmd.Value = Format(Val(Strings.Left(Public_Main.jr.ymd, 6) & "01"), "0000-00-00")
            dtpEYmd.Value = Format(Val(Strings.Left(Public_Main.jr.ymd, 6) & NalsuGaesan2(Strings.Left(Public_Main.jr.ymd, 4), Mid(Public_Main.jr.ymd, 5, 2))), "0000-00-00")
        End If

    End Sub


    Private Sub btnExit_Click(sender As Object, e As EventArgs) Handles btnExit.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Writes each grid row's checkbox and 산재구분 back to its own row, keyed by the id and date
    ''' captured in the row Tag at load time. Each row goes to the monthly table for its date, so a
    ''' range spanning months updates several tables.
    ''' </summary>
    Private Sub btnSave_Click(sender As Object, e As EventArgs) Handles btnSave.Click
        If Public_Main.jr.Chart = "" Then
            Msg("차트번호를 확인하세요!", MessageBoxButtons.OK, 1, "")
            Exit Sub
        End If

        ' The form stays disabled while the statements run one per row and is re-enabled before
        ' the confirmation message.
        Me.Enabled = False

        With sprSanHu.Sheets(0)
            Dim strTable As String = ""
            Dim rowCnt As Integer = .GetLastNonEmptyRow(FarPoint.Win.Spread.NonEmptyItemFlag.Data)
            Dim i As Integer = 0
            While i <= rowCnt
                Dim strSql As String = ""

                ' IljaLoad builds the Tag as eight values each followed by "|", so the split
                ' yields nine parts with an empty last one. Index 2 is the formatted date
                ' (yyyy-MM-dd) and index 7 is jr_auto.
                Dim SplitTag As String() = Split(.Rows(i).Tag, "|")
                ' Same prefix rule as IljaLoad: "jr" when jinsu is set or Setup4 is not "Y",
                ' otherwise "cjr". The suffix is yyyyMM, so a date of yyyy-MM-dd targets jryyyyMM
                ' or cjryyyyMM.
                If Public_Main.jinsu Or UCase(WSREC.Setup4) <> "Y" Then     '현 테이블인 경우
                    strTable = "jr" + Strings.Left(Replace(SplitTag(2), "-", ""), 6)
                Else    '이전 테이블인 경우
                    strTable = "cjr" + Strings.Left(Replace(SplitTag(2), "-", ""), 6)
                End If

                ' Only the leading digit of the display text is used; for example "2 정밀진단" gives
                ' "2". An empty cell gives "", which sorts below "1" and is stored as 0.
                Dim sjGubun As String = Strings.Left(.Cells(i, .Columns("산재구분").Index).Value & "", 1)
                strSql = " UPDATE " & strTable & " SET "
                ' An unchecked box is stored as 0 and a checked one as 9, matching the load rule
                ' where "9" means checked.
                strSql &= vbLf & " jr_sjhuhyu = '" & IIf(.Cells(i, .Columns("후유증상").Index).Value = False, 0, 9) & "', "
                ' These are string comparisons, so only "1", "2" and "3" survive; everything else
                ' becomes 0.
                strSql &= vbLf & " jr_sjgubun = '" & IIf(sjGubun < "1" Or sjGubun > "3", 0, sjGubun) & "' "
                strSql &= vbLf & " WHERE jr_auto = " & SplitTag(7) & " "
                strSql &= vbLf & " AND jr_ymd = '" & Replace(SplitTag(2), "-", "") & "' "

                ' The database path prefix is chosen by Hanbang here, while IljaLoad's
                ' table-existence check chooses it by the site's kSetup11.
                My_EXECUTE(DbConnection, strSql, If(Public_Main.Hanbang, WSREC.MisDir, WSREC.JinryoDir) & Public_Main.jr.Saup)

                i = i + 1
            End While
        End With

        Me.Enabled = True
        Msg("저장되었습니다.", MessageBoxButtons.OK, 1, "")
    End Sub

    ''' <summary>
    ''' Validates the chart and range, then reloads the grid. Both dates are fixed-width yyyyMMdd
    ''' strings, so string order matches date order.
    ''' </summary>
    Private Sub btnstart_Click(sender As Object, e As EventArgs) Handles btnStart.Click

        If Public_Main.jr.Chart = "" Then
            Msg("차트번호를 확인하세요!", MessageBoxButtons.OK, 1, "")
            Exit Sub
        End If

        Dim StartYMD As String = Format(dtpSYmd.Value, "yyyyMMdd")
        Dim EndYMD As String = Format(dtpEYmd.Value, "yyyyMMdd")

        If Trim(StartYMD) > Trim(EndYMD) Then
            Msg("시작일자가 종료일자보다 더 큽니다.!!", MessageBoxButtons.OK, 1, "")
            dtpEYmd.Focus()
            Exit Sub
        End If

        IljaLoad(StartYMD, EndYMD)
    End Sub

    ''' <summary>
    ''' Clears the grid, then walks one month at a time from Symd's month to Eymd's month. For each
    ''' monthly table that exists, it appends the matching rows. Rows arrive in chronological order,
    ''' because months are visited in order and each query sorts by day.
    ''' </summary>
    Sub IljaLoad(ByVal Symd As String, ByVal Eymd As String)
        Dim strSql As String
        Dim rs As DataTable
        Dim SearchYMD As String
        Dim Year As Integer
        Dim Mon As Integer
        Dim TWait As String
        Dim SYear As String

        Me.Enabled = False

        With sprSanHu.Sheets(0)
            ' Clears the cell data, then drops all rows so the appends below start at row 0.
            If .RowCount > 0 Then .ClearRange(0, 0, .RowCount, .ColumnCount, True)
            .RowCount = 0
        End With

        Dim Rcnt As Integer = 0


        SearchYMD = Symd
        Dim bun As String
        Dim jr_auto As Double
        Dim JinDate As String
        Dim jrHawho As String
        Dim sanjaeGubun As String
        Dim JinRoimSil As String

        ' Compares yyyyMM prefixes, so the month of Eymd is included whatever its day.
        While Strings.Left(SearchYMD, 6) <= Strings.Left(Eymd, 6)
            Year = CInt(Strings.Left(SearchYMD, 4))
            Mon = CInt(Mid(SearchYMD, 5, 2))

            If Public_Main.jinsu Or UCase(WSREC.Setup4) <> "Y" Then
                bun = "jr" + Strings.Left(SearchYMD, 6)
            Else
                bun = "cjr" + Strings.Left(SearchYMD, 6)
            End If
            ' A month whose table does not exist adds no rows, and the loop still advances.
            If TableManagement.Instance.Exists(If(PatientSetupRecords(Public_Main.jr.Saup).kSetup11 = "Y", WSREC.MisDir, WSREC.JinryoDir) & Public_Main.jr.Saup, bun) = True Then
                ' Day bounds per month are as follows. The first month starts at Symd's day and
                ' the last ends at Eymd's day. Other months run from 01 to NalsuGaesan2's value. A
                ' single-month range therefore uses Symd's day through Eymd's day.
                If Strings.Left(SearchYMD, 6) = Strings.Left(Symd, 6) Then
                    TWait = Mid(Symd, 7, 2)

                    If Strings.Left(SearchYMD, 6) = Strings.Left(Eymd, 6) Then
                        SYear = Mid(Eymd, 7, 2)
                    Else
                        SYear = NalsuGaesan2(Strings.Left(SearchYMD, 4), Mid(SearchYMD, 5, 2))
                    End If
                ElseIf Strings.Left(SearchYMD, 6) = Strings.Left(Eymd, 6) Then
                    TWait = "01"
                    SYear = Mid(Eymd, 7, 2)
                Else
                    TWait = "01"
                    SYear = NalsuGaesan2(Strings.Left(SearchYMD, 4), Mid(SearchYMD, 5, 2))
                End If

                ' Filters on the current patient's saup, weibgu, chart and yuhyung, and excludes
                ' rows whose jr_dc is '1'.
                strSql = " SELECT jr_auto, jr_sjhuhyu, jr_sjgubun, jr_jinchal, jr_ymd, jr_chojae, jr_time FROM " & bun & " "
                strSql &= vbLf & " WHERE jr_saup = '" & Public_Main.jr.Saup & "' "
                strSql &= vbLf & " AND jr_weibgu = '" & Public_Main.jr.weibgu & "' "
                strSql &= vbLf & " AND jr_chart = '" & Public_Main.jr.Chart & "' "
                strSql &= vbLf & " AND jr_yuhyung = '" & Public_Main.jr.yuhyung & "' "

                strSql += vbLf & " AND jr_dd >= '" & TWait & "' "
                strSql += vbLf & " AND jr_dd <= '" & SYear & "' "
                strSql += vbLf & " AND jr_dc <> '1' "
                strSql += vbLf & " ORDER BY jr_dd ASC, jr_jinchal ASC "

                rs = My_SELECT(DbConnection, strSql, If(Public_Main.HANBANG, WSREC.MisDir, WSREC.JinryoDir) & Public_Main.jr.saup)
                If rs.Rows.Count = 0 Then
                    rs = Nothing
                Else
                    With sprSanHu.Sheets(0)
                        For Each row As DataRow In rs.Rows
                            jr_auto = row("jr_auto")
                            JinDate = Trim(row("jr_ymd") & "")
                            jrHawho = row("jr_sjhuhyu")
                            sanjaeGubun = row("jr_sjgubun")
                            JinRoimSil = Trim(row("jr_jinchal") & "")
                            Dim JinRoimSilName As String = jinchalMyungSeek(JinRoimSil, JinDate, "")
                            Dim Chojae As String = Trim(row("jr_chojae") & "")
                            Dim jrTime As String = Trim(row("jr_time") & "")

                            ' Rcnt runs across all months, so rows from later months append after
                            ' earlier ones.
                            .RowCount = Rcnt + 1

                            ' A new checkbox type is made per row: checked shows the green
                            ' picture, and unchecked shows none.
                            Dim ct As New FarPoint.Win.Spread.CellType.CheckBoxCellType
                            ct.Picture.True = My.Resources.Green_checked
                            ct.Picture.False = Nothing

                            .Cells(Rcnt, .Columns("후유증상").Index).CellType = ct
                            ' Only a stored "9" (after trimming) displays as checked.
                            .Cells(Rcnt, .Columns("후유증상").Index).Value = IIf(Trim(jrHawho) = "9", True, False)
                            ' The Tag accumulates each displayed value followed by "|" in column
                            ' order. btnSave later reads positions 2 and 7 from it.
                            .Rows(Rcnt).Tag = .Cells(Rcnt, .Columns("후유증상").Index).Value & "|"

                            ' Shown as code, a space, then the looked-up name. Save reads back
                            ' only the first character.
                            .Cells(Rcnt, .Columns("산재구분").Index).Value = sanjaeGubun & Space(1) & CodeMyungSeek("산재", sanjaeGubun, False, "", False)
                            .Rows(Rcnt).Tag &= .Cells(Rcnt, .Columns("산재구분").Index).Value.ToString + "|"

                            .Cells(Rcnt, .Columns("진료일자").Index).Value = Format(Val(JinDate), "0000-00-00")
                            .Rows(Rcnt).Tag &= .Cells(Rcnt, .Columns("진료일자").Index).Value.ToString + "|"

                            .Cells(Rcnt, .Columns("진료실").Index).Value = JinRoimSil
                            .Rows(Rcnt).Tag &= .Cells(Rcnt, .Columns("진료실").Index).Value.ToString + "|"


                            .Cells(Rcnt, .Columns("진료실명칭").Index).Value = JinRoimSilName
                            .Rows(Rcnt).Tag &= .Cells(Rcnt, .Columns("진료실명칭").Index).Value.ToString + "|"

                            .Cells(Rcnt, .Columns("초재진").Index).Value = chojaeNameSeek(Public_Main.jr.weibgu, Chojae, Public_Main.jr.ymd)
                            .Rows(Rcnt).Tag &= .Cells(Rcnt, .Columns("초재진").Index).Value.ToString + "|"

                            .Cells(Rcnt, .Columns("진료시간").Index).Value = Format(Val(jrTime), "00:00")
                            .Rows(Rcnt).Tag &= .Cells(Rcnt, .Columns("진료시간").Index).Value.ToString + "|"

                            .Cells(Rcnt, .Columns("jrauto").Index).Value = jr_auto
                            .Rows(Rcnt).Tag &= .Cells(Rcnt, .Columns("jrauto").Index).Value.ToString + "|"

                            Rcnt = Rcnt + 1
                        Next
                    End With

                    rs = Nothing
                End If

            End If

            ' Moves to the next month, rolling month 12 to month 1 of the next year. The day is
            ' reset to 01, though only the yyyyMM part is compared.
            Mon = Mon + 1
            If Mon > 12 Then
                Year = Year + 1
                Mon = 1
            End If

            SearchYMD = Format(Year, "0000") & Format(Mon, "00") & "01"
        End While

        Me.Enabled = True
    End Sub

    ''' <summary>
    ''' Releases the form's resources once it has closed.
    ''' </summary>
    Private Sub frmSanhu_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        Me.Dispose()
    End Sub

    ''' <summary>
    ''' Applies the spread cursor, fills the fields, then loads the range FirstSetting placed in the
    ''' pickers. A form opened with a chart therefore shows that visit's whole month.
    ''' </summary>
    Private Sub frmSanhu_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        SpreadSetCursor(Me)

        FirstSetting()

        Dim StartYMD As String = Format(dtpSYmd.Value, "yyyyMMdd")
        Dim EndYMD As String = Format(dtpEYmd.Value, "yyyyMMdd")

        IljaLoad(StartYMD, EndYMD)
    End Sub

    '----------------------------------------------------------------------------------------
    ' Spread Cell을 클릭했을 때 Menubar를 보여주기 
    '----------------------------------------------------------------------------------------
    Private Sub sprSanHu_CellClick(sender As Object, e As FarPoint.Win.Spread.CellClickEventArgs) Handles sprSanHu.CellClick
        ' Header clicks and an empty grid do nothing.
        If e.ColumnHeader Then Exit Sub
        If sprSanHu.Sheets(0).GetLastNonEmptyRow(FarPoint.Win.Spread.NonEmptyItemFlag.Data) < 0 Then Exit Sub

        ' A left click on column 0 enables only the 후유증상 buttons, and on column 1 only the 산재구분
        ' buttons. A left click elsewhere leaves HuhyuAll and the button states as they were. Any
        ' other button enables everything and clears HuhyuAll.
        If e.Button = Windows.Forms.MouseButtons.Left Then

            Select Case e.Column
                Case 0
                    HuhyuAll = True
                    btnHuyu_1.Enabled = True
                    btnHuyu_2.Enabled = True
                    btnGubun_1.Enabled = False
                    btnGubun_2.Enabled = False
                    btnGubun_3.Enabled = False
                    btnGubun_4.Enabled = False
                Case 1
                    HuhyuAll = True
                    btnHuyu_1.Enabled = False
                    btnHuyu_2.Enabled = False
                    btnGubun_1.Enabled = True
                    btnGubun_2.Enabled = True
                    btnGubun_3.Enabled = True
                    btnGubun_4.Enabled = True
            End Select
        Else
            HuhyuAll = False
            btnHuyu_1.Enabled = True
            btnHuyu_2.Enabled = True
            btnGubun_1.Enabled = True
            btnGubun_2.Enabled = True
            btnGubun_3.Enabled = True
            btnGubun_4.Enabled = True
        End If

        MenuBar.SetContextMenuEx(sprSanHu, btnMenu)
    End Sub

    ''' <summary>
    ''' Shared by both buttons: a sender Tag of 0 checks the selected rows, and any other Tag
    ''' unchecks them.
    ''' </summary>
    Private Sub btnHuyu_1_Click(sender As Object, e As EventArgs) Handles btnHuyu_1.Click, btnHuyu_2.Click
        Dim Col As Integer = IIf(HuhyuAll = True, 0, 2)
        If sender.tag = 0 Then BlockSelected(True, Col) Else BlockSelected(False, Col)
    End Sub

    ''' <summary>
    ''' For rows 0 through the last row with data, sets column 0 when the sheet has a block
    ''' selection covering that row in the 후유증상 column or in Col. Rows outside the selection keep
    ''' their value, and nothing is saved until btnSave runs.
    ''' </summary>
    Private Sub BlockSelected(ByVal Selecting As Boolean, Optional ByVal Col As Integer = 0)
        With sprSanHu.Sheets(0)
            Dim nLastRow As Integer = .GetLastNonEmptyRow(FarPoint.Win.Spread.NonEmptyItemFlag.Data)

            Dim k = 0
            While k <= nLastRow
                If .IsBlockSelected = True And .SelectionCount > 0 Then
                    If .IsSelected(k, .Columns("후유증상").Index) OrElse .IsSelected(k, Col) Then
                        .Cells(k, 0).Value = Selecting    'k Row가 선택되었다면
                    End If
                End If
                k = k + 1
            End While
        End With
    End Sub

    ''' <summary>
    ''' The sender Tag carries the code to apply: 0 through 3.
    ''' </summary>
    Private Sub btnGubun_1_Click(sender As Object, e As EventArgs) Handles btnGubun_1.Click, btnGubun_2.Click, btnGubun_3.Click, btnGubun_4.Click
        Dim Col As Integer = IIf(HuhyuAll = True, 1, 2)
        GubunBlockSelected(sender.tag, Col)
    End Sub

    ''' <summary>
    ''' Writes column 1 for rows selected in the 산재구분 column or in Col. Code 0 clears the cell,
    ''' which saves as 0. Codes 1 to 3 write the code-and-name text whose first digit btnSave
    ''' stores, and any other code leaves the cell unchanged.
    ''' </summary>
    Private Sub GubunBlockSelected(ByVal sjGubun As Integer, Optional ByVal Col As Integer = 0)
        With sprSanHu.Sheets(0)
            Dim nLastRow As Integer = .GetLastNonEmptyRow(FarPoint.Win.Spread.NonEmptyItemFlag.Data)

            Dim k = 0
            While k <= nLastRow
                If .IsBlockSelected = True And .SelectionCount > 0 Then
                    If .IsSelected(k, .Columns("산재구분").Index) OrElse .IsSelected(k, Col) Then
                        Select Case sjGubun
                            Case 0
                                .Cells(k, 1).Value = ""
                            Case 1
                                .Cells(k, 1).Value = "1 특진"
                            Case 2
                                .Cells(k, 1).Value = "2 정밀진단"
                            Case 3
                                .Cells(k, 1).Value = "3 진폐"
                        End Select
                    End If
                End If
                k = k + 1
            End While
        End With
    End Sub
End Class
