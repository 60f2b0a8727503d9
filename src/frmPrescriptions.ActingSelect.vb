' Saves ward acting (drug administration) or pickup data from the "전체내역" sheet and supports bulk
' editing of the acting cells on that sheet. The menu handlers pass the selected cells through
' GetList_ActingRowCol and SelectedCellChecking, which write marks, times or reason notes straight
' into the cells. btnSave then runs ActingSave2 in a transaction. ActingSave2 turns each
' prescription row into an md/hmd record and updates the monthly jy table, plus the ji table when
' it applies. It flushes rows in groups and sends a certification request when IsActingChanged
' finds cells that differ from their loaded Tag values. CodeDayFrequncyCheck and
' GetCodeDayFrequencyCount separately count same-day uses of certain codes before a prescription
' is entered.
Option Strict Off
Option Explicit On

Imports System.ComponentModel
Imports cspCalculateStructure.clsCalculateStructure
Imports cspModCommon
Imports cspModels
Imports cspVarSetup.clsVarSetup
Imports FarPoint.Win.Spread.CellType
Imports FarPoint.Win.Spread
Imports FarPoint.Win.Spread.Model
Imports FarPoint.Win
Imports FarPoint.Excel
Imports DevComponents.DotNetBar
Imports cspRefInterface
Imports cspControls
Imports cspModComRecord
Imports cspModComSpread
Imports Control = System.Windows.Forms.Control
Imports cspModAI
Imports Newtonsoft.Json
Imports MySql.Data.MySqlClient

