' Saves, cancels and deletes radiology reading reports for the visit held in xrayR, and supplies
' the editing helpers for the reading text. ReadingSave makes sure a gd09 header row exists, then
' writes one breport row per checked row of sprReading, optionally sends a certification request,
' and flags the matching ch row for the visit month. It then sets the header's completion flags
' from how many rows were checked. ReadingDelete and the 판독취소 menu undo these writes by setting dc
' flags and clearing the ch flags, and both reload through readingLoad. Grid rows carry an
' XrayRecord copy in the Tag of column 0, which the save and cancel loops use to tell data rows
' from others.
Imports AutoIt
Imports cspModCommon

Partial Public Class frmReading
    Inherits DevComponents.DotNetBar.OfficeForm

    ''' <summary>
    ''' 판독 저장
    ''' </summary>
    Private Function ReadingSave() As Boolean

        ' Stays False on every early exit, including the tab, empty-text and permission checks, so
        ' callers such as btnPrint_Click stop there.
        ReadingSave = False

        If tab_main.SelectedTabIndex <> 0 Then
            Msg("판독입력상태에서는 저장할 수 없습니다.!!")
            Exit Function
        End If

        ' Trailing spaces are removed, and a text of only blanks counts as empty, which stops the
        ' save before anything is written.
        Dim Readings As String = RTrim(txt_Readings.Text)
        If Trim(Readings) = "" Then
            Msg("판독내용이 없습니다.!!")
            Exit Function
        End If

        ' Takes the first two characters of the combo text. When these are blank or not a positive
        ' number, the visit's own Jinchal is used instead; Val gives 0 for "" or "00".
        Dim jinchal As String = Strings.Left(cmbPandokJinchal.Text, 2)
        If Val(jinchal) <= 0 Then
            jinchal = xrayR.Jinchal
        End If

        '-- gd09 insert -----------------------
        Dim GubunO As String = "09"
        ' Both gubun codes are "09", which matches the gd09 table and the gd_gubun = '09' filter
        ' in ReadingDelete.
        Dim GubunT As String = "09"

        Dim strSql As String

        Dim MeonHeo As String = ""
        jinchalMyungSeek2(jinchal, xrayR.Ymd, xrayR.DoctorName, MeonHeo, xrayR.Meonheo, xrayR.Kwamok)

        ' ChkSave turns True once any data row is checked, and ChkAllSave turns False once any
        ' data row is unchecked. Together they choose the header flags after the loop.
        Dim ChkSave As Boolean = False
        Dim ChkAllSave As Boolean = True

        xrayR.Cymd = Format(CymdDatePicker.Value, "yyyyMMdd")
        xrayR.Rymd = Format(dtp_Rymd.Value, "yyyyMMdd")
        ' A typed time like "14:30" becomes "1430"; a blank entry falls back to the current HHmm
        ' on the next line.
        xrayR.RTime = Replace(tdb_RTime.Text, ":", "")

        If Trim(xrayR.RTime) = "" Then xrayR.RTime = Format(Now, "HHmm")

        ' Saup is used as an index into PatientSetupRecords, so it must convert to an integer
        ' within range; CInt throws if it is not numeric.
        xrayR.hosName = modCommon.PatientSetupRecords(CInt(xrayR.Saup)).SangHo
        xrayR.hosTel = modCommon.PatientSetupRecords(CInt(xrayR.Saup)).TelNo
        xrayR.KwamokMyung = ktNameSeek("16", xrayR.Kwamok, False)

        '-- 연번호 생성 --------------------------------------------------------------------
        If Trim(xrayR.YeonNO) = "" Then
            ' The serial number is created only when YeonNO is blank, so resaving a record keeps
            ' the number it already has.
            xrayR.YeonNO = BReportRepository.GetNum(xrayR)
        End If

        ' Looks up the gd09 row for the six-field visit key (saup, weibgu, chart, yuhyung,
        ' jinchal, ymd). A result of 0 leads to inserting a new header below.
        Dim GdAuto As Long = GdRepository.GetAuto("gd09", xrayR.Saup, xrayR.Weibgu, xrayR.Chart, xrayR.Yuhyung, xrayR.Jinchal, xrayR.Ymd)

        If GdAuto = 0 Then
            With xrayR
                ' The new header starts with gd_chk '0', gd_okchk '0' and gd_jupchk '1', with the
                ' reception date set to the visit date; gd_auto is left NULL.
                strSql =
                    $"REPLACE INTO gd09 
                        ( gd_auto, gd_jrauto, gd_saup, gd_weibgu, gd_chart, gd_yuhyung, gd_jinchal, gd_ymd, gd_time, gd_gubun, gd_sebugubun, gd_chk, gd_jupymd, gd_juptime, gd_jupchk
                        , gd_cymd, gd_ctime, gd_suname, gd_jumin, gd_birthday, gd_sex, gd_nai, gd_bscode, gd_erchk, gd_spchk, gd_snchk, gd_techk, gd_okchk, gd_chamgo, gd_jinryochk
                        , gd_username, gd_jusername, gd_cusername, gd_etc1, gd_etc2, gd_etc3, gd_etc4, gd_etc5, gd_dc, gd_progress, gd_progressrtf, gd_indate, gd_acdate, gd_opdate
                        , gd_acuser, gd_opuser, gd_acsign, gd_opsign, gd_accert, gd_opcert, gd_etc6, gd_etc7, gd_etc8, gd_etc9, gd_etc10 ) 
                        VALUES ( 
                        NULL, {.jrAuto}, '{SqlStr(.Saup)}', '{SqlStr(.Weibgu)}', '{SqlStr(.Chart)}', '{SqlStr(.Yuhyung)}', '{SqlStr(.Jinchal)}', '{SqlStr(.Ymd)}'
                        , '{Now:HHmmss}', '{GubunO}', '{GubunT}', '0', '{SqlStr(.Ymd)}', '{Format(Now, "HHmmss")}', '1', '', '', '{SqlStr(.Suname)}'
                        , '', '{SqlStr(.Birth)}', '{SqlStr(.Sex)}', '{SqlStr(.Nai)}', '{SqlStr(.Bscode)}', '0', '0', '0', '0', '0', '', '0', '{SqlStr(mUsrR.ID)}'
                        , '{SqlStr(mUsrR.ID)}', '', '', '', '', '', '', '0', '', '', DATE_FORMAT(now(),'%Y%m%d%H%i%s'), '', '', '', '', NULL, NULL, '', '', '', '', '', '', '')"
                ' GdAuto is handed to My_EXECUTE here. Every later breport row and the final gd09
                ' update use GdAuto as the header key, so they depend on it holding the new row's
                ' value after this call.
                My_EXECUTE(DbConnection, strSql, WSREC.DBDir, GdAuto)
            End With
        End If

        '-- grid check------------------------------------------------------------------
        Dim Row As Integer

        Dim Ch_Rymd As String = ""
        Dim Ch_RTime As String = ""

        With sprReading.Sheets(0)
            ' Only rows whose column 0 Tag holds an XrayRecord are processed; other rows are
            ' ignored and affect neither flag.
            For Row = 0 To .RowCount - 1
                If TypeOf .Cells(Row, 0).Tag Is XrayRecord Then
                    ' XrayRecord is a Structure, so r is a copy, and anything later stored in r
                    ' does not reach the grid's Tag.
                    Dim r As XrayRecord = CType(.Cells(Row, 0).Tag, XrayRecord)

                    ' The "C" checkbox decides whether the row is saved; an unchecked row only
                    ' clears ChkAllSave.
                    Dim Ch_Chk As String = If(.Cells(Row, .Columns("C").Index).Value = True, "1", "0")
                    ' The per-row reading date and time override the form values, and blank cells
                    ' fall back to xrayR.Rymd and xrayR.RTime.
                    Ch_Rymd = Trim(.Cells(Row, .Columns("판독일자").Index).Value)
                    If Ch_Rymd = "" Then Ch_Rymd = xrayR.Rymd
                    Ch_RTime = Trim(.Cells(Row, .Columns("판독시간").Index).Value)
                    If Ch_RTime = "" Then Ch_RTime = xrayR.RTime

                    Dim rtf As String
                    ' Readings now holds this row's text, not the editor text checked
                    ' above. That same value goes into key.Result for the certification request.
                    Readings = RTrim(.Cells(Row, .Columns("Readings").Index).Value)
                    ' rtf is escaped here once and then inserted as-is into both statements below,
                    ' so it must not pass through SqlStr again.
                    rtf = SqlStr(.Cells(Row, .Columns("rtf").Index).Value)

                    Dim mode As SaveLogKind
                    Dim req As RequestKind = RequestKind.판독전송
                    ' Permission is checked for each data row. A refusal exits with False after
                    ' earlier rows have already been written, and before the gd09 flags are
                    ' updated.
                    If Not clsCert.Permission(mUsrR) Then Exit Function

                    If Trim(Ch_Chk) = "1" Then
                        ChkSave = True

                        '-- breport save ---------------------------------------------------------------------------
                        If r.breAuto > 0 Then '-- update ----------
                            ' The update refreshes the text, dates and doctor fields but leaves
                            ' the serial number, exam code and patient columns as they were
                            ' written at insert.
                            strSql = $"UPDATE breport SET 
                                  bre_gdauto = {GdAuto}
                                , bre_result = '{SqlStr(Readings)}'
                                , bre_rtf = '{rtf}' 
                                , bre_balhangymd = '{SqlStr(Ch_Rymd)}'
                                , bre_pandokjinchal = '{SqlStr(jinchal)}'
                                , bre_meonheo = '{SqlStr(xrayR.Meonheo)}'
                                , bre_docname = '{SqlStr(xrayR.DoctorName)}'
                                , bre_etc1 = '{SqlStr(xrayR.Cymd)}'
                                , bre_etc2 = '{SqlStr(Ch_Rymd)}'
                                , bre_etc3 = '{SqlStr(Ch_RTime)}'
                                , bre_opdate = DATE_FORMAT(Now(), '%Y%m%d%H%i%s')
                                , bre_opuser = '{SqlStr(mUsrR.ID)}'
                                WHERE bre_auto = {r.breAuto}"
                            My_EXECUTE(DbConnection, strSql, WSREC.DBDir)

                            mode = SaveLogKind.수정
                        Else
                            '-- breport save ---------------------------------------------------------------------------
                            strSql = $"REPLACE INTO breport 
                                    ( bre_auto, bre_gdauto, bre_jrauto, bre_jyauto, bre_num, bre_saup, bre_weibgu, bre_chart, bre_yuhyung, bre_jinchal, bre_ymd, bre_gubun, bre_sebugubun
                                    , bre_dup, bre_yscode, bre_myung, bre_suname, bre_jumin, bre_tel, bre_post, bre_juso, bre_result, bre_balhangymd, bre_pandokjinchal, bre_meonheo
                                    , bre_docname, bre_username, bre_etc1, bre_etc2, bre_etc3, bre_etc4, bre_etc5, bre_dc, bre_indate, bre_opdate, bre_opuser, bre_opsign, bre_opcert, bre_rtf ) 
                                    VALUES ( 
                                    {r.breAuto}, {GdAuto}, {xrayR.jrAuto}, {r.jyAuto}, '{SqlStr(xrayR.YeonNO)}', '{SqlStr(xrayR.Saup)}', '{SqlStr(xrayR.Weibgu)}', '{SqlStr(xrayR.Chart)}'
                                    , '{SqlStr(xrayR.Yuhyung)}', '{SqlStr(xrayR.Jinchal)}', '{SqlStr(xrayR.Ymd)}', '{GubunO}', '{GubunT}', {r.Dup}, '{SqlStr(r.ysCode)}', '{SqlStr(r.Myung)}'
                                    , '{SqlStr(xrayR.Suname)}', '', '{SqlStr(xrayR.Tel)}', '{SqlStr(xrayR.Post)}', '{SqlStr(xrayR.Juso)}', '{SqlStr(Readings)}', '{SqlStr(Ch_Rymd)}'
                                    , '{SqlStr(jinchal)}', '{SqlStr(xrayR.Meonheo)}', '{SqlStr(xrayR.DoctorName)}', '{SqlStr(mUsrR.ID)}', '{SqlStr(xrayR.Cymd)}', '{SqlStr(Ch_Rymd)}', '{SqlStr(Ch_RTime)}', '', '', 0
                                    , DATE_FORMAT(Now(), '%Y%m%d%H%i%s'), DATE_FORMAT(Now(), '%Y%m%d%H%i%s'), '{SqlStr(mUsrR.ID)}', Null, '','{rtf}' ) "
                            ' r.breAuto is passed to My_EXECUTE. The certification key and the
                            ' bre_etc5 update below are built from r.breAuto, so for a new row
                            ' they rely on this call leaving the new key there.
                            My_EXECUTE(DbConnection, strSql, WSREC.DBDir, r.breAuto)

                            mode = SaveLogKind.저장
                        End If

                        With WSREC
                            ' Certification runs only when Setup30 is "Y" in any letter case. Mode
                            ' is always 저장 or 수정 at this point, so the inner check never skips.
                            If UCase(.Setup30) = "Y" Then
                                If mode = SaveLogKind.저장 OrElse mode = SaveLogKind.수정 Then
                                    ' The key takes this row's text and the per-row date and time
                                    ' fallbacks computed above, not the form-level values.
                                    Dim key As New Cert.RequestKey(CLng(r.breAuto))
                                    key.gdAuto = CInt(GdAuto)
                                    key.jrAuto = CInt(xrayR.jrAuto)
                                    key.chart = xrayR.Chart
                                    key.ymd = xrayR.Ymd
                                    key.ysCode = r.ysCode
                                    key.Myung = r.Myung
                                    key.Result = Readings
                                    key.jinchal = jinchal
                                    key.MeonHeo = xrayR.Meonheo
                                    key.DocName = xrayR.DoctorName
                                    key.FilmDate = xrayR.Cymd
                                    key.PdDate = Ch_Rymd
                                    key.PdTime = Ch_RTime

                                    ' bre_etc5 is set to '1' only when RequestE reports success. A
                                    ' failed request leaves the saved report as it is, and the
                                    ' loop continues.
                                    If clsCert.RequestE(mUsrR, mode, req, key, Nothing, Nothing) Then
                                        Dim etc5Sql As String = $" UPDATE breport SET bre_etc5 = '1' WHERE bre_auto = {r.breAuto} "
                                        My_EXECUTE(DbConnection, etc5Sql, .DBDir)
                                    End If
                                End If
                            End If
                        End With

                        '-- ch%% update -------------------------------------------------------
                        Dim chTable As String = $"ch{Mid(xrayR.Ymd, 1, 6)}"
                        ' The table name is "ch" plus the first six characters of a yyyyMMdd Ymd,
                        ' giving one table per month. The statement marks the gubun '05' row found
                        ' by chart, date and jyAuto as saved, and stores the serial number in
                        ' ch_submyung.
                        strSql = $"UPDATE {chTable} SET 
                             ch_savechk = '1'
                            ,ch_submyung = '{SqlStr(xrayR.YeonNO)}'
                            WHERE ch_chart = '{SqlStr(xrayR.Chart)}' 
                            And ch_ymd = '{SqlStr(xrayR.Ymd)}' 
                            And ch_gubun = '05' 
                            And ch_jyauto = {r.jyAuto} "
                        My_EXECUTE(DbConnection, strSql, WSREC.DBDir)
                    Else
                        ChkAllSave = False
                    End If
                End If
            Next
        End With

        ' If all data rows are checked, gd_chk becomes '1' and gd_okchk '2'. If only some are
        ' checked, they become '0' and '1', and if none are checked, '0' and '0'. A grid with no
        ' data rows keeps ChkAllSave True and so also gets '1' and '2'.
        Dim ChkAllSaveStr As String = "0"
        Dim OKChk As String = "0"
        If ChkAllSave Then
            ChkAllSaveStr = "1"
            OKChk = "2"
        ElseIf ChkSave Then
            OKChk = "1"
        End If

        '-- gd09 update ---------------------------------------------------
        strSql = $"UPDATE gd09 SET 
                  gd_chk = '{ChkAllSaveStr}'
                , gd_okchk = '{OKChk}'
                , gd_opdate = DATE_FORMAT(now(),'%Y%m%d%H%i%s')
                , gd_opuser = '{SqlStr(mUsrR.ID)}'
                , gd_cymd = '{SqlStr(xrayR.Rymd)}'
                , gd_ctime = '{Format(Now, "HHmmss")}'
                , gd_cusername = '{SqlStr(mUsrR.ID)}'
                WHERE gd_auto = {GdAuto} 
                AND gd_dc <> '1' "
        My_EXECUTE(DbConnection, strSql, WSREC.DBDir)

        ' True is returned even when certification requests failed, since their result only
        ' decides bre_etc5.
        ReadingSave = True
    End Function

    ''' <summary>
    ''' After a Yes answer, marks the visit's report rows and its gubun '09' header as deleted, and
    ''' clears the saved flag on its gubun '05' ch rows. It then reloads the form.
    ''' </summary>
    Private Sub ReadingDelete()
        If Msg("방사선 판독을 삭제하시겠습니까?", MessageBoxButtons.YesNo) = DialogResult.No Then Exit Sub

        Dim strSql As String
        ' Uses the same month table rule as ReadingSave: "ch" plus the yyyyMM part of Ymd.
        Dim chTable As String = "ch" & Mid(xrayR.Ymd, 1, 6)

        strSql = ""
        ' The breport filter has no gubun or bre_auto condition, so every report row under the
        ' six-field visit key is flagged in one statement.
        strSql = strSql & vbLf & "UPDATE breport SET "
        strSql = strSql & vbLf & "      bre_dc = '1'"
        strSql = strSql & vbLf & "    , bre_opdate = DATE_FORMAT(now(),'%Y%m%d%H%i%s')"
        strSql = strSql & vbLf & "    , bre_opuser = '" & SqlStr(mUsrR.ID) & "' "
        strSql = strSql & vbLf & "WHERE bre_saup = '" & SqlStr(xrayR.Saup) & "' "
        strSql = strSql & vbLf & "  AND bre_weibgu = '" & SqlStr(xrayR.Weibgu) & "' "
        strSql = strSql & vbLf & "  AND bre_chart = '" & SqlStr(xrayR.Chart) & "' "
        strSql = strSql & vbLf & "  AND bre_yuhyung = '" & SqlStr(xrayR.Yuhyung) & "' "
        strSql = strSql & vbLf & "  AND bre_jinchal = '" & SqlStr(xrayR.Jinchal) & "' "
        strSql = strSql & vbLf & "  AND bre_ymd = '" & SqlStr(xrayR.Ymd) & "' "
        My_EXECUTE(DbConnection, strSql, WSREC.DBDir)

        '-- gd09 update ---------------------------------------------------------
        strSql = ""
        strSql = strSql & vbLf & "UPDATE gd09 SET "
        strSql = strSql & vbLf & "      gd_dc = '1' "
        strSql = strSql & vbLf & "WHERE gd_saup = '" & SqlStr(xrayR.Saup) & "' "
        strSql = strSql & vbLf & "  AND gd_weibgu = '" & SqlStr(xrayR.Weibgu) & "' "
        strSql = strSql & vbLf & "  AND gd_chart = '" & SqlStr(xrayR.Chart) & "' "
        strSql = strSql & vbLf & "  AND gd_yuhyung = '" & SqlStr(xrayR.Yuhyung) & "' "
        strSql = strSql & vbLf & "  AND gd_jinchal = '" & SqlStr(xrayR.Jinchal) & "' "
        strSql = strSql & vbLf & "  AND gd_ymd = '" & SqlStr(xrayR.Ymd) & "' "
        strSql = strSql & vbLf & "  AND gd_gubun = '09' "
        My_EXECUTE(DbConnection, strSql, WSREC.DBDir)

        '-- chXXXXXX update ------------------------------------------------------
        strSql = ""
        ' Reverses the ch update made by ReadingSave for the whole visit at once, instead of one
        ' jyAuto at a time.
        strSql = strSql & vbLf & "UPDATE " & chTable & "  SET "
        strSql = strSql & vbLf & "      ch_savechk = '0'"
        strSql = strSql & vbLf & "    , ch_submyung = ''"
        strSql = strSql & vbLf & "WHERE ch_saup = '" & SqlStr(xrayR.Saup) & "' "
        strSql = strSql & vbLf & "  AND ch_weibgu = '" & SqlStr(xrayR.Weibgu) & "' "
        strSql = strSql & vbLf & "  AND ch_chart = '" & SqlStr(xrayR.Chart) & "' "
        strSql = strSql & vbLf & "  AND ch_yuhyung = '" & SqlStr(xrayR.Yuhyung) & "' "
        strSql = strSql & vbLf & "  AND ch_jinchal = '" & SqlStr(xrayR.Jinchal) & "' "
        strSql = strSql & vbLf & "  AND ch_ymd = '" & SqlStr(xrayR.Ymd) & "' "
        strSql = strSql & vbLf & "  AND ch_gubun = '05' "
        My_EXECUTE(DbConnection, strSql, WSREC.DBDir)

        ' Reloading refreshes the grid so that rows no longer show the deleted reports.
        Call readingLoad()

    End Sub

    ''' <summary>
    ''' 판독문 출력
    ''' </summary>
    Private Sub ReadingPrint()

    End Sub

    ''' <summary>
    ''' JnsoCode result 출력
    ''' </summary>
    Private Sub JNSOResult(ByVal Code As String)
        ' Looks up so_myung for the so row with gubun '1' and the given code. It appends the text
        ' to txt_Reading on a new line, or sets it when the box is blank; an unknown code changes
        ' nothing.
        Dim dt As DataTable = New DataTable
        Dim strSql As String
        Dim Result As String = ""

        strSql = ""
        strSql = strSql & vbLf & "SELECT so_myung"
        strSql = strSql & vbLf & "FROM so "
        strSql = strSql & vbLf & "WHERE so_gubun = '1' "
        strSql = strSql & vbLf & "  AND so_code = '" & SqlStr(Code) & "' "
        dt = My_SELECT(DbConnection, strSql, WSREC.DBDir)
        If dt.Rows.Count > 0 Then
            ' Concatenating "" turns a DBNull so_myung into an empty string before trimming.
            Result = Trim(dt.Rows(0)("so_myung") & "")

            If Trim(txt_Reading.Text) = "" Then
                txt_Reading.Text = Result
            Else
                txt_Reading.Text = txt_Reading.Text & vbCrLf & Result
            End If
        End If

        dt = Nothing
    End Sub

    ''' <summary>
    ''' Rebuilds txt_Readings from the grid by joining each non-blank Readings cell in row order,
    ''' with one empty line between entries. Null cells are skipped because VB string comparison
    ''' treats Nothing as "", and kept cells are added untrimmed.
    ''' </summary>
    Private Sub ReadingsInput()
        With sprReading.Sheets(0)
            Dim texts As List(Of String) = New List(Of String)()
            For row As Integer = 0 To .RowCount - 1
                Dim cellValue As String = .Cells(row, .Columns("Readings").Index).Value

                If cellValue?.Trim() <> "" Then
                    texts.Add(cellValue)
                End If
            Next

            txt_Readings.Text = String.Join(vbCrLf + vbCrLf, texts)
        End With
    End Sub

    ''' <summary>
    ''' Shows the exam name and loads the text into txt_Reading. A blank text is replaced by a
    ''' header line of the form 【name】 followed by a line break, so typing starts below it.
    ''' </summary>
    Private Sub ReadingInput(ByVal ysMyung As String, ByVal Readings As String)
        Me.lblYsMyung.Text = Trim(ysMyung)

        If Trim(Readings) = "" Then
            Readings = "【" & ysMyung & "】" & vbCrLf
        End If
        txt_Reading.Text = Readings
    End Sub
