Imports cspModCommon.modCommon
Imports FarPoint.Win
Imports FarPoint.Win.Spread
Imports FarPoint.Win.Spread.CellType


Partial Public Class frmJiwonResult
    Inherits DevComponents.DotNetBar.OfficeForm

#Region "지재활 결과 조회 "
    ''' <summary>
    ''' Rebuilds spr_BangsaResult from gd05 headers for the chart and Gubun. For each header it
    ''' appends a row with the date and an inpatient/outpatient label, then fills detail rows from
    ''' the monthly ch table matching that header. A header with no detail rows keeps a row holding
    ''' only those two cells.
    ''' </summary>
    Private Sub xrayResult(ByVal Ymd As String, ByVal Gubun As String)
        Dim Ds1 As New DataTable
        Dim DtX As DataTable
        Dim Sql As String
        Dim T_ch As String = "" '-- ch Key
        Dim T_gdGubun As String = "" '-- gd_Gubun(00:일반, 01:당뇨, 10:시티)
        Dim T_gdsebu As String = "" '-- gd_sebu(1:정기, 6:일반, 5:당뇨, 9:수시,신환, A:채혈)
        Dim T_Saup As String = ""
        Dim T_Weibgu As String = ""
        Dim T_yuhyung As String = ""
        Dim T_Jinchal As String = ""
        Dim T_ymd As String = ""
        Dim T_gdauto As Double
        Dim T_chauto As Double
        Dim T_jrauto As Double
        Dim T_jyauto As Double
        Dim T_dup1 As Integer
        Dim T_chk As String = "" '-- 체크유무
        Dim T_mcodegubun As String = "" '-- 모달리티
        Dim T_yscode As String = "" '-- 검사코드

        Dim ManGbn As String = ""

        ' ManGbn enables the PACS button further down only when it equals "Y", in either case.
        ManGbn = clientSetupRead("0002", "110")

        ' Setting RowCount to 0 empties the grid, so the rows below are appended starting from
        ' zero.
        spr_BangsaResult.Sheets(0).RowCount = 0

        Sql = ""
        Sql += vbLf + "SELECT DISTINCT gd_ymd, gd_gubun, gd_sebugubun"
        Sql += vbLf + "     , (CASE WHEN gd_weibgu = '1' then '입원' else '외래' end) as WEIBGU"
        Sql += vbLf + "FROM gd05 "
        Sql &= vbLf & "WHERE gd_chart = '" & Public_Main.JR.Chart & "' "
        If Public_Main.Hanbang = False Then
            Sql &= vbLf & " AND gd_saup = '" & Public_Main.JR.Saup & "' "
        End If
        Sql += vbLf + " AND gd_gubun = '" + Gubun + "' "

        '편의를 위하여 차트에 정상적으로 존재하지않는 자료를 조회할수있게 처리(별도동의)
        If chk_His.Checked = False Then
            ' With chk_His unchecked, only Ymd is shown, and the combo text gets the same "(*)"
            ' marker ChYmdAdd uses when PandokChk succeeds. With it checked, every gd05 date for
            ' the chart is listed.
            Sql += vbLf + " AND gd_ymd = '" + Ymd + "' "

            If PandokChk(Public_Main.JR.Chart, Public_Main.JR.yuhyung, Ymd) = True Then '--판독자 존재
                com_Ymd.Text = Dtrim(Ymd) + "(*)"
            Else
                com_Ymd.Text = Dtrim(Ymd)
            End If
        End If
        Sql += vbLf + " AND gd_dc <> '1' "
        Sql += vbLf + " ORDER BY gd_ymd DESC, gd_weibgu ASC, gd_gubun ASC "

        Ds1 = My_SELECT(DbConnection, Sql, WSREC.DBDir)

        ' With no headers, the grid gets 50 empty rows and nothing else is written.
        If Ds1.Rows.Count = 0 Then
            spr_BangsaResult.Sheets(0).RowCount = 50
            Ds1 = Nothing
            Exit Sub
        End If
        For index = 0 To Ds1.Rows.Count - 1
            T_ymd = Trim(Ds1.Rows(index).Item("gd_ymd") & "")
            T_gdGubun = Trim(Ds1.Rows(index).Item("gd_gubun") & "") '-- gd_Gubun(00:일반, 01:당뇨, 10:시티)
            T_gdsebu = Trim(Ds1.Rows(index).Item("gd_sebugubun") & "") '-- gd_sebu(1:정기, 6:일반, 5:당뇨, 9:수시,신환, A:채혈)

            ' AddRows at Rows.Count appends one row. Every later Rows.Count - 1 addresses that
            ' newest row, so cells must be written before the next AddRows.
            spr_BangsaResult.Sheets(0).AddRows(spr_BangsaResult.Sheets(0).Rows.Count, 1)
            Dim BorderDown = New LineBorder(Color.Blue, 1, False, True, False, False)
            spr_BangsaResult.Sheets(0).Rows(spr_BangsaResult.Sheets(0).Rows.Count - 1).Border = BorderDown
            spr_BangsaResult.Sheets(0).Cells(spr_BangsaResult.Sheets(0).Rows.Count - 1, 0).Value = Dtrim(T_ymd) '-- 검사일자
            spr_BangsaResult.Sheets(0).Cells(spr_BangsaResult.Sheets(0).Rows.Count - 1, 1).Value = Ds1.Rows(index).Item("WEIBGU")

            '-------------------------------------------------------------------------------------
            '-- 상세 데이터 조회 --------------------------------------------------------------------- Start
            '-------------------------------------------------------------------------------------
            T_ch = "ch" + Mid(Ds1.Rows(index).Item("gd_ymd"), 1, 6)
            ' The detail table is "ch" plus the first six characters of the header date, so a
            ' YYYYMMDD date reads chYYYYMM. TableCreate is called with that name before the table
            ' is queried.
            TableCreate(DbConnection, "support", WSREC.DBDir, T_ch)
            Sql = ""
            Sql += vbLf + "SELECT * FROM " + T_ch + " "
            Sql &= vbLf & "WHERE ch_chart = '" & Public_Main.JR.Chart & "' "
            If Public_Main.Hanbang = False Then
                Sql &= vbLf & " AND ch_saup = '" & Public_Main.JR.Saup & "' "
            End If
            ' Detail rows must match the header's date, gubun and sebugubun.
            Sql += vbLf + " AND ch_ymd = '" + T_ymd + "' "
            Sql += vbLf + " AND ch_gubun =  '" + T_gdGubun + "' "
            Sql += vbLf + " AND ch_sebugubun = '" + T_gdsebu + "' "
            Sql += vbLf + " AND ch_dc <> '1' "
            Sql += vbLf + " ORDER BY ch_ymd DESC, ch_weibgu ASC, ch_yuhyung ASC, ch_jinchal ASC, ch_dup1 ASC, ch_dup ASC "

            DtX = My_SELECT(DbConnection, Sql, WSREC.DBDir)

            If DtX.Rows.Count > 0 Then
                For chCnt = 0 To DtX.Rows.Count - 1
                    ' The first detail fills the header's row, and each later detail appends a new
                    ' row.
                    If chCnt <> 0 Then spr_BangsaResult.Sheets(0).AddRows(spr_BangsaResult.Sheets(0).Rows.Count, 1)

                    T_Saup = Trim(DtX.Rows(chCnt).Item("ch_saup") & "")              '-- 사업장기호
                    T_Weibgu = Trim(DtX.Rows(chCnt).Item("ch_weibgu") & "")          '-- 외래,입원구분(1:입원,2:외래,3:일반)
                    T_yuhyung = Trim(DtX.Rows(chCnt).Item("ch_yuhyung") & "")        '-- 유형
                    T_Jinchal = Trim(DtX.Rows(chCnt).Item("ch_jinchal") & "")        '-- 진찰과
                    T_ymd = Trim(DtX.Rows(chCnt).Item("ch_ymd") & "")                '-- 기준월
                    ' These assignments convert to Double and Integer implicitly. A DBNull or
                    ' non-numeric value in these columns throws here.
                    T_chauto = DtX.Rows(chCnt).Item("ch_auto")                       '-- 실시간>>2010(0.실시간선택 1.정상)
                    T_gdauto = DtX.Rows(chCnt).Item("ch_gdauto")                     '-- 일반>>5010-2(0.당뇨선택 1.정상)
                    T_jrauto = DtX.Rows(chCnt).Item("ch_jrauto")                     '-- 주례>>1010(0.주례선택 1.정상)
                    T_jyauto = DtX.Rows(chCnt).Item("ch_jyauto")                     '-- 단순>>1110
                    T_dup1 = DtX.Rows(chCnt).Item("ch_dup1")                         '-- 반복
                    T_chk = Trim(DtX.Rows(chCnt).Item("ch_chk") & "")                '-- 체크유무
                    T_mcodegubun = Trim(DtX.Rows(chCnt).Item("ch_mcodegubun") & "")  '-- 모달리티
                    T_yscode = Trim(DtX.Rows(chCnt).Item("ch_yscode") & "") '-- 검사코드

                    spr_BangsaResult.Sheets(0).Cells(spr_BangsaResult.Sheets(0).Rows.Count - 1, 2).Value = Dtrim(T_ymd)
                    ' Columns 3 and 4 become True only when ch_chk or ch_savechk is exactly "1";
                    ' any other value, including empty, gives False.
                    If Trim(T_chk) = "1" Then
                        spr_BangsaResult.Sheets(0).Cells(spr_BangsaResult.Sheets(0).Rows.Count - 1, 3).Value = True
                    Else
                        spr_BangsaResult.Sheets(0).Cells(spr_BangsaResult.Sheets(0).Rows.Count - 1, 3).Value = False
                    End If

                    If Trim(DtX.Rows(chCnt).Item("ch_savechk") & "") = "1" Then
                        spr_BangsaResult.Sheets(0).Cells(spr_BangsaResult.Sheets(0).Rows.Count - 1, 4).Value = True
                    Else
                        spr_BangsaResult.Sheets(0).Cells(spr_BangsaResult.Sheets(0).Rows.Count - 1, 4).Value = False
                    End If

                    spr_BangsaResult.Sheets(0).Cells(spr_BangsaResult.Sheets(0).Rows.Count - 1, 5).Value = T_yscode
                    spr_BangsaResult.Sheets(0).Cells(spr_BangsaResult.Sheets(0).Rows.Count - 1, 6).Value = Trim(DtX.Rows(chCnt).Item("ch_myung") & "")
                    spr_BangsaResult.Sheets(0).Cells(spr_BangsaResult.Sheets(0).Rows.Count - 1, 7).Value = Trim(DtX.Rows(chCnt).Item("ch_ilto") & "")
                    spr_BangsaResult.Sheets(0).Cells(spr_BangsaResult.Sheets(0).Rows.Count - 1, 8).Value = Trim(DtX.Rows(chCnt).Item("ch_Chongto") & "")
                    ' Column 9 is filled only when ch_submyung is numeric and exactly ten
                    ' characters long. The number is shown in the text, and otherwise the cell
                    ' stays blank.
                    If IsNumeric(Trim(DtX.Rows(chCnt).Item("ch_submyung") & "")) = True And Len(Trim(DtX.Rows(chCnt).Item("ch_submyung") & "")) = 10 Then
                        spr_BangsaResult.Sheets(0).Cells(spr_BangsaResult.Sheets(0).Rows.Count - 1, 9).Value = "판독완료(연번호 :" + Trim(DtX.Rows(chCnt).Item("ch_submyung") & "") + ")"
                    End If

                    ' VB's And does not short-circuit, so ModalitySeek runs for every detail row
                    ' even when an earlier condition is False. It receives the method's Ymd
                    ' argument, not the row's date. The red PACS button needs all five conditions
                    ' to hold.
                    If WSREC.Jaboyn = True And UCase(ManGbn) = "Y" And Trim(T_chk) = "1" And UCase(T_mcodegubun) = "M" And ModalitySeek(T_yscode, Ymd) <> "" Then
                        Dim BCell10 As New ButtonCellType
                        BCell10.Text = "PACS"
                        BCell10.ButtonColor = Color.Red
                        BCell10.TextColor = Color.White
                        spr_BangsaResult.Sheets(0).Cells(spr_BangsaResult.Sheets(0).Rows.Count - 1, 10).CellType = BCell10
                    Else
                        spr_BangsaResult.Sheets(0).Cells(spr_BangsaResult.Sheets(0).Rows.Count - 1, 10).Value = ""
                    End If
                    spr_BangsaResult.Sheets(0).Cells(spr_BangsaResult.Sheets(0).Rows.Count - 1, 11).Value = Trim(DtX.Rows(chCnt).Item("ch_username") & "")

                    ' Columns 12-23 copy the row's key values from the ch record, next to the
                    ' display columns.
                    spr_BangsaResult.Sheets(0).Cells(spr_BangsaResult.Sheets(0).Rows.Count - 1, 12).Value = Trim(T_Saup)         '-- 사업장기호
                    spr_BangsaResult.Sheets(0).Cells(spr_BangsaResult.Sheets(0).Rows.Count - 1, 13).Value = Trim(T_Weibgu)      '-- 외래,입원구분(1:입원,2:외래,3:일반)
                    spr_BangsaResult.Sheets(0).Cells(spr_BangsaResult.Sheets(0).Rows.Count - 1, 14).Value = Trim(T_yuhyung)     '-- 유형
                    spr_BangsaResult.Sheets(0).Cells(spr_BangsaResult.Sheets(0).Rows.Count - 1, 15).Value = Trim(T_Jinchal)     '-- 진찰과
                    spr_BangsaResult.Sheets(0).Cells(spr_BangsaResult.Sheets(0).Rows.Count - 1, 16).Value = Trim(T_ymd)           '-- 기준월
                    spr_BangsaResult.Sheets(0).Cells(spr_BangsaResult.Sheets(0).Rows.Count - 1, 17).Value = Trim(T_gdGubun)       '-- 일반,당뇨,시티(0,1,2)
                    spr_BangsaResult.Sheets(0).Cells(spr_BangsaResult.Sheets(0).Rows.Count - 1, 18).Value = Trim(T_gdsebu)        '-- 실시간, 주례, 단순
                    spr_BangsaResult.Sheets(0).Cells(spr_BangsaResult.Sheets(0).Rows.Count - 1, 19).Value = T_gdauto               '-- 일반>>5010-2(0.당뇨선택 1.정상)
                    spr_BangsaResult.Sheets(0).Cells(spr_BangsaResult.Sheets(0).Rows.Count - 1, 20).Value = T_chauto               '-- 실시간>>2010(0.실시간선택 1.정상)
                    spr_BangsaResult.Sheets(0).Cells(spr_BangsaResult.Sheets(0).Rows.Count - 1, 21).Value = T_jrauto               '-- 주례>>1010(0.주례선택 1.정상)
                    spr_BangsaResult.Sheets(0).Cells(spr_BangsaResult.Sheets(0).Rows.Count - 1, 22).Value = T_jyauto               '-- 단순>>1110
                    spr_BangsaResult.Sheets(0).Cells(spr_BangsaResult.Sheets(0).Rows.Count - 1, 23).Value = T_dup1                 '-- 반복

                    ' Columns 5 through 23 of the row are coloured red when ch_mcodegubun is "M"
                    ' and blue for any other value, including empty.
                    Select Case UCase(T_mcodegubun)
                        Case "M"
                            spr_BangsaResult.Sheets(0).Cells(spr_BangsaResult.Sheets(0).Rows.Count - 1, 5, spr_BangsaResult.Sheets(0).Rows.Count - 1, 23).ForeColor = Color.Red
                        Case Else
                            spr_BangsaResult.Sheets(0).Cells(spr_BangsaResult.Sheets(0).Rows.Count - 1, 5, spr_BangsaResult.Sheets(0).Rows.Count - 1, 23).ForeColor = Color.Blue
                    End Select
                Next
            End If
        Next
        '-------------------------------------------------------------------------------------
        '-- 상세 데이터 조회 --------------------------------------------------------------------- End
        '-------------------------------------------------------------------------------------
        Ds1 = Nothing
    End Sub

