' Decides which rows of the prescription grid are locked against editing, and runs the date-range
' prescription search. Yakguk_Locked and Acting_Locked check one row of the "진료내역" or "전체내역" sheet
' against stored records. They lock cells as a side effect and return True only when they locked.
' Acting_Locked also calls MdTimeExists, so an order counts only when administration times are
' recorded. MeonheoShow is a fixed table of code combinations. The search button, the date-range
' buttons and the option handlers all end in NewbsSearch, which reads the two date pickers and
' calls LoadPrescriptions.
Imports cspCalculateStructure
Imports cspModCommon
Imports cspVarSetup

Partial Public Class frmPrescriptions
    Inherits System.Windows.Forms.UserControl
    Implements IByEntrySettingsObserver
    Implements IHCheop

    ''' <summary>
    ''' Returns True only for the listed hCode/mCode pairs; every other combination, including any
    ''' Ymd below the threshold, falls through to False.
    ''' </summary>
    Private Function MeonheoShow(ByVal Ymd As String, ByVal hCode As String, ByVal mCode As String, ByVal Gu As String) As Boolean

        ' This is an ordinal string comparison, so Ymd must have the same fixed-width digit layout
        ' as the threshold for the ordering to hold.
        If Trim(Ymd) >= "20130701" Then
            '한방/양방 면허조회
            If Hanbang = True Then
                ' In the Hanbang branch only hCode "01" can match, and only with mCode 10, 14, 20,
                ' 21 or 24; hCode "05", for example, returns False here even though the other
                ' branch accepts it.
                Select Case Trim(hCode)
                    Case "01"
                        Select Case Trim(mCode)
                            Case "10", "14"
                                Return True
                            Case "20", "21"
                                Return True
                            Case "24"
                                Return True
                        End Select
                End Select
            Else
                Select Case Trim(hCode)
                    Case "01"
                        Select Case Trim(mCode)
                            Case "10", "14", "15", "20", "21", "24", "25", "33", "34", "36", "37", "39", "42", "50", "44"
                                Return True
                        End Select
                    Case "05"
                        Select Case Trim(mCode)
                            Case "17"
                                Return True
                        End Select
                    Case "06", "07"
                        Select Case Trim(mCode)
                            Case "12"
                                Return True
                        End Select
                    Case "08"
                        Select Case Trim(mCode)
                            Case "26"
                                ' Gu also matters for this one pair: hCode "08", mCode "26", Gu
                                ' "3" gives True, while the same codes with Gu "1" reach the final
                                ' Return False.
                                If Trim(Gu) = "3" Then Return True
                        End Select
                    Case "09"
                        Select Case Trim(mCode)
                            Case "31"
                                Return True
                        End Select
                End Select
            End If
        End If
        Return False
    End Function

    ''' <summary>
    ''' Returns True when it locked the whole row. The one non-locking write is the unlock of
    ''' columns 0 through "가루X" when JojeChk fails. An unknown SheetName returns False.
    ''' </summary>
    Private Function Yakguk_Locked(ByVal Row As Integer, Optional ByVal SheetName As String = "진료내역") As Boolean

        ' Nothing is locked when the data cannot be updated or Is입원수납별도생성 is set.
        If CanDataUpdate = False OrElse Is입원수납별도생성 = True Then Return False

        Dim mySheet As FarPoint.Win.Spread.SheetView = PrescriptionSpread.Sheets.Item(SheetName)

        Select Case SheetName
            Case "전체내역"
                ' Rows whose "명칭" tag is not a jyRecord are treated as unlocked.
                If Not TypeOf mySheet.Cells(Row, mySheet.Columns("명칭").Index).Tag Is clsCalculateStructure.jyRecord Then Return False
                If CType(mySheet.Cells(Row, mySheet.Columns("명칭").Index).Tag, clsCalculateStructure.jyRecord).Etc18 = "1" Then
                    mySheet.Cells(Row, 0, Row, mySheet.ColumnCount - 1).Locked = True
                    Return True
                End If
            Case "진료내역"
                Dim JY As clsCalculateStructure.jyRecord = GetJyByRow(Row)
                ' DrugBogoGubun picks the check: "1" runs JojeChk for non-Hanbang rows, and "2"
                ' asks whether the NIMS report for the row's OldJyAuto is completed.
                Select Case modCommon.WSREC.DrugBogoGubun
                    Case "1"
                        If Hanbang = False Then
                            Dim jojeUi As Integer
                            ' Only rows already saved (OldJyAuto > 0), with a drug code and a
                            ' bCode of "01" or "02", are checked.
                            If JY.OldJyAuto > 0 AndAlso JY.ysCode <> "" AndAlso _
                               (JY.bCode = "01" Or JY.bCode = "02") Then
                                If ReimbursementLog.DrugQuantityAdjuster.JojeChk(JY.ysCode, CInt(CurrentRecord.Auto), JY.OldJyAuto, CurrentRecord.Chart, CurrentRecord.Ymd, True, "01", JY.bCode, jojeUi, False) = True Then
                                    mySheet.Cells(Row, 0, Row, mySheet.ColumnCount - 1).Locked = True
                                    Return True
                                Else
                                    mySheet.Cells(Row, 0, Row, mySheet.Columns("가루X").Index).Locked = False
                                End If
                            End If
                        End If
                    Case "2"
                        If JyRepository.IsNimsReportCompleted(CurrentRecord.Saup, CurrentRecord.Ymd, JY.OldJyAuto) = True Then
                            mySheet.Cells(Row, 0, Row, mySheet.ColumnCount - 1).Locked = True
                            Return True
                        End If
                End Select
        End Select

        Return False
    End Function

    ''' <summary>
    ''' True means an active md entry for this drug and order, on the entry's business and date,
    ''' has at least one administration time filled in.
    ''' </summary>
    Private Function MdTimeExists(ByVal saup As String, ByVal ymd As String, ByVal ysCode As String, ByVal jyAuto As Double) As Boolean
        ' The filter matches active rows (md_dc not "1") for the current chart with any of the six
        ' time columns non-empty. Appending "" turns a Nothing argument into an empty string
        ' before escaping.
        Try
            Return MdData.GetModel(
                "md_auto",
                $"
AND md_saup = '{MySql.Data.MySqlClient.MySqlHelper.EscapeString(saup & "")}' AND md_chart = '{MySql.Data.MySqlClient.MySqlHelper.EscapeString(CurrentRecord.Chart & "")}' AND md_ymd = '{MySql.Data.MySqlClient.MySqlHelper.EscapeString(ymd & "")}'
AND md_yscode = '{MySql.Data.MySqlClient.MySqlHelper.EscapeString(ysCode & "")}' AND md_jyauto = {jyAuto} AND md_dc <> '1'
AND (md_time1 <> '' OR md_time2 <> '' OR md_time3 <> '' OR md_time4 <> '' OR md_time5 <> '' OR md_time6 <> '') ",
                Hanbang) _
                .auto > 0
        Catch ex As Exception
            ' Any failure reports True, so Acting_Locked then treats the order as acted and locks
            ' the row.
            Return True
        End Try
    End Function

    Private Function Acting_Locked(ByVal Row As Integer, Optional ByVal SheetName As String = "진료내역") As Boolean
        ' Bu "06" or "11" jumps past the Part "9" early exit, so those users are still checked
        ' even with Part "9".
        If _currentUser.Bu = "06" OrElse _currentUser.Bu = "11" Then GoTo CONT
        If _currentUser.Part = "9" Then Return False ' 사용자 권한이 외래이면
