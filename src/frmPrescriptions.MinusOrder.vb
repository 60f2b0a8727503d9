Option Strict Off
Option Explicit On

Imports FarPoint.Win.Spread
Imports FarPoint.Win.Spread.CellType
Imports DevExpress.Utils
Imports DevExpress.XtraTreeList
Imports DevExpress.XtraEditors
Imports DevExpress.XtraEditors.Controls
Imports DevComponents.DotNetBar

Imports DevComponents.DotNetBar.Controls
Imports cspModCommon
Imports cspModComSpread.modComSpread
Imports cspCalculateStructure.clsCalculateStructure
Imports cspModCommon.modCommon

Partial Public Class frmPrescriptions
    Inherits System.Windows.Forms.UserControl

    ''' <summary>
    ''' Deletes one prescription code's orders for a run of days starting at Ymd, working month by
    ''' month across the monthly tables. Before changing data it can stop if minusJiwonExist finds
    ''' that a support department has already handled the code in that range. For each month it
    ''' selects the matching jy rows and leaves in place those already submitted under the chuna or
    ''' car-insurance herbal rules. Each remaining row is removed through DeletedUpdate, its receipt
    ''' status is reset, and JrUpdate_Addorder is called. The month's dd rows are then cleared and
    ''' CalTextUpdate is rerun for each day, and afterwards other departments may be notified
    ''' through DeleteMessageSending.
    ''' </summary>
    Sub minusOrder(ByVal wJr As jrRecord, ByVal Ymd As String, ByVal minusDay As Integer, ByVal ysCode As String, ByVal ysMyung As String, ByVal bCode As String)
        Dim wDBNAME As String = DBNAME & wJr.Saup
        Dim wCommand As String

        Dim JwonCHamList As New List(Of String)

        ' The caller passes the day count as a negative number; negating it gives a positive count
        ' for the caps and the end-date arithmetic below.
        minusDay = 0 - minusDay

        ' With a numeric Setup103 the span is capped at that value and never above 31 days;
        ' otherwise the cap is 7. For example, Setup103 "10" with a count of 14 gives 10.
        If IsNumeric(WSREC.Setup103) Then
            If minusDay > CInt(WSREC.Setup103) Then minusDay = CInt(WSREC.Setup103)
            If minusDay > 31 Then minusDay = 31
        Else
            If minusDay > 7 Then minusDay = 7
        End If


        Dim Symd As String
        Dim Eymd As String

        Symd = Ymd
        ' The end date is inclusive, so one day is subtracted: Ymd 20240130 with a count of 3
        ' gives 20240201, covering the 30th, the 31st and the 1st.
        Eymd = Format(DateAdd("d", minusDay - 1, Dtrim(Ymd)), "yyyyMMdd")

        '2020-03-03
        If CanDataUpdate = False Then GoTo LOGICSTART

        ' When CanDataUpdate is False this check is jumped over entirely. Otherwise it runs only
        ' when Setup22 starts with Y, at least one department flag is on, and bCode sorts below
        ' "06" as a string or is exactly "09".
        If Mid(WSREC.Setup22, 1, 1) = "Y" _
        And (WSREC.YakukYn Or WSREC.JusasilYn Or WSREC.IhakYn _
        Or WSREC.GumsasilYn Or WSREC.XrayYn Or WSREC.PandokYn) _
        And (Trim(bCode) < "06" Or Trim(bCode) = "09") Then '2020.03.20 추가(방사선 부문)


            Dim WhoMakeIsDo$ = ""
            ' WhoMakeIsDo is filled by reference with the department name used in the message. A
            ' hit ends the sub before any table is changed.
            If minusJiwonExist(wJr, ysCode, Symd, Eymd, bCode, WhoMakeIsDo) Then
                Msg("코드 " & ysCode & " 는 " _
                & Format(CInt(Symd), "0000년 00월 00일") & "에서 " _
                & Format(CInt(Eymd), "0000년 00월 00일") & "까지 데이터중 " _
                & WhoMakeIsDo & "에서 이미 처리된 데이터가 존재합니다. " & vbNewLine _
                & WhoMakeIsDo & "에 문의하세요....", MessageBoxButtons.OK, 1, "")
                Exit Sub
            End If
        End If
