' Gathers prescription rows from the spread sheets into record arrays, saves them, and handles
' deleting single treatment rows. prnSpreadToType walks a named sheet and appends one prnRecord
' per kept row after slot 0. Hidden rows and rows with a negative total are discontinued through
' PRNDeleted instead. prnSave passes those records to an OdrRepository executor, commits once, and
' logs rows without an Auto into addorder. medDayMaxHigh adds up overlapping six-month history
' totals and asks the user through hjDayShow when the sum is too high. DeletedCode reads one
' "진료내역" row and refuses when a submission check matches; otherwise it calls DeletedUpdate and may
' send a deletion message.
Imports FarPoint.Win.Spread
Imports cspModCommon
Imports cspModCommon.modCommon
Imports cspCalculateStructure.clsCalculateStructure
Imports MySql.Data.MySqlClient

Partial Public Class frmPrescriptions
    Inherits UserControl
    Implements IByEntrySettingsObserver, IHCheop

    ''' <summary>
    ''' Returns False right away for any Weibgu other than "2". For "2" it returns False when no
    ''' overlapping history is found, when the total is 214 days or less, or when the day-list
    ''' dialog reports Ok. It returns True only when that dialog is not confirmed.
    ''' </summary>
    Public Function medDayMaxHigh(ByVal ojrR As jrRecord, ByVal chjDay As Long, ByVal Sungbun As String) As Boolean
        Dim mySQL As String
        Dim Chongto As Integer
        Dim wYmd As Date
        Dim EDate As String
        Dim [CDate] As String
        Dim DSet As DataTable

        If Not ojrR.Weibgu = "2" Then
            medDayMaxHigh = False
            Exit Function
        End If

        ' Chongto starts with the new prescription's own days, and each matching history visit
        ' adds onto it.
        Chongto = chjDay
        ' Ymd is expected as an eight-digit yyyyMMdd string; the "0000-00-00" mask inserts dashes
        ' so the result converts to a Date.
        wYmd = Format(Val(ojrR.Ymd), "0000-00-00")
        If chjDay > 1 Then
            ' Moves the date to the last day the new prescription covers, so with chjDay 10 the
            ' end date is the visit date plus 9.
            wYmd = wYmd.AddDays(chjDay - 1)
        End If

        ' The window starts one day after the date six months before the end date, so both ends
        ' are included.
        Dim wCYMD As Date = wYmd.AddMonths(-6).AddDays(1)

        Dim HistoryTableName = HistoryTableNameSeek(CurrentRecord.Chart, Hanbang)

        [CDate] = Format(wCYMD, "yyyyMMdd")
        EDate = Format(wYmd, "yyyyMMdd")
        ' rechongto is how many of a visit's days fall on or after the window start. A visit 10
        ' days before the start with 30 days gives 30 - 10 = 20. maxchongto is the largest rounded
        ' total on that date.
        mySQL = " SELECT dd_ymd, MAX(ROUND(dd_chongto)) AS maxchongto, ( dd_chongto - ( TO_DAYS('" & sFormat([CDate], "0000-00-00") & "') - TO_DAYS(DATE_FORMAT(dd_ymd, '%Y-%m-%d')))) AS rechongto FROM " & HistoryTableName & ", ys "
        mySQL = mySQL & " WHERE dd_code = ys_code "
        mySQL = mySQL & " AND dd_saup = '" & MySqlHelper.EscapeString(ojrR.Saup & "") & "' "
        mySQL = mySQL & " AND dd_chart = '" & MySqlHelper.EscapeString(ojrR.Chart & "") & "' "
        mySQL = mySQL & " AND dd_ymd <= '" & EDate & "' "
        mySQL = mySQL & " AND dd_weibgu = '2' "
        ' Keeps only visits whose last covered day (start + total - 1) reaches the window start,
        ' so visits that ended earlier do not count.
        mySQL = mySQL & " AND DATE_FORMAT(FROM_DAYS( TO_DAYS(DATE_FORMAT(dd_ymd, '%Y-%m-%d')) + (dd_chongto -1)), '%Y%m%d') >= '" & [CDate] & "' "
        ' Visits on the current record's date are left out; the current days are already in
        ' Chongto.
        mySQL = mySQL & " AND dd_ymd <> '" & MySqlHelper.EscapeString(ojrR.Ymd & "") & "' "
        mySQL = mySQL & " AND dd_gubun = 'B' "
        mySQL = mySQL & " AND dd_gupyeo < '1' "
        ' The ingredient match uses only the first four characters and the seventh character of
        ' Sungbun.
        mySQL = mySQL & " AND LEFT(ys_sungbun, 4) = '" & MySqlHelper.EscapeString(Strings.Left(Sungbun, 4) & "") & "' "
        mySQL = mySQL & " AND MID(ys_sungbun, 7, 1) = '" & MySqlHelper.EscapeString(Mid(Sungbun, 7, 1) & "") & "' "
        mySQL = mySQL & " GROUP BY dd_ymd "
        mySQL = mySQL & " ORDER BY dd_ymd ASC "
        DSet = My_SELECT(DbConnection, mySQL, WSREC.DBDir)
        ' No overlapping history means no limit can be exceeded, so the function returns False
        ' without showing the dialog.
        If DSet.Rows.Count = 0 Then
            DSet.Dispose()
            medDayMaxHigh = False
            Exit Function
        End If

        For Each dr As DataRow In DSet.Rows
            ' Both sides are yyyyMMdd strings, so text comparison gives date order. Example:
            ' chjDay 10, an earlier visit with rechongto 20 and an in-window visit with maxchongto
            ' 30 give 60.
            If Trim(Trim(dr("dd_ymd") & "")) < Trim([CDate]) Then
                Chongto = Chongto + Val(dr("rechongto") & "")
            Else
                Chongto = Chongto + Val(dr("maxchongto") & "")
            End If

        Next
        DSet.Dispose()
        DSet = Nothing
        ' At 214 or less the dialog is skipped.
        If Chongto <= 214 Then medDayMaxHigh = False : Exit Function

        ' The dialog gets the window start, end date and visit date, so the user can review the
        ' same range the query summed.
        Dim wd As Boolean = hjDayShow(ojrR.Saup, ojrR.Chart, [CDate], EDate, ojrR.Ymd, chjDay, Sungbun)

        If wd = True Then
            medDayMaxHigh = False
        Else
            medDayMaxHigh = True
        End If

    End Function

    Public Function hjDayShow(ByVal Saup As String, ByVal Chart As String, ByVal Symd As String, ByVal Eymd As String, ByVal Cymd As String, ByVal chjDay As Integer, ByVal Sungbun As String) As Boolean
        ' The dialog opens only when firstSetting returns True. Otherwise Ok is read from the form
        ' as it was set up, without user input.
        Using dayList As New frmEMRHYDayList
            If dayList.firstSetting(Saup, Chart, Symd, Eymd, Cymd, chjDay, Sungbun) = True Then dayList.ShowDialog()
            hjDayShow = dayList.Ok
            dayList.Dispose()
        End Using
    End Function

    ''' <summary>
    ''' Appends to prnR and never clears it, so calls for several sheets build one array. Index 0
    ''' stays a placeholder and records start at 1. With notSave True, hidden or negative rows that
    ''' have an Auto are not discontinued; they fall through and are kept. Always returns True.
    ''' </summary>
    Private Function prnSpreadToType(ByRef prnR() As modEMRDurModule.prnRecord, ByVal SheetName As String, ByVal Saup As String,
                                     ByVal Chart As String, ByVal Ibymd As String, ByVal Ymd As String, ByVal serverTime As String, Optional notSave As Boolean = False) As Boolean
        Dim mCount As Integer
        Dim mNo As Integer
        Dim mGubun As String
        Dim UBd As Integer

        ' The "PRN" sheet yields Gubun "D"; any other sheet yields "R".
        mGubun = IIf(SheetName = "PRN", "D", "R")

        ' Non-numeric cells, blanks included, give the fallback value instead of raising a
        ' conversion error.
        Dim GetDecimalValue As Func(Of Cell, Decimal, Decimal) = Function(myCell As Cell, NotValue As Decimal) As Decimal
                                                                     If IsNumeric(myCell.Value) Then
                                                                         Return CDec(myCell.Value)
                                                                     Else
                                                                         Return NotValue
                                                                     End If
                                                                 End Function

        ' A Nothing array gets one empty slot at 0, which prnSave skips by starting at 1.
        If prnR Is Nothing Then ReDim prnR(0)
        UBd = UBound(prnR)
        mCount = 0

        With PrescriptionSpread
            Dim Sheet1 As SheetView = .Sheets(SheetName)
            Dim GetHeaderIndex As Func(Of String, Integer) = GetIndexClosure(Sheet1)
            ' Runs to the last row holding data; blank rows inside that range are skipped just
            ' below.
            For mNo = 0 To Sheet1.GetLastNonEmptyRow(NonEmptyItemFlag.Data)
                Dim ysCode As String = Trim(Sheet1.Cells(mNo, GetHeaderIndex("코드")).Value)
                Dim ysMyung As String = GetStr(Trim(Sheet1.Cells(mNo, GetHeaderIndex("명칭")).Value), 0)
                Dim prnAuto As Double = 0
                If IsNumeric(Sheet1.Cells(mNo, GetHeaderIndex("Auto")).Value) Then prnAuto = CDec(Sheet1.Cells(mNo, GetHeaderIndex("Auto")).Value)
                If Trim(ysCode) = "" And Trim(ysMyung) = "" Then Continue For
                ' A hidden row that was never saved (Auto 0) is just dropped. A saved one is
                ' discontinued in odr unless notSave is set.
                If Sheet1.Rows(mNo).Visible = False Then
                    If prnAuto = 0 Then
                        Continue For
                    Else
                        If notSave = False Then
                            PRNDeleted(prnAuto)
                            Continue For
                        End If
                    End If

                End If
                Dim wPrn As New modEMRDurModule.prnRecord   '//wPrn record clear
                wPrn.Saup = Trim(Saup)
                wPrn.Chart = Trim(Chart)
                wPrn.Ibymd = Trim(Ibymd)
                wPrn.Gubun = mGubun
                wPrn.ysCode = Trim(ysCode)
                wPrn.ysMyung = Trim(ysMyung)
                wPrn.Auto = prnAuto
                ' Dashes are stripped from the displayed date text to get the yyyyMMdd form used
                ' elsewhere.
                wPrn.Eymd = Trim(Replace(Sheet1.Cells(mNo, GetHeaderIndex("종료일자")).Text, "-", ""))    '//종료일자
                wPrn.Ilto = GetDecimalValue(Sheet1.Cells(mNo, GetHeaderIndex("일투")), 0)
                wPrn.Haesu = GetDecimalValue(Sheet1.Cells(mNo, GetHeaderIndex("D")), 0)
                wPrn.Chongto = GetDecimalValue(Sheet1.Cells(mNo, GetHeaderIndex("총투")), 0)
                wPrn.Yongbup = GetStr(Trim(Sheet1.Cells(mNo, GetHeaderIndex("용법")).Value), 0)

                If SheetName = "PRN" Then
                    ' These three columns exist only on the PRN sheet and are looked up by column
                    ' label, not through GetHeaderIndex.
                    wPrn.oneDose = Trim(Sheet1.Cells(mNo, Sheet1.Columns("1회용량").Index).Value)     '//one dose Set
                    wPrn.interval = Trim(Sheet1.Cells(mNo, Sheet1.Columns("최소투여간격").Index).Value)
                    wPrn.maxHaesu = Trim(Sheet1.Cells(mNo, Sheet1.Columns("1일최대사용량").Index).Value)
                End If
                wPrn.Chamgo = GetStr(Trim(Sheet1.Cells(mNo, GetHeaderIndex("참고사항")).Value), 0)
                wPrn.hCode = Trim(Sheet1.Cells(mNo, GetHeaderIndex("항")).Value)
                wPrn.mCode = Trim(Sheet1.Cells(mNo, GetHeaderIndex("목")).Value)
                wPrn.Usernmae = Trim(Sheet1.Cells(mNo, GetHeaderIndex("UserName")).Value)     'available null value
                ' Rows added in this session have no stored user or entry time, so they take the
                ' current user and serverTime.
                If wPrn.Usernmae = "" Then wPrn.Usernmae = _currentUser.ID
                wPrn.inDate = Trim(Sheet1.Cells(mNo, GetHeaderIndex("입력일시")).Value)
                If wPrn.inDate = "" Then wPrn.inDate = serverTime

                wPrn.Ymd = Trim(Replace(Sheet1.Cells(mNo, GetHeaderIndex("날짜")).Text, "-", ""))    'not null (prnfile)

                ' A negative total is handled like a hidden row: dropped when unsaved, otherwise
                ' discontinued unless notSave is set.
                If wPrn.Chongto < 0 Then
                    If prnAuto = 0 Then
                        Continue For
                    Else
                        If notSave = False Then
                            PRNDeleted(prnAuto)
                            Continue For
                        End If
                    End If
                End If

                mCount = mCount + 1
                ' Dup numbers the rows kept in this call from 1, even when prnR already held
                ' records.
                wPrn.Dup = mCount

                ' The array grows by one per kept row, and the new record goes into the new last
                ' slot.
                UBd = UBd + 1
                ReDim Preserve prnR(UBd)

                prnR(UBd) = wPrn
            Next
        End With
        prnSpreadToType = True
    End Function

    Private Sub PRNDeleted(ByVal orAuto As Double)
        '//수정/삭제된 처방 오더를 삭제한다 (프린터파일에는 남아있는 처방오더) (데이터 무결성을 위해 삭제 처리한다.)

        Dim sSql As String = " UPDATE odr SET "
        ' Sets the discontinue flag, the timestamp, the sign and the current user on the odr row
        ' with that auto key.
        sSql = sSql & " or_dc = '1', "
        sSql = sSql & " or_dcdate = DATE_FORMAT(now(),'%Y%m%d%H%i%s'), "
        sSql = sSql & " or_dcsign = '" & MySqlHelper.EscapeString(EMRSignAuto & "") & "', "
        sSql = sSql & " or_dcuser = '" & MySqlHelper.EscapeString(_currentUser.ID & "") & "' "
        sSql = sSql & " WHERE or_auto = " & orAuto & " "
        ' Rows already discontinued are left alone, so a repeat call keeps the first timestamp and
        ' user.
        sSql = sSql & " AND or_dc <> '1' "

        My_EXECUTE(DbConnection, sSql, WSREC.DBDir)

    End Sub

    Private Sub prnSave(ByVal Ymd As String, ByVal prnR() As modEMRDurModule.prnRecord)
        Dim sSql As String
        Dim mADText As String = ""      'AddOrder Text
        Dim mADList As Boolean = False
        Dim mPrnAuto As Boolean = False
        Dim mADJinchal As String = ""
        Dim IndexNo As Integer
        Dim prnOrderQuery As OdrRepository.IQueryExecutor

        prnOrderQuery = (New OdrRepository()).Executor

        ' An array holding only the placeholder slot 0 has nothing to save.
        If UBound(prnR) >= 1 Then

            For i = 1 To UBound(prnR)
                With prnR(i)
                    ' Tabs are removed from the name before it is stored and written into the
                    ' addorder message.
                    .ysMyung = Replace(.ysMyung, vbTab, "")
                    ' Once any row with an Auto is seen, the flag stays set, so only Auto-0 rows
                    ' after it are logged. With Autos 0, 5, 0 only the third row goes into the
                    ' message.
                    If .Auto > 0 Then mPrnAuto = True
                    If mPrnAuto And .Auto = 0 Then '//현재 선행 auto가 존재하면서 auto가 0이면
                        mADList = True
                        If Trim(mADText) = "" Then
                            ' Each logged row becomes "Ymd/code/name/daily/times/usage", and rows
                            ' are joined by new lines into one message.
                            mADText = .Ymd & "/" & .ysCode & "/" & .ysMyung & "/" & .Ilto & "/" & .Haesu & "/" & .Yongbup
                        Else
                            mADText = mADText & vbNewLine & .Ymd & "/" & .ysCode & "/" & .ysMyung & "/" & .Ilto & "/" & .Haesu & "/" & .Yongbup
                        End If
                    End If

                    ' IndexNo restarts at 1 whenever Ymd differs from the previous row, so dates
                    ' A, A, B, A are numbered 1, 2, 1, 1.
                    If Trim(mADJinchal) <> Trim(prnR(i).Ymd) Then
                        IndexNo = 0
                        mADJinchal = Trim(prnR(i).Ymd)
                    End If

                    IndexNo = IndexNo + 1
                    prnOrderQuery.AddValues(prnR(i), IndexNo, EMRSignAuto)
                End With


            Next
            ' All rows are queued through AddValues and written by this single Commit.
            prnOrderQuery.Commit()

            '//auto 가 0 인경우 addorder에 메시지 쌓아야한다
            If mADList Then
                ' With ad_auto NULL each call inserts a new addorder row that carries the whole
                ' message.
                sSql = " REPLACE INTO addorder "
                sSql = sSql & " ( ad_auto, ad_index, ad_chart, ad_ymd, ad_bscode, ad_jinchal, ad_chk, ad_time, ad_suname, ad_username, ad_message, ad_dc, ad_indate, ad_dcdate, "
                sSql = sSql & " ad_dcuser, ad_etc1, ad_etc2, ad_etc3, ad_etc4, ad_etc5 ) "
                sSql = sSql & " VALUES ( "
                sSql = sSql & " NULL, '10', '" & MySqlHelper.EscapeString(CurrentRecord.Chart & "") & "', '" & MySqlHelper.EscapeString(Ymd & "") & "', '" & MySqlHelper.EscapeString(_itemRecord.Bscode & "") & "', '" & MySqlHelper.EscapeString(CurrentRecord.Jinchal & "") & "', 'Y', '" & MySqlHelper.EscapeString(CurrentRecord.Time & "") & "', '" & MySqlHelper.EscapeString(CurrentRecord.Suname & "") & "', "
                sSql = sSql & " '" & MySqlHelper.EscapeString(USERNAME & "") & "', '" & MySqlHelper.EscapeString(mADText & "") & "', '0', DATE_FORMAT(now(),'%Y%m%d%H%i%s'), '', '', '', '', '', '', '' ) "
                My_EXECUTE(DbConnection, sSql, WSREC.DBDir)
            End If

        Else
            Exit Sub
        End If

    End Sub

    '진료내역 앞에 Auto 칼럼 추가에 따른 기존 코드 수정
    Private Function UpdateChDcBasedOnConditions(ByVal wJr As jrRecord) As Boolean
        Dim wYmd As String, sql As String, UBd As Integer, jhAuto As Integer
        ' The first six characters (yyyyMM) of the visit date choose the monthly ch table.
        wYmd = Mid(wJr.Ymd, 1, 6)
        Dim chTable As String = Public_Main.CHTABLE & wYmd
        jhAuto = 0

        Dim sheet1 As SheetView = PrescriptionSpread.Sheets("진료내역")
        Dim GetHeaderIndex As Func(Of String, Integer) = GetIndexClosure(sheet1)
        For UBd = 0 To sheet1.GetLastNonEmptyRow(NonEmptyItemFlag.Data)
            ' The first row with a non-numeric Auto, a blank one included, ends the method with
            ' False; updates already run for earlier rows stay applied.
            If Not IsNumeric(sheet1.Cells(UBd, GetHeaderIndex("Auto")).Value) Then UpdateChDcBasedOnConditions = False : Exit Function
            jhAuto = CDec(sheet1.Cells(UBd, GetHeaderIndex("Auto")).Value)
            Dim pJGubun As String = Trim(sheet1.Cells(UBd, GetHeaderIndex("pJGubun")).Value)
            Dim Bubse As String = Trim(sheet1.Cells(UBd, GetHeaderIndex("부서")).Value)

            ' Only "di" rows are marked discontinued, limited to ch_gubun '20' records of this
            ' visit and this Auto. For department "01", rows with ch_outage '2' are left alone.
            If pJGubun = "di" Then
                sql = ""
                sql = sql & vbLf & "UPDATE " & chTable & " SET "
                sql = sql & vbLf & "ch_dc = '1' "
                sql = sql & vbLf & "WHERE ch_jrauto = " & wJr.Auto & " "
                sql = sql & vbLf & "AND ch_jyauto = " & jhAuto & " "
                sql = sql & vbLf & "  AND ch_gubun = '20' "
                If Trim(Bubse) = "01" Then sql = sql & vbLf & "  AND ch_outage <> '2' "
                My_EXECUTE(DbConnection, sql, WSREC.DBDir)
            End If
        Next
        UpdateChDcBasedOnConditions = True
    End Function

    ''' <summary>
    ''' Returns False when the row's Auto is not numeric or when a submission check blocks deletion;
    ''' otherwise it performs the deletion and returns True.
    ''' </summary>
    Public Function DeletedCode(ByVal Ymd As String, ByVal wJr As jrRecord, ByVal Row As Integer) As Boolean
        ' The monthly table names come from the Ymd argument, not from wJr.Ymd.
        Dim wYmd = Mid(Ymd, 1, 6)
        Dim JRTABLE As String = Public_Main.JRTABLE & wYmd
        Dim JYTABLE As String = Public_Main.JYTABLE & wYmd
        Dim JITABLE As String = Public_Main.JITABLE & wYmd
        Dim SYTABLE As String = Public_Main.SYTABLE & wYmd
        Dim CHTABLE As String = Public_Main.CHTABLE & wYmd
        Dim LATABLE = "la" & wYmd

        Dim Code As String, CodeName As String, Bubse As String
        Dim JhCha As String, Hang As String, Mok As String, pJGubun As String
        Dim jyAuto As Integer, pIlto As Double, pHaesu As Integer, pChongto As Integer, pYongbup As String

        Dim sheet1 As SheetView = PrescriptionSpread.Sheets("진료내역")
        Dim GetHeaderIndex As Func(Of String, Integer) = GetIndexClosure(sheet1)

        Code = Trim(sheet1.Cells(Row, GetHeaderIndex("코드")).Value)
        CodeName = Trim(sheet1.Cells(Row, GetHeaderIndex("명칭")).Value)
        jyAuto = 0
        If IsNumeric(sheet1.Cells(Row, GetHeaderIndex("Auto")).Value) Then
            jyAuto = CDec(sheet1.Cells(Row, GetHeaderIndex("Auto")).Value)
        Else
            DeletedCode = False : Exit Function
        End If
        Bubse = Trim(sheet1.Cells(Row, GetHeaderIndex("부서")).Value)
        JhCha = Trim(sheet1.Cells(Row, GetHeaderIndex("접종차수")).Value)
        Hang = Trim(sheet1.Cells(Row, GetHeaderIndex("항")).Value)
        Mok = Trim(sheet1.Cells(Row, GetHeaderIndex("목")).Value)
        pJGubun = Trim(sheet1.Cells(Row, GetHeaderIndex("pJGubun")).Value)

        pIlto = 0
        ' Values read into the Integer variables pHaesu and pChongto are rounded if the cells hold
        ' fractions.
        If IsNumeric(sheet1.Cells(Row, GetHeaderIndex("일투.")).Value) Then
            pIlto = sheet1.Cells(Row, GetHeaderIndex("일투.")).Value
        End If

        pHaesu = 0
        If IsNumeric(sheet1.Cells(Row, GetHeaderIndex("D.")).Value) Then
            pHaesu = sheet1.Cells(Row, GetHeaderIndex("D.")).Value
        End If

        pChongto = 0
        If IsNumeric(sheet1.Cells(Row, GetHeaderIndex("pChongto")).Value) Then
            pChongto = sheet1.Cells(Row, GetHeaderIndex("pChongto")).Value
        End If

        pYongbup = Trim(sheet1.Cells(Row, GetHeaderIndex("용법.")).Value)

        ' Three separate checks follow. Each applies only when its setting flag is on and Hang/Mok
        ' match, and each blocks deletion when the order has already been submitted.
        If UCase(WSREC.UseChuna) = "Y" Then
            If BaseListData.연동관련.한방추나요법 = True AndAlso Hanbang = True Then
                ' Only Hang "04" with Mok "53" or "54" is checked for submission.
                If Trim(Hang) = "04" AndAlso (Trim(Mok) = "53" Or Trim(Mok) = "54") Then     '//추나요법 항목만 전송
                    If ChunalistRepository.IsSubmit(wJr.Auto, jyAuto, wJr.Saup, wJr.Ymd) Then
                        MsgBox(Code & "(" & CodeName & ") 은(는) 심평원에 제출된 추나요법입니다.!!" & vbNewLine & vbNewLine & "삭제할 수 없습니다.!!",
                               MsgBoxStyle.Information, "예 시 회 사 (주)")
                        DeletedCode = False
                        Exit Function
                    End If
                End If
            End If
        End If

        If BaseListData.연동관련.자동차보험 = True Then
            If Hanbang = True Then
                If Trim(wJr.Yuhyung) = "07" Then
                    ' Visit dates are compared with the cutoff as yyyyMMdd strings, so only visits
                    ' on or after it are checked.
                    If Trim(wJr.Ymd) >= "20240421" Then
                        If Trim(Hang) = "03" AndAlso Mok = "40" Then    '//자동차보험첩약만 전송
                            If clsCalcModule.herbsCarIsSubmit(wJr.Auto, jyAuto, wJr.Saup, wJr.Ymd) Then
                                MsgBox(Code & "(" & CodeName & ") 은(는) 심평원에 제출된 자동차보험 첩약입니다.!!" & vbNewLine & vbNewLine & "삭제할 수 없습니다.!!",
                                       MsgBoxStyle.Information, "예 시 회 사 (주)")
                                DeletedCode = False
                                Exit Function
                            End If
                        End If

                    End If
                End If
            End If

        End If

        If BaseListR.첩약건보.사용 = True Then
            If Hanbang = True Then
                If Trim(wJr.Weibgu) = "2" Then
                    If Trim(wJr.Yuhyung) = "04" Then
                        If Trim(wJr.Ymd) >= "20240429" Then
                            If Trim(Hang) = "03" AndAlso Trim(Mok) = "11" Then    '//건강보험 첩약 시범사업만 전송
                                If HerbsRxRepository.herbsIsSubmit(wJr.Auto, jyAuto, wJr.Saup, wJr.Ymd) Then
                                    Msg("심평원에 제출된 건강보험 첩약시범사업 첩약처방이 존재합니다.!!" & vbNewLine & vbNewLine & "삭제할 수 없습니다.!!", MessageBoxButtons.OK, 1, "")
                                    DeletedCode = False
                                    Exit Function
                                End If
                            End If
                        End If
                    End If
                End If
            End If
        End If

        ' Runs only after every submission check has passed.
        DeletedUpdate(Ymd, wJr.Auto, wJr.Saup, wJr.Weibgu, wJr.Chart, wJr.Yuhyung, wJr.Jinchal, jyAuto, Hang, Mok, Bubse, Code, CodeName, pIlto, pHaesu, pChongto, pYongbup,
                     JYTABLE, JITABLE, SYTABLE, CHTABLE, LATABLE, wJr.signFile, JhCha, pJGubun, False)

        ' The deletion message is sent only for Weibgu "1" when JINSU is set.
        If Trim(wJr.Weibgu) = "1" And JINSU = True Then
            Dim JoJe As New List(Of String)
            If Hanbang = False Then
                ' Outside Hanbang mode, the visit date is added to JoJe when IsJojeChecked reports
                ' the code; in Hanbang mode the list stays empty.
                If ReimbursementLog.DrugQuantityAdjuster.IsJojeChecked(wJr.Chart, wJr.Ymd, Code, wJr.Auto, jyAuto) Then JoJe.Add(wJr.Ymd)

            End If
            Dim aHanbang As Boolean
            ' aHanbang is True only when PGNAME equals the program name expected for the current
            ' Hanbang mode.
            If Hanbang = True Then
                If PGNAME = "한방처방등록" Then aHanbang = True
            Else
                If PGNAME = "처방등록" Then aHanbang = True
            End If
            modDataSeek.DeleteMessageSending(wJr, _itemRecord.Bscode, Code, CodeName, Bubse, False, "", "", JoJe, aHanbang)
        End If
        DeletedCode = True
    End Function

End Class
