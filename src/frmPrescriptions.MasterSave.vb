Imports cspModCommon
Imports cspModCommon.modCommon
Imports cspCalculateStructure

Partial Public Class frmPrescriptions
    Inherits System.Windows.Forms.UserControl

    ''' <summary>
    ''' Saves the jc rows (diagnosis and reference lines) for one visit. First it looks up the
    ''' visit's jr auto key. Outside 처방일괄입력 it deletes the visit's existing jc rows and rewrites
    ''' them from the form's text boxes. In 처방일괄입력 it saves one row per entry of _jyRecords through
    ''' frmConsultation.JcSave instead.
    ''' </summary>
    Public Sub JcSave(ByVal Jr As clsCalculateStructure.jrRecord, ByVal Ymd As String)

        Dim sql As String
        Dim dt As DataTable = New DataTable
        Dim jTable As String
        Dim i As Integer = 0
        Dim tempStr() As String
        Dim tempCode As String = ""
        Dim Yid As Double = 0

        ' The monthly table name is JCTABLE followed by the first six characters (yyyyMM) of Ymd,
        ' so each month's rows go to their own table.
        jTable = JCTABLE & Mid(Ymd, 1, 6)

        ' Yid is the jr row's auto key for this visit. It is written as jc_jrauto on every row
        ' inserted below and is also used as a filter in some cases.
        Yid = jrAutoSeek(DBNAME, JRTABLE & Mid(Ymd, 1, 6), Jr.Saup, Jr.Weibgu, Jr.Chart, Jr.Yuhyung, Jr.Jinchal, Ymd, "", "", "", "", "", "", Jr.bohunGubun, "", "", Nothing, Nothing)

        If PGNAME <> "처방일괄입력" Then

            ' 처방전에 사용된 진단전체를 삭제 후 처리
            sql = ""
            sql = sql & ControlChars.Lf & "SELECT jc_chgubun, jc_chamgo "
            sql = sql & ControlChars.Lf & "FROM " & jTable & " "
            sql = sql & ControlChars.Lf & "WHERE jc_saup = '" & Trim(Jr.Saup) & "'  "
            sql = sql & ControlChars.Lf & "  AND jc_weibgu  = '" & Trim(Jr.Weibgu) & "' "
            sql = sql & ControlChars.Lf & "  AND jc_chart = '" & Trim(Jr.Chart) & "' "
            sql = sql & ControlChars.Lf & "  AND jc_yuhyung = '" & Trim(Jr.Yuhyung) & "' "
            ' The jinchal filter is added only when the business's kSetup10 is "M" or its kSetup28
            ' is "Y". The DELETE below repeats the same condition so that it targets the same set
            ' of rows.
            If UCase(Trim(PatientSetupRecords(Jr.Saup).kSetup10)) = "M" Or UCase(Trim(PatientSetupRecords(Jr.Saup).kSetup28)) = "Y" Then
                sql = sql & ControlChars.Lf & "  AND jc_jinchal = '" & Trim(Jr.Jinchal) & "' "
            End If
            sql = sql & ControlChars.Lf & "  AND jc_ymd = '" & Trim(Ymd) & "' "
            ' The jrauto filter applies only when Weibgu is "2", both Setup122 and Setup189 are
            ' "Y", and Yuhyung is "04" or "05". In every other case all matching visit rows are
            ' selected, regardless of which jr row they belong to.
            If Trim(Jr.Weibgu) = "2" And UCase(WSREC.Setup122) = "Y" And UCase(WSREC.Setup189) = "Y" And (Trim(Jr.Yuhyung) = "04" Or Trim(Jr.Yuhyung) = "05") Then
                sql = sql & ControlChars.Lf & "  AND jc_jrauto = " & Yid & " "
            End If
            sql = sql & ControlChars.Lf & "ORDER BY jc_chgubun DESC "

            ' The result is used only to decide whether a DELETE is needed; none of its columns
            ' are read.
            dt = My_SELECT(DbConnection, sql, DBNAME & Jr.Saup)

            If dt.Rows.Count > 0 Then
                sql = ""
                sql = sql & ControlChars.Lf & "DELETE FROM " & jTable & " "
                sql = sql & ControlChars.Lf & "WHERE jc_saup = '" & Jr.Saup & "' "
                sql = sql & ControlChars.Lf & "  AND jc_weibgu = '" & Jr.Weibgu & "' "
                sql = sql & ControlChars.Lf & "  AND jc_chart = '" & Jr.Chart & "' "
                sql = sql & ControlChars.Lf & "  AND jc_yuhyung= '" & Jr.Yuhyung & "'   "
                If UCase(Trim(PatientSetupRecords(Jr.Saup).kSetup10)) = "M" Or UCase(Trim(PatientSetupRecords(Jr.Saup).kSetup28)) = "Y" Then
                    sql = sql & ControlChars.Lf & "  AND jc_jinchal = '" & Trim(Jr.Jinchal) & "' "
                End If
                sql = sql & ControlChars.Lf & "  AND jc_ymd = '" & Trim(Ymd) & "' "
                If Trim(Jr.Weibgu) = "2" And UCase(WSREC.Setup122) = "Y" And UCase(WSREC.Setup189) = "Y" And (Trim(Jr.Yuhyung) = "04" Or Trim(Jr.Yuhyung) = "05") Then
                    sql = sql & ControlChars.Lf & "  AND jc_jrauto = " & Yid & " "
                End If
                My_EXECUTE(DbConnection, sql, DBNAME & Jr.Saup)
            End If

            ' i is the running jc_dup number. It continues across the diagnosis rows and the joje
            ' rows, and its last value is passed to ChamgoAdd.
            i = 0

            ' Diagnosis lines come from txt_Jungsang only when the program is not 병동등록 and Setup60
            ' is "Y". In 병동등록 with Setup60 "Y", control reaches the ElseIf, and because "Y"
            ' differs from "J", JungsangSave runs instead.
            If PGNAME <> "병동등록" AndAlso UCase(Trim(WSREC.Setup60)) = "Y" Then
                '주상병을 찾아서 처리 부분
                If Trim(Public_Main.txt_Jungsang.Text) <> "" Then
                    ReDim Preserve tempStr(0)
                    ' TextReturn yields one entry per line. Blank lines are skipped and do not
                    ' consume a dup number, so the lines "A", "", "B" produce dup 1 and 2.
                    tempStr = TextReturn(Public_Main.txt_Jungsang)
                    For a As Integer = 0 To UBound(tempStr)
                        If Trim(tempStr(a)) <> "" Then
                            tempCode = GetStr(RTrim(tempStr(a)), 0)
                            i = i + 1
                            sql = ""
                            ' REPLACE INTO overwrites any existing row that has the same key
                            ' instead of failing. Diagnosis rows use jc_chgubun '3'.
                            sql = sql & ControlChars.Lf & "REPLACE INTO " & jTable & " "
                            sql = sql & ControlChars.Lf & "       ( jc_jrauto, jc_saup, jc_weibgu, jc_chart, jc_yuhyung, jc_jinchal, jc_dd, jc_ymd, jc_dup, jc_chgubun, jc_spgubun, jc_spcode"
                            sql = sql & ControlChars.Lf & "       , jc_yscode, jc_jydup, jc_chamgo,jc_username, jc_indate ) "
                            sql = sql & ControlChars.Lf & " VALUES "
                            sql = sql & ControlChars.Lf & "       ( " & Yid & ", '" & Jr.Saup & "', '" & Jr.Weibgu & "', '" & Jr.Chart & "', '" & Jr.Yuhyung & "', '" & Jr.Jinchal & "'"
                            sql = sql & ControlChars.Lf & "       , '" & Jr.Dd & "', '" & Jr.Ymd & "', " & i & ", '3', '', '', '', 0, '" & tempCode & "'  ,'" & _currentUser.ID & "'"
                            sql = sql & ControlChars.Lf & "       , DATE_FORMAT(now(),'%Y%m%d%H%i%s') ) "
                            My_EXECUTE(DbConnection, sql, DBNAME & Jr.Saup)
                        End If
                    Next
                End If

            ElseIf UCase(Trim(WSREC.Setup60)) <> "J" Then
                ' This branch is reached whenever the If above fails and Setup60 is anything other
                ' than "J". The current counter i is handed to JungsangSave.
                JungsangSave(Yid, Ymd, i)
            End If

            'chamgo 처리
            If Hanbang = False Then '양방 처리
                ' Joje lines are written only for non-Hanbang visits, as jc_chgubun '2' rows.
                ' Their dup numbers continue after the diagnosis rows: two diagnosis lines
                ' followed by three joje lines give dup 3, 4 and 5.
                If Trim(Public_Main.txt_Joje.Text) <> "" Then
                    ReDim Preserve tempStr(0)
                    tempStr = TextReturn(Public_Main.txt_Joje)
                    For b As Integer = 0 To UBound(tempStr)
                        If Trim(tempStr(b)) <> "" Then
                            i = i + 1

                            tempCode = GetStr(RTrim(tempStr(b)), 0)
                            sql = ""
                            sql = sql & ControlChars.Lf & "REPLACE INTO " & jTable & " "
                            sql = sql & ControlChars.Lf & "    ( jc_jrauto, jc_saup, jc_weibgu, jc_chart, jc_yuhyung, jc_jinchal, jc_dd, jc_ymd, jc_dup, jc_chgubun, jc_spgubun, jc_spcode, jc_yscode, jc_jydup, jc_chamgo, "
                            sql = sql & ControlChars.Lf & "    jc_username, jc_indate ) "
                            sql = sql & ControlChars.Lf & " VALUES ( "
                            sql = sql & ControlChars.Lf & " " & Yid & ", '" & Jr.Saup & "', '" & Jr.Weibgu & "', '" & Jr.Chart & "', '" & Jr.Yuhyung & "', '" & Jr.Jinchal & "', '" & Jr.Dd & "', '" & Jr.Ymd & "', "
                            sql = sql & ControlChars.Lf & " " & i & ", '2', '', '', '', 0, '" & tempCode & "', '" & _currentUser.ID & "', DATE_FORMAT(now(),'%Y%m%d%H%i%s') ) "
                            My_EXECUTE(DbConnection, sql, DBNAME & Jr.Saup)

                        End If
                    Next
                End If

            End If


            ' Receives the last dup number used, which is 0 if no line was written.
            Public_Main.frmChamgo.ChamgoAdd(i)

        Else
            Dim Inp As clsCalculateStructure.jrRecord = Jr
            Dim buntong As String
            Dim Ex As clsCalculateStructure.jyRecord
            Dim JcMaxDup As Integer
            ' The loop starts at index 1, so _jyRecords(0) is never saved. Entries with an empty
            ' spCode or spMyung are skipped.
            For a As Integer = 1 To UBound(_jyRecords)

                Ex = _jyRecords(a)
                If Ex.spCode = "" Then Continue For
                If Ex.spMyung = "" Then Continue For
                ' buntong is 2 when spCode starts with "J" or "j", and 1 otherwise. For example,
                ' "j10" gives 2.
                buntong = If(Strings.Left(Ex.spCode, 1)?.ToUpper = "J", 2, 1)
                Inp.Auto = Yid

                ' The maximum dup is fetched inside the loop, once for each record saved.
                JcMaxDup = frmConsultation.GetJcMaxDup(jTable, Inp, Hanbang)
                frmConsultation.JcSave(jTable, Inp, buntong, Ex.spCode, Ex.ysCode, Ex.mIlto, Ex.spMyung, _currentUser.ID, JcMaxDup, Hanbang, "0")
            Next

        End If

    End Sub

    ''' <summary>
    ''' Updates the patient's wj master row. It writes jinchal and kwamok from Jr, optionally writes
    ''' the special-note text and mansung, moves the last-visit date forward, and logs a note
    ''' change.
    ''' </summary>
    Private Sub MasterSave(ByVal Jr As clsCalculateStructure.jrRecord, ByVal wjChamgoIndex As Integer)

        Dim tempChamgo As String = "", tempChamgo2 As String = ""
        Dim dt As DataTable
        Dim sql2 As String

        ' Reading the form controls is wrapped in Try. If it fails, tempChamgo stays "" and
        ' OrderData.Mansung keeps its previous value.
        If PGNAME <> "병동등록" And PGNAME <> "처방일괄입력" Then
            Try
                tempChamgo = Trim(Public_Main.txt_Special.Text)
                tempChamgo2 = Trim(Public_Main.txt_Special.Rtf)
                OrderData.Mansung = Public_Main.com_Mansung.SelectedValue
            Catch ex As Exception
            End Try
        End If

        With OrderData
            .Jinchal = Jr.Jinchal
            .Kwamok = Jr.Kwamok
        End With

        sql2 = "SELECT wj_chart, wj_chamgo"
        sql2 = sql2 & ControlChars.Lf & "FROM wj "
        sql2 = sql2 & ControlChars.Lf & "WHERE wj_chart = '" & Jr.Chart & "' "
        dt = My_SELECT(DbConnection, sql2, WSREC.DBDir)
        ' When the chart has no wj row, the method exits before any update or log is done.
        If dt.Rows.Count = 0 Then
            dt = Nothing
            Exit Sub
        End If

        ' The stored note is read before the UPDATE overwrites it, so the change check below
        ' compares the old value with the new text.
        OrderData.Chamgo = Trim(CStr(dt.Rows(0)("wj_chamgo") & ""))
        dt = Nothing

        ' A change is flagged only when wjChamgoIndex is 1 and the trimmed texts differ.
        Dim ChamgoChangeChk As Boolean = wjChamgoIndex = 1 AndAlso Trim(tempChamgo) <> Trim(OrderData.Chamgo)

        sql2 = "UPDATE wj SET "
        sql2 = sql2 & ControlChars.Lf & " wj_jinchal = '" & OrderData.Jinchal & "'"
        sql2 = sql2 & ControlChars.Lf & " ,wj_kwamok = '" & OrderData.Kwamok & "' "
        ' The note and RTF are written only when wjChamgoIndex is 1, while mansung is written in
        ' every program other than these two.
        If PGNAME <> "병동등록" And PGNAME <> "처방일괄입력" Then
            If wjChamgoIndex = 1 Then
                sql2 = sql2 & ControlChars.Lf & " ,wj_chamgo = '" & GetStr(tempChamgo, 0) & "' "
                sql2 = sql2 & ControlChars.Lf & " ,wj_rtf = '" & SqlStr(tempChamgo2, 0) & "' "
            End If
            sql2 = sql2 & ControlChars.Lf & " ,wj_mansung = '" & OrderData.Mansung & "' "
        End If
        sql2 = sql2 & ControlChars.Lf & " WHERE wj_chart = '" & Jr.Chart & "' "
        My_EXECUTE(DbConnection, sql2, WSREC.DBDir)


        ' The condition wj_lymd < Ymd means the last-visit date only moves forward. Saving an
        ' earlier visit leaves a later stored date in place. The comparison is correct for
        ' yyyyMMdd text.
        sql2 = "UPDATE wj SET "
        sql2 = sql2 & ControlChars.Lf & " wj_lymd = '" & Jr.Ymd & "' "
        sql2 = sql2 & ControlChars.Lf & " WHERE wj_chart = '" & Jr.Chart & "' "
        sql2 = sql2 & ControlChars.Lf & " AND wj_lymd < '" & Jr.Ymd & "' "
        My_EXECUTE(DbConnection, sql2, WSREC.DBDir)

        ' The log entry is written only after both UPDATE statements have run.
        If ChamgoChangeChk Then
            WjData.SaveLog(SaveLogKind.WJCHAMGO_SAVE, _currentUser.ID, PGNAME, $"AND wj_chart = '{Jr.Chart}'")
        End If

    End Sub

    ''' <summary>
    ''' Works out how many days (rIlsu) the history should cover from the order lines and the setup
    ''' limits. It then inserts one history entry per day, each inside its own Transaction call, and
    ''' finishes with HisSkSave and the date checks.
    ''' </summary>
    Public Sub HistorySave(ByVal Jr As clsCalculateStructure.jrRecord,
        ByVal JY() As clsCalculateStructure.jyRecord, ByVal JS() As clsCalculateStructure.jsRecord,
        ByVal tUsrR As cspVarSetup.clsVarSetup.userRecord,
        ByVal Ymd As String, ByVal rIlsu As Integer)

        Dim dtGetStr As String
        Dim dateStr As String = ""

        dtGetStr = Ymd
        Dim ChkChongto As Integer = 0

        dateStr = ""

        ' A single DDSave instance is built here and reused for every insert and check below.
        Dim HisSk = New DDSave(tUsrR, Jr, JS, _itemRecord, Hanbang)

        If CanDataUpdate Then
            ChkChongto = 0
            ' The history inserts are skipped only when EmrInsuranceCode is 2 and Weibgu is not
            ' "2".
            If EmrInsuranceCode <> 2 Or (EmrInsuranceCode = 2 And Trim(Jr.Weibgu) = "2") Then

                For i As Integer = 0 To UBound(JY, 1)
                    If Trim(Jr.Weibgu) = "1" Then
                        ' For Weibgu "1" with WeekChurbang starting with "Y" and a date at or
                        ' after the fixed bound, rIlsu rises to the largest Chongto among lines
                        ' that have a Wecode.
                        If UCase(Mid(WSREC.WeekChurbang, 1, 1)) = "Y" And "19950101" <= Trim(dtGetStr) Then
                            If rIlsu < JY(i).Chongto Then
                                If Trim(JY(i).Wecode) <> "" Then
                                    rIlsu = JY(i).Chongto
                                End If
                            End If
                        End If
                        ' ChkChongto starts at 0 and only takes smaller values, so it ends as the
                        ' most negative Chongto, or 0 if no Chongto is negative.
                        If ChkChongto > JY(i).Chongto Then
                            ChkChongto = JY(i).Chongto
                        End If
                    Else
                        ' For other Weibgu values, only lines for which 외래반복설정 returns True can
                        ' raise rIlsu.
                        If 외래반복설정(JY(i)) Then
                            If rIlsu < JY(i).Chongto Then
                                rIlsu = JY(i).Chongto
                            End If
                        End If
                    End If

                    ' Any Weibgu "1" line with hCode "03" and mCode "22" marks the order as 퇴원약,
                    ' which later forces rIlsu to 1.
                    If Trim(Jr.Weibgu) = "1" And Trim(JY(i).hCode) = "03" And Trim(JY(i).mCode) = "22" Then
                        dateStr = "퇴원약"
                    End If
                Next

                If Trim(Jr.Weibgu) = "1" Then
                    ' The cap is the numeric Setup103 and then 31. With Setup103 "5", an rIlsu of
                    ' 10 becomes 5. With Setup103 "40", an rIlsu of 35 becomes 31. A non-numeric
                    ' Setup103 caps rIlsu at 7.
                    If IsNumeric(WSREC.Setup103) Then
                        If rIlsu > CInt(WSREC.Setup103) Then
                            rIlsu = CInt(WSREC.Setup103)
                        End If
                        If rIlsu > 31 Then
                            rIlsu = 31
                        End If
                    Else
                        If rIlsu > 7 Then
                            rIlsu = 7
                        End If
                    End If

                    If Trim(dateStr) = "퇴원약" Then
                        rIlsu = 1
                    End If

                Else
                    ' This applies the same capping as above, but uses Setup116 for Weibgu other
                    ' than "1".
                    If IsNumeric(WSREC.Setup116) Then
                        If rIlsu > CInt(WSREC.Setup116) Then
                            rIlsu = CInt(WSREC.Setup116)
                        End If
                        If rIlsu > 31 Then
                            rIlsu = 31
                        End If
                    Else
                        If rIlsu > 7 Then
                            rIlsu = 7
                        End If
                    End If
                End If

                ' An rIlsu of 0 becomes 1. A negative value is left as it is and falls into the
                ' single-insert branch below.
                If rIlsu = 0 Then
                    rIlsu = 1
                End If

                ' Values below 2 produce one history entry, dated Ymd.
                If rIlsu < 2 Then
                    Transaction(DbConnection, Sub()
                                                  HisSk.HistoryInsert(dtGetStr)
                                              End Sub, True)

                Else
                    ' Starting one day before Ymd makes the first increment land on Ymd itself.
                    ' For example, rIlsu 3 gives Ymd, Ymd+1 and Ymd+2, with a separate Transaction
                    ' call for each day.
                    dateStr = Format(DateAdd("d", -1, Dtrim(dtGetStr)), "yyyyMMdd")

                    For i As Integer = 1 To rIlsu
                        dateStr = Format(DateAdd("d", 1, Dtrim(dateStr)), "yyyyMMdd")
                        Transaction(DbConnection, Sub() HisSk.HistoryInsert(dateStr), True)
                    Next
                End If
            End If
        End If

        ' The empty Then branch skips HisSkSave for 처방일괄입력, and for program names ending in 처방등록
        ' when JungmyungPrt is "Y". This check runs whether or not CanDataUpdate is set.
        If PGNAME = "처방일괄입력" Or (Strings.Right(PGNAME, 4) = "처방등록" And UCase(WSREC.JungmyungPrt) = "Y") Then

        Else
            HisSk.HisSkSave(dtGetStr)
        End If

        If CanDataUpdate Then
            HisSk.HistoryDateExist(dtGetStr, Jr.Chojae)

            ' This runs only when some line's Chongto was -2 or lower; a minimum of -1 does not
            ' trigger it.
            If ChkChongto < -1 Then '처방변경시 투약기간 변경에 의해서 복용량 변경시
                HisSk.MinusHistoryDateCheck(dtGetStr, ChkChongto)
            End If
        End If

    End Sub

End Class