Partial Public Class frmPrescriptions
    Inherits UserControl
    Implements IByEntrySettingsObserver, IHCheop

    '//폼로드가 진행중인 가를 나타낸다... //2017.08.05.ADD..

    Private Sub btnSave_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles btnSave.Click

        ' Select Case True runs the first branch whose condition is true: the pickup option saves
        ' pickup data, and every other state saves acting data.
        Select Case True

            Case optPickup.Checked  '/pickup 저장

                ' PickUpSave runs inside Transaction on DbConnection, and the list and the main
                ' form are refreshed only when it returns True.
                If Transaction(Of Boolean)(DbConnection, Function() PickUpSave("")) Then

                    Msg("Pickup정보가 저장되었습니다.")
                    NewbsSearch()

                    Call Public_Main.frmJd_ib.mSearch
                End If

            Case Else   '/Acting 저장

                ' ActingSave2 returns False without saving when the permission check fails, so no
                ' message or refresh follows.
                If Transaction(Of Boolean)(DbConnection, AddressOf ActingSave2) Then

                    Msg("Acting정보가 저장되었습니다.")
                    NewbsSearch()

                    Call Public_Main.frmJd_ib.mSearch
                End If
        End Select
    End Sub

    ''' <summary>
    ''' Visits every data row that has a jrRecord tag on its code cell and a jyRecord tag on its
    ''' name cell, and saves the six acting slots of each non-discontinued row. Rows sharing one
    ''' Saup&amp;Auto&amp;Ymd key form a group. When the key changes, the previous group is flushed
    ''' with JrActingSave and an optional certification request, and the last group is flushed after
    ''' the loop. Returns True whenever the permission check passes.
    ''' </summary>
    Private Function ActingSave2() As Boolean

        If Not clsCert.Permission(_currentUser) Then

            ' Leaving here returns the default False, which Transaction in btnSave reads as
            ' failure.
            Exit Function
        End If

        '처방리스트 재탐색으로 변경-> 변경된내역있는지 그전내역과 비교
        Dim sv As SheetView = PrescriptionSpread.Sheets("전체내역")
        ' Starts each group at DefaultValue and becomes ActingSave once any row in the group
        ' updates an existing md record; it is reset after every flush.
        Dim logKindNumber As SaveLogKind = SaveLogKind.DefaultValue
        Dim with1 As jrRecord = CurrentRecord
        With PrescriptionSpread.Sheets("전체내역")

            ' pcode stays empty until the first saved row, so the first row never triggers a
            ' flush. pHb and prehaja are later overwritten from _saupRecords for each row.
            Dim pSaup As String = CurrentRecord.Saup, pHb As Boolean = Hanbang, prehaja As String, pchart As Integer, pcode As String = ""
            prehaja = ""
            pchart = 0

            Call SaupSetting(0, CurrentRecord.Saup, pSaup, prehaja, pHb)

            ' ymdList holds the jyRecord Auto values of the current group, not dates, and goes
            ' into RequestKey.autoList. autoList holds the group's sheet row indexes, which
            ' IsActingChanged uses to limit its scan.
            Dim ymdList As New List(Of String)
            Dim autoList As New List(Of Integer)

            ' The upper bound is evaluated once, so reusing ar as the loop variable still covers
            ' rows 0 through the last data row.
            Dim ar As Integer = .GetLastNonEmptyRow(NonEmptyItemFlag.Data)

            For ar = 0 To ar

                ' Header, blank or untagged rows have no prescription behind them and are skipped
                ' entirely.
                If TypeOf .Cells(ar, .Columns("코드").Index).Tag Is jrRecord AndAlso TypeOf .Cells(ar, .Columns("명칭").Index).Tag Is jyRecord Then '//처방내역이 있는 경우에만...

                    Dim jt As Object = .Cells(ar, .Columns("코드").Index).Tag '//jrRecord
                    Dim jr As jrRecord = If(jt Is Nothing, CType(Nothing, jrRecord), CType(jt, jrRecord))
                    Dim jy As Object = .Cells(ar, .Columns("명칭").Index).Tag   'jyRecord
                    Dim jyR As jyRecord = If(jy Is Nothing, CType(Nothing, jyRecord), CType(jy, jyRecord))
                    Dim mR As ActingRecordChecker.mdRecord

                    ' Rows with DC = "1" (discontinued) are neither saved nor counted in a group.
                    If jyR.DC <> "1" Then

                        mR = New ActingRecordChecker.mdRecord(True)

                        ' Group key formed by concatenating three values; for example Saup "1",
                        ' Auto 25 and a Ymd of the row give "125" followed by that Ymd string.
                        Dim nahaja As String = jr.Saup & jr.Auto & jr.Ymd '//다음약품

                        ' The flush uses pHb, prehaja and pchart of the previous group, because
                        ' they are reassigned only after this block.
                        If pcode <> "" AndAlso pcode <> nahaja Then '//acting저장

                            ActingRecordChecker.JrActingSave(pHb, prehaja, pchart, CurrentRecord.Chart, CurrentRecord.Ymd)

                            '//인증요청//2023.02.08.ADD...
                            If IsActingChanged(sv, autoList) Then

                                clsCert.RequestE(_currentUser, logKindNumber, RequestKind.EmrV4, New Cert.RequestKey(CurrentRecord.Chart, CurrentRecord.Ymd) With {.autoList = ymdList})
                            End If

                            autoList.Clear()
                            ymdList.Clear()

                            logKindNumber = SaveLogKind.DefaultValue
                        End If

                        autoList.Add(ar)
                        ymdList.Add(jyR.Auto)

                        ' The business number is converted with Val to index _saupRecords; the
                        ' hanbang flag and database name picked here select the hmd/md table and
                        ' the schema used for the rest of this row.
                        pHb = _saupRecords(Val(jr.Saup)).Hanbang
                        prehaja = _saupRecords(Val(jr.Saup)).DBName
                        ' pchart receives the jrRecord Auto, not the chart number, and is passed
                        ' as the third argument of JrActingSave.
                        pchart = jr.Auto
                        pcode = nahaja

                        mR.Saup = jr.Saup
                        mR.Chart = CurrentRecord.Chart
                        mR.IbYmd = _itemRecord.It10
                        mR.Ymd = jr.Ymd
                        mR.Dup = NumericV(.Cells(ar, .Columns("mdDup").Index), 0)
                        mR.Teymd = _itemRecord.Teymd
                        mR.Yuhyung = jyR.Yuhyung
                        mR.bsCode = _itemRecord.Bscode
                        mR.Jinchal = jyR.Jinchal
                        mR.Suname = jr.Suname

                        mR.ilto = NumericV(.Cells(ar, .Columns("일투").Index), 0)

                        ' The count in column "D" becomes the upper limit for actingHaesu in the
                        ' slot loop.
                        mR.Haesu = NumericV(.Cells(ar, .Columns("D").Index), 0)
                        mR.hCode = jyR.hCode
                        mR.mCode = jyR.mCode
                        mR.Yongbup = Trim(.Cells(ar, .Columns("용법").Index).Value)
                        mR.YongbupName = YongbupNameSeek(DbConnection, mR.hCode, mR.Yongbup, jyR.Wecode, pHb)
                        ' The note text is passed through SqlStr before it reaches the insert or
                        ' update.
                        mR.Chamgo = SqlStr(Trim(.Cells(ar, .Columns("참고사항").Index).Value))
                        mR.ysCode = Trim(.Cells(ar, .Columns("코드").Index).Value)
                        mR.Username = Trim(.Cells(ar, .Columns("mdUser").Index).Value)
                        mR.jyAuto = jyR.Auto
                        mR.Etc1 = Trim(.Cells(ar, .Columns("명칭").Index).Value)

                        ' A value of 0 means the sheet knows of no stored md row, which triggers
                        ' the lookup further down.
                        mR.Auto = NumericV(.Cells(ar, .Columns("mdAuto").Index), 0)

                        Dim ilsu As Integer = jyR.bIlto
                        Dim allActed As Boolean = True
                        Dim hasActed As Boolean = False ' 1개이상 Acting된 경우
                        Dim nurseList(6) As TimeStampRecord
                        ' 2024-04-22 : memo 생성 로직 추가
                        Dim memoList As New List(Of String)

                        ' Cell value 1 is stored as "1" and 2 as "2"; any other value becomes "0".
                        ' The per-slot Nurse and Time columns are read alongside.
                        For i As Integer = 1 To 6
                            Dim pValue As Object = .Cells(ar, .Columns("T" & i).Index).Value

                            If pValue = 1 Then
                                mR.Chk(i) = "1"
                            ElseIf pValue = 2 Then
                                mR.Chk(i) = "2"
                            Else
                                mR.Chk(i) = "0"
                            End If

                            mR.User(i) = Trim(.Cells(ar, .Columns("Nurse" & i).Index).Value)
                            ' The time comes from the displayed text with colons removed, so
                            ' "10:00" becomes "1000".
                            mR.Time(i) = Trim(Replace(.Cells(ar, .Columns("Time" & i).Index).Text, ":", ""))

                            ' A slot without a time counts as not acted, whatever its mark.
                            If Trim(mR.Time(i)) = "" Then
                                mR.Chk(i) = 0
                            End If

                            ' This is a string comparison, so "1" and "2" both pass. Marked slots
                            ' with no nurse get the current user's name, and unmarked slots lose
                            ' their nurse.
                            If Trim(mR.Chk(i)) >= "1" Then
                                If Trim(mR.User(i)) = "" Then mR.User(i) = _currentUser.Name

                            Else
                                mR.User(i) = ""
                            End If
                            ' Only timed slots count. Any mark of 1 or 2 sets hasActed, any 0
                            ' clears allActed, and only 1s add to actingHaesu. Example: timed
                            ' slots marked 1, 1, 2 with Haesu 2 give actingHaesu 2, hasActed True
                            ' and allActed True.
                            If Trim(mR.Time(i)) <> "" Then
                                If Val(mR.Chk(i)) >= 1 Then hasActed = True
                                If Val(mR.Chk(i)) < 1 Then allActed = False
                                If Val(mR.Chk(i)) = 1 Then mR.actingHaesu += 1
                            End If

                            ' Caps the count at the row's Haesu; with Haesu 1 and two slots marked
                            ' 1, actingHaesu stays 1.
                            If mR.actingHaesu > mR.Haesu Then mR.actingHaesu = mR.Haesu

                            Dim pMemo As String = .Cells(ar, .Columns("T" & i).Index).Note
                            ' An entry is added for every slot, so Etc3 always keeps six
                            ' tab-separated positions; only slots marked 2 carry their cell note.
                            memoList.Add(If(mR.Chk(i) = "2", pMemo, ""))
                        Next

                        mR.Etc3 = Join(memoList.ToArray(), vbTab)

                        ' tActing is 1 when every timed slot is marked and 2 when only some are;
                        ' with nothing acted it is not set here.
                        If allActed AndAlso hasActed Then
                            mR.tActing = 1

                        ElseIf hasActed Then
                            mR.tActing = 2

                        End If

                        ' The existing actor and timestamp from the jyRecord are kept. They are
                        ' filled with the current user ID and a yyyyMMddHHmmss stamp only when
                        ' empty and acted, and cleared when nothing was acted.
                        Dim jy10 As String = jyR.Jy12
                        Dim jy11 As String = jyR.Jy13

                        If mR.tActing >= 1 Then

                            If Trim(jy10) = "" Then jy10 = _currentUser.ID
                            If Trim(jy11) = "" Then jy11 = Format(Now, "yyyyMMddHHmmss")

                        Else

                            jy10 = ""
                            jy11 = ""
                        End If

                        If Trim(mR.Username) = "" Then mR.Username = Trim(_currentUser.ID)

                        ' With no Auto on the sheet, an existing md row is looked up by business,
                        ' chart, date and jyRecord Auto before deciding between insert and update.
                        If mR.Auto = 0 Then
                            mR.Auto = ActingRecordChecker.mdAutoSeek(mR.Saup, mR.Chart, mR.Ymd, mR.jyAuto, pHb)
                        End If

                        ' Still 0 means no stored row, so a new one is inserted into hmd or md
                        ' depending on the hanbang flag; otherwise the existing row is updated.
                        If mR.Auto = 0 Then

                            ActingRecordChecker.InsertMd(If(pHb, "hmd", "md"), mR, pHb, _currentUser.ID, _currentUser.Name)

                        Else
                            logKindNumber = SaveLogKind.ActingSave '//2023.02.09

                            ActingRecordChecker.UpdateMd(IIf(pHb, "hmd", "md"), mR, _currentUser.ID)
                        End If

                        ' The monthly table name is "jy" plus the first six characters of Ymd,
                        ' that is the year and month of a yyyyMMdd value.
                        ActingRecordChecker.UpdateJy("jy" & Strings.Left(mR.Ymd, 6), prehaja, mR.actingHaesu, mR.tActing, jy10, jy11, mR.jyAuto, mR.Ymd)

                        ' The ji table is updated only for non-hanbang rows when EmrInsuranceCode
                        ' is positive, when the monthly ji table exists and when a matching ji row
                        ' is found.
                        If Not pHb And EmrInsuranceCode > 0 Then
                            Dim str As String = "ji" & Strings.Left(mR.Ymd, 6)

                            If TableManagement.Instance.Exists(prehaja, str) Then
                                Dim jiAuto As Integer = ActingRecordChecker.JiAutoSeek(prehaja, str, jr.Auto, mR.Saup, mR.Ymd, mR.ysCode, mR.jyAuto, "")

                                If jiAuto > 0 Then
                                    ActingRecordChecker.UpdateJy(str, prehaja, mR.actingHaesu, mR.tActing, jy10, jy11, jiAuto, mR.Ymd)
                                End If
                            End If
                        End If
                    End If
                End If

            Next

            ' The last group is flushed here because the loop flushes only on a key change; this
            ' runs even when no row was saved, with prehaja "" and pchart 0.
            ActingRecordChecker.JrActingSave(pHb, prehaja, pchart, CurrentRecord.Chart, CurrentRecord.Ymd)

            '//인증요청//2023.02.08.ADD...
            If IsActingChanged(sv, autoList) Then

                clsCert.RequestE(_currentUser, logKindNumber, RequestKind.EmrV4, New Cert.RequestKey(CurrentRecord.Chart, CurrentRecord.Ymd) With {.autoList = ymdList})
            End If

        End With

        Return True
    End Function

    ''' <summary>
    ''' Returns True when any T, Time or Nurse cell differs from the value kept in its Tag. The scan
    ''' covers every tagged row from the smallest to the largest index in listRow, including rows
    ''' between them that are not in the list. An empty list returns False.
    ''' </summary>
    Public Shared Function IsActingChanged(sv As SheetView, listRow As List(Of Integer)) As Boolean

        If listRow.Count = 0 Then ' 변경된 사항이 있는지 확인 리스트가 empty or not

            Return False
        End If

        Dim rowMin = listRow.Min
        Dim rowMax = listRow.Max

        For ar = rowMin To rowMax

            For i = 1 To 6

                If TypeOf sv.Cells(ar, sv.Columns("코드").Index).Tag Is jrRecord AndAlso TypeOf sv.Cells(ar, sv.Columns("명칭").Index).Tag Is jyRecord Then

                    ' The Tag holds the value as loaded and Value/Text hold the current entry;
                    ' colons are stripped from both times so "10:00" and "1000" compare equal.
                    Dim pValue As Integer = Val(sv.Cells(ar, sv.Columns($"T{i}").Index).Tag)
                    Dim pTime As String = Replace(sv.Cells(ar, sv.Columns($"Time{i}").Index).Tag, ":", "")?.Trim()
                    Dim pUser As String = sv.Cells(ar, sv.Columns($"Nurse{i}").Index).Tag

                    Dim lValue As Integer = Val(sv.Cells(ar, sv.Columns($"T{i}").Index).Value)
                    Dim lTime As String = Replace(sv.Cells(ar, sv.Columns($"Time{i}").Index).Text, ":", "")?.Trim()
                    Dim lUser As String = Trim(sv.Cells(ar, sv.Columns($"Nurse{i}").Index).Value)

                    If pValue <> lValue OrElse pTime <> lTime OrElse pUser <> lUser Then
                        ' 수정된 내역이 있음
                        Return True
                    End If
                End If

            Next
        Next

        Return False
    End Function

    Private Sub chkNurseShow_CheckedChanged(sender As Object, e As EventArgs) Handles chkNurseShow.CheckedChanged
        ' Acting columns are rebuilt only after form loading has finished, using the current
        ' acting option.
        If FormLoadChk Then
            ActingColumnSet(optActing.Checked)
        End If
    End Sub

    Private Sub chkAllTime_CheckedChanged(sender As Object, e As EventArgs) Handles chkAllTime.CheckedChanged
        ' Same guard as the nurse checkbox, so changes made while the form is loading do not
        ' rebuild the columns.
        If FormLoadChk Then
            ActingColumnSet(optActing.Checked)
        End If
    End Sub