CONT:

        ' The UnLock_ActingData setting disables this lock entirely.
        If modCommon.WSREC.UnLock_ActingData = True Then Return False

        ' Only charts with Weibgu "1" and a Saup value from 1 to 4 are checked.
        If CurrentRecord.Chart = "" OrElse CurrentRecord.Weibgu <> "1" OrElse (Val(CurrentRecord.Saup) < 1 Or Val(CurrentRecord.Saup) > 4) Then Return False

        If CanDataUpdate = True AndAlso Is입원수납별도생성 = False Then
            Dim mdSaup As String = CurrentRecord.Saup & ""
            Dim mdYmd As String = CurrentRecord.Ymd & ""
            ' A row counts as acted only when its jy row is active, jy_bilto is 1 and MdTimeExists
            ' finds a recorded time. The lambda captures mdSaup and mdYmd as variables, so it sees
            ' whatever values they hold at call time.
            Dim fctJyWasAccting As DatabaseTableAutoFunc(Of String, String, Integer, Boolean) =
                    Function(Database As String, jyTable As String, jyAuto As Integer)
                        Dim query As String

                        Dim result As Integer = 0
                        query = " SELECT IFNULL(jy_bilto, 0) jy_bilto, jy_yscode FROM " & jyTable
                        query &= " WHERE jy_auto = " & jyAuto
                        query &= " AND jy_dc <> '1' "
                        Dim dt As DataTable = modCommon.My_SELECT(modCommon.DbConnection, query, Database)

                        If dt.Rows.Count > 0 Then
                            result = CType(dt.Rows(0)("jy_bilto"), Integer)

                            Dim YsCode As String = Trim(dt.Rows(0)("jy_yscode") & "")
                            If result = 1 Then
                                If MdTimeExists(mdSaup, mdYmd, YsCode, jyAuto) = False Then result = 0
                            End If
                        End If

                        dt.Dispose() : dt = Nothing

                        Return (result = 1)
                    End Function

            With PrescriptionSpread.Sheets(SheetName)
                Dim Auto As Integer = 0
                Select Case SheetName
                    Case "진료내역"
                        Auto = 0 : Auto = CType(NumericV(.Cells(Row, .Columns("Auto").Index), 0), Integer)
                        If Auto = 0 Then Return False
                        ' The table name is "jy" plus the first six characters of Ymd. A missing
                        ' table or a zero Auto means unlocked.
                        Dim jyTable As String = "jy" & Strings.Left(CurrentRecord.Ymd, 6)

                        Dim db As String = DBNAME & CurrentRecord.Saup
                        If TableManagement.Instance.Exists(db, jyTable) = False Then Return False

                        If fctJyWasAccting(db, jyTable, Auto) = True Then
                            .Cells(Row, 0, Row, .ColumnCount - 1).Locked = True
                            ' Part "9" users get columns "야" through "검" back. When PGNAME ends in
                            ' "수납등록", they also get "G", "예" and "용법".
                            If _currentUser.Part = "9" Then
                                .Cells(Row, .Columns("야").Index, Row, .Columns("검").Index).Locked = False
                                If Strings.Right(PGNAME, 4) = "수납등록" Then
                                    .Cells(Row, .Columns("G").Index).Locked = False
                                    .Cells(Row, .Columns("예").Index).Locked = False
                                    .Cells(Row, .Columns("용법").Index).Locked = False
                                End If
                            End If
                            Return True
                        End If
                    Case "전체내역"
                        ' Unlike Yakguk_Locked, this cast does not check the tag's type first.
                        Dim JY As clsCalculateStructure.jyRecord = CType(.Cells(Row, .Columns("명칭").Index).Tag, clsCalculateStructure.jyRecord)

                        ' Each entry in the "유형" tag is a comma-separated "ymd,?,auto" string.
                        ' Entries that do not split into exactly three parts are skipped, and the
                        ' middle part is ignored.
                        Dim Table As List(Of String) = CType(.Cells(Row, .Columns("유형").Index).Tag, List(Of String))
                        If Table Is Nothing OrElse Table.Count = 0 Then Return False

                        Dim rtnDb As String = Nothing
                        Dim isNewDb As Boolean = False

                        ' SaupSetting resolves the database for the record's Saup into rtnDb. If
                        ' it fails, the row stays unlocked.
                        If SaupSetting(0, JY.Saup, Nothing, rtnDb, isNewDb) = False Then Return False

                        For Each tbl As String In Table
                            Dim tbls() = Split(tbl, ",")
                            If tbls.Length = 3 Then
                                Dim TablesYmd As String = Trim(tbls(0))
                                Auto = 0 : Auto = CType(Val(tbls(2)), Integer)
                                Dim jyTable As String = "jy" & Strings.Left(TablesYmd, 6)
                                ' These are reassigned before each call because the lambda reads
                                ' them, so MdTimeExists uses this entry's Saup and date.
                                mdSaup = JY.Saup & ""
                                mdYmd = TablesYmd

                                If fctJyWasAccting(rtnDb, jyTable, Auto) = True Then

                                    ' Only column "P" is locked here, and the first acted entry
                                    ' ends the loop.
                                    .Cells(Row, .Columns("P").Index).Locked = True
                                    Return True
                                End If
                            End If
                        Next


                End Select
            End With
        End If

        Return False
    End Function

    ''' <summary>
    ''' Both pickers are formatted as yyyyMMdd strings, which become the inclusive range passed to
    ''' LoadPrescriptions.
    ''' </summary>
    Private Sub NewbsSearch()
        Dim sDate As String = Format(dtiSymd.Value, "yyyyMMdd")
        Dim eDate As String = Format(EndDateInput.Value, "yyyyMMdd")

        Call LoadPrescriptions(sDate, eDate)
    End Sub

    Private Sub btnSearch_Click(sender As Object, e As EventArgs) Handles btnSearch.Click
        NewbsSearch()
    End Sub

    ''' <summary>
    ''' Besides changing visibility, this runs a search only after FormLoadChk is set. Switching
    ''' options raises the event for both buttons, and the Checked test keeps it to one search, from
    ''' the newly checked button.
    ''' </summary>
    Private Sub optPickup_CheckedChanged(sender As Object, e As EventArgs) Handles optActing.CheckedChanged, optPickup.CheckedChanged
        chkOrderDay.Visible = optPickup.Checked
        chkNurseShow.Visible = optActing.Checked
        chkAllTime.Visible = optActing.Checked     '병동액팅 모든 약품 보기
        chkTewonYak.Visible = optActing.Checked    '퇴원예정약 보기

        If FormLoadChk Then
            If CType(sender, RadioButton).Checked = True Then
                If SettingsBool.병동_액팅에서퇴원약보이기 Then
                    chkTewonYak.Checked = True
                Else
                    chkTewonYak.Checked = False
                End If
                NewbsSearch()
            End If
        End If
    End Sub

    ''' <summary>
    ''' The start date comes from CurrentRecord.Ymd. The end date is the same day, seven days later
    ''' or one month later, depending on which button was pressed.
    ''' </summary>
    Private Sub btn1Day_Click(sender As Object, e As EventArgs) Handles btn1Month.Click, btn7Day.Click, btn1Day.Click

        Dim txt = CurrentRecord.Ymd

        ' Val drops non-digits, and the mask splits the number into 4-2-2 digit groups. An empty
        ' Ymd becomes "0000-00-00", which IsDate rejects, so today's date is used instead.
        txt = Format$(Val(txt), "0000-00-00")

        If Not IsDate(txt) Then txt = Format$(Date.Now, "yyyy-MM-dd")

        dtiSymd.Value = CDate(txt)

        ' sender is typed Object, so Name is resolved late-bound at run time.
        Select Case sender.Name
            Case btn1Day.Name
                EndDateInput.Value = dtiSymd.Value
            Case btn7Day.Name
                EndDateInput.Value = dtiSymd.Value.AddDays(7)
            Case btn1Month.Name
                EndDateInput.Value = dtiSymd.Value.AddMonths(1)
        End Select

        NewbsSearch()
    End Sub

    Private Sub optPAll_CheckedChanged(sender As Object, e As EventArgs) Handles optPAll.CheckedChanged, optPNo.CheckedChanged, optPOk.CheckedChanged
        ' As with the pickup options, only the button that becomes checked triggers a search, and
        ' only once the form is loaded.
        If FormLoadChk AndAlso sender.Checked = True Then NewbsSearch()
    End Sub

    ''' <summary>
    ''' Only stores the four arguments in form fields; it does not refresh or search.
    ''' </summary>
    Public Sub Set_WjIt(wjR As clsCalculateStructure.wjtRecord, itR As clsCalculateStructure.ittRecord, tPJINCHAL As String, tEMRSIGNAUTO As String)
        OrderData = wjR
        _itemRecord = itR
        PJINCHAL = tPJINCHAL
        Me.EMRSignAuto = tEMRSIGNAUTO
    End Sub
End Class
