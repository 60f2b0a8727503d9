' Two result grids are filled from the database: laboratory results into spr_GamsaResult and
' radiology results into spr_BangsaResult. Each routine first reads the order headers for a date
' range from one order table (gd03 or gd05). For every header it then reads the detail rows from a
' per-month table named "ch" plus the first six characters of the order date. Each detail row
' becomes one grid row, with the header fields repeated on it. The form member VisitType restricts
' both queries, and column merging makes repeated header cells display once.
Imports cspModCommon
Imports cspModCommon.modCommon
Imports MySql.Data.MySqlClient

Partial Public Class frmJiwonResultList
    Inherits DevComponents.DotNetBar.OfficeForm

    ''' <summary>
    ''' Clears spr_GamsaResult and refills it with one row per detail record of each matching gd03
    ''' order, then marks values flagged by abNormalCheck. Station is not read; only stationSql
    ''' narrows the ward codes.
    ''' </summary>
    Private Sub labResult(ByVal tJinchal As String, ByVal Station As String, ByVal Symd As String, ByVal Eymd As String, Optional ByVal stationSql As String = "")
        ' Holds the index of the grid row just appended, which is always the last row.
        Dim GovCount As Integer

        Dim govTable As String
        Dim gdYmd As String
        ' Receives the arrow mark from abNormalCheck; it is reset before each call so one row's
        ' mark never carries into the next.
        Dim abnormalMark As String

        Dim GovRs As DataTable = New DataTable
        Dim DiffRs As DataTable
        Dim sSql As String

        gdYmd = ""
        govTable = ""
        abnormalMark = ""

        sSql = ""
        sSql = sSql & vbLf & "SELECT gd_auto, gd_saup, gd_weibgu, gd_chart, gd_suname, gd_sex, gd_nai, gd_yuhyung, gd_jinchal, gd_ymd, gd_gubun, gd_bscode,gd_chamgo"
        ' The CASE has no ELSE, so any gd_yuhyung outside 04 to 09 yields NULL in the yuhyung
        ' column.
        sSql = sSql & vbLf & "     ,(case when gd_yuhyung = '04' then '보험'"
        sSql = sSql & vbLf & "            when gd_yuhyung = '05' then '의급'"
        sSql = sSql & vbLf & "            when gd_yuhyung = '06' then '일반'"
        sSql = sSql & vbLf & "            when gd_yuhyung = '07' then '자보'"
        sSql = sSql & vbLf & "            when gd_yuhyung = '08' then '산재'"
        sSql = sSql & vbLf & "            when gd_yuhyung = '09' then '100%'end) as yuhyung"
        ' IFNULL turns an unmatched doctor join into an empty name, so the grid never receives
        ' DBNull for doctor_myung.
        sSql = sSql & vbLf & "     , IFNULL(doctor_myung, '') AS doctor_myung "
        sSql = sSql & vbLf & "FROM gd03 "
        ' A doctor row joins only if it starts on or before Symd and either has no stop date or
        ' stops on or after Symd, so the name shown is the one valid on the range's first day,
        ' even for later orders.
        sSql = sSql & vbLf & "     LEFT OUTER JOIN doctor  on gd_jinchal = doctor_code AND (( doctor_jungji = '' AND doctor_ymd <= '" & MySqlHelper.EscapeString(Symd & "") & "' ) "
        sSql = sSql & vbLf & "                                                           OR ( doctor_jungji <> '' AND doctor_ymd <= '" & MySqlHelper.EscapeString(Symd & "") & "' AND doctor_jungji >= '" & MySqlHelper.EscapeString(Symd & "") & "' ))"
        ' VisitType is a form member outside these routines; it restricts every row to one
        ' gd_weibgu value.
        sSql = sSql & vbLf & "WHERE gd_weibgu = '" & MySqlHelper.EscapeString(VisitType & "") & "' "
        sSql = sSql & vbLf & "  AND gd_ymd >= '" & MySqlHelper.EscapeString(Symd & "") & "' "
        sSql = sSql & vbLf & "  AND gd_ymd <= '" & MySqlHelper.EscapeString(Eymd & "") & "' "
        ' The code "00" selects all consulting rooms; any other value filters on gd_jinchal.
        If Trim(tJinchal) <> "00" Then
            sSql = sSql & vbLf & "  AND gd_jinchal = '" & MySqlHelper.EscapeString(tJinchal & "") & "' "
        End If
        ' stationSql goes into IN ( ) as given, so it must already be a list of quoted values. It
        ' is compared with the first three characters of gd_bscode.
        If Trim(stationSql) <> "" Then
            sSql = sSql & vbLf & "  AND LEFT(gd_bscode, 3) IN ( " & stationSql & " ) "
        End If
        ' Rows whose gd_dc is '1' are left out of the result.
        sSql = sSql & vbLf & "  AND gd_dc <> '1' "
        ' Ordering by date, ward and chart puts rows of one order next to each other, which the
        ' column merges rely on.
        sSql = sSql & vbLf & "ORDER BY gd_ymd ASC, gd_bscode ASC, gd_chart ASC, gd_yuhyung ASC, gd_weibgu ASC, gd_jinchal ASC "

        GovRs = modCommon.My_SELECT(modCommon.DbConnection, sSql, modCommon.WSREC.DBDir)

        spr_GamsaResult.Sheets(0).RowCount = 0
        ' When no order matches, the sheet is left empty.
        If GovRs.Rows.Count > 0 Then
            With spr_GamsaResult.Sheets(0)
                'row count reset
                .RowCount = 0

                '--> merge 
                .SetColumnMerge(.Columns("처방일자").Index, FarPoint.Win.Spread.Model.MergePolicy.Always)
                ' Merges here are looked up by header name, so they survive column reordering, and
                ' they are set before any row is added.
                .SetColumnMerge(.Columns("병동").Index, FarPoint.Win.Spread.Model.MergePolicy.Always)
                .SetColumnMerge(.Columns("차트번호").Index, FarPoint.Win.Spread.Model.MergePolicy.Always)
                .SetColumnMerge(.Columns("유형").Index, FarPoint.Win.Spread.Model.MergePolicy.Always)
                .SetColumnMerge(.Columns("수진자").Index, FarPoint.Win.Spread.Model.MergePolicy.Always)
                .SetColumnMerge(.Columns("외입").Index, FarPoint.Win.Spread.Model.MergePolicy.Always)
                .SetColumnMerge(.Columns("진료실").Index, FarPoint.Win.Spread.Model.MergePolicy.Always)

                ' DoEvents lets the form repaint during a long fill, but it also lets other UI
                ' events run before the loop ends.
                For i As Integer = 0 To GovRs.Rows.Count - 1
                    Application.DoEvents()

                    '--> 해당 데이터가 있는 table 위치 찾아서 처리
                    gdYmd = GovRs.Rows(i)("gd_ymd")
                    ' The detail table is chosen per row from the order date. A gd_ymd in the form
                    ' YYYYMMDD gives the table chYYYYMM, so one range can span several tables.
                    govTable = "ch" & Mid(gdYmd, 1, 6)

                    ' The monthly table is passed to modCommon.TableExist before it is queried;
                    ' its return value is not used here.
                    modCommon.TableExist(modCommon.DbConnection, "support", modCommon.WSREC.DBDir, govTable, True)

                    sSql = ""

                    sSql = sSql & vbLf & "SELECT ch_auto, ch_dup1, ch_yscode, ch_myung, ch_mcodegubun, ch_chk, ch_submyung, ch_values, ch_jungsang, ch_subcode, ch_sutakchk, ch_username"
                    sSql = sSql & vbLf & "     , ch_savechk, ch_etc5, ch_acdate, ch_gumymd"
                    sSql = sSql & vbLf & "FROM " & govTable & " "
                    ' Detail rows are tied to the header by ch_gdauto and sorted by ch_dup1, so
                    ' they keep their entry order within one order.
                    sSql = sSql & vbLf & "WHERE ch_gdauto = '" & GovRs.Rows(i)("gd_auto") & "'"
                    sSql = sSql & vbLf & "ORDER BY ch_dup1  "

                    DiffRs = modCommon.My_SELECT(modCommon.DbConnection, sSql, modCommon.WSREC.DBDir)

                    With spr_GamsaResult.Sheets(0)
                        If DiffRs.Rows.Count > 0 Then
                            For j As Integer = 0 To DiffRs.Rows.Count - 1
                                Application.DoEvents()
                                ' Each detail row is appended at the end. GovCount then equals
                                ' RowCount minus one, the new row's index.
                                .AddRows(.RowCount, 1)
                                GovCount = .RowCount - 1

                                .Cells(GovCount, .Columns("처방일자").Index).Value = Dtrim(GovRs.Rows(i)("gd_ymd"))
                                .Cells(GovCount, .Columns("병동").Index).Value = Bstrim(GovRs.Rows(i)("gd_bscode"), 1)
                                .Cells(GovCount, .Columns("차트번호").Index).Value = GovRs.Rows(i)("gd_chart")
                                .Cells(GovCount, .Columns("유형").Index).Value = GovRs.Rows(i)("yuhyung")
                                .Cells(GovCount, .Columns("수진자").Index).Value = GovRs.Rows(i)("gd_suname")
                                .Cells(GovCount, .Columns("외입").Index).Value = GovRs.Rows(i)("gd_weibgu")
                                .Cells(GovCount, .Columns("진료실").Index).Value = GovRs.Rows(i)("doctor_myung")
                                .Cells(GovCount, .Columns("코드").Index).Value = DiffRs.Rows(j)("ch_yscode")
                                .Cells(GovCount, .Columns("명칭").Index).Value = DiffRs.Rows(j)("ch_myung")
                                ' The checkbox is ticked only when ch_chk is exactly "1".
                                .Cells(GovCount, .Columns("C").Index).Value = IIf(DiffRs.Rows(j)("ch_chk") = "1", True, False)
                                .Cells(GovCount, .Columns("검사명칭").Index).Value = DiffRs.Rows(j)("ch_submyung")
                                ' Only numeric results go through the normal-range check; text
                                ' results fall to the retest colouring below.
                                If IsNumeric(DiffRs.Rows(j)("ch_values")) = True Then
                                    abnormalMark = ""
                                    ' abNormalCheck gets sex, age as Val of gd_nai, the two codes
                                    ' and the value, and fills abnormalMark. A True return with
                                    ' "↑" turns the result red, and with "↓" turns it blue. Any
                                    ' other mark leaves the colour unchanged.
                                    If abNormalCheck(GovRs.Rows(i)("gd_sex"), Val(GovRs.Rows(i)("gd_nai")), DiffRs.Rows(j)("ch_yscode"), DiffRs.Rows(j)("ch_subcode"),
                                                     DiffRs.Rows(j)("ch_values"), abnormalMark) = True Then
                                        Select Case Trim(abnormalMark)
                                            Case "↑"
                                                .Cells(GovCount, .Columns("결과치").Index).ForeColor = Color.Red
                                            Case "↓"
                                                .Cells(GovCount, .Columns("결과치").Index).ForeColor = Color.Blue
                                        End Select
                                    End If
                                    ' The mark is written in front of the value. For example, "↑"
                                    ' and "12.5" show as "↑12.5", and an empty mark leaves the
                                    ' value as stored.
                                    .Cells(GovCount, .Columns("결과치").Index).Value = abnormalMark & DiffRs.Rows(j)("ch_values")
                                Else
                                    '위탁 & 재검사 컬러 처리
                                    If Trim(DiffRs.Rows(j)("ch_sutakchk")) <> "1" And Trim(DiffRs.Rows(j)("ch_savechk") & "") = "1" Then
                                        .Cells(GovCount, .Columns("결과치").Index).ForeColor = Color.Red
                                    End If
                                    .Cells(GovCount, .Columns("결과치").Index).Value = DiffRs.Rows(j)("ch_values")
                                End If
                                .Cells(GovCount, .Columns("단위").Index).Value = ""
                                .Cells(GovCount, .Columns("정상범위").Index).Value = DiffRs.Rows(j)("ch_jungsang")
                                ' The test date comes from ch_etc5 when it is filled. Otherwise it
                                ' comes from the first eight characters of ch_acdate.
                                If DiffRs.Rows(j)("ch_etc5") = "" Then
                                    .Cells(GovCount, .Columns("검사일자").Index).Value = Dtrim(Mid(DiffRs.Rows(j)("ch_acdate"), 1, 8))
                                Else
                                    .Cells(GovCount, .Columns("검사일자").Index).Value = Dtrim(DiffRs.Rows(j)("ch_etc5"))
                                End If
                                .Cells(GovCount, .Columns("검체").Index).Value = ""
                                .Cells(GovCount, .Columns("검사코드").Index).Value = DiffRs.Rows(j)("ch_subcode")
                                ' Outsourced rows are labelled only when ch_sutakchk is "1";
                                ' otherwise the cell stays empty.
                                If Trim(DiffRs.Rows(j)("ch_sutakchk")) = "1" Then
                                    .Cells(GovCount, .Columns("위탁").Index).Value = "위탁"
                                End If
                                .Cells(GovCount, .Columns("USER").Index).Value = DiffRs.Rows(j)("ch_username")
                                .Cells(GovCount, .Columns("검사담당").Index).Value = ""
                                .Cells(GovCount, .Columns("equipno").Index).Value = ""
                                .Cells(GovCount, .Columns("gdauto").Index).Value = GovRs.Rows(i)("gd_auto")
                                .Cells(GovCount, .Columns("laauto").Index).Value = ""
                                .Cells(GovCount, .Columns("lachk").Index).Value = ""

                                ' Columns 7 to 19 are recoloured by fixed index for M, J and G
                                ' rows. If 결과치 lies in that span, its red or blue from above is
                                ' overwritten. Any other code keeps the earlier colours.
                                Select Case UCase(DiffRs.Rows(j)("ch_mcodegubun"))
                                    Case "M"
                                        .Cells(GovCount, 7, GovCount, 19).ForeColor = Color.Red
                                    Case "J"
                                        .Cells(GovCount, 7, GovCount, 19).ForeColor = Color.Blue
                                    Case "G"
                                        .Cells(GovCount, 7, GovCount, 19).ForeColor = Color.Black
                                End Select
                            Next
                        End If

                    End With
                    ' Dropping the reference lets the detail table of each order be released
                    ' before the next query.
                    DiffRs = Nothing
                Next
            End With
        End If

        GovRs = Nothing
    End Sub

    ''' <summary>
    ''' Fills spr_BangsaResult the same way from gd05, but writes cells by fixed column index and
    ''' sets the merges only after all rows are in. Station is not read here either.
    ''' </summary>
    Private Sub xrayResult(ByVal tJinchal As String, ByVal Station As String, ByVal Symd As String, ByVal Eymd As String, Optional ByVal stationSql As String = "")
        Dim GovCount As Integer

        Dim govTable As String
        Dim gdYmd As String

        Dim GovRs As DataTable = New DataTable
        Dim DiffRs As DataTable
        Dim sSql As String

        gdYmd = ""
        govTable = ""

        sSql = ""
        ' The query matches the lab one except for the gd05 table and the extra gd_sebugubun
        ' column, so filter changes must be made in both.
        sSql = sSql & vbLf & "SELECT gd_auto, gd_saup, gd_weibgu, gd_chart, gd_suname, gd_sex, gd_nai, gd_yuhyung, gd_jinchal, gd_ymd, gd_gubun, gd_sebugubun, gd_bscode,gd_chamgo"
        sSql = sSql & vbLf & "     ,(case when gd_yuhyung = '04' then '보험'"
        sSql = sSql & vbLf & "            when gd_yuhyung = '05' then '의급'"
        sSql = sSql & vbLf & "            when gd_yuhyung = '06' then '일반'"
        sSql = sSql & vbLf & "            when gd_yuhyung = '07' then '자보'"
        sSql = sSql & vbLf & "            when gd_yuhyung = '08' then '산재'"
        sSql = sSql & vbLf & "            when gd_yuhyung = '09' then '100%'end) as yuhyung"
        sSql = sSql & vbLf & "     , IFNULL(doctor_myung, '') AS doctor_myung "
        sSql = sSql & vbLf & "FROM gd05"
        sSql = sSql & vbLf & "     LEFT OUTER JOIN doctor  on gd_jinchal = doctor_code AND (( doctor_jungji = '' AND doctor_ymd <= '" & MySqlHelper.EscapeString(Symd & "") & "' ) "
        sSql = sSql & vbLf & "                                                           OR ( doctor_jungji <> '' AND doctor_ymd <= '" & MySqlHelper.EscapeString(Symd & "") & "' AND doctor_jungji >= '" & MySqlHelper.EscapeString(Symd & "") & "' ))"
        sSql = sSql & vbLf & "WHERE gd_weibgu = '" & MySqlHelper.EscapeString(VisitType & "") & "' "
        sSql = sSql & vbLf & "  AND gd_ymd >= '" & MySqlHelper.EscapeString(Symd & "") & "' "
        sSql = sSql & vbLf & "  AND gd_ymd <= '" & MySqlHelper.EscapeString(Eymd & "") & "' "
        If Trim(tJinchal) <> "00" Then
            sSql = sSql & vbLf & "  AND gd_jinchal = '" & MySqlHelper.EscapeString(tJinchal & "") & "' "
        End If
        If Trim(stationSql) <> "" Then
            sSql = sSql & vbLf & "  AND LEFT(gd_bscode, 3) IN ( " & stationSql & " ) "
        End If
        sSql = sSql & vbLf & "  AND gd_dc <> '1' "
        sSql = sSql & vbLf & "ORDER BY gd_ymd ASC, gd_bscode ASC, gd_chart ASC, gd_yuhyung ASC, gd_weibgu ASC, gd_jinchal ASC "

        GovRs = modCommon.My_SELECT(modCommon.DbConnection, sSql, modCommon.WSREC.DBDir)

        'row count reset
        spr_BangsaResult.Sheets(0).RowCount = 0
        ' Unlike the lab fill, this loop does not call DoEvents, so the form does not repaint
        ' until the fill ends.
        If GovRs.Rows.Count > 0 Then

            For i As Integer = 0 To GovRs.Rows.Count - 1

                '--> 해당 데이터가 있는 table 위치 찾아서 처리
                gdYmd = GovRs.Rows(i)("gd_ymd")
                ' The same monthly table rule applies: "ch" plus the first six characters of
                ' gd_ymd.
                govTable = "ch" & Mid(gdYmd, 1, 6)

                modCommon.TableExist(modCommon.DbConnection, "support", modCommon.WSREC.DBDir, govTable, True)

                sSql = ""

                sSql = sSql & vbLf & "SELECT ch_auto, ch_dup1, ch_yscode, ch_myung, ch_chk, ch_savechk, ch_gumymd, ch_ilto, ch_Chongto, ch_username, ch_submyung, ch_mcodegubun"
                sSql = sSql & vbLf & "FROM " & govTable & " "
                sSql = sSql & vbLf & "WHERE ch_gdauto = '" & GovRs.Rows(i)("gd_auto") & "'"
                sSql = sSql & vbLf & "ORDER BY ch_dup1 ASC "

                DiffRs = modCommon.My_SELECT(modCommon.DbConnection, sSql, modCommon.WSREC.DBDir)

                If DiffRs.Rows.Count > 0 Then
                    For j As Integer = 0 To DiffRs.Rows.Count - 1
                        ' The row is appended at the end, and GovCount becomes its index.
                        spr_BangsaResult.Sheets(0).AddRows(spr_BangsaResult.Sheets(0).RowCount, 1)
                        GovCount = spr_BangsaResult.Sheets(0).RowCount - 1

                        ' Columns 0 to 6 repeat the order header on every detail row; the merges
                        ' at the end collapse them visually.
                        spr_BangsaResult.Sheets(0).Cells(GovCount, 0).Value = Dtrim(GovRs.Rows(i)("gd_ymd"))
                        spr_BangsaResult.Sheets(0).Cells(GovCount, 1).Value = Bstrim(GovRs.Rows(i)("gd_bscode"), 1)
                        spr_BangsaResult.Sheets(0).Cells(GovCount, 2).Value = GovRs.Rows(i)("gd_chart")
                        spr_BangsaResult.Sheets(0).Cells(GovCount, 3).Value = GovRs.Rows(i)("yuhyung")
                        spr_BangsaResult.Sheets(0).Cells(GovCount, 4).Value = GovRs.Rows(i)("gd_suname")
                        spr_BangsaResult.Sheets(0).Cells(GovCount, 5).Value = GovRs.Rows(i)("gd_weibgu")
                        spr_BangsaResult.Sheets(0).Cells(GovCount, 6).Value = GovRs.Rows(i)("doctor_myung")
                        spr_BangsaResult.Sheets(0).Cells(GovCount, 7).Value = Dtrim(DiffRs.Rows(j)("ch_gumymd"))
                        ' Both checkbox columns are True only for a trimmed "1" and False for
                        ' anything else.
                        If Trim(DiffRs.Rows(j)("ch_chk")) = "1" Then
                            spr_BangsaResult.Sheets(0).Cells(GovCount, 8).Value = True
                        Else
                            spr_BangsaResult.Sheets(0).Cells(GovCount, 8).Value = False
                        End If
                        If Trim(DiffRs.Rows(j)("ch_savechk")) = "1" Then
                            spr_BangsaResult.Sheets(0).Cells(GovCount, 9).Value = True
                        Else
                            spr_BangsaResult.Sheets(0).Cells(GovCount, 9).Value = False
                        End If
                        spr_BangsaResult.Sheets(0).Cells(GovCount, 10).Value = DiffRs.Rows(j)("ch_yscode")
                        spr_BangsaResult.Sheets(0).Cells(GovCount, 11).Value = DiffRs.Rows(j)("ch_myung")

                        ' The & "" turns DBNull into an empty string before the test. A value like
                        ' "2.5" is stored as the single 2.5, and anything non-numeric is stored as
                        ' 1.
                        If IsNumeric(Trim(DiffRs.Rows(j)("ch_ilto") & "")) Then
                            spr_BangsaResult.Sheets(0).Cells(GovCount, 12).Value = CSng(DiffRs.Rows(j)("ch_ilto"))
                        Else
                            spr_BangsaResult.Sheets(0).Cells(GovCount, 12).Value = 1
                        End If
                        If IsNumeric(Trim(DiffRs.Rows(j)("ch_Chongto") & "")) Then
                            ' CLng rounds half to even, so a total of "2.5" shows as 2, while
                            ' non-numeric or empty input becomes 1.
                            spr_BangsaResult.Sheets(0).Cells(GovCount, 13).Value = CLng(DiffRs.Rows(j)("ch_Chongto"))
                        Else
                            spr_BangsaResult.Sheets(0).Cells(GovCount, 13).Value = 1
                        End If
                        ' A reading number is shown only when ch_submyung is numeric and exactly
                        ' ten characters, for example "0123456789". Otherwise column 14 stays
                        ' empty.
                        If IsNumeric(DiffRs.Rows(j)("ch_submyung")) = True And Len(DiffRs.Rows(j)("ch_submyung")) = 10 Then
                            spr_BangsaResult.Sheets(0).Cells(GovCount, 14).Value = "판독완료(연번호 :" & DiffRs.Rows(j)("ch_submyung") & ")"
                        End If
                        spr_BangsaResult.Sheets(0).Cells(GovCount, 15).Value = DiffRs.Rows(j)("ch_username")
                        Select Case UCase(DiffRs.Rows(j)("ch_mcodegubun"))
                            Case "M"
                                ' The colour span here is columns 7 to 15, the detail part of this
                                ' grid. Other codes leave the default colour.
                                spr_BangsaResult.Sheets(0).Cells(GovCount, 7, GovCount, 15).ForeColor = Color.Red
                            Case "J"
                                spr_BangsaResult.Sheets(0).Cells(GovCount, 7, GovCount, 15).ForeColor = Color.Blue
                            Case "G"
                                spr_BangsaResult.Sheets(0).Cells(GovCount, 7, GovCount, 15).ForeColor = Color.Black
                        End Select

                    Next
                End If

                ' The detail table reference is cleared per order, as in the lab fill.
                DiffRs = Nothing
            Next
        End If

        ' The header table is released before the merges are applied to the filled sheet.
        GovRs = Nothing
        ' The merges are set after the fill and by index, so columns 0 to 6 must stay the order
        ' columns. Equal cells of neighbouring rows merge.
        spr_BangsaResult.Sheets(0).SetColumnMerge(0, FarPoint.Win.Spread.Model.MergePolicy.Always)
        spr_BangsaResult.Sheets(0).SetColumnMerge(1, FarPoint.Win.Spread.Model.MergePolicy.Always)
        spr_BangsaResult.Sheets(0).SetColumnMerge(2, FarPoint.Win.Spread.Model.MergePolicy.Always)
        spr_BangsaResult.Sheets(0).SetColumnMerge(3, FarPoint.Win.Spread.Model.MergePolicy.Always)
        spr_BangsaResult.Sheets(0).SetColumnMerge(4, FarPoint.Win.Spread.Model.MergePolicy.Always)
        spr_BangsaResult.Sheets(0).SetColumnMerge(5, FarPoint.Win.Spread.Model.MergePolicy.Always)
        spr_BangsaResult.Sheets(0).SetColumnMerge(6, FarPoint.Win.Spread.Model.MergePolicy.Always)
    End Sub

End Class
