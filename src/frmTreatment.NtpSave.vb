' Saves the treatment checklist for the current patient and shift. The shift letter is checked
' first. When ChungDir is "Y", the month's jr data must already hold orders. A header row is then
' created or rewritten in ntp. Each spread row is written to ntps, and rows marked with feedback
' "1" are kept in step with the jy data through jyAdd and jyDelete. Checked rows without an active
' ns record get a new ns record, and unchecked rows that have one are marked DC. Before the first
' ns change, the EMR sign and certificate checks run once. At the end the method sends one
' certificate request, calls jrInfoAdd when needed and reloads through NTPLoad.
Imports cspCalculateStructure.StructCalculate
Imports cspCalculateStructure.modCalc
Imports cspVarSetup
Imports cspVarSetup.clsVarSetup
Imports cspModCommon
Imports cspModCommon.modCommon
Imports cspModCommon.modXml
Imports cspModCommon.clsCert
Imports cspModCommon.RequestKind
Imports cspModComRecord.clsEmrData
Imports cspModComRecord.modComRecord
Imports cspModComSpread.modComSpread
Imports cspRefInterface.cspSign
Imports cspAI.modAI

Imports DevComponents.DotNetBar
Imports FarPoint.Win.Spread

Partial Public Class frmTreatment
    Inherits System.Windows.Forms.UserControl
    ''' <summary>
    ''' Returns True once every row is processed, or False when the shift, order or sign/certificate
    ''' checks fail; a False from the sign gate leaves in place the ntp and ntps rows already
    ''' written before it.
    ''' </summary>
    Private Function NTPSave() As Boolean
        Dim strQuery As String
        Dim dt As DataTable
        Dim dQuery As String
        Dim nAuto As Double
        Dim EmrString As String
        Dim dFlag As Boolean
        Dim nDelAuto As String = ""
        Dim nRow As Integer
        Dim WorkShift As String
        Dim UpUser As clsVarSetup.userRecord = CType(Public_Main.mUsrR, clsVarSetup.userRecord)
        ' Only the first character of the combo text is used, so "D..." gives "D"; the original
        ' case is kept and stored as-is.
        WorkShift = Strings.Left(cmbShift.Text, 1)
        ' UCase makes the test case-insensitive, so only D, E, N or M in either case passes.
        If UCase(WorkShift) <> "D" And UCase(WorkShift) <> "E" And UCase(WorkShift) <> "N" And UCase(WorkShift) <> "M" Then ' '2333
            Msg("근무시간을 잘 못 선택하셨습니다.!!", MessageBoxButtons.OK, 1, "")
            Return False
        End If
        Dim nurse As String = Trim(cmbNurse.Text)
        ' The result stays True unless a later check returns False.
        NTPSave = True

        ' These three start as "0" and go to jrAutoSeek, then to every jyAdd call in the loop;
        ' this method never reassigns them.
        Dim dupTime As String = 0 ' '230314
        Dim Jyauto As String = 0
        Dim ysCode As String = 0
        Dim ChungPath As String = ""
        Dim ChungFlag As Integer
        ' When ChungDir is not "Y", ChungFlag keeps its default 0, but it is only read inside
        ' blocks that need the same "Y" setting.
        If UCase(WSREC.ChungDir) = "Y" Then
            ' The path ends with the year-month of Ymd, e.g. Ymd "20240315" gives "...jr202403".
            ChungPath = DBNAME & CurrentPatient.Saup & ".jr" & Strings.Left(CurrentPatient.Ymd, 6)
            ChungFlag = jrAutoSeek(DBNAME, ChungPath, CurrentPatient.Saup, "1", CurrentPatient.Chart, CurrentPatient.Yuhyung, CurrentPatient.Jinchal, CurrentPatient.Ymd, "", Jyauto, ysCode, dupTime, "", "", "", "", "", Nothing, Nothing) '230314
            ' A zero result stops the save before any table is written.
            If ChungFlag = 0 Then
                Msg(CurrentPatient.Suname & "님의 " & Format(Val(CurrentPatient.Ymd), "0000년 00월 00일") & "에 저장된 오더가 없습니다.!!", MessageBoxButtons.OK, 1, "")
                NTPSave = False
                Exit Function
            End If
        End If

        Dim dFirstFlag As Boolean = True

        ' Computed once per save and handed to each jyAdd and jyDelete call.
        Dim Gonghyu As String = GonghyuCheck(CurrentPatient.Ymd) ' 230711
        Dim Emrsign As String
        ' The sign table is per year, e.g. Ymd "20240315" gives "emrsign2024"; TableCreate runs
        ' before any sign request below.
        If UCase(WSREC.Setup240) = "Y" Then ' 230619
            Emrsign = "emrsign" & Strings.Left(CurrentPatient.Ymd, 4)
            TableCreate(DbConnection, "emrsign", WSREC.DBDir, Emrsign) '230704
        End If


        ' The four conditions identify one header per visit date, admission date, chart and shift.
        strQuery = " SELECT ntp_auto FROM ntp "
        strQuery = strQuery & " WHERE ntp_ymd = '" & SqlStr(CurrentPatient.Ymd) & "' " '189
        strQuery = strQuery & " AND ntp_ibymd = '" & SqlStr(CurrentPatient.Ibymd) & "' " '189
        strQuery = strQuery & " AND ntp_chart = '" & SqlStr(CurrentPatient.Chart) & "' " '189
        strQuery = strQuery & " AND ntp_shift = '" & SqlStr(WorkShift) & "' "
        dt = My_SELECT(DbConnection, strQuery, WSREC.DBDir) '189

        ' No header yet: ntp_auto is sent as NULL so the database assigns it, and ntpAutoSeek
        ' reads the new key back for the ntps rows.
        If dt.Rows.Count = 0 Then ' '119 '189

            dQuery = " REPLACE INTO ntp "
            dQuery = dQuery & " ( ntp_auto, ntp_itauto, ntp_ibymd, ntp_ymd, ntp_shift, ntp_saup, ntp_chart, ntp_yuhyung, ntp_suname, ntp_check, ntp_nai, ntp_sex, ntp_jumin, ntp_jinchal, ntp_tel, "
            dQuery = dQuery & " ntp_juso, ntp_bscode, ntp_nurse, ntp_nursesign, ntp_username, ntp_etc1, ntp_etc2, ntp_etc3, ntp_etc4, ntp_etc5 ) "
            dQuery = dQuery & " VALUES ( "
            dQuery = dQuery & " NULL, 0, '" & SqlStr(CurrentPatient.Ibymd) & "', '" & SqlStr(CurrentPatient.Ymd) & "', '" & SqlStr(WorkShift) & "', '" & SqlStr(CurrentPatient.Saup) & "', '" & SqlStr(CurrentPatient.Chart) & "', '" & SqlStr(CurrentPatient.Yuhyung) & "', '" & SqlStr(CurrentPatient.Suname) & "', " '189
            dQuery = dQuery & " '1', '" & SqlStr(CurrentPatient.Nai) & "', '" & SqlStr(CurrentPatient.Sex) & "', '', '" & SqlStr(CurrentPatient.Jinchal) & "', '', "
            dQuery = dQuery & " '', '" & SqlStr(CurrentPatient.Bscode) & "', '" & SqlStr(nurse) & "', NULL, "
            dQuery = dQuery & " '" & SqlStr(UpUser.ID) & "', '', '', '', '', '' ) "
            My_EXECUTE(DbConnection, dQuery, WSREC.DBDir) '189
            nAuto = ntpAutoSeek()

        Else


            ' An existing header keeps its key; REPLACE rewrites the row with the current nurse
            ' and user, and the ntps rows still point to the same ntp_auto.
            nAuto = CDbl(dt.Rows(0)("ntp_auto"))
            dQuery = " REPLACE INTO ntp "
            dQuery = dQuery & " ( ntp_auto, ntp_itauto, ntp_ibymd, ntp_ymd, ntp_shift, ntp_saup, ntp_chart, ntp_yuhyung, ntp_suname, ntp_check, ntp_nai, ntp_sex, ntp_jumin, ntp_jinchal, ntp_tel, "
            dQuery = dQuery & " ntp_juso, ntp_bscode, ntp_nurse, ntp_nursesign, ntp_username, ntp_etc1, ntp_etc2, ntp_etc3, ntp_etc4, ntp_etc5 ) "
            dQuery = dQuery & " VALUES ( "
            dQuery = dQuery & " " & nAuto & ", 0, '" & SqlStr(CurrentPatient.Ibymd) & "', '" & SqlStr(CurrentPatient.Ymd) & "', '" & SqlStr(WorkShift) & "', '" & SqlStr(CurrentPatient.Saup) & "', '" & SqlStr(CurrentPatient.Chart) & "', '" & SqlStr(CurrentPatient.Yuhyung) & "', '" & SqlStr(CurrentPatient.Suname) & "', " '189
            dQuery = dQuery & " '1', '" & SqlStr(CurrentPatient.Nai) & "', '" & SqlStr(CurrentPatient.Sex) & "', '', '" & SqlStr(CurrentPatient.Jinchal) & "', '', "
            dQuery = dQuery & " '', '" & SqlStr(CurrentPatient.Bscode) & "', '" & SqlStr(nurse) & "', NULL, "
            dQuery = dQuery & " '" & SqlStr(UpUser.ID) & "', '', '', '', '', '' ) "
            My_EXECUTE(DbConnection, dQuery, WSREC.DBDir) '189

        End If
        dt = Nothing

        Dim ChungFlagEx As Boolean = False
        Dim ChungCount As Integer = 0
        ' The fallback time is taken once as HHmm, e.g. 14:05 gives "1405", so every checked row
        ' with a blank time shares it.
        Dim ChungStrDate As String = Format(Now, "HHmm")
        With TreatmentSpread.Sheets(0)

            ' The loop covers every row from 0 up to the last row holding data, blank rows between
            ' them included.
            Dim nTemp1 As Integer = .GetLastNonEmptyRow(NonEmptyItemFlag.Data)

            For nRow = 0 To nTemp1 ' '171

                Dim gubun As String = "0"
                Dim strTime As String = ""
                Dim Buncode As String = Trim(CStr(.Cells(nRow, .Columns("구분").Index).Value))
                Dim Buncode2 As String = Trim(CStr(.Cells(nRow, .Columns("시행분류").Index).Value))
                Dim BunName As String = Trim(CStr(.Cells(nRow, .Columns("시행코드").Index).Value))
                Dim BunMyung As String = Trim(CStr(.Cells(nRow, .Columns("시행명칭").Index).Value))
                ' The 시행 checkbox sets gubun to "1"; colons are removed from the time, so "09:30"
                ' is stored as "0930".
                If CBool(.Cells(nRow, .Columns("시행").Index).Value) Then
                    gubun = "1"
                    strTime = Trim(Replace(.Cells(nRow, .Columns("시간").Index).Text, ":", ""))

                    If Trim(strTime) = "" Then strTime = ChungStrDate ' '333

                End If

                Dim ysSpecial As String = Trim(CStr(.Cells(nRow, .Columns("관련코드").Index).Value)) ' '119
                Dim ysName As String = Trim(CStr(.Cells(nRow, .Columns("관련코드명").Index).Value))
                ' NumericV with default 0 makes blank cells count as 0 here and in the key columns
                ' below.
                Dim nydose As Double = CDbl(NumericV(.Cells(nRow, .Columns("용량").Index), 0))

                ' A jyAuto of 0 means the row has no linked jy entry yet.
                Dim nJyauto As Double = CDbl(NumericV(.Cells(nRow, .Columns("jyAuto").Index), 0))
                Dim nFeedBack As String = Trim(CStr(.Cells(nRow, .Columns("FeedBack").Index).Value))
                Dim nDup As Integer = CType(NumericV(.Cells(nRow, .Columns("ntpcDup").Index), 0), Integer)
                Dim nCount As Integer = CType(NumericV(.Cells(nRow, .Columns("Count").Index), 0), Integer) ' 2017-06-01
                ' A positive ntpsAuto marks a row saved before; nsAuto holds the ns key that the
                ' DC branch updates.
                Dim nntpsAuto As Double = CDbl(NumericV(.Cells(nRow, .Columns("ntpsAuto").Index), 0))
                Dim nsAuto As Integer = CType(NumericV(.Cells(nRow, .Columns("nsAuto").Index), 0), Integer)

                ' Counts every row, blank ones included, so it is the 1-based row position, e.g. 3
                ' for the third row; it is stored as ntps_dup and used by ntpsAutoSeek.
                ChungCount = ChungCount + 1

                Dim UserID As String = Trim(UpUser.ID)
                Dim ActDate As String = strTime
                Dim Measure As String = BunMyung
                Dim Value As String = ""
                Dim idx As Integer = 0

                ' Only feedback "1" rows are synced. Checked rows take the key returned by jyAdd.
                ' Unchecked rows that hold a key are deleted and reset to 0, so ntps_jyauto is
                ' saved as 0.
                If Trim(nFeedBack) = "1" And UCase(WSREC.ChungDir) = "Y" Then
                    If Trim(gubun) = "1" Then
                        nJyauto = jyAdd(nJyauto, ChungFlag, ysSpecial, ysName, nydose, Gonghyu, nurse, strTime, Jyauto, ysCode, dupTime)
                    Else
                        If nJyauto > 0 Then
                            jyDelete(nJyauto, ChungFlag, ysSpecial, ysName, nydose, Gonghyu, nurse, strTime)
                            nJyauto = 0
                        End If
                    End If
                End If

                ' The record starts empty for each row; Neyong1 takes the 시행명칭 text and Neyong2
                ' stays empty.
                Dim tpRec As NursingRecord = Nothing
                tpRec.Saup = CurrentPatient.Saup
                tpRec.Shift = WorkShift
                tpRec.Chart = CurrentPatient.Chart
                tpRec.Ibymd = CurrentPatient.Ibymd
                tpRec.Teymd = CurrentPatient.Teymd
                tpRec.Yuhyung = CurrentPatient.Yuhyung
                tpRec.Jinchal = CurrentPatient.Jinchal
                tpRec.bsCode = CurrentPatient.Bscode
                tpRec.Jumin = CurrentPatient.Jumin
                tpRec.Suname = CurrentPatient.Suname
                tpRec.Ymd = CurrentPatient.Ymd
                tpRec.Time = strTime
                tpRec.Neyong1 = Measure
                tpRec.Neyong2 = Value
                tpRec.Nurse = nurse
                tpRec.USERNAME = UpUser.ID
                ' For a row saved before, the active ns record (ns_dc <> '1') linked to this ntps
                ' key is read. When one is found, tpRec takes its Auto, Dup and Time, so a checked
                ' row skips the insert below and an unchecked row reaches the DC branch. When none
                ' is found, Auto stays 0.
                If nntpsAuto > 0 Then
                    dQuery = " SELECT * FROM ns "
                    dQuery = dQuery & " WHERE ns_chart = '" & SqlStr(CurrentPatient.Chart) & "' " '189
                    dQuery = dQuery & " AND ns_ymd = '" & SqlStr(CurrentPatient.Ymd) & "' " '189
                    dQuery = dQuery & " AND ns_ntpsauto = " & nntpsAuto & " "
                    dQuery = dQuery & " AND ns_dc <> '1' " ' 200620
                    dt = My_SELECT(DbConnection, dQuery, WSREC.DBDir) '189
                    If dt.Rows.Count > 0 Then ' 200620
                        Dim nsRec As NursingRecord = nsReadFromRs(dt.Rows(0))
                        tpRec.Auto = nsRec.Auto
                        tpRec.Dup = nsRec.Dup
                        tpRec.Time = nsRec.Time
                        tpRec.oTime = nsRec.oTime
                        tpRec.oNeyong1 = nsRec.oNeyong1
                        tpRec.oNeyong2 = nsRec.oNeyong2
                        tpRec.oNurse = nsRec.oNurse
                        tpRec.oImportant = nsRec.oImportant
                    End If
                    dt = Nothing ' 200620
                    ' The existing key makes REPLACE overwrite this ntps row in place instead of
                    ' adding one.
                    strQuery = " REPLACE INTO ntps "
                    strQuery = strQuery & " ( ntps_auto, ntps_ntpauto, ntps_shift, ntps_dup, ntps_check, ntps_time, ntps_section, ntps_ntpcdup, ntps_sectionname, ntps_code, ntps_myung, ntps_feedback, "
                    strQuery = strQuery & " ntps_yscode, ntps_ysmyung, ntps_ntpccount, ntps_jyauto, ntps_username, ntps_etc1, ntps_etc2, ntps_etc3, ntps_etc4, ntps_etc5 ) "
                    strQuery = strQuery & " VALUES ( "
                    strQuery = strQuery & " " & nntpsAuto & ", " & nAuto & ", '" & SqlStr(WorkShift) & "', " & ChungCount & ", '" & SqlStr(gubun) & "', '" & SqlStr(strTime) & "', '" & SqlStr(Buncode) & "', " & nDup & ", "
                    strQuery = strQuery & " '" & SqlStr(Buncode2) & "', '" & SqlStr(BunName) & "', '" & SqlStr(BunMyung) & "', '" & SqlStr(nFeedBack) & "', '" & SqlStr(ysSpecial) & "', '" & SqlStr(ysName) & "', " & nCount & ", " & nJyauto & ", "
                    ' The dose is stored as text in ntps_etc1; the other etc columns get a single
                    ' space.
                    strQuery = strQuery & " '" & SqlStr(UpUser.ID) & "', '" & nydose & "', ' ', ' ', ' ', ' ' ) "
                    My_EXECUTE(DbConnection, strQuery, WSREC.DBDir) '119

                Else
                    ' New row: ntps_auto is sent as 0, and the stored key is read back by
                    ' ntpsAutoSeek from the header key, shift and row position.
                    strQuery = " REPLACE INTO ntps "
                    strQuery = strQuery & " ( ntps_auto, ntps_ntpauto, ntps_shift, ntps_dup, ntps_check, ntps_time, ntps_section, ntps_ntpcdup, ntps_sectionname, ntps_code, ntps_myung, ntps_feedback, "
                    strQuery = strQuery & " ntps_yscode, ntps_ysmyung, ntps_ntpccount, ntps_jyauto, ntps_username, ntps_etc1, ntps_etc2, ntps_etc3, ntps_etc4, ntps_etc5 ) "
                    strQuery = strQuery & " VALUES ( "
                    strQuery = strQuery & " 0, " & nAuto & ", '" & SqlStr(WorkShift) & "', " & ChungCount & ", '" & SqlStr(gubun) & "', '" & SqlStr(strTime) & "', '" & SqlStr(Buncode) & "', " & nDup & ", "
                    strQuery = strQuery & " '" & SqlStr(Buncode2) & "', '" & SqlStr(BunName) & "', '" & SqlStr(BunMyung) & "', '" & SqlStr(nFeedBack) & "', '" & SqlStr(ysSpecial) & "', '" & SqlStr(ysName) & "', " & nCount & ", " & nJyauto & ", "
                    strQuery = strQuery & " '" & SqlStr(UpUser.ID) & "', '" & nydose & "', ' ', ' ', ' ', ' ' ) "
                    My_EXECUTE(DbConnection, strQuery, WSREC.DBDir) '119
                    ' The key read back here is what the ns insert below writes to ns_ntpsauto,
                    ' linking the record to this row.
                    nntpsAuto = ntpsAutoSeek(nAuto, WorkShift, CType(ChungCount, Integer))

                End If

                EmrString = ""
                dFlag = False
                Dim addFlag As Boolean
                If Trim(gubun) = "1" Then

                    ' dFirstFlag makes the sign and certificate checks run at most once per save,
                    ' at the first row that needs an ns change; a save that adds or DCs nothing
                    ' never runs them.
                    If dFirstFlag Then

                        If UCase(WSREC.Setup240) = "Y" Then ' 230619
                            ' With EMRSIGN 1 a True return from EMRSignRequest aborts. With 2 the
                            ' stored sign file is used and a zero EMRSignAuto aborts. Other values
                            ' skip signing.
                            Select Case Public_Main.EMRSIGN
                                Case 1
                                    addFlag = EMRSignRequest(CType(Public_Main.mUsrR, clsVarSetup.userRecord), EmrString, "간호기록지", CurrentPatient.Ymd, Public_Main.PJINCHAL, Public_Main.EMRSignAuto, "")
                                    If addFlag Then
                                        Msg("사인을 하셔야 저장할 수 있습니다.!!", MessageBoxButtons.OK, 1, "")
                                        Return False
                                    End If

                                Case 2
                                    EmrString = Public_Main.EMRSignFile
                                    If Val(Public_Main.EMRSignAuto) = 0 Then
                                        Msg("사인을 하셔야 저장할 수 있습니다.!!", MessageBoxButtons.OK, 1, "")
                                        Return False
                                    End If
                            End Select

                        End If
                        ' certIndex 1 tries one certificate login when not logged in; 2 only
                        ' requires an existing login; any other value skips the check.
                        Select Case UpUser.certIndex
                            Case 1
                                If Not UpUser.certYes Then
                                    UpUser.certYes = clsCert.Login(UpUser, False, True)
                                    If Not UpUser.certYes Then
                                        Msg("인증서 로그인을 하지 않으면 저장 할 수 없습니다.!!", MessageBoxButtons.OK, 1, "")
                                        Return False
                                    End If
                                End If
                            Case 2
                                If Not UpUser.certYes Then
                                    Msg("인증서 로그인을 하지 않으면 저장 할 수 없습니다.!!", MessageBoxButtons.OK, 1, "")
                                    Return False
                                End If
                        End Select
                        dFirstFlag = False

                    End If

                    ' Only checked rows without an active ns record get a new one.
                    If tpRec.Auto <= 0 Then
                        ' idx is 0 on every row, so nsDupSeek always supplies the Dup number.
                        If Not (idx <> 0) Then
                            idx = nsDupSeek()
                        End If
                        tpRec.Dup = idx

                        ' ns_auto is NULL for a new key; ns_indate takes the server time,
                        ' ns_insign stores EMRSignAuto and ns_dc starts at 0.
                        dQuery = " REPLACE INTO ns "
                        dQuery = dQuery & " ( ns_auto, ns_saup, ns_chart, ns_ibymd, ns_ymd, ns_dup, ns_time, ns_teymd, ns_yuhyung, ns_bscode, ns_jinchal, ns_suname, ns_jumin, ns_nurse, ns_weymd, "
                        dQuery = dQuery & " ns_neyong1, ns_neyong2, ns_username, ns_ntpsauto, ns_etc1, ns_etc2, ns_etc3, ns_etc4, ns_etc5, ns_dc, ns_neyong1rtf, ns_neyong2rtf, ns_indate, ns_update, "
                        dQuery = dQuery & " ns_dcdate, ns_upuser, ns_dcuser, ns_insign, ns_upsign, ns_dcsign, ns_incert, ns_upcert, ns_dccert, ns_etc6, ns_etc7, ns_etc8, ns_etc9, ns_etc10, ns_shift ) "
                        dQuery = dQuery & " VALUES ( "
                        dQuery = dQuery & " Null, '" & SqlStr(tpRec.Saup) & "', '" & SqlStr(tpRec.Chart) & "', '" & SqlStr(tpRec.Ibymd) & "', '" & SqlStr(tpRec.Ymd) & "', " & tpRec.Dup & ", '" & SqlStr(tpRec.Time) & "', '', '" & SqlStr(tpRec.Yuhyung) & "', "
                        dQuery = dQuery & " '" & SqlStr(tpRec.bsCode) & "', '" & SqlStr(tpRec.Jinchal) & "', '" & SqlStr(tpRec.Suname) & "', '', '" & SqlStr(tpRec.Nurse) & "', '', '" & SqlStr(tpRec.Neyong1) & "', "
                        dQuery = dQuery & " '" & SqlStr(tpRec.Neyong2) & "', '" & SqlStr(tpRec.USERNAME) & "', " & nntpsAuto & ", '', '', '', '', '', 0, '', '', DATE_FORMAT(Now(), '%Y%m%d%H%i%s'), "
                        dQuery = dQuery & " '', '', '', '', '" & SqlStr(Public_Main.EMRSignAuto) & "', NULL, NULL, '', '', '', '', '', '', '', '', '" & SqlStr(tpRec.Shift) & "' ) "
                        My_EXECUTE(DbConnection, dQuery, WSREC.DBDir) '189
                        ' The new key is found again by chart, date and the row's time (ActDate),
                        ' and then logged with kind "A".
                        tpRec.Auto = nsAutoSeek(CurrentPatient.Chart, CurrentPatient.Ymd, ActDate) ' '200206
                        Call nsLogsInsertFromAuto(tpRec.Auto, "A", "ns")

                        dFlag = True
                        ChungFlagEx = True

                    End If


                    If dFlag Then

                        ' Fields are joined with Chr(5) and entries with Chr(2) & Chr(4); for a
                        ' new record the last two fields are empty.
                        Dim tExam1Auto As String = tpRec.Dup & Chr(5) & tpRec.Time & Chr(5) & tpRec.Nurse & Chr(5) & tpRec.Neyong1 & Chr(5) & tpRec.Neyong2 & Chr(5) & tpRec.USERNAME & Chr(5) & Chr(5) & Chr(5)
                        If Trim(nDelAuto) = "" Then
                            nDelAuto = tExam1Auto
                        Else
                            nDelAuto = nDelAuto & Chr(2) & Chr(4) & tExam1Auto
                        End If
                    End If


                ElseIf nntpsAuto > 0 And Not tpRec.Auto = 0 Then

                    If dFirstFlag Then

                        If UCase(WSREC.Setup240) = "Y" Then ' 230619
                            Select Case Public_Main.EMRSIGN
                                Case 1
                                    addFlag = EMRSignRequest(CType(Public_Main.mUsrR, clsVarSetup.userRecord), EmrString, "간호기록지", CurrentPatient.Ymd, Public_Main.PJINCHAL, Public_Main.EMRSignAuto, "")
                                    If addFlag Then
                                        Msg("사인을 하셔야 저장할 수 있습니다.!!", MessageBoxButtons.OK, 1, "")
                                        Return False
                                    End If
                                Case 2
                                    EmrString = Public_Main.EMRSignFile
                                    If Val(Public_Main.EMRSignAuto) = 0 Then
                                        Msg("사인을 하셔야 저장할 수 있습니다.!!", MessageBoxButtons.OK, 1, "")
                                        Return False
                                    End If
                            End Select

                        End If

                        Select Case UpUser.certIndex
                            Case 1
                                If Not UpUser.certYes Then
                                    UpUser.certYes = clsCert.Login(UpUser, False, True)
                                    If Not UpUser.certYes Then
                                        Msg("인증서 로그인을 하지 않으면 저장 할 수 없습니다.!!", MessageBoxButtons.OK, 1, "")
                                        Return False
                                    End If
                                End If
                            Case 2
                                If Not UpUser.certYes Then
                                    Msg("인증서 로그인을 하지 않으면 저장 할 수 없습니다.!!", MessageBoxButtons.OK, 1, "")
                                    Return False
                                End If
                        End Select
                        dFirstFlag = False
                    End If

                    ' DC marks the record instead of deleting it. The key comes from the spread's
                    ' nsAuto column, not tpRec.Auto, and the ns_dc <> '1' guard makes a repeat a
                    ' no-op.
                    dQuery = " UPDATE ns SET "
                    dQuery = dQuery & " ns_dc = '1', "
                    dQuery = dQuery & " ns_dcdate = DATE_FORMAT(now(),'%Y%m%d%H%i%s'), "
                    dQuery = dQuery & " ns_dcsign = '" & SqlStr(Public_Main.EMRSignAuto) & "', "
                    dQuery = dQuery & " ns_dcuser = '" & SqlStr(UpUser.ID) & "' "
                    dQuery = dQuery & " WHERE ns_auto = " & nsAuto & " "
                    dQuery = dQuery & " AND ns_dc <> '1' "
                    My_EXECUTE(DbConnection, dQuery, WSREC.DBDir) '189
                    ' The DC is logged with kind "D" against the same key.
                    Call nsLogsInsertFromAuto(nsAuto, "D", "ns")
                    ChungFlagEx = True

                    ' A DC entry carries "DC", the user ID and the server time in its last three
                    ' fields.
                    Dim tExam1Auto As String = tpRec.Dup & Chr(5) & tpRec.Time & Chr(5) & tpRec.Nurse & Chr(5) & tpRec.Neyong1 & Chr(5) & tpRec.Neyong2 & Chr(5) & tpRec.USERNAME & Chr(5) & "DC" & Chr(5) & UpUser.ID & Chr(5) & ServerTimeSeek()
                    If Trim(nDelAuto) = "" Then
                        nDelAuto = tExam1Auto
                    Else
                        nDelAuto = nDelAuto & Chr(2) & Chr(4) & tExam1Auto
                    End If

                End If
            Next

        End With


        ' A certificate request is sent only when at least one ns record was added or marked DC.
        If ChungFlagEx Then '===================================================
            Dim sLogKind As SaveLogKind = CType(CInt(SaveLogKind.SLK_AFTER Or CInt(SaveLogKind.SLK_CERT)), SaveLogKind)
            ' This value, SLK_ONLY Or SLK_SIGN, is the one passed to RequestE.
            sLogKind = SaveLogKind.SLK_ONLY Or SaveLogKind.SLK_SIGN
            clsCert.RequestE(UpUser, sLogKind, RequestKind.RQK_n, New Cert.RequestKey(CurrentPatient.Chart, CurrentPatient.Ymd) With {.suname = CurrentPatient.Suname, .sex = CurrentPatient.Sex, .age = CurrentPatient.Nai, .bsCode = CurrentPatient.bsCode}, Nothing, Nothing)  '220727

        End If

        ' The jr and jy names use the visit's year-month, e.g. "jr202403" and "jy202403".
        If UCase(WSREC.ChungDir) = "Y" Then

            jrInfoAdd(DBNAME & CurrentPatient.Saup, "jr" + Strings.Left(CurrentPatient.Ymd, 6), "jy" + Strings.Left(CurrentPatient.Ymd, 6), _
            CurrentPatient.Saup, "1", CurrentPatient.Chart, CurrentPatient.Yuhyung, CurrentPatient.Jinchal, CurrentPatient.Ymd)

        End If

        ' NTPLoad runs only after every write succeeds; no earlier False return reaches it.
        NTPLoad()

    End Function

    ''' <summary>
    ''' Every string value in the queries above passes through here: Nothing becomes "", anything
    ''' else goes through CStr and MySqlHelper.EscapeString. Numeric values are joined into the SQL
    ''' directly.
    ''' </summary>
    Private Shared Function SqlStr(ByVal value As Object) As String
        If value Is Nothing Then Return ""
        Return Global.MySql.Data.MySqlClient.MySqlHelper.EscapeString(CStr(value))
    End Function
End Class