#Region " 판독문작성 "

    Private Sub com_Font_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs)
        If com_Font IsNot Nothing AndAlso com_Font.SelectedItem IsNot Nothing Then
            Try
                ' Keeps the current size and changes only the font family. Any failure is ignored,
                ' such as SelectionFont being Nothing when the selection mixes fonts.
                Dim newFont As Font = New Font(com_Font.SelectedItem.ToString(), rtfText.SelectionFont.Size)
                rtfText.SelectionFont = newFont
            Catch

            End Try
        End If
    End Sub

    Private Sub com_FontSize_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs)
        If com_FontSize IsNot Nothing AndAlso com_FontSize.SelectedItem IsNot Nothing Then
            ' Keeps the font family and takes the size from the selected item, which must parse as
            ' an integer or Integer.Parse throws.
            Dim newFont As Font = New Font(rtfText.SelectionFont.FontFamily, Integer.Parse(com_FontSize.SelectedItem.ToString()))
            rtfText.SelectionFont = newFont
        End If
    End Sub

    Private Sub btn_FontBold_Click(ByVal sender As Object, ByVal e As EventArgs)
        ' Subtracting Style And Bold clears only the bold bit; for example, Bold Or Italic (3)
        ' minus 1 leaves Italic (2). Otherwise Or adds the bit, and the italic, underline and
        ' strikeout handlers below toggle their bits the same way.
        If rtfText.SelectionFont.Bold Then
            rtfText.SelectionFont = New Font(rtfText.SelectionFont, (rtfText.SelectionFont.Style - (rtfText.SelectionFont.Style And FontStyle.Bold)))
        Else
            rtfText.SelectionFont = New Font(rtfText.SelectionFont, (rtfText.SelectionFont.Style Or FontStyle.Bold))
        End If
    End Sub

    Private Sub btn_FontItalic_Click(ByVal sender As Object, ByVal e As EventArgs)
        If rtfText.SelectionFont.Italic Then
            rtfText.SelectionFont = New Font(rtfText.SelectionFont, (rtfText.SelectionFont.Style - (rtfText.SelectionFont.Style And FontStyle.Italic)))
        Else
            rtfText.SelectionFont = New Font(rtfText.SelectionFont, (rtfText.SelectionFont.Style Or FontStyle.Italic))
        End If
    End Sub

    Private Sub btn_Underline_Click(ByVal sender As Object, ByVal e As EventArgs)
        If rtfText.SelectionFont.Underline Then
            rtfText.SelectionFont = New Font(rtfText.SelectionFont, (rtfText.SelectionFont.Style - (rtfText.SelectionFont.Style And FontStyle.Underline)))
        Else
            rtfText.SelectionFont = New Font(rtfText.SelectionFont, (rtfText.SelectionFont.Style Or FontStyle.Underline))
        End If
    End Sub

    Private Sub btn_FontStrike_Click(ByVal sender As Object, ByVal e As EventArgs)
        If rtfText.SelectionFont.Strikeout Then
            rtfText.SelectionFont = New Font(rtfText.SelectionFont, (rtfText.SelectionFont.Style - (rtfText.SelectionFont.Style And FontStyle.Strikeout)))
        Else
            rtfText.SelectionFont = New Font(rtfText.SelectionFont, (rtfText.SelectionFont.Style Or FontStyle.Strikeout))
        End If
    End Sub

    Private Sub mnuCancel_Click(ByVal sender As Object, ByVal e As EventArgs) Handles mnuCancel.Click
        ' The edit menu items send keystrokes through AutoItX to whichever window has focus; this
        ' one sends Ctrl+Z.
        AutoItX.Send("^{Z}", 0)
    End Sub

    Private Sub mnuCopy_Click(ByVal sender As Object, ByVal e As EventArgs) Handles mnuCopy.Click
        AutoItX.Send("^{C}", 0)
    End Sub

    Private Sub mnuCut_Click(ByVal sender As Object, ByVal e As EventArgs) Handles CutMenuItem.Click
        AutoItX.Send("^{X}", 0)
    End Sub

    Private Sub mnuPaste_Click(ByVal sender As Object, ByVal e As EventArgs) Handles mnuPaste.Click
        Try
            ' Replaces the clipboard with just its RTF text before pasting. When there is no RTF,
            ' SetText gets an empty string and throws; the error is ignored and the clipboard
            ' stays as it was.
            Clipboard.SetText(Clipboard.GetText(TextDataFormat.Rtf), TextDataFormat.Rtf)
        Catch

        End Try
        ' The paste keystroke is sent whether or not the clipboard rewrite above succeeded.
        AutoItX.Send("^{V}", 0)
    End Sub

    Private Sub mnuDel_Click(ByVal sender As Object, ByVal e As EventArgs) Handles mnuDel.Click
        AutoItX.Send("{Del}", 0)
    End Sub