#Region "Acting 입력관련"

    ''' <summary>
    ''' 선택된 셀의 List(Of) Row-Col
    ''' </summary>
    ''' <param name="sv"></param>
    ''' <returns></returns>
    Private Shared Function GetSelectedRowColList(sv As SheetView) As List(Of ActingRowCol)

        ' Builds one ActingRowCol per cell of the first selection range, column by column, or for
        ' the active cell alone when nothing is selected.
        Dim listResult As New List(Of ActingRowCol)

        Dim range = sv.GetSelection(0)
        Dim listColumn As New List(Of Integer)

        Dim addColumn = Sub(col As Integer) listColumn.Add(col)
        ' The time is read from the cell two columns to the right of the mark cell, with colons
        ' removed, so each T column must sit two columns left of its Time column.
        Dim addRowByColumn = Sub(row, col) listResult.Add(New ActingRowCol() _
                                                                                  With {
                                                                                      .row = row,
                                                                                      .col = col,
                                                                                      .check = Val(sv.Cells(row, col).Value),
                                                                                      .col_time = .col + 2,
                                                                                      .time = Replace(sv.Cells(row, col + 2).Text, ":", "")?.Trim()
                                                                                  })

        If range IsNot Nothing Then
            Dim rowIndex = range.Row
            ' This is the last row index, not a count; for example Row 3 with RowCount 2 covers
            ' rows 3 and 4.
            Dim rowCount = range.Row + range.RowCount - 1

            Dim columnIndex = range.Column
            Dim columnCount = range.Column + range.ColumnCount - 1

            For col As Integer = columnIndex To columnCount
                addColumn.Invoke(col)
            Next

            Dim columns = listColumn.ToArray()
            For Each col In columns
                For row As Integer = rowIndex To rowCount
                    addRowByColumn.Invoke(row, col)
                Next
            Next
        Else
            ' With no selection, the active cell is used.
            addColumn.Invoke(sv.ActiveColumnIndex)
            If listColumn.Count > 0 Then
                addRowByColumn.Invoke(sv.ActiveRowIndex, listColumn(0))
            End If
        End If

        Return listResult
    End Function

    '''<summary> 선택된 셀을 구분하여 반환
    '''     <para>시간: <see cref="ActingRowCol.time"/>이 비어있지 않은 셀 반환 </para>
    '''     <para>미투약사유: <see cref="ActingRowCol.time"/>이 비어있지 않으면서 <see cref="ActingRowCol.check"/>가 2인 셀 반환 </para>
    ''' </summary>
    ''' <param name="sv"></param>
    ''' <param name="sGubun">
    ''' <see cref="SelectGubun.시간"/>:시간옵션 (체크표는 제외),
    ''' <see cref="SelectGubun.미투약사유"/>: O표 (시간 유) 항목
    ''' </param>
    ''' <returns></returns>
    Public Shared Function GetList_ActingRowCol(sv As SheetView, sGubun As SelectGubun) As List(Of ActingRowCol)

        Dim listResult = GetSelectedRowColList(sv)

        Select Case sGubun
            Case SelectGubun.시간
                ' Time edits apply only to cells that already have a time, and reason edits only
                ' to timed cells marked 2; check mode is not filtered.
                listResult = listResult.FindAll(Function(x As ActingRowCol) x.time <> "")
            Case SelectGubun.미투약사유
                listResult = listResult.FindAll(Function(x As ActingRowCol) x.time <> "" AndAlso x.check = 2)
        End Select

        Return listResult
    End Function

    '''<summary> 선택된 셀 처리 </summary>
    ''' <param name="sv"></param>
    ''' <param name="value">입력값</param>
    ''' <param name="sGubun">
    ''' <see cref="SelectGubun.시간"/>:시간옵션 (체크표는 제외), 
    ''' <see cref="SelectGubun.체크"/>:일반체크표, 
    ''' <see cref="SelectGubun.미투약사유"/>: O표 (시간 유) 항목
    ''' </param>
    Public Shared Sub SelectedCellChecking(sv As SheetView, Value As String, Optional sGubun As SelectGubun = SelectGubun.체크)
        Dim listRowCol = GetList_ActingRowCol(sv, sGubun)

        If listRowCol.Count = 0 Then Return

        ' When dialysis orders are enabled, rows flagged as dialysis prescriptions may not be
        ' edited from these sheets.
        Dim 투석 = BaseListR.투석실.투석오더사용여부
        ' Looks up code data "투석실처방체크" by the row's two code strings and treats CodeName "1" as a
        ' dialysis prescription.
        Dim check_it = New Func(Of Integer, String, String, Boolean)(Function(Row As Integer, colName As String, col2Name As String) As Boolean

                                                                         Dim result = sv.GetCodeDataByString("투석실처방체크",
                                                                                                             sv.GetCodeString(Row, colName),
                                                                                                             sv.GetCodeString(Row, col2Name))

                                                                         Return (result IsNot Nothing AndAlso result.CodeName = "1")
                                                                     End Function)
        Select Case sGubun
            ' "1000" becomes "10:00" and must pass IsDate, so "2500" becomes "25:00" and is
            ' rejected before any cell changes.
            Case SelectGubun.시간 : Value = Strings.Left(Value, 2) & ":" & Mid(Value, 3, 2)
                                   If IsDate(Value) = False Then
                                       Msg("시간입력이 잘못되었습니다.")
                                       Exit Sub
                                   End If
        End Select

        For Each demo In listRowCol
            ' The first blocked row stops the loop, but cells already changed for earlier rows
            ' keep their new values.
            If sv.SheetName = "전체내역" OrElse sv.SheetName = "Acting" Then
                If 투석 AndAlso check_it(demo.row, "명칭", "di") Then
                    DevComponents.DotNetBar.ToastNotification.Show(sv.FpSpread, "투석실 처방은 병동에서 처리할 수 없습니다..!!", eToastPosition.MiddleCenter)
                    Exit Sub
                End If
            End If
            Select Case sGubun
                ' Marking (value 1) applies only to cells with a time, while clearing (value 0)
                ' applies to every selected cell.
                Case SelectGubun.체크 : If demo.time <> "" Or Val(Value) = 0 Then sv.Cells(demo.row, demo.col).Value = Val(Value)
                Case SelectGubun.시간 : sv.Cells(demo.row, demo.col_time).Value = Value
                ' The reason is stored as the cell note, which ActingSave2 copies into Etc3 for
                ' slots marked 2.
                Case SelectGubun.미투약사유 : sv.Cells(demo.row, demo.col).Note = Value
            End Select
        Next
    End Sub

    '변경여부를 체크하지 않고, 바로 바로 반영하는 방식으로 변경
    Private Sub 선택_Click(sender As Object, e As EventArgs) Handles 선택.Click
        '0_처방실행 특정항목 체크후 TimeStamp찍는다
        'user 1인실행-main (멀티유저 동시실행시 제어처리 안됨)
        SelectedCellChecking(PrescriptionSpread.Sheets("전체내역"), "1") ' '2021-3-25 클릭시 "1"로 바로 변경
    End Sub

    '변경여부를 체크하지 않고, 바로 바로 반영하는 방식으로 변경
    Private Sub 취소_Click(sender As Object, e As EventArgs) Handles 취소.Click
        ' Clears the marks on every selected cell, including cells without a time.
        SelectedCellChecking(PrescriptionSpread.Sheets("전체내역"), "0")
    End Sub

    Private Sub 시간수정_Click(sender As Object, e As EventArgs) Handles 시간수정.Click
        ' The colon is removed so that "10:00" and "1000" reach SelectedCellChecking in the same
        ' form; an empty entry becomes ":" there and goes through the IsDate check.
        Dim TimeValue As String = InputBox("수정하고자 하는 시간을 입력하세요." & vbCrLf & vbCrLf & " 예) 1000 또는 10:00", "")
        TimeValue = Replace(TimeValue, ":", "")
        SelectedCellChecking(PrescriptionSpread.Sheets("전체내역"), TimeValue, SelectGubun.시간)
    End Sub

    Private Sub 미투약사유입력_Click(sender As Object, e As EventArgs) Handles 미투약사유입력.Click
        ' A cancelled or empty entry reaches SelectedCellChecking as an empty string and
        ' overwrites the notes of the matching cells.
        Dim s As String = InputBox("미투약사유를 입력하세요.", "")?.Trim
        SelectedCellChecking(PrescriptionSpread.Sheets("전체내역"), s, SelectGubun.미투약사유)
    End Sub

#End Region

#Region "Public-Functions등"
    ''' <summary>
    ''' Returns 0 to stop entry, 1 to keep the code, or 2 after replacing ysCode, which is passed
    ''' ByRef. Hanbang mode and programs whose name ends in "처방등록" always get 1.
    ''' </summary>
    Private Function CodeDayFrequncyCheck(ByVal yCode As String, ByRef ysCode As String) As Integer
        ' Return Value
        ' 0 : 처방 구성 중단
        ' 1 : 그대로 처진
        ' 2 : 처방 변경 및 처진

        ' Check 대상 Code 아닌 경우
        If Hanbang OrElse Strings.Right(PGNAME, 4) = "처방등록" Then
            Return 1 ' '2019-08-23
        End If

        Select Case yCode
            ' From the tenth same-day use, the user is asked whether to switch codes. Yes sets
            ' AH323 when kSetup10 is "M" and AH324 otherwise; No keeps the code.
            Case "AH321", "AH322"

                ' 코로나 신속항원검사 감염예방관리료Ⅰ,2
                If GetCodeDayFrequencyCount(yCode) >= 10 Then
                    If Msg("`코로나19 신속항원검사 감염예방관리료-감염예방관리료Ⅰ`은 이미 10회 이상 입력되어 있습니다.!!" & vbCrLf &
                           "`코로나19 신속항원검사 감염예방관리료-감염예방관리료Ⅱ`로 변경하여 입력하시겠습니까?", MessageBoxButtons.YesNo) = DialogResult.No Then

                        Return 1 ' 그대로 처진
                    Else
                        ysCode = If(
                                UCase(PatientSetupRecords(CurrentRecord.Saup).kSetup10) = "M",
                                "AH323",
                                "AH324"
                            )
                        Return 2 ' 변경 처진
                    End If
                End If

            ' Dates before the cutoff in the code, or fewer than 100 uses, proceed at once.
            ' Otherwise the user is asked: No returns 0, and Yes falls through to 1.
            Case "AH240", "AH241"
                ' 코로나19 대면진료관리료 / 코로나19확진자 대면진료관리료

                If CurrentRecord.Ymd < "20220404" OrElse GetCodeDayFrequencyCount(yCode) < 100 Then
                    ' 변경된 날짜 자동전환 체크 제거로 인해서.. 지역등록도 기존대로 100이상 체크 적용 2023.11.09..
                    Return 1 ' 이전 날짜만 100회 수량 체크 진행
                ElseIf Msg("`코로나19확진자 대면진료관리료`는 이미 100회 이상 입력되어 있습니다.!!" & vbCrLf &
                           "그래도, 계속하시겠습니까?", MessageBoxButtons.YesNo) = DialogResult.No Then

                    Return 0 ' 110% 방지
                End If

            Case Else
                ' 코로나19 확진자 신속항원검사
                Select Case Strings.Left(yCode, 7)
                    ' The first seven characters are matched, and the count uses a prefix LIKE, so
                    ' every code starting with this prefix adds to the total.
                    Case "D662097"
                        If GetCodeDayFrequencyCount(yCode, True) >= 100 Then
                            ' 질환코드 like 비교(접두어 일치) D662097
                            If Msg("`코로나19확진자 신속항원검사`는 이미 100회 이상 입력되어 있습니다.!!" & vbCrLf &
                                   "그래도, 계속하시겠습니까?", MessageBoxButtons.YesNo) = DialogResult.No Then

                                Return 0 ' 110% 방지
                            End If
                        End If
                End Select

        End Select

        Return 1 ' 그대로 처진

    End Function

    ''' <summary> 선택한 코드 List(Of)가 해당 날짜 건수 갯수 </summary>
    ''' <param name="yCode"> 유형코드(100일수 2개이상 체크) </param>
    ''' <returns></returns>
    Private Function GetCodeDayFrequencyCount(ByVal yCode As String, Optional isLike As Boolean = False) As Integer

        ' Counts rows in the monthly table, named JYTABLE plus the first six characters of Ymd,
        ' that share the current date and Jinchal, are not DC and have a jk_ycode matching yCode.
        Dim result As Integer = 0

        Dim mdTable As String = JYTABLE & Strings.Left(CurrentRecord.Ymd, 6)
        ' Counts same-day, same-Jinchal, non-DC rows in the current month table. With GROUP BY, no
        ' match yields no result row, so the sum below stays 0.
        Dim sql As String = $" 
