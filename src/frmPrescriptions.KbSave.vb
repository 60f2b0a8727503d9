' Marks one prescription item as discontinued across many tables and assigns dispensing numbers
' for a reception. DeletedUpdate takes a reception number (jrAuto) and item number (jyAuto). It
' sets dc flags in the chart list, report, lab order, blood, system list, prescription and
' schedule tables, and hard-deletes fd, yb and barcode rows. Before that, it calls ptListDelete to
' flag the patient-list and progress rows tied to chart rows. KbSave writes one kb row per entry
' of a 1-based array. When a dispensing number is already taken for the date, it uses
' MaxGyobuQuery's next free number and rewrites matching prescription and message rows to it.
' Every SQL statement is built as text, with string values passed through SqlText, and is run by
' My_EXECUTE or My_SELECT against a named database.
Imports System.Windows.Forms
Imports cspModCommon
Imports cspCalculateStructure.clsCalculateStructure
Imports System.Linq
Imports cspModels
Imports ComPublic.ChunaListRepository
Imports FarPoint.Win.Spread.Model
Imports FarPoint.Win.Spread
Imports ComPublic.BunryuOut

Partial Public Class frmPrescriptions
    Inherits UserControl
    Implements IByEntrySettingsObserver
    Implements ComPublic.IHCheop