LOGICSTART:

        Dim jwaYM As String
        jwaYM = Mid(Symd, 1, 6)

        Dim Yr As Integer
        Dim Mo As Integer
        Dim wTableJR As String
        Dim wTableJY As String
        Dim ji_table As String
        Dim sy_table As String
        Dim ch_table As String
        Dim la_table As String
        Dim wjy_Symd As String
        Dim wjy_Eymd As String
        Dim wJy_Date As String
        Dim wCalDate As String

        ' jwaYM steps through one zero-padded yyyyMM value per pass from the start month to the
        ' end month, so plain string comparison orders the months correctly.
        Do While Mid(jwaYM, 1, 6) <= Mid(Eymd, 1, 6)
            Yr = Mid(jwaYM, 1, 4)
            Mo = Mid(jwaYM, 5, 2)
            wTableJR = JRTABLE & Mid(jwaYM, 1, 6)
            wTableJY = JYTABLE & Mid(jwaYM, 1, 6)
            ji_table = "ji" & Mid(jwaYM, 1, 6)
            sy_table = "sy" & Mid(jwaYM, 1, 6)
            ch_table = IIf(Hanbang, "hch", "ch") & Mid(jwaYM, 1, 6)
            la_table = "la" & Mid(jwaYM, 1, 6)

            ' Clips the range to the current month. The first month starts at Symd, the last ends
            ' at Eymd, and months in between run from day 01 to the day NalsuGaesan2 gives for
            ' that month. In the example above, 202401 runs from 20240130 to that month end, and
            ' 202402 covers only 20240201.
            If Mid(jwaYM, 1, 6) = Mid(Symd, 1, 6) Then
                wjy_Symd = Symd
                If Mid(jwaYM, 1, 6) = Mid(Eymd, 1, 6) Then
                    wjy_Eymd = Eymd
                Else
                    wjy_Eymd = jwaYM & NalsuGaesan2(Yr, Mo)
                End If
            ElseIf Mid(jwaYM, 1, 6) = Mid(Eymd, 1, 6) Then
                wjy_Symd = jwaYM & "01"
                wjy_Eymd = Eymd
            Else
                wjy_Symd = jwaYM & "01"
                wjy_Eymd = jwaYM & NalsuGaesan2(Yr, Mo)
            End If


            '2007-11-19 처방에 삭제에 따른 처방접수 분류추가
            wJy_Date = ""
            ' Matches this patient, visit type and code within the month's range, excluding rows
            ' with jy_etc18 or jy_dc set to '1'. The jinchal filter is added only when kSetup10 is
            ' M or kSetup28 is Y, the same rule the dd delete below uses. The ORDER BY jy_ymd lets
            ' wJy_Date detect each change of date.
            With JyData.GetList(wDBNAME, wTableJY,
                                    vbCrLf &
                                              $"jy_auto ,jy_jrauto, jy_ymd, jy_hcode, jy_mcode, jy_bcode, jy_jinchal, jy_ybchasu, jy_ilto, jy_haesu, jy_chongto, jy_yongbup, jy_gschk, jy_jgubun ",
                                    vbCrLf &
                                              $"AND jy_saup = '{wJr.Saup}' " &
                                              $"{vbCrLf}AND jy_weibgu = '{wJr.Weibgu}' " &
                                              $"{vbCrLf}AND jy_chart = '{wJr.Chart}' " &
                                              $"{vbCrLf}AND jy_yuhyung = '{wJr.Yuhyung}' " &
                                              $"{vbCrLf}AND jy_ymd >= '{wjy_Symd}' " &
                                              $"{vbCrLf}AND jy_ymd <= '{wjy_Eymd}' " &
                                              $"{vbCrLf}AND jy_yscode = '{ysCode}' " &
                                              $"{vbCrLf}AND (jy_etc18 <> '1' or jy_etc18 is null)" &
                                              $"{vbCrLf}AND jy_dc <> '1' " &
                                              $"{vbCrLf}{If(UCase(Trim(PatientSetupRecords(wJr.Saup).kSetup10)) = "M" Or UCase(Trim(PatientSetupRecords(wJr.Saup).kSetup28)) = "Y", $"{vbCrLf}AND jy_jinchal = '{wJr.Jinchal}' ", "")}" &
                                              $"{vbCrLf}ORDER BY jy_ymd ")


                If .Count > 0 Then
                    For Each jyRecord As jyRecord In .AsEnumerable()
                        ' Category 01 rows that IsJojeChecked reports are still deleted, but their
                        ' dates are collected and later passed to DeleteMessageSending.
                        If jyRecord.bCode = "01" Then
                            If ReimbursementLog.DrugQuantityAdjuster.IsJojeChecked(wJr.Chart, jyRecord.Ymd, ysCode, jyRecord.jrAuto, jyRecord.Auto) Then
                                JwonCHamList.Add(jyRecord.Ymd)
                            End If
                        End If

                        ' Chuna rows (hCode 04, mCode 53 or 54) that ChunalistRepository reports
                        ' as submitted jump to LOOP_NEXT, which skips both their deletion and the
                        ' receipt update.
                        If (UCase(WSREC.UseChuna) = "Y" AndAlso BaseListData.연동관련.한방추나요법 AndAlso Hanbang AndAlso Trim(jyRecord.hCode) = "04") And (Trim(jyRecord.mCode) = "53" Or Trim(jyRecord.mCode) = "54") Then
                            If ChunalistRepository.IsSubmit(jyRecord.jrAuto, jyRecord.Auto, wJr.Saup, jyRecord.Ymd) Then
                                GoTo LOOP_NEXT
                            End If
                        End If

                        ' When the car insurance link is on, herbal rows (hCode 03, mCode 40) on
                        ' type 07 receipts dated 20240421 or later are likewise kept if
                        ' herbsCarIsSubmit reports them submitted.
                        If BaseListData.연동관련.자동차보험 Then

                            If Hanbang Then
                                If Trim(wJr.Yuhyung) = "07" AndAlso Trim(wJr.Ymd) >= "20240421" Then
                                    If Trim(jyRecord.hCode) = "03" AndAlso Trim(jyRecord.mCode) = "40" Then
                                        If clsCalcModule.herbsCarIsSubmit(jyRecord.jrAuto, jyRecord.Auto, wJr.Saup, wJr.Ymd) Then
                                            GoTo LOOP_NEXT
                                        End If
                                    End If
                                End If
                            End If

                        End If

                        Call DeletedUpdate(jyRecord.Ymd, jyRecord.jrAuto, wJr.Saup, wJr.Weibgu, wJr.Chart, wJr.Yuhyung, jyRecord.Jinchal, jyRecord.Auto, jyRecord.hCode, jyRecord.mCode, jyRecord.bCode, ysCode, ysMyung, jyRecord.Ilto, jyRecord.Haesu, jyRecord.Chongto, jyRecord.Yongbup, wTableJY, ji_table, sy_table, ch_table, la_table, jyRecord.ybChasu, "", jyRecord.JGubun, False) '2013-10-22
                        ' On the first row of each new date, a receipt whose jr_etc12 reads "2" is
                        ' set back to "1", so it no longer counts as finally entered after losing
                        ' an order.
                        If Trim(wJy_Date) <> Trim(jyRecord.Ymd) Then
                            If jrEcStatusSeek(Hanbang, wTableJR, jyRecord.jrAuto, wJr.Saup) = "2" Then
                                wCommand = $"UPDATE {wTableJR} SET jr_etc12 = '1' WHERE jr_auto = {jyRecord.jrAuto} "
                                Call My_EXECUTE(DbConnection, wCommand, DBNAME & wJr.Saup)
                            End If
                            wJy_Date = Trim(jyRecord.Ymd)
                        End If
                        ' Runs for every deleted row, not once per date.
                        Call JrUpdate_Addorder(wTableJR, wTableJY, wJr.Saup, jyRecord.jrAuto)