SELECT IFNULL(COUNT(*), 0) AS cnt FROM {mdTable}, {WSREC.DBDir}.yj 
WHERE jy_yscode = ys_code 
AND jk_ycode LIKE '{EscapeSqlValue(yCode)}{If(isLike, "%", "")}' 
AND jy_ymd = '{EscapeSqlValue(CurrentRecord.Ymd)}' 
AND jy_jinchal = '{EscapeSqlValue(CurrentRecord.Jinchal)}'
AND jy_dc <> '1' 
GROUP BY jk_ycode "
        ' The query runs against the database named DBNAME followed by the current business
        ' number.
        Dim dt As DataTable = My_SELECT(DbConnection, sql, DBNAME & CurrentRecord.Saup)

        ' With isLike, GROUP BY returns one row per matching code, so the loop adds them up; for
        ' example counts of 60 and 45 give 105.
        For Each r As DataRow In dt.Rows
            result += r.Item("cnt")
        Next
        dt.Dispose()

        Return result
    End Function

    ''' <summary>
    ''' Nothing becomes an empty string; any other value is converted with CStr and escaped with
    ''' MySqlHelper.EscapeString before it is placed inside quotes in the SQL text.
    ''' </summary>
    Private Shared Function EscapeSqlValue(value As Object) As String
        If value Is Nothing Then Return ""
        Return MySqlHelper.EscapeString(CStr(value))
    End Function
#End Region

End Class
