' A user control that saves, soft-deletes and passes on text from progress-note rows in the
' progressnote table, with ProgGubun choosing between progress records and doctor order records.
' Saving and deleting pass the same chain of checks before any SQL runs: the room check, the
' Setup229 and administrator check, the user's insert, update or delete flag, sign permission and
' certificate permission. progAutoSeek finds an existing row from the record key, the date and the
' HHmm time. A zero result means mSave inserts a row; any other value is the id of the row to
' update or mark deleted. Each write is then logged through SaveLog_ProgressNote and may be
' followed by a clsCert.RequestE call.
Imports cspModCommon

Partial Public Class frmDoctorRecords
    Inherits System.Windows.Forms.UserControl

    Implements IDoctorRecord
    Implements cspModCommon.IProgressNoteObserver

#Region "IDoctorRecord"
    ''' <summary>
    ''' Returns True only after the row is written, and each refusal returns False, most of them
    ''' after a message. The overwrite confirmation appears only when PopUp_UpdateMsg is set and
    ''' lblSelected.Tag holds a number above zero, and its wording is taken from lblSelected.Text
    ''' before the "가 선택됨" suffix.
    ''' </summary>
    Public Function mSave(ByVal Jr As cspCalculateStructure.clsCalculateStructure.jrRecord, ByVal PopUp_UpdateMsg As Boolean) As Boolean
        Dim SQL As String
        Dim Neyong As String
        Dim WkSaveKind As RequestKind
        Dim Eq As String = Public_Main.PJINCHAL
        Dim bsCode As String = Public_Main.It.bsCode
        ' "A" saves a progress record with the certificate kind 경과기록. Any other value, including
        ' "B", saves a doctor order record with the kind 처방. Neyong is later passed to the sign
        ' permission check.
        Select Case ProgGubun
            Case "A"
                Neyong = "경과기록"
                WkSaveKind = RequestKind.경과기록
            Case Else
                Neyong = "의사지시기록"
                WkSaveKind = RequestKind.처방
        End Select
        If tJinchalCheck = False Then
            Msg("저장은 `진료실` 또는 `한방진료실`에서 가능합니다.", MessageBoxButtons.OK, 1, "")
            mSave = False : Exit Function
        ElseIf UCase(WSREC.Setup229) <> "Y" And Trim(Eq) = "" And Trim(CurrentUser.Part) <> "9" Then
            Msg("사용자가 진료실인 경우만 등록할 수 있습니다.!!", MessageBoxButtons.OK, 1, "")
            mSave = False : Exit Function
        ElseIf UCase(WSREC.Setup229) = "Y" And Trim(Eq) = "" And Trim(CurrentUser.Part) <> "9" Then
            Msg("사용자가 관리자가 아니면 등록할 수 없습니다.!!", MessageBoxButtons.OK, 1, "")
            mSave = False : Exit Function
        ElseIf PopUp_UpdateMsg AndAlso Val(lblSelected.Tag) > 0 AndAlso _
            Msg(Split(lblSelected.Text, "가 선택됨")(0) & "를 수정하시겠습니까?", MessageBoxButtons.YesNo, 1, "") = DialogResult.No Then
            mSave = False : Exit Function
        End If
        Dim sEtc4 As String
        ' RTrim keeps leading spaces in the stored plain text. Text that is only whitespace
        ' returns False without any message.
        Dim txt As String = RTrim(txtProgress.Text)
        If Trim(txt) = "" Then
            mSave = False : Exit Function
        End If

        ' The RTF markup goes to prog_rtf and the plain text to prog_progress, so the row holds
        ' both forms.
        Dim newContent As String = SqlStr(txtProgress.Rtf, 0)
        Dim Ymd As String = Format(dtiYmd.Value, "yyyyMMdd")
        ' The room code defaults to the record's Jinchal. It is replaced by PJINCHAL only when
        ' Setup229 is not "Y", PassYn is True and PJINCHAL is not blank. btnDelete applies the
        ' same rule so it finds the same row.
        sEtc4 = Jr.Jinchal
        If UCase(WSREC.Setup229) <> "Y" And WSREC.PassYn = True Then
            If Trim(Eq) <> "" Then
                sEtc4 = Eq
            End If
        End If
        Dim uID = ""
        Dim uTime = ""
        Dim Time As String = Format(dtiTime.Value, "HHmmss")
        If Trim(Time) = "" Then
            Time = Format(Date.Now, "HHmmss")
        End If
        Dim cTime As String
        ' Only HHmm goes to progAutoSeek, so 143507 becomes "1435", while prog_time stores all six
        ' digits.
        cTime = Microsoft.VisualBasic.Left(Time, 4)
        Dim progAuto As Double
        Dim auto1 As String = Nothing
        ' auto1 is filled here and later passed to CheckID before an update.
        progAuto = progAutoSeek(ProgGubun, Jr.Saup, Jr.Weibgu, Jr.Chart, Jr.Yuhyung, sEtc4, Ymd, cTime, uID, uTime, auto1)
        Dim important As String = IIf(chkImportant.Checked, "1", "0")
        ' A zero id requires aInsert = "1". An existing id requires aUpdate = "1" and also
        ' CheckID(auto1, False).
        If progAuto = 0 Then
            If Trim(CurrentUser.aInsert) = "1" Then
            Else
                Msg(CurrentUser.Name & "님은 `입력`권한이 없습니다.!!" & vbCrLf & vbCrLf & "권한관리자에게 문의하세요.!!", MessageBoxButtons.OK, 1, "")
                mSave = False : Exit Function
            End If
        Else
            If Trim(CurrentUser.aUpdate) = "1" Then
            Else
                Msg(CurrentUser.Name & "님은 `수정`권한이 없습니다.!!" & vbCrLf & vbCrLf & "권한관리자에게 문의하세요.!!", MessageBoxButtons.OK, 1, "")
                mSave = False : Exit Function
            End If
            If CheckID(auto1, False) = False Then
                mSave = False : Exit Function
            End If
        End If
        If clsSign.Permission(CurrentUser, Neyong, Ymd, Public_Main.EMRSignAuto, Public_Main.EMRDocSignAuto) = False Then
            mSave = False : Exit Function
        End If
        If clsCert.Permission(CurrentUser) = False Then Return False
        Dim MeMsg As String = Nothing
        Dim clsM As New clsComPublic
        Dim MSaveLogKind = SaveLogKind.간호관리기록
        ' Leading and trailing whitespace are ignored in the comparison with _loadingText. A date,
        ' time or importance change alone still updates the row but counts as unchanged here.
        Dim contentChanged = _loadingText?.Trim <> txt?.Trim
        If progAuto = 0 Then
            ' prog_auto is given as NULL so the database assigns the key. progAuto is still 0 at
            ' this point but is used afterwards as the row id, so the call is expected to return
            ' the new key through it. New rows start with prog_dup 1, prog_dc '0', prog_etc3 set
            ' to the importance flag and prog_insign set to the current sign.
            SQL = " REPLACE INTO progressnote "
            SQL = SQL & " ( prog_auto, prog_gubun, prog_saup, prog_weibgu, prog_chart, prog_yuhyung, prog_jinchal, prog_ymd, prog_dup, prog_time, prog_progress, prog_rtf, prog_username, "
            SQL = SQL & " prog_etc1, prog_etc2, prog_etc3, prog_etc4, prog_etc5, prog_dc, prog_indate, prog_update, prog_dcdate, prog_inuser, prog_upuser, prog_dcuser, prog_insign, "
            SQL = SQL & " prog_upsign, prog_dcsign, prog_incert, prog_upcert, prog_dccert, prog_etc6, prog_etc7, prog_etc8, prog_etc9, prog_etc10 ) "
            SQL = SQL & " VALUES ( "
            SQL = SQL & " NULL, '" & SqlStr(ProgGubun, 0) & "', '" & SqlStr(Jr.Saup, 0) & "', '" & SqlStr(Jr.Weibgu, 0) & "', '" & SqlStr(Jr.Chart, 0) & "', '" & SqlStr(Jr.Yuhyung, 0) & "', '" & SqlStr(sEtc4, 0) & "', '" & Ymd & "', 1, "
            SQL = SQL & " '" & Time & "', '" & SqlStr(txt, 0) & "', '" & newContent & "', '" & SqlStr(CurrentUser.ID, 0) & "', '', '', '" & important & "', '', '', '0', DATE_FORMAT(now(),'%Y%m%d%H%i%s'), '', '', "
            SQL = SQL & " '" & SqlStr(CurrentUser.ID, 0) & "', '', '', '" & SqlStr(Public_Main.EMRSignAuto, 0) & "', NULL, NULL, '', '', '', '', '', '', '', '' ) "
            My_EXECUTE(DbConnection, SQL, WSREC.DBDir, progAuto)
            clsM.SaveLog_ProgressNote("A", progAuto, CurrentUser.ID, Public_Main.EMRSignAuto)
            MeMsg = $" 차트번호 : {Jr.Chart}`{Jr.Suname}`님의 {sFormat(Ymd, "0000년 00월 00일")}의 {If(ProgGubun = "A", "경과기록", "의사지시기록")}이 입력되었습니다." +
                    $"{vbCrLf}--내용--{vbCrLf}{txt}"
        Else
            ' Only the date, time, text, RTF, importance and updater fields change. The creation
            ' user, creation time and creation sign are kept.
            SQL = " UPDATE progressnote SET "
            SQL = SQL & " prog_ymd = '" & Ymd & "', "
            SQL = SQL & " prog_time = '" & Time & "', "
            SQL = SQL & " prog_update = DATE_FORMAT(now(),'%Y%m%d%H%i%s'), "
            SQL = SQL & " prog_upsign = '" & SqlStr(Public_Main.EMRSignAuto, 0) & "', "
            SQL = SQL & " prog_upuser = '" & SqlStr(CurrentUser.ID, 0) & "', "
            SQL = SQL & " prog_progress = '" & SqlStr(txt, 0) & "', "
            SQL = SQL & " prog_rtf = '" & newContent & "', "
            SQL = SQL & " prog_etc3 = '" & important & "' "
            SQL = SQL & " WHERE prog_auto = " & progAuto & " "
            My_EXECUTE(DbConnection, SQL, WSREC.DBDir)
            MSaveLogKind = SaveLogKind.간호관리기록U   '수정
            If contentChanged Then
                clsM.SaveLog_ProgressNote("U", progAuto, CurrentUser.ID, Public_Main.EMRSignAuto)
                MeMsg = $" 차트번호 : {Jr.Chart}`{Jr.Suname}`님의 {sFormat(Ymd, "0000년 00월 00일")}의 {If(ProgGubun = "A", "경과기록", "의사지시기록")}이 변경되었습니다." + vbCrLf +
                    $"--기존내용--{vbCrLf & _loadingText}{vbCrLf}--변경내용--{vbCrLf & txt}"
            End If
        End If
        ' MeMsg is still Nothing here when an update left the text unchanged.
        meMsgAdd(Ymd, bsCode, MeMsg)
        ' Every insert sends a certificate request, but an update sends one only if the text
        ' changed. When RequestE reports success, prog_etc1 is set to '2' on the row.
        If MSaveLogKind = SaveLogKind.간호관리기록 OrElse contentChanged Then
            If clsCert.RequestE(CurrentUser, MSaveLogKind, WkSaveKind, New Cert.RequestKey(Jr.Saup, Jr.Chart, Jr.Ymd, Jr.Weibgu, Jr.Yuhyung, sEtc4), Nothing, Nothing) Then
                SQL = "UPDATE progressnote SET "
                SQL = SQL & " prog_etc1 = '2' "
                SQL = SQL & " WHERE prog_auto = " & progAuto & " "
                My_EXECUTE(DbConnection, SQL, WSREC.DBDir)
            End If
        End If
        mSave = True
    End Function
    ''' <summary>
    ''' Does nothing when bsCode is empty or when the station lookup on its first three characters
    ''' returns empty. Otherwise it queues the message with code "11" and ProgGubun.
    ''' </summary>
    Private Sub meMsgAdd(ByVal Ymd As String, ByVal bsCode As String, ByVal Neyong As String)
        If bsCode = "" Then
            Exit Sub
        End If
        Dim bsCodeNo As String
        bsCodeNo = bsStationSeek(Microsoft.VisualBasic.Left(bsCode, 3))
        If bsCodeNo = "" Then
            Exit Sub
        End If
        MeData.Add(SqlString(Neyong), Ymd, "11", bsCodeNo, ProgGubun)

    End Sub
    ''' <summary>
    ''' Reads the record key from Public_Main.JR rather than a parameter. A ProgGubun other than "A"
    ''' or "B" leaves Neyong empty and WkSaveKind at its default.
    ''' </summary>
    Private Sub btnDelete_Click(sender As Object, e As EventArgs) Handles btnDelete.Click
        Dim tJR As cspCalculateStructure.clsCalculateStructure.jrRecord = Public_Main.JR
        Dim Neyong As String = ""
        Dim WkSaveKind As RequestKind
        If ProgGubun = "A" Then : Neyong = "경과기록" : WkSaveKind = RequestKind.경과기록
        ElseIf ProgGubun = "B" Then : Neyong = "의사지시기록" : WkSaveKind = RequestKind.처방
        End If
        Dim tEq As String = Public_Main.PJINCHAL

        If tJinchalCheck = False Then
            Msg("삭제는 `진료실` 또는 `한방진료실`에서 가능합니다.", MessageBoxButtons.OK, 1, "") : Exit Sub
        ElseIf UCase(WSREC.Setup229) <> "Y" And Trim(tEq) = "" And Trim(CurrentUser.Part) <> "9" Then
            Msg("사용자가 진료실인 경우만 삭제할 수 있습니다.!!", MessageBoxButtons.OK, 1, "")
            Exit Sub
        ElseIf UCase(WSREC.Setup229) = "Y" And Trim(tEq) = "" And Trim(CurrentUser.Part) <> "9" Then
            Msg("사용자가 관리자가 아니면 삭제할 수 없습니다.!!", MessageBoxButtons.OK, 1, "")
            Exit Sub
        End If
        If Trim(CurrentUser.aDelete) <> "1" Then
            Msg(CurrentUser.Name & "님은 `삭제`권한이 없습니다.!!" & vbCrLf & vbCrLf & "권한관리자에게 문의하세요.!!", MessageBoxButtons.OK, 1, "")
            Exit Sub
        End If

        ' The confirmation comes after the room and delete-right checks, so users who fail those
        ' checks never see it.
        If Msg("해당 기록을 삭제하시겠습니까?", MessageBoxButtons.YesNo, 2, "") = DialogResult.No Then Exit Sub
        Dim SQL As String
        Dim mYmd As String = Format(dtiYmd.Value, "yyyyMMdd")
        Dim mTime As String = Format(dtiTime.Value, "HHmmss")
        Dim cTime As String
        If Trim(mTime) = "" Then
            mTime = Format(Date.Now, "HHmmss")
        End If
        cTime = Microsoft.VisualBasic.Left(mTime, 4)
        Dim sEtc4 As String
        sEtc4 = tJR.Jinchal
        If UCase(WSREC.Setup229) <> "Y" And WSREC.PassYn = True Then
            If Trim(tEq) <> "" Then
                sEtc4 = tEq
            End If
        End If
        If clsSign.Permission(CurrentUser, Neyong, mYmd, Public_Main.EMRSignAuto, Public_Main.EMRDocSignAuto) = False Then
            Exit Sub
        End If
        ' The True argument marks this certificate permission check as being for a delete.
        If clsCert.Permission(CurrentUser, True) = False Then Exit Sub

        Dim auto1 As String = Nothing
        Dim uID As String = ""
        Dim uTime As String = ""
        Dim progAuto As Double
        progAuto = progAutoSeek(ProgGubun, tJR.Saup, tJR.Weibgu, tJR.Chart, tJR.Yuhyung, sEtc4, mYmd, cTime, uTime, uID, auto1)
        ' CheckID(auto1, True) decides whether this user may remove the row that was found.
        If CheckID(auto1, True) = False Then Exit Sub
        ' A soft delete: the row stays in the table, flagged with prog_dc '1' and the time, sign
        ' and user of the delete.
        SQL = " UPDATE progressnote SET "
        SQL = SQL & " prog_dc = '1', "
        SQL = SQL & " prog_dcdate = DATE_FORMAT(now(),'%Y%m%d%H%i%s'), "
        SQL = SQL & " prog_dcsign = '" & SqlStr(Public_Main.EMRSignAuto, 0) & "', "
        SQL = SQL & " prog_dcuser = '" & SqlStr(CurrentUser.ID, 0) & "' "
        SQL = SQL & " WHERE prog_auto = " & progAuto & " "
        My_EXECUTE(DbConnection, SQL, WSREC.DBDir)
        Dim clsM As New clsComPublic
        clsM.SaveLog_ProgressNote("D", progAuto, CurrentUser.ID, Public_Main.EMRSignAuto)
        ' The certificate request is keyed by the row id, whereas mSave keys its request by the
        ' patient record fields.
        clsCert.RequestE(CurrentUser, SaveLogKind.간호관리기록D, WkSaveKind, New Cert.RequestKey(CLng(progAuto)), Nothing, Nothing)
        ' Clears the editor and reloads the list so the deleted row is no longer shown.
        txtProgress.Text = ""
        ListLoad(True, True)
    End Sub
    ''' <summary>
    ''' Loads clsKicho from cspKicho.dll by reflection and makes a late-bound call to Jung with the
    ''' trimmed text. Bare LF breaks are turned into CRLF first, and the code passed is "03" for
    ''' progress records and "04" otherwise.
    ''' </summary>
    Private Sub btnCode_Click(sender As Object, e As EventArgs) Handles btnCode.Click
        Dim txt As String = Replace(Trim(txtProgress.Text), vbLf, vbCrLf)
        Dim FN As Object = DllReflection("cspKicho.dll", "clsKicho")
        If ProgGubun = "A" Then
            FN.Jung(WSREC, DbConnection, Public_Main.mUsrR, "03", txt)
        Else
            FN.Jung(WSREC, DbConnection, Public_Main.mUsrR, "04", txt)
        End If
        FN = Nothing
    End Sub
#End Region
End Class