LOOP_NEXT:
                    Next
                End If

            End With

            '2008.12.26 수정....
            Dim TableName As String
            ' The dd table is chosen by chart and Hanbang rather than by month. The delete is
            ' therefore bounded by this month's clipped date range and repeated on each pass.
            TableName = DDTABLESeek(wJr.Chart, Hanbang)

            wCommand = ""
            wCommand = wCommand & ControlChars.Lf & "DELETE FROM " & TableName & " "
            wCommand = wCommand & ControlChars.Lf & "WHERE dd_saup = '" & wJr.Saup & "' "
            wCommand = wCommand & ControlChars.Lf & "  AND dd_weibgu = '" & wJr.Weibgu & "' "
            wCommand = wCommand & ControlChars.Lf & "  AND dd_chart = '" & wJr.Chart & "' "
            wCommand = wCommand & ControlChars.Lf & "  AND dd_yuhyung = '" & wJr.Yuhyung & "' "

            If UCase(Trim(PatientSetupRecords(wJr.Saup).kSetup10)) = "M" Or UCase(Trim(PatientSetupRecords(wJr.Saup).kSetup28)) = "Y" Then
                wCommand = wCommand & ControlChars.Lf & "  AND dd_jinchal = '" & wJr.Jinchal & "' "
            End If

            wCommand = wCommand & ControlChars.Lf & "  AND dd_ymd >= '" & wjy_Symd & "' "
            wCommand = wCommand & ControlChars.Lf & "  AND dd_ymd <= '" & wjy_Eymd & "' "
            ' Only gubun B rows for this code are removed. This statement runs against
            ' WSREC.DBDir, whereas the jy and jr changes above use DBNAME plus the business code.
            wCommand = wCommand & ControlChars.Lf & "  AND dd_gubun = 'B' "
            wCommand = wCommand & ControlChars.Lf & "  AND dd_code = '" & ysCode & "' "
            Call My_EXECUTE(DbConnection, wCommand, WSREC.DBDir)


            ' Recomputes the per-day summary for every date in the month's clipped range,
            ' including days that had no deleted row.
            wCalDate = wjy_Symd
            Do While Trim(wCalDate) <= Trim(wjy_Eymd)
                Call CalTextUpdate(DBNAME, Hanbang, wJr, wCalDate, wTableJR, wTableJY)
                wCalDate = Format(DateAdd("d", 1, Dtrim(wCalDate)), "yyyyMMdd")
            Loop

            ' Advances to the next month and wraps December into January of the next year, e.g.
            ' 202412 becomes 202501.
            Mo = Mo + 1
            If Mo > 12 Then
                Yr = Yr + 1
                Mo = 1
            End If
            jwaYM = Format(Yr, "0000") & Format(Mo, "00")
        Loop


        ' A notification is sent only for weibgu 1 when JINSU is set. isPrescriptionPage tells
        ' DeleteMessageSending whether PGNAME matches the prescription screen for the Hanbang or
        ' non-Hanbang variant.
        Dim isPrescriptionPage As Boolean
        If Trim(wJr.Weibgu) = "1" And JINSU Then
            If Hanbang Then
                If PGNAME = "한방처방등록" Then
                    isPrescriptionPage = True
                End If
            Else
                If PGNAME = "처방등록" Then
                    isPrescriptionPage = True
                End If
            End If
            Call DeleteMessageSending(wJr, _itemRecord.Bscode, ysCode, ysMyung, bCode, True, Symd, Eymd, JwonCHamList, isPrescriptionPage)
        End If
    End Sub

    '최종 입력이 완료되었으면 Ec_status에 2를 retrun
    Function jrEcStatusSeek(ByVal Hanbang As Boolean,
                            ByVal jrTbl As String,
                            ByVal jrAuto As Double,
                            ByVal Saup As String) As String
        ' Returns one receipt's jr_etc12 as trimmed text. It returns "0" when the receipt is
        ' missing or when Val of the value is below 1, which includes a blank value. Appending ""
        ' turns a database null into an empty string before trimming.
        Dim Dt As New DataTable
        Dim wCommand As String
        Dim result As String = ""
        wCommand = ""
        wCommand = wCommand & ControlChars.Lf & "SELECT jr_etc12"
        wCommand = wCommand & ControlChars.Lf & "FROM " & jrTbl & " "
        wCommand = wCommand & ControlChars.Lf & "WHERE jr_auto = " & jrAuto & " "
        Dt = My_SELECT(DbConnection, wCommand, DBNAME & Saup)
        If Dt.Rows.Count = 0 Then
            result = 0
        Else
            result = Trim(Dt.Rows(0)("jr_etc12") & "")
            ' result is a String, so assigning 0 stores "0".
            If Val(result) < 1 Then result = 0
        End If
        Dt = Nothing
        jrEcStatusSeek = result
    End Function

    ''' <summary>
    ''' Reports whether any matching ch row between Symd and Eymd is already marked as handled. It
    ''' scans the monthly ch tables and stops at the first month with a hit, and bName receives the
    ''' department name for the category.
    ''' </summary>
    Function minusJiwonExist(ByVal JR As jrRecord, ByVal ysCode As String, _
                            ByVal Symd As String, ByVal Eymd As String, _
                            ByVal bCode As String, ByRef bName As String) As Boolean

        Dim DT As New DataTable
        Dim wCommand As String

        Dim BaseJi As String = ""
        Dim BaseSi As String = ""

        Dim Yr As Integer
        Dim Mo As Integer
        Dim wjy_Symd As String = ""
        Dim wjy_Eymd As String = ""

        Dim RtnValue As Boolean

        '한방에서는....지원데이타체크가 향정마약만 체크로 사용 않한다 2016-06-21
        If Hanbang = False Then '2020-03-20 '방사선부문 추가
            ' Outside Hanbang, with 지원데이타체크_향정마약만 on, only categories 01 and 02 are checked, and
            ' only for codes whose ys_etc2 is 1 or 2. Any other case returns False at once and
            ' leaves bName unchanged.
            If WSREC.지원데이타체크_향정마약만 Then
                If bCode = "01" Or bCode = "02" Then
                    wCommand = " SELECT 1 FROM ys "
                    wCommand = wCommand & " WHERE ys_code = '" & ysCode & "' "
                    wCommand = wCommand & " AND ys_etc2 IN ('1', '2') " '마약및향정일경우 체크
                    DT = My_SELECT(DbConnection, wCommand, WSREC.DBDir)
                    If DT.Rows.Count = 0 Then
                        DT.Dispose()
                        Return False
                    Else
                        DT.Dispose()
                    End If
                Else
                    Return False
                End If
            End If
        End If

        RtnValue = False
        BaseJi = Mid(Symd, 1, 6)

        ' Uses the same month walk and range clipping as minusOrder, so a range that crosses a
        ' month end queries two tables.
        Do While Mid(BaseJi, 1, 6) <= Mid(Eymd, 1, 6)
            Yr = Mid(BaseJi, 1, 4)
            Mo = Mid(BaseJi, 5, 2)
            BaseSi = "ch" & Mid(BaseJi, 1, 6)

            If Mid(BaseJi, 1, 6) = Mid(Symd, 1, 6) Then
                wjy_Symd = Symd
                If Mid(BaseJi, 1, 6) = Mid(Eymd, 1, 6) Then
                    wjy_Eymd = Eymd
                Else
                    wjy_Eymd = BaseJi & NalsuGaesan2(Yr, Mo)
                End If
            ElseIf Mid(BaseJi, 1, 6) = Mid(Eymd, 1, 6) Then
                wjy_Symd = BaseJi & "01"
                wjy_Eymd = Eymd
            Else
                wjy_Symd = BaseJi & "01"
                wjy_Eymd = BaseJi & NalsuGaesan2(Yr, Mo)
            End If

            ' Creates the month's ch table from the "support" definition if needed, so the query
            ' below does not hit a missing table.
            TableCreate(DbConnection, "support", WSREC.DBDir, BaseSi)

            wCommand = ""
            wCommand = wCommand & ControlChars.Lf & "SELECT ch_chk, ch_submyung, ch_sutakchk"
            wCommand = wCommand & ControlChars.Lf & "FROM " & BaseSi & " "
            wCommand = wCommand & ControlChars.Lf & "WHERE ch_saup = '" & JR.Saup & "' "
            wCommand = wCommand & ControlChars.Lf & "  AND ch_weibgu = '" & JR.Weibgu & "' "
            wCommand = wCommand & ControlChars.Lf & "  AND ch_chart = '" & JR.Chart & "' "
            wCommand = wCommand & ControlChars.Lf & "  AND ch_yuhyung = '" & JR.Yuhyung & "' "
            ' Unlike the jy query in minusOrder, jinchal is always part of this match.
            wCommand = wCommand & ControlChars.Lf & "  AND ch_jinchal = '" & JR.Jinchal & "' "
            wCommand = wCommand & ControlChars.Lf & "  AND ch_ymd >= '" & wjy_Symd & "' "
            wCommand = wCommand & ControlChars.Lf & "  AND ch_ymd <= '" & wjy_Eymd & "' "
            wCommand = wCommand & ControlChars.Lf & "  AND ch_gubun = '" & bCode & "' "
            wCommand = wCommand & ControlChars.Lf & "  AND ch_yscode = '" & ysCode & "' "
            ' For category 05 with SanjaeYn on, the handled flag is ch_sutakchk; every other case
            ' uses ch_chk.
            If Trim(bCode) = "05" And WSREC.SanjaeYn Then
                wCommand = wCommand & ControlChars.Lf & "  AND ch_sutakchk = '1' "
            Else
                wCommand = wCommand & ControlChars.Lf & "  AND ch_chk = '1' "
            End If
            wCommand = wCommand & ControlChars.Lf & "  AND ch_dc <> '1' "
            DT = My_SELECT(DbConnection, wCommand, WSREC.DBDir)
            If DT.Rows.Count > 0 Then
                RtnValue = True
            End If
            DT = Nothing

            If RtnValue Then Exit Do
            Mo = Mo + 1
            If Mo > 12 Then
                Yr = Yr + 1
                Mo = 1
            End If
            BaseJi = Format(Yr, "0000") & Format(Mo, "00")
        Loop

        ' bName is set whether or not a row was found, and categories not listed here leave the
        ' caller's value as it was.
        Select Case Trim(bCode)
            Case "01" : bName = "약국"
            Case "02" : bName = "주사실"
            Case "03" : bName = "검사실"
            Case "04" : bName = "물리치료실"
            Case "05" : If WSREC.SanjaeYn Then bName = "방사선접수" Else bName = "방사선실"
            Case "09" : bName = "방사선판독실" '2021.07.20
        End Select

        minusJiwonExist = RtnValue

    End Function

    'If 처방 데이터중 연동코드 53 54가 있을때 True / False
    Public Function chunaExistChecking(Optional ByVal sRow As Integer = -1) As Boolean

        ' Scans the visible rows of the 진료내역 sheet up to the last row holding data and returns
        ' True at the first chuna row (hCode 04, mCode 53 or 54). sRow names one row to leave out
        ' so the other rows can be checked on their own; the default -1 checks every row.
        chunaExistChecking = False

        Dim JyView As SheetView = PrescriptionSpread.Sheets("진료내역")
        Dim I As Integer

        For I = 0 To JyView.GetLastNonEmptyRow(NonEmptyItemFlag.Data)
            If JyView.Rows(I).Visible = False Then GoTo JY_NEXT_ROW

            ' Only rows whose G column starts with a character sorting below "1" count, and a
            ' blank value qualifies.
            Dim strBaseG As String = Strings.Left(JyView.Cells(I, JyView.Columns("G").Index).Value, 1)
            Dim strHCode As String = Trim(JyView.Cells(I, JyView.Columns("항").Index).Value)
            Dim strMCode As String = Trim(JyView.Cells(I, JyView.Columns("목").Index).Value)

            If Trim(strBaseG) < "1" Then
                If Trim(strHCode) = "04" Then
                    If I <> sRow Or sRow = -1 Then
                        Select Case Trim(strMCode)
                            Case "53", "54"
                                chunaExistChecking = True
                                Exit For
                        End Select
                    End If
                End If
            End If

JY_NEXT_ROW:
        Next

        JyView = Nothing

    End Function


    ''' <summary>
    ''' Visits rows of the 진료내역 sheet through CollectRow, which reads each row's 항, 목 and YMA cells
    ''' and compares YMA with Ymd.
    ''' </summary>
    Private Function GetRow_MeonheoBatch(ByVal Ymd As String) As List(Of Integer)

        Dim RowList As New List(Of Integer)
        Dim JyView As SheetView = PrescriptionSpread.Sheets("진료내역")

        Dim CollectRow As TRowAction(Of Integer) =
            Sub(RowView As Integer)
                Dim strHCode As String = Trim(JyView.Cells(RowView, JyView.Columns("항").Index).Value)
                Dim strMCode As String = Trim(JyView.Cells(RowView, JyView.Columns("목").Index).Value)
                Dim Yma As String = Trim(JyView.Cells(RowView, JyView.Columns("YMA").Index).Value)
                If Ymd = Yma Then

                End If
            End Sub

        ' With a block selection in the spread, each row selected in the active column is visited;
        ' otherwise only the active row is.
        If IsBlockedSpread(PrescriptionSpread, 0) Then
            For RowIndex As Integer = 0 To JyView.RowCount - 1
                If JyView.IsSelected(RowIndex, JyView.ActiveColumnIndex) Then
                    CollectRow.Invoke(RowIndex)
                End If
            Next
        Else
            CollectRow.Invoke(JyView.ActiveRowIndex)
        End If

        Return RowList
    End Function

End Class
