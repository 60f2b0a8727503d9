' Handles save-time checks and record updates for the prescription screen. It compares the
' medication days entered on the "진료내역" sheet with the days on the prescription and builds
' per-gyobu day arrays. It also validates patient type and inpatient state before a save, writes
' nurse notes for flagged ward orders, and stores EMR history. After rows are written, it
' refreshes flag columns of the jr table. The JrSave overloads fill in default arguments and pass
' everything to the overload that takes a JrSaveDto.
Option Strict Off
Option Explicit On

Imports cspCalculateStructure
Imports cspModCommon
Imports cspModCommon.modCommon
Imports MySql.Data.MySqlClient

Partial Public Class frmPrescriptions
	Inherits System.Windows.Forms.UserControl
    Implements IByEntrySettingsObserver
    Implements IHCheop

    '2019-01-23 : 처방전과 입력된 처방정보의 투약일수가 상이할때 해당내용을 수정 또는 적용할수 있는 기능
    Private Function GetMaxGyobuIlsuDictInPres() As Dictionary(Of Integer, Integer)
        ' Maps each gyobu value to the largest Chongto found on a qualifying row. For example,
        ' rows (gyobu 1, 3 days) and (gyobu 1, 7 days) give {1: 7}. If no row qualifies, the map
        ' is empty.
        Dim dict As New Dictionary(Of Integer, Integer)

        With PrescriptionSpread.Sheets("진료내역")
            Dim jyMaxRow As Integer = .GetLastNonEmptyRow(FarPoint.Win.Spread.NonEmptyItemFlag.Data)

            For nRow As Integer = 0 To jyMaxRow
                Dim jys(0) As clsCalculateStructure.jyRecord

                ' YsRead fills a one-element array from sheet row nRow, using the current record's
                ' date.
                YsRead(jys, -1, nRow, CurrentRecord.Ymd, False)

                Dim jy As clsCalculateStructure.jyRecord = jys(0)

                If IsCherbang(jy) AndAlso jy.Gyobu > 0 Then
                    Select Case jy.Gu
                        ' Only rows whose Gu is empty, "0" or "3" count toward the maximum. Rows
                        ' with any other Gu are ignored.
                        Case "", "0", "3"
                            Dim value As Integer

                            ' A key that is already present is only raised, never lowered, so the
                            ' order of rows does not matter.
                            If dict.TryGetValue(jy.Gyobu, value) Then
                                If value < jy.Chongto Then dict.Item(jy.Gyobu) = jy.Chongto
                            Else
                                dict.Add(jy.Gyobu, jy.Chongto)
                            End If
                            Exit Select
                    End Select
                End If
            Next
        End With

        Return dict
    End Function

    Private Function GetChangeGyobuIlsuDict() As Dictionary(Of Integer, Integer)
        ' Shows a prompt only when some entered maximum is shorter than Public_Main.CherbangIlsu
        ' for that gyobu. The first such key ends the loop whichever button is pressed. Yes
        ' returns the whole map, including keys that matched. No, or no shorter key at all,
        ' returns Nothing.
        Dim inputGyobuIlsuDict As Dictionary(Of Integer, Integer) = GetMaxGyobuIlsuDictInPres()

        For Each item In inputGyobuIlsuDict
            ' Because Option Strict is Off, this value is an Object and the comparison below is
            ' resolved at run time.
            Dim gyobuIlsu As Object = Public_Main.CherbangIlsu(item.Key)
            If item.Value < gyobuIlsu Then
                Dim RtnVal = Msg("처방전의 투약일수와 실제 처방의 투약일수가 다릅니다." & vbCrLf & vbCrLf &
                                 "실제 처방의 투약일수로 적용하시겠습니까?", MessageBoxButtons.YesNo, 1, "")
                If RtnVal = DialogResult.Yes Then
                    Return inputGyobuIlsuDict
                Else
                    Return Nothing
                End If
            End If
        Next

        Return Nothing
    End Function

    Private Function IsCherbang(jy As clsCalculateStructure.jyRecord) As Boolean
        ' And/Or do not short-circuit, so every field is read. Yakgu is compared as a string: "3"
        ' passes, but "10" fails because "1" sorts before "2". In VB, a Nothing Wecode equals "".
        Return (jy.hCode = "03" Or jy.hCode = "04") And
                jy.Wecode = "" And
                jy.Yakgu > "2" And
                jy.Gyobu > 0
    End Function

    ''' <summary>
    ''' Replaces kbArr completely, with no Preserve. Slot 0 is left at its default and entries start
    ''' at index 1. For example, {1: 7, 2: 5} gives kbArr(1) = (1, 7, gigan) and kbArr(2) = (2, 5,
    ''' gigan). A Nothing map leaves kbArr untouched, so the caller keeps its existing array.
    ''' </summary>
    Private Sub SetGyobu(ByRef kbArr() As clsCalculateStructure.kbRecord, gyobuIlsuDict As Dictionary(Of Integer, Integer), gigan As Integer)
        Dim nB As Integer

        If gyobuIlsuDict IsNot Nothing Then
            ReDim kbArr(0 To gyobuIlsuDict.Count)
            nB = 0

            For Each item In gyobuIlsuDict
                nB = nB + 1
                kbArr(nB).Gyobu = item.Key
                kbArr(nB).Chongto = item.Value
                kbArr(nB).Gigan = gigan
            Next
        End If
    End Sub

    ''' <summary>
    ''' Merges one row into kbArr, which must already be allocated, because UBound throws on
    ''' Nothing. Slot 0 is skipped, matching the layout built by the other SetGyobu.
    ''' </summary>
    Private Sub SetGyobu(ByRef kbArr() As clsCalculateStructure.kbRecord, jy As clsCalculateStructure.jyRecord, gigan As Integer)
        Dim nB As Integer = UBound(kbArr)
        Dim bFind As Boolean = False

        For nG As Integer = 1 To nB
            If kbArr(nG).Gyobu = jy.Gyobu Then
                If kbArr(nG).Chongto < jy.Chongto And (jy.Gu = "" Or jy.Gu = "0" Or
                        jy.Gu = "3") Then kbArr(nG).Chongto = jy.Chongto
                bFind = True
                Exit For
            End If
        Next nG
        If Not bFind Then
            ' A new gyobu is appended. Its days start from the prescription's day count and are
            ' raised to the row's Chongto only when Gu is "", "0" or "3".
            nB = nB + 1
            ReDim Preserve kbArr(0 To nB)
            kbArr(nB).Gyobu = jy.Gyobu
            kbArr(nB).Gigan = gigan

            Try
                kbArr(nB).Chongto = Public_Main.CherbangIlsu(kbArr(nB).Gyobu)
                If kbArr(nB).Chongto < jy.Chongto And (jy.Gu = "" Or jy.Gu = "0" Or
                    jy.Gu = "3") Then kbArr(nB).Chongto = jy.Chongto
            Catch ex As Exception
                ' If the day lookup throws, the row's own Chongto is used whatever its Gu.
                kbArr(nB).Chongto = jy.Chongto
            End Try
        End If
    End Sub

    '20220509 외래 유형 체크 추가
    Private Function YuhyungExists() As Boolean
        ' Looks for a type row for this chart whose bh_yuhyung matches the current type and whose
        ' bh_chymd is on or before the visit date. Both values are escaped, and Nothing becomes
        ' "".
        Dim bhR = cspModCommon.BhData.GetList(CurrentRecord.Chart, "1", String.Format("AND bh_yuhyung = '{0}' AND bh_chymd <= '{1}'", MySqlHelper.EscapeString(If(CurrentRecord.Yuhyung, "")), MySqlHelper.EscapeString(If(CurrentRecord.Ymd, ""))))

        If bhR.Count() <= 0 Then
            Msg("환자의 유형이 존재하지 않습니다.!! 다시 조회 후 진행하세요.!!", MessageBoxButtons.OK, 1, "")
        End If

        ' CBool turns a count of 0 into False and any other count into True.
        Return CBool(bhR.Count())
    End Function

    Private Function ValidWereToIbwon(jr As clsCalculateStructure.jrRecord, wereToIbwon As Boolean) As Boolean
        ' Checked only when converting to inpatient and the record already has an auto key. A new
        ' record, with Auto 0, always passes.
        If wereToIbwon AndAlso jr.Auto > 0 Then
            ' The table name is JRTABLE followed by the first six characters of Ymd, the year and
            ' month. A lookup result of 0 blocks the save with the message below.
            If modDataSeek.jrAutoSeek(DBNAME, String.Format("{0}{1}", JRTABLE, Strings.Left(jr.Ymd, 6)),
                    jr.Saup, "2", jr.Chart, jr.Yuhyung, jr.Jinchal, jr.Ymd,
                    "", "", "", "", "", "", "", "", "", Nothing, Nothing) = 0 Then

                Msg("해당 일자는 이미 입원으로 저장되어있습니다.!!" & vbCrLf & "확인후 입원으로 저장하세요.!!", MessageBoxButtons.OK, 1, "")
                Return False
            End If
        End If

        Return True
    End Function

    Public Function MaxChongToChk(maxChongTo As Integer, Ymd As String) As String
        Dim ymd_chk As String

        ' Both dates are formatted as fixed-width yyyyMMdd strings, so comparing them as strings
        ' gives date order.
        Dim dn As Date = Date.Now
        dn = dn.AddDays(31)

        ymd_chk = dn.ToString("yyyyMMdd")

        ' ParseExact throws if Ymd is not exactly eight digits in yyyyMMdd form.
        Dim ymd_dt As Date = Date.ParseExact(Ymd, "yyyyMMdd", Nothing)
        dn = ymd_dt.AddDays(maxChongTo)

        ' Returns "1" only when Ymd plus maxChongTo falls after today plus 31 days. With Ymd set
        ' to today, 32 days gives "1", while 31 gives "0" because equal strings are not greater.
        MaxChongToChk = If(dn.ToString("yyyyMMdd") > ymd_chk, "1", "0")
    End Function

    Public Overloads Function JrSave(ByRef durClient As HiraDur.IHIRAClient,
                            ByRef durPres As HiraDur.IHIRAPrescription,
                            ByRef durRltSet As HiraDur.IHIRAResultSet,
                            ByRef Jr As clsCalculateStructure.jrRecord,
                            Js() As clsCalculateStructure.jsRecord,
                            Ymd As String,
                            Jinchal As String,
                            Pulv As String,
                            Optional saveGubun As Integer = 0,
                            Optional DaegiYn As Boolean = False,
                            Optional nSheet As Integer = 0) As Boolean
        ' Fills in wjChamgoIndex = 1 and jrNotUpate = False.
        Return JrSave(durClient, durPres, durRltSet, Jr, Js, Ymd, Jinchal, Pulv, saveGubun, DaegiYn, nSheet, 1, False)
    End Function

    Public Overloads Function JrSave(ByRef durClient As HiraDur.IHIRAClient,
                            ByRef durPres As HiraDur.IHIRAPrescription,
                            ByRef durRltSet As HiraDur.IHIRAResultSet,
                            ByRef Jr As clsCalculateStructure.jrRecord,
                            Js() As clsCalculateStructure.jsRecord,
                            Ymd As String,
                            Jinchal As String,
                            Pulv As String,
                            saveGubun As Integer,
                            DaegiYn As Boolean,
                            nSheet As Integer,
                            wjChamgoIndex As Integer) As Boolean
        ' Keeps the caller's wjChamgoIndex and sets jrNotUpate to False.
        Return JrSave(durClient, durPres, durRltSet, Jr, Js, Ymd, Jinchal, Pulv, saveGubun, DaegiYn, nSheet, wjChamgoIndex, False)
    End Function

    Public Overloads Function JrSave(ByRef durClient As HiraDur.IHIRAClient,
                            ByRef durPres As HiraDur.IHIRAPrescription,
                            ByRef durRltSet As HiraDur.IHIRAResultSet,
                            ByRef Jr As clsCalculateStructure.jrRecord,
                            Js() As clsCalculateStructure.jsRecord,
                            Ymd As String,
                            Jinchal As String,
                            Pulv As String,
                            saveGubun As Integer,
                            DaegiYn As Boolean,
                            nSheet As Integer,
                            wjChamgoIndex As Integer,
                            jrNotUpate As Boolean) As Boolean
        ' Packs the loose arguments into a JrSaveDto. The DUR objects and Jr are still passed
        ' ByRef so the callee can replace them.
        Return JrSave(durClient, durPres, durRltSet, Jr,
                      New JrSaveDto() With {
                            .Js = Js,
                            .Ymd = Ymd,
                            .Jinchal = Jinchal,
                            .Pulv = Pulv,
                            .SaveGubun = saveGubun,
                            .DaegiYn = DaegiYn,
                            .NSheet = nSheet,
                            .WjChamgoIndex = wjChamgoIndex,
                            .JrNotUpate = jrNotUpate
                        }
        )
    End Function

    Private Sub InputNs()
        ' Runs only for records with Weibgu "1" on the ward screen. Elsewhere, inputNs flags are
        ' ignored.
        If CurrentRecord.Weibgu = "1" AndAlso PGNAME = "병동등록" Then
            Dim jys = GetAllJys(Function(x) x.inputNs)
            If jys.Count = 0 Then Exit Sub 'inputNs 체크인 내역이 없을시 sub 탈출

            For Each jyR In jys
                Dim yongbupText As String = If(jyR.Yongbup = "", "", "/" & jyR.Yongbup)
                ' For example, Myung "A" with Ilto 1, Haesu 3, Chongto 5 and no Yongbup gives "A
                ' 1/3/5". A Yongbup adds "/" and its text.
                Dim outText As String = $"{jyR.Myung} {jyR.Ilto}/{jyR.Haesu}/{jyR.Chongto}{yongbupText}"

                ' Each flagged order becomes its own nurse note, stamped with the current time as
                ' HHmm.
                Call frmNurseRecords.nsSave_inTime(_currentUser, modEMRWardRecord.EMRSIGN, EMRSignAuto, CurrentRecord.Saup, CurrentRecord.Chart, CurrentRecord.Yuhyung, CurrentRecord.Jinchal, CurrentRecord.Suname, CurrentRecord.Sex, CurrentRecord.Age, CurrentRecord.Ymd, $"{Now:HHmm}", _itemRecord.FIbymd, _itemRecord.Bscode, _currentUser.Name, _currentUser.ID, outText, "", "", "ns")
            Next
        End If
    End Sub

    Private Sub UpdateDcAnotherJinchalInJr(jr As clsCalculateStructure.jrRecord, jrTbl As String)
        ' Applies only to branches where IsOneJinchal is true. Elsewhere, other jinchal records
        ' are left as they are.
        If IsOneJinchal(jr.Saup) = False Then Return

        Dim jins As List(Of Long) = Nothing
        Dim jrtbl1 As String = DBNAME & jr.Saup
        ' jrtbl1 is the database name for the branch. Nothing is updated unless matching autos are
        ' found.
        If JrRepository.TryGetAutosAnotherJinchal(jrtbl1, jrTbl, jr, jins) Then
            JrRepository.UpdateToDc(_currentUser, EMRSignAuto, jrtbl1, jrTbl, jins)
        End If
    End Sub

    Friend Function 외래반복설정(jyR As clsCalculateStructure.jyRecord) As Boolean
        Dim strTemp As String = UCase(WSREC.Setup115)

        ' The "A" branch returns True for every hCode except "03". "Y" accepts only "06", and any
        ' other setting returns False.
        Select Case UCase(WSREC.Setup115)
            Case "Y"
                Return jyR.hCode = "06"
            Case "A"
                Return jyR.hCode <> "03" OrElse jyR.hCode = "04"
            Case Else
                Return False
        End Select
    End Function

    Public Sub AllHistorySave()
        ' Does nothing unless EMR certification is enabled and at least one record was saved.
        ' Otherwise it writes one 진료기록 history per saved record.
        If BaseListR.EMR인증.사용 = False OrElse listJr_saved.Count <= 0 Then Return

        For Each item In listJr_saved
            Dim controller As New HistoryController(HistoryController.HistoryKind.진료기록, _currentUser.ID, EMRSignAuto, item.Saup, item.Chart, item.Weibgu, item.Ymd, item.Yuhyung, item.Jinchal, Hanbang)
            controller.Save()
        Next
    End Sub

    Private Sub JrUpdate_Addorder(ByVal jrTbl As String, ByVal jyTbl As String, Saup As String, jrAuto As Double)
        Dim sqlstr As String = ""

        sqlstr = vbCrLf & "UPDATE " & jrTbl & " SET " & vbCrLf
        ' In MySQL, EXISTS yields 1 or 0, so jr_gyobu becomes 1 only when a linked jy row on the
        ' same chart, date and weibgu has etc15 '1', Gu other than 'M', and is not DC'd.
        sqlstr = sqlstr & " jr_gyobu = EXISTS(" & vbCrLf _
               & "    SELECT 1 FROM " & jyTbl & vbCrLf _
               & "    WHERE jy_jrauto = jr_auto" & vbCrLf _
               & "    AND jy_chart = jr_chart" & vbCrLf _
               & "    AND jy_ymd = jr_ymd" & vbCrLf _
               & "    AND jy_weibgu = jr_weibgu" & vbCrLf _
               & "    AND jy_etc15 = '1'" & vbCrLf _
               & "    AND jy_gu <> 'M'" & vbCrLf _
               & "    AND jy_dc <> '1') "
        sqlstr = sqlstr & " " & vbCrLf _
               & "WHERE jr_auto = " & jrAuto & " "

        ' Saup selects the target database, DBNAME followed by the branch code.
        My_EXECUTE(DbConnection, sqlstr, DBNAME & Saup)
    End Sub

    Private Sub JrDCUpdate_Etc(jrsR As modDataSeek.jinryoRecords)
        Dim jrTbl As String = jrsR.jrTbl
        Dim jr As clsCalculateStructure.jrRecord = jrsR.jrR

        Dim jrDCPickuped As String = ActingRecordChecker.jrDCPickupedSeek(Hanbang, DBNAME & jr.Saup, jr.Auto, jr.Ymd)

        ' jr_etc29 is written only when a pickup value is found. An empty result leaves the column
        ' unchanged.
        If jrDCPickuped <> "" Then
            Dim sqlstr As String = vbCrLf & "UPDATE " & jrTbl & " SET jr_etc29 = '" & MySqlHelper.EscapeString(jrDCPickuped) & "'" & vbCrLf _
                                 & "WHERE jr_auto = " & jr.Auto & " "

            My_EXECUTE(DbConnection, sqlstr, DBNAME & jr.Saup)
        End If
    End Sub

    Private Sub JrUpdate_Etc(ByVal jrsR As modDataSeek.jinryoRecords)
        Dim jrTbl As String = jrsR.jrTbl
        Dim jyTbl As String = jrsR.jyTbl
        Dim jr As clsCalculateStructure.jrRecord = jrsR.jrR

        ' With Setup206 set to "Y", the pickup lookup receives Jr3 and Jr4. Otherwise both are
        ' forced to "2".
        If UCase(WSREC.Setup206) = "Y" Then
            ActingRecordChecker.jrPickupedSeek(Hanbang, DBNAME & jr.Saup, jr.Auto, jr.Chart, jr.Ymd, jr.Jr3, jr.Jr4)
        Else
            jr.Jr3 = "2"
            jr.Jr4 = "2"
        End If

        Dim temp As String = ""
        Dim sqlstr As String = String.Format(" SELECT jy_auto, jy_etc15 FROM {0}" & vbCrLf &
                                             "             WHERE jy_jrauto = {1} " & vbCrLf &
                                             "             AND jy_dc <> '1'" & vbCrLf &
                                             "             AND jy_gu <> 'M' ", jyTbl, jr.Auto)

        Dim jyDt As DataTable = My_SELECT(DbConnection, sqlstr, DBNAME & jr.Saup)
        If jyDt.Rows.Count > 0 Then
            For Each row As DataRow In jyDt.Rows
                ' Looks only at active, non-'M' jy rows. One row with etc15 "1" is enough.
                If row("jy_etc15") = "1" Then
                    temp = "1"
                    Exit For
                End If
            Next
        End If

        ' On the ward screen, such a row stops the update, so jr_jy and the flags keep their
        ' earlier values.
        If temp = "1" And PGNAME = "병동등록" Then Return

        sqlstr = vbCrLf & "UPDATE " & jrTbl & " SET " & vbCrLf _
            & "  jr_jy = '" & MySqlHelper.EscapeString(If(jr.Jy, "")) & "' " & vbCrLf
        sqlstr = sqlstr & ", jr_gyobu = EXISTS(" & vbCrLf _
               & "    SELECT 1 FROM " & jyTbl & vbCrLf _
               & "    WHERE jy_jrauto = jr_auto" & vbCrLf _
               & "    AND jy_chart = jr_chart" & vbCrLf _
               & "    AND jy_ymd = jr_ymd" & vbCrLf _
               & "    AND jy_weibgu = jr_weibgu" & vbCrLf _
               & "    AND jy_etc15 = '1'" & vbCrLf _
               & "    AND jy_gu <> 'M'" & vbCrLf _
               & "    AND jy_dc <> '1') "

        ' jr_etc12 is written only when Jr12 is "1", so this method never clears it.
        If jr.Jr12 = "1" Then sqlstr = sqlstr & " " & vbCrLf _
            & ", jr_etc12 = '" & MySqlHelper.EscapeString(jr.Jr12) & "' "

        ' jr_etc3 and jr_etc4 are written only from the consultation room or the two listed
        ' screens. Elsewhere, the values computed above are not stored.
        If Is진료실 Or PGNAME = "병동등록" Or PGNAME = "처방일괄입력" Then sqlstr = sqlstr & vbCrLf _
            & ", jr_etc3 = '" & MySqlHelper.EscapeString(If(jr.Jr3, "")) & "'" & vbCrLf _
            & ", jr_etc4 = '" & MySqlHelper.EscapeString(If(jr.Jr4, "")) & "' "

        sqlstr = sqlstr & " " & vbCrLf _
               & "WHERE jr_auto = " & jr.Auto & " "

        My_EXECUTE(DbConnection, sqlstr, DBNAME & jr.Saup)
    End Sub

End Class
