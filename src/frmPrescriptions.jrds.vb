Option Strict Off
Option Explicit On

Imports ComPublic.HiraDur
Imports Newtonsoft.Json
Imports oraConnector
Imports oraVariable
Imports cspModCommon
Imports cspModCommon.JrDataServiceDomain
Imports cspModCommon.JrDataServiceDomain.Constants

Partial Public Class frmPrescriptions
    Inherits System.Windows.Forms.UserControl
    Implements IByEntrySettingsObserver, IHCheop

    ''' <summary>
    ''' Cancels one day's prescription for the visit identified by JrR's Saup, Chart, Yuhyung and
    ''' Jinchal plus the Weibgu and Ymd arguments. It runs a series of guard checks first, and any
    ''' failing guard returns False. After the guards, it soft-deletes most tables by setting a *_dc
    ''' column to '1' and hard-deletes the rest. Once the first table write has run, no later step
    ''' returns False, so the result only says whether the guards passed.
    ''' </summary>
    Public Function IlDelete(JrR As clsCalculateStructure.clsCalculateStructure.jrRecord, Weibgu As String, Ymd As String, Optional NotGsChk As Boolean = False, Optional signFile As String = "", Optional bohunGubun As String = "00", Optional notDurCancel As Boolean = False) As Boolean
        Dim Saup As String = JrR.Saup
        Dim Chart As String = JrR.Chart
        Dim suName As String = JrR.Suname
        Dim Yuhyung As String = JrR.Yuhyung
        Dim Jinchal As String = JrR.Jinchal

        ' Defaults the result to False so that each early Exit Function reports failure without
        ' setting it again.
        IlDelete = False
        ' Every key part is Trimmed and checked, because `Or` does not short-circuit. A blank key
        ' part stops the method before any query string is built with an empty filter value.
        If Trim(Saup) = "" Or Trim(Weibgu) = "" Or Trim(Chart) = "" Or Trim(Yuhyung) = "" Or Trim(Jinchal) = "" Then
            Exit Function
        End If

        Dim vbTableName As String
        Dim cbTableName As String
        Dim vbJrTableName As String
        Dim vbJyTableName As String
        Dim vbJnTableName As String
        Dim vbJsTableName As String
        Dim vbJCTableName As String

        Dim vbTableName1 As String
        Dim vbTableName2 As String
        Dim vbTableName3 As String
        Dim vbTableName4 As String

        Dim vbTableName9 As String

        Dim aijinNo As Double
        Dim CurPName As String

        ' Gives the history table for this chart, chosen by HistoryTableNameSeek with the Hanbang
        ' flag; it is used only by the dd_ DELETE further down.
        vbTableName = HistoryTableNameSeek(Chart, Hanbang)

        ' Monthly tables are named by prefix plus the first six characters of Ymd, so Ymd must
        ' start with year and month. For example, Ymd "20240515" gives JRTABLE & "202405".
        vbJrTableName = Public_Main.JRTABLE & Mid(Ymd, 1, 6)
        vbJyTableName = Public_Main.JYTABLE & Mid(Ymd, 1, 6)
        vbJnTableName = Public_Main.JNTABLE & Mid(Ymd, 1, 6)
        vbJsTableName = Public_Main.JSTABLE & Mid(Ymd, 1, 6)
        vbJCTableName = Public_Main.JCTABLE & Mid(Ymd, 1, 6)

        vbTableName1 = Public_Main.KBTABLE & Mid(Ymd, 1, 6)

        ' The la, ji and sy tables use fixed prefixes, while vbTableName9 switches between "hch"
        ' and "ch" depending on Hanbang.
        vbTableName2 = "la" & Mid(Ymd, 1, 6)
        vbTableName3 = "ji" & Mid(Ymd, 1, 6)
        vbTableName4 = "sy" & Mid(Ymd, 1, 6)

        vbTableName9 = IIf(Hanbang, "hch", "ch") & Mid(Ymd, 1, 6)

        Dim s As String
        Dim AdoRs As DataTable

        ' aijinNo stays 0 unless the Setup122/Setup189 condition further down looks up a value for
        ' it.
        aijinNo = 0

        ' Only the last four characters of PGNAME are kept; they are compared with a
        ' four-character program name before the signature and certificate checks.
        CurPName = Strings.Right(PGNAME, 4)

        ' When Is입원수납별도생성 is True, the report, acting and other-user checks below are all skipped.
        If Is입원수납별도생성 = False Then
            If Hanbang = False Then
                ' With UseJojeBogo, an existing one-day report only asks the user to confirm;
                ' without it, a completed report blocks deletion outright. AndAlso means the
                ' prompt appears only when a report exists. These checks read CurrentRecord.Saup,
                ' not the JrR value.
                If modCommon.WSREC.UseJojeBogo Then
                    If DrugJojeListRepository.IsOneDayBogoExists(CurrentRecord.Saup, Chart, Ymd, Weibgu, Yuhyung, Jinchal) AndAlso modCommon.Msg("`마약류통합관리시스템`에 조제보고 완료된 데이터가 존재합니다. 그래도 삭제하시겠습니까?", MessageBoxButtons.YesNo, 2) = DialogResult.No Then
                        IlDelete = False
                        Exit Function
                    End If
                Else
                    If JyRepository.IsNimsReportCompletedOnDay(CurrentRecord.Saup, Ymd, Chart, Weibgu, Yuhyung, Jinchal) Then
                        Msg("`마약류통합관리시스템`에 보고완료된 데이터가 존재합니다.!!" & vbCrLf & "삭제나 수정할 수 없습니다..!!")
                        IlDelete = False
                        Exit Function
                    End If
                End If

                ' Acting data found in the monthly jy table blocks both deletion and editing for
                ' non-Hanbang records.
                If ActingRecordChecker.ActingDataExists(DBNAME & CurrentRecord.Saup, vbJyTableName, Saup, Weibgu, Chart, Yuhyung, Jinchal, Ymd, False) Then
                    Msg("액팅처리된 데이터가 있습니다.!!" & vbCrLf & "삭제나 수정할 수 없습니다..!!")
                    IlDelete = False
                    Exit Function
                End If
            End If

            ' Prescriptions on the same day that were entered by another user block the delete,
            ' but only when CanDataUpdate is set.
            If CanDataUpdate AndAlso JyRepository.IsDifferentIdExistsOnDay(_currentUser, CurrentRecord.Saup, Ymd, Chart, Weibgu, Yuhyung, Jinchal) Then
                Msg("다른 사용자가 입력한 처방이 존재합니다.!! 일삭제를 할 수 없습니다.!!")
                IlDelete = False
                Exit Function
            End If
        End If

        ' For Weibgu "2", SunapAuthCheck over the single day Ymd..Ymd returning True aborts with
        ' no message shown here.
        If CanDataUpdate AndAlso Trim(Weibgu) = "2" AndAlso modDataSeek.SunapAuthCheck(Saup, Weibgu, Chart, Yuhyung, Jinchal, Ymd, Ymd) = True Then
            IlDelete = False
            Exit Function
        End If

        ' The JiwonAllExists check runs only when the first character of Setup22 is "Y" and
        ' NotGsChk is False, so callers can pass NotGsChk True to bypass it.
        If CanDataUpdate AndAlso Mid(WSREC.Setup22, 1, 1) = "Y" And NotGsChk = False Then
            If modDataSeek.JiwonAllExists(Saup, Weibgu, Chart, suName, Yuhyung, Jinchal, Ymd, Hanbang) = True Then
                IlDelete = False
                Exit Function
            End If
        End If

        ' These are Hanbang-only submission checks, and each blocks deletion when data for the day
        ' has already been submitted. Date limits are plain string comparisons on fixed-width
        ' yyyyMMdd values; for example "20240501" >= "20240421" is True.
        If CanDataUpdate Then
            If Hanbang Then
                If UCase(WSREC.UseChuna) = "Y" Then
                    If BaseListData.연동관련.한방추나요법 Then
                        If cspModCommon.ChunalistRepository.IsSubmitOnDay(Saup, Weibgu, Chart, Yuhyung, Jinchal, Ymd) Then
                            Msg("심평원에 제출된 추나요법이 존재합니다.!!" & vbCrLf & vbCrLf & "삭제할 수 없습니다.!!")
                            IlDelete = False
                            Exit Function
                        End If
                    End If
                End If

                If BaseListData.연동관련.자동차보험 Then
                    If Trim(Yuhyung) = "07" Then
                        If Trim(Ymd) >= "20240421" Then
                            If clsCalcModule.herbsCarIsSubmit(Saup, Weibgu, Chart, Yuhyung, Jinchal, Ymd) Then
                                Msg("심평원에 제출된 자동차보험 한방첩약이 존재합니다.!!" & vbCrLf & vbCrLf & "삭제할 수 없습니다.!!")
                                IlDelete = False
                                Exit Function
                            End If
                        End If
                    End If
                End If
                ' This check reads modCommon.BaseListR instead of BaseListData, and applies to
                ' Yuhyung "04" on or after "20240429".
                If modCommon.BaseListR.첩약건보.사용 Then
                    If Trim(Yuhyung) = "04" Then
                        If Trim(Ymd) >= "20240429" Then
                            If HerbsRxRepository.herbsIsSubmit(Saup, Weibgu, Chart, Yuhyung, Jinchal, Ymd) Then
                                Msg("심평원에 제출된 건강보험 첩약시범사업 첩약처방이 존재합니다.!!" & vbCrLf & vbCrLf & "삭제할 수 없습니다.!!")
                                IlDelete = False
                                Exit Function
                            End If
                        End If
                    End If
                End If
            End If
        End If

        Dim r As Boolean

        ' Signature and certificate checks are skipped only when CurPName equals the
        ' four-character name tested here.
        If CurPName <> "처방등록" Then
            ' With EMRSIGN 1, a signature is requested only while EMRSignAuto evaluates to 0, and
            ' a failed request aborts. With EMRSIGN 2, the ward sign file is taken and no prompt
            ' is shown; EMRSignAuto must already be nonzero. Any other value skips signing.
            Select Case modEMRWardRecord.EMRSIGN
                Case 1
                    If Val(EMRSignAuto) = 0 Then
                        If modDataSeek.EMRSignRequest(_currentUser, signFile, PGNAME, Ymd, PJINCHAL, EMRSignAuto, EMRDocSignAuto) = False Then
                            Msg("사인을 하셔야 삭제 할 수 있습니다.!!")
                            IlDelete = False
                            Exit Function
                        End If
                    End If
                Case 2
                    signFile = modEMRWardRecord.EMRSignFile
                    If Val(EMRSignAuto) = 0 Then
                        Msg("사인을 하셔야 삭제 할 수 있습니다.!!")
                        IlDelete = False
                        Exit Function
                    End If
            End Select

            ' With certIndex 1, a missing certificate login is attempted once and the result is
            ' stored in certYes, so later calls skip it. With certIndex 2, an earlier login is
            ' required and no attempt is made here.
            Select Case _currentUser.certIndex
                Case 1
                    If _currentUser.certYes = False Then
                        _currentUser.certYes = clsCert.Login(_currentUser, True, False)
                        If _currentUser.certYes = False Then
                            Msg("인증서 로그인을 하지 않으면 삭제할 수 없습니다.!!")
                            IlDelete = False
                            Exit Function
                        End If
                    End If
                Case 2
                    If _currentUser.certYes = False Then
                        Msg("인증서 로그인을 하지 않으면 삭제할 수 없습니다.!!")
                        IlDelete = False
                        Exit Function
                    End If
            End Select
        End If

        ' The DUR cancel runs only for non-Hanbang data under CanDataUpdate, when Setup64 is not
        ' "Y", Ymd is at least "20110328" and notDurCancel is False. Yuhyung "07"/"08" is excluded
        ' before "20130101": for example, "07" on "20120615" skips the cancel, but on "20130102"
        ' it runs.
        If CanDataUpdate AndAlso Hanbang = False AndAlso UCase(WSREC.Setup64) <> "Y" And Trim(Ymd) >= "20110328" And Not (Trim(Ymd) < "20130101" And (Trim(Yuhyung) = "07" Or Trim(Yuhyung) = "08")) And notDurCancel = False Then
            Dim IsHira2 As Boolean = True

            ' IsHira2 starts True and turns False when the patient setup's kSetup10 is "M" or "Y";
            ' the flag is passed straight to HIRADUR2Cancel.
            Dim ck1 As String = UCase(Trim(PatientSetupRecords(Saup).kSetup10))
            If ck1 = "M" OrElse ck1 = "Y" Then
                IsHira2 = False
            End If

            Dim RetMsg As String = "", AbleMsg As String = ""
            r = HIRADUR2Cancel(Public_Main.durClient, _currentUser, Saup, Weibgu, Chart, Yuhyung, Jinchal, Ymd, Ymd, IsHira2, "", RetMsg, AbleMsg)
            ' A failed DUR cancel returns False before any table has been written.
            If Not r Then Return False
        End If

        ' nmessage4 handling is skipped entirely when PGNAME is "병동등록", and otherwise applies only
        ' to Yuhyung "05", Weibgu "2" on or after "20070701".
        If PGNAME <> "병동등록" Then
            If CanDataUpdate AndAlso Trim(Yuhyung) = "05" And Trim(Weibgu) = "2" And Trim(Ymd) >= "20070701" Then
                ' When careR.Gubun is "1", the rows are kept and marked msg4_gubun '3', after a
                ' confirmation unless NotGsChk is set. Otherwise the matching rows are
                ' hard-deleted.
                If Trim(Public_Main.careR.Gubun) = "1" Then
                    If NotGsChk = False Then
                        If Msg("의료급여 승인내역이 존재합니다.!!" & vbCrLf & "그래도 삭제하시겠습니까?", MessageBoxButtons.YesNo) = DialogResult.No Then
                            IlDelete = False
                            Exit Function
                        End If
                    End If

                    s = " UPDATE nmessage4 SET "
                    s = s & " msg4_gubun = '3' "
                    s = s & " WHERE msg4_saup = '" & Saup & "' "
                    s = s & " AND msg4_weibgu = '" & Weibgu & "' "
                    s = s & " AND msg4_chart = '" & Chart & "' "
                    s = s & " AND msg4_yuhyung = '" & Yuhyung & "' "

                    ' Jinchal is added as a filter only when kSetup10 is "M" or kSetup28 is "Y";
                    ' without it, the statement hits every jinchal for that chart, yuhyung and
                    ' day. Most statements below repeat this rule.
                    If UCase(Trim(PatientSetupRecords(Saup).kSetup10)) = "M" Or UCase(Trim(PatientSetupRecords(Saup).kSetup28)) = "Y" Then
                        s = s & " AND msg4_jinchal = '" & Jinchal & "' "
                    End If
                    s = s & " AND msg4_ymd = '" & Ymd & "' "
                    ' Statements run against either WSREC.DBDir or DBNAME & Saup, and each table
                    ' keeps whichever target is used here.
                    My_EXECUTE(DbConnection, s, WSREC.DBDir)

                    Msg("의료급여 승인내역이 `의료급여진료확인리스트`에 취소상태로 저장되었습니다.!!" & vbCrLf & "의료급여 승인내역을 승인취소 하여주세요.!!")
                Else
                    s = " DELETE FROM nmessage4 "
                    s = s & " WHERE msg4_saup = '" & Saup & "' "
                    s = s & " AND msg4_weibgu = '" & Weibgu & "' "
                    s = s & " AND msg4_chart = '" & Chart & "' "
                    s = s & " AND msg4_yuhyung = '" & Yuhyung & "' "
                    If UCase(Trim(PatientSetupRecords(Saup).kSetup10)) = "M" Or UCase(Trim(PatientSetupRecords(Saup).kSetup28)) = "Y" Then
                        s = s & " AND msg4_jinchal = '" & Jinchal & "' "
                    End If
                    s = s & " AND msg4_ymd = '" & Ymd & "' "

                    My_EXECUTE(DbConnection, s, WSREC.DBDir)
                End If
            End If
        End If

        ' The aijinNo lookup happens only for Weibgu "2" with Setup122 and Setup189 both "Y" and
        ' Yuhyung "04" or "05". The same condition later adds the jrauto/auto filters and the
        ' dd_etc1 = bohunGubun filter.
        If Trim(Weibgu) = "2" And UCase(WSREC.Setup122) = "Y" And UCase(WSREC.Setup189) = "Y" And (Trim(Yuhyung) = "04" Or Trim(Yuhyung) = "05") Then
            aijinNo = modDataSeek.jrAutoSeek(DBNAME, vbJrTableName, Saup, Weibgu, Chart, Yuhyung, Jinchal, Ymd, "", "", "", "", "", "", bohunGubun, "", "", Nothing, Nothing)
        Else
            aijinNo = 0
        End If

        ' This tests CurrentRecord.Weibgu rather than the Weibgu argument: EmrInsuranceCode 2
        ' proceeds only when the current record is Weibgu "2".
        If EmrInsuranceCode <> 2 Or (EmrInsuranceCode = 2 And Trim(CurrentRecord.Weibgu) = "2") Then
            If CanDataUpdate = True Then
                ' History rows are hard-deleted, and pharmacy updates are cleared, only under
                ' CanDataUpdate. The jy soft delete below runs either way.
                s = " DELETE FROM " & vbTableName & " "
                s = s & " WHERE dd_saup = '" & Saup & "' "
                s = s & " AND dd_weibgu= '" & Weibgu & "' "
                s = s & " AND dd_chart = '" & Chart & "' "
                s = s & " AND dd_yuhyung= '" & Yuhyung & "' "
                If UCase(Trim(PatientSetupRecords(Saup).kSetup10)) = "M" Or UCase(Trim(PatientSetupRecords(Saup).kSetup28)) = "Y" Then
                    s = s & " AND dd_jinchal = '" & Jinchal & "' "
                End If
                s = s & " AND dd_ymd = '" & Ymd & "' "
                If Trim(Weibgu) = "2" And UCase(WSREC.Setup122) = "Y" And UCase(WSREC.Setup189) = "Y" And (Trim(Yuhyung) = "04" Or Trim(Yuhyung) = "05") Then
                    s = s & " AND dd_etc1 = '" & bohunGubun & "' "
                End If
                My_EXECUTE(DbConnection, s, WSREC.DBDir)

                deletePhamacyUpdateFromDate(Hanbang, Saup, Weibgu, Chart, Yuhyung, Jinchal, Ymd, DBNAME, vbJyTableName, vbTableName9, _currentUser.ID)
            End If

            ' Soft delete with a yyyyMMddHHmmss stamp from DATE_FORMAT(now()). The jy_dc <> '1'
            ' filter keeps the original stamp, sign and user on rows that were already cancelled.
            s = " UPDATE " + vbJyTableName & " SET "
            s = s & "  jy_dc = '1'"
            s = s & ", jy_dcdate = DATE_FORMAT(now(),'%Y%m%d%H%i%s')"
            s = s & ", jy_dcsign = '" & EMRSignAuto & "'"
            s = s & ", jy_dcuser = '" & _currentUser.ID & "'"
            s = s & " WHERE jy_saup = '" & Saup & "' "
            s = s & " AND jy_weibgu = '" & Weibgu & "' "
            s = s & " AND jy_chart = '" & Chart & "' "
            s = s & " AND jy_yuhyung= '" & Yuhyung & "' "
            If UCase(Trim(PatientSetupRecords(Saup).kSetup10)) = "M" Or UCase(Trim(PatientSetupRecords(Saup).kSetup28)) = "Y" Then
                s = s & " AND jy_jinchal = '" & Jinchal & "' "
            End If
            s = s & " AND jy_ymd = '" & Ymd & "' "
            If Trim(Weibgu) = "2" And UCase(WSREC.Setup122) = "Y" And UCase(WSREC.Setup189) = "Y" And (Trim(Yuhyung) = "04" Or Trim(Yuhyung) = "05") Then
                s = s & "   AND jy_jrauto = " & aijinNo & " "
            End If
            s = s & " AND jy_dc <> '1' "
            My_EXECUTE(DbConnection, s, DBNAME & Saup)
        End If

        ' For non-Hanbang Weibgu "1" with EmrInsuranceCode > 0, the same soft delete hits the
        ' monthly "ji" table. With code 1, rows flagged jy_changed '1' are left untouched.
        If Hanbang = False And EmrInsuranceCode > 0 Then
            If Trim(Weibgu) = "1" Then
                s = " UPDATE " + vbTableName3 & " SET "
                s = s & "  jy_dc = '1'"
                s = s & ", jy_dcdate = DATE_FORMAT(now(),'%Y%m%d%H%i%s')"
                s = s & ", jy_dcsign = '" & EMRSignAuto & "' "
                s = s & ", jy_dcuser = '" & _currentUser.ID & "' "
                s = s & " WHERE jy_saup = '" & Saup & "' "
                s = s & " AND jy_weibgu = '" & Weibgu & "' "
                s = s & " AND jy_chart = '" & Chart & "' "
                s = s & " AND jy_yuhyung= '" & Yuhyung & "' "
                If UCase(Trim(PatientSetupRecords(Saup).kSetup10)) = "M" Or UCase(Trim(PatientSetupRecords(Saup).kSetup28)) = "Y" Then
                    s = s & " AND jy_jinchal = '" & Jinchal & "' "
                End If
                s = s & " AND jy_ymd = '" & Ymd & "' "
                s = s & " AND jy_dc <> '1' "
                If EmrInsuranceCode = 1 Then
                    s = s & " AND jy_changed <> '1' "
                End If
                My_EXECUTE(DbConnection, s, DBNAME & Saup)
            End If
        End If

        If EmrInsuranceCode <> 2 Or (EmrInsuranceCode = 2 And Trim(CurrentRecord.Weibgu) = "2") Then

            ' js and jc rows are hard-deleted, keyed like jy.
            s = " DELETE FROM " + vbJsTableName & " "
            s = s & " WHERE js_saup = '" & Saup & "' "
            s = s & " AND js_weibgu = '" & Weibgu & "' "
            s = s & " AND js_chart = '" & Chart & "' "
            s = s & " AND js_yuhyung= '" & Yuhyung & "' "
            If UCase(Trim(PatientSetupRecords(Saup).kSetup10)) = "M" Or UCase(Trim(PatientSetupRecords(Saup).kSetup28)) = "Y" Then
                s = s & " AND js_jinchal = '" & Jinchal & "' "
            End If
            s = s & " AND js_ymd = '" & Ymd & "' "
            If Trim(Weibgu) = "2" And UCase(WSREC.Setup122) = "Y" And UCase(WSREC.Setup189) = "Y" And (Trim(Yuhyung) = "04" Or Trim(Yuhyung) = "05") Then
                s = s & " AND js_jrauto = " & aijinNo & " "
            End If
            My_EXECUTE(DbConnection, s, DBNAME & Saup)

            s = " DELETE FROM " + vbJCTableName & " "
            s = s & " WHERE jc_saup = '" & Saup & "' "
            s = s & " AND jc_weibgu = '" & Weibgu & "' "
            s = s & " AND jc_chart = '" & Chart & "' "
            s = s & " AND jc_yuhyung= '" & Yuhyung & "' "
            If UCase(Trim(PatientSetupRecords(Saup).kSetup10)) = "M" Or UCase(Trim(PatientSetupRecords(Saup).kSetup28)) = "Y" Then
                s = s & " AND jc_jinchal = '" & Jinchal & "' "
            End If
            s = s & " AND jc_ymd = '" & Ymd & "' "
            If Trim(Weibgu) = "2" And UCase(WSREC.Setup122) = "Y" And UCase(WSREC.Setup189) = "Y" And (Trim(Yuhyung) = "04" Or Trim(Yuhyung) = "05") Then
                s = s & " AND jc_jrauto = " & aijinNo & " "
            End If
            My_EXECUTE(DbConnection, s, DBNAME & Saup)


            ' The kb table is already monthly, so it filters on kb_dd, which is characters 7–8 of
            ' Ymd: "20240515" gives kb_dd '15'.
            s = " DELETE FROM " + vbTableName1 & " "
            s = s & " WHERE kb_saup = '" & Saup & "' "
            s = s & " AND kb_weibgu = '" & Weibgu & "' "
            s = s & " AND kb_chart = '" & Chart & "' "
            s = s & " AND kb_yuhyung= '" & Yuhyung & "' "
            If UCase(Trim(PatientSetupRecords(Saup).kSetup10)) = "M" Or UCase(Trim(PatientSetupRecords(Saup).kSetup28)) = "Y" Then
                s = s & " AND kb_jinchal = '" & Jinchal & "' "
            End If
            s = s & " AND kb_dd = '" & Mid(Ymd, 7, 2) & "' "
            If Trim(Weibgu) = "2" And UCase(WSREC.Setup122) = "Y" And UCase(WSREC.Setup189) = "Y" And (Trim(Yuhyung) = "04" Or Trim(Yuhyung) = "05") Then
                s = s & " AND kb_jrauto = " & aijinNo & " "
            End If
            My_EXECUTE(DbConnection, s, DBNAME & Saup)

            ' jr rows are soft-deleted, and for Weibgu "2" jr_etc16 is also reset to '0'.
            s = " UPDATE " + vbJrTableName & " SET "
            s = s & "  jr_dc = '1'"
            s = s & ", jr_dcdate = DATE_FORMAT(now(),'%Y%m%d%H%i%s')"
            s = s & ", jr_dcsign = '" & EMRSignAuto & "'"
            s = s & ", jr_dcuser = '" & _currentUser.ID & "'"
            If Trim(Weibgu) = "2" Then
                s = s & ", jr_etc16 = '0'"
            End If
            s = s & " WHERE jr_saup = '" & Saup & "' "
            s = s & " AND jr_weibgu = '" & Weibgu & "' "
            s = s & " AND jr_chart = '" & Chart & "' "
            s = s & " AND jr_yuhyung= '" & Yuhyung & "' "
            If UCase(Trim(PatientSetupRecords(Saup).kSetup10)) = "M" Or UCase(Trim(PatientSetupRecords(Saup).kSetup28)) = "Y" Then
                s = s & " AND jr_jinchal = '" & Jinchal & "' "
            End If
            s = s & " AND jr_ymd = '" & Ymd & "' "
            If Trim(Weibgu) = "2" And UCase(WSREC.Setup122) = "Y" And UCase(WSREC.Setup189) = "Y" And (Trim(Yuhyung) = "04" Or Trim(Yuhyung) = "05") Then
                s = s & " AND jr_auto = " & aijinNo & " "
            End If
            s = s & " AND jr_dc <> '1' "
            My_EXECUTE(DbConnection, s, DBNAME & Saup)

            ' This check must follow the jr update above. It counts any still-active jr rows for
            ' the chart in the whole month, with no ymd filter. jn rows are deleted only when none
            ' remain; for example, another active day in May keeps the jn rows for May.
            s = " SELECT jr_chart"
            s = s & " FROM " + vbJrTableName & " "
            s = s & " WHERE jr_saup = '" & Saup & "' "
            s = s & " AND jr_weibgu = '" & Weibgu & "' "
            s = s & " AND jr_chart = '" & Chart & "' "
            s = s & " AND jr_yuhyung= '" & Yuhyung & "' "
            If UCase(Trim(PatientSetupRecords(Saup).kSetup10)) = "M" Or UCase(Trim(PatientSetupRecords(Saup).kSetup28)) = "Y" Then
                s = s & " AND jr_jinchal = '" & Jinchal & "' "
            End If
            s = s & " AND jr_dc <> '1' "
            AdoRs = My_SELECT(DbConnection, s, DBNAME & Saup)
            If AdoRs.Rows.Count = 0 Then
                s = ""
                s = s & " DELETE FROM " + vbJnTableName & " "
                s = s & " WHERE jn_saup = '" & Saup & "' "
                s = s & " AND jn_weibgu = '" & Weibgu & "' "
                s = s & " AND jn_chart = '" & Chart & "'  "
                s = s & " AND jn_yuhyung= '" & Yuhyung & "' "
                If UCase(Trim(PatientSetupRecords(Saup).kSetup10)) = "M" Or UCase(Trim(PatientSetupRecords(Saup).kSetup28)) = "Y" Then
                    s = s & " AND jn_jinchal = '" & Jinchal & "' "
                End If
                My_EXECUTE(DbConnection, s, DBNAME & Saup)
            End If
            AdoRs = Nothing

            ' The sy update has no sy_dc <> '1' filter, so rows already cancelled get the current
            ' time, sign and user written again.
            s = " UPDATE " + vbTableName4 & " SET "
            s = s & "  sy_dc = '1'"
            s = s & ", sy_deletetime = DATE_FORMAT(now(),'%Y%m%d%H%i%s')"
            s = s & ", sy_dcsign = '" & EMRSignAuto & "'"
            s = s & ", sy_deleteuser = '" & _currentUser.ID & "' "
            s = s & " WHERE sy_saup = '" & Saup & "' "
            s = s & " AND sy_chart = '" & Chart & "' "
            s = s & " AND sy_weibgu = '" & Weibgu & "' "
            s = s & " AND sy_yuhyung = '" & Yuhyung & "' "
            If UCase(Trim(PatientSetupRecords(Saup).kSetup10)) = "M" Or UCase(Trim(PatientSetupRecords(Saup).kSetup28)) = "Y" Then
                s = s & " AND sy_jinchal = '" & Jinchal & "' "
            End If
            s = s & " AND sy_ymd = '" & Ymd & "' "
            My_EXECUTE(DbConnection, s, DBNAME & Saup)


            ' Everything from here to the end of the block needs CanDataUpdate.
            If CanDataUpdate = True Then

                Dim vbTableName10 As String
                Dim III As Integer

                ' Only some table numbers are visited. Hanbang visits hgd01–hgd04; otherwise the
                ' loop visits gd01–gd05, gd09, gd20, gd22 and gd23. Format(III, "00") turns 9 into
                ' "09".
                For III = 1 To 23

                    If Hanbang Then
                        If III > 4 Then Continue For
                    Else
                        If Not (III <= 5 Or III = 9 Or III = 20 Or III = 22 Or III = 23) Then Continue For
                    End If
                    vbTableName10 = IIf(Hanbang, "h", "") & "gd" & Format(III, "00")


                    ' Only non-Hanbang reaches this branch, because the Hanbang name is "hgd01".
                    ' The ordergubun from the first matching row gets its second character set to
                    ' "1" ("A0B" becomes "A1B") and is then written to every matching row. If no
                    ' row is found, nothing is updated.
                    If vbTableName10 = "gd01" Then
                        Dim ordergubun As String = ""
                        s = ""
                        s = s & " SELECT gd_ordergubun"
                        s = s & " FROM " + vbTableName10
                        s = s & " WHERE gd_saup = '" & Saup & "' "
                        s = s & "   AND gd_chart = '" & Chart & "' "
                        s = s & "   AND gd_weibgu = '" & Weibgu & "' "
                        s = s & "   AND gd_yuhyung = '" & Yuhyung & "' "
                        s = s & "   AND gd_ymd = '" & Ymd & "' "
                        If UCase(Trim(PatientSetupRecords(Saup).kSetup10)) = "M" Or UCase(Trim(PatientSetupRecords(Saup).kSetup28)) = "Y" Then
                            s = s & "   AND gd_jinchal = '" & Jinchal & "' "
                        End If
                        AdoRs = My_SELECT(DbConnection, s, WSREC.DBDir)
                        If AdoRs.Rows.Count > 0 Then
                            ordergubun = AdoRs.Rows(0)("gd_ordergubun")
                            ordergubun = Mid(ordergubun, 1, 1) & "1" & Mid(ordergubun, 3, 1)

                            s = ""
                            s = s & " UPDATE " & vbTableName10 & " SET "
                            s = s & "        gd_dc = '1' "
                            s = s & "      , gd_ordergubun = '" & ordergubun & "' "
                            s = s & " WHERE gd_saup = '" & Saup & "' "
                            s = s & "   AND gd_chart = '" & Chart & "' "
                            s = s & "   AND gd_weibgu = '" & Weibgu & "' "
                            s = s & "   AND gd_yuhyung = '" & Yuhyung & "' "
                            If UCase(Trim(PatientSetupRecords(Saup).kSetup10)) = "M" Or UCase(Trim(PatientSetupRecords(Saup).kSetup28)) = "Y" Then
                                s = s & "   AND gd_jinchal = '" & Jinchal & "' "
                            End If
                            s = s & "   AND gd_ymd = '" & Ymd & "' "
                            s = s & "   AND gd_dc <> '1' "
                            My_EXECUTE(DbConnection, s, WSREC.DBDir)
                        End If
                        AdoRs = Nothing
                    Else

                        s = ""
                        s = s & " UPDATE " & vbTableName10 & " SET "
                        s = s & "       gd_dc = '1' "
                        s = s & " WHERE gd_saup = '" & Saup & "' "
                        s = s & "   AND gd_chart = '" & Chart & "' "
                        s = s & "   AND gd_weibgu = '" & Weibgu & "' "
                        s = s & "   AND gd_yuhyung = '" & Yuhyung & "' "
                        If UCase(Trim(PatientSetupRecords(Saup).kSetup10)) = "M" Or UCase(Trim(PatientSetupRecords(Saup).kSetup28)) = "Y" Then
                            s = s & "   AND gd_jinchal = '" & Jinchal & "' "
                        End If
                        s = s & "   AND gd_ymd = '" & Ymd & "' "
                        s = s & "   AND gd_dc <> '1' "
                        My_EXECUTE(DbConnection, s, WSREC.DBDir)
                    End If
                Next III

                ' Non-Hanbang patient-list entries are removed before the ch rows are cancelled.
                If Hanbang = False Then
                    ptListDelete(vbTableName9, Saup, Weibgu, Chart, Yuhyung, Jinchal, Ymd, "0")
                End If

                ' ch rows are soft-deleted except those with ch_gubun '01' and ch_outage '2'. For
                ' example, '01'/'1' is cancelled while '01'/'2' is kept.
                s = " UPDATE " + vbTableName9 & " SET "
                s = s & " ch_dc = '1' "
                s = s & " WHERE ch_saup = '" & Saup & "' "
                s = s & " AND ch_weibgu = '" & Weibgu & "' "
                s = s & " AND ch_chart = '" & Chart & "' "
                s = s & " AND ch_yuhyung = '" & Yuhyung & "' "
                If UCase(Trim(PatientSetupRecords(Saup).kSetup10)) = "M" Or UCase(Trim(PatientSetupRecords(Saup).kSetup28)) = "Y" Then
                    s = s & " AND ch_jinchal = '" & Jinchal & "' "
                End If
                s = s & " AND ch_ymd = '" & Ymd & "' "
                s = s & " AND ( ch_gubun <> '01' OR ( ch_gubun = '01' AND ch_outage <> '2' )) "
                s = s & " AND ch_dc <> '1' "
                My_EXECUTE(DbConnection, s, WSREC.DBDir)

                '혈액 혈액소견일때는 불출 삭제
                If Hanbang = False Then
                    Dim ls_key As String
                    ' The key joins the six key parts with commas. la and blwait rows are matched
                    ' by prefix with ",03" appended, while BloodoutRepository receives the key
                    ' without that suffix.
                    ls_key = $"{Saup},{Weibgu},{Chart},{Yuhyung},{Jinchal},{Ymd}"

                    Dim bk_key As String = ls_key + ",03"
                    s = " UPDATE " + vbTableName2 & " SET "
                    s = s & " la_dc = '1' "
                    s = s & " WHERE la_key LIKE '" & bk_key & "%' "
                    s = s & " AND la_dc <> '1' "
                    My_EXECUTE(DbConnection, s, WSREC.DBDir)

                    s = $"DELETE FROM blwait WHERE bw_key LIKE '{bk_key}%' "
                    My_EXECUTE(DbConnection, s, WSREC.DBDir)

                    BloodoutRepository.Delete(ls_key)

                    s = " UPDATE breport SET "
                    s = s & " bre_dc = '1' "
                    s = s & " WHERE bre_saup = '" & Saup & "' "
                    s = s & " AND bre_weibgu = '" & Weibgu & "' "
                    s = s & " AND bre_chart = '" & Chart & "' "
                    s = s & " AND bre_yuhyung = '" & Yuhyung & "' "

                    If UCase(Trim(PatientSetupRecords(Saup).kSetup10)) = "M" Or UCase(Trim(PatientSetupRecords(Saup).kSetup28)) = "Y" Then
                        s = s & " AND bre_jinchal = '" & Jinchal & "' "

                    End If
                    s = s & " AND bre_ymd = '" & Ymd & "' "
                    s = s & " AND bre_dc <> '1' "
                    My_EXECUTE(DbConnection, s, WSREC.DBDir)

                    ' yb rows are deleted by chart and day only, so rows for every saup, weibgu,
                    ' yuhyung and jinchal on that day go.
                    s = " DELETE FROM yb "
                    s = s & " WHERE yb_chart = '" & Chart & "' "
                    s = s & " AND yb_ymd = '" & Ymd & "' "
                    My_EXECUTE(DbConnection, s, WSREC.DBDir)

                    ' When Setup153 is "Y", schedule rows for Weibgu "1" are reset rather than
                    ' cancelled, and stamped with the current time and user.
                    If UCase(WSREC.Setup153) = "Y" And Trim(Weibgu) = "1" Then
                        s = " UPDATE ptschedule SET "
                        s = s & "  ps_etc3 = '1'"
                        s = s & ", ps_etc1 = '0'"
                        s = s & ", ps_chk = '0'"
                        s = s & ", ps_etc2 = ''"
                        s = s & ", ps_jyauto = 0"
                        s = s & ", ps_added = '0'"
                        s = s & ", ps_update = DATE_FORMAT(now(),'%Y%m%d%H%i%s')"
                        s = s & ", ps_upuser = '" & _currentUser.ID & "' "
                        s = s & " WHERE ps_saup = '" & Saup & "' "
                        s = s & " AND ps_chart = '" & Chart & "' "
                        s = s & " AND ps_weibgu = '" & Weibgu & "' "
                        s = s & " AND ps_yuhyung = '" & Yuhyung & "' "
                        If UCase(Trim(PatientSetupRecords(Saup).kSetup10)) = "M" Or UCase(Trim(PatientSetupRecords(Saup).kSetup28)) = "Y" Then
                            s = s & " AND ps_jinchal = '" & Jinchal & "' "
                        End If
                        s = s & " AND ps_ymd = '" & Ymd & "' "
                        s = s & " AND ps_dc <> '1' "
                        My_EXECUTE(DbConnection, s, WSREC.DBDir)
                    End If

                    ' With JINSU set, Weibgu "1" odr rows are cancelled by the admission date held
                    ' in _itemRecord.Ibymd, not by jinchal.
                    If JINSU = True Then
                        If Trim(Weibgu) = "1" Then
                            s = " UPDATE odr SET "
                            s = s & "  or_dc = '1'"
                            s = s & ", or_dcdate = DATE_FORMAT(now(),'%Y%m%d%H%i%s')"
                            s = s & ", or_dcsign = '" & EMRSignAuto & "'"
                            s = s & ", or_dcuser = '" & _currentUser.ID & "'"
                            s = s & " WHERE or_saup = '" & Saup & "' "
                            s = s & " AND or_chart = '" & Chart & "' "
                            s = s & " AND or_ibymd = '" & _itemRecord.Ibymd & "' "
                            s = s & " AND or_ymd = '" & Ymd & "' "
                            s = s & " AND or_dc <> '1' "
                            My_EXECUTE(DbConnection, s, WSREC.DBDir)
                        End If
                    End If
                End If

                ' MdRepository removes the day for Weibgu "1" for both Hanbang and non-Hanbang
                ' data.
                If Trim(Weibgu) = "1" Then
                    Dim dao = New MdRepository(Hanbang)
                    dao.DeleteOneDay(_currentUser.ID, Saup, Chart, Yuhyung, Jinchal, Ymd)
                End If
                ' fd rows are removed for Weibgu "1" when Jaboyn sorts below "1" and either there
                ' is no admission date, or there is one whose jinchal and yuhyung match this call.
                ' With a blank Ibymd, the inner test also requires IbwonCheck to be False; if it
                ' is True, fd is kept.
                If Trim(Weibgu) = "1" And Trim(_itemRecord.Jaboyn) < "1" _
                    And (Trim(_itemRecord.Ibymd) = "" OrElse (Trim(_itemRecord.Ibymd) <> "" AndAlso Trim(_itemRecord.Jinchal) = Trim(Jinchal) AndAlso Trim(_itemRecord.Yuhyung) = Trim(Yuhyung))) Then
                    If Not Trim(_itemRecord.Ibymd) = "" OrElse (Trim(_itemRecord.Ibymd) = "" AndAlso modDataSeek.IbwonCheck(Chart, Ymd) = False) Then
                        s = " DELETE FROM fd "
                        s = s & " WHERE fd_saup = '" & Saup & "' "
                        s = s & " AND fd_chart = '" & Chart & "' "
                        s = s & " AND fd_ymd = '" & Ymd & "' "
                        My_EXECUTE(DbConnection, s, WSREC.DBDir)

                        ' besiklist is filtered by bl_yh, which is "2" for Hanbang and "1"
                        ' otherwise.
                        If UCase(WSREC.Setup202) = "Y" Then
                            s = " DELETE FROM besiklist "
                            s = s & " WHERE bl_saup = '" & Saup & "' "
                            s = s & " AND bl_chart = '" & Chart & "' "
                            s = s & " AND bl_ymd = '" & Ymd & "' "
                            s = s & " AND bl_yh = '" & IIf(Hanbang, "2", "1") & "' "
                            My_EXECUTE(DbConnection, s, WSREC.DBDir)
                        End If
                    End If
                End If

                ' medindate cleanup is non-Hanbang, Weibgu "2", on or after "20081001".
                If Hanbang = False And Trim(Weibgu) = "2" And Trim(Ymd) >= "20081001" Then
                    s = " DELETE FROM medindate "
                    s = s & " WHERE mid_saup = '" & Saup & "' "
                    s = s & " AND mid_weibgu = '" & Weibgu & "' "
                    s = s & " AND mid_chart = '" & Chart & "' "
                    s = s & " AND mid_yuhyung = '" & Yuhyung & "' "
                    If UCase(Trim(PatientSetupRecords(Saup).kSetup10)) = "M" Or UCase(Trim(PatientSetupRecords(Saup).kSetup28)) = "Y" Then
                        s = s & " AND mid_jinchal = '" & Jinchal & "' "
                    End If
                    s = s & " AND mid_ymd = '" & Ymd & "' "
                    My_EXECUTE(DbConnection, s, WSREC.DBDir)
                End If

                ' Submitted chuna and car-insurance herb records were already rejected by the
                ' guards above, so these deletes see only unsubmitted data under the same flags
                ' and date.
                If Hanbang = True Then
                    If UCase(WSREC.UseChuna) = "Y" Then
                        If BaseListData.연동관련.한방추나요법 = True Then
                            Dim chunalist = New ChunaListRepository(Chart, Ymd, _currentUser.ID)
                            chunalist.DeleteDay(Saup, Weibgu, Yuhyung, Jinchal)
                        End If
                    End If
                    If BaseListData.연동관련.자동차보험 Then
                        If Trim(Yuhyung) = "07" Then
                            If Trim(Ymd) >= "20240421" Then
                                clsCalcModule.herbsCarDelete(Saup, Weibgu, Chart, Yuhyung, Jinchal, Ymd, , _currentUser.ID)
                            End If
                        End If
                    End If
                End If

                ' For Weibgu "2", the sd and sn rows are removed for the single day (Ymd used as
                ' both bounds). Hanbang herb prescriptions are keyed from CurrentRecord rather
                ' than JrR.
                If Trim(Weibgu) = "2" Then
                    Call Methods.sdDelete(Saup, Weibgu, Chart, Yuhyung, Jinchal, Ymd)
                    Call Methods.snDelete(Saup, Weibgu, Chart, Yuhyung, Jinchal, Ymd, Ymd)
                    If Hanbang Then
                        HerbsRxRepository.DeleteAllWithRxl(CurrentRecord.Saup, CurrentRecord.Weibgu, CurrentRecord.Chart, Ymd, CurrentRecord.Yuhyung, CurrentRecord.Jinchal, _currentUser.ID)
                    End If
                End If

            End If
        End If

        ' Runs on every path that passes the guards, whatever CanDataUpdate or EmrInsuranceCode
        ' is.
        InfectListRepository.InfectListilDel(CurrentRecord, _currentUser.ID, Ymd)

        ' Returns True without checking whether each statement matched or succeeded.
        Return True
    End Function

End Class
