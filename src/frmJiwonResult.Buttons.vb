' Button handlers for the reading panel and toolbar of frmJiwonResult. The main handler saves the
' typed reading for each row of the reading grid. For each row it finds or creates a gd09 record,
' picks a report number, looks up the doctor valid on the study date, then inserts or updates a
' breport row and stamps gd09 and the monthly ch table. The other handlers close the panel, fetch
' stock text through a late-bound component, pass text to a reflected DLL, or call other form
' methods. They share DbConnection, WSREC, CurrentUser and the patient data held in Public_Main.JR
' and Public_Main.WJ.
Imports DevComponents.DotNetBar
Imports FarPoint.Win.Spread
Imports MySql.Data.MySqlClient
Imports cspModCommon.modCommon
Imports cspModComSpread.modComSpread
Imports cspControls.clsControls

Partial Public Class frmJiwonResult
    Inherits DevComponents.DotNetBar.OfficeForm


    ''' <summary>
    ''' Saves one reading per grid row, in four steps: the gd09 header, then breport, then the gd09
    ''' completion stamp, then the ch row. Empty text stops the handler before any write. A missing
    ''' doctor stops it partway, so earlier rows stay saved and the panel stays open.
    ''' </summary>
    Private Sub btn_ReadingSearch_Click(sender As Object, e As EventArgs) Handles btn_ReadingSearch.Click
        Dim Tdt As New DataTable
        Dim SQL As String
        Dim mSaup As String = ""
        Dim mWeibgu As String = ""
        Dim mChart As String = ""
        Dim mSuname As String = ""
        Dim mSex As String = ""
        Dim mAge As String = ""
        Dim mYuhyung As String = ""
        Dim mJinchal As String = ""
        Dim mYmd As String = ""
        Dim mGubun As String = ""
        Dim mSebugubun As String = ""
        Dim mgdAuto As Double
        Dim mJrAuto As Double
        Dim mJyAuto As Double
        Dim mChAuto As Double
        Dim mBscode As String = ""
        Dim mYeonNO As String = ""
        Dim mReading As String = ""
        Dim mBreAuto As Double
        Dim mPyung As Integer
        Dim mYscode As String = ""
        Dim mMyung As String = ""
        Dim mBirthday As String = ""
        Dim mDocName As String = ""
        Dim mMeonHeo As String = ""
        Dim mBunji As String = ""
        Dim mToday As String = ""


        Dim iRow As Long
        ' Appending "" turns Nothing into an empty string before MySQL escaping, so only quoted
        ' text goes through it. Numeric keys are concatenated as they are.
        Dim SqlText As Func(Of Object, String) = Function(v) MySqlHelper.EscapeString(CStr(v & ""))
        ''Read
        Dim mEdit As String = ""
        ' RTrim keeps leading spaces in the saved text, while the check below uses a full Trim, so
        ' whitespace-only input is rejected.
        mEdit = RTrim(txt_Reading.Text)
        If Trim(mEdit) = "" Then
            MsgBox("판독내용이 없습니다.!!", vbInformation, "가 온 시 스 템 (주)")
            Exit Sub
        End If
        mChart = Trim(txt_Chart.Text)
        mSuname = txt_SuName.Text
        mAge = txt_age.Text
        ' The resident number is passed with hyphens removed.
        mSex = cspModCommon.modCommon.sexSeek(Replace(txt_Jumin.Text, "-", ""))
        mBscode = Replace(txt_Byungsil.Text, "/", "")
        ' The birthday comes from Public_Main.JR.Jumin, not from the txt_Jumin box used for the
        ' sex above.
        mBirthday = modDataSeek.birthDaySeek(Public_Main.JR.Jumin)

        ' The eight-digit current date is used as the report issue date, as the seed for new
        ' report numbers and as the gd09 completion date.
        mToday = Format(Date.Now, "yyyyMMdd")
        ' Grid columns read per row: 0 code, 1 item name, 3 report number, 4 breport key, 5 to 8
        ' identifying fields, 9 study date (hyphens removed), 12 gd09 key, 13 ch key, 14 and 15
        ' linked keys, and 16 an integer count.
        For iRow = 0 To spr_Reading.Sheets(0).RowCount - 1
            mYscode = Trim(spr_Reading.Sheets(0).Cells(iRow, 0).Value)
            mMyung = Trim(spr_Reading.Sheets(0).Cells(iRow, 1).Value)
            mYeonNO = Trim(spr_Reading.Sheets(0).Cells(iRow, 3).Value)
            ' Blank or non-numeric key cells become 0. A breport key of 0 sends the row down the
            ' insert path below.
            If IsNumeric(spr_Reading.Sheets(0).Cells(iRow, 4).Value) = True Then
                mBreAuto = CDec(spr_Reading.Sheets(0).Cells(iRow, 4).Value)
            Else
                mBreAuto = 0
            End If
            mSaup = Trim(spr_Reading.Sheets(0).Cells(iRow, 5).Value)
            mWeibgu = Trim(spr_Reading.Sheets(0).Cells(iRow, 6).Value)
            mYuhyung = Trim(spr_Reading.Sheets(0).Cells(iRow, 7).Value)
            mJinchal = Trim(spr_Reading.Sheets(0).Cells(iRow, 8).Value)
            mYmd = Replace(spr_Reading.Sheets(0).Cells(iRow, 9).Value, "-", "")
            mGubun = Trim(spr_Reading.Sheets(0).Cells(iRow, 10).Value)
            mSebugubun = Trim(spr_Reading.Sheets(0).Cells(iRow, 11).Value)
            If IsNumeric(spr_Reading.Sheets(0).Cells(iRow, 12).Value) = True Then
                mgdAuto = CDec(spr_Reading.Sheets(0).Cells(iRow, 12).Value)
            Else
                mgdAuto = 0
            End If
            If IsNumeric(spr_Reading.Sheets(0).Cells(iRow, 13).Value) = True Then
                mChAuto = CDec(spr_Reading.Sheets(0).Cells(iRow, 13).Value)
            Else
                mChAuto = 0
            End If
            If IsNumeric(spr_Reading.Sheets(0).Cells(iRow, 14).Value) = True Then
                mJrAuto = CDec(spr_Reading.Sheets(0).Cells(iRow, 14).Value)
            Else
                mJrAuto = 0
            End If
            If IsNumeric(spr_Reading.Sheets(0).Cells(iRow, 15).Value) = True Then
                mJyAuto = CDec(spr_Reading.Sheets(0).Cells(iRow, 15).Value)
            Else
                mJyAuto = 0
            End If
            If IsNumeric(spr_Reading.Sheets(0).Cells(iRow, 16).Value) = True Then
                ' The Decimal is narrowed implicitly to Integer, so fractions are rounded by the
                ' language's conversion rules.
                mPyung = CDec(spr_Reading.Sheets(0).Cells(iRow, 16).Value)
            Else
                mPyung = 0
            End If


            ' With one row the text is saved as typed. With several rows each copy is prefixed by
            ' its item name: an item named X gets "【 X 】", a line break, then the text.
            If spr_Reading.Sheets(0).RowCount = 1 Then
                mReading = mEdit
            Else
                mReading = "【 " & mMyung & " 】" & vbCrLf & mEdit
            End If
            Dim Stable As String = "ch" & Mid(mYmd, 1, 6)

            ' Both category values are forced to "09" whatever the grid holds, so every row is
            ' filed under the gd09 table.
            mGubun = "09" : mSebugubun = "09"
            SQL = ""
            ' Looks for a gd09 record with the same linked key, date and sub-category, ignoring
            ' records whose gd_dc is '1'.
            SQL = SQL & vbLf & "SELECT gd_auto"
            SQL = SQL & vbLf & " FROM gd09 "
            SQL = SQL & vbLf & "WHERE gd_jrauto = " & mJrAuto & " "
            SQL = SQL & vbLf & "  AND gd_ymd = '" & SqlText(mYmd) & "' "
            SQL = SQL & vbLf & "  AND gd_sebugubun = '" & mSebugubun & "' "
            SQL = SQL & vbLf & "  AND gd_dc <> '1' "
            Tdt = My_SELECT(DbConnection, SQL, WSREC.DBDir)
            ' If none is found, a row is inserted with a NULL key so the database assigns one.
            ' That key is then read back with gdAutoSeek by the identifying fields. Otherwise the
            ' first match's key is reused.
            If Tdt.Rows.Count = 0 Then
                SQL = ""
                SQL = SQL & vbLf & "REPLACE INTO gd09 "
                SQL = SQL & vbLf & "( gd_auto, gd_jrauto, gd_saup, gd_weibgu, gd_chart, gd_yuhyung, gd_jinchal, gd_ymd, gd_time, gd_gubun, gd_sebugubun, gd_chk, gd_jupymd, gd_juptime, gd_jupchk, "
                SQL = SQL & vbLf & "gd_cymd, gd_ctime, gd_suname, gd_jumin, gd_birthday, gd_sex, gd_nai, gd_bscode, gd_erchk, gd_spchk, gd_snchk, gd_techk, gd_okchk, gd_chamgo, gd_jinryochk, "
                SQL = SQL & vbLf & "gd_username, gd_jusername, gd_cusername, gd_etc1, gd_etc2, gd_etc3, gd_etc4, gd_etc5, gd_dc, gd_progress, gd_progressrtf, gd_indate, gd_acdate, gd_opdate, "
                SQL = SQL & vbLf & "gd_acuser, gd_opuser, gd_acsign, gd_opsign, gd_accert, gd_opcert, gd_etc6, gd_etc7, gd_etc8, gd_etc9, gd_etc10 ) "
                SQL = SQL & vbLf & "VALUES ( "
                SQL = SQL & vbLf & "NULL, " & mJrAuto & ", '" & SqlText(mSaup) & "', '" & SqlText(mWeibgu) & "', '" & SqlText(mChart) & "', '" & SqlText(mYuhyung) & "', '" & SqlText(mJinchal) & "', '" & SqlText(mYmd) & "', '" & Format(Date.Now, "HHmmss") & "', "
                ' The reception date is set to the study date, the reception flag to '1' and the
                ' creating and receiving user to the current user.
                SQL = SQL & vbLf & "'" & mGubun & "', '" & mSebugubun & "', '0', '" & SqlText(mYmd) & "', '" & Format(Date.Now, "HHmmss") & "', '1', ' ', ' ', '" & SqlText(mSuname) & "', '', "
                SQL = SQL & vbLf & "'" & SqlText(mBirthday) & "', '" & SqlText(mSex) & "', '" & SqlText(mAge) & "', '" & SqlText(mBscode) & "', '0', '0', '0', '0', '0', '', '0', '" & SqlText(CurrentUser.ID) & "', '" & SqlText(CurrentUser.ID) & "', '', '', '', "
                SQL = SQL & vbLf & "'', '', '', '0', '', '', DATE_FORMAT(now(),'%Y%m%d%H%i%s'), '', '', '', '', NULL, NULL, '', '', '', '', '', '', '' ) "
                Call My_EXECUTE(DbConnection, SQL, WSREC.DBDir)
                mgdAuto = modDataSeek.gdAutoSeek("gd09", mSaup, mWeibgu, mChart, mYuhyung, mJinchal, mYmd, mGubun, mSebugubun)
            Else
                mgdAuto = Tdt.Rows(0).Item("gd_auto")
            End If
            Tdt = Nothing


            ' A blank report number is taken from any non-empty bre_num already saved for the same
            ' linked key and date. Only if there is none is a new one made by MaxYeonNO. Rows
            ' inserted earlier in this loop are included, so rows sharing a key and date share one
            ' number.
            If Trim(mYeonNO) = "" Then
                SQL = ""
                SQL = SQL & vbLf & "SELECT bre_num"
                SQL = SQL & vbLf & "FROM breport "
                SQL = SQL & vbLf & "WHERE bre_jrauto = " & mJrAuto & " "
                SQL = SQL & vbLf & "AND bre_ymd = '" & SqlText(mYmd) & "' "
                SQL = SQL & vbLf & "AND bre_num <> '' "
                Tdt = My_SELECT(DbConnection, SQL, WSREC.DBDir)
                If Tdt.Rows.Count = 0 Then
                    mYeonNO = modDataSeek.MaxYeonNO(mToday)
                Else
                    mYeonNO = Trim(Tdt.Rows(0).Item("bre_num") & "")
                End If
                Tdt = Nothing
            End If


            ' When the patient's postal code matches a pt row, mBunji is built from pt_myung and
            ' the stored Bunji.
            SQL = ""
            SQL = SQL & vbLf & "SELECT pt_myung"
            SQL = SQL & vbLf & "FROM pt "
            SQL = SQL & vbLf & "WHERE pt_post = '" & SqlText(Public_Main.WJ.Post) & "' "
            Tdt = My_SELECT(DbConnection, SQL, WSREC.DBDir)
            If Tdt.Rows.Count <> 0 Then
                mBunji = Trim(Tdt.Rows(0).Item("pt_myung") & "") & " " & Public_Main.WJ.Bunji
            End If
            Tdt = Nothing

            ' Picks the doctor for the study date. A doctor with no stop date qualifies when the
            ' start is on or before the date. A doctor with a stop date qualifies when start ≤
            ' date ≤ stop. Both are string comparisons. The latest start wins through the
            ' descending order.
            SQL = ""
            SQL = SQL & vbLf & "SELECT doctor_name, doctor_meonheo"
            SQL = SQL & vbLf & "FROM doctor "
            SQL = SQL & vbLf & "WHERE doctor_code = '" & SqlText(Public_Main.JR.Jinchal) & "' "
            SQL = SQL & vbLf & "  AND (( doctor_jungji = '' AND doctor_ymd <= '" & SqlText(mYmd) & "' ) "
            SQL = SQL & vbLf & "    OR ( doctor_jungji <> '' AND doctor_ymd <= '" & SqlText(mYmd) & "' AND doctor_jungji >= '" & SqlText(mYmd) & "' )) "
            SQL = SQL & vbLf & "ORDER BY doctor_ymd DESC "
            Tdt = My_SELECT(DbConnection, SQL, WSREC.DBDir)
            If Tdt.Rows.Count > 0 Then
                mDocName = Trim(Tdt.Rows(0).Item("doctor_name") & "")
                mMeonHeo = Trim(Tdt.Rows(0).Item("doctor_meonheo") & "")
            Else
                ' Leaves the whole handler, not just this row. This row's gd09 record may already
                ' have been inserted.
                cspModCommon.modCommon.Msg("의사등록을 확인하세요.!!", MessageBoxButtons.OK, 1, "")
                Tdt = Nothing
                Exit Sub
            End If
            Tdt = Nothing

            ' An existing breport row gets only its result text replaced. Otherwise a full row is
            ' inserted with today as the issue date, JR.Jinchal as the reading doctor and the
            ' study date in bre_etc1.
            If mBreAuto > 0 Then
                SQL = ""
                SQL = SQL & vbLf & "UPDATE breport SET "
                SQL = SQL & vbLf & "      bre_result = '" & SqlText(mReading) & "' "
                SQL = SQL & vbLf & "WHERE bre_auto = " & mBreAuto & " "
                SQL = SQL & vbLf & "  AND bre_ymd = '" & SqlText(mYmd) & "' "
                Call My_EXECUTE(DbConnection, SQL, WSREC.DBDir)
            Else
                SQL = ""
                SQL = SQL & vbLf & "REPLACE INTO breport "
                SQL = SQL & vbLf & "( bre_auto, bre_gdauto, bre_jrauto, bre_jyauto, bre_num, bre_saup, bre_weibgu, bre_chart, bre_yuhyung, bre_jinchal, bre_ymd, bre_gubun, bre_sebugubun, bre_dup, "
                SQL = SQL & vbLf & "bre_yscode, bre_myung, bre_suname, bre_jumin, bre_tel, bre_post, bre_juso, bre_result, bre_balhangymd, bre_pandokjinchal, bre_meonheo, bre_docname, bre_username, "
                SQL = SQL & vbLf & "bre_etc1, bre_etc2, bre_etc3, bre_etc4, bre_etc5, bre_dc, bre_indate, bre_opdate, bre_opuser, bre_opsign, bre_opcert ) "
                SQL = SQL & vbLf & "VALUES ( "
                SQL = SQL & vbLf & "NULL, " & mgdAuto & ", " & mJrAuto & ", " & mJyAuto & ", '" & SqlText(mYeonNO) & "', '" & SqlText(mSaup) & "', '" & SqlText(mWeibgu) & "', '" & SqlText(mChart) & "', '" & SqlText(mYuhyung) & "', '" & SqlText(mJinchal) & "', "
                SQL = SQL & vbLf & "'" & SqlText(mYmd) & "', '" & mGubun & "', '" & mSebugubun & "', " & mPyung & ", '" & SqlText(mYscode) & "', '" & SqlText(mMyung) & "', '" & SqlText(mSuname) & "', '', "
                SQL = SQL & vbLf & "'" & SqlText(Public_Main.WJ.Tel) & "', '" & SqlText(Public_Main.WJ.Post) & "', '" & SqlText(Public_Main.WJ.Bunji) & "', '" & SqlText(mReading) & "', '" & mToday & "', '" & SqlText(Public_Main.JR.Jinchal) & "', '" & SqlText(mMeonHeo) & "', '" & SqlText(mDocName) & "', "
                SQL = SQL & vbLf & "'" & SqlText(CurrentUser.ID) & "', '" & SqlText(mYmd) & "', '', '', '', '', '0', DATE_FORMAT(now(),'%Y%m%d%H%i%s'), '', '', NULL, '' ) "
                Call My_EXECUTE(DbConnection, SQL, WSREC.DBDir)
            End If

            ' Stamps the gd09 record with today, the current time and user. The update skips the
            ' record if it is cancelled.
            SQL = ""
            SQL = SQL & vbLf & "UPDATE gd09 SET "
            SQL = SQL & vbLf & "      gd_cymd = '" & mToday & "'"
            SQL = SQL & vbLf & "    , gd_ctime = '" & Format(Date.Now, "HHmmss") & "'"
            SQL = SQL & vbLf & "    , gd_cusername = '" & SqlText(CurrentUser.ID) & "' "
            SQL = SQL & vbLf & "WHERE gd_auto = " & mgdAuto & " "
            SQL = SQL & vbLf & "AND gd_ymd = '" & SqlText(mYmd) & "' "
            SQL = SQL & vbLf & "AND gd_dc <> '1' "
            Call My_EXECUTE(DbConnection, SQL, WSREC.DBDir)


            ' The table is chosen from the first six characters of the study date, so a date
            ' starting with yyyyMM updates table "ch" followed by those six characters. The row is
            ' marked saved and given the report number.
            SQL = ""
            SQL = SQL & vbLf & "UPDATE ch" & Mid(mYmd, 1, 6) & " SET "
            SQL = SQL & vbLf & "      ch_savechk =  '1' "
            SQL = SQL & vbLf & "    , ch_submyung = '" & SqlText(mYeonNO) & "' "
            SQL = SQL & vbLf & "WHERE ch_auto = " & mChAuto & " "
            SQL = SQL & vbLf & "AND ch_ymd = '" & SqlText(mYmd) & "' "
            SQL = SQL & vbLf & "AND ch_dc <> '1' "
            Call My_EXECUTE(DbConnection, SQL, WSREC.DBDir)

        Next


        ' The panel is hidden only after every row has been processed without an early exit.
        pnl_PandoxReading.Visible = False

    End Sub

    ''' <summary>
    ''' Closes the reading panel without writing anything.
    ''' </summary>
    Private Sub btn_ReadingCancel_Click(sender As Object, e As EventArgs) Handles btn_ReadingCancel.Click
        pnl_PandoxReading.Visible = False
    End Sub

    ''' <summary>
    ''' Creates a component by ProgID with late binding and positions its window at 2000, 2500.
    ''' Sosearch fills mTitle by reference. If anything is returned, its first two characters are
    ''' dropped and the rest goes to JNSOResult.
    ''' </summary>
    Private Sub btn_ReadingSeek_Click(sender As Object, e As EventArgs) Handles btn_ReadingSeek.Click
        Dim mTitle As String = ""

        With CreateObject("prJjnso.clsJnso", "")
            .Jnleft = 2000
            .Jntop = 2500


            .Sosearch(WSREC, DbConnection, "1", mTitle)
        End With

        If Trim(mTitle) <> "" Then
            mTitle = Trim(Mid(mTitle, 3))
            Call JNSOResult(mTitle)
        End If
    End Sub

    ''' <summary>
    ''' Passes the trimmed reading text, with 0, to Soapp of clsKicho loaded from cspKicho.dll
    ''' through DllReflection. Nothing is written to the reading tables here.
    ''' </summary>
    Private Sub btn_ReadingSave_Click(sender As Object, e As EventArgs) Handles btn_ReadingSave.Click
        Dim Data As String = ""

        Data = Trim(txt_Reading.Text)

        Dim app = DllReflection("cspKicho.dll", "clsKicho")
        app.Soapp(WSREC, DbConnection, Data, 0)


    End Sub

    ''' <summary>
    ''' The remaining toolbar handlers only forward to form methods that hold their logic.
    ''' </summary>
    Private Sub btn_PanDokSend_Click(sender As Object, e As EventArgs) Handles btn_PanDokSend.Click
        pandokSend()
    End Sub

    Private Sub btn_Pacs_Click(sender As Object, e As EventArgs) Handles btn_Pacs.Click
        PACSViewer()
    End Sub

    Private Sub btn_mSearch_Click(sender As Object, e As EventArgs) Handles btn_mSearch.Click
        mSearch()
    End Sub

    Private Sub btn_mExcel_Click(sender As Object, e As EventArgs) Handles btn_mExcel.Click
        excelSave()
    End Sub

    Private Sub btn_mPrint_Click(sender As Object, e As EventArgs) Handles btn_mPrint.Click
        resultPrint()
    End Sub

    ''' <summary>
    ''' Closes the form. Any open reading panel is discarded without saving.
    ''' </summary>
    Private Sub btn_mExit_Click(sender As Object, e As EventArgs) Handles btn_mExit.Click
        Me.Close()
    End Sub
End Class