#Region "자동 정의 속성 및 프로그램"

    ''' <summary>
    ''' Soft-deletes one item (jyAuto) of reception jrAuto. Which tables are touched depends on
    ''' EmrInsuranceCode, Weibgu, CanDataUpdate, jiwonDelete, Hanbang and the item's hCode, mCode
    ''' and bCode. The table-name arguments (chTbl, laTbl, syTbl, jyTbl, jiTbl) are placed into the
    ''' SQL as given.
    ''' </summary>
    Private Sub DeletedUpdate(Ymd As String,
                              jrAuto As Double,
                              Saup As String,
                              Weibgu As String,
                              Chart As String,
                              Yuhyung As String,
                              Jinchal As String,
                              jyAuto As Double,
                              hCode As String,
                              mCode As String,
                              bCode As String,
                              ysCode As String,
                              ysMyung As String,
                              jyIlto As Double,
                              jyHaesu As Integer,
                              jyChongto As Integer,
                              jyYongbup As String,
                              jyTbl As String,
                              jiTbl As String,
                              syTbl As String,
                              chTbl As String,
                              laTbl As String,
                              Optional signFile As String = "",
                              Optional ybChasu As String = "",
                              Optional pjGubun As String = "",
                              Optional jiwonDelete As Boolean = False
                              )
        Dim strSQL As String

        '//급여이고, 복용 다 지났거나 외출 상태면 삭제 안함
        If EmrInsuranceCode <> 2 Or (EmrInsuranceCode = 2 And Trim(Weibgu) = "2") Then
            ' CanDataUpdate gates only the chart, report, lab, fd and blood steps. The system-list
            ' and prescription updates below run without it.
            If CanDataUpdate Then
                ' This runs before the chart list is flagged below, because ptListDelete only
                ' finds chart rows whose ch_dc is not yet '1'. delGubun "0" matches the exact day,
                ' and jyAuto limits the search to this item.
                Me.ptListDelete(Public_Main.CHTABLE & Mid(Ymd, 1, 6), Saup, Weibgu, Chart, Yuhyung, Jinchal, Ymd, "0", jyAuto)  '환자 리스트 삭제
                ' When the returned value is positive, it is passed on as a chart row number to
                ' DCOutageSetting, together with the daily dose, times and total.
                Dim p1 As Integer = cspModCommon.ReimbursementLog.DrugQuantityAdjuster.GetChAutoFromJoje(chTbl, jrAuto, jyAuto, bCode, Hanbang)
                Dim I As Integer = p1

                '//처방 투약 정보 수정
                If I > 0 Then
                    Call cspModCommon.ReimbursementLog.DrugQuantityAdjuster.DCOutageSetting(chTbl, CInt(I), "DC", jyIlto, jyHaesu, jyChongto, 0, 0, 0)
                End If

                '/////////////////////////////////////////////////////////////////////////////
                '// Delete CHARTLIST
                '/////////////////////////////////////////////////////////////////////////////
                strSQL = ""
                ' Flags the chart-list rows of this reception and item whose ch_gubun equals
                ' bCode. Rows are kept and only marked with ch_dc '1'.
                strSQL = strSQL & vbLf & "UPDATE " & chTbl & " SET "
                strSQL = strSQL & vbLf & "      ch_dc = '1' "
                strSQL = strSQL & vbLf & "WHERE ch_jrauto = " & Val(jrAuto) & " "
                strSQL = strSQL & vbLf & "  AND ch_jyauto = " & Val(jyAuto) & " "
                '''//지운자 수정
                strSQL = strSQL & vbLf & "  AND ch_gubun = '" & SqlText(bCode) & "' "
                ' For bCode "01", rows with ch_outage '2' are excluded and stay live.
                If Trim(bCode) = "01" Then strSQL = strSQL & vbLf & "  AND ch_outage <> '2' "
                Call cspModCommon.modCommon.My_EXECUTE(DbConnection, strSQL, WSREC.DBDir)

                '/////////////////////////////////////////////////////////////////////////////
                '// Delete BREPORT
                '/////////////////////////////////////////////////////////////////////////////
                strSQL = ""
                strSQL = strSQL & vbLf & "UPDATE breport SET "
                strSQL = strSQL & vbLf & "      bre_dc = '1' "
                ' The report rows are matched on reception, day and item together.
                strSQL = strSQL & vbLf & "WHERE bre_jrauto = " & jrAuto & " "
                strSQL = strSQL & vbLf & "  AND bre_ymd = '" & SqlText(Ymd) & "' "
                strSQL = strSQL & vbLf & "  AND bre_jyauto = " & jyAuto & ""
                Call My_EXECUTE(DbConnection, strSQL, WSREC.DBDir)

                '/////////////////////////////////////////////////////////////////////////////
                '// Delete laborders
                '/////////////////////////////////////////////////////////////////////////////
                If Trim(bCode) = "03" Then
                    strSQL = ""
                    ' The lab orders of this item are flagged first. The barcode lookup below does
                    ' not filter on la_dc, so it still finds the barcode of these rows.
                    strSQL = strSQL & vbLf & "UPDATE " & laTbl & " SET "
                    strSQL = strSQL & vbLf & "      la_dc = '1' "
                    strSQL = strSQL & vbLf & "WHERE la_jyauto = " & jyAuto & " "
                    Call cspModCommon.modCommon.My_EXECUTE(DbConnection, strSQL, cspModCommon.modCommon.WSREC.DBDir)

                    '//laorders에서 la_barno가져와서 해당 바코드있는경우 barlist & blwait에서 검체번호 삭제
                    Dim LA_BARNO = Nothing
                    strSQL = " SELECT la_barno FROM " & laTbl
                    strSQL = strSQL & " WHERE la_jyauto = " & jyAuto
                    strSQL = strSQL & " AND la_barno <> '' "
                    Dim DtLAB As DataTable = My_SELECT(DbConnection, strSQL, cspModCommon.modCommon.WSREC.DBDir)
                    ' Only the first returned row's barcode is used. If no row is found, LA_BARNO
                    ' stays Nothing.
                    If DtLAB.Rows.Count > 0 Then LA_BARNO = Trim(DtLAB.Rows(0)("la_barno") & "")
                    DtLAB.Dispose()
                    DtLAB = Nothing

                    If LA_BARNO <> "" Then
                        strSQL = " SELECT 1 FROM " & laTbl
                        strSQL = strSQL & " WHERE la_barno = '" & SqlText(LA_BARNO) & "' "
                        ' la_key carries the chart number at characters 6–13 and the date at
                        ' characters 21–28. The check is therefore limited to this patient and
                        ' day.
                        strSQL = strSQL & " AND MID(la_key, 6, 8) = '" & SqlText(Chart) & "' "
                        strSQL = strSQL & " AND MID(la_key, 21, 8) = '" & SqlText(Ymd) & "' "
                        ' The rows of this item were flagged just above, so only other live tests
                        ' sharing the barcode keep it from being removed.
                        strSQL = strSQL & " AND la_dc <> '1' "
                        Dim DtTMP As DataTable = My_SELECT(cspModCommon.modCommon.DbConnection, strSQL, cspModCommon.modCommon.WSREC.DBDir)
                        '//해당 검체번호로 조회해서 검사가 없아자만 barlist 데이터 삭제
                        If DtTMP.Rows.Count = 0 Then
                            ' barlist and blwait rows are deleted outright rather than flagged.
                            strSQL = " DELETE FROM barlist "
                            strSQL = strSQL & " WHERE bar_barno = '" & SqlText(LA_BARNO) & "' "
                            Call cspModCommon.modCommon.My_EXECUTE(DbConnection, strSQL, cspModCommon.modCommon.WSREC.DBDir)

                            strSQL = " DELETE FROM blwait "
                            strSQL = strSQL & " WHERE bw_barno = '" & SqlText(LA_BARNO) & "' "
                            Call cspModCommon.modCommon.My_EXECUTE(DbConnection, strSQL, cspModCommon.modCommon.WSREC.DBDir)
                        End If
                        DtTMP.Dispose()
                        DtTMP = Nothing
                    End If
                End If

                '/////////////////////////////////////////////////////////////////////////////
                '// Delete Fd
                '/////////////////////////////////////////////////////////////////////////////
                If Trim(hCode) = "02" And (Mid(mCode, 1, 1) = "9") Then
                    strSQL = ""
                    strSQL = strSQL & vbLf & "DELETE FROM fd "
                    strSQL = strSQL & vbLf & "WHERE fd_jyauto = " & jyAuto & " "
                    strSQL = strSQL & vbLf & "  AND fd_chart = '" & SqlText(Chart) & "' "
                    strSQL = strSQL & vbLf & "  AND fd_ymd = '" & SqlText(Ymd) & "' "

                    Call My_EXECUTE(DbConnection, strSQL, WSREC.DBDir)
                End If

                '/////////////////////////////////////////////////////////////////////////////
                '//혈액출고번호 삭제
                '/////////////////////////////////////////////////////////////////////////////
                If Trim(hCode) = "08" And (Trim(mCode) = "30" Or Trim(mCode) = "31" Or Trim(mCode) = "32") Then
                    strSQL = ""
                    strSQL = strSQL & vbLf & "UPDATE bloodout SET "
                    strSQL = strSQL & vbLf & "      bo_dc = '1' "
                    strSQL = strSQL & vbLf & "WHERE bo_jrauto = " & jrAuto & " "
                    ' The date is taken from characters 21–28 of bo_key, not from a separate date
                    ' column.
                    strSQL = strSQL & vbLf & "  AND MID(bo_key, 21, 8) = '" & SqlText(Ymd) & "' "
                    strSQL = strSQL & vbLf & "  AND bo_jyauto = " & jyAuto & " "

                    Call My_EXECUTE(DbConnection, strSQL, WSREC.DBDir)
                End If
            End If

            ' When jiwonDelete is True, the system list, prescription, MdRepository and schedule
            ' steps are all skipped. The yb, jiTbl and Hanbang steps after this block still run.
            If Not jiwonDelete Then
                '/////////////////////////////////////////////////////////////////////////////
                '// Delete SystemList
                '/////////////////////////////////////////////////////////////////////////////
                strSQL = ""
                strSQL = strSQL & vbLf & "UPDATE " & syTbl & " SET "
                strSQL = strSQL & vbLf & "       sy_dc = '1'"
                ' DATE_FORMAT writes a 14-character yyyyMMddHHmmss stamp from the database clock.
                ' The same format is used for every DC time in this file.
                strSQL = strSQL & vbLf & "     , sy_deletetime = DATE_FORMAT(now(),'%Y%m%d%H%i%s')"
                strSQL = strSQL & vbLf & "     , sy_dcsign = '" & SqlText(EMRSignAuto) & "'"
                strSQL = strSQL & vbLf & "     , sy_deleteuser = '" & SqlText(_currentUser.ID) & "'"  '092 로그인 사용자 ID 
                strSQL = strSQL & vbLf & "WHERE sy_jyauto = " & jyAuto & " "

                ' The system-list and prescription updates run against DBNAME & Saup rather than
                ' WSREC.DBDir.
                Call My_Execute(DbConnection, strSQL, DBNAME & Saup)

                '/////////////////////////////////////////////////////////////////////////////
                '// Delete jytx
                '/////////////////////////////////////////////////////////////////////////////
                strSQL = ""
                strSQL = strSQL & vbLf & "UPDATE " & jyTbl & " SET "
                strSQL = strSQL & vbLf & "       jy_dc = '1'"
                strSQL = strSQL & vbLf & "     , jy_dcdate = DATE_FORMAT(now(),'%Y%m%d%H%i%s')"
                strSQL = strSQL & vbLf & "     , jy_dcsign = '" & SqlText(EMRSignAuto) & "'"
                strSQL = strSQL & vbLf & "     , jy_dcuser = '" & SqlText(_currentUser.ID) & "'"  '092 로그인 사용자 ID 
                strSQL = strSQL & vbLf & "WHERE jy_jrauto = " & jrAuto & " "
                strSQL = strSQL & vbLf & "  AND jy_auto = " & jyAuto & " "
                ' Rows already flagged keep their first DC time, sign and user.
                strSQL = strSQL & vbLf & "  AND jy_dc <> '1'"

                Call My_Execute(DbConnection, strSQL, DBNAME & Saup)

                ' Only outpatient-coded items (Weibgu "1") with CanDataUpdate reach the
                ' MdRepository delete and the schedule update.
                If CanDataUpdate AndAlso Trim(Weibgu) = "1" Then
                    Call (New MdRepository(Hanbang)).DeleteOne(_currentUser.ID, jyAuto, Chart, Ymd, ysCode)
                    ' The schedule rows are flagged only when setup value 153 is "Y", compared
                    ' case-insensitively.
                    If UCase(Trim(WSREC.Setup153)) = "Y" Then
                        '/////////////////////////////////////////////////////////////////////////////
                        '// 일정표에서 DC
                        '/////////////////////////////////////////////////////////////////////////////
                        strSQL = ""
                        strSQL = strSQL & vbLf & "UPDATE ptschedule SET "
                        strSQL = strSQL & vbLf & "      ps_dc = '1'"
                        strSQL = strSQL & vbLf & "    , ps_dcdate = DATE_FORMAT(now(),'%Y%m%d%H%i%s')"
                        strSQL = strSQL & vbLf & "    , ps_dcuser = '" & SqlText(_currentUser.ID) & "'"  '092 로그인 사용자 ID 
                        strSQL = strSQL & vbLf & "    , ps_dccert = ''"
                        strSQL = strSQL & vbLf & "WHERE ps_jyauto = " & jyAuto & " "
                        strSQL = strSQL & vbLf & "  AND ps_chart = '" & SqlText(Chart) & "'"
                        strSQL = strSQL & vbLf & "  AND ps_ymd = '" & SqlText(Ymd) & "'"
                        strSQL = strSQL & vbLf & "  AND ps_dc <> '1'"

                        Call My_Execute(DbConnection, strSQL, WSREC.DBDir)
                    End If
                End If

            End If

            '/////////////////////////////////////////////////////////////////////////////
            '// Delete yb
            '/////////////////////////////////////////////////////////////////////////////
            If Trim(hCode) = "13" Then
                strSQL = ""
                strSQL = strSQL & vbLf & "DELETE FROM yb "
                strSQL = strSQL & vbLf & "WHERE yb_chart = '" & SqlText(Chart) & "' "
                strSQL = strSQL & vbLf & "  AND yb_ymd = '" & SqlText(Ymd) & "' "
                strSQL = strSQL & vbLf & "  AND yb_yscode = '" & SqlText(ysCode) & "' "
                strSQL = strSQL & vbLf & "  AND yb_chasu = '" & SqlText(ybChasu) & "' "
                Call My_EXECUTE(DbConnection, strSQL, WSREC.DBDir)
            End If
        End If

        ' This runs even when the first block was skipped. It needs a non-Hanbang form,
        ' EmrInsuranceCode above 0 and Weibgu "1".
        If Hanbang = False And EmrInsuranceCode > 0 And Trim(Weibgu) = "1" Then
            strSQL = ""
            strSQL = strSQL & vbLf & "UPDATE " & jiTbl & " SET "
            strSQL = strSQL & vbLf & "      jy_dc = '1'"
            strSQL = strSQL & vbLf & "    , jy_dcdate = DATE_FORMAT(now(),'%Y%m%d%H%i%s')"
            strSQL = strSQL & vbLf & "    , jy_dcsign = '" & SqlText(EMRSignAuto) & "'"
            strSQL = strSQL & vbLf & "    , jy_dcuser = '" & SqlText(_currentUser.ID) & "'"  '092 로그인 사용자 ID 
            strSQL = strSQL & vbLf & "WHERE jy_jrauto = " & jrAuto & " "
            ' With code 1, rows are matched through jy_oauto, the item they came from, and rows
            ' with jy_changed '1' are left alone. Any other code above 0 matches jy_auto directly.
            If EmrInsuranceCode = 1 Then
                '/////////////////////////////////////////////////////////////////////////////
                '//자동처방 추전 복창 처방시 보관된 처방건은 DC 않시킴
                '/////////////////////////////////////////////////////////////////////////////
                strSQL = strSQL & vbLf & "  AND jy_oauto = " & jyAuto & " "
                strSQL = strSQL & vbLf & "  AND jy_changed <> '1'"
            Else
                strSQL = strSQL & vbLf & "  AND jy_auto = " & jyAuto & " "
            End If
            strSQL = strSQL & vbLf & "  AND jy_dc <> '1'"
            Call My_Execute(DbConnection, strSQL, DBNAME & Saup)
        End If

        ' The Hanbang-only steps also sit outside the first block. They therefore run whatever
        ' EmrInsuranceCode and CanDataUpdate say, except the chuna delete, which is still gated by
        ' CanDataUpdate.
        If Hanbang Then
            If UCase(WSREC.UseChuna) = "Y" Then
                If BaseListData.연동관련.한방추나요법 Then
                    If CanDataUpdate Then
                        Call (New ChunaListRepository(Chart, Ymd, _currentUser.ID)).DeleteOne(jrAuto, jyAuto)
                    End If
                End If
            End If
            If BaseListData.연동관련.자동차보험 Then
                ' Ymd is an eight-digit yyyymmdd string, so the string comparison orders days
                ' correctly. Hanbang is already true here.
                If Hanbang AndAlso Trim(Yuhyung) = "07" AndAlso Trim(Ymd) >= "20240421" Then
                    Call clsCalcModule.herbsCarDelete(jrAuto, jyAuto, Saup, Ymd)
                End If
            End If
            ' Weibgu is compared here without Trim, unlike the checks above.
            If Weibgu = "2" Then
                Call HerbsRxRepository.DeleteWithRxl(Ymd, jrAuto, jyAuto, _currentUser.ID)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Finds live chart rows with ch_gubun '04' for a patient, business unit, Weibgu and Yuhyung.
    ''' For each one with a nonzero ch_auto, it flags the matching ptlist and ptprogress rows.
    ''' </summary>
    Public Sub ptListDelete(chTbl As String, Saup As String, Weibgu As String, Chart As String, Yuhyung As String, Jinchal As String, Ymd As String, delGubun As String,
                            Optional jyAuto As Double = 0)
        Dim strSQL As String
        Dim I As Integer

        Dim DtCH As DataTable
        Dim D0 As Double
        Dim Ys As String

        strSQL = String.Format("
SELECT ch_auto, ch_yscode
FROM {0} 
WHERE ch_saup = '{1}' 
AND ch_weibgu = '{2}' 
AND ch_chart = '{3}' 
AND ch_yuhyung = '{4}' 
AND ch_gubun = '04' 
AND ch_dc <> '1' ", chTbl, SqlText(Saup), SqlText(Weibgu), SqlText(Chart), SqlText(Yuhyung))

        ' The Jinchal filter is added only when the unit's kSetup10 is "M" or kSetup28 is "Y".
        ' Saup must convert to an Integer index into PatientSetupRecords.
        If UCase(Trim(PatientSetupRecords(CInt(Saup)).kSetup10)) = "M" Or
           UCase(Trim(PatientSetupRecords(CInt(Saup)).kSetup28)) = "Y" Then
            strSQL = strSQL & String.Format(" 
AND ch_jinchal = '{0}' ", SqlText(Jinchal))
        End If

        ' delGubun "1" widens the search to the whole month, using the first six characters
        ' (yyyymm) of Ymd. Any other value matches the exact day.
        If Trim(delGubun) = "1" Then
            strSQL = strSQL & String.Format(" 
AND LEFT(ch_ymd, 6) = '{0}' ", SqlText(Mid(Ymd, 1, 6)))
        Else
            strSQL = strSQL & String.Format("
AND ch_ymd = '{0}' ", SqlText(Ymd))
        End If

        ' With the default jyAuto of 0, all items of the reception on that day or month are
        ' included.
        If jyAuto > 0 Then
            strSQL = strSQL & String.Format("
AND ch_jyauto = {0} ", jyAuto)
        End If

        DtCH = My_SELECT(cspModCommon.modCommon.DbConnection, strSQL, WSREC.DBDir)

        If DtCH.Rows.Count > 0 Then
            For I = 0 To DtCH.Rows.Count - 1
                D0 = DtCH.Rows(I)("ch_auto")
                Ys = Trim(DtCH.Rows(I)("ch_yscode") & "")

                ' Rows whose ch_auto is 0 have nothing to link to in ptlist or ptprogress and are
                ' skipped.
                If D0 <> 0 Then
                    ' pl_ymd and pp_ymd are matched to the Ymd argument, not to the chart row's
                    ' own date, even in month mode.
                    strSQL = String.Format(" 
UPDATE ptlist SET 
pl_dc = '1' 
WHERE pl_ymd = '{0}' 
AND pl_chauto = {1} 
AND pl_yscode = '{2}' 
AND pl_dc <> '1' ", SqlText(Ymd), D0, SqlText(Ys))

                    Call My_EXECUTE(cspModCommon.modCommon.DbConnection, strSQL, WSREC.DBDir)

                    ' The progress row gets the current sign number, user ID and an empty
                    ' certificate. Rows already flagged are not touched again.
                    strSQL = String.Format("
UPDATE ptprogress SET 
  pp_dc = '1'
, pp_dcsign = '{0}'
, pp_dcdate = DATE_FORMAT(now(),'%Y%m%d%H%i%s')
, pp_dcuser = '{1}'
, pp_dccert = '' 
WHERE pp_ymd = '{2}' 
AND pp_chauto = {3} 
AND pp_chart = '{4}' 
AND pp_dc <> '1' ", SqlText(EMRSignAuto), SqlText(_currentUser.ID), SqlText(Ymd), D0, SqlText(Chart))  '092 로그인 사용자 ID 
                    Call My_EXECUTE(cspModCommon.modCommon.DbConnection, strSQL, WSREC.DBDir)
                End If
            Next
        End If
        DtCH = Nothing
    End Sub

    ''' <summary>
    ''' kbR is read from index 1 to its upper bound, and element 0 is never used. An array with only
    ''' element 0, or an empty one, makes the method return at once.
    ''' </summary>
    Public Sub KbSave(JR As jrRecord, kbR() As kbRecord)
        Dim I As Integer
        Dim Ubd As Integer, Gyobu As Integer
        Dim kbTbl As String, kbTbl2 As String
        Dim jrAuto As Double
        Dim JRAuto2 As String = "", Saup2 As String = ""
        Dim Weibgu2 As String = "", Chart2 As String = ""
        Dim Yuhyung2 As String = "", Jinchal2 As String = ""
        Dim Gubun2 As String = ""
        Dim Bi2 As String = ""
        Dim bu As String
        Dim boncham2 As String
        Dim cmdSQL As String
        Dim DtTMP1 As DataTable

        Ubd = UBound(kbR)

        If Ubd < 1 Then Exit Sub

        ' Looks up the reception number for this patient and day in the monthly reception table.
        ' The other variables passed here are not read afterwards in this method.
        jrAuto = jrAutoSeek(DBNAME, JRTABLE & Mid(JR.Ymd, 1, 6), JR.Saup, JR.Weibgu, JR.Chart, JR.Yuhyung, JR.Jinchal, JR.Ymd,
                            JRAuto2, Saup2, Weibgu2, Chart2, Yuhyung2, Jinchal2, JR.bohunGubun,
                            Gubun2, Bi2, bu, boncham2)

        ' The kb table is per month (KBTABLE plus yyyymm), and the statements run against DBNAME &
        ' Saup.
        kbTbl = KBTABLE & Mid(JR.Ymd, 1, 6)
        kbTbl2 = DBNAME & JR.Saup
        For I = 1 To Ubd
            ' Entries with a Gyobu of 0 or less are skipped entirely.
            If kbR(I).Gyobu > 0 Then
                ' Checks whether this dispensing number is already used on this day by any
                ' reception in the month table.
                cmdSQL = String.Format("
            SELECT kb_gyobu 
            FROM {0} 
            WHERE kb_ymd = '{1}' 
            AND kb_gyobu = {2} ", kbTbl, SqlText(JR.Ymd), kbR(I).Gyobu)

                DtTMP1 = My_SELECT(cspModCommon.modCommon.DbConnection, cmdSQL, kbTbl2)

                ' When the number is free, the row is written with the number as given.
                If DtTMP1.Rows.Count = 0 Then
                    cmdSQL = String.Format("
                REPLACE INTO {0}(
                kb_jrauto, kb_saup, kb_weibgu, kb_chart, kb_yuhyung,
                kb_jinchal, kb_dd, kb_ymd, kb_gyobu, kb_gigan,
                kb_chongto, kb_indate 
                ) VALUES (
                {1}, '{2}', '{3}', '{4}', '{5}',
                '{6}', '{7}', '{8}', {9}, {10},
                {11}, DATE_FORMAT(now(),'%Y%m%d%H%i%s')
                ) ", kbTbl, jrAuto, SqlText(JR.Saup), SqlText(JR.Weibgu), SqlText(JR.Chart), SqlText(JR.Yuhyung), SqlText(JR.Jinchal), SqlText(JR.Dd), SqlText(JR.Ymd), kbR(I).Gyobu, kbR(I).Gigan, kbR(I).Chongto)

                    Call My_EXECUTE(cspModCommon.modCommon.DbConnection, cmdSQL, kbTbl2)
                Else
                    ' When the number is taken, the day's highest number plus one is used instead.
                    ' For example, if 12 is the current maximum and entry Gyobu 5 collides, the
                    ' row is written with 13.
                    Gyobu = MaxGyobuQuery(DBNAME, kbTbl, JR.Saup, JR.Ymd)
                    cmdSQL = String.Format("
                REPLACE INTO {0}(
                kb_jrauto, kb_saup, kb_weibgu, kb_chart, kb_yuhyung,
                kb_jinchal, kb_dd, kb_ymd, kb_gyobu, kb_gigan,
                kb_chongto, kb_indate 
                ) VALUES (
                {1}, '{2}', '{3}', '{4}', '{5}',
                '{6}', '{7}', '{8}', {9}, {10},
                {11}, DATE_FORMAT(now(),'%Y%m%d%H%i%s') 
                ) ", kbTbl, jrAuto, SqlText(JR.Saup), SqlText(JR.Weibgu), SqlText(JR.Chart), SqlText(JR.Yuhyung), SqlText(JR.Jinchal), SqlText(JR.Dd), SqlText(JR.Ymd), Gyobu, kbR(I).Gigan, kbR(I).Chongto)
                    Call My_EXECUTE(cspModCommon.modCommon.DbConnection, cmdSQL, kbTbl2)

                    Dim tTbl As String = JYTABLE & Mid(JR.Ymd, 1, 6)
                    ' Prescription rows of this reception and day that still carry the old number
                    ' are moved to the new one. Only live rows with hcode '03' or '04' and an
                    ' empty wecode are moved, so prescriptions and the kb row keep the same
                    ' number.
                    cmdSQL = String.Format("
                UPDATE {0} SET 
                  jy_gyobu = {1}
                WHERE jy_jrauto = {2} 
                AND jy_chart = '{3}' 
                AND jy_ymd = '{4}' 
                AND jy_gyobu = {5} 
                AND (( jy_hcode = '03' or jy_hcode = '04' ) AND jy_wecode = '' )
                AND jy_dc <> '1' ", tTbl, Gyobu, jrAuto, SqlText(JR.Chart), SqlText(JR.Ymd), kbR(I).Gyobu)
                    Call My_EXECUTE(cspModCommon.modCommon.DbConnection, cmdSQL, kbTbl2)

                    '//투약내역 정리 주문시 메세지 교부번호 갱신
                    If Trim(JR.Ymd) >= "20070701" And Trim(JR.Weibgu) = "2" And Trim(JR.Yuhyung) = "05" Then
                        ' msg4_gyobu is the trimmed Ymd followed by the number padded to five
                        ' digits. For example, number 13 gives Ymd & "00013".
                        cmdSQL = String.Format("
                    UPDATE nmessage4 SET 
                      msg4_gyobu = '{0}{1}'
                    WHERE msg4_saup = '{2}' 
                    AND msg4_weibgu = '{3}'
                    AND msg4_chart = '{4}'
                    AND msg4_yuhyung = '{5}'
                    AND msg4_ymd = '{6}' ", SqlText(Trim(JR.Ymd)), Format(Gyobu, "00000"), SqlText(JR.Saup), SqlText(JR.Weibgu), SqlText(JR.Chart), SqlText(JR.Yuhyung), SqlText(JR.Ymd))
                        ' The same Jinchal rule as in ptListDelete decides whether the message
                        ' update is also limited to the Jinchal.
                        If UCase(Trim(PatientSetupRecords(CInt(JR.Saup)).kSetup10)) = "M" Or
                           UCase(Trim(PatientSetupRecords(CInt(JR.Saup)).kSetup28)) = "Y" Then
                            cmdSQL = cmdSQL & String.Format("
                    AND msg4_jinchal = '{0}' ", SqlText(JR.Jinchal))
                        End If
                        Call My_EXECUTE(cspModCommon.modCommon.DbConnection, cmdSQL, WSREC.DBDir)
                    End If
                End If
                ' The lookup table exists only for entries with Gyobu above 0, so it is disposed
                ' inside that branch.
                DtTMP1.Dispose()
            End If
        Next
    End Sub

    ''' <summary>
    ''' Returns the next free dispensing number for a day in the given kb table. It is one more than
    ''' the current maximum, so 1 when the day has no rows.
    ''' </summary>
    Public Function MaxGyobuQuery(DbName As String, kbTbl As String, Saup As String, Ymd As String) As Integer
        Dim cmdSQL As String
        Dim DtTMP1 As DataTable

        ' IFNULL turns an empty day into 0, so the query normally yields 0 + 1 = 1. The Rows.Count
        ' and DBNull checks below give the same result of 1.
        cmdSQL = String.Format("
        SELECT IFNULL(MAX(kb_gyobu), 0) as Gyobu FROM {0} 
        WHERE kb_ymd = '{1}'  ", kbTbl, SqlText(Ymd))

        DtTMP1 = My_SELECT(cspModCommon.modCommon.DbConnection, cmdSQL, DbName & Saup)
        If DtTMP1.Rows.Count = 0 Then
            MaxGyobuQuery = 1
        Else
            If IsDBNull(DtTMP1.Rows(0)("Gyobu")) Then
                MaxGyobuQuery = 1
            Else
                ' The value is read through Val on its text form. A maximum of 12 yields 13.
                MaxGyobuQuery = Val(DtTMP1.Rows(0)("Gyobu") & "") + 1
            End If
        End If
        DtTMP1.Dispose()
    End Function

    ''' <summary>
    ''' Escapes a value for use inside a quoted MySQL string literal, and turns Nothing into an
    ''' empty string. Table names and numeric values in this file are put into the SQL text without
    ''' it.
    ''' </summary>
    Private Shared Function SqlText(value As String) As String
        Return MySql.Data.MySqlClient.MySqlHelper.EscapeString(If(value, ""))
    End Function

#End Region

End Class
