Option Strict Off
Option Explicit On

Imports cspModCommon
Imports cspModCommon.modCommon

Partial Public Class InspectionForm
    Inherits System.Windows.Forms.UserControl

    ''' <summary>
    ''' Saves the nursing note from the two text boxes and the item rows gathered into Arr, and
    ''' returns True on success. It returns False when the shift letter is invalid, a required sign
    ''' is missing or the certificate login fails. Symd is the record date, and cmbNShift is
    ''' late-bound, so it only needs a Text property.
    ''' </summary>
    Public Function nsDRGSave(ByVal Symd As String, ByVal cmbNShift As Object) As Boolean
        Dim sSql As String, do_Change As Boolean
        Dim Arr() As nsDRGRecord = Nothing
        Dim wsStd As New NursingRecord
        Dim wsStdInfo As New NursingRecord
        Dim Field As String
        Dim Dup As Double
        Dim RptString As String
        Dim rs_puryu As String
        Dim rs_bigo As String
        Dim loopCnt As Integer
        Dim wsTime As String
        Dim wsAuto As Double
        Dim wsPrev As String
        Dim wsCurr As String

        Dim shift As String
        Dim reDup As String
        '---------------------------------------------------------------------------------------------------------

        Dim nsSectName As String
        Dim rs_problem As String
        Dim rs_activity As String
        Dim rs_value As String

        Dim rtCnt As Integer
        Dim ntpsAuto As String
        Dim Kind As String
        Dim RowLast As Integer

        Dim EMRHead As String
        Dim EMRTail As String

        Dim rptEMRMake As String

        Dim NaoDataSendYN As Boolean
        Dim nsSaveING As Boolean

        Dim sendDup As String
        Dim sendTime As String
        Dim sendNurse As String
        Dim sendNeyong1 As String
        Dim sendNeyong2 As String
        Dim sendUsername As String

        Dim sendString As String
        Dim sendCodeN As String
        Dim sendCertYN As String
        '---------------------------------------------------------------------------------------------------------
        Dim sendDeyong As String

        ' The result stays False unless the last line of the function is reached, so each early
        ' exit and each GoTo EventExit reports failure.
        nsDRGSave = False

        ' The trimmed user name becomes the nurse value of each row written below, while the user
        ' ID becomes the user value.
        Field = Trim(mUsrR.Name)
        ' Only the first character of the shift combo text counts, upper-cased, so a text starting
        ' with "d" gives shift "D".
        shift = UCase(Mid(cmbNShift.Text, 1, 1))

        ' Any letter other than M, D, E or N shows a message and jumps to EventExit before
        ' anything is written.
        Select Case UCase(shift)
            Case "M", "D", "E", "N"
            Case Else
                Call Msg("근무시간을 선택하세요.!!")
                GoTo EventExit
        End Select

        rs_activity = ""

        '---------------------------------------------
        '   인증서 사인 유저의 사이닝을 한다. 2023-01-03
        '---------------------------------------------
        If UCase(WSREC.Setup240) = "Y" Then
            ' The sign table is named emrsign plus the first four characters of Symd, so a date of
            ' 20240115 gives emrsign2024.
            Dim tblName As String = "emrsign" & Mid(Symd, 1, 4)
            Call TableCreate(DbConnection, "emrsign", WSREC.DBDir, tblName)
            ' With EMRSIGN 1 a sign request must succeed, and with 2 a non-zero EMRSignAuto is
            ' required. Any other value skips the check. EMRSignAuto is later stored as the
            ' insert, update and discontinue sign.
            Select Case Public_Main.EMRSIGN 'EMR사인을 조회한다.
                Case 1
                    If modDataSeek.EMRSignRequest(mUsrR, nsSectName, "간호기록지", Symd, "", Public_Main.EMRSignAuto, "") = True Then
                    Else
                        Call Msg("사인을 하셔야 저장 할 수 있습니다.!!")
                        Exit Function
                    End If
                Case 2
                    nsSectName = Public_Main.EMRSignFile

                    ' Val of an empty or non-numeric EMRSignAuto is 0, which counts as no sign and
                    ' returns False.
                    If Val(Public_Main.EMRSignAuto) = 0 Then
                        Call Msg("사인을 하셔야 저장 할 수 있습니다.!!")
                        Exit Function
                    End If
            End Select
        End If
        '---------------------------------------------

        Select Case mUsrR.certIndex

            ' With certIndex 1, a user not yet logged in gets one login attempt. With certIndex 2,
            ' an existing login is required. Other values pass without a check.
            Case 1
                If Public_Main.mUsrR.certYes = False Then
                    '   사인이 전체 일 경우
                    Public_Main.mUsrR.certYes = clsCert.Login(mUsrR, False, True)
                    If mUsrR.certYes = False Then
                        Call Msg("인증서 로그인을 하지 않으면 저장 할 수 없습니다.!!")
                        GoTo EventExit
                    End If
                End If
            Case 2
                If Public_Main.mUsrR.certYes = False Then
                    '   사인이 정보만 필요
                    Call Msg("인증서 로그인을 하지 않으면 저장 할 수 없습니다.!!")
                    GoTo EventExit
                End If
        End Select


        '   텍스트 박스의 마지막 리턴을 제거한다.
        TextReturn(txt_Problem)
        ' This must run before both texts are copied into wsStd below, so the stored note has no
        ' trailing break.
        TextReturn(txt_Activity)

        ' The colons are stripped from dtiTime, so "09:30" is stored as ns_time "0930".
        wsTime = Replace(dtiTime.Text, ":", "")
        Call NursingRecordClear(wsStd)
        wsStd.Saup = Gan.Saup
        wsStd.Shift = shift
        wsStd.Saup = Gan.Saup
        wsStd.Chart = Gan.Chart
        wsStd.Ibymd = Gan.Ibymd
        wsStd.Teymd = Gan.Teymd
        wsStd.Yuhyung = Gan.Yuhyung
        wsStd.Jinchal = Gan.Jinchal
        wsStd.bsCode = Gan.bsCode
        wsStd.Jumin = Gan.Jumin
        wsStd.Suname = Gan.Suname
        wsStd.Ymd = Symd
        wsStd.Time = wsTime
        wsStd.Neyong1 = GetStr(txt_Problem.Text, 0)
        wsStd.Neyong2 = GetStr(txt_Activity.Text, 0)
        wsStd.Nurse = Field
        wsStd.USERNAME = mUsrR.ID

        ' The free-text row is written only when either box holds non-blank text. Otherwise this
        ' section writes nothing and leaves sendString empty.
        If Trim(wsStd.Neyong1) <> "" Or Trim(wsStd.Neyong2) <> "" Then
            ' The dup value is looked up for this chart and date before the new row exists.
            wsStd.Dup = nsMaxDupSeek(wsStd.Chart, wsStd.Ymd)

            '   생성일 경우
            sSql = ""
            ' ns_auto is sent as Null, so the database assigns the key. The new row is then found
            ' again by chart, date and time through nsAutoSeek.
            sSql &= vbLf & "REPLACE INTO ns "
            sSql &= vbLf & "       (ns_auto, ns_saup, ns_chart, ns_ibymd, ns_ymd, ns_dup, ns_time, ns_teymd, ns_yuhyung, ns_bscode, ns_jinchal, ns_suname, ns_jumin, ns_nurse"
            sSql &= vbLf & "      , ns_weymd, ns_neyong1, ns_neyong2, ns_username, ns_ntpsauto, ns_etc1, ns_etc2, ns_etc3, ns_etc4, ns_etc5, ns_dc, ns_neyong1rtf, ns_neyong2rtf"
            sSql &= vbLf & "      , ns_indate, ns_update, ns_dcdate, ns_upuser, ns_dcuser, ns_insign, ns_upsign, ns_dcsign, ns_incert, ns_upcert, ns_dccert, ns_etc6, ns_etc7"
            sSql &= vbLf & "      , ns_etc8, ns_etc9, ns_etc10, ns_shift ) "
            sSql &= vbLf & " VALUES ( "
            sSql &= vbLf & "        Null, '" & SqlText(wsStd.Saup) & "', '" & SqlText(wsStd.Chart) & "', '" & SqlText(wsStd.Ibymd) & "', '" & SqlText(wsStd.Ymd) & "', '" & wsStd.Dup & "', '" & SqlText(wsStd.Time) & "', '" & SqlText(wsStd.Teymd) & "'"
            sSql &= vbLf & "      , '" & SqlText(wsStd.Yuhyung) & "', '" & SqlText(wsStd.bsCode) & "', '" & SqlText(wsStd.Jinchal) & "', '" & SqlText(wsStd.Suname) & "', '', '" & SqlText(wsStd.Nurse) & "', ' ', '" & SqlText(wsStd.Neyong1) & "'"
            ' ns_dc starts as '0' and ns_indate is the server time as a 14-digit yyyymmddhhmmss
            ' string.
            sSql &= vbLf & "      , '" & SqlText(wsStd.Neyong2) & "', '" & SqlText(wsStd.USERNAME) & "', 0, '', '', '', '', '', '0', '', '', DATE_FORMAT(Now(), '%Y%m%d%H%i%s'), '', '', '', ''"
            sSql &= vbLf & "      , '" & SqlText(Public_Main.EMRSignAuto) & "', Null, Null, '', '', '', '', '', '', '', '', '" & SqlText(wsStd.Shift) & "' ) "

            Call My_EXECUTE(DbConnection, sSql, WSREC.DBDir)
            wsStd.Auto = nsAutoSeek(wsStd.Chart, wsStd.Ymd, wsStd.Time)
            ' The key read back is logged with action "A" in the ns log.
            Call nsLogsInsertFromAuto(wsStd.Auto, "A", "ns")

            ' nsSaveING records that at least one ns row was written, and it later gates the
            ' certificate step.
            nsSaveING = True

            ' Fields are joined by Chr(5) in the order dup, time, nurse, Neyong1, Neyong2 and
            ' user, followed by three slots that stay empty for a non-discontinued record.
            sendDeyong = wsStd.Dup & Chr(5) & wsStd.Time & Chr(5) & wsStd.Nurse & Chr(5) & wsStd.Neyong1 & Chr(5) & wsStd.Neyong2 & Chr(5) & wsStd.USERNAME & Chr(5) & "" & Chr(5) & "" & Chr(5) & ""

            ' Records are separated by Chr(2) & Chr(4). sendString starts as Nothing, which Trim
            ' treats as an empty string, so the first record gets no separator.
            If Trim(sendString) = "" Then
                sendString = sendDeyong
            Else
                sendString = sendString & Chr(2) & Chr(4) & sendDeyong
            End If

        End If

        '---------------------------------------------------------------------------------------------------------

        wsTime = Replace(Mid(cmbSearch.Text, 1, 5), ":", "")
        ' The record being edited comes from cmbSearch. Its first five characters are an hh:mm
        ' time, and the text from character 15 on is the ns key. A non-numeric tail leaves wsAuto
        ' at 0, which means a new record.
        wsAuto = 0
        ' For example, "09:30" followed by nine other characters and then "1234" gives time 0930
        ' and wsAuto 1234.
        If IsNumeric(Trim(Mid(cmbSearch.Text, 15))) = True Then wsAuto = CDec(Trim(Mid(cmbSearch.Text, 15)))
        ' When the combo holds no time, the time falls back to dtiTime without colons.
        If Trim(wsTime) = "" Then wsTime = Replace(dtiTime.Text, ":", "")
        '                정보변경  간호진단  간호활동

        do_Change = False
        ' wsPrev, wsCurr and rptEMRMake collect text from the item collectors below. rptEMRMake is
        ' reused later for the certificate XML.
        wsPrev = "" : wsCurr = "" : rptEMRMake = ""
        '------------------------------------------------------------------------
        Erase Arr

        '   변경전
        ReDim Preserve Arr(25)
        '---------------------------------
        '   정보변경  간호진단  간호활동
        loopCnt = 0
        ' The four collectors run in this fixed order on the same Arr and loopCnt, after Arr was
        ' sized to 26 slots. Any one returning True sets do_Change, and a False from one does not
        ' skip the rest. E1RecordSet and E2RecordSet both write into rptEMRMake.
        If CRecordSet(Arr, loopCnt, wsAuto, Symd, wsPrev) = True Then
            do_Change = True
        End If
        If DRecordSet(Arr, loopCnt, wsAuto, Symd, wsCurr) = True Then
            do_Change = True
        End If
        If E1RecordSet(Arr, loopCnt, wsAuto, Symd, rptEMRMake) = True Then
            do_Change = True
        End If
        If E2RecordSet(Arr, loopCnt, wsAuto, Symd, rptEMRMake) = True Then
            do_Change = True
        End If

        ' rs_bigo is never filled afterwards, so the summary row is written with an empty Neyong2.
        rs_puryu = "" : rs_bigo = ""

        ' The summary joins the non-blank parts in the order wsPrev, wsCurr, rptEMRMake, one per
        ' line, with no leading break. For example, only wsCurr and rptEMRMake give wsCurr, a new
        ' line, then rptEMRMake.
        If Trim(wsPrev) <> "" Then rs_puryu = wsPrev
        If Trim(wsCurr) <> "" Then
            If Trim(rs_puryu) = "" Then
                rs_puryu = wsCurr
            Else
                rs_puryu = rs_puryu & vbNewLine & wsCurr
            End If
        End If

        If Trim(rptEMRMake) <> "" Then
            If Trim(rs_puryu) = "" Then
                rs_puryu = rptEMRMake
            Else
                rs_puryu = rs_puryu & vbNewLine & rptEMRMake
            End If
        End If

        ' wsStd is cleared and refilled for the summary row. The item rows written at the end take
        ' wsStd.Auto as their parent key, so it must hold the summary row's key by then.
        Call NursingRecordClear(wsStd)

        wsStd.Auto = wsAuto
        wsStd.Shift = shift
        wsStd.Saup = Gan.Saup
        wsStd.Chart = Gan.Chart
        wsStd.Ibymd = Gan.Ibymd
        wsStd.Teymd = Gan.Teymd
        wsStd.Yuhyung = Gan.Yuhyung
        wsStd.Jinchal = Gan.Jinchal
        wsStd.bsCode = Gan.bsCode
        wsStd.Jumin = Gan.Jumin
        wsStd.Suname = Gan.Suname
        ' Unlike the free-text row, which used Symd, this row takes its date from Gan.Ymd.
        wsStd.Ymd = Gan.Ymd
        wsStd.Time = wsTime
        wsStd.Neyong1 = rs_puryu
        wsStd.Neyong2 = rs_bigo
        wsStd.Nurse = Field
        wsStd.USERNAME = mUsrR.ID

        ' A positive wsAuto edits an existing row. A zero wsAuto with changes inserts a new row,
        ' and a zero wsAuto without changes writes no summary row.
        If wsAuto > 0 Then

            '   Update

            wsStd.Auto = wsAuto
            ' When the stored row is found, its key, time, nurse, user, dup and the o-prefixed
            ' fields replace the current values, so an edit keeps the original author and
            ' position. Only Neyong1 carries the new text.
            If nsReadFromAuto(wsStd.Auto, wsStdInfo) = True Then
                wsStd.Auto = wsStdInfo.Auto
                wsStd.Time = wsStdInfo.Time
                wsStd.Nurse = wsStdInfo.Nurse
                wsStd.USERNAME = wsStdInfo.USERNAME
                wsStd.Dup = wsStdInfo.Dup
                wsStd.Time = wsStdInfo.Time
                wsStd.oTime = wsStdInfo.oTime
                wsStd.oNeyong1 = wsStdInfo.oNeyong1
                wsStd.oNeyong2 = wsStdInfo.oNeyong2
                wsStd.oNurse = wsStdInfo.oNurse
                wsStd.oImportant = wsStdInfo.oImportant
            End If


            ' With changes, ns_neyong1 is overwritten. Without any, the row is discontinued by
            ' setting ns_dc to '1' and logged with action "D".
            If do_Change = True Then
                sSql = ""
                sSql &= vbLf & "UPDATE ns SET "
                sSql &= vbLf & "       ns_neyong1 = '" & wsStd.Neyong1 & "'"
                sSql &= vbLf & "     , ns_update = DATE_FORMAT(now(),'%Y%m%d%H%i%s')"
                sSql &= vbLf & "     , ns_upsign = '" & Public_Main.EMRSignAuto & "'"
                sSql &= vbLf & "     , ns_upuser = '" & mUsrR.ID & "'"
                ' Both updates target one row by key and skip it if already discontinued, so
                ' saving again on a discontinued row changes nothing in ns.
                sSql &= vbLf & "WHERE ns_auto = " & wsStd.Auto & " "
                sSql &= vbLf & "  AND ns_dc <> '1' "

                Call My_EXECUTE(DbConnection, sSql, WSREC.DBDir)
                Call nsLogsInsertFromAuto(wsStd.Auto, "A", "ns")

                sendDeyong = wsStd.Dup & Chr(5) & wsStd.Time & Chr(5) & wsStd.Nurse & Chr(5) & wsStd.Neyong1 & Chr(5) & wsStd.Neyong2 & Chr(5) & wsStd.USERNAME & Chr(5) & "" & Chr(5) & "" & Chr(5) & ""

                If Trim(sendString) = "" Then
                    sendString = sendDeyong
                Else
                    sendString = sendString & Chr(2) & Chr(4) & sendDeyong
                End If

            Else
                sSql = ""
                sSql &= vbLf & "UPDATE ns SET "
                sSql &= vbLf & "       ns_dc = '1'"
                sSql &= vbLf & "     , ns_dcdate = DATE_FORMAT(now(),'%Y%m%d%H%i%s')"
                sSql &= vbLf & "     , ns_dcsign = '" & Public_Main.EMRSignAuto & "'"
                sSql &= vbLf & "     , ns_dcuser = '" & mUsrR.ID & "'"
                sSql &= vbLf & "WHERE ns_auto = " & wsStd.Auto & ""
                sSql &= vbLf & " AND ns_dc <> '1' "
                Call My_EXECUTE(DbConnection, sSql, WSREC.DBDir)
                Call nsLogsInsertFromAuto(wsStd.Auto, "D", "ns")

                ' A discontinued record fills the three trailing slots with "DC", the user ID and
                ' the server time.
                sendDeyong = wsStd.Dup & Chr(5) & wsStd.Time & Chr(5) & wsStd.Nurse & Chr(5) & wsStd.Neyong1 & Chr(5) & wsStd.Neyong2 & Chr(5) & wsStd.USERNAME & Chr(5) & "DC" & Chr(5) & mUsrR.ID & Chr(5) & ServerTimeSeek()

                If Trim(sendString) = "" Then
                    sendString = sendDeyong
                Else
                    sendString = sendString & Chr(2) & Chr(4) & sendDeyong
                End If

            End If

            ' Both update paths count as a save for the certificate step, even when the update
            ' matched no row.
            nsSaveING = True

        ElseIf do_Change = True Then
            ' This insert uses the same column list as the first one, with the joined summary text
            ' in ns_neyong1 and an empty ns_neyong2.
            wsStd.Dup = nsMaxDupSeek(wsStd.Chart, wsStd.Ymd)
            '   생성일 경우
            sSql = ""
            sSql &= vbLf & "REPLACE INTO ns "
            sSql &= vbLf & "        (ns_auto, ns_saup, ns_chart, ns_ibymd, ns_ymd, ns_dup, ns_time, ns_teymd, ns_yuhyung, ns_bscode, ns_jinchal, ns_suname, ns_jumin"
            sSql &= vbLf & "       , ns_nurse, ns_weymd, ns_neyong1, ns_neyong2, ns_username, ns_ntpsauto, ns_etc1, ns_etc2, ns_etc3, ns_etc4, ns_etc5, ns_dc, ns_neyong1rtf"
            sSql &= vbLf & "       , ns_neyong2rtf, ns_indate, ns_update, ns_dcdate, ns_upuser, ns_dcuser, ns_insign, ns_upsign, ns_dcsign, ns_incert, ns_upcert, ns_dccert"
            sSql &= vbLf & "       , ns_etc6, ns_etc7, ns_etc8, ns_etc9, ns_etc10, ns_shift ) "
            sSql &= vbLf & " VALUES ( "
            sSql &= vbLf & "         Null, '" & wsStd.Saup & "', '" & wsStd.Chart & "', '" & wsStd.Ibymd & "', '" & wsStd.Ymd & "', '" & wsStd.Dup & "', '" & wsStd.Time & "', '" & wsStd.Teymd & "'"
            sSql &= vbLf & "       , '" & wsStd.Yuhyung & "', '" & wsStd.bsCode & "', '" & wsStd.Jinchal & "', '" & SqlText(wsStd.Suname) & "', '', '" & wsStd.Nurse & "', ' ', '" & wsStd.Neyong1 & "'"
            sSql &= vbLf & "       , '" & wsStd.Neyong2 & "', '" & wsStd.USERNAME & "', 0, '', '', '', '', '', '0', '', '', DATE_FORMAT(Now(), '%Y%m%d%H%i%s'), '', '', '', ''"
            sSql &= vbLf & "       , '" & Public_Main.EMRSignAuto & "', Null, Null, '', '', '', '', '', '', '', '', '" & wsStd.Shift & "' ) "

            Call My_EXECUTE(DbConnection, sSql, WSREC.DBDir)
            ' The new key is read back by chart, date and time and then logged with action "A".
            wsStd.Auto = nsAutoSeek(wsStd.Chart, wsStd.Ymd, wsStd.Time)
            Call nsLogsInsertFromAuto(wsStd.Auto, "A", "ns")

            sendDeyong = wsStd.Dup & Chr(5) & wsStd.Time & Chr(5) & wsStd.Nurse & Chr(5) & wsStd.Neyong1 & Chr(5) & wsStd.Neyong2 & Chr(5) & wsStd.USERNAME & Chr(5) & "" & Chr(5) & "" & Chr(5) & ""

            If Trim(sendString) = "" Then
                sendString = sendDeyong
            Else
                sendString = sendString & Chr(2) & Chr(4) & sendDeyong
            End If

            nsSaveING = True

        End If
        '---------------------------------------------------------------------------------------------------------

        ' 인증서처리

        If (mUsrR.certYes = True Or (mUsrR.certYes = False And mUsrR.certIndex = 3)) And nsSaveING = True Then
            ' This runs only after a save, when the user holds a certificate login or uses
            ' certIndex 3. The patient header in sendCertYN and all records joined in sendString
            ' go to xmlMakingNs, and its result replaces rptEMRMake.
            Select Case mUsrR.certIndex
                Case 1, 2, 3
                    sendCertYN = ""
                    '-------------------------------------------------------------------------------------------
                    sendCertYN = Gan.Saup & Chr(5) & Gan.Chart & Chr(5) & Gan.Ibymd & Chr(5) & Gan.Ymd & Chr(5) & Gan.Yuhyung & Chr(5) & Gan.Jinchal & Chr(5) & Gan.Suname & Chr(5) & "" & Chr(5) & "" & Chr(5) & ""
                    '-------------------------------------------------------------------------------------------

                    rptEMRMake = DllReflection("cspEMRAuth.dll", "clsEMRAuth").xmlMakingNs(Gan.Chart, Gan.Ymd, sendCertYN, sendString, APPPATH)
                    '-------------------------------------------------------------------------------------------

                    rtCnt = 0

                    ' With certIndex 3, clsCert.Request gets False for NaoDataSendYN. With indexes
                    ' 1 and 2, it gets True.
                    If mUsrR.certIndex = 3 Then
                        '   2016-06-27 그냥 밑에서 올려준다.
                        NaoDataSendYN = False
                    Else
                        NaoDataSendYN = True
                    End If

                    ' On success, every non-discontinued ns row for this chart and Gan.Ymd gets
                    ' ns_etc5 = '2', not just the rows saved in this call.
                    If clsCert.Request(mUsrR, "02", "01", Gan.Saup, "1", Gan.Chart, Gan.Jinchal, Gan.Ymd, 0, "간호기록", Gan.Suname, Gan.Sex, Gan.Nai, Gan.bsCode, rptEMRMake, NaoDataSendYN, "01") = True Then
                        sSql = ""
                        sSql &= vbLf & "UPDATE ns SET "
                        sSql &= vbLf & "       ns_etc5 = '2' "

                        sSql &= vbLf & "WHERE ns_chart = '" & Gan.Chart & "' "
                        sSql &= vbLf & "  AND ns_ymd = '" & Gan.Ymd & "' "
                        sSql &= vbLf & "  AND ns_dc <> '1' "

                        Call My_EXECUTE(DbConnection, sSql, WSREC.DBDir)
                    End If

            End Select
        End If

        '---------------------------------------------------------------------

        For loopCnt = 0 To UBound(Arr)

            ' Every slot from 0 to the upper bound of Arr is visited, and each is given the
            ' summary row's key as nsAuto before it is written.
            With Arr(loopCnt)
                .nsAuto = wsStd.Auto

                ' A slot with a key is updated when Chk is "1" and discontinued otherwise. A slot
                ' without a key is inserted only when Chk is "1", so unchecked new items write
                ' nothing.
                If .Auto > 0 Then
                    '   Update
                    If Trim(.Chk) = "1" Then
                        sSql = ""
                        sSql &= vbLf & "UPDATE nsdrg SET "
                        sSql &= vbLf & "       nsd_code = '" & .Code & "'"
                        sSql &= vbLf & "     , nsd_neyong = '" & .Neyong & "'"
                        sSql &= vbLf & "     , nsd_chk = '" & .Chk & "'"
                        sSql &= vbLf & "     , nsd_value = '" & .Value & "'"
                        sSql &= vbLf & "     , nsd_update = DATE_FORMAT(now(),'%Y%m%d%H%i%s')"
                        sSql &= vbLf & "     , nsd_upsign = '" & Public_Main.EMRSignAuto & "'"
                        sSql &= vbLf & "     , nsd_upuser = '" & mUsrR.ID & "'"
                        sSql &= vbLf & "WHERE nsd_auto = " & .Auto & " "
                        sSql &= vbLf & "  AND nsd_dc <> '1' "

                        Call My_EXECUTE(DbConnection, sSql, WSREC.DBDir)
                    Else
                        sSql = ""
                        sSql &= vbLf & "UPDATE nsdrg SET "
                        sSql &= vbLf & "       nsd_dc = '1'"
                        sSql &= vbLf & "     , nsd_dcdate = DATE_FORMAT(now(),'%Y%m%d%H%i%s')"
                        sSql &= vbLf & "     , nsd_dcsign = '" & Public_Main.EMRSignAuto & "'"
                        sSql &= vbLf & "     , nsd_dcuser = '" & mUsrR.ID & "'"
                        sSql &= vbLf & "WHERE nsd_auto = " & .Auto & ""
                        sSql &= vbLf & " AND nsd_dc <> '1' "
                        Call My_EXECUTE(DbConnection, sSql, WSREC.DBDir)
                    End If

                Else
                    '   Insert
                    If Trim(.Chk) = "1" Then
                        sSql = ""
                        sSql &= vbLf & "REPLACE INTO nsdrg "
                        sSql &= vbLf & "      (nsd_auto, nsd_nsauto, nsd_ymd, nsd_chart, nsd_suname, nsd_sex, nsd_nai, nsd_bscode, nsd_code, nsd_neyong, nsd_chk, nsd_value"
                        sSql &= vbLf & "     , nsd_bigo, nsd_dc, nsd_indate, nsd_update, nsd_dcdate, nsd_inuser, nsd_upuser, nsd_dcuser, nsd_insign, nsd_upsign, nsd_dcsign"
                        sSql &= vbLf & "     , nsd_incert, nsd_upcert, nsd_dccert, nsd_comname, nsd_etc1, nsd_etc2, nsd_etc3, nsd_etc4, nsd_etc5 ) "
                        sSql &= vbLf & " VALUES ("
                        ' The item row takes its date from Symd, its chart and name from wsStd,
                        ' and its sex and age from Gan. nsd_dc starts as '0' and the current user
                        ' is the inserter.
                        sSql &= vbLf & "        Null, " & .nsAuto & ", '" & Symd & "', '" & wsStd.Chart & "', '" & SqlText(wsStd.Suname) & "', '" & Gan.Sex & "', '" & Gan.Nai & "'"
                        sSql &= vbLf & "     , '" & wsStd.bsCode & "', '" & .Code & "', '" & .Neyong & "',  '" & .Chk & "', '" & .Value & "', '', '0'"
                        sSql &= vbLf & "     , DATE_FORMAT(Now(), '%Y%m%d%H%i%s'), '', '', '" & mUsrR.ID & "', '','', '" & Public_Main.EMRSignAuto & "', Null, Null, '', '', ''"
                        sSql &= vbLf & "     , '" & COMNAME & "', '', '', '', '', '' ) "
                        Call My_EXECUTE(DbConnection, sSql, WSREC.DBDir)
                        ' The new key is read back into the slot by parent key, chart, date and
                        ' code.
                        .Auto = nsdAutoSeek(.nsAuto, .Chart, .Ymd, .Code)
                    End If
                End If
            End With
        Next

        ' This line is reached only when no earlier check failed. EventExit skips it and leaves
        ' the result False.
        nsDRGSave = True
EventExit:
    End Function

End Class
