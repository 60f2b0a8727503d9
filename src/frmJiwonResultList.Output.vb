Option Explicit On
Imports FarPoint.Excel
Imports FarPoint.Win.Spread
Imports cspModCommon

Partial Public Class frmJiwonResultList
    Inherits DevComponents.DotNetBar.OfficeForm

    ''' <summary>
    ''' Fills spr_PanDokResult with one row per reading report in breport, for each gd09 order dated
    ''' Symd to Eymd that matches VisitType, doctor and ward. An order with no report adds no rows.
    ''' The order filters match labInterface, but they read gd09 rather than gd03.
    ''' </summary>
    Private Sub pandokResult(ByVal tJinchal As String, ByVal Station As String, ByVal Symd As String, ByVal Eymd As String, Optional ByVal stationSql As String = "")
        Dim dt As New DataTable
        Dim dt1 As DataTable
        Dim Sql As String
        Dim i As Integer, sRow As Integer

        Sql = ""
        Sql = Sql & vbLf & "SELECT gd_auto, gd_saup, gd_weibgu, gd_chart, gd_suname, gd_sex, gd_nai, gd_yuhyung, gd_jinchal, gd_ymd, gd_gubun, gd_sebugubun, gd_bscode,gd_chamgo"
        Sql = Sql & vbLf & "     ,(case when gd_yuhyung = '04' then '보험'"
        Sql = Sql & vbLf & "            when gd_yuhyung = '05' then '의급'"
        Sql = Sql & vbLf & "            when gd_yuhyung = '06' then '일반'"
        Sql = Sql & vbLf & "            when gd_yuhyung = '07' then '자보'"
        Sql = Sql & vbLf & "            when gd_yuhyung = '08' then '산재'"
        Sql = Sql & vbLf & "            when gd_yuhyung = '09' then '100%'end) as yuhyung"
        Sql = Sql & vbLf & "     , IFNULL(doctor_myung, '') AS doctor_myung "
        Sql = Sql & vbLf & "FROM gd09 "
        ' As in labInterface, the doctor name comes from the doctor record in effect on Symd. When
        ' no record matches, IFNULL leaves doctor_myung empty instead of DBNull.
        Sql = Sql & vbLf & "     LEFT OUTER JOIN doctor  on gd_jinchal = doctor_code AND (( doctor_jungji = '' AND doctor_ymd <= '" & Symd & "' ) "
        Sql = Sql & vbLf & "                                                           OR ( doctor_jungji <> '' AND doctor_ymd <= '" & Symd & "' AND doctor_jungji >= '" & Symd & "' ))"

        Sql = Sql & vbLf & "WHERE gd_weibgu = '" & VisitType & "' "
        Sql = Sql & vbLf & "  AND gd_ymd >= '" & Symd & "' "
        Sql = Sql & vbLf & "  AND gd_ymd <= '" & Eymd & "' "
        ' "00" selects all doctors, so the doctor filter is added only for a specific code.
        If Trim(tJinchal) <> "00" Then
            Sql = Sql & vbLf & "  AND gd_jinchal = '" & tJinchal & "' "
        End If
        ' stationSql is inserted as given, so it must already be a list of quoted SQL values. Each
        ' entry is matched against the first three characters of gd_bscode.
        If Trim(stationSql) <> "" Then
            Sql = Sql & vbLf & "  AND LEFT(gd_bscode, 3) IN ( " & stationSql & " ) "
        End If
        Sql = Sql & vbLf & "  AND gd_dc <> '1' "
        ' Sorting by date, ward and chart keeps each order's report rows next to each other, which
        ' the column merge at the end relies on.
        Sql = Sql & vbLf & "ORDER BY gd_ymd ASC, gd_bscode ASC, gd_chart ASC, gd_yuhyung ASC, gd_weibgu ASC, gd_jinchal ASC "

        dt = My_SELECT(DbConnection, Sql, WSREC.DBDir)

        ' The grid is cleared before filling, so an empty search leaves an empty grid rather than
        ' the previous results.
        spr_PanDokResult.Sheets(0).RowCount = 0
        If dt.Rows.Count > 0 Then
            For i = 0 To dt.Rows.Count - 1

                Sql = ""
                Sql = Sql & vbLf & "SELECT bre_num, bre_yscode, bre_myung, bre_balhangymd, bre_result, bre_docname"
                Sql = Sql & vbLf & "FROM breport "
                ' One extra query runs per order. Reports with bre_dc "1" are left out, and
                ' bre_num then bre_dup sets their order within the order.
                Sql = Sql & vbLf & "WHERE bre_gdauto = '" & dt.Rows(i)("gd_auto") & "'"
                Sql = Sql & vbLf & "  AND bre_dc <> '1' "
                Sql = Sql & vbLf & "ORDER BY bre_num ASC, bre_dup ASC "

                dt1 = My_SELECT(DbConnection, Sql, WSREC.DBDir)

                If dt1.Rows.Count > 0 Then
                    For pp As Integer = 0 To dt1.Rows.Count - 1
                        ' Rows are appended one at a time, so sRow always points at the row just
                        ' added.
                        spr_PanDokResult.Sheets(0).AddRows(spr_PanDokResult.Sheets(0).RowCount, 1)
                        sRow = spr_PanDokResult.Sheets(0).RowCount - 1

                        ' Columns 0 to 6 repeat the order's fields on every report row. Columns 7
                        ' to 12 hold the report's own issue date, code, name, number, result and
                        ' doctor.
                        spr_PanDokResult.Sheets(0).Cells(sRow, 0).Value = Dtrim(dt.Rows(i)("gd_ymd"))
                        spr_PanDokResult.Sheets(0).Cells(sRow, 1).Value = Bstrim(dt.Rows(i)("gd_bscode"), 1)
                        spr_PanDokResult.Sheets(0).Cells(sRow, 2).Value = dt.Rows(i)("gd_chart")
                        spr_PanDokResult.Sheets(0).Cells(sRow, 3).Value = dt.Rows(i)("yuhyung")
                        spr_PanDokResult.Sheets(0).Cells(sRow, 4).Value = dt.Rows(i)("gd_suname")
                        spr_PanDokResult.Sheets(0).Cells(sRow, 5).Value = dt.Rows(i)("gd_weibgu")
                        spr_PanDokResult.Sheets(0).Cells(sRow, 6).Value = dt.Rows(i)("doctor_myung")
                        spr_PanDokResult.Sheets(0).Cells(sRow, 7).Value = Dtrim(dt1.Rows(pp)("bre_balhangymd"))

                        spr_PanDokResult.Sheets(0).Cells(sRow, 8).Value = dt1.Rows(pp)("bre_yscode")
                        spr_PanDokResult.Sheets(0).Cells(sRow, 9).Value = dt1.Rows(pp)("bre_myung")
                        spr_PanDokResult.Sheets(0).Cells(sRow, 10).Value = dt1.Rows(pp)("bre_num")
                        spr_PanDokResult.Sheets(0).Cells(sRow, 11).Value = dt1.Rows(pp)("bre_result")
                        spr_PanDokResult.Sheets(0).Cells(sRow, 12).Value = dt1.Rows(pp)("bre_docname")
                    Next pp
                End If
                dt1 = Nothing
            Next i
        End If
        dt = Nothing

        ' Merging is set after the fill. MergePolicy.Always joins adjacent equal cells in columns
        ' 0 to 6, so the fields repeated for one order show as a single block.
        spr_PanDokResult.Sheets(0).SetColumnMerge(0, FarPoint.Win.Spread.Model.MergePolicy.Always)
        spr_PanDokResult.Sheets(0).SetColumnMerge(1, FarPoint.Win.Spread.Model.MergePolicy.Always)
        spr_PanDokResult.Sheets(0).SetColumnMerge(2, FarPoint.Win.Spread.Model.MergePolicy.Always)
        spr_PanDokResult.Sheets(0).SetColumnMerge(3, FarPoint.Win.Spread.Model.MergePolicy.Always)
        spr_PanDokResult.Sheets(0).SetColumnMerge(4, FarPoint.Win.Spread.Model.MergePolicy.Always)
        spr_PanDokResult.Sheets(0).SetColumnMerge(5, FarPoint.Win.Spread.Model.MergePolicy.Always)
        spr_PanDokResult.Sheets(0).SetColumnMerge(6, FarPoint.Win.Spread.Model.MergePolicy.Always)
    End Sub
    ''' <summary>
    ''' Fills spr_BloodResult with one row per bloodout record joined to its bloodin record by
    ''' barcode. Visit type, date range and doctor are read from fixed character positions inside
    ''' bo_key rather than from separate columns. The ward filter uses bo_byungsil.
    ''' </summary>
    Private Sub bloodList(ByVal tJinchal As String, ByVal Station As String, ByVal Symd As String, ByVal Eymd As String, Optional ByVal stationSql As String = "")
        Dim dt As DataTable = New DataTable
        Dim Sql As String = ""


        Sql = Sql & vbLf & "SELECT bo_key, bo_byungsil, bo_suname, bo_outymd, bo_barno, bo_yscode, bo_myung, bo_abotype, bo_tester, bo_accepter, bo_etc1, bi_testymd, bi_inymd,bi_validymd"
        ' The type label is taken from characters 15 to 16 of bo_key, using the same code-to-label
        ' mapping as the gd queries.
        Sql = Sql & vbLf & "     ,(case when MID(bo_key, 15, 2) = '04' then '보험'"
        Sql = Sql & vbLf & "            when MID(bo_key, 15, 2) = '05' then '의급'"
        Sql = Sql & vbLf & "            when MID(bo_key, 15, 2) = '06' then '일반'"
        Sql = Sql & vbLf & "            when MID(bo_key, 15, 2) = '07' then '자보'"
        Sql = Sql & vbLf & "            when MID(bo_key, 15, 2) = '08' then '산재'"
        Sql = Sql & vbLf & "            when MID(bo_key, 15, 2) = '09' then '100%'end) as yuhyung"
        ' The comma join with bo_barno = bi_barno acts as an inner join, so a bloodout row with no
        ' matching bloodin row is not listed.
        Sql = Sql & vbLf & "FROM bloodout, bloodin "
        Sql = Sql & vbLf & "WHERE bo_barno = bi_barno "
        ' Character 4 of bo_key is compared with VisitType, characters 18 to 19 with the doctor
        ' code, and characters 21 to 28 with the yyyyMMdd range. For example, with Symd "20240301"
        ' and Eymd "20240331", a key holding "20240315" at position 21 is included, because
        ' fixed-width date strings compare in date order.
        Sql = Sql & vbLf & "  AND MID(bo_key, 4, 1) = '" & VisitType & "' "
        Sql = Sql & vbLf & "  AND MID(bo_key, 21, 8 ) >= '" & Symd & "' "
        Sql = Sql & vbLf & "  AND MID(bo_key, 21, 8 ) <= '" & Eymd & "' "
        If Trim(tJinchal) <> "00" Then
            Sql = Sql & vbLf & "  AND MID(bo_key, 18, 2 ) = '" & tJinchal & "' "
        End If
        If Trim(stationSql) <> "" Then
            Sql = Sql & vbLf & "  AND LEFT(bo_byungsil, 3) IN ( " & stationSql & " ) "
        End If

        Sql = Sql & vbLf & "  AND bo_dc <> '1' "
        ' The sort follows the gd queries: date, ward, then the 8 characters from position 6 shown
        ' in column 2, then type, visit type and doctor. The rest of the key and bo_dup come last.
        Sql = Sql & vbLf & "ORDER BY MID(bo_key, 21, 8 ) ASC, bo_byungsil ASC, MID(bo_key, 6, 8) ASC, "
        Sql = Sql & vbLf & "         MID(bo_key, 15, 2) ASC, MID(bo_key, 4, 1) ASC, MID(bo_key, 18, 2) ASC, "
        Sql = Sql & vbLf & "         MID(bo_key, 30) ASC, bo_dup ASC  "

        dt = My_SELECT(DbConnection, Sql, WSREC.DBDir)

        spr_BloodResult.Sheets(0).RowCount = 0
        If dt.Rows.Count > 0 Then

            ' Here each record maps to exactly one grid row, so the row count is set once and
            ' cells are written by index i.
            spr_BloodResult.Sheets(0).RowCount = dt.Rows.Count


            For i As Integer = 0 To dt.Rows.Count - 1
                ' Columns 0, 2, 5 and 6 show the same bo_key slices that the query filters and
                ' sorts on.
                spr_BloodResult.Sheets(0).Cells(i, 0).Value = Dtrim(Mid$(dt.Rows(i)("bo_key"), 21, 8))
                spr_BloodResult.Sheets(0).Cells(i, 1).Value = Bstrim(dt.Rows(i)("bo_byungsil"), 1)
                spr_BloodResult.Sheets(0).Cells(i, 2).Value = Mid$(dt.Rows(i)("bo_key"), 6, 8)
                spr_BloodResult.Sheets(0).Cells(i, 3).Value = dt.Rows(i)("yuhyung")
                spr_BloodResult.Sheets(0).Cells(i, 4).Value = dt.Rows(i)("bo_suname")
                spr_BloodResult.Sheets(0).Cells(i, 5).Value = Mid$(dt.Rows(i)("bo_key"), 4, 1)
                spr_BloodResult.Sheets(0).Cells(i, 6).Value = Mid$(dt.Rows(i)("bo_key"), 18, 2)
                spr_BloodResult.Sheets(0).Cells(i, 7).Value = dt.Rows(i)("bo_yscode")
                spr_BloodResult.Sheets(0).Cells(i, 8).Value = dt.Rows(i)("bo_myung")
                spr_BloodResult.Sheets(0).Cells(i, 9).Value = dt.Rows(i)("bo_barno")
                spr_BloodResult.Sheets(0).Cells(i, 10).Value = dt.Rows(i)("bo_abotype")
                spr_BloodResult.Sheets(0).Cells(i, 11).Value = Dtrim(dt.Rows(i)("bi_testymd"))
                spr_BloodResult.Sheets(0).Cells(i, 12).Value = dt.Rows(i)("bo_tester")
                spr_BloodResult.Sheets(0).Cells(i, 13).Value = dt.Rows(i)("bo_etc1")
                spr_BloodResult.Sheets(0).Cells(i, 14).Value = dt.Rows(i)("bo_accepter")

                spr_BloodResult.Sheets(0).Cells(i, 15).Value = Dtrim(dt.Rows(i)("bi_inymd"))
                spr_BloodResult.Sheets(0).Cells(i, 16).Value = Dtrim(dt.Rows(i)("bi_validymd"))

            Next i
        End If
        dt = Nothing

        ' As in pandokResult, columns 0 to 6 merge equal adjacent cells, which the sort order
        ' groups together.
        spr_BloodResult.Sheets(0).SetColumnMerge(0, FarPoint.Win.Spread.Model.MergePolicy.Always)
        spr_BloodResult.Sheets(0).SetColumnMerge(1, FarPoint.Win.Spread.Model.MergePolicy.Always)
        spr_BloodResult.Sheets(0).SetColumnMerge(2, FarPoint.Win.Spread.Model.MergePolicy.Always)
        spr_BloodResult.Sheets(0).SetColumnMerge(3, FarPoint.Win.Spread.Model.MergePolicy.Always)
        spr_BloodResult.Sheets(0).SetColumnMerge(4, FarPoint.Win.Spread.Model.MergePolicy.Always)
        spr_BloodResult.Sheets(0).SetColumnMerge(5, FarPoint.Win.Spread.Model.MergePolicy.Always)
        spr_BloodResult.Sheets(0).SetColumnMerge(6, FarPoint.Win.Spread.Model.MergePolicy.Always)

    End Sub
    ''' <summary>
    ''' Printing needs aPrint "1" and a Yes answer. The grid printed is the one for the selected
    ''' tab, and the tab indexes follow the same order as in ResultList.
    ''' </summary>
    Private Sub printList()
        If Trim(JiwonRusrR.aPrint) <> "1" Then
            MsgBox(JiwonRusrR.Name & "님은 `인쇄`권한이 없습니다.!!" & vbCrLf & vbCrLf &
                   "권한관리자에게 문의하세요.!!", vbInformation + vbOKOnly, "가 온 시 스 템 (주)")
            Exit Sub
        End If


        If MsgBox("출력하시겠습니까?", vbYesNo + vbDefaultButton1, "가 온 시 스 템 (주)") = vbNo Then Exit Sub

        Select Case tab_Main.SelectedTabIndex
            Case 0
                GdPrint(spr_GamsaResult, "【  검  사  결  과 리 스 트 】")
            Case 1
                GdPrint(spr_BangsaResult, "【  방 사 선 결 과 리 스 트 】")
            Case 2
                GdPrint(spr_PanDokResult, "【  판 독 결 과 리 스 트 】")
            Case 3
                GdPrint(spr_BloodResult, "【  혈 액 출 고 리 스 트 】")
        End Select

    End Sub

    ''' <summary>
    ''' Builds a landscape PrintInfo whose header holds the title, print date, doctor, ward and
    ''' period. It then prints sheet 0 of the given grid only when the print dialog returns OK.
    ''' sprPrt is typed Object, so Sheets and PrintSheet are resolved at run time.
    ''' </summary>
    Private Sub GdPrint(ByVal sprPrt As Object, ByVal Title As String)
        Dim sprn As New PrintInfo
        Dim MyMargin As New PrintMargin

        Dim LL As String = "", LL1 As String = ""
        Dim nowDt As String = "", sYmd As String = "", eYmd As String = ""
        Dim station3 As String = ""

        Dim Jinchal As String = "", sJinchal As String = "", ByungDong As String = ""

        nowDt = Format$(DateTime.Now, "yyyyMMdd")
        sYmd = Format$(dt_Symd.Value, "yyyyMMdd")
        eYmd = Format$(EndDate.Value, "yyyyMMdd")
        ' The doctor and ward for the header are read from the combo text at print time. They are
        ' not taken from the values used by the last search.
        Jinchal = Microsoft.VisualBasic.Left$(cmbJinchal.Text, 2)
        ByungDong = Microsoft.VisualBasic.Left$(cmbByungDong.Text, 2)

        ' A non-numeric two-character prefix means no selection and is labelled as all doctors.
        ' The ward follows the same rule.
        If Not IsNumeric(Jinchal) Then
            sJinchal = "진료실전체"
        Else
            sJinchal = jinchalMyungSeek(Jinchal, sYmd)
        End If

        If Not IsNumeric(ByungDong) Then
            station3 = "병동전체"
        Else
            station3 = ByungDongSeek(ByungDong)
        End If

        LL = "/fn""돋움""/fz""10""/fb1/fi0/fu0/fk0/fs2"


        ' Format$ with "0000년 00월 00일" spreads the yyyyMMdd digits into the pattern. For example,
        ' "20240315" gives "2024년 03월 15일".
        LL1 = LL & "/f2" &
              "/l출력일자 : " & Format$(nowDt, "0000년 00월 00일") & "    진료실 : " & sJinchal & "    병동 : " & station3 & "/c기간 : " &
              Format$(sYmd, "0000년 00월 00일") & " ~" & Format$(eYmd, "0000년 00월 00일") & " " &
              "/rPage: /p" &
              "///pc/n"

        ' Color printing follows WSREC.Setup108, which is compared with "Y" after UCase$, so "y"
        ' also turns it on.
        If UCase$(WSREC.Setup108) = "Y" Then
            sprn.ShowColor = True
        Else
            sprn.ShowColor = False
        End If

        sprn.PrintType = PrintType.All
        sprn.Orientation = PrintOrientation.Landscape
        sprn.ShowRowHeader = PrintHeader.Show
        sprn.UseSmartPrint = True
        sprn.ShowGrid = True
        sprn.ShowShadows = False
        sprn.Header = Title & LL1

        sprn.Margin = MyMargin
        MyMargin.Left = 20
        MyMargin.Right = 10
        MyMargin.Top = 20
        MyMargin.Bottom = 40

        ' If the dialog is cancelled, the grid's PrintInfo is left unchanged and nothing prints.
        If PrintDialog1.ShowDialog() = System.Windows.Forms.DialogResult.OK Then
            sprPrt.Sheets(0).PrintInfo = sprn
            sprPrt.PrintSheet(0)
        End If

    End Sub
    ''' <summary>
    ''' Returns the trimmed kt_myung of the first kt row that meets three conditions: kt_kita starts
    ''' with "11", kt_code is not "00", and the 4th character of kt_code equals Station. Returns ""
    ''' when no row matches.
    ''' </summary>
    Public Function ByungDongSeek(ByVal Station As String) As String
        Dim dt As New DataTable
        Dim Sql As String

        Sql = ""
        Sql = Sql & vbLf & "SELECT kt_myung"
        Sql = Sql & vbLf & "FROM kt "
        Sql = Sql & vbLf & "WHERE LEFT(kt_kita, 2) = '11' "
        Sql = Sql & vbLf & "  AND kt_code <> '00' "
        Sql = Sql & vbLf & "  AND MID(kt_code, 4, 1) = '" & Station & "' "

        dt = My_SELECT(DbConnection, Sql, WSREC.DBDir)

        If dt.Rows.Count = 0 Then
            ByungDongSeek = ""
        Else
            ByungDongSeek = Trim(dt.Rows(0)("kt_myung") & "")
        End If
        dt = Nothing
    End Function
    ''' <summary>
    ''' Export uses the same aPrint permission and a Yes/No prompt as printing. It then saves the
    ''' selected tab's grid.
    ''' </summary>
    Private Sub excelSave()
        If Trim(JiwonRusrR.aPrint) <> "1" Then
            MsgBox(JiwonRusrR.Name & "님은 `인쇄`권한이 없습니다.!!" & vbCrLf & vbCrLf &
                    "권한관리자에게 문의하세요.!!", vbInformation + vbOKOnly, "가 온 시 스 템 (주)")
            Exit Sub
        End If

        If MsgBox("엑셀파일로 저장하시겠습니까?", vbYesNo + vbDefaultButton1, "가 온 시 스 템 (주)") = vbNo Then Exit Sub

        Select Case tab_Main.SelectedTabIndex
            Case 0
                spreadToExcel(spr_GamsaResult, "검사결과리스트")
            Case 1
                spreadToExcel(spr_BangsaResult, "방사선결과리스트")
            Case 2
                spreadToExcel(spr_PanDokResult, "판독결과리스트")
            Case 3
                spreadToExcel(spr_BloodResult, "혈액출고리스트")
        End Select
    End Sub
    ''' <summary>
    ''' Cancelling the save dialog writes nothing. The suggested file name is only the extension, so
    ''' the user supplies the name.
    ''' </summary>
    Private Sub spreadToExcel(ByVal sprObj As Object, ByVal sheetName As String)
        Dim filePath As String = ""

        SaveFileDialog1.Filter = "xls files (*.xls)|*.xls|All files (*.*)|*.*"

        SaveFileDialog1.FileName = ".xls"
        SaveFileDialog1.Title = sheetName & "저장"
        If SaveFileDialog1.ShowDialog = DialogResult.OK Then

            filePath = SaveFileDialog1.FileName

            ' Protection on sheet 0 is switched off before SaveExcel and is not restored
            ' afterward.
            sprObj.Sheets(0).Protect = False

            sprObj.SaveExcel(filePath, CType(154, ExcelSaveFlags))

        End If
    End Sub
    Private Sub btn_mSearch_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btn_mSearch.Click
        ResultList()
    End Sub

    Private Sub btn_mPrint_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btn_mPrint.Click
        printList()
    End Sub

    Private Sub btn_mExcel_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btn_mExcel.Click
        excelSave()
    End Sub

    Private Sub btn_mExit_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btn_mExit.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Clicking the tab strip reruns ResultList, so the permission check, date checks and query run
    ''' again for the tab that is selected when the handler fires.
    ''' </summary>
    Private Sub tab_Main_TabStripMouseClick(ByVal sender As Object, ByVal e As MouseEventArgs) Handles tab_Main.TabStripMouseClick
        ResultList()
    End Sub


End Class
