' Lists special codes (js_specialcode) found in monthly js tables and the patients who carry them.
' The form covers a chosen date range and site. JinDB picks the database from the site combo.
' sprLoad_Special and ListLoad both walk the range month by month, join the existing js{yyyyMM}
' tables with UNION ALL, and fill sprSpecial or sprList. Double-clicking a code in sprSpecial adds
' it to dtxtSpecial, which ListLoad then uses as a filter. The print and Excel buttons export
' whatever sprList currently holds.
Imports FarPoint.Win.Spread
Imports FarPoint.Win.Spread.CellType
Imports FarPoint.Win.Spread.Model
Imports System.Text
Imports cspModCommon
Imports cspModCommon.modCommon
Imports cspModCommon.clsIt
Imports cspModComSpread.modComSpread

Public Class frmSpecialCodeList
    ''' <summary>
    ''' Reads the site combo on every access, so each query follows the current selection. A value
    ''' whose Val is outside 1 to 4 falls back to "01". The site's kSetup11 flag chooses MisDir
    ''' ("Y") or JinryoDir as the prefix, and the site code is appended to it, giving for example
    ''' JinryoDir &amp; "02" for site "02" without the flag.
    ''' </summary>
    Private ReadOnly Property JinDB As String
        Get
            Dim Saup As String = cmbsaup.SelectedValue

            If Val(Saup) < 1 Or Val(Saup) > 4 Then
                Saup = "01"
            End If

            JinDB = If(PatientSetupRecords(Saup).kSetup11 = "Y", WSREC.MisDir, WSREC.JinryoDir) & Saup
        End Get
    End Property

    Sub New()

        ' 이 호출은 디자이너에 필요합니다.
        InitializeComponent()

        ' InitializeComponent() 호출 뒤에 초기화 코드를 추가하세요.
        Call SpreadSetCursor(Me)

        ' The dates and the site combo must be set before sprLoad_Special, because it reads both
        ' the date pickers and JinDB.
        dtpSYmd.Value = Today.AddMonths(-1)
        dtpEYmd.Value = Today

        Call modCommon.ComboSaupSet(cmbsaup)
        cmbsaup.SelectedIndex = 0

        Call sprLoad_Special()
        Call ComboSet_Gyul()
        Call ComboSet_Sang()
    End Sub

    ''' <summary>
    ''' Reopening the drop-down reloads the code list, so it reflects any date or site changed since
    ''' the last load.
    ''' </summary>
    Private Sub dtxtSpecial_ButtonDropDownClick(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles dtxtSpecial.ButtonDropDownClick
        Call sprLoad_Special()
    End Sub

    Private Sub dtxtSpecial_ButtonCustomClick(sender As Object, e As EventArgs) Handles dtxtSpecial.ButtonCustomClick
        dtxtSpecial.Text = Nothing
    End Sub

    Private Sub sprSpecial_CellDoubleClick(sender As Object, e As CellClickEventArgs) Handles sprSpecial.CellDoubleClick
        With sprSpecial.Sheets(0)
            If e.ColumnHeader Then Exit Sub
            ' Takes the code from the clicked row and appends it to the comma-separated list only
            ' if it is not already an exact entry. When the box is empty, Split returns one empty
            ' element, so the code becomes the whole text.
            Dim str As String = Trim(.Cells(e.Row, .Columns("코드").Index).Value)

            Dim strs() As String = Split(Trim(dtxtSpecial.Text), ",")
            If strs.Contains(str) = False Then
                Dim vv = Join(strs, ",")
                dtxtSpecial.Text = If(Trim(dtxtSpecial.Text) = "", str, dtxtSpecial.Text & "," & str)
            End If

        End With
    End Sub

    ''' <summary>
    ''' Fills sprSpecial with the distinct codes used in the date range, each with its br name
    ''' looked up under the code prefixed with '06'.
    ''' </summary>
    Private Sub sprLoad_Special()
        sprSpecial.Sheets(0).RowCount = 0

        Dim eSYmd As Date = dtpSYmd.Value
        Dim eEYmd As Date = dtpEYmd.Value
        Dim eDate As Date = eSYmd

        Dim sbSQL As New StringBuilder
        Dim sTable As String

        ' Do...Loop While checks at least the start month. The loop compares fixed-width yyyyMM
        ' strings, so a range running from mid-month to a day two months later checks three
        ' tables. Months whose table does not exist are skipped.
        Do
            sTable = "js" & Format(eDate, "yyyyMM")

            If TableManagement.Instance.Exists(JinDB, sTable) Then
                If sbSQL.ToString <> "" Then
                    sbSQL.AppendLine("UNION ALL")
                End If

                sbSQL.AppendLine("SELECT js_specialcode, (SELECT br_myung FROM " & WSREC.DBDir & ".br WHERE br_code = CONCAT('06', js_specialcode)) brmyung FROM " & sTable)
                sbSQL.AppendLine("WHERE js_ymd >= '" & Format(eSYmd, "yyyyMMdd") & "' ")
                sbSQL.AppendLine("AND js_ymd <= '" & Format(eEYmd, "yyyyMMdd") & "' ")
                sbSQL.AppendLine("AND js_specialcode <> '' ")
                sbSQL.AppendLine("GROUP BY js_specialcode ")
            End If

            eDate = eDate.AddMonths(1)
        Loop While Format(eDate, "yyyyMM") <= Format(eEYmd, "yyyyMM")

        ' Each monthly part is already grouped, and the outer GROUP BY removes codes repeated
        ' across months. If no monthly table exists, no query runs and the sheet stays empty.
        If sbSQL.ToString <> "" Then
            Dim eSql As String = " SELECT * FROM (" & sbSQL.ToString & ") tbl "
            eSql += " GROUP BY js_specialcode "
            eSql += " ORDER BY js_specialcode "
            Dim mDt As DataTable = modCommon.My_SELECT(modCommon.DbConnection, eSql, JinDB)

            If mDt.Rows.Count > 0 Then
                With sprSpecial.Sheets(0)
                    Dim J As Integer = -1

                    .RowCount = mDt.Rows.Count

                    For Each Row As DataRow In mDt.Rows
                        ' Concatenating with "" turns a DBNull column into an empty string before
                        ' trimming.
                        Dim code As String = Trim(Row.Item("js_specialcode") & "")
                        Dim brmyung As String = Trim(Row.Item("brmyung") & "")

                        J += 1
                        .Cells(J, .Columns("코드").Index).Value = code
                        .Cells(J, .Columns("명칭").Index).Value = brmyung
                    Next
                End With
            End If

            mDt.Dispose() : mDt = Nothing
        End If
    End Sub

    ''' <summary>
    ''' The blank first item means "no filter". ListLoad uses only the first character of the
    ''' selected text, for example "9" from the item for 퇴원(종결).
    ''' </summary>
    Private Sub ComboSet_Gyul()
        With cmbGyul
            .Items.AddRange(New String() {" ",
                                          "1    계속",
                                          "2    이송",
                                          "3    회송",
                                          "4    사망",
                                          "9    퇴원(종결)"})
            .SelectedIndex = 0
        End With

        '산재 결과
        With cmbGyulSanjae
            .Items.AddRange(New String() {" ",
                                          "1   치유",
                                          "2   사망",
                                          "3   전원",
                                          "4   중지",
                                          "5   계속",
                                          "6   요양중사망",
                                          "7   특진"})
            .SelectedIndex = 0
        End With
    End Sub

    ''' <summary>
    ''' ListLoad takes only the first character as the js_sanghae value, so "F 암,중증,산정특례 타상병진료"
    ''' filters on "F".
    ''' </summary>
    Private Sub ComboSet_Sang()
        With cmbSang
            .Items.AddRange(New String() {" ",
                                          "V V로 시작되는 상병",
                                          "W W로 시작되는 상병",
                                          "X X로 시작되는 상병",
                                          "Y Y로 시작되는 상병",
                                          "C 양한방협진",
                                          "D 자연분만중 기왕증진료",
                                          "E 정신과입원중 타상병진료",
                                          "F 암,중증,산정특례 타상병진료",
                                          "G 산모명세서와 분리청구하는 신생아 진료분",
                                          "H 의료급여 예약검사실시",
                                          "I 희귀난치성질환자 타상병진료",
                                          "J 장기요양기관에서 원외처방",
                                          "K 타법령(산재,자보)입원중 타상병진료",
                                          "L 결핵산정특례환자 가정간호(V231)",
                                          "M 투석정액, 틀니 타상병진료",
                                          "V V로 시작되는 상병",
                                          "N 잠복결핵검진 타상병진료",
                                          "P 개방병원진료",
                                          "R 사람유두종바이러스이외 타상병진료",
                                          "S 장기등 기증자 장기적출이외 타상병진료",
                                          "T 난임치료이외 타상병진료",
                                          "2 보훈 상이처외 일반진료",
                                          "3 문제의약품 재처방"})
            .SelectedIndex = 0
        End With
    End Sub

    Private Sub Form1_Load(sender As Object, e As EventArgs) Handles Me.Load

    End Sub

    ''' <summary>
    ''' Doubles backslashes and single quotes so a value fits inside a quoted SQL literal, for
    ''' example a'b becomes a''b.
    ''' </summary>
    Private Function SqlEscape(ByVal value As String) As String
        Return Replace(Replace(value, "\", "\\"), "'", "''")
    End Function

    ''' <summary>
    ''' Fills sprList with one row per js record in the date range that has a special code. The
    ''' query adds the admission date, ward, code name and patient name through correlated
    ''' subqueries, and applies the filters chosen on the form.
    ''' </summary>
    Private Sub ListLoad()
        sprList.Sheets(0).RowCount = 0

        Dim eSYmd As Date = dtpSYmd.Value
        Dim eEYmd As Date = dtpEYmd.Value
        Dim eDate As Date = eSYmd

        Dim sbSQL As New StringBuilder
        Dim eSpecial As String = Trim(dtxtSpecial.Text)
        ' Each typed code is trimmed and escaped, then joined into an IN list such as ('A','B').
        ' The list is only used when the box is not empty.
        Dim eSpecialArr() As String = Split(eSpecial, ",")

        For i As Integer = 0 To UBound(eSpecialArr)
            eSpecialArr(i) = SqlEscape(Trim(eSpecialArr(i)))
        Next

        Dim eGyul As String = Strings.Left(Strings.Left(cmbGyul.Text, 1), 1).Trim
        Dim eGyulSanjae As String = Strings.Left(Strings.Left(cmbGyulSanjae.Text, 1), 1).Trim
        Dim eSang As String = Strings.Left(cmbSang.Text, 1).Trim

        ' The index of the checked option decides the js_weibgu filter. A value of 0 (all) or -1
        ' (none checked) adds no filter, while 1 and 2 filter on '1' and '2'. The display code
        ' below treats '1' as inpatient.
        Dim opt = {opt전체.Checked, opt입원.Checked, opt외래.Checked}
        Dim eWeibgu = System.Array.IndexOf(opt, True)

        Dim sTable As String
        Do
            sTable = "js" & Format(eDate, "yyyyMM")

            If TableManagement.Instance.Exists(JinDB, sTable) Then
                If sbSQL.ToString <> "" Then
                    sbSQL.AppendLine("UNION ALL")
                End If

                sbSQL.AppendLine($"
                SELECT js_jrauto, js_ymd, js_chart, js_weibgu, js_yuhyung, js_jinchal, js_skcode, js_symd, js_result, js_sanghae, js_specialcode
                       , (SELECT it_ibymd FROM {WSREC.DBDir}.it WHERE it_chart = js_chart AND it_ibymd <= js_ymd and (it_teymd = '' or it_teymd >= js_ymd) ORDER BY it_ibymd DESC LIMIT 1) ibymd
                       , (SELECT bsh_bscode FROM {WSREC.DBDir}.bsh WHERE bsh_chart = js_chart AND bsh_ymd <= js_ymd AND bsh_ibymd <= js_ymd ORDER BY bsh_ymd DESC LIMIT 1) bscode
                       , (SELECT br_myung FROM {WSREC.DBDir}.br WHERE br_code = CONCAT('06', js_specialcode)) brmyung
                       , (SELECT wj_suname FROM {WSREC.DBDir}.wj WHERE wj_chart = js_chart LIMIT 1) suname 
                FROM {sTable}
                WHERE js_ymd >= '{eSYmd:yyyyMMdd}' 
                AND js_ymd <= '{eEYmd:yyyyMMdd}' 
                AND js_specialcode <> '' ")

                If eWeibgu > 0 Then
                    sbSQL.AppendLine($"AND js_weibgu = '{eWeibgu}'")
                End If

                If eSpecial <> "" Then
                    sbSQL.AppendLine("AND js_specialcode IN ('" & Join(eSpecialArr, "','") & "') ")
                End If

                ' The general result applies only to non-'08' rows and the industrial-accident
                ' result only to '08' rows. If both combos are set, the two yuhyung conditions
                ' exclude each other and no row matches.
                If eGyul <> "" Then
                    sbSQL.AppendLine(" AND js_yuhyung <> '08' ")
                    sbSQL.AppendLine(" AND js_result = '" & SqlEscape(eGyul) & "' ")
                End If

                If eGyulSanjae <> "" Then
                    sbSQL.AppendLine(" AND js_yuhyung = '08' ")
                    sbSQL.AppendLine(" AND js_result = '" & SqlEscape(eGyulSanjae) & "' ")
                End If

                If eSang <> "" Then
                    sbSQL.AppendLine(" AND js_sanghae = '" & SqlEscape(eSang) & "' ")
                End If
            End If

            eDate = eDate.AddMonths(1)
        Loop While Format(eDate, "yyyyMM") <= Format(eEYmd, "yyyyMM")

        ' The union has no per-month grouping here, so every matching visit is listed, newest
        ' first, then by chart number.
        If sbSQL.ToString <> "" Then
            Dim eSql As String = " SELECT * FROM (" & sbSQL.ToString & ") tbl "
            eSql += " ORDER BY js_ymd DESC, js_chart "
            Dim mDt As DataTable = modCommon.My_SELECT(modCommon.DbConnection, eSql, JinDB)

            If mDt.Rows.Count > 0 Then
                With sprList.Sheets(0)
                    Dim J As Integer = -1

                    .RowCount = mDt.Rows.Count

                    For Each Row As DataRow In mDt.Rows
                        J += 1

                        Dim ibymd As String = Trim(Row.Item("ibymd") & "")
                        Dim weibgu As String = Trim(Row.Item("js_weibgu") & "")
                        ' A ward is shown only for inpatient rows. Outpatient rows get an empty
                        ' code.
                        Dim bscode As String = If(weibgu = "1", Trim(Row.Item("bscode") & ""), "")

                        .Cells(J, .Columns("차트번호").Index).Value = Trim(Row.Item("js_chart") & "")
                        .Cells(J, .Columns("수진자명").Index).Value = Trim(Row.Item("suname") & "")
                        .Cells(J, .Columns("외/입").Index).Value = If(weibgu = "1", "입원", "외래")
                        .Cells(J, .Columns("유형").Index).Value = modCommon.CodeMyungSeek("유형", Trim(Row.Item("js_yuhyung") & ""), False, "", False)
                        .Cells(J, .Columns("진료일자").Index).Value = sFormat(Trim(Row.Item("js_ymd") & ""), "0000-00-00")
                        .Cells(J, .Columns("입원일자").Index).Value = sFormat(ibymd, "0000-00-00")
                        .Cells(J, .Columns("병동").Index).Value = GetBsCodeStr(bscode)
                        .Cells(J, .Columns("진료실").Index).Value = Trim(Row.Item("js_jinchal") & "")
                        .Cells(J, .Columns("진료실명칭").Index).Value = jinchalMyungSeek(Trim(Row.Item("js_jinchal") & ""), Trim(Row.Item("js_ymd") & ""), "")
                        .Cells(J, .Columns("상병").Index).Value = Trim(Row.Item("js_skcode") & "")
                        .Cells(J, .Columns("개시일자").Index).Value = Dtrim(Row.Item("js_symd") & "")
                        .Cells(J, .Columns("결").Index).Value = Trim(Row.Item("js_result") & "")
                        .Cells(J, .Columns("상").Index).Value = Trim(Row.Item("js_sanghae") & "")
                        .Cells(J, .Columns("특정기호").Index).Value = Trim(Row.Item("js_specialcode") & "")
                        .Cells(J, .Columns("특정기호명칭").Index).Value = Trim(Row.Item("brmyung") & "")
                        ' Stores the record key in the jrAuto column.
                        .Cells(J, .Columns("jrAuto").Index).Value = Trim(Row.Item("js_jrauto") & "")
                    Next
                End With
            End If

            mDt.Dispose() : mDt = Nothing
        End If
    End Sub

    Private Sub btnStart_Click(sender As Object, e As EventArgs) Handles btnStart.Click
        Call ListLoad()
    End Sub

    ''' <summary>
    ''' Copies the active list sheet into a new FpSpread and prints it from there with its own print
    ''' settings.
    ''' </summary>
    Private Sub btnPrint_Click(sender As Object, e As EventArgs) Handles btnPrint.Click
        Dim ePDate = Format(Date.Today, "yyyy-MM-dd")
        Dim eDateStr = dtpSYmd.Value.ToString & " ~ " & dtpEYmd.Value.ToString
        Dim sTitle = " 특정기호 환자리스트 조회 "
        Dim fp As New FpSpread
        fp.Sheets.Add(sprList.ActiveSheet)
        Dim info As PrintInfo = fp.Sheets(0).PrintInfo
        '//인쇄옵션설정
        info.ShowColor = True
        info.ShowBorder = True
        info.ShowShadows = True
        info.Margin.Top = 50
        info.PrintType = PrintType.All
        '//SmartPrint설정
        Dim rulers As SmartPrintRulesCollection = New SmartPrintRulesCollection()
        rulers.Add(New BestFitColumnRule(ResetOption.All))
        rulers.Add(New ScaleRule(ResetOption.All, 1.0F, 0.3F, 0.01F))
        info.SmartPrintRules = rulers
        info.SmartPrintPagesWide = 1
        info.SmartPrintPagesTall = 1000
        info.UseSmartPrint = True
        info.Centering = Centering.Horizontal
        ' The /c, /fn, /fz, /fb1 and /n codes are Spread header formatting codes: centering, font
        ' name, size, bold and new line. The title line uses size 16 and the date line uses size
        ' 10.
        info.Header =
            "/c/fn""돋움""/fz""16""/fb1" & sTitle & "/n /n" &
            "/fn""돋움""/fz""10""출력일자 :" & ePDate & Space(20) &
            "/fn""돋움""/fz""10""조회일자 :" & eDateStr & "/n /n"
        Call fp.SafePrint(fp, 0)
    End Sub

    Private Sub btnExcel_Click(sender As Object, e As EventArgs) Handles btnExcel.Click
        Call SaveExcel("특정기호 환자리스트", sprList, True)
    End Sub

    Private Sub btnExit_Click(sender As Object, e As EventArgs) Handles btnExit.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' A click on a column header sorts the list. Clicks on body cells do nothing.
    ''' </summary>
    Private Sub sprList_CellClick(sender As Object, e As CellClickEventArgs) Handles sprList.CellClick
        If e.ColumnHeader Then
            SpreadSort(sprList, e)
        End If
    End Sub
End Class