#End Region

    ''' <summary>
    ''' Double-clicking a history row appends its 결과 text to txt_Reading on a new line. This happens
    ''' only when the text is not blank and tab_Reading1 is the selected tab.
    ''' </summary>
    Private Sub sprHis_CellDoubleClick(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.CellClickEventArgs) Handles sprHis.CellDoubleClick
        If e.ColumnHeader Then Exit Sub
        With sprHis.Sheets(0)
            Dim Readings As String = Trim(.Cells(e.Row, .Columns("결과").Index).Value)
            Dim preReadings As String = txt_Reading.Text

            If Readings <> "" Then
                If tab_Reading1.IsSelected Then
                    If preReadings <> "" Then
                        Readings = preReadings & vbCrLf & Readings
                    End If

                    txt_Reading.Text = Readings
                    txt_Reading.Focus()

                    ' Cancelling the event stops the grid's own double-click handling, such as
                    ' entering edit mode, once the text has been copied.
                    e.Cancel = True
                End If

            End If
        End With
    End Sub

    ''' <summary>
    ''' On a right-click over a row that already has a report (breAuto not 0), stores that row's
    ''' record in the 판독취소 item's Tag and opens ctmsReading at the mouse. Rows without a report get
    ''' no menu.
    ''' </summary>
    Private Sub sprReading_CellClick(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.CellClickEventArgs) Handles sprReading.CellClick
        If e.ColumnHeader Then Exit Sub
        If e.Button = MouseButtons.Right Then
            With sprReading.Sheets(0)
                ' Makes the clicked cell active, so the row under the mouse is the one that is
                ' marked.
                .SetActiveCell(e.Row, e.Column)

                If TypeOf .Cells(e.Row, 0).Tag Is XrayRecord Then
                    Dim r As XrayRecord = CType(.Cells(e.Row, 0).Tag, XrayRecord)

                    If r.breAuto <> 0 Then
                        Me.판독취소.Tag = r
                        Me.ctmsReading.Show(Control.MousePosition)
                    End If
                End If
            End With
        End If
    End Sub

    ''' <summary>
    ''' Cancels one saved report by flagging its breport row as deleted and clearing its ch row. It
    ''' then recomputes the header flags from the other rows.
    ''' </summary>
    Private Sub 판독취소_Click(sender As Object, e As EventArgs) Handles 판독취소.Click
        ' The Tag was set by sprReading_CellClick, so this is a copy of the record taken at click
        ' time.
        Dim r As XrayRecord = CType(Me.판독취소.Tag, XrayRecord)

        Dim strSql As String
        Dim t_gr As String = "gd09"
        Dim chTable As String = $"ch{Mid(xrayR.Ymd, 1, 6)}"
        Dim anotherExist As Boolean = False

        If Msg($"`{r.Myung}({r.ysCode})` 판독을 취소하시겠습니까?", MessageBoxButtons.YesNo, 2) = DialogResult.No Then Exit Sub

        With sprReading.Sheets(0)
            For Row As Integer = 0 To .RowCount - 1
                If TypeOf .Cells(Row, 0).Tag Is XrayRecord Then
                    Dim row_tagXr As XrayRecord = CType(.Cells(Row, 0).Tag, XrayRecord)

                    ' Uses the loaded Chk field, not the grid's checkbox, to decide whether
                    ' another saved report remains under the header.
                    If row_tagXr.Chk = "1" AndAlso row_tagXr.breAuto <> r.breAuto Then
                        anotherExist = True
                    End If
                End If
            Next
        End With

        ' gd_chk always becomes '0' here, while gd_okchk is '1' if another row with Chk '1' exists
        ' and '0' otherwise.
        Dim allSaveStr As String = "0"
        Dim OKChk As String = If(anotherExist, "1", "0")

        ' All three statements go in one batch separated by semicolons, so the connection must
        ' accept several statements per call. The header is found by r.gdAuto rather than by the
        ' visit key.
        strSql = $"UPDATE breport SET
                  bre_dc = '1'
                 ,bre_opdate = DATE_FORMAT(now(), '%Y%m%d%H%i%s')
                 ,bre_opuser = '{SqlStr(mUsrR.ID)}'
                WHERE bre_auto = {r.breAuto};
                
                UPDATE {chTable} SET
                  ch_savechk = '0'
                 ,ch_submyung = ''
                WHERE ch_chart = '{SqlStr(xrayR.Chart)}'
                AND ch_ymd = '{SqlStr(xrayR.Ymd)}'
                AND ch_gubun = '05'
                AND ch_jyauto = {r.jyAuto};
                
                UPDATE {t_gr} SET
                  gd_chk = '{allSaveStr}'
                 ,gd_okchk = '{OKChk}'
                WHERE gd_auto = {r.gdAuto};"

        My_EXECUTE(DbConnection, strSql, WSREC.DBDir)

        Msg("취소처리 되었습니다.")

        ' Reloading after the message refreshes the grid and the Chk values that the next cancel
        ' will check.
        readingLoad()
    End Sub

    Private Sub btnPrint_Click(sender As Object, e As EventArgs) Handles btnPrint.Click
        ' Printing happens only after ReadingSave returns True, and the form is reloaded before
        ' the report model is built.
        If Not ReadingSave() Then Exit Sub

        readingLoad()
        ' The report body comes from xrayR.Readings, not from the editor box. 성_나이 joins sex and
        ' age with a slash, for example "F/30".
        DevExpressReports.ReportLib.Print(Of DevExpressReports.Models.방사선판독소견)(
            New DevExpressReports.Models.방사선판독소견 With {
                .연번호 = sFormat(xrayR.YeonNO, "000000-0000"),
                .차트번호 = xrayR.Chart,
                .성명 = xrayR.Suname,
                .성_나이 = $"{xrayR.Sex}/{xrayR.Nai}",
                .병동 = clsIt.GetBsCodeStr(xrayR.Bscode),
                .진료과목 = xrayR.KwamokMyung,
                .진료일자 = sFormat(xrayR.Ymd, "0000-00-00"),
                .검사일자 = sFormat(xrayR.Cymd, "0000-00-00"),
                .판독일자 = sFormat(xrayR.Rymd, "0000-00-00"),
                .판독시간 = sFormat(xrayR.RTime, "00:00"),
                .내용 = xrayR.Readings,
                .병원명 = xrayR.hosName,
                .전화번호 = xrayR.hosTel,
                .담당의사 = xrayR.DoctorName
            }
        )
    End Sub

#Region "Defined Type"

    ''' <summary>
    ''' Holds one visit and exam row as loaded into the grid; as a Structure, each read from or
    ''' write to a Tag copies it. breAuto 0 marks a row with no report yet, and a Chk of "1" is what
    ''' 판독취소_Click counts as another saved row.
    ''' </summary>
    Public Structure XrayRecord
        Dim jyAuto As Double
        Dim jrAuto As Double
        Dim Saup As String
        Dim Weibgu As String
        Dim Chart As String
        Dim Yuhyung As String
        Dim Jinchal As String
        Dim Ymd As String
        Dim Suname As String
        Dim Jumin As String
        Dim Sex As String
        Dim Nai As String
        Dim Birth As String
        Dim Bscode As String
        Dim Tel As String
        Dim Post As String
        Dim Juso As String
        Dim Cymd As String
        Dim Rymd As String
        Dim RTime As String
        Dim YeonNO As String
        Dim Readings As String
        Dim DoctorName As String
        Dim Meonheo As String
        Dim Kwamok As String
        Dim KwamokMyung As String
        Dim hosName As String
        Dim hosTel As String
        Dim rtf As String
        Dim PandokJinchal As String
        Dim ysCode As String
        Dim Myung As String
        Dim Gu As String
        Dim Yongbup As String
        ''' <summary>
        ''' Dup is written unquoted into the breport insert, so it must stay numeric.
        ''' </summary>
        Dim Dup As Integer
        ''' <summary>
        ''' breAuto is a Double, but it is written into SQL as a plain number and converted with
        ''' CLng for the certification key.
        ''' </summary>
        Dim breAuto As Double
        Dim gdAuto As Double
        Dim Chk As String
    End Structure

#End Region
End Class