#End Region
    ''' <summary>
    ''' Lists bloodout rows joined to bloodin on barno. The patient is matched by fixed positions in
    ''' bo_key: 1-2 for saup and 6-13 for the chart. HisAdd True lists every out date up to and
    ''' including Ymd; False lists only Ymd.
    ''' </summary>
    Private Sub bloodList(ByVal Ymd As String, Optional ByVal HisAdd As Boolean = False)
        Dim Ds1 As New DataTable
        Dim Sql As String
        Dim strTemp As String = ""
        Dim Mcode As String = ""

        spr_BloodResult.Sheets(0).Rows.Count = 0

        Sql = ""
        Sql += vbLf + "SELECT * "
        Sql += vbLf + "FROM bloodout, bloodin"
        Sql += vbLf + "WHERE bo_barno = bi_barno "
        Sql &= vbLf & "  AND LEFT(bo_key, 2) = '" & Public_Main.JR.Saup & "' "
        Sql &= vbLf & "  AND MID(bo_key, 6, 8) = '" & Public_Main.JR.Chart & "' "

        If HisAdd = True Then
            Sql += vbLf + "  AND MID(bo_key, 21, 8 ) <= '" + Ymd + "' "
        Else
            Sql += vbLf + "  AND MID(bo_key, 21, 8 ) = '" + Ymd + "' "
        End If

        Sql += vbLf + "  AND bo_dc <> '1' "
        Sql += vbLf + "ORDER BY MID(bo_key, 21, 8 ) ASC, MID(bo_key, 4, 1) ASC, MID(bo_key, 15, 2) ASC, MID(bo_key, 18, 2) ASC, bo_yscode ASC, bo_dup ASC "

        Ds1 = My_SELECT(DbConnection, Sql, WSREC.DBDir)

        ' No rows leaves 50 blank rows.
        If Ds1.Rows.Count = 0 Then
            spr_BloodResult.Sheets(0).Rows.Count = 0
            spr_BloodResult.Sheets(0).Rows.Count = 50
            Ds1 = Nothing
            Exit Sub
        End If
        With spr_BloodResult.Sheets(0)
            ' Each joined record gets exactly one grid row, because TRow starts at 0 and rises
            ' once per record.
            .RowCount = Ds1.Rows.Count
            Dim TRow As Integer, DRow As DataRow
            For Each DRow In Ds1.Rows
                ' strEymd is the first eight characters of bo_outymd. The date cell is written
                ' only on the first row of each date group.
                Dim strEymd As String = Strings.Left(Trim(DRow.Item("bo_outymd") & ""), 8)
                Dim Mcode1 As String = Trim(DRow.Item("bo_yscode") & "")
                If strTemp <> strEymd Then
                    ' Format(Val(s), "0000-00-00") inserts hyphens into an eight-digit value, so
                    ' YYYYMMDD becomes YYYY-MM-DD. If the result is not a valid date, the cell is
                    ' left empty.
                    If IsDate(Format(Val(strEymd), "0000-00-00")) Then .Cells(TRow, 0).Value = Format(Val(strEymd), "0000-00-00")
                    strTemp = strEymd
                    ' Resetting Mcode at each new date makes the first code in every date group
                    ' get written, even when it repeats the previous group's code.
                    Mcode = "'"
                End If
                ' Within one date, consecutive records with the same bo_yscode show the code and
                ' name only on the first of them.
                If Mcode <> Mcode1 Then
                    ' Cells are addressed through named columns, so the sheet must define each of
                    ' these column names; a missing one fails here.
                    .Cells(TRow, .Columns("코드").Index).Value = Trim(Trim(DRow.Item("bo_yscode") & ""))
                    .Cells(TRow, .Columns("명칭").Index).Value = Trim(Trim(DRow.Item("bo_myung") & ""))
                    Mcode = Mcode1
                End If
                .Cells(TRow, .Columns("혈액번호").Index).Value = Trim(Trim(DRow.Item("bo_barno") & ""))
                .Cells(TRow, .Columns("혈액형").Index).Value = Trim(Trim(DRow.Item("bo_abotype") & ""))
                ' The bloodin dates are cut to their first eight characters before Dtrim.
                .Cells(TRow, .Columns("검사일자").Index).Value = Dtrim(Mid(Trim(DRow.Item("bi_testymd") & ""), 1, 8))
                .Cells(TRow, .Columns("검사자").Index).Value = Trim(Trim(DRow.Item("bo_tester") & ""))
                .Cells(TRow, .Columns("출고자").Index).Value = Trim(Trim(DRow.Item("bo_etc1") & ""))
                .Cells(TRow, .Columns("수령인").Index).Value = Trim(Trim(DRow.Item("bo_accepter") & ""))
                .Cells(TRow, .Columns("입고일자").Index).Value = Dtrim(Mid(Trim(DRow.Item("bi_inymd") & ""), 1, 8))
                .Cells(TRow, .Columns("유효기간").Index).Value = Dtrim(Mid(Trim(DRow.Item("bi_validymd") & ""), 1, 8))
                TRow += 1
            Next
        End With
        Ds1 = Nothing
    End Sub
End Class
