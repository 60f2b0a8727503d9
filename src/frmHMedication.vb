Option Strict Off
Option Explicit On

Imports cspModCommon.modCommon

''' <summary>
''' Records the day's herbal-medication administration for one inpatient chart in a two-sheet grid
''' and writes it back to the database. mSearch fills the "당일내역" sheet with today's hmd rows, and
''' History fills the second sheet with earlier dates grouped by day and item code. mSave checks the
''' user's rights and calls HmdSave, which writes each grid row to hmd and hmdlog. When setup flags
''' allow, HmdSave then pushes dose counts and status into month-suffixed JY, ji and JR tables.
''' Han_Saup is chosen on Load by Environment_Setting; Public_Main, DBNAME, JRTABLE and JYTABLE are
''' not assigned in this class and must be filled by the caller before searching or saving.
''' </summary>
Public Class frmHMedication
    '//차트번호
    Public Public_Main       '//메인 defult 인스턴스
    '//차트번호

    '//전송temp DB
    Public DBNAME As String = ""
    ''' <summary>
    ''' Table-name prefix: HmdSave appends the yyyyMM part of the chart date to it to build the
    ''' table whose jr_etc4 it recomputes.
    ''' </summary>
    Public JRTABLE As String = ""
    ''' <summary>
    ''' Same month-suffix rule: HmdSave updates jy_rilto, jy_bilto and jy_etc1 in the resulting
    ''' table, and History passes it to jyNameSeek when a record has no stored name.
    ''' </summary>
    Public JYTABLE As String = ""
    '//전송temp DB

    '//보험사코드
    Public Han_Saup As String = ""
    '//보험사코드

    Private Sub frmHMedication_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        ' Turns off the spreadsheet's insert-sheet tab so the set of sheets stays as designed,
        ' since the rest of the form addresses sheets 0 and 1 by position. Environment_Setting
        ' must run before any save, because Han_Saup is written into hmd and selects the database
        ' for the JY/JR updates.
        spr_HMedication.TabStripInsertTab = False
        '//환경설정
        Call Environment_Setting()
    End Sub

    ''' <summary>
    ''' Keeps the grid's active sheet in step with the submenu. Tab 0 shows today's sheet without
    ''' requerying; any other tab switches to the history sheet and reloads it from the database on
    ''' every click.
    ''' </summary>
    Private Sub stab_SubMenu_ItemClick(sender As Object, e As EventArgs) Handles stab_SubMenu.ItemClick
        If stab_SubMenu.SelectedTabIndex = 0 Then
            spr_HMedication.ActiveSheetIndex = 0
        Else
            spr_HMedication.ActiveSheetIndex = 1
            Call History()
        End If

    End Sub

    '//취소
    Public Sub mCancel()
        ' Clearing the row counts empties both sheets in the grid only; nothing is deleted from
        ' the database.
        spr_HMedication.Sheets(0).RowCount = 0
        spr_HMedication.Sheets(1).RowCount = 0
    End Sub
    '//취소

    '//조회
    Public Sub mSearch()
        Dim myDt As New DataTable
        Dim myRow As Integer = spr_HMedication.Sheets(0).RowCount
        Dim strSql As String
        Dim i As Integer
        Dim j As Integer = 0

        ' Sheets and columns are addressed by name, so renaming the sheet or a column in the
        ' designer breaks both this method and HmdSave.
        With spr_HMedication.Sheets("당일내역")
            ' The item and sub-item code columns are hidden but still filled below, because
            ' HmdSave reads them back when it saves.
            .Columns("항").Visible = False
            .Columns("목").Visible = False
            '//자료조회
            strSql = ""
            strSql = strSql & vbLf & "SELECT md_ymd, md_hcode, md_mcode, md_yscode, md_etc1, md_yongbup, md_chamgo, md_ilto, md_haesu, md_jyauto, md_auto "
            strSql = strSql & vbLf & "     , md_chk1, md_user1, md_time1"
            strSql = strSql & vbLf & "     , md_chk2, md_user2, md_time2"
            strSql = strSql & vbLf & "     , md_chk3, md_user3, md_time3"
            strSql = strSql & vbLf & "     , md_chk4, md_user4, md_time4"
            strSql = strSql & vbLf & "     , md_chk5, md_user5, md_time5"
            strSql = strSql & vbLf & "     , md_chk6, md_user6, md_time6"
            strSql = strSql & vbLf & "FROM hmd"
            ' Loads today's records only. The chart comes from the main form's chart text box and
            ' the date from the machine clock, whereas HmdSave writes with Gan.Chart and Gan.Ymd.
            strSql = strSql & vbLf & "WHERE md_chart  = '" & SqlText(Public_Main.txt_chart.Text) & "'"
            strSql = strSql & vbLf & "AND md_ymd = '" & Format(Date.Now, "yyyyMMdd") & "'"
            strSql = strSql & vbLf & "ORDER BY md_dup, md_hcode ASC"
            myDt = My_SELECT(DbConnection, strSql, WSREC.DBDir)
            '//자료조회

            If myDt.Rows.Count > 0 Then
                With spr_HMedication.Sheets("당일내역")
                    ' Sizing the sheet to the result count before the loop lets each record go
                    ' straight into row i; j stays 0, so i + j is just i. When the query returns
                    ' nothing, this block is skipped and the sheet keeps whatever rows it already
                    ' held.
                    .RowCount = myDt.Rows.Count
                    For i = 0 To myDt.Rows.Count - 1
                        .Cells(i + j, .Columns("코드").Index).Value = myDt.Rows(i).Item("md_yscode")         '//토탈코드
                        .Cells(i + j, .Columns("처방명칭").Index).Value = myDt.Rows(i).Item("md_etc1")       '//명칭
                        .Cells(i + j, .Columns("항").Index).Value = myDt.Rows(i).Item("md_hcode")            '//항코드
                        .Cells(i + j, .Columns("목").Index).Value = myDt.Rows(i).Item("md_mcode")            '//목코드
                        .Cells(i + j, .Columns("횟수").Index).Value = myDt.Rows(i).Item("md_haesu")          '//횟수
                        .Cells(i + j, .Columns("용법").Index).Value = myDt.Rows(i).Item("md_yongbup")        '//용법
                        .Cells(i + j, .Columns("참고").Index).Value = myDt.Rows(i).Item("md_chamgo")         '//참고
                        ' Val followed by "#,###.0000" gives four decimals with thousands
                        ' separators. For example, 1234.5 becomes "1,234.5000", and 0.5 becomes
                        ' ".5000" because # prints no leading zero.
                        .Cells(i + j, .Columns("일투").Index).Value = Format(Val(myDt.Rows(i).Item("md_ilto")), "#,###.0000")                  '//일투
                        ' Stored flags are text; only "1" ticks the check box, and any other value
                        ' shows it unticked.
                        .Cells(i + j, .Columns("c1").Index).Value = IIf(myDt.Rows(i).Item("md_chk1") = "1", True, False)
                        .Cells(i + j, .Columns("간호사1").Index).Value = myDt.Rows(i).Item("md_user1")
                        ' Times are stored as digits without a colon: Val("930") is 930, which
                        ' Format "00:00" prints as "09:30". A blank stored time stays blank
                        ' instead of becoming "00:00".
                        .Cells(i + j, .Columns("시간1").Index).Value = IIf(Trim(myDt.Rows(i).Item("md_time1")) <> "", Format(Val(myDt.Rows(i).Item("md_time1")), "00:00"), "")
                        .Cells(i + j, .Columns("c2").Index).Value = IIf(myDt.Rows(i).Item("md_chk2") = "1", True, False)
                        .Cells(i + j, .Columns("간호사2").Index).Value = myDt.Rows(i).Item("md_user2")
                        .Cells(i + j, .Columns("시간2").Index).Value = IIf(Trim(myDt.Rows(i).Item("md_time2")) <> "", Format(Val(myDt.Rows(i).Item("md_time2")), "00:00"), "")
                        .Cells(i + j, .Columns("c3").Index).Value = IIf(myDt.Rows(i).Item("md_chk3") = "1", True, False)
                        .Cells(i + j, .Columns("간호사3").Index).Value = myDt.Rows(i).Item("md_user3")
                        .Cells(i + j, .Columns("시간3").Index).Value = IIf(Trim(myDt.Rows(i).Item("md_time3")) <> "", Format(Val(myDt.Rows(i).Item("md_time3")), "00:00"), "")
                        .Cells(i + j, .Columns("c4").Index).Value = IIf(myDt.Rows(i).Item("md_chk4") = "1", True, False)
                        .Cells(i + j, .Columns("간호사4").Index).Value = myDt.Rows(i).Item("md_user4")
                        .Cells(i + j, .Columns("시간4").Index).Value = IIf(Trim(myDt.Rows(i).Item("md_time4")) <> "", Format(Val(myDt.Rows(i).Item("md_time4")), "00:00"), "")
                        .Cells(i + j, .Columns("c5").Index).Value = IIf(myDt.Rows(i).Item("md_chk5") = "1", True, False)
                        .Cells(i + j, .Columns("간호사5").Index).Value = myDt.Rows(i).Item("md_user5")
                        .Cells(i + j, .Columns("시간5").Index).Value = IIf(Trim(myDt.Rows(i).Item("md_time5")) <> "", Format(Val(myDt.Rows(i).Item("md_time5")), "00:00"), "")
                        .Cells(i + j, .Columns("c6").Index).Value = IIf(myDt.Rows(i).Item("md_chk6") = "1", True, False)
                        .Cells(i + j, .Columns("간호사6").Index).Value = myDt.Rows(i).Item("md_user6")
                        .Cells(i + j, .Columns("시간6").Index).Value = IIf(Trim(myDt.Rows(i).Item("md_time6")) <> "", Format(Val(myDt.Rows(i).Item("md_time6")), "00:00"), "")
                        .Cells(i + j, .Columns("jyauto").Index).Value = myDt.Rows(i).Item("md_jyauto")
                        ' mdauto carries the hmd key. HmdSave reads it back by name, and a nonzero
                        ' value there makes it update the existing record instead of inserting a
                        ' new one.
                        .Cells(i + j, .Columns("mdauto").Index).Value = myDt.Rows(i).Item("md_auto")
                    Next
                End With
            End If
        End With
        myDt = Nothing
        ' Setting merge policy Always for every row (index -1) and for column 0 lets adjacent
        ' cells with equal values display as one cell.
        Call spr_HMedication.Sheets(0).SetRowMerge(-1, FarPoint.Win.Spread.Model.MergePolicy.Always)
        Call spr_HMedication.Sheets(0).SetColumnMerge(0, FarPoint.Win.Spread.Model.MergePolicy.Always)
    End Sub
    '//조회

    '//과거내역
    Public Sub History()
        Dim myDt As New DataTable
        Dim strSql As String
        ' strDate starts as today for the query cutoff and is then reused inside the loop to hold
        ' each record's own date.
        Dim strDate As String = Format(Date.Now, "yyyyMMdd")
        Dim lngRow As Integer
        Dim int As Integer
        Dim i As Integer
        Dim strYcode As String = ""
        Dim strHcode As String = ""
        Dim strSelecte As String = ""
        Dim j As Integer
        Dim strTemp As String = ""

        ' Lowered blue bevel with only the last side flag set, so only one edge is drawn; it marks
        ' the first row of each date group.
        Dim BOLDbdr As New FarPoint.Win.BevelBorder(FarPoint.Win.BevelBorderType.Lowered, Color.Blue, Color.Blue, 1, False, False, False, True)

        strTemp = ""
        '//과거내역
        strSql = ""
        ' Reads everything before today except records with md_dc = '1', newest date first and by
        ' md_dup within a day. Unlike mSearch, the chart comes from Gan.Chart and is not passed
        ' through SqlText.
        strSql = strSql & vbLf & "SELECT * FROM hmd "
        strSql = strSql & vbLf & "WHERE md_chart = '" & Public_Main.Gan.Chart & "' "
        strSql = strSql & vbLf & "AND md_ymd < '" & strDate & "'"
        strSql = strSql & vbLf & "AND md_dc <> '1' "
        strSql = strSql & vbLf & "ORDER BY md_ymd DESC, md_dup ASC "
        myDt = My_SELECT(DbConnection, strSql, WSREC.DBDir)
        '//과거내역

        If myDt.Rows.Count > 0 Then
            '//시트과거내역
            spr_HMedication.Sheets(1).RowCount = 0
            '//시트과거내역

            '//출력
            lngRow = 0
            ' The sheet is cleared only when past records exist; if there are none, the previously
            ' shown history stays. Each record appends at least one row, and lngRow always points
            ' at the last row, so cell writes land on the newest row.
            For i = 0 To myDt.Rows.Count - 1
                spr_HMedication.Sheets(1).AddRows(spr_HMedication.Sheets(1).RowCount, 1)
                lngRow = spr_HMedication.Sheets(1).RowCount - 1
                ' Appending "" turns a null column value into an empty string before Trim.
                strSelecte = Trim(myDt.Rows(i).Item("md_hcode") & "")
                strDate = Trim(myDt.Rows(i).Item("md_ymd") & "")
                ' strTemp holds the previous record's date, and a change opens a new day group.
                ' The date goes into column 0 of the new row, that row gets the border, and
                ' strHcode is reset so the first item of the day starts a code header.
                If Trim(strTemp) <> Trim(strDate) Then         '//날짜 구분 및 스타일
                    spr_HMedication.Sheets(1).Cells(lngRow, 0).Value = Dtrim(strDate)
                    spr_HMedication.Sheets(1).Rows(lngRow).Border = BOLDbdr

                    strTemp = strDate '//날짜 구분 및 스타일

                    strHcode = ""
                End If

                ' A change of md_hcode within a day turns the current row into a header. Code "03"
                ' or "04" gets a caption in column 2 and a coloured band from column 1 to the last
                ' column; other codes get an empty header row. The record then goes on a freshly
                ' added row below, so codes 03, 03, 04 on one day give: date/Medicine header, two
                ' rows, Injection header, one row. If md_hcode is blank right after a date change,
                ' no header is added and the record shares the date row.
                If Trim(strHcode) <> Trim(strSelecte) Then
                    If Trim(strSelecte) = "03" Then
                        spr_HMedication.Sheets(1).Cells(lngRow, 2).Value = "Medicine"
                        For j = 1 To spr_HMedication.Sheets(1).ColumnCount - 1
                            spr_HMedication.Sheets(1).Cells(lngRow, j).BackColor = ConvertToRbg("C0FFFF")
                        Next
                    ElseIf Trim(strSelecte) = "04" Then
                        spr_HMedication.Sheets(1).Cells(lngRow, 2).Value = "Injection"
                        For j = 1 To spr_HMedication.Sheets(1).ColumnCount - 1
                            spr_HMedication.Sheets(1).Cells(lngRow, j).BackColor = ConvertToRbg("F3C6A5")
                        Next
                    End If


                    strHcode = Trim(strSelecte)

                    spr_HMedication.Sheets(1).AddRows(spr_HMedication.Sheets(1).RowCount, 1)
                    lngRow = spr_HMedication.Sheets(1).RowCount - 1
                End If
                spr_HMedication.Sheets(1).Cells(lngRow, 1).Value = Trim(myDt.Rows(i).Item("md_yscode") & "")

                '//헤더 아이템
                strYcode = Trim(myDt.Rows(i).Item("md_etc1") & "")
                ' The stored name wins. When md_etc1 is empty, jyNameSeek looks the name up in the
                ' JY table of that record's month (JYTABLE plus yyyyMM of md_ymd).
                If Trim(strYcode) = "" Then
                    strYcode = jyNameSeek(DBNAME, JYTABLE & Mid(strDate, 1, 6), myDt.Rows(i).Item("md_jyauto"), Han_Saup, Public_Main.Gan.Chart, strDate, False)
                End If

                ' md_haesu decides how many of the time slots are reformatted below.
                int = myDt.Rows(i).Item("md_haesu")

                Dim arrTime() As String
                ' An upper bound of 6 gives seven slots, indexes 0 to 6; the record fills 0 to 5.
                ReDim Preserve arrTime(6)
                arrTime(0) = Replace(Trim(myDt.Rows(i).Item("md_time1") & ""), ":", "")
                arrTime(1) = Replace(Trim(myDt.Rows(i).Item("md_time2") & ""), ":", "")
                arrTime(2) = Replace(Trim(myDt.Rows(i).Item("md_time3") & ""), ":", "")
                arrTime(3) = Replace(Trim(myDt.Rows(i).Item("md_time4") & ""), ":", "")
                arrTime(4) = Replace(Trim(myDt.Rows(i).Item("md_time5") & ""), ":", "")
                arrTime(5) = Replace(Trim(myDt.Rows(i).Item("md_time6") & ""), ":", "")

                ' Only the first md_haesu slots are normalized: numeric text such as "0930"
                ' becomes "09:30", and anything else becomes blank. Slots past md_haesu keep their
                ' colon-stripped text, such as "1400".
                For j = 0 To int - 1
                    If IsNumeric(arrTime(j)) Then
                        arrTime(j) = Format(Val(arrTime(j)), "00:00")
                    Else
                        arrTime(j) = ""
                    End If
                Next

                ' Fixed column positions: 1 code, 2 name, 3 note, 4 usage, 5 daily dose, then
                ' check/nurse/time triplets in 6 to 23, and item code, sub-item code and count in
                ' 24 to 26. Check flags are shown as raw text here, not as check boxes as on
                ' today's sheet.
                spr_HMedication.Sheets(1).Cells(lngRow, 2).Value = Trim(strYcode)                                                           '//명칭
                spr_HMedication.Sheets(1).Cells(lngRow, 3).Value = Trim(myDt.Rows(i).Item("md_chamgo") & "")                                '//참고사항
                spr_HMedication.Sheets(1).Cells(lngRow, 4).Value = Trim(myDt.Rows(i).Item("md_yongbup") & "")                               '//용법
                spr_HMedication.Sheets(1).Cells(lngRow, 5).Value = myDt.Rows(i).Item("md_ilto")                                             '//일투
                spr_HMedication.Sheets(1).Cells(lngRow, 6).Value = Trim(myDt.Rows(i).Item("md_chk1") & "")                                 '//체크 1
                spr_HMedication.Sheets(1).Cells(lngRow, 7).Value = Trim(myDt.Rows(i).Item("md_user1") & "")                                 '//간호사 1
                spr_HMedication.Sheets(1).Cells(lngRow, 8).Value = arrTime(0)                                        '//시간 1
                spr_HMedication.Sheets(1).Cells(lngRow, 9).Value = Trim(myDt.Rows(i).Item("md_chk2") & "")                                 '//체크 2
                spr_HMedication.Sheets(1).Cells(lngRow, 10).Value = Trim(myDt.Rows(i).Item("md_user2") & "")                               '//간호사 2
                spr_HMedication.Sheets(1).Cells(lngRow, 11).Value = arrTime(1)                                       '//시간 2
                spr_HMedication.Sheets(1).Cells(lngRow, 12).Value = Trim(myDt.Rows(i).Item("md_chk3") & "")                                '//체크 3
                spr_HMedication.Sheets(1).Cells(lngRow, 13).Value = Trim(myDt.Rows(i).Item("md_user3") & "")                               '//간호사 3
                spr_HMedication.Sheets(1).Cells(lngRow, 14).Value = arrTime(2)                                       '//시간 3
                spr_HMedication.Sheets(1).Cells(lngRow, 15).Value = Trim(myDt.Rows(i).Item("md_chk4") & "")                                '//체크 4
                spr_HMedication.Sheets(1).Cells(lngRow, 16).Value = Trim(myDt.Rows(i).Item("md_user4") & "")                               '//간호사 4
                spr_HMedication.Sheets(1).Cells(lngRow, 17).Value = arrTime(3)                                       '//시간 4
                spr_HMedication.Sheets(1).Cells(lngRow, 18).Value = Trim(myDt.Rows(i).Item("md_chk5") & "")                                '//체크 5
                spr_HMedication.Sheets(1).Cells(lngRow, 19).Value = Trim(myDt.Rows(i).Item("md_user5") & "")                               '//간호사 5
                spr_HMedication.Sheets(1).Cells(lngRow, 20).Value = arrTime(4)                                       '//시간 5
                spr_HMedication.Sheets(1).Cells(lngRow, 21).Value = Trim(myDt.Rows(i).Item("md_chk6") & "")                                '//체크 6
                spr_HMedication.Sheets(1).Cells(lngRow, 22).Value = Trim(myDt.Rows(i).Item("md_user6") & "")                               '//간호사 6
                spr_HMedication.Sheets(1).Cells(lngRow, 23).Value = arrTime(5)                                       '//시간 6
                spr_HMedication.Sheets(1).Cells(lngRow, 24).Value = myDt.Rows(i).Item("md_hcode")                                           '//항코드
                spr_HMedication.Sheets(1).Cells(lngRow, 25).Value = myDt.Rows(i).Item("md_mcode")                                           '//목코드
                spr_HMedication.Sheets(1).Cells(lngRow, 26).Value = myDt.Rows(i).Item("md_haesu")                                           '//횟수
            Next
        End If
        myDt = Nothing
    End Sub
    '//과거내역

    Public Sub mSave()
        ' Only a user whose aInsert flag is exactly "1" may save; otherwise the message names the
        ' user and the method ends without touching the data.
        If Trim(Public_Main.mUsrR.aInsert) <> "1" Then
            Call Msg(Public_Main.mUsrR.Name & "님은 `입력`권한이 없습니다.!!" & vbCrLf & vbCrLf & "권한관리자에게 문의하세요.!!", MessageBoxButtons.OK, 1, "")
            Exit Sub
        End If

        If Msg("한방투약기록을 저장하시겠습니까?", MessageBoxButtons.YesNo, 1, "") <> System.Windows.Forms.DialogResult.Yes Then Exit Sub
        ' The chart check comes after the confirmation, so an empty chart silently ends the save
        ' after the user has answered Yes.
        If Trim(Public_Main.Gan.Chart) = "" Then Exit Sub    '//차트번호 또는 입원일자 확인

        ' Gan.Ymd is passed as the date, so hmdlog rows and the month-suffixed table names follow
        ' the chart's date, not the clock date mSearch uses to load.
        Call HmdSave(Public_Main.Gan.Ymd)

    End Sub


    ''' <summary>
    ''' Writes every grid row that has a code back to the database. For each row it normalizes the
    ''' six check/nurse/time slots, counts confirmed doses into tempIlto and derives a status in
    ''' strRdc. It then inserts or updates hmd and its hmdlog copy, and under Setup206 updates the
    ''' JY row (and under Setup204 the ji row). After all rows, it recomputes jr_etc4 once for each
    ''' distinct key gathered in arrJy.
    ''' </summary>
    Private Sub HmdSave(Ymd As String)
        Dim myDt As New DataTable
        Dim strSql As String
        Dim i, j As Integer
        Dim strHcode As String = "", strMcode As String = ""
        Dim strYcode As String = "", strYongbup As String = "", strChamgo As String = ""
        Dim strIlto As String = ""
        Dim strChk1 As String = "", strUser1 As String = "", strTime1 As String = ""
        Dim strChk2 As String = "", strUser2 As String = "", strTime2 As String = ""
        Dim strChk3 As String = "", strUser3 As String = "", strTime3 As String = ""
        Dim strChk4 As String = "", strUser4 As String = "", strTime4 As String = ""
        Dim strChk5 As String = "", strUser5 As String = "", strTime5 As String = ""
        Dim strChk6 As String = "", strUser6 As String = "", strTime6 As String = ""
        Dim strEtc1 As String = "", strEtc2 As String = ""

        Dim strNurse As String = ""
        Dim strHaesu As String = ""

        Dim strJrTable As String = ""
        Dim strJyTable As String = ""
        Dim strjiTable As String = ""

        Dim strRdc As String = ""
        Dim strChartEtc1 As String = ""

        Dim lngJrauto As Double
        Dim dblJrauto As Double
        Dim arrJy() As Double

        Dim dupCode As Long

        Dim strJrilto As String = ""
        Dim strJyEtc1 As String = ""
        Dim strDate As String = ""

        Dim halfRec As Boolean
        Dim fullRec As Boolean

        Dim mdAuto As Double
        Dim pseRec As Double
        Dim tempIlto As Long
        Dim tempUser As String = ""


        ' The nurse chosen in the combo box; it becomes the default nurse for any ticked slot that
        ' has none.
        strNurse = Trim(com_mNurse.Text)
        ' arrJy collects the distinct column-27 values seen in this save. Index 0 is a
        ' placeholder, and every loop over the array starts at 1.
        ReDim arrJy(0)


        With spr_HMedication.Sheets("당일내역")
            For i = 0 To .RowCount - 1
                '//시트변수
                strYcode = .Cells(i, .Columns("코드").Index).Value
                ' Rows with a blank code are skipped entirely.
                If Trim(strYcode) <> "" Then
                    strEtc1 = .Cells(i, .Columns("처방명칭").Index).Value
                    strYongbup = .Cells(i, .Columns("용법").Index).Value
                    strChamgo = .Cells(i, .Columns("참고").Index).Value
                    ' strIlto and strHaesu are strings that receive numbers. Non-numeric cells
                    ' leave them at "0", and both are later written unquoted into the UPDATE
                    ' statements.
                    strIlto = 0
                    If IsNumeric(.Cells(i, .Columns("일투").Index).Value) = True Then
                        strIlto = CDbl(.Cells(i, .Columns("일투").Index).Value)
                    End If
                    ' CBool of the check cell turns the check box into "1" or "0".
                    strChk1 = IIf(CBool(.Cells(i, .Columns("c1").Index).Value), "1", "0")
                    strUser1 = .Cells(i, .Columns("간호사1").Index).Value
                    ' Colons are removed so times go back to the digit form that mSearch reads,
                    ' e.g. "09:30" becomes "0930".
                    strTime1 = Replace(.Cells(i, .Columns("시간1").Index).Value, ":", "")
                    strChk2 = IIf(CBool(.Cells(i, .Columns("c2").Index).Value), "1", "0")
                    strUser2 = .Cells(i, .Columns("간호사2").Index).Value
                    strTime2 = Replace(.Cells(i, .Columns("시간2").Index).Value, ":", "")
                    strChk3 = IIf(CBool(.Cells(i, .Columns("c3").Index).Value), "1", "0")
                    strUser3 = .Cells(i, .Columns("간호사3").Index).Value
                    strTime3 = Replace(.Cells(i, .Columns("시간3").Index).Value, ":", "")
                    strChk4 = IIf(CBool(.Cells(i, .Columns("c4").Index).Value), "1", "0")
                    strUser4 = .Cells(i, .Columns("간호사4").Index).Value
                    strTime4 = Replace(.Cells(i, .Columns("시간4").Index).Value, ":", "")
                    strChk5 = IIf(CBool(.Cells(i, .Columns("c5").Index).Value), "1", "0")
                    strUser5 = .Cells(i, .Columns("간호사5").Index).Value
                    strTime5 = Replace(.Cells(i, .Columns("시간5").Index).Value, ":", "")
                    strChk6 = IIf(CBool(.Cells(i, .Columns("c6").Index).Value), "1", "0")
                    strUser6 = .Cells(i, .Columns("간호사6").Index).Value
                    strTime6 = Replace(.Cells(i, .Columns("시간6").Index).Value, ":", "")

                    strHcode = Trim(.Cells(i, .Columns("항").Index).Value)             '//항코드
                    strMcode = Trim(.Cells(i, .Columns("목").Index).Value)             '//목코드
                    strHaesu = 0
                    If IsNumeric(.Cells(i, .Columns("횟수").Index).Value) Then
                        strHaesu = CInt(.Cells(i, .Columns("횟수").Index).Value)            '//횟수
                    End If
                    lngJrauto = 0
                    ' Columns 26 and 27 are read by position, not by name. The value from 26
                    ' (lngJrauto) keys md_jyauto, mdDupSeek and the JY update; the value from 27
                    ' (dblJrauto) keys arrJy, jiAutoSeek and the JR update.
                    If IsNumeric(.Cells(i, 26).Value) = True Then    '//JYAuto
                        lngJrauto = CDbl(.Cells(i, 26).Value)
                    End If
                    dblJrauto = 0
                    If IsNumeric(.Cells(i, 27).Value) = True Then    '//JRAuto
                        dblJrauto = CDbl(.Cells(i, 27).Value)
                    End If
                    mdAuto = Val(.Cells(i, .Columns("mdauto").Index).Value & "")
                    ' Written as md_username on insert; it defaults to the logged-in user's ID
                    ' when the cell is blank.
                    tempUser = Trim(.Cells(i, .Columns("user").Index).Value)              '//사용자 id
                    If Trim(tempUser) = "" Then
                        tempUser = Trim(Public_Main.mUsrR.ID)
                    End If

                    ' Columns 29 and 30 carry the existing jy_etc1 user list and timestamp list,
                    ' which the Setup206 block appends to.
                    strJyEtc1 = Trim(.Cells(i, 29).Value)            '//jy_etc1 사용자
                    strDate = Trim(.Cells(i, 30).Value)              '//jy_etc1 시간


                    ' Linear search of arrJy from index 1. When the loop runs to the end without
                    ' Exit For, j equals UBound + 1 and the value is appended. For example, values
                    ' 10, 10, 12 across three rows leave arrJy as 0, 10, 12.
                    For j = 1 To UBound(arrJy)
                        If arrJy(j) = dblJrauto Then Exit For
                    Next
                    If j > UBound(arrJy) Then
                        ReDim Preserve arrJy(UBound(arrJy) + 1)
                        arrJy(UBound(arrJy)) = dblJrauto
                    End If

                    ' Per-row flags: tempIlto counts slots ticked with a time, halfRec turns False
                    ' when some slot has a time but no tick, and fullRec turns True when some slot
                    ' has both.
                    tempIlto = 0
                    halfRec = True
                    fullRec = False
                    strRdc = 0

                    ' Every slot follows the same rule. A blank time forces the check to "0", so a
                    ' tick without a time is dropped. A ticked slot gets the form's nurse if it
                    ' has none, sets fullRec and adds one dose; an unticked slot loses its nurse
                    ' and clears halfRec if it still holds a time. Example: slot 1 ticked at
                    ' "0900" and slot 2 at "1300" unticked give tempIlto 1, fullRec True and
                    ' halfRec False.
                    If Trim(strTime1) = "" Then strChk1 = 0
                    If Trim(strChk1) >= "1" Then
                        If Trim(strUser1) = "" Then strUser1 = Trim(strNurse)
                        If Trim(strTime1) <> "" Then
                            fullRec = True
                            If Trim(strChk1) = "1" Then tempIlto = tempIlto + 1
                        End If
                    Else
                        strUser1 = ""
                        If Trim(strTime1) <> "" Then halfRec = False
                    End If

                    If Trim(strTime2) = "" Then strChk2 = 0
                    If Trim(strChk2) >= "1" Then
                        If Trim(strUser2) = "" Then strUser2 = Trim(strNurse)
                        If Trim(strTime2) <> "" Then
                            fullRec = True
                            If Trim(strChk2) = "1" Then tempIlto = tempIlto + 1
                        End If
                    Else
                        strUser2 = ""
                        If Trim(strTime2) <> "" Then halfRec = False
                    End If

                    If Trim(strTime3) = "" Then strChk3 = 0
                    If Trim(strChk3) >= "1" Then
                        If Trim(strUser3) = "" Then strUser3 = Trim(strNurse)
                        If Trim(strTime3) <> "" Then
                            fullRec = True
                            If Trim(strChk3) = "1" Then tempIlto = tempIlto + 1
                        End If
                    Else
                        strUser3 = ""
                        If Trim(strTime3) <> "" Then halfRec = False
                    End If

                    If Trim(strTime4) = "" Then strChk4 = 0
                    If Trim(strChk4) >= "1" Then
                        If Trim(strUser4) = "" Then strUser4 = Trim(strNurse)
                        If Trim(strTime4) <> "" Then
                            fullRec = True
                            If Trim(strChk4) = "1" Then tempIlto = tempIlto + 1
                        End If
                    Else
                        strUser4 = ""
                        If Trim(strTime4) <> "" Then halfRec = False
                    End If

                    If Trim(strTime5) = "" Then strChk5 = 0
                    If Trim(strChk5) >= "1" Then
                        If Trim(strUser5) = "" Then strUser5 = Trim(strNurse)
                        If Trim(strTime5) <> "" Then
                            fullRec = True
                            If Trim(strChk5) = "1" Then tempIlto = tempIlto + 1
                        End If
                    Else
                        strUser5 = ""
                        If Trim(strTime5) <> "" Then halfRec = False
                    End If

                    If Trim(strTime6) = "" Then strChk6 = 0
                    If Trim(strChk6) >= "1" Then
                        If Trim(strUser6) = "" Then strUser6 = Trim(strNurse)
                        If Trim(strTime6) <> "" Then
                            fullRec = True
                            If Trim(strChk6) = "1" Then tempIlto = tempIlto + 1
                        End If
                    Else
                        strUser6 = ""
                        If Trim(strTime6) <> "" Then halfRec = False
                    End If

                    ' The dose count never exceeds the row's count: with md_haesu 2 and three
                    ' confirmed slots, tempIlto becomes 2.
                    If tempIlto > Val(strHaesu) Then tempIlto = Val(strHaesu)
                    '//차팅유무
                    strRdc = 0
                    If halfRec Then
                        strRdc = 1
                    ElseIf fullRec Then
                        strRdc = 2
                    End If
                    '//차팅유무

                    '//hmd 자료 저장
                    If mdAuto = 0 Then
                        ' mdAuto 0 means the row has no hmd record yet, so a new one is created;
                        ' mdDupSeek supplies its md_dup value for this key, chart and date.
                        dupCode = mdDupSeek(lngJrauto, Han_Saup, Public_Main.Gan.Chart, Public_Main.Gan.Ymd, "hmd")
                        strSql = ""
                        ' REPLACE INTO with md_auto NULL lets the database assign the key (MySQL
                        ' syntax, as the LIMIT clauses below also show). Unused columns are
                        ' written as empty strings or NULL, and md_dc as '0'.
                        strSql = strSql & vbLf & "REPLACE INTO hmd "
                        strSql = strSql & vbLf & "      (md_auto, md_saup, md_chart, md_ibymd, md_ymd, md_dup, md_teymd, md_yuhyung, md_bscode, md_jinchal, md_suname, md_jumin, md_nurse"
                        strSql = strSql & vbLf & "     , md_weymd, md_ilto, md_haesu, md_hcode, md_mcode, md_yongbup, md_chamgo, md_yscode, md_chk1, md_user1, md_time1, md_chk2, md_user2"
                        strSql = strSql & vbLf & "     , md_time2, md_chk3, md_user3, md_time3, md_chk4, md_user4, md_time4, md_chk5, md_user5, md_time5, md_chk6, md_user6, md_time6"
                        strSql = strSql & vbLf & "     , md_username, md_jyauto, md_etc1, md_etc2, md_etc3, md_etc4, md_etc5, md_dc, md_sign1, md_sign2, md_sign3, md_sign4, md_sign5"
                        strSql = strSql & vbLf & "     , md_sign6, md_cert1, md_cert2, md_cert3, md_cert4, md_cert5, md_cert6, md_etc6, md_etc7, md_etc8, md_etc9, md_etc10 ) "
                        strSql = strSql & vbLf & " VALUES ( "
                        strSql = strSql & vbLf & "       Null , '" & SqlText(Han_Saup) & "', '" & SqlText(Public_Main.Gan.Chart) & "', '" & SqlText(Public_Main.Gan.Ibymd) & "', '" & SqlText(Public_Main.Gan.Ymd) & "', " & dupCode & ", '" & SqlText(Public_Main.Gan.Teymd) & "'"
                        strSql = strSql & vbLf & "     , '" & SqlText(Public_Main.Gan.Yuhyung) & "', '" & SqlText(Public_Main.Gan.Bscode) & "', '" & SqlText(Public_Main.Gan.Jinchal) & "', '" & SqlText(Public_Main.Gan.Suname) & "', '', '" & SqlText(strNurse) & "'"
                        strSql = strSql & vbLf & "     , '', '" & strIlto & "', '" & strHaesu & "', '" & SqlText(strHcode) & "', '" & SqlText(strMcode) & "', '" & SqlText(strYongbup) & "', '" & SqlText(strChamgo) & "', '" & SqlText(strYcode) & "'"
                        strSql = strSql & vbLf & "     , '" & SqlText(strChk1) & "', '" & SqlText(strUser1) & "', '" & SqlText(strTime1) & "', '" & SqlText(strChk2) & "', '" & SqlText(strUser2) & "', '" & SqlText(strTime2) & "', '" & SqlText(strChk3) & "'"
                        strSql = strSql & vbLf & "     , '" & SqlText(strUser3) & "', '" & SqlText(strTime3) & "', '" & SqlText(strChk4) & "', '" & SqlText(strUser4) & "', '" & SqlText(strTime4) & "', '" & SqlText(strChk5) & "', '" & SqlText(strUser5) & "'"
                        strSql = strSql & vbLf & "     , '" & SqlText(strTime5) & "', '" & SqlText(strChk6) & "', '" & SqlText(strUser6) & "', '" & SqlText(strTime6) & "', '" & SqlText(tempUser) & "', " & lngJrauto & ", '" & SqlText(strEtc1) & "', '" & SqlText(strEtc2) & "'"
                        strSql = strSql & vbLf & "     , '', '', '', '0', NULL, NULL, NULL, NULL, NULL, NULL, '', '', '', '', '', '', '', '', '', '', '' ) "

                        Call My_EXECUTE(DbConnection, strSql, WSREC.DBDir)

                        ' The new key is fetched back with mdAutoSeek because the hmdlog row must
                        ' carry the same md_auto; this is why the hmd insert has to run first.
                        mdAuto = mdAutoSeek(Han_Saup, Public_Main.Gan.Chart, Public_Main.Gan.Ymd, lngJrauto, True)

                        '//로그 테이블 저장
                        strSql = ""
                        ' hmdlog receives the same values and key, except that md_ymd comes from
                        ' the Ymd argument rather than Gan.Ymd; through mSave these are the same
                        ' value.
                        strSql = strSql & vbLf & "REPLACE INTO hmdlog "
                        strSql = strSql & vbLf & "      (md_auto, md_saup, md_chart, md_ibymd, md_ymd, md_dup, md_teymd, md_yuhyung, md_bscode, md_jinchal, md_suname, md_jumin, md_nurse"
                        strSql = strSql & vbLf & "     , md_weymd, md_ilto, md_haesu, md_hcode, md_mcode, md_yongbup, md_chamgo, md_yscode, md_chk1, md_user1, md_time1, md_chk2, md_user2"
                        strSql = strSql & vbLf & "     , md_time2, md_chk3, md_user3, md_time3, md_chk4, md_user4, md_time4, md_chk5, md_user5, md_time5, md_chk6, md_user6, md_time6"
                        strSql = strSql & vbLf & "     , md_username, md_jyauto, md_etc1, md_etc2, md_etc3, md_etc4, md_etc5, md_dc, md_sign1, md_sign2, md_sign3, md_sign4, md_sign5"
                        strSql = strSql & vbLf & "     , md_sign6, md_cert1, md_cert2, md_cert3, md_cert4, md_cert5, md_cert6, md_etc6, md_etc7, md_etc8, md_etc9, md_etc10 ) "
                        strSql = strSql & vbLf & " VALUES ( "
                        strSql = strSql & vbLf & "       " & mdAuto & ", '" & SqlText(Han_Saup) & "', '" & SqlText(Public_Main.Gan.Chart) & "', '" & SqlText(Public_Main.Gan.Ibymd) & "', '" & SqlText(Ymd) & "', " & dupCode & ", '" & SqlText(Public_Main.Gan.Teymd) & "'"
                        strSql = strSql & vbLf & "    , '" & SqlText(Public_Main.Gan.Yuhyung) & "', '" & SqlText(Public_Main.Gan.Bscode) & "', '" & SqlText(Public_Main.Gan.Jinchal) & "', '" & SqlText(Public_Main.Gan.Suname) & "', '', '" & SqlText(strNurse) & "'"
                        strSql = strSql & vbLf & "    , '', '" & strIlto & "', '" & strHaesu & "', '" & SqlText(strHcode) & "', '" & SqlText(strMcode) & "', '" & SqlText(strYongbup) & "', '" & SqlText(strChamgo) & "', '" & SqlText(strYcode) & "'"
                        strSql = strSql & vbLf & "    , '" & SqlText(strChk1) & "', '" & SqlText(strUser1) & "', '" & SqlText(strTime1) & "', '" & SqlText(strChk2) & "', '" & SqlText(strUser2) & "', '" & SqlText(strTime2) & "', '" & SqlText(strChk3) & "'"
                        strSql = strSql & vbLf & "    , '" & SqlText(strUser3) & "', '" & SqlText(strTime3) & "', '" & SqlText(strChk4) & "', '" & SqlText(strUser4) & "', '" & SqlText(strTime4) & "', '" & SqlText(strChk5) & "', '" & SqlText(strUser5) & "'"
                        strSql = strSql & vbLf & "    , '" & SqlText(strTime5) & "', '" & SqlText(strChk6) & "', '" & SqlText(strUser6) & "', '" & SqlText(strTime6) & "', '" & SqlText(tempUser) & "', " & lngJrauto & ", '" & SqlText(strEtc1) & "', '" & SqlText(strEtc2) & "'"
                        strSql = strSql & vbLf & "    , '', '', '', '0', NULL, NULL, NULL, NULL, NULL, NULL, '', '', '', '', '', '', '', '', '', '', '' ) "

                        Call My_EXECUTE(DbConnection, strSql, WSREC.DBDir)
                        '//로그 테이블 저장
                    Else
                        strSql = ""
                        ' For an existing record, only the editable fields are rewritten, keyed by
                        ' md_auto; code, name, chart and dates are left alone. strEtc2 is never
                        ' assigned in this method, so md_etc2 is set to an empty string.
                        strSql = strSql & vbLf & "UPDATE hmd SET "
                        strSql = strSql & vbLf & "       md_etc2 = '" & SqlText(strEtc2) & "'"      '//ID...
                        strSql = strSql & vbLf & "     , md_ilto = " & strIlto & ""
                        strSql = strSql & vbLf & "     , md_haesu = " & strHaesu & ""
                        strSql = strSql & vbLf & "     , md_yongbup = '" & SqlText(strYongbup) & "'"
                        strSql = strSql & vbLf & "     , md_chamgo = '" & SqlText(strChamgo) & "'"
                        strSql = strSql & vbLf & "     , md_chk1 = '" & SqlText(strChk1) & "'"
                        strSql = strSql & vbLf & "     , md_user1 = '" & SqlText(strUser1) & "'"
                        strSql = strSql & vbLf & "     , md_time1 = '" & SqlText(strTime1) & "'"
                        strSql = strSql & vbLf & "     , md_chk2 = '" & SqlText(strChk2) & "'"
                        strSql = strSql & vbLf & "     , md_user2 = '" & SqlText(strUser2) & "'"
                        strSql = strSql & vbLf & "     , md_time2 = '" & SqlText(strTime2) & "'"
                        strSql = strSql & vbLf & "     , md_chk3 = '" & SqlText(strChk3) & "'"
                        strSql = strSql & vbLf & "     , md_user3 = '" & SqlText(strUser3) & "'"
                        strSql = strSql & vbLf & "     , md_time3 = '" & SqlText(strTime3) & "'"
                        strSql = strSql & vbLf & "     , md_chk4 = '" & SqlText(strChk4) & "'"
                        strSql = strSql & vbLf & "     , md_user4 = '" & SqlText(strUser4) & "'"
                        strSql = strSql & vbLf & "     , md_time4 = '" & SqlText(strTime4) & "'"
                        strSql = strSql & vbLf & "     , md_chk5 = '" & SqlText(strChk5) & "'"
                        strSql = strSql & vbLf & "     , md_user5 = '" & SqlText(strUser5) & "'"
                        strSql = strSql & vbLf & "     , md_time5 = '" & SqlText(strTime5) & "'"
                        strSql = strSql & vbLf & "     , md_chk6 = '" & SqlText(strChk6) & "'"
                        strSql = strSql & vbLf & "     , md_user6 = '" & SqlText(strUser6) & "'"
                        strSql = strSql & vbLf & "     , md_time6 = '" & SqlText(strTime6) & "' "
                        strSql = strSql & vbLf & " WHERE md_auto = " & mdAuto & ""
                        Call My_EXECUTE(DbConnection, strSql, WSREC.DBDir)

                        '//로그 테이블 수정
                        strSql = ""
                        ' The same update is applied to the hmdlog row with that md_auto, keeping
                        ' the two tables in step.
                        strSql = strSql & vbLf & "UPDATE hmdlog SET "
                        strSql = strSql & vbLf & "       md_etc2 = '" & SqlText(strEtc2) & "'"      '//ID...
                        strSql = strSql & vbLf & "     , md_ilto = " & strIlto & ""
                        strSql = strSql & vbLf & "     , md_haesu = " & strHaesu & ""
                        strSql = strSql & vbLf & "     , md_yongbup = '" & SqlText(strYongbup) & "'"
                        strSql = strSql & vbLf & "     , md_chamgo = '" & SqlText(strChamgo) & "'"
                        strSql = strSql & vbLf & "     , md_chk1 = '" & SqlText(strChk1) & "'"
                        strSql = strSql & vbLf & "     , md_user1 = '" & SqlText(strUser1) & "'"
                        strSql = strSql & vbLf & "     , md_time1 = '" & SqlText(strTime1) & "'"
                        strSql = strSql & vbLf & "     , md_chk2 = '" & SqlText(strChk2) & "'"
                        strSql = strSql & vbLf & "     , md_user2 = '" & SqlText(strUser2) & "'"
                        strSql = strSql & vbLf & "     , md_time2 = '" & SqlText(strTime2) & "'"
                        strSql = strSql & vbLf & "     , md_chk3 = '" & SqlText(strChk3) & "'"
                        strSql = strSql & vbLf & "     , md_user3 = '" & SqlText(strUser3) & "'"
                        strSql = strSql & vbLf & "     , md_time3 = '" & SqlText(strTime3) & "'"
                        strSql = strSql & vbLf & "     , md_chk4 = '" & SqlText(strChk4) & "'"
                        strSql = strSql & vbLf & "     , md_user4 = '" & SqlText(strUser4) & "'"
                        strSql = strSql & vbLf & "     , md_time4 = '" & SqlText(strTime4) & "'"
                        strSql = strSql & vbLf & "     , md_chk5 = '" & SqlText(strChk5) & "'"
                        strSql = strSql & vbLf & "     , md_user5 = '" & SqlText(strUser5) & "'"
                        strSql = strSql & vbLf & "     , md_time5 = '" & SqlText(strTime5) & "'"
                        strSql = strSql & vbLf & "     , md_chk6 = '" & SqlText(strChk6) & "'"
                        strSql = strSql & vbLf & "     , md_user6 = '" & SqlText(strUser6) & "'"
                        strSql = strSql & vbLf & "     , md_time6 = '" & SqlText(strTime6) & "'"
                        strSql = strSql & vbLf & " WHERE md_auto = " & mdAuto & ""
                        Call My_EXECUTE(DbConnection, strSql, WSREC.DBDir)
                    End If


                    '//jy,iljr 저장
                    strJyTable = JYTABLE & Mid(Ymd, 1, 6)
                    ' Table names are the configured prefixes, or "ji", followed by the yyyyMM
                    ' part of Ymd.
                    strjiTable = "ji" & Mid(Ymd, 1, 6)
                    strJrTable = JRTABLE & Mid(Ymd, 1, 6)

                    '//Setup.INI 설정에 따라 진료차트 기재
                    If UCase(WSREC.Setup206) = "Y" Then
                        ' strChartEtc1 is never assigned, so it stays empty and differs from
                        ' strRdc on every row. As a result, the current user ID and a
                        ' yyyyMMddHHmmss stamp are appended on each save, joined with ":" to the
                        ' lists from columns 29 and 30; for example, users "A" then "B" give
                        ' "A:B".
                        If Trim(strChartEtc1) <> Trim(strRdc) Then
                            If Trim(strJyEtc1) = "" Then
                                strJyEtc1 = Public_Main.mUsrR.ID
                            Else
                                strJyEtc1 = strJyEtc1 & ":" & Public_Main.mUsrR.ID
                            End If

                            If Trim(strDate) = "" Then
                                strDate = Format(Now, "yyyyMMddHHmmss")
                            Else
                                strDate = strDate & ":" & Format(Now, "yyyyMMddHHmmss")
                            End If
                        End If

                        ' jy_etc1 stores the user list and the timestamp list separated by a tab.
                        ' This statement runs against WSREC.MisDir followed by Han_Saup, not the
                        ' WSREC.DBDir used for hmd.
                        strSql = ""
                        strSql = strSql & vbLf & "UPDATE " & strJyTable & " SET "
                        strSql = strSql & vbLf & "       jy_rilto = " & tempIlto & ""
                        strSql = strSql & vbLf & "     , jy_bilto = " & strRdc & ""
                        strSql = strSql & vbLf & "     , jy_etc1 = '" & SqlText(strJyEtc1 & vbTab & strDate) & "'"
                        strSql = strSql & vbLf & " WHERE jy_auto = " & CStr(lngJrauto) & ""
                        strSql = strSql & vbLf & "   AND jy_chart = '" & SqlText(Public_Main.Gan.Chart) & "'"
                        strSql = strSql & vbLf & "   AND jy_ymd = '" & SqlText(Public_Main.Gan.Ymd) & "'"
                        strSql = strSql & vbLf & "   AND jy_dc <> '1'"
                        Call My_EXECUTE(DbConnection, strSql, WSREC.MisDir & Han_Saup)

                        If UCase(WSREC.Setup204) = "Y" Then
                            ' Under Setup204, jiAutoSeek looks for the matching ji row, and only a
                            ' result above 0 is updated with the same count, status and history.
                            pseRec = jiAutoSeek(DBNAME, strjiTable, dblJrauto, Han_Saup, Public_Main.Gan.Ymd, strYcode, lngJrauto, "")   '//전달사항에 저장여부 체크
                            If pseRec > 0 Then
                                strSql = ""
                                strSql = strSql & vbLf & "UPDATE " & strjiTable & " SET "
                                strSql = strSql & vbLf & "      jy_rilto = " & tempIlto & ""
                                strSql = strSql & vbLf & "    , jy_bilto = " & strRdc & ""
                                strSql = strSql & vbLf & "    , jy_etc1 = '" & SqlText(strJyEtc1 & vbTab & strDate) & "'"
                                strSql = strSql & vbLf & " WHERE jy_auto = " & pseRec & ""
                                strSql = strSql & vbLf & " AND jy_chart = '" & SqlText(Public_Main.Gan.Chart) & "'"
                                strSql = strSql & vbLf & " AND jy_ymd = '" & SqlText(Public_Main.Gan.Ymd) & "'"
                                strSql = strSql & vbLf & " AND jy_dc <> '1' "

                                Call My_EXECUTE(DbConnection, strSql, WSREC.MisDir & Han_Saup)
                            End If

                        End If
                    End If
                    '//jy,iljr 저장
                End If
            Next
        End With

        '//약추가
        If UCase(WSREC.Setup206) = "Y" Then
            ' Runs once per distinct key in arrJy after all rows are saved, so it sees the
            ' jy_bilto values just written. strJyTable and strJrTable still hold the names built
            ' for the last processed row.
            For i = 1 To UBound(arrJy)
                dblJrauto = arrJy(i)

                ' First probe: any live row for this key that is not 'M', has a code, has jy_bs
                ' other than '2' and still has jy_bilto below 1. If none is found, including when
                ' no such rows exist at all, jr_etc4 becomes 2.
                strSql = ""
                strSql = strSql & vbLf & "SELECT jy_chart "
                strSql = strSql & vbLf & "FROM " & strJyTable & " "
                strSql = strSql & vbLf & "WHERE jy_jrauto = " & dblJrauto & " "
                strSql = strSql & vbLf & "  AND jy_chart = '" & Public_Main.Gan.Chart & "' "
                strSql = strSql & vbLf & "  AND jy_ymd = '" & Public_Main.Gan.Ymd & "' "
                strSql = strSql & vbLf & "  AND jy_gu <> 'M' "
                strSql = strSql & vbLf & "  AND jy_yscode <> '' "
                strSql = strSql & vbLf & "  AND jy_bs <> '2'"
                strSql = strSql & vbLf & "  AND jy_bilto < 1 "
                strSql = strSql & vbLf & "  AND jy_dc <> '1' "
                strSql = strSql & vbLf & "LIMIT 1 "
                myDt = My_SELECT(DbConnection, strSql, WSREC.MisDir & Han_Saup)

                If myDt.Rows.Count = 0 Then
                    strJrilto = 2
                Else
                    ' Second probe: the same filter with jy_bilto of 1 or more. If none is found
                    ' jr_etc4 is 0, otherwise 1. Example: two rows with jy_bilto 0 and 2 hit both
                    ' probes, giving 1.
                    strSql = ""
                    strSql = strSql & vbLf & "SELECT jy_chart "
                    strSql = strSql & vbLf & "FROM " & strJyTable & " "
                    strSql = strSql & vbLf & "WHERE jy_jrauto = " & dblJrauto & " "
                    strSql = strSql & vbLf & "  AND jy_chart = '" & Public_Main.Gan.Chart & "' "
                    strSql = strSql & vbLf & "  AND jy_ymd = '" & Public_Main.Gan.Ymd & "' "
                    strSql = strSql & vbLf & "  AND jy_gu <> 'M' "
                    strSql = strSql & vbLf & "  AND jy_yscode <> '' "
                    strSql = strSql & vbLf & "  AND jy_bs <> '2'"
                    strSql = strSql & vbLf & "  AND jy_bilto >= 1 "
                    strSql = strSql & vbLf & "  AND jy_dc <> '1' "
                    strSql = strSql & vbLf & "LIMIT 1 "
                    myDt = My_SELECT(DbConnection, strSql, WSREC.MisDir & Han_Saup)

                    If myDt.Rows.Count = 0 Then
                        strJrilto = 0
                    Else
                        strJrilto = 1
                    End If
                End If

                strSql = ""
                ' jr_etc4 is written as quoted text, and the filter uses Gan.Chart and Gan.Ymd
                ' without SqlText.
                strSql = strSql & vbLf & "UPDATE " & strJrTable & " SET "
                strSql = strSql & vbLf & "      jr_etc4 = '" & strJrilto & "' "
                strSql = strSql & vbLf & "WHERE jr_auto = " & dblJrauto & " "
                strSql = strSql & vbLf & "  AND jr_chart = '" & Public_Main.Gan.Chart & "' "
                strSql = strSql & vbLf & "  AND jr_ymd = '" & Public_Main.Gan.Ymd & "' "
                strSql = strSql & vbLf & "  AND jr_dc <> '1' "
                Call My_EXECUTE(DbConnection, strSql, WSREC.MisDir & Han_Saup)
            Next
        End If
        '//약추가
    End Sub


    Public Sub mDelete()
        ' Same guard pattern as mSave, but checking the aDelete flag.
        If Trim(Public_Main.mUsrR.aDelete) <> "1" Then
            Call Msg(Public_Main.mUsrR.Name & "님은 `삭제`권한이 없습니다.!!" & vbCrLf & vbCrLf & "권한관리자에게 문의하세요.!!", MessageBoxButtons.OK, 1, "")
            Exit Sub
        End If

        If Msg("한방투약기록을 삭제하시겠습니까?", MessageBoxButtons.YesNo, 1, "") <> System.Windows.Forms.DialogResult.Yes Then Exit Sub
        If Trim(Public_Main.Gan.Chart) = "" Then Exit Sub    '//차트번호 또는 입원일자 확인

        Dim strSql As String

        strSql = ""
        ' Removes every hmd row for this chart, admission date and chart date. hmdlog and the
        ' JY/JR tables are left as they are, and the grid is neither cleared nor reloaded.
        strSql = strSql & vbLf & "DELETE FROM hmd "
        strSql = strSql & vbLf & "WHERE md_chart = '" & Public_Main.Gan.Chart & "' "
        strSql = strSql & vbLf & "  AND md_ibymd = '" & Public_Main.Gan.Ibymd & "' "
        strSql = strSql & vbLf & "  AND md_ymd = '" & Public_Main.Gan.Ymd & "' "
        My_EXECUTE(DbConnection, strSql, WSREC.DBDir)

    End Sub

    '//인쇄
    Public Sub mPrint()

    End Sub
    '//인쇄
    Public Sub Environment_Setting()

        Dim i As Integer

        ' Checks setup records "01" to "04" in order, and the last one with kSetup11 "Y" wins; for
        ' example, "02" and "04" both set gives "04". If none is set, Han_Saup keeps its previous
        ' value.
        For i = 1 To 4
            If PatientSetupRecords(Format(i, "00")).kSetup11 = "Y" Then
                Han_Saup = Format(i, "00")
            End If
        Next
    End Sub

    ''' <summary>
    ''' Escapes a value for a single-quoted SQL literal: backslashes are doubled, then single quotes
    ''' are doubled, so a'b becomes a''b and a\b becomes a\\b. Appending "" first turns Nothing into
    ''' an empty string.
    ''' </summary>
    Private Function SqlText(ByVal value As Object) As String
        Return Replace(Replace(CStr(value & ""), "\", "\\"), "'", "''")
    End Function

End Class
