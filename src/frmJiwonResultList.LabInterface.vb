' Fills the lab result grid by reading orders for a date range, then reading each order's items
' and result values from tables named after the order's month. Each order yields one grid row per
' item/result pair, and the patient columns are merged so an order's shared details show once. For
' each numeric result marked with la_chk "1", abNormalCheck compares the value with the kgs
' reference range for the patient's age and sex. The returned arrow picks the text colour.
' LabBaseNameSeek turns sample codes into names, and SqlText escapes values placed inside quoted
' SQL literals.
Imports cspModCommon.modCommon
Imports MySql.Data.MySqlClient

Partial Public Class frmJiwonResultList
    Inherits DevComponents.DotNetBar.OfficeForm

    ''' <summary>
    ''' Two queries run per order (items, then one sample name lookup per result), so the time taken
    ''' grows with the result count. tJinchal "00" selects every doctor code, and stationSql, when
    ''' not blank, limits the rows to the listed ward prefixes.
    ''' </summary>
    Private Sub labInterface(tJinchal As String, Station As String, Symd As String, Eymd As String, Optional stationSql As String = "")
        Dim MySql As String
        Dim ds As New DataTable
        Dim ChartDataTable As DataTable
        Dim i As Integer
        Dim TrowPoint As Integer
        Dim commonName As String = ""
        Dim ChartName As String = ""
        Dim Nvalue As String = ""
        Dim AbNormalSign As String = ""
        Dim strTRow As String = ""
        Dim xCRow As Integer

        MySql = ""
        MySql = MySql & ControlChars.Lf & "SELECT gd_auto, gd_saup, gd_weibgu, gd_chart, gd_suname, gd_sex, gd_nai, gd_yuhyung, gd_jinchal, gd_ymd, gd_gubun, gd_sebugubun, gd_bscode,gd_chamgo"
        ' The CASE maps type codes 04–09 to labels; any other code gives NULL in yuhyung.
        MySql = MySql & ControlChars.Lf & "     ,(case when gd_yuhyung = '04' then '보험'"                                     '//2020-07-24 보험추가
        MySql = MySql & ControlChars.Lf & "            when gd_yuhyung = '05' then '의급'"                                        '//2020-07-24 의급추가
        MySql = MySql & ControlChars.Lf & "            when gd_yuhyung = '06' then '일반'"
        MySql = MySql & ControlChars.Lf & "            when gd_yuhyung = '07' then '자보'"
        MySql = MySql & ControlChars.Lf & "            when gd_yuhyung = '08' then '산재'"
        MySql = MySql & ControlChars.Lf & "            when gd_yuhyung = '09' then '100%'end) as yuhyung"
        MySql = MySql & ControlChars.Lf & "     , IFNULL(doctor_myung, '') AS doctor_myung "
        MySql = MySql & ControlChars.Lf & "FROM gd03 "
        ' Only doctor rows valid on the start date Symd join. Either there is no stop date and the
        ' row started on or before Symd, or Symd falls between its start and stop dates. Orders
        ' with no such doctor still appear, with an empty doctor_myung.
        MySql = MySql & ControlChars.Lf & "     LEFT OUTER JOIN doctor  on gd_jinchal = doctor_code AND (( doctor_jungji = '' AND doctor_ymd <= '" & SqlText(Symd) & "' ) "
        MySql = MySql & ControlChars.Lf & "                                                           OR ( doctor_jungji <> '' AND doctor_ymd <= '" & SqlText(Symd) & "' AND doctor_jungji >= '" & SqlText(Symd) & "' ))"
        MySql = MySql & ControlChars.Lf & "WHERE gd_weibgu = '" & SqlText(VisitType) & "' "
        MySql = MySql & ControlChars.Lf & "  AND gd_ymd >= '" & SqlText(Symd) & "' "
        MySql = MySql & ControlChars.Lf & "  AND gd_ymd <= '" & SqlText(Eymd) & "' "
        If Trim(tJinchal) <> "00" Then
            MySql = MySql & ControlChars.Lf & "  AND gd_jinchal = '" & SqlText(tJinchal) & "' "
        End If
        If Trim(stationSql) <> "" Then
            ' stationSql is placed into the IN list exactly as passed, so the caller must supply
            ' comma-separated quoted values. They are matched against the first three characters
            ' of gd_bscode.
            MySql = MySql & ControlChars.Lf & "  AND LEFT(gd_bscode, 3) IN ( " & stationSql & " ) "
        End If
        ' Rows with gd_dc = '1' are excluded.
        MySql = MySql & ControlChars.Lf & "  AND gd_dc <> '1' "
        '2021-01-12 퇴사자 삭제된것도 표시
        MySql = MySql & ControlChars.Lf & "ORDER BY gd_ymd ASC, gd_bscode ASC, gd_chart ASC, gd_yuhyung ASC, gd_weibgu ASC, gd_jinchal ASC "
        ds = My_SELECT(DbConnection, MySql, WSREC.DBDir)
        ' The row count is reset before the empty check, so a new search always clears the
        ' previous results.
        spr_GamsaResult.Sheets(0).RowCount = 0
        ' When no order matches, the sheet is left empty.
        If ds.Rows.Count > 0 Then
            With spr_GamsaResult.Sheets(0)
                .RowCount = 0
                ' Merging these seven order-level columns makes the repeated patient details show
                ' once across all rows of one order. The item and result columns stay unmerged.
                .SetColumnMerge(.Columns("처방일자").Index, FarPoint.Win.Spread.Model.MergePolicy.Always)
                .SetColumnMerge(.Columns("병동").Index, FarPoint.Win.Spread.Model.MergePolicy.Always)
                .SetColumnMerge(.Columns("차트번호").Index, FarPoint.Win.Spread.Model.MergePolicy.Always)
                .SetColumnMerge(.Columns("유형").Index, FarPoint.Win.Spread.Model.MergePolicy.Always)
                .SetColumnMerge(.Columns("수진자").Index, FarPoint.Win.Spread.Model.MergePolicy.Always)
                .SetColumnMerge(.Columns("외입").Index, FarPoint.Win.Spread.Model.MergePolicy.Always)
                .SetColumnMerge(.Columns("진료실").Index, FarPoint.Win.Spread.Model.MergePolicy.Always)
                For i = 0 To ds.Rows.Count - 1
                    ' DoEvents keeps the form responsive during long loads, but it also lets other
                    ' UI events run while the sheet is half filled.
                    Application.DoEvents()
                    strTRow = CType(ds.Rows(i)("gd_ymd"), String)
                    ' The month suffix comes from the first six characters of gd_ymd. For example,
                    ' "20240315" gives ch202403 for items and la202403 for results.
                    commonName = "ch" & Mid(strTRow, 1, 6)
                    ChartName = "la" & Mid(strTRow, 1, 6)
                    ' TableCreate is called for both month tables before they are joined, once per
                    ' order row.
                    TableCreate(DbConnection, "support", WSREC.DBDir, commonName)
                    TableCreate(DbConnection, "support", WSREC.DBDir, ChartName)
                    MySql = ""
                    MySql = MySql & ControlChars.Lf & "SELECT ch_auto, ch_dup1, ch_yscode, ch_myung, ch_mcodegubun"
                    ' The LEFT JOIN keeps items that have no result yet. IFNULL turns their result
                    ' fields into "" (la_auto into 0), so the later Trim and IsNumeric checks
                    ' never see DBNull.
                    MySql = MySql & ControlChars.Lf & "     , IFNULL(la_auto, 0) AS la_auto, IFNULL(la_chk, '') AS la_chk, IFNULL(la_subcode, '') AS la_subcode, IFNULL(la_submyung , '') AS la_submyung"
                    MySql = MySql & ControlChars.Lf & "     , IFNULL(la_values, '') AS la_values, IFNULL(la_abnormal, '') AS la_abnormal, IFNULL(la_danwi, '') AS la_danwi, IFNULL(la_jungsang, '') AS la_jungsang"
                    MySql = MySql & ControlChars.Lf & "     , IFNULL(la_opdate, '') AS la_opdate, IFNULL(la_finishymd, '') AS la_finishymd, IFNULL(la_username, '') AS la_username, IFNULL(la_etc2, '') AS la_etc2"
                    MySql = MySql & ControlChars.Lf & "     , IFNULL(la_etc3, '') AS la_etc3, IFNULL(la_equipno, '') AS la_equipno, IFNULL(la_sampletype, '') AS la_sampletype"
                    MySql = MySql & ControlChars.Lf & "FROM " & commonName & " "
                    MySql = MySql & ControlChars.Lf & "    LEFT OUTER JOIN " & ChartName & " on  ch_auto = la_chauto "
                    MySql = MySql & ControlChars.Lf & "WHERE ch_gdauto = '" & ds.Rows(i)("gd_auto") & "'"
                    ' Rows are ordered by item sequence and then result sequence, so the grid
                    ' follows the order's item order.
                    MySql = MySql & ControlChars.Lf & "ORDER BY ch_dup1,la_dup ASC "
                    ChartDataTable = My_SELECT(DbConnection, MySql, WSREC.DBDir)

                    With spr_GamsaResult.Sheets(0)
                        If ChartDataTable.Rows.Count > 0 Then
                            ' One row is added before the loop, and further rows are added only
                            ' between results. An order with N item/result rows therefore takes
                            ' exactly N grid rows and leaves no trailing blank. An order with no
                            ' items adds nothing.
                            spr_GamsaResult.Sheets(0).AddRows(spr_GamsaResult.Sheets(0).RowCount, 1)
                            xCRow = spr_GamsaResult.Sheets(0).RowCount - 1
                            For TrowPoint = 0 To ChartDataTable.Rows.Count - 1
                                Application.DoEvents()
                                Nvalue = ""
                                ' Only rows marked la_chk "1" with a numeric value are
                                ' range-checked. Others keep Nvalue "", so a stale AbNormalSign
                                ' from an earlier row is never shown.
                                If Trim(ChartDataTable.Rows(TrowPoint)("la_chk")) = "1" And IsNumeric(ChartDataTable.Rows(TrowPoint)("la_values")) Then
                                    AbNormalSign = ""
                                    ' The sign is cleared and then filled ByRef. A True result
                                    ' with no sign means the row was flagged only by its stored
                                    ' la_abnormal value.
                                    If abNormalCheck(ds.Rows(i)("gd_sex"), Val(ds.Rows(i)("gd_nai")), ChartDataTable.Rows(TrowPoint)("ch_yscode"), ChartDataTable.Rows(TrowPoint)("la_subcode"), ChartDataTable.Rows(TrowPoint)("la_values"), AbNormalSign, ChartDataTable.Rows(TrowPoint)("la_abnormal")) = True Then
                                        Nvalue = "1"
                                    End If
                                End If

                                .Cells(xCRow, .Columns("처방일자").Index).Value = Dtrim(ds.Rows(i)("gd_ymd"))
                                .Cells(xCRow, .Columns("병동").Index).Value = ds.Rows(i)("gd_bscode")
                                .Cells(xCRow, .Columns("차트번호").Index).Value = ds.Rows(i)("gd_chart")
                                .Cells(xCRow, .Columns("유형").Index).Value = ds.Rows(i)("yuhyung") '유형
                                .Cells(xCRow, .Columns("수진자").Index).Value = ds.Rows(i)("gd_suname")
                                .Cells(xCRow, .Columns("외입").Index).Value = ds.Rows(i)("gd_weibgu")
                                .Cells(xCRow, .Columns("진료실").Index).Value = ds.Rows(i)("doctor_myung")
                                .Cells(xCRow, .Columns("코드").Index).Value = ChartDataTable.Rows(TrowPoint)("ch_yscode")
                                .Cells(xCRow, .Columns("명칭").Index).Value = ChartDataTable.Rows(TrowPoint)("ch_myung")
                                ' The checkbox column is True only when la_chk is exactly "1"
                                ' after trimming.
                                .Cells(xCRow, .Columns("C").Index).Value = IIf(Trim(ChartDataTable.Rows(TrowPoint)("la_chk")) = "1", True, False) '//2020-04-27
                                .Cells(xCRow, .Columns("검사명칭").Index).Value = ChartDataTable.Rows(TrowPoint)("la_submyung")
                                If Trim(Nvalue) = "1" Then
                                    ' A high value shows red, a low value shows blue, and a flag
                                    ' with no sign also shows red. The sign is then put in front
                                    ' of the value, so 12 above the range is shown as "↑12".
                                    Select Case Trim(AbNormalSign)
                                        Case "↑"
                                            .Cells(xCRow, .Columns("결과치").Index).ForeColor = Color.Red
                                        Case "↓"
                                            .Cells(xCRow, .Columns("결과치").Index).ForeColor = Color.Blue
                                        Case Else
                                            .Cells(xCRow, .Columns("결과치").Index).ForeColor = Color.Red
                                    End Select
                                    .Cells(xCRow, .Columns("결과치").Index).Value = AbNormalSign & ChartDataTable.Rows(TrowPoint)("la_values")
                                Else
                                    .Cells(xCRow, .Columns("결과치").Index).Value = ChartDataTable.Rows(TrowPoint)("la_values")
                                End If
                                .Cells(xCRow, .Columns("단위").Index).Value = ChartDataTable.Rows(TrowPoint)("la_danwi")
                                .Cells(xCRow, .Columns("정상범위").Index).Value = ChartDataTable.Rows(TrowPoint)("la_jungsang")
                                ' la_opdate is preferred, cut to its first eight characters.
                                ' la_finishymd is used only when la_opdate is blank.
                                If Trim(ChartDataTable.Rows(TrowPoint)("la_opdate")) = "" Then
                                    .Cells(xCRow, .Columns("검사일자").Index).Value = Dtrim(ChartDataTable.Rows(TrowPoint)("la_finishymd"))
                                Else
                                    .Cells(xCRow, .Columns("검사일자").Index).Value = Dtrim(Strings.Left(CStr(ChartDataTable.Rows(TrowPoint)("la_opdate")), 8))
                                End If
                                ' Sample names are looked up in labbase under index "B", one query
                                ' per result row.
                                .Cells(xCRow, .Columns("검체").Index).Value = LabBaseNameSeek("B", ChartDataTable.Rows(TrowPoint)("la_sampletype"))
                                .Cells(xCRow, .Columns("검사코드").Index).Value = ChartDataTable.Rows(TrowPoint)("la_subcode")
                                If Trim(ChartDataTable.Rows(TrowPoint)("la_etc2")) = "1" Then
                                    .Cells(xCRow, .Columns("위탁").Index).Value = "위탁"       '//2017-01-05
                                End If
                                .Cells(xCRow, .Columns("USER").Index).Value = ChartDataTable.Rows(TrowPoint)("la_username")
                                .Cells(xCRow, .Columns("검사담당").Index).Value = ChartDataTable.Rows(TrowPoint)("la_etc3") '//2017-01-05
                                .Cells(xCRow, .Columns("equipno").Index).Value = ChartDataTable.Rows(TrowPoint)("la_equipno")
                                ' These columns carry the order key, the result key and the check
                                ' flag for each grid row.
                                .Cells(xCRow, .Columns("gdauto").Index).Value = ds.Rows(i)("gd_auto")
                                .Cells(xCRow, .Columns("laauto").Index).Value = ChartDataTable.Rows(TrowPoint)("la_auto")
                                .Cells(xCRow, .Columns("lachk").Index).Value = ChartDataTable.Rows(TrowPoint)("la_chk")
                                ' A new row is added only if more results follow for this order.
                                If TrowPoint < ChartDataTable.Rows.Count - 1 Then
                                    .AddRows(.RowCount, 1)
                                    xCRow = .RowCount - 1
                                End If
                            Next
                        End If
                    End With
                    ChartDataTable = Nothing
                Next

            End With
        End If
        ds = Nothing
    End Sub

    ''' <summary>
    ''' Returns True when the value falls outside the kgs range for the patient, or when tabNormal
    ''' is "1". oSign is set to "↑" or "↓" only when the range itself decides. Values must be
    ''' numeric, because CDbl is applied to it directly.
    ''' </summary>
    Private Function abNormalCheck(Sex As String, Nai As String, ysCode As String, subCode As String, Values As String, Optional ByRef oSign As String = "", Optional tabNormal As String = "") As Boolean
        Dim ds As New DataTable
        Dim MySql As String
        Dim mMalehigh As String = ""
        Dim mMalelow As String = ""
        Dim mFemalehigh As String = ""
        Dim mFemalelow As String = ""
        Dim mChildhigh As String = ""
        Dim mChildlow As String = ""

        mMalehigh = ""
        mMalelow = ""
        mFemalehigh = ""
        mFemalelow = ""
        mChildhigh = ""
        mChildlow = ""

        MySql = ""
        MySql = MySql & vbLf & "SELECT * FROM kgs "
        MySql = MySql & vbLf & "WHERE gs_code = '" & SqlText(ysCode) & "' "
        MySql = MySql & vbLf & "  AND gs_subcode = '" & SqlText(subCode) & "' "
        ds = My_SELECT(DbConnection, MySql, WSREC.DBDir)
        ' Only the first matching kgs row is used. With no row, every bound stays "", both limits
        ' become 0, and only tabNormal can return True.
        If ds.Rows.Count > 0 Then
            mMalehigh = Trim(ds.Rows(0)("gs_malehigh") & "")
            mMalelow = Trim(ds.Rows(0)("gs_malelow") & "")
            mFemalehigh = Trim(ds.Rows(0)("gs_femalehigh") & "")
            mFemalelow = Trim(ds.Rows(0)("gs_femalelow") & "")
            mChildhigh = Trim(ds.Rows(0)("gs_childhigh") & "")
            mChildlow = Trim(ds.Rows(0)("gs_childlow") & "")
        End If
        ds = Nothing

        Dim THigh As Double
        Dim TLow As Double
        '소아정상치는 따로 셋업한다.
        If CInt(Nai) < 8 Then
            THigh = 0
            If IsNumeric(mChildhigh) Then
                THigh = CDbl(mChildhigh)
            End If
            TLow = 0
            If IsNumeric(mChildlow) Then
                TLow = CDbl(mChildlow)
            End If
        Else
            If Trim(Sex) = "M" Then
                THigh = 0
                If IsNumeric(mMalehigh) Then
                    THigh = CDbl(mMalehigh)
                End If
                TLow = 0
                If IsNumeric(mMalelow) Then
                    TLow = CDbl(mMalelow)
                End If
            Else
                THigh = 0
                If IsNumeric(mFemalehigh) Then
                    THigh = CDbl(mFemalehigh)
                End If
                TLow = 0
                If IsNumeric(mFemalelow) Then
                    TLow = CDbl(mFemalelow)
                End If
            End If
        End If

        ' Both limits at 0 means there is no range, so no check is made. A high limit of 0 means
        ' there is no upper limit. For example, with high 10 and low 3, a value of 12 gives "↑"
        ' and True, 2 gives "↓" and True, and 5 falls through to the tabNormal test.
        If Not (THigh = 0 And TLow = 0) And ((THigh <> 0 And CDbl(Values) > THigh) Or CDbl(Values) < TLow) Then
            ' The two tests run in order, so "↓" wins when both hold. With high 0, low 5 and value
            ' 3, 3 > 0 first sets "↑", and then 3 < 5 replaces it with "↓".
            If CDbl(Values) > THigh Then
                oSign = "↑"
            End If
            If CDbl(Values) < TLow Then
                oSign = "↓"
            End If
            Return True
        ElseIf Trim(tabNormal) = "1" Then
            Return True
        Else
            Return False
        End If
    End Function

    ''' <summary>
    ''' Returns the trimmed lb_myung of the first labbase row matching the index and code, or ""
    ''' when none matches. Appending "" turns a DBNull name into an empty string.
    ''' </summary>
    Private Function LabBaseNameSeek(Inx As String, Code As String) As String
        Dim myDataTable As New DataTable
        Dim MySql As String = ""
        MySql = MySql & vbLf & "SELECT lb_myung FROM labbase "
        MySql = MySql & vbLf & "WHERE lb_index = '" & SqlText(Inx) & "' "
        MySql = MySql & vbLf & "  AND lb_code = '" & SqlText(Code) & "' "
        myDataTable = My_SELECT(DbConnection, MySql, WSREC.DBDir)
        If myDataTable.Rows.Count = 0 Then
            LabBaseNameSeek = ""
        Else
            LabBaseNameSeek = Trim(myDataTable.Rows(0)("lb_myung") & "")
        End If
        myDataTable = Nothing
    End Function

    ''' <summary>
    ''' Nothing becomes "", and other text goes through MySqlHelper.EscapeString so it can sit
    ''' inside single-quoted SQL literals. It adds no quotes itself, so callers wrap the result in
    ''' quotes.
    ''' </summary>
    Private Function SqlText(value As String) As String
        If value Is Nothing Then
            Return ""
        End If
        Return MySqlHelper.EscapeString(value)
    End Function
End Class
